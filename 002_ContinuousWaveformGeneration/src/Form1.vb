''' <summary>
''' Generates a continuous analog-output waveform through DaqPilotEngine1 and plots each buffer it
''' writes on DGraph1. The engine raises UpdateData when it needs data. On the first two calls after
''' Start, counted by nCounter, the handler fills e.Data with a sine on channel 0 and a ramp on the
''' other channels, or the reverse, and stores the result in vDataArray. bIsChageBuffer flips on
''' every call, so later calls alternately write and replot the two stored arrays without
''' recomputing them. The buttons open the property page, start and stop the engine, and closing the
''' form stops it.
''' </summary>
Public Class Form1
    Dim bIsChageBuffer As Boolean
    Dim nCounter As Integer
    ''' <summary>
    ''' Bounds 0 to 1 give two slots, one for each state of bIsChageBuffer.
    ''' </summary>
    Dim vDataArray(1) As Object
    Private Sub Form1_FormClosing(ByVal sender As Object, _
                                ByVal e As System.Windows.Forms.FormClosingEventArgs) _
                    Handles MyBase.FormClosing

        DaqPilotEngine1.Stop()

    End Sub
    Private Sub btnSetting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetting.Click

        DaqPilotEngine1.ShowPropertyPage()

    End Sub

    Private Sub btnStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStop.Click
        DaqPilotEngine1.Stop()
    End Sub

    Private Sub btnStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStart.Click
        MessageBox.Show("Start() the method will check the state of the properties,if the properties needs upgrading, it will call Config() method in internal procedure.")

        ' Reset before Start, which may fire UpdateData at once, so both buffers are filled anew.
        ' bIsChageBuffer is not reset, so either buffer may be filled first.
        nCounter = 0
        DaqPilotEngine1.Start()
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MessageBox.Show("For AO Single-Shot Generation or Continuous Waveform Generation task,Invoke the Config() method will fire the UpdateData() event,You can update the output pattern in the event procedure.")

    End Sub

    Private Sub DaqPilotEngine1_UpdateData(ByVal sender As Object, ByVal e As adlink.daqpilot.engine.v1.DAQPilotEngine.DAQPilotDataEventArgs) Handles DaqPilotEngine1.UpdateData

        If nCounter < 2 Then

            Dim i, k, nPoints As Long
            Dim dAmplitude As Double
            ' e.Data interleaves the channels, so this is the number of samples per channel; for
            ' example, 2000 elements over 2 channels give 1000.
            nPoints = CLng((UBound(e.Data) + 1) / (e.NumberOfChannel))
            nCounter = nCounter + 1
            dAmplitude = 5

            For i = 0 To nPoints - 1
                For k = 0 To e.NumberOfChannel - 1

                    ' Index of sample i for channel k in the interleaved layout; with 2 channels,
                    ' i=3 and k=1 give 7.
                    Dim m As Long = (i * e.NumberOfChannel + k)

                    If bIsChageBuffer = False Then
                        ' Since k is below NumberOfChannel, k Mod NumberOfChannel equals k, so
                        ' this test only separates channel 0 from the others.
                        If k Mod e.NumberOfChannel <> 0 Then
                            ' Ramp from -5 at i=0 up to just under +5 at i=nPoints-1.
                            e.Data(m) = (-1 * dAmplitude) + (2 * i * dAmplitude / nPoints)
                        Else
                            ' One sine period spans the buffer with peak 5; at i = nPoints/4 the
                            ' value is about +5.
                            e.Data(m) = Math.Sin(i / nPoints * 2 * 3.14159) * dAmplitude

                        End If
                    Else
                        ' Same two shapes with the channels swapped, so consecutive buffers
                        ' differ.
                        If k Mod e.NumberOfChannel <> 0 Then
                            e.Data(m) = Math.Sin(i / nPoints * 2 * 3.14159) * dAmplitude
                        Else
                            e.Data(m) = (-1 * dAmplitude) + (2 * i * dAmplitude / nPoints)

                        End If
                    End If
                Next
            Next

            If bIsChageBuffer = False Then
                vDataArray(0) = e.Data
            Else
                vDataArray(1) = e.Data

            End If
            ' Fits the graph's x-axis to one channel's samples.
            DGraph1.XAxis.ViewNumber = nPoints

        End If

        ' Runs on every call, including after nCounter reaches 2, when it only replays the stored
        ' array for the current state.
        If bIsChageBuffer = False Then
            DaqPilotEngine1.Write(vDataArray(0))
            DGraph1.PlotGraphs(vDataArray(0), e.NumberOfChannel, True)

        Else
            DaqPilotEngine1.Write(vDataArray(1))

            DGraph1.PlotGraphs(vDataArray(1), e.NumberOfChannel, True)
        End If


        ' Toggling makes consecutive events alternate between the two slots.
        If bIsChageBuffer = True Then
            bIsChageBuffer = False
        Else
            bIsChageBuffer = True
        End If
    End Sub

    Private Sub DaqPilotEngine1_DAQPilotError(ByVal sender As Object, ByVal e As adlink.daqpilot.engine.v1.DAQPilotEngine.DAQPilotErrorEventArgs) Handles DaqPilotEngine1.DAQPilotError
        MessageBox.Show(e.ErrorString)

    End Sub
End Class
