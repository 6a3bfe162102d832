''' <summary>
''' Help - About window: program title, version and copyright from the assembly.
''' </summary>
Public Class About
    Inherits Form

    Public Sub New()
        Text = "About " & My.Application.Info.Title
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False
        ClientSize = New Size(320, 120)
        Dim info As New Label With {.Location = New Point(10, 10), .Size = New Size(300, 70), .Text = My.Application.Info.Title & vbCrLf &
            "Version " & My.Application.Info.Version.ToString() & vbCrLf & My.Application.Info.Copyright}
        Dim ok As New Button With {.Text = "OK", .DialogResult = DialogResult.OK}
        ok.SetBounds(230, 86, 80, 26)
        AddHandler ok.Click, Sub() Close()
        Controls.AddRange(New Control() {info, ok})
        AcceptButton = ok
    End Sub
End Class
