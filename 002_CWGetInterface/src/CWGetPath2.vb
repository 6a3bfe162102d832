''' <summary>
''' Settings form for the paths of the CW decoder (CWGet) and the CW sender (CWType). Form1 fills the
''' two text boxes at start; Browse saves the chosen program, which is used at the next start.
''' </summary>
Public Class CWGetPath2

    Private Sub BtnBrowse_Click(sender As Object, e As EventArgs) Handles btnBrowse.Click
        Dim sPath As String
        ' A cancelled dialog leaves the saved path unchanged.
        OpenFileDialog1.Filter = "EXE Files (*.exe*)|*.exe"
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            sPath = OpenFileDialog1.FileName
            txtCWGetPath.Text = sPath
            SaveSettings("CWGetPath", sPath)
        End If
    End Sub

    Private Sub BtnBrowsercwType_Click(sender As Object, e As EventArgs) Handles BtnBrowsercwType.Click
        Dim sPath As String
        OpenFileDialog2.Filter = "EXE Files (*.exe*)|*.exe"
        If OpenFileDialog2.ShowDialog() = DialogResult.OK Then
            sPath = OpenFileDialog2.FileName
            TxtCWType.Text = sPath
            SaveSettings("CWTypePath", sPath)
        End If
    End Sub

End Class
