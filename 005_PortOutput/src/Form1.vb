' A form that lets the user configure the DAQPilot engine through its property page and then write
' a typed number through it, with engine errors reported in a message box.
Imports adlink.daqpilot.engine.v1
Imports System.Timers

Public Class Form1


  Private Sub btnSetting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetting.Click
      DaqPilotEngine1.ShowPropertyPage()
  End Sub

  Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click

      ' Only element 0 of EnabledChNumList is shown, so vChNo names one channel even when the
      ' settings enable more.
      vChNo.Text = DaqPilotEngine1.EnabledChNumList(0)
      ' CType throws for text that isn't a whole number from 0 to 4294967295; that is shown and
      ' nothing is written.
      Try
          DaqPilotEngine1.Write(CType(vValue.Text, UInteger))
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
