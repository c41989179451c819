Imports System
Imports System.ComponentModel
Imports System.ComponentModel.Design
Public Class Form1

    ''' <summary>
    ''' The output channel comes from the wizard settings, not from this form.
    ''' </summary>
    Private Sub btnSetting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetting.Click
        DaqPilotEngine1.ShowPropertyPage()
    End Sub

    ''' <summary>
    ''' CByte accepts only 0 to 255 and throws on empty, non-numeric or out-of-range text, which is
    ''' shown and nothing is written; fractions round to even, so "2.5" writes 2.
    ''' </summary>
    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        'Channel Display
        vChNo.Text = CStr(DaqPilotEngine1.EnabledChNumList(0))

        ' One time Digital Out operation
        ' Description: Write out the vValue to the digital port.
        ' Note: about the one time output operation, you can refer the "wave_gen" tutorial for more information
        Try
            DaqPilotEngine1.Write(CByte(vValue.Text))  'send out the value into the port
        Catch ex As InvalidCastException
            MessageBox.Show(ex.Message)
        Catch ex As OverflowException
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub DaqPilotEngine1_DAQPilotError(ByVal sender As System.Object, ByVal e As adlink.daqpilot.engine.v1.DAQPilotEngine.DAQPilotErrorEventArgs) Handles DaqPilotEngine1.DAQPilotError
        MessageBox.Show(e.ErrorString)
    End Sub

End Class
