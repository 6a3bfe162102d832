Imports System.IO

''' <summary>
''' "Save your DB" window: copies the log database (newlog.db beside the program) to a file the
''' user chooses.
''' </summary>
Public Class SaveSQLITE_DB
    Inherits Form

    Friend WithEvents BtnSave As New Button
    Friend WithEvents LblStatus As New Label

    Public Sub New()
        Text = "Save your DB"
        FormBorderStyle = FormBorderStyle.FixedDialog
        ClientSize = New Size(360, 80)
        BtnSave.Text = "Save newlog.db as..."
        BtnSave.SetBounds(10, 10, 160, 26)
        LblStatus.SetBounds(10, 46, 340, 26)
        Controls.AddRange(New Control() {BtnSave, LblStatus})
    End Sub

    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        Using dlg As New SaveFileDialog With {.Filter = "SQLite database (*.db)|*.db", .FileName = "newlog_" & Date.Now.ToString("yyyyMMdd") & ".db"}
            If dlg.ShowDialog() = DialogResult.OK Then
                LblStatus.Text = SaveDatabase(dlg.FileName)
            End If
        End Using
    End Sub

    ''' <summary>
    ''' Copies newlog.db to the target file, overwriting it, and returns the text shown to the user.
    ''' </summary>
    Public Function SaveDatabase(ByVal target As String) As String
        Try
            File.Copy(Path.Combine(Application.StartupPath, "newlog.db"), target, True)
            Return "Saved to " & target
        Catch ex As Exception
            Return "Not saved: " & ex.Message
        End Try
    End Function
End Class
