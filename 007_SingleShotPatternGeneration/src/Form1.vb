' Lets the user configure, start and stop a single-shot digital output task on the DaqPilotEngine1
' component, and fills the output pattern it asks for. Loading the form prepares the list view and
' calls Config(), which raises UpdateData. The UpdateData handler fills the engine's buffer with
' one sine period, lists the first ten values and writes the buffer back with Write(). Engine
' errors are shown in a message box.
Imports adlink.daqpilot
Public Class Form1

    Private Sub btnSetting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetting.Click
        DaqPilotEngine1.ShowPropertyPage()
    End Sub

    Private Sub btnStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStop.Click
        ' Call the Stop method to stop the current running task 
        ' of the DAQPilot driver object
        DaqPilotEngine1.Stop()
    End Sub


    Private Sub Form1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Stopping here keeps a running task from continuing after the form closes.
        DaqPilotEngine1.Stop()
    End Sub

    Private Sub btnStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStart.Click
        MessageBox.Show("Start() the method will check the state of the properties,if the properties needs upgrading, it will call Config() method in internal procedure.")
        DaqPilotEngine1.Start()

    End Sub

    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        MessageBox.Show("For DO Single-Shot Generation or Continuous Waveform Generation task,Invoke the Config() method will fire the UpdateData() event,You can update the output pattern in the event procedure.")
        ' The list is reset to a single column before Config(), because Config() raises
        ' UpdateData, which adds rows to it.
        vDataList.Columns.Clear()
        vDataList.Columns.Add("value", 100)
        DaqPilotEngine1.Config()
    End Sub

    Private Sub DaqPilotEngine1_DAQPilotError(ByVal sender As Object, ByVal e As adlink.daqpilot.engine.v1.DAQPilotEngine.DAQPilotErrorEventArgs) Handles DaqPilotEngine1.DAQPilotError
        MessageBox.Show(e.ErrorString)
    End Sub

    Private Sub DaqPilotEngine1_UpdateData(ByVal sender As Object, ByVal e As adlink.daqpilot.engine.v1.DAQPilotEngine.DAQPilotDataEventArgs) Handles DaqPilotEngine1.UpdateData
        vDataList.Items.Clear()
        Dim tempamp As Double
        Dim amp As Double
        Dim size As Long

        ' UBound returns the last index, so one is added to get the element count.
        size = UBound(e.Data) + 1

        If e.Data.GetType.ToString = "System.UInt16[]" Then
            For i = 0 To size - 1
                amp = &H7FFF
                ' Sine plus one runs from 0 to 2, so with amp 32767 the values run from 0 to about
                ' 65534 and fit in UInt16; i = 0 gives 32767.
                tempamp = (Math.Sin(i / size * 2 * 3.14159) + 1) * amp
                e.Data(i) = Convert.ToUInt32(tempamp)
                ' Only the first ten samples are listed, whatever the buffer size.
                If i < 10 Then vDataList.Items.Add(e.Data(i))
            Next

        ElseIf e.Data.GetType.ToString = "System.UInt32[]" Then
            For i = 0 To size - 1
                ' Twice 2147483647 is about 4294967294, which fits in UInt32.
                amp = &H7FFFFFFF
                tempamp = (Math.Sin(i / size * 2 * 3.14159) + 1) * amp
                e.Data(i) = Convert.ToUInt32(tempamp)
                If i < 10 Then vDataList.Items.Add(e.Data(i))
            Next

        End If
        'Send data 
        DaqPilotEngine1.Write(e.Data)
    End Sub
End Class
