''' <summary>
''' The WSJT-X message list of the configuration window (Module1.WSJTwin, "WSJT-X Message List"):
''' a WSJT list of its own. Opening it starts the WSJT-X link (WSJTCode) if it is not running.
''' </summary>
Public Class WSJTTest
    Inherits WSJTList

    Private Sub WSJTTest_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Text = "WSJT-X Message List"
        If Not WSJTCode.IsHandleCreated Then
            WSJTCode.Show()
            WSJTCode.Visible = False
        End If
    End Sub

    Private Sub WSJTTest_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        WSJTwin = Nothing
    End Sub
End Class
