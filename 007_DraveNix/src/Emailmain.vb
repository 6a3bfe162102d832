' E-mail window for a QSL: the QSO text the QSL designer (CreateQSL) puts on the card is typed in
' TxtBody. Send writes the mail, with the designed card QSL_CREATE.bmp attached, as an .eml file in
' the folder "mail" beside the program.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Public Class Emailmain
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer
    Friend WithEvents LblTo As Label
    Friend WithEvents TxtTo As TextBox
    Friend WithEvents LblSubject As Label
    Friend WithEvents TxtSubject As TextBox
    Friend WithEvents TxtBody As TextBox
    Friend WithEvents BtnSend As Button

    Public Sub New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then components.Dispose()
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.SuspendLayout()
        Me.LblTo = New Label() With {.Text = "To", .Location = New Point(8, 11), .AutoSize = True}
        Me.TxtTo = New TextBox() With {.Name = "TxtTo", .Location = New Point(70, 8), .Size = New Size(300, 20)}
        Me.LblSubject = New Label() With {.Text = "Subject", .Location = New Point(8, 37), .AutoSize = True}
        Me.TxtSubject = New TextBox() With {.Name = "TxtSubject", .Location = New Point(70, 34), .Size = New Size(300, 20), .Text = "QSL"}
        Me.TxtBody = New TextBox() With {.Name = "TxtBody", .Location = New Point(8, 62), .Size = New Size(362, 150), .Multiline = True, .ScrollBars = ScrollBars.Vertical}
        Me.BtnSend = New Button() With {.Name = "BtnSend", .Text = "Send", .Location = New Point(290, 220), .Size = New Size(80, 26)}
        Me.Controls.AddRange(New Control() {Me.LblTo, Me.TxtTo, Me.LblSubject, Me.TxtSubject, Me.TxtBody, Me.BtnSend})
        Me.ClientSize = New Size(380, 254)
        Me.Font = New Font("Arial", 9.0!)
        Me.Name = "Emailmain"
        Me.Text = "Email QSL"
        Me.ResumeLayout(False)
    End Sub

    Private Sub BtnSend_Click(sender As Object, e As EventArgs) Handles BtnSend.Click
        Dim dir As String = IO.Path.Combine(Application.StartupPath, "mail")
        IO.Directory.CreateDirectory(dir)
        Try
            Using msg As New Net.Mail.MailMessage(If(NewLogSQLite.TXTMYCalsign.Text = "", "qsl", NewLogSQLite.TXTMYCalsign.Text) & "@localhost", TxtTo.Text, TxtSubject.Text, TxtBody.Text)
                If IO.File.Exists("./QSL_CREATE.bmp") Then msg.Attachments.Add(New Net.Mail.Attachment("./QSL_CREATE.bmp"))
                Using smtp As New Net.Mail.SmtpClient("localhost")
                    smtp.DeliveryMethod = Net.Mail.SmtpDeliveryMethod.SpecifiedPickupDirectory
                    smtp.PickupDirectoryLocation = dir
                    smtp.Send(msg)
                End Using
            End Using
            MsgBox("Mail written in " & dir)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

End Class
