' Writes one output value through DaqPilotEngine1: loading sets the value box to 0, the update
' button shows the first enabled channel number and writes the typed value, engine errors appear
' in a message box, and closing the form stops the engine.
Imports adlink.daqpilot.engine.v1


Public Class Form1


    Private Sub Form1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        DaqPilotEngine1.Stop()

    End Sub

  
    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click

        vChNnm.Text = DaqPilotEngine1.EnabledChNumList(0)

        ' CDbl parses with the current culture and throws on empty or non-numeric text; that is
        ' shown and nothing is written.
        Try
            DaqPilotEngine1.Write(CDbl(vValue.Text))
        Catch ex As InvalidCastException
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        vValue.Text = Convert.ToString(0)

    End Sub

    Private Sub DaqPilotEngine1_DAQPilotError(ByVal sender As Object, ByVal e As adlink.daqpilot.engine.v1.DAQPilotEngine.DAQPilotErrorEventArgs) Handles DaqPilotEngine1.DAQPilotError

        MessageBox.Show(e.ErrorString)

    End Sub

    Private Sub btnSetting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetting.Click
        ' The form keeps no settings of its own; any setting is changed through the engine's
        ' property page.
        DaqPilotEngine1.ShowPropertyPage()
    End Sub
End Class
