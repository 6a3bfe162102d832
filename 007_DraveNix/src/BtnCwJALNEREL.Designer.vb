<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BtnCwJALNEREL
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BtnCwJALNEREL))
        Me.Btn11 = New System.Windows.Forms.Button()
        Me.Btn12 = New System.Windows.Forms.Button()
        Me.Btn2 = New System.Windows.Forms.Button()
        Me.Btn9 = New System.Windows.Forms.Button()
        Me.Btn3 = New System.Windows.Forms.Button()
        Me.Btn8 = New System.Windows.Forms.Button()
        Me.Btn10 = New System.Windows.Forms.Button()
        Me.Btn5 = New System.Windows.Forms.Button()
        Me.Btn1 = New System.Windows.Forms.Button()
        Me.Btn4 = New System.Windows.Forms.Button()
        Me.Btn7 = New System.Windows.Forms.Button()
        Me.Btn6 = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SuspendLayout()
        'Btn11
        Me.Btn11.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Btn11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn11.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Btn11.Location = New System.Drawing.Point(317, 12)
        Me.Btn11.Name = "Btn11"
        Me.Btn11.Size = New System.Drawing.Size(55, 25)
        Me.Btn11.TabIndex = 10
        Me.Btn11.Tag = "11"
        Me.Btn11.Text = "Button1"
        Me.Btn11.UseVisualStyleBackColor = False
        'Btn12
        Me.Btn12.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Btn12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn12.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Btn12.Location = New System.Drawing.Point(317, 43)
        Me.Btn12.Name = "Btn12"
        Me.Btn12.Size = New System.Drawing.Size(55, 25)
        Me.Btn12.TabIndex = 11
        Me.Btn12.Tag = "12"
        Me.Btn12.Text = "Button1"
        Me.Btn12.UseVisualStyleBackColor = False
        'Btn2
        Me.Btn2.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Btn2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn2.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Btn2.Location = New System.Drawing.Point(73, 12)
        Me.Btn2.Name = "Btn2"
        Me.Btn2.Size = New System.Drawing.Size(55, 25)
        Me.Btn2.TabIndex = 12
        Me.Btn2.Tag = "2"
        Me.Btn2.Text = "Button1"
        Me.Btn2.UseVisualStyleBackColor = False
        'Btn9
        Me.Btn9.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Btn9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn9.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Btn9.Location = New System.Drawing.Point(195, 43)
        Me.Btn9.Name = "Btn9"
        Me.Btn9.Size = New System.Drawing.Size(55, 25)
        Me.Btn9.TabIndex = 13
        Me.Btn9.Tag = "9"
        Me.Btn9.Text = "Button1"
        Me.Btn9.UseVisualStyleBackColor = False
        'Btn3
        Me.Btn3.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Btn3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn3.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Btn3.Location = New System.Drawing.Point(134, 12)
        Me.Btn3.Name = "Btn3"
        Me.Btn3.Size = New System.Drawing.Size(55, 25)
        Me.Btn3.TabIndex = 14
        Me.Btn3.Tag = "3"
        Me.Btn3.Text = "Button1"
        Me.Btn3.UseVisualStyleBackColor = False
        'Btn8
        Me.Btn8.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Btn8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn8.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Btn8.Location = New System.Drawing.Point(134, 43)
        Me.Btn8.Name = "Btn8"
        Me.Btn8.Size = New System.Drawing.Size(55, 25)
        Me.Btn8.TabIndex = 15
        Me.Btn8.Tag = "8"
        Me.Btn8.Text = "Button1"
        Me.Btn8.UseVisualStyleBackColor = False
        'Btn10
        Me.Btn10.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Btn10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn10.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Btn10.Location = New System.Drawing.Point(256, 43)
        Me.Btn10.Name = "Btn10"
        Me.Btn10.Size = New System.Drawing.Size(55, 25)
        Me.Btn10.TabIndex = 16
        Me.Btn10.Tag = "10"
        Me.Btn10.Text = "Button1"
        Me.Btn10.UseVisualStyleBackColor = False
        'Btn5
        Me.Btn5.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Btn5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn5.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Btn5.Location = New System.Drawing.Point(256, 12)
        Me.Btn5.Name = "Btn5"
        Me.Btn5.Size = New System.Drawing.Size(55, 25)
        Me.Btn5.TabIndex = 17
        Me.Btn5.Tag = "5"
        Me.Btn5.Text = "Button1"
        Me.Btn5.UseVisualStyleBackColor = False
        'Btn1
        Me.Btn1.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Btn1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn1.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Btn1.Location = New System.Drawing.Point(12, 12)
        Me.Btn1.Name = "Btn1"
        Me.Btn1.Size = New System.Drawing.Size(55, 25)
        Me.Btn1.TabIndex = 18
        Me.Btn1.Tag = "1"
        Me.Btn1.Text = "Button1"
        Me.Btn1.UseVisualStyleBackColor = False
        'Btn4
        Me.Btn4.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Btn4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn4.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Btn4.Location = New System.Drawing.Point(195, 12)
        Me.Btn4.Name = "Btn4"
        Me.Btn4.Size = New System.Drawing.Size(55, 25)
        Me.Btn4.TabIndex = 19
        Me.Btn4.Tag = "4"
        Me.Btn4.Text = "Button1"
        Me.Btn4.UseVisualStyleBackColor = False
        'Btn7
        Me.Btn7.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Btn7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn7.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Btn7.Location = New System.Drawing.Point(73, 43)
        Me.Btn7.Name = "Btn7"
        Me.Btn7.Size = New System.Drawing.Size(55, 25)
        Me.Btn7.TabIndex = 20
        Me.Btn7.Tag = "7"
        Me.Btn7.Text = "Button1"
        Me.Btn7.UseVisualStyleBackColor = False
        'Btn6
        Me.Btn6.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Btn6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn6.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Btn6.Location = New System.Drawing.Point(12, 43)
        Me.Btn6.Name = "Btn6"
        Me.Btn6.Size = New System.Drawing.Size(55, 25)
        Me.Btn6.TabIndex = 21
        Me.Btn6.Tag = "6"
        Me.Btn6.Text = "Button1"
        Me.Btn6.UseVisualStyleBackColor = False
        'BtnCwJALNEREL
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.ClientSize = New System.Drawing.Size(384, 84)
        Me.Controls.Add(Me.Btn11)
        Me.Controls.Add(Me.Btn12)
        Me.Controls.Add(Me.Btn2)
        Me.Controls.Add(Me.Btn9)
        Me.Controls.Add(Me.Btn3)
        Me.Controls.Add(Me.Btn8)
        Me.Controls.Add(Me.Btn10)
        Me.Controls.Add(Me.Btn5)
        Me.Controls.Add(Me.Btn1)
        Me.Controls.Add(Me.Btn4)
        Me.Controls.Add(Me.Btn7)
        Me.Controls.Add(Me.Btn6)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "BtnCwJALNEREL"
        Me.Text = "Macro CwJALNEREL"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Btn11 As Button
    Friend WithEvents Btn12 As Button
    Friend WithEvents Btn2 As Button
    Friend WithEvents Btn9 As Button
    Friend WithEvents Btn3 As Button
    Friend WithEvents Btn8 As Button
    Friend WithEvents Btn10 As Button
    Friend WithEvents Btn5 As Button
    Friend WithEvents Btn1 As Button
    Friend WithEvents Btn4 As Button
    Friend WithEvents Btn7 As Button
    Friend WithEvents Btn6 As Button
    Friend WithEvents ToolTip1 As ToolTip
End Class
