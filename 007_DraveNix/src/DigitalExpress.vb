''' <summary>
''' Launches an external program whose executable path is kept in the "DigitalExpressPath" setting,
''' both when the window loads and when Start is clicked. A file dialog lets the user pick that
''' executable and saves the choice at once. On load, the message-number properties are filled
''' before the path is checked.
''' </summary>
Public Class DigitalExpress

    Public Property DIGITALEXPRESSGmsg As Integer
    Public Property SendMsgToDigitalExpress As Integer

    Private Sub BtnOpenFile_Click(sender As Object, e As EventArgs) Handles BtnOpenFile.Click

        OpenFileDialog1.Filter = "EXE Files (*.exe*)|*.exe"

        Dim result As DialogResult = OpenFileDialog1.ShowDialog()

        If result = System.Windows.Forms.DialogResult.OK Then
            Dim text As String = OpenFileDialog1.FileName
            txtDigitalExpressPath.Text = text
            ' Saved immediately, so the next load or Start click uses the new path.
            ModuleCW.SaveSettings("DigitalExpressPath", text)

        End If


    End Sub

    Private Sub BtnStart_Click(sender As Object, e As EventArgs) Handles BtnStart.Click
        ' Starts the program at the stored path, as opening the window does.
        DigitalExpress_Load(sender, e)
    End Sub


    Private Sub DigitalExpress_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Dim DigExpress As New ProcessStartInfo
        Dim explorer As Process

        Dim DigitalExpressPath As String
        DigitalExpressPath = ModuleCW.GetSettings("DigitalExpressPath", "")

        ' Both properties get the result for the same name string.
        DIGITALEXPRESSGmsg = RegisterWindowMessage("DigitalExpressPath")
        SendMsgToDigitalExpress = RegisterWindowMessage("DigitalExpressPath")

        ' Dir returns an empty string for a missing file, so an unset path and a path to a deleted
        ' file both show the prompt and start nothing.
        If DigitalExpressPath = "" Or Dir(DigitalExpressPath) = "" Then
            MsgBox("Set path to DigitalExpressPath and then re-run this program", vbOKOnly, "Set DigitalExpressPath")
            Exit Sub
        End If

        DigExpress.FileName = DigitalExpressPath

        explorer = Process.Start(DigExpress)
        sSleep(1000) ' Allow Digtal Express time to start

    End Sub

    Private Function RegisterWindowMessage(v As String) As Integer
    End Function
End Class
