''' <summary>
''' Handles unhandled UI-thread exceptions once PTTPort registers it with
''' Application.ThreadException. ShowThreadExceptionDialog builds a message from the exception's
''' text, type and stack trace and returns a DialogResult, which decides whether the application
''' exits. If anything on that path throws, a fixed fatal-error box is shown, and the Finally exits
''' the application even if that box fails.
''' </summary>
Friend Class ThreadExceptionHandler

    Public Sub Application_ThreadException(ByVal sender As Object, ByVal e As System.Threading.ThreadExceptionEventArgs)

        Try
            Dim result As DialogResult = ShowThreadExceptionDialog(e.Exception)

            ' Exits the program when the user clicks Abort.
            If (result = DialogResult.Abort) Then
                Application.Exit()
            End If

        Catch
            ' Fatal error, terminate program
            Try
                MessageBox.Show("Fatal Error", "Fatal Error", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Finally
                Application.Exit()
            End Try
        End Try
    End Sub

    ' Creates the error message.
    Private Function ShowThreadExceptionDialog(ByVal ex As Exception) As System.Windows.Forms.DialogResult

        Dim errorMsg As String = "Unhandled Exception:" + ControlChars.CrLf + ControlChars.CrLf + ex.Message + ControlChars.CrLf + ControlChars.CrLf
        errorMsg = errorMsg + ex.GetType().ToString() + ControlChars.CrLf + ControlChars.CrLf + "Stack Trace:" + ControlChars.CrLf + ex.StackTrace

        Return Nothing
    End Function

End Class
