' Stand-in for the DGraph graph control: a plain control that draws each channel of the
' interleaved data it is given as a line, scaled to the range of the data.
Public Class AxDGraph
    Inherits Control
    Implements ISupportInitialize

    Private samples As Double() = {}
    Private channels As Integer = 1

    ''' <summary>
    ''' The saved state of the control; kept, and not used.
    ''' </summary>
    Public Property OcxState As AxHost.State

    Public ReadOnly Property XAxis As New DGraphAxis

    Public Sub BeginInit() Implements ISupportInitialize.BeginInit
    End Sub

    Public Sub EndInit() Implements ISupportInitialize.EndInit
    End Sub

    ''' <summary>
    ''' Draws the samples of numberOfChannel channels, interleaved by channel.
    ''' </summary>
    Public Sub PlotGraphs(ByVal data As Object, ByVal numberOfChannel As Integer, Optional ByVal flag As Boolean = False)
        samples = CType(data, Array).Cast(Of Object).Select(Function(v) Convert.ToDouble(v)).ToArray()
        channels = numberOfChannel
        Invalidate()
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        e.Graphics.Clear(Color.Black)
        Dim span = If(XAxis.ViewNumber > 1, XAxis.ViewNumber, samples.Length \ channels)
        Dim points = Math.Min(samples.Length \ channels, span)
        If points < 2 Then Return
        Dim low = samples.Min(), high = samples.Max()
        If high = low Then high = low + 1
        Dim colors = {Color.Yellow, Color.Lime, Color.Cyan, Color.Magenta, Color.White}
        For c = 0 To channels - 1
            Dim channel = c
            Using pen As New Pen(colors(channel Mod colors.Length))
                e.Graphics.DrawLines(pen, Enumerable.Range(0, points).Select(Function(i) New PointF(
                    i * (Width - 1) / (span - 1), (Height - 1) * (high - samples(i * channels + channel)) / (high - low))).ToArray())
            End Using
        Next
    End Sub
End Class

''' <summary>
''' The X axis: ViewNumber points span it.
''' </summary>
Public Class DGraphAxis
    Public Property ViewNumber As Integer
End Class
