''' <summary>
''' Drives a DaqPilotEngine component from buttons: Start and Stop control its operation, Setting
''' opens its property page, and Read shows the value the engine returns. Errors the engine raises
''' are shown to the user in a message box.
''' </summary>
Public Class Form1

    Private Sub btnStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStart.Click
        ' Start operation
        DaqPilotEngine1.Start()
    End Sub

    Private Sub btnStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStop.Click
        ' Stop operation
        DaqPilotEngine1.Stop()
    End Sub

    Private Sub btnSetting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetting.Click
        ' Launch setting wizard
        DaqPilotEngine1.ShowPropertyPage()
    End Sub

    Private Sub btnRead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRead.Click
        'Clean list
        vDataList.Items.Clear()
        'Read data from engine
        Dim d As Object = DaqPilotEngine1.Read()
        ' The whole read result goes in as one list item, and the list was just cleared, so only
        ' the latest read is shown.
        vDataList.Items.Add(d)
    End Sub

    Private Sub DaqPilotEngine1_DAQPilotError(ByVal sender As Object, ByVal e As adlink.daqpilot.engine.v1.DAQPilotEngine.DAQPilotErrorEventArgs) Handles DaqPilotEngine1.DAQPilotError
        ' Only the error text is shown.
        MessageBox.Show(e.ErrorString)
    End Sub
End Class
