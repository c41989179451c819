' Drives a DAQPilot engine from a form: it configures the engine on load, starts and stops it from
' buttons, opens its settings page, shows engine errors in a message box, and logs one list line
' per timer interrupt.
Imports adlink.daqpilot.engine.v1

Public Class Form1

    Private Sub btnStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStart.Click
        ' Clearing before Start means the list shows only the interrupts from the current run.
        vDataList.Items.Clear()
        DaqPilotEngine1.Start()
    End Sub

    Private Sub btnStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStop.Click
        DaqPilotEngine1.Stop()
    End Sub

    Private Sub btnSetting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetting.Click
        DaqPilotEngine1.ShowPropertyPage()
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DaqPilotEngine1.Config()
    End Sub

    Private Sub DaqPilotEngine1_DAQPilotError(ByVal sender As Object, ByVal e As adlink.daqpilot.engine.v1.DAQPilotEngine.DAQPilotErrorEventArgs) Handles DaqPilotEngine1.DAQPilotError
        MessageBox.Show(e.ErrorString)
    End Sub

    Private Sub DaqPilotEngine1_TimerInterrupt(ByVal sender As Object, ByVal e As System.EventArgs) Handles DaqPilotEngine1.TimerInterrupt
        vDataList.Items.Add("Get interrupt")
    End Sub
End Class
