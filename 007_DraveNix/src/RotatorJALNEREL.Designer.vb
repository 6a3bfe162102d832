<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RotatorJALNEREL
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
        Me.LblCall = New System.Windows.Forms.Label()
        Me.TextBoxcCALL = New System.Windows.Forms.TextBox()
        Me.LblGradi = New System.Windows.Forms.Label()
        Me.TxtGradi = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'LblCall
        '
        Me.LblCall.AutoSize = True
        Me.LblCall.Location = New System.Drawing.Point(12, 15)
        Me.LblCall.Name = "LblCall"
        Me.LblCall.Text = "CALL"
        '
        'TextBoxcCALL
        '
        Me.TextBoxcCALL.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBoxcCALL.Location = New System.Drawing.Point(70, 10)
        Me.TextBoxcCALL.Name = "TextBoxcCALL"
        Me.TextBoxcCALL.ReadOnly = True
        Me.TextBoxcCALL.Size = New System.Drawing.Size(130, 26)
        Me.TextBoxcCALL.TabIndex = 0
        '
        'LblGradi
        '
        Me.LblGradi.AutoSize = True
        Me.LblGradi.Location = New System.Drawing.Point(12, 49)
        Me.LblGradi.Name = "LblGradi"
        Me.LblGradi.Text = "Heading"
        '
        'TxtGradi
        '
        Me.TxtGradi.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TxtGradi.Location = New System.Drawing.Point(70, 44)
        Me.TxtGradi.Name = "TxtGradi"
        Me.TxtGradi.Size = New System.Drawing.Size(60, 26)
        Me.TxtGradi.TabIndex = 1
        '
        'RotatorJALNEREL
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(212, 84)
        Me.Controls.Add(Me.LblCall)
        Me.Controls.Add(Me.TextBoxcCALL)
        Me.Controls.Add(Me.LblGradi)
        Me.Controls.Add(Me.TxtGradi)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "RotatorJALNEREL"
        Me.Text = "Rotor Control"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LblCall As System.Windows.Forms.Label
    Friend WithEvents TextBoxcCALL As System.Windows.Forms.TextBox
    Friend WithEvents LblGradi As System.Windows.Forms.Label
    Friend WithEvents TxtGradi As System.Windows.Forms.TextBox
End Class
