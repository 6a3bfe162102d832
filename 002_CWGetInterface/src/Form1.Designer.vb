<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Form1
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.txtText = New System.Windows.Forms.TextBox()
        Me.txtMessages = New System.Windows.Forms.TextBox()
        Me.CWGetTimer = New System.Windows.Forms.Timer(Me.components)
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.SetCwGetToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Btn1 = New System.Windows.Forms.Button()
        Me.Btn2 = New System.Windows.Forms.Button()
        Me.Btn3 = New System.Windows.Forms.Button()
        Me.Btn4 = New System.Windows.Forms.Button()
        Me.Btn5 = New System.Windows.Forms.Button()
        Me.Btn6 = New System.Windows.Forms.Button()
        Me.Btn7 = New System.Windows.Forms.Button()
        Me.Btn8 = New System.Windows.Forms.Button()
        Me.Btn9 = New System.Windows.Forms.Button()
        Me.Btn10 = New System.Windows.Forms.Button()
        Me.Btn11 = New System.Windows.Forms.Button()
        Me.Btn12 = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtText
        '
        Me.txtText.BackColor = System.Drawing.SystemColors.InfoText
        Me.txtText.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtText.ForeColor = System.Drawing.SystemColors.Window
        Me.txtText.Location = New System.Drawing.Point(23, 46)
        Me.txtText.Multiline = True
        Me.txtText.Name = "txtText"
        Me.txtText.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtText.Size = New System.Drawing.Size(726, 276)
        Me.txtText.TabIndex = 0
        '
        'txtMessages
        '
        Me.txtMessages.Location = New System.Drawing.Point(23, 328)
        Me.txtMessages.Multiline = True
        Me.txtMessages.Name = "txtMessages"
        Me.txtMessages.Size = New System.Drawing.Size(726, 136)
        Me.txtMessages.TabIndex = 1
        '
        'CWGetTimer
        '
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SetCwGetToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(782, 24)
        Me.MenuStrip1.TabIndex = 2
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'SetCwGetToolStripMenuItem
        '
        Me.SetCwGetToolStripMenuItem.Name = "SetCwGetToolStripMenuItem"
        Me.SetCwGetToolStripMenuItem.Size = New System.Drawing.Size(73, 20)
        Me.SetCwGetToolStripMenuItem.Text = "Set CwGet"
        '
        'Btn1
        '
        Me.Btn1.Location = New System.Drawing.Point(23, 471)
        Me.Btn1.Name = "Btn1"
        Me.Btn1.Size = New System.Drawing.Size(55, 23)
        Me.Btn1.TabIndex = 3
        Me.Btn1.Tag = "1"
        Me.Btn1.Text = "Button1"
        Me.Btn1.UseVisualStyleBackColor = True
        '
        'Btn2
        '
        Me.Btn2.Location = New System.Drawing.Point(84, 471)
        Me.Btn2.Name = "Btn2"
        Me.Btn2.Size = New System.Drawing.Size(55, 23)
        Me.Btn2.TabIndex = 3
        Me.Btn2.Tag = "2"
        Me.Btn2.Text = "Button1"
        Me.Btn2.UseVisualStyleBackColor = True
        '
        'Btn3
        '
        Me.Btn3.Location = New System.Drawing.Point(145, 470)
        Me.Btn3.Name = "Btn3"
        Me.Btn3.Size = New System.Drawing.Size(55, 23)
        Me.Btn3.TabIndex = 3
        Me.Btn3.Tag = "3"
        Me.Btn3.Text = "Button1"
        Me.Btn3.UseVisualStyleBackColor = True
        '
        'Btn4
        '
        Me.Btn4.Location = New System.Drawing.Point(206, 470)
        Me.Btn4.Name = "Btn4"
        Me.Btn4.Size = New System.Drawing.Size(55, 23)
        Me.Btn4.TabIndex = 3
        Me.Btn4.Tag = "4"
        Me.Btn4.Text = "Button1"
        Me.Btn4.UseVisualStyleBackColor = True
        '
        'Btn5
        '
        Me.Btn5.Location = New System.Drawing.Point(267, 470)
        Me.Btn5.Name = "Btn5"
        Me.Btn5.Size = New System.Drawing.Size(55, 23)
        Me.Btn5.TabIndex = 3
        Me.Btn5.Tag = "5"
        Me.Btn5.Text = "Button1"
        Me.Btn5.UseVisualStyleBackColor = True
        '
        'Btn6
        '
        Me.Btn6.Location = New System.Drawing.Point(328, 470)
        Me.Btn6.Name = "Btn6"
        Me.Btn6.Size = New System.Drawing.Size(55, 23)
        Me.Btn6.TabIndex = 3
        Me.Btn6.Tag = "6"
        Me.Btn6.Text = "Button1"
        Me.Btn6.UseVisualStyleBackColor = True
        '
        'Btn7
        '
        Me.Btn7.Location = New System.Drawing.Point(389, 470)
        Me.Btn7.Name = "Btn7"
        Me.Btn7.Size = New System.Drawing.Size(55, 23)
        Me.Btn7.TabIndex = 3
        Me.Btn7.Tag = "7"
        Me.Btn7.Text = "Button1"
        Me.Btn7.UseVisualStyleBackColor = True
        '
        'Btn8
        '
        Me.Btn8.Location = New System.Drawing.Point(450, 470)
        Me.Btn8.Name = "Btn8"
        Me.Btn8.Size = New System.Drawing.Size(55, 23)
        Me.Btn8.TabIndex = 3
        Me.Btn8.Tag = "8"
        Me.Btn8.Text = "Button1"
        Me.Btn8.UseVisualStyleBackColor = True
        '
        'Btn9
        '
        Me.Btn9.Location = New System.Drawing.Point(511, 470)
        Me.Btn9.Name = "Btn9"
        Me.Btn9.Size = New System.Drawing.Size(55, 23)
        Me.Btn9.TabIndex = 3
        Me.Btn9.Tag = "9"
        Me.Btn9.Text = "Button1"
        Me.Btn9.UseVisualStyleBackColor = True
        '
        'Btn10
        '
        Me.Btn10.Location = New System.Drawing.Point(572, 470)
        Me.Btn10.Name = "Btn10"
        Me.Btn10.Size = New System.Drawing.Size(55, 23)
        Me.Btn10.TabIndex = 3
        Me.Btn10.Tag = "10"
        Me.Btn10.Text = "Button1"
        Me.Btn10.UseVisualStyleBackColor = True
        '
        'Btn11
        '
        Me.Btn11.Location = New System.Drawing.Point(633, 470)
        Me.Btn11.Name = "Btn11"
        Me.Btn11.Size = New System.Drawing.Size(55, 23)
        Me.Btn11.TabIndex = 3
        Me.Btn11.Tag = "11"
        Me.Btn11.Text = "Button1"
        Me.Btn11.UseVisualStyleBackColor = True
        '
        'Btn12
        '
        Me.Btn12.Location = New System.Drawing.Point(694, 470)
        Me.Btn12.Name = "Btn12"
        Me.Btn12.Size = New System.Drawing.Size(55, 23)
        Me.Btn12.TabIndex = 3
        Me.Btn12.Tag = "12"
        Me.Btn12.Text = "Button1"
        Me.Btn12.UseVisualStyleBackColor = True
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(782, 539)
        Me.Controls.Add(Me.Btn12)
        Me.Controls.Add(Me.Btn11)
        Me.Controls.Add(Me.Btn10)
        Me.Controls.Add(Me.Btn9)
        Me.Controls.Add(Me.Btn8)
        Me.Controls.Add(Me.Btn7)
        Me.Controls.Add(Me.Btn6)
        Me.Controls.Add(Me.Btn5)
        Me.Controls.Add(Me.Btn4)
        Me.Controls.Add(Me.Btn3)
        Me.Controls.Add(Me.Btn2)
        Me.Controls.Add(Me.Btn1)
        Me.Controls.Add(Me.txtMessages)
        Me.Controls.Add(Me.txtText)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "Form1"
        Me.Text = "CW Decoder"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents txtText As TextBox
    Friend WithEvents txtMessages As TextBox
    Friend WithEvents CWGetTimer As Timer
    Friend WithEvents OpenFileDialog1 As OpenFileDialog
    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents SetCwGetToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Btn1 As Button
    Friend WithEvents Btn2 As Button
    Friend WithEvents Btn3 As Button
    Friend WithEvents Btn4 As Button
    Friend WithEvents Btn5 As Button
    Friend WithEvents Btn6 As Button
    Friend WithEvents Btn7 As Button
    Friend WithEvents Btn8 As Button
    Friend WithEvents Btn9 As Button
    Friend WithEvents Btn10 As Button
    Friend WithEvents Btn11 As Button
    Friend WithEvents Btn12 As Button
    Friend WithEvents ToolTip1 As ToolTip
End Class
