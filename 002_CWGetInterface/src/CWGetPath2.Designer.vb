<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class CWGetPath2
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtCWGetPath = New System.Windows.Forms.TextBox()
        Me.btnBrowse = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TxtCWType = New System.Windows.Forms.TextBox()
        Me.BtnBrowsercwType = New System.Windows.Forms.Button()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.OpenFileDialog2 = New System.Windows.Forms.OpenFileDialog()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(75, 13)
        Me.Label1.Text = "CWGet path"
        '
        'txtCWGetPath
        '
        Me.txtCWGetPath.Location = New System.Drawing.Point(100, 16)
        Me.txtCWGetPath.Name = "txtCWGetPath"
        Me.txtCWGetPath.Size = New System.Drawing.Size(300, 20)
        Me.txtCWGetPath.TabIndex = 0
        '
        'btnBrowse
        '
        Me.btnBrowse.Location = New System.Drawing.Point(406, 14)
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.Size = New System.Drawing.Size(71, 23)
        Me.btnBrowse.TabIndex = 1
        Me.btnBrowse.Text = "Browse"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 52)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(75, 13)
        Me.Label2.Text = "CWType path"
        '
        'TxtCWType
        '
        Me.TxtCWType.Location = New System.Drawing.Point(100, 49)
        Me.TxtCWType.Name = "TxtCWType"
        Me.TxtCWType.Size = New System.Drawing.Size(300, 20)
        Me.TxtCWType.TabIndex = 2
        '
        'BtnBrowsercwType
        '
        Me.BtnBrowsercwType.Location = New System.Drawing.Point(406, 47)
        Me.BtnBrowsercwType.Name = "BtnBrowsercwType"
        Me.BtnBrowsercwType.Size = New System.Drawing.Size(71, 23)
        Me.BtnBrowsercwType.TabIndex = 3
        Me.BtnBrowsercwType.Text = "Browse"
        '
        'CWGetPath2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(489, 84)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtCWGetPath)
        Me.Controls.Add(Me.btnBrowse)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TxtCWType)
        Me.Controls.Add(Me.BtnBrowsercwType)
        Me.Name = "CWGetPath2"
        Me.Text = "Set CwGet"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As Label
    Friend WithEvents txtCWGetPath As TextBox
    Friend WithEvents btnBrowse As Button
    Friend WithEvents Label2 As Label
    Friend WithEvents TxtCWType As TextBox
    Friend WithEvents BtnBrowsercwType As Button
    Friend WithEvents OpenFileDialog1 As OpenFileDialog
    Friend WithEvents OpenFileDialog2 As OpenFileDialog
End Class
