''' <summary>
''' Generates a continuous digital-output pattern through DaqPilotEngine1: loading the form
''' configures the engine, which raises UpdateData, and that handler fills, caches and writes the
''' output buffers. The first two UpdateData events fill the event's buffer with a ramp or a sine,
''' depending on bIsChageBuffer, and keep it in vDataArray. Later events rewrite the cached buffers
''' in turn. The flag flips after every event, and the list view shows the first ten values written
''' each time.
''' </summary>
Public Class Form1
    ''' <summary>
    ''' Picks the buffer: False means the ramp in slot 0, True means the sine in slot 1.
    ''' </summary>
    Dim bIsChageBuffer As Boolean
    ''' <summary>
    ''' Counts generated buffers; once it reaches 2, UpdateData only reuses vDataArray.
    ''' </summary>
    Dim nCounter As Int32

    Dim vDataArray(1) As Object

    Private Sub Form1_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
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
        ' Resetting the count makes the next two UpdateData events generate fresh buffers.
        nCounter = 0
        DaqPilotEngine1.Start()
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MessageBox.Show("For DO Single-Shot Generation or Continuous Waveform Generation task,Invoke the Config() method will fire the UpdateData() event,You can update the output pattern in the event procedure.")
        vDataList.Columns.Clear()

        vDataList.Columns.Add("value", 100)

        DaqPilotEngine1.Config()
    End Sub

    Private Sub DaqPilotEngine1_DAQPilotError(ByVal sender As System.Object, ByVal e As adlink.daqpilot.engine.v1.DAQPilotEngine.DAQPilotErrorEventArgs) Handles DaqPilotEngine1.DAQPilotError
        MessageBox.Show(e.ErrorString) 'For DO generation we will not receive the hardware overrun event 
    End Sub

    Private Sub DaqPilotEngine1_UpdateData(ByVal sender As System.Object, ByVal e As adlink.daqpilot.engine.v1.DAQPilotEngine.DAQPilotDataEventArgs) Handles DaqPilotEngine1.UpdateData
        'Display DO Pattern 
        vDataList.Items.Clear()

        Dim nIndex As Long

        ' The flag alternates, so these two events fill different slots.
        If nCounter < 2 Then
            nCounter += 1

            Dim dAmplitude As Double
            Dim dTemp As Double

            Dim nSizeOfBuf As Long

            ' UBound returns the last index, so adding 1 gives the element count.
            nSizeOfBuf = UBound(e.Data) + 1

            Dim dataType As Type = e.Data.GetType

            If dataType.ToString = "System.UInt16[]" Then
                For nIndex = 0 To nSizeOfBuf - 1
                    dAmplitude = 32767


                    If bIsChageBuffer = False Then
                        ' Ramp from -A toward +A; for example, with a 4-element buffer and
                        ' A=32767, index 2 gives 0.
                        dTemp = -1.0 * dAmplitude + 2.0 * nIndex * dAmplitude / nSizeOfBuf
                    Else
                        ' One full sine period spans the buffer.
                        dTemp = Math.Sin(nIndex / nSizeOfBuf * 2 * 3.14159) * dAmplitude
                    End If

                    ' The offset moves the signed wave into the unsigned range, so -32767 becomes
                    ' 0.
                    e.Data(nIndex) = 32767 + dTemp

                Next nIndex
            ElseIf dataType.ToString = "System.UInt32[]" Then
                For nIndex = 0 To nSizeOfBuf - 1
                    dAmplitude = 2147483647

                    If bIsChageBuffer = False Then
                        dTemp = -1.0 * dAmplitude + 2.0 * nIndex * dAmplitude / nSizeOfBuf
                    Else
                        dTemp = Math.Sin(nIndex / nSizeOfBuf * 2 * 3.14159) * dAmplitude
                    End If

                    e.Data(nIndex) = 2147483647 + dTemp
                Next
            End If

            If bIsChageBuffer = False Then
                vDataArray(0) = e.Data
            Else
                vDataArray(1) = e.Data
            End If
        End If

        If bIsChageBuffer = False Then
            ' Indices 0 to 9 are read, so each buffer needs at least ten elements.
            For nIndex = 0 To 9
                vDataList.Items.Add(vDataArray(0)(nIndex))
            Next nIndex

            DaqPilotEngine1.Write(vDataArray(0))

        Else
            For nIndex = 0 To 9
                vDataList.Items.Add(vDataArray(1)(nIndex))
            Next nIndex

            DaqPilotEngine1.Write(vDataArray(1))

        End If

        ' Flipping the flag makes the next event write the other buffer.
        If bIsChageBuffer = False Then
            bIsChageBuffer = True
        Else
            bIsChageBuffer = False
        End If

    End Sub



End Class
