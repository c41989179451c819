' Drives a DAQPilot engine component from a form. Load and Start rebuild the list view's columns
' from the engine's enabled channel numbers, and Start then begins acquisition. Each DataArrival
' event plots the whole buffer and lists up to ten samples per channel. The Stop button and form
' closing both stop the engine, and engine errors are shown in a message box.
Imports adlink.daqpilot.engine.v1
Public Class Form1

#Region "Private Sub"
    Private Sub btnSetting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetting.Click
        DaqPilotEngine1.ShowPropertyPage()

    End Sub

    Private Sub btnStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStop.Click
        DaqPilotEngine1.Stop()

    End Sub

    Private Sub Form1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        DaqPilotEngine1.Stop()

    End Sub

    Private Sub btnStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStart.Click
        ' Columns are rebuilt before starting so they follow the engine's current enabled channel
        ' list.
        Form1_Load(sender, e)
        DaqPilotEngine1.Start()
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer
        Dim headStr As String
        Dim enabledChNumList As Object
        vDataList.Columns.Clear()
        enabledChNumList = DaqPilotEngine1.EnabledChNumList
        vDataList.Columns.Add("No", 60)
        For i = 0 To UBound(enabledChNumList)
            headStr = "Ch " & enabledChNumList(i)
            vDataList.Columns.Add(headStr, 100)
        Next

    End Sub
    Private Sub DaqPilotEngine1_DAQPilotError(ByVal sender As Object, ByVal e As DAQPilotEngine.DAQPilotErrorEventArgs) Handles DaqPilotEngine1.DAQPilotError
        MessageBox.Show(e.ErrorString)

    End Sub

    Private Sub DaqPilotEngine1_DataArrival(ByVal sender As Object, ByVal e As DAQPilotEngine.DAQPilotDataEventArgs) Handles DaqPilotEngine1.DataArrival
        Dim i, j As Int16
        Dim numOfPoint As Int64
        Dim vStr As String
        Dim num As Long

        ' Data holds samples interleaved by channel, so the points per channel are the total
        ' length divided by the channel count; for example, 8 values over 2 channels gives 4
        ' points.
        numOfPoint = (UBound(e.Data) + 1) / e.NumberOfChannel

        DGraph1.XAxis.ViewNumber = numOfPoint

        DGraph1.PlotGraphs((e.Data), e.NumberOfChannel, True)
        '=======================================================================
        '''''''''Count how many value would be displayed in vDataList'''''''

        num = numOfPoint
        If (num > 10) Then
            num = 10
        End If

        vDataList.Items.Clear()
        ' Rows are capped at ten: 4 points gives 4 rows, while 500 points gives 10.
        For i = 0 To num - 1
            vStr = i
            vDataList.Items.Add(vStr)
            For j = 0 To e.NumberOfChannel - 1
                ' The index i*N+j picks channel j of sample i from the interleaved buffer.
                vStr = e.Data(i * e.NumberOfChannel + j)
                vDataList.Items((i)).SubItems().Add(vStr)
            Next
        Next


    End Sub
#End Region

End Class
