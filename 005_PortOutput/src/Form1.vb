Imports adlink.daqpilot.engine.v1
Imports System.Timers

Public Class Form1


  Private Sub btnSetting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetting.Click
      DaqPilotEngine1.ShowPropertyPage()
  End Sub

  Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click

      ' Shows only the first enabled channel.
      vChNo.Text = DaqPilotEngine1.EnabledChNumList(0)
      ' CType throws for text that isn't a whole number from 0 to 4294967295, so nothing is
      ' written.
      DaqPilotEngine1.Write(CType(vValue.Text, UInteger))

  End Sub

  Private Sub DaqPilotEngine1_DAQPilotError(ByVal sender As System.Object, ByVal e As adlink.daqpilot.engine.v1.DAQPilotEngine.DAQPilotErrorEventArgs) Handles DaqPilotEngine1.DAQPilotError
      MessageBox.Show(e.ErrorString)
  End Sub

End Class
