' Stand-in for the error dialog of .NET Framework's Windows Forms, compiled into each program. Where an
' event handler of a form throws, .NET shows that dialog and the program goes on; Mono, which takes
' no session for interactive, ends the program instead. This shows the dialog as .NET does.
Namespace My
    Partial Friend Class MyApplication
        Private Sub ShowErrorDialogs(ByVal sender As Object, ByVal e As ApplicationServices.StartupEventArgs) Handles Me.Startup
            AddHandler System.Windows.Forms.Application.ThreadException, AddressOf ShowErrorDialog
        End Sub

        Private Sub ShowErrorDialog(ByVal sender As Object, ByVal e As Threading.ThreadExceptionEventArgs)
            If New ThreadExceptionDialog(e.Exception).ShowDialog() = DialogResult.Abort Then System.Windows.Forms.Application.Exit()
        End Sub
    End Class
End Namespace
