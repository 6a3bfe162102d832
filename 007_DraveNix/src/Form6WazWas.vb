' Checklist window of Form1Summary: the CQ zones (LblWAZ) and US states (LblWAS) not yet worked in
' the year read. Form1Summary fills both lists and removes each worked item.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Public Class Form6WazWas
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer
    Friend WithEvents LblWAZ As ListBox
    Friend WithEvents LblWAS As ListBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label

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
        Me.Label1 = New Label() With {.Text = "WAZ not worked", .Location = New Point(8, 6), .AutoSize = True}
        Me.Label2 = New Label() With {.Text = "WAS not worked", .Location = New Point(128, 6), .AutoSize = True}
        Me.LblWAZ = New ListBox() With {.Name = "LblWAZ", .Location = New Point(8, 26), .Size = New Size(110, 360)}
        Me.LblWAS = New ListBox() With {.Name = "LblWAS", .Location = New Point(128, 26), .Size = New Size(110, 360)}
        Me.Controls.AddRange(New Control() {Me.Label1, Me.Label2, Me.LblWAZ, Me.LblWAS})
        Me.ClientSize = New Size(248, 394)
        Me.Font = New Font("Arial", 9.0!)
        Me.Name = "Form6WazWas"
        Me.Text = "WAZ / WAS"
        Me.ResumeLayout(False)
    End Sub

End Class
