' Drives a DAQPilotEngine component from a form. Start rebuilds the ListView headers from the
' engine's enabled channels, then starts acquisition, and Stop halts it. Each DataArrival event
' plots the whole buffer and lists up to its first ten scans, one row per scan and one column per
' channel. Engine errors are shown in a message box.
Option Strict Off
Option Explicit On

Imports adlink.daqpilot.engine.v1
Imports adlink.daqpilot.engine.v1.DAQPilotEngine

Public Class Form1

    Private Sub DaqPilotEngine1_DataArrival(ByVal sender As Object, ByVal e As adlink.daqpilot.engine.v1.DAQPilotEngine.DAQPilotDataEventArgs) Handles DaqPilotEngine1.DataArrival
        Dim vStr As String
        Dim i, j As Int16
        Dim ScanNumber, BufferScans As Long
        ' Samples are interleaved scan by scan, so 400 samples on 4 channels (UBound 399) gives
        ' 400 / 4 = 100 scans.
        BufferScans = (UBound(e.Data) + 1) / e.NumberOfChannel

        '---Plot data of the buffer on graphic window---
        DGraph1.PlotGraphs(e.Data, e.NumberOfChannel)

        ScanNumber = BufferScans
            ' Only the first ten scans are listed, even when the buffer holds more.
            If (ScanNumber > 10) Then ScanNumber = 10

            '**The first ten data will be displayed on ListView window**
        vDataList.Items.Clear()
            For i = 0 To (ScanNumber - 1)
                vStr = i
                vDataList.Items.Add(vStr)
                For j = 0 To (e.NumberOfChannel - 1)
                    ' Channel j of scan i sits at index i * channels + j; with 4 channels, scan 2
                    ' channel 1 is index 9.
                    vStr = e.Data(((i * e.NumberOfChannel) + j))
                    ' Row i exists because the list was cleared and the row was added just above.
                    vDataList.Items(i).SubItems.Add(vStr)
                Next j
            Next i
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim headStr As String
        Dim enabledChNumList As Object
        Dim i As Integer

        '*** Create column header of ListView component for displaying data ***
        vDataList.Columns.Clear()

        '*** Get enabled channels information from DAQPilotEngine component ***
        enabledChNumList = DaqPilotEngine1.EnabledChNumList

        ' The row number column comes first, so channel i lands in column i + 1.
        vDataList.Columns.Add("No", 60)
        ' EnabledChNumList is late-bound as Object, which Option Strict Off allows.
        For i = 0 To UBound(enabledChNumList)
            headStr = "Ch " & enabledChNumList(i)
            vDataList.Columns.Add(headStr, 100)
        Next i
    End Sub

    Private Sub DaqPilotEngine1_DAQPilotError(ByVal sender As Object, ByVal e As adlink.daqpilot.engine.v1.DAQPilotEngine.DAQPilotErrorEventArgs) Handles DaqPilotEngine1.DAQPilotError
        MsgBox(e.ErrorString)
    End Sub

    Private Sub btn_Setting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Setting.Click
        DaqPilotEngine1.ShowPropertyPage()
    End Sub

    Private Sub btn_Start_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Start.Click
        ' Rebuilds the headers first so that they match any channels changed on the property page.
        Call Form1_Load(sender, e)
        DaqPilotEngine1.Start()
    End Sub

    Private Sub btn_Stop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Stop.Click
        DaqPilotEngine1.Stop()
    End Sub
End Class
