<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DisplayInformation
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TxtInformation = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'TxtInformation
        '
        Me.TxtInformation.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TxtInformation.Font = New System.Drawing.Font("Consolas", 10.0!)
        Me.TxtInformation.Multiline = True
        Me.TxtInformation.Name = "TxtInformation"
        Me.TxtInformation.ReadOnly = True
        Me.TxtInformation.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TxtInformation.TabIndex = 0
        Me.TxtInformation.WordWrap = False
        '
        'DisplayInformation
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(560, 260)
        Me.Controls.Add(Me.TxtInformation)
        Me.Name = "DisplayInformation"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Display Information"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TxtInformation As System.Windows.Forms.TextBox
End Class
