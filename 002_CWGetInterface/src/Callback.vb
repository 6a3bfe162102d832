Friend Class Callback
    Inherits System.Windows.Forms.Form
    Private Sub Callback_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Try
            ' Any failure while registering this form is reported, and loading continues.
            LoadCallback(Me)
        Catch ex As Exception
            MsgBox("Callback registration failed: " & ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

End Class
