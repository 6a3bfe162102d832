<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DigitalContestSET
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
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ColorDialog = New System.Windows.Forms.ColorDialog()
        Me.DefaultColors = New System.Windows.Forms.Button()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.MColor3 = New System.Windows.Forms.Label()
        Me.MColor2 = New System.Windows.Forms.Label()
        Me.MColor1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.CMBInputSound = New System.Windows.Forms.ComboBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.rbIC3 = New System.Windows.Forms.RadioButton()
        Me.rbIC2 = New System.Windows.Forms.RadioButton()
        Me.rbIC1 = New System.Windows.Forms.RadioButton()
        Me.MColor0 = New System.Windows.Forms.Label()
        Me.SColor5 = New System.Windows.Forms.Label()
        Me.SColor4 = New System.Windows.Forms.Label()
        Me.SColor3 = New System.Windows.Forms.Label()
        Me.SColor2 = New System.Windows.Forms.Label()
        Me.SColor1 = New System.Windows.Forms.Label()
        Me.SColor0 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.WColor7 = New System.Windows.Forms.Label()
        Me.WColor6 = New System.Windows.Forms.Label()
        Me.WColor5 = New System.Windows.Forms.Label()
        Me.OpenFileDialog2 = New System.Windows.Forms.OpenFileDialog()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.WColor4 = New System.Windows.Forms.Label()
        Me.WColor3 = New System.Windows.Forms.Label()
        Me.WColor2 = New System.Windows.Forms.Label()
        Me.WColor1 = New System.Windows.Forms.Label()
        Me.WColor0 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.pictlevel = New System.Windows.Forms.PictureBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.BtnOpenFLDG = New System.Windows.Forms.Button()
        Me.TxtOpenfldigi = New System.Windows.Forms.TextBox()
        Me.OpenFldigidialog = New System.Windows.Forms.OpenFileDialog()
        Me.ToolTip2 = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBox2.SuspendLayout()
        CType(Me.pictlevel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'DefaultColors
        '
        Me.DefaultColors.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.DefaultColors.Location = New System.Drawing.Point(194, 89)
        Me.DefaultColors.Name = "DefaultColors"
        Me.DefaultColors.Size = New System.Drawing.Size(87, 29)
        Me.DefaultColors.TabIndex = 41
        Me.DefaultColors.Text = "Default"
        Me.DefaultColors.UseVisualStyleBackColor = False
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(11, 102)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(29, 13)
        Me.Label37.TabIndex = 40
        Me.Label37.Text = "Misc"
        '
        'MColor3
        '
        Me.MColor3.BackColor = System.Drawing.Color.Black
        Me.MColor3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MColor3.Location = New System.Drawing.Point(129, 94)
        Me.MColor3.Name = "MColor3"
        Me.MColor3.Size = New System.Drawing.Size(20, 21)
        Me.MColor3.TabIndex = 39
        Me.MColor3.Tag = "3"
        '
        'MColor2
        '
        Me.MColor2.BackColor = System.Drawing.Color.Black
        Me.MColor2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MColor2.Location = New System.Drawing.Point(108, 94)
        Me.MColor2.Name = "MColor2"
        Me.MColor2.Size = New System.Drawing.Size(20, 21)
        Me.MColor2.TabIndex = 38
        Me.MColor2.Tag = "2"
        '
        'MColor1
        '
        Me.MColor1.BackColor = System.Drawing.Color.Black
        Me.MColor1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MColor1.Location = New System.Drawing.Point(87, 94)
        Me.MColor1.Name = "MColor1"
        Me.MColor1.Size = New System.Drawing.Size(20, 21)
        Me.MColor1.TabIndex = 37
        Me.MColor1.Tag = "1"
        '
        'Label3
        '
        Me.Label3.AccessibleName = ""
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(95, 49)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(101, 16)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Input Channel"
        '
        'CMBInputSound
        '
        Me.CMBInputSound.FormattingEnabled = True
        Me.CMBInputSound.Location = New System.Drawing.Point(6, 23)
        Me.CMBInputSound.Name = "CMBInputSound"
        Me.CMBInputSound.Size = New System.Drawing.Size(278, 24)
        Me.CMBInputSound.TabIndex = 0
        Me.CMBInputSound.Tag = "0"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.rbIC3)
        Me.GroupBox2.Controls.Add(Me.rbIC2)
        Me.GroupBox2.Controls.Add(Me.rbIC1)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.CMBInputSound)
        Me.GroupBox2.Location = New System.Drawing.Point(287, 15)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(290, 100)
        Me.GroupBox2.TabIndex = 42
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Input Soundcard #"
        '
        'rbIC3
        '
        Me.rbIC3.AutoSize = True
        Me.rbIC3.Location = New System.Drawing.Point(208, 67)
        Me.rbIC3.Name = "rbIC3"
        Me.rbIC3.Size = New System.Drawing.Size(62, 20)
        Me.rbIC3.TabIndex = 4
        Me.rbIC3.TabStop = True
        Me.rbIC3.Tag = "2"
        Me.rbIC3.Text = "Right"
        Me.rbIC3.UseVisualStyleBackColor = True
        '
        'rbIC2
        '
        Me.rbIC2.AutoSize = True
        Me.rbIC2.Location = New System.Drawing.Point(123, 67)
        Me.rbIC2.Name = "rbIC2"
        Me.rbIC2.Size = New System.Drawing.Size(51, 20)
        Me.rbIC2.TabIndex = 3
        Me.rbIC2.TabStop = True
        Me.rbIC2.Tag = "1"
        Me.rbIC2.Text = "Left"
        Me.rbIC2.UseVisualStyleBackColor = True
        '
        'rbIC1
        '
        Me.rbIC1.AutoSize = True
        Me.rbIC1.Location = New System.Drawing.Point(24, 67)
        Me.rbIC1.Name = "rbIC1"
        Me.rbIC1.Size = New System.Drawing.Size(64, 20)
        Me.rbIC1.TabIndex = 2
        Me.rbIC1.TabStop = True
        Me.rbIC1.Tag = "0"
        Me.rbIC1.Text = "Mono"
        Me.rbIC1.UseVisualStyleBackColor = True
        '
        'MColor0
        '
        Me.MColor0.BackColor = System.Drawing.Color.Black
        Me.MColor0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MColor0.Location = New System.Drawing.Point(66, 94)
        Me.MColor0.Name = "MColor0"
        Me.MColor0.Size = New System.Drawing.Size(20, 21)
        Me.MColor0.TabIndex = 36
        Me.MColor0.Tag = "0"
        '
        'SColor5
        '
        Me.SColor5.BackColor = System.Drawing.Color.Black
        Me.SColor5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SColor5.Location = New System.Drawing.Point(168, 70)
        Me.SColor5.Name = "SColor5"
        Me.SColor5.Size = New System.Drawing.Size(20, 21)
        Me.SColor5.TabIndex = 35
        Me.SColor5.Tag = "5"
        '
        'SColor4
        '
        Me.SColor4.BackColor = System.Drawing.Color.Black
        Me.SColor4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SColor4.Location = New System.Drawing.Point(148, 70)
        Me.SColor4.Name = "SColor4"
        Me.SColor4.Size = New System.Drawing.Size(20, 21)
        Me.SColor4.TabIndex = 34
        Me.SColor4.Tag = "4"
        '
        'SColor3
        '
        Me.SColor3.BackColor = System.Drawing.Color.Black
        Me.SColor3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SColor3.Location = New System.Drawing.Point(127, 70)
        Me.SColor3.Name = "SColor3"
        Me.SColor3.Size = New System.Drawing.Size(20, 21)
        Me.SColor3.TabIndex = 33
        Me.SColor3.Tag = "3"
        '
        'SColor2
        '
        Me.SColor2.BackColor = System.Drawing.Color.Black
        Me.SColor2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SColor2.Location = New System.Drawing.Point(107, 70)
        Me.SColor2.Name = "SColor2"
        Me.SColor2.Size = New System.Drawing.Size(20, 21)
        Me.SColor2.TabIndex = 32
        Me.SColor2.Tag = "2"
        '
        'SColor1
        '
        Me.SColor1.BackColor = System.Drawing.Color.Black
        Me.SColor1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SColor1.Location = New System.Drawing.Point(87, 70)
        Me.SColor1.Name = "SColor1"
        Me.SColor1.Size = New System.Drawing.Size(20, 21)
        Me.SColor1.TabIndex = 31
        Me.SColor1.Tag = "1"
        '
        'SColor0
        '
        Me.SColor0.BackColor = System.Drawing.Color.Black
        Me.SColor0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SColor0.Location = New System.Drawing.Point(66, 70)
        Me.SColor0.Name = "SColor0"
        Me.SColor0.Size = New System.Drawing.Size(20, 21)
        Me.SColor0.TabIndex = 30
        Me.SColor0.Tag = "0"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(9, 74)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(52, 13)
        Me.Label30.TabIndex = 29
        Me.Label30.Text = "Spectrum"
        '
        'WColor7
        '
        Me.WColor7.BackColor = System.Drawing.Color.Black
        Me.WColor7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.WColor7.Location = New System.Drawing.Point(208, 43)
        Me.WColor7.Name = "WColor7"
        Me.WColor7.Size = New System.Drawing.Size(20, 21)
        Me.WColor7.TabIndex = 28
        Me.WColor7.Tag = "7"
        '
        'WColor6
        '
        Me.WColor6.BackColor = System.Drawing.Color.Black
        Me.WColor6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.WColor6.Location = New System.Drawing.Point(188, 43)
        Me.WColor6.Name = "WColor6"
        Me.WColor6.Size = New System.Drawing.Size(20, 21)
        Me.WColor6.TabIndex = 27
        Me.WColor6.Tag = "6"
        '
        'WColor5
        '
        Me.WColor5.BackColor = System.Drawing.Color.Black
        Me.WColor5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.WColor5.Location = New System.Drawing.Point(167, 43)
        Me.WColor5.Name = "WColor5"
        Me.WColor5.Size = New System.Drawing.Size(20, 21)
        Me.WColor5.TabIndex = 26
        Me.WColor5.Tag = "5"
        '
        'OpenFileDialog2
        '
        Me.OpenFileDialog2.FileName = "OpenFileDialog2"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'WColor4
        '
        Me.WColor4.BackColor = System.Drawing.Color.Black
        Me.WColor4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.WColor4.Location = New System.Drawing.Point(147, 43)
        Me.WColor4.Name = "WColor4"
        Me.WColor4.Size = New System.Drawing.Size(20, 21)
        Me.WColor4.TabIndex = 25
        Me.WColor4.Tag = "4"
        '
        'WColor3
        '
        Me.WColor3.BackColor = System.Drawing.Color.Black
        Me.WColor3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.WColor3.Location = New System.Drawing.Point(126, 43)
        Me.WColor3.Name = "WColor3"
        Me.WColor3.Size = New System.Drawing.Size(20, 21)
        Me.WColor3.TabIndex = 24
        Me.WColor3.Tag = "3"
        '
        'WColor2
        '
        Me.WColor2.BackColor = System.Drawing.Color.Black
        Me.WColor2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.WColor2.Location = New System.Drawing.Point(106, 43)
        Me.WColor2.Name = "WColor2"
        Me.WColor2.Size = New System.Drawing.Size(20, 21)
        Me.WColor2.TabIndex = 23
        Me.WColor2.Tag = "2"
        '
        'WColor1
        '
        Me.WColor1.BackColor = System.Drawing.Color.Black
        Me.WColor1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.WColor1.Location = New System.Drawing.Point(86, 43)
        Me.WColor1.Name = "WColor1"
        Me.WColor1.Size = New System.Drawing.Size(20, 21)
        Me.WColor1.TabIndex = 22
        Me.WColor1.Tag = "1"
        '
        'WColor0
        '
        Me.WColor0.BackColor = System.Drawing.Color.Black
        Me.WColor0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.WColor0.Location = New System.Drawing.Point(65, 43)
        Me.WColor0.Name = "WColor0"
        Me.WColor0.Size = New System.Drawing.Size(20, 21)
        Me.WColor0.TabIndex = 21
        Me.WColor0.Tag = "0"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(9, 48)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(49, 13)
        Me.Label22.TabIndex = 20
        Me.Label22.Text = "Waterfall"
        '
        'pictlevel
        '
        Me.pictlevel.BackColor = System.Drawing.Color.Black
        Me.pictlevel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pictlevel.Location = New System.Drawing.Point(54, 17)
        Me.pictlevel.Name = "pictlevel"
        Me.pictlevel.Size = New System.Drawing.Size(227, 21)
        Me.pictlevel.TabIndex = 19
        Me.pictlevel.TabStop = False
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(9, 23)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(33, 13)
        Me.Label21.TabIndex = 18
        Me.Label21.Text = "Level"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.Controls.Add(Me.DefaultColors)
        Me.GroupBox1.Controls.Add(Me.Label37)
        Me.GroupBox1.Controls.Add(Me.MColor3)
        Me.GroupBox1.Controls.Add(Me.MColor2)
        Me.GroupBox1.Controls.Add(Me.MColor1)
        Me.GroupBox1.Controls.Add(Me.MColor0)
        Me.GroupBox1.Controls.Add(Me.SColor5)
        Me.GroupBox1.Controls.Add(Me.SColor4)
        Me.GroupBox1.Controls.Add(Me.SColor3)
        Me.GroupBox1.Controls.Add(Me.SColor2)
        Me.GroupBox1.Controls.Add(Me.SColor1)
        Me.GroupBox1.Controls.Add(Me.SColor0)
        Me.GroupBox1.Controls.Add(Me.Label30)
        Me.GroupBox1.Controls.Add(Me.WColor7)
        Me.GroupBox1.Controls.Add(Me.WColor6)
        Me.GroupBox1.Controls.Add(Me.WColor5)
        Me.GroupBox1.Controls.Add(Me.WColor4)
        Me.GroupBox1.Controls.Add(Me.WColor3)
        Me.GroupBox1.Controls.Add(Me.WColor2)
        Me.GroupBox1.Controls.Add(Me.WColor1)
        Me.GroupBox1.Controls.Add(Me.WColor0)
        Me.GroupBox1.Controls.Add(Me.Label22)
        Me.GroupBox1.Controls.Add(Me.pictlevel)
        Me.GroupBox1.Controls.Add(Me.Label21)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.Gold
        Me.GroupBox1.Location = New System.Drawing.Point(12, 148)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(588, 133)
        Me.GroupBox1.TabIndex = 19
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Waterfall Settings"
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.GroupBox3.Controls.Add(Me.CheckBox1)
        Me.GroupBox3.Controls.Add(Me.TextBox1)
        Me.GroupBox3.Controls.Add(Me.Label9)
        Me.GroupBox3.Controls.Add(Me.Label8)
        Me.GroupBox3.Controls.Add(Me.RadioButton2)
        Me.GroupBox3.Controls.Add(Me.RadioButton1)
        Me.GroupBox3.Controls.Add(Me.Label1)
        Me.GroupBox3.Controls.Add(Me.BtnOpenFLDG)
        Me.GroupBox3.Controls.Add(Me.TxtOpenfldigi)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.Color.Yellow
        Me.GroupBox3.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(461, 130)
        Me.GroupBox3.TabIndex = 20
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Fldigi setup"
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox1.Location = New System.Drawing.Point(6, 33)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(64, 20)
        Me.CheckBox1.TabIndex = 9
        Me.CheckBox1.Text = "Active"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(162, 37)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(65, 21)
        Me.TextBox1.TabIndex = 7
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(123, 17)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(150, 16)
        Me.Label9.TabIndex = 6
        Me.Label9.Text = "Alineamento Frequenza"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(275, 17)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(128, 16)
        Me.Label8.TabIndex = 5
        Me.Label8.Text = "Tipo di Alineamento"
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(327, 35)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(48, 19)
        Me.RadioButton2.TabIndex = 4
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.Text = "LSB"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Location = New System.Drawing.Point(274, 35)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(50, 19)
        Me.RadioButton1.TabIndex = 3
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "USB"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(91, 61)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(157, 16)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Percorso di installazione "
        '
        'BtnOpenFLDG
        '
        Me.BtnOpenFLDG.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnOpenFLDG.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.BtnOpenFLDG.Location = New System.Drawing.Point(270, 71)
        Me.BtnOpenFLDG.Name = "BtnOpenFLDG"
        Me.BtnOpenFLDG.Size = New System.Drawing.Size(105, 35)
        Me.BtnOpenFLDG.TabIndex = 1
        Me.BtnOpenFLDG.Text = "Open"
        Me.BtnOpenFLDG.UseVisualStyleBackColor = True
        '
        'TxtOpenfldigi
        '
        Me.TxtOpenfldigi.Location = New System.Drawing.Point(16, 77)
        Me.TxtOpenfldigi.Name = "TxtOpenfldigi"
        Me.TxtOpenfldigi.Size = New System.Drawing.Size(248, 21)
        Me.TxtOpenfldigi.TabIndex = 0
        '
        'OpenFldigidialog
        '
        Me.OpenFldigidialog.FileName = "OpenFileDialog1"
        '
        'DigitalContestSET
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.ClientSize = New System.Drawing.Size(606, 287)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "DigitalContestSET"
        Me.Text = "DigitalContestSET"
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.pictlevel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ColorDialog As System.Windows.Forms.ColorDialog
    Friend WithEvents DefaultColors As System.Windows.Forms.Button
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents MColor3 As System.Windows.Forms.Label
    Friend WithEvents MColor2 As System.Windows.Forms.Label
    Friend WithEvents MColor1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents CMBInputSound As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents rbIC3 As System.Windows.Forms.RadioButton
    Friend WithEvents rbIC2 As System.Windows.Forms.RadioButton
    Friend WithEvents rbIC1 As System.Windows.Forms.RadioButton
    Friend WithEvents MColor0 As System.Windows.Forms.Label
    Friend WithEvents SColor5 As System.Windows.Forms.Label
    Friend WithEvents SColor4 As System.Windows.Forms.Label
    Friend WithEvents SColor3 As System.Windows.Forms.Label
    Friend WithEvents SColor2 As System.Windows.Forms.Label
    Friend WithEvents SColor1 As System.Windows.Forms.Label
    Friend WithEvents SColor0 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents WColor7 As System.Windows.Forms.Label
    Friend WithEvents WColor6 As System.Windows.Forms.Label
    Friend WithEvents WColor5 As System.Windows.Forms.Label
    Friend WithEvents OpenFileDialog2 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents WColor4 As System.Windows.Forms.Label
    Friend WithEvents WColor3 As System.Windows.Forms.Label
    Friend WithEvents WColor2 As System.Windows.Forms.Label
    Friend WithEvents WColor1 As System.Windows.Forms.Label
    Friend WithEvents WColor0 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents pictlevel As System.Windows.Forms.PictureBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents BtnOpenFLDG As System.Windows.Forms.Button
    Friend WithEvents TxtOpenfldigi As System.Windows.Forms.TextBox
    Friend WithEvents OpenFldigidialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ToolTip2 As System.Windows.Forms.ToolTip
End Class
