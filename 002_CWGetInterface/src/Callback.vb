Friend Class Callback
    Inherits System.Windows.Forms.Form
    Private Sub Callback_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Try
            ' Any failure while registering this form is swallowed, so loading continues.
            LoadCallback(Me)
        Catch ex As Exception

        End Try
    End Sub

End Class
