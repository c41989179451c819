''' <summary>
''' Shows a program's Form1 as the program does, closes the dialogs it opens (recording the text of
''' each message box) and records what the card prints.
''' </summary>
Public Class Session
    Implements IDisposable

    Public ReadOnly Form As Form
    Public ReadOnly Messages As New List(Of String)
    ''' <summary>Called with the task that the property page shows, before the page closes.</summary>
    Public OnPropertyPage As Action(Of Object)
    Private ReadOnly card As New IO.StringWriter
    Private ReadOnly console As IO.TextWriter = System.Console.Out
    Private WithEvents closer As New Timer With {.Interval = 20}

    Public Sub New(ByVal form As Form)
        Me.Form = form
        System.Console.SetOut(card)
        closer.Start()
        form.Show()
        Pump(50)
    End Sub

    ''' <summary>The lines the card printed.</summary>
    Public Function Printed() As String()
        Return card.ToString().Split({vbLf}, StringSplitOptions.RemoveEmptyEntries)
    End Function

    Public Function Find(Of T As Control)(ByVal name As String) As T
        Return CType(Form.Controls.Find(name, True)(0), T)
    End Function

    Public Sub Click(ByVal name As String)
        Find(Of Button)(name).PerformClick()
    End Sub

    ''' <summary>Runs the form's messages for that long, or until the condition holds.</summary>
    Public Sub Pump(ByVal milliseconds As Integer, Optional ByVal condition As Func(Of Boolean) = Nothing)
        Dim watch = Stopwatch.StartNew()
        Do
            Application.DoEvents()
            Threading.Thread.Sleep(5)
        Loop Until watch.ElapsedMilliseconds > milliseconds OrElse (condition IsNot Nothing AndAlso condition())
    End Sub

    Private Sub closer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles closer.Tick
        For Each dialog In Application.OpenForms.Cast(Of Form)().Where(Function(f) f IsNot Form).ToList()
            Dim grid = dialog.Controls.OfType(Of PropertyGrid)().FirstOrDefault()
            If grid IsNot Nothing Then
                OnPropertyPage?.Invoke(grid.SelectedObject)
            Else
                ' Mono's message box keeps its text in this field.
                Messages.Add(dialog.GetType().GetField("msgbox_text", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(dialog))
            End If
            dialog.Close()
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Form.Close()
        closer.Dispose()
        System.Console.SetOut(console)
    End Sub
End Class
