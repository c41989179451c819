Imports adlink.daqpilot.engine.v1

''' <summary>
''' Sample form that drives DaqPilotEngine1 from buttons and shows its DataArrival and DAQPilotError
''' events.
''' </summary>
Public Class Form1

    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Before implementing DI operation, you need to call the Config() method of DaqPilotEngine component 
        ' to configure the attributes of this component.
        DaqPilotEngine1.Config()
    End Sub


    Private Sub Form1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        'Before this application is closed, you can release the resources taken by 
        'DaqPilotEngine component by calling Stop method of DaqPilotEngine component.
        DaqPilotEngine1.Stop()
    End Sub

    '-------------------------------------------------------------------------------------------
    ' The GUI for setting the attributes of ADDA PCI card, DAQ subsystem that is taking place,
    ' and channels where the subsystems are run on.
    Private Sub btnSetting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetting.Click
        DaqPilotEngine1.ShowPropertyPage()
    End Sub

    '-------------------------------------------------------------------------------------------
    ' Click this button to stop the operation
    Private Sub btnStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStop.Click
        DaqPilotEngine1.Stop()
    End Sub

    '-------------------------------------------------------------------------------------------
    ' Click this button to start the operation
    Private Sub btnStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStart.Click
        'This is optional. When you set this property, you convert the data to signed numbers.
        DaqPilotEngine1.UnsignedToSigned = True
        'When you call the Start() method, system will acquire the data based on the setting of the wizard
        DaqPilotEngine1.Start()
    End Sub

    '-------------------------------------------------------------------------------------------
    '
    ' Error handling procedure where you can show error message when DAQPilotError event was triggered.
    '
    Private Sub DaqPilotEngine1_DAQPilotError(ByVal sender As Object, ByVal e As adlink.daqpilot.engine.v1.DAQPilotEngine.DAQPilotErrorEventArgs) Handles DaqPilotEngine1.DAQPilotError
        MessageBox.Show(e.ErrorString)
    End Sub

    '-------------------------------------------------------------------------------------------
    '
    ' Data processing procedure where you can retrieve the digital pattern data when 
    ' DataArrival event was triggered.
    '
    Private Sub DaqPilotEngine1_DataArrival(ByVal sender As Object, ByVal e As adlink.daqpilot.engine.v1.DAQPilotEngine.DAQPilotDataEventArgs) Handles DaqPilotEngine1.DataArrival
        Dim vIndex As Long
        Dim vDataSize As Long
        Dim vCount As Long
        ' UBound returns the last index, so adding 1 gives the count: 2500 samples have UBound
        ' 2499 and a size of 2500. A zero-length array has UBound -1, so the size is 0 and nothing
        ' is listed.
        vDataSize = UBound(e.Data) + 1
        vCount = vDataSize
        ' Only the first ten values are shown, to match the "The first ten values" group box. With
        ' 3 samples all 3 are listed; with 2500 only indices 0 to 9 are.
        If vCount > 10 Then vCount = 10
        ' Clearing first makes each arrival replace the previous list instead of appending to it.
        vDataList.Items.Clear()
        For vIndex = 0 To vCount - 1
            vDataList.Items.Add(e.Data(vIndex))
        Next
    End Sub

End Class
