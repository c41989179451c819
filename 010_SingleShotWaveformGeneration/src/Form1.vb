' A Windows form drives a DAQPilot engine that generates analog output. On load it calls Config(),
' which, as the form's own message says, raises UpdateData. The UpdateData handler fills the
' engine's channel-interleaved buffer, writes it back and plots it. The Start and Stop buttons
' control generation, closing the form also stops it, and engine errors appear in a message box.
Imports adlink.daqpilot.engine.v1
Imports System.Math
Imports DBGRAPHLib


Public Class Form1

    Private Sub Form1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Stops the engine so output does not continue after the form is gone.
        DaqPilotEngine1.Stop()
    End Sub

    Private Sub btnStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStop.Click
        DaqPilotEngine1.Stop()
    End Sub

    Private Sub btnStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStart.Click
        MessageBox.Show("Start() the method will check the state of the properties,if the properties needs upgrading, it will call Config() method in internal procedure.")
        DaqPilotEngine1.Start()
    End Sub

    Private Sub btnSetting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetting.Click
        DaqPilotEngine1.ShowPropertyPage()
    End Sub


    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        MessageBox.Show("For AO Single-Shot Generation or Continuous Waveform Generation task,Invoke the Config() method will fire the UpdateData() event,You can update the output pattern in the event procedure.")
        DaqPilotEngine1.Config()
    End Sub

    Private Sub DaqPilotEngine1_DAQPilotError(ByVal sender As Object, ByVal e As adlink.daqpilot.engine.v1.DAQPilotEngine.DAQPilotErrorEventArgs) Handles DaqPilotEngine1.DAQPilotError
        MessageBox.Show(e.ErrorString)
    End Sub

    Private Sub DaqPilotEngine1_UpdateData(ByVal sender As Object, ByVal e As adlink.daqpilot.engine.v1.DAQPilotEngine.DAQPilotDataEventArgs) Handles DaqPilotEngine1.UpdateData
        Dim SamplePerCHPerCycle As Long
        Dim SamplePerCH As Long
        Dim Amplitude As Double
        ' Converts total buffer length to samples per channel, e.g. 2000 elements over 2 channels
        ' gives 1000.
        SamplePerCH = (UBound(e.Data) + 1) / e.NumberOfChannel
        SamplePerCHPerCycle = SamplePerCH
        Amplitude = 5
        Dim NumCH As Long = 0

        For idx As Long = 0 To SamplePerCH - 1

            For NumCH = 0 To e.NumberOfChannel - 1
                ' Samples are interleaved by channel, so with 2 channels, sample 3 of channel 1
                ' lands at 3*2+1 = 7.
                Dim Idx2 As Long = idx * e.NumberOfChannel + NumCH
                ' NumCH never reaches NumberOfChannel, so this is true only for channel 0, which
                ' gets the sine.
                If NumCH Mod (e.NumberOfChannel) = 0 Then
                    ' One full sine period spans the buffer, peaking at ±Amplitude.
                    e.Data(Idx2) = Math.Sin(idx / SamplePerCHPerCycle * 2 * 3.14159) * Amplitude
                Else
                    ' Linear ramp from -5 at idx 0 toward +5, e.g. idx 500 of 1000 gives 0.
                    e.Data(Idx2) = -1 * Amplitude + (2 * idx) * Amplitude / SamplePerCHPerCycle
                End If
            Next

        Next
        DaqPilotEngine1.Write(e.Data)
        ' Shows exactly one channel's worth of samples on the x axis.
        DGraph1.XAxis.ViewNumber = SamplePerCH
        DGraph1.PlotGraphs(e.Data, e.NumberOfChannel)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        DaqPilotEngine1.ShowInstantTestPanel(True, "test")
    End Sub
End Class
