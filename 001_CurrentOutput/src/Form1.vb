''' <summary>
''' Drives a DAQPilot engine from a form: one button opens its property page, another shows the
''' first enabled channel number and writes the typed value through the engine, engine errors appear
''' in a message box, and closing the form stops the engine.
''' </summary>
Public Class Form1

    Private Sub Form1_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        DaqPilotEngine1.Stop()
    End Sub

    Private Sub btnSetting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetting.Click
        DaqPilotEngine1.ShowPropertyPage()
    End Sub

    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        ' Index 0 requires at least one enabled channel; the label updates even when the write
        ' below fails.
        vChNnm.Text = DaqPilotEngine1.EnabledChNumList(0)
        ' CDbl throws if the box is empty or not a number; that is shown and nothing is written.
        Try
            DaqPilotEngine1.Write(CDbl(vValue.Text))
        Catch ex As InvalidCastException
            MessageBox.Show(ex.Message)
        End Try
    End Sub


    Private Sub DaqPilotEngine1_DAQPilotError(ByVal sender As Object, ByVal e As adlink.daqpilot.engine.v1.DAQPilotEngine.DAQPilotErrorEventArgs) Handles DaqPilotEngine1.DAQPilotError
        MessageBox.Show(e.ErrorString)

    End Sub
End Class
