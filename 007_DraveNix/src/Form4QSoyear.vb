''' <summary>
''' A window whose load and closed handlers are empty, adding no behavior.
''' </summary>
Public Class Form4QSoyear


    Private Sub Form4_Closed(sender As Object, e As EventArgs) Handles Me.Closed
    End Sub

    Private Sub Form4_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class
