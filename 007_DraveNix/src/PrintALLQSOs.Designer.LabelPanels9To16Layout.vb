Partial Class PrintALLQSOs
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        Me.LabelRST15.Location = New System.Drawing.Point(192, 69)
        Me.LabelRST15.Name = "LabelRST15"
        Me.LabelRST15.Size = New System.Drawing.Size(11, 13)
        Me.LabelRST15.TabIndex = 13
        Me.LabelRST15.Text = "."
        '
        'LabelMode15
        '
        Me.LabelMode15.AutoSize = True
        Me.LabelMode15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMode15.ForeColor = System.Drawing.Color.Black
        Me.LabelMode15.Location = New System.Drawing.Point(130, 69)
        Me.LabelMode15.Name = "LabelMode15"
        Me.LabelMode15.Size = New System.Drawing.Size(11, 13)
        Me.LabelMode15.TabIndex = 12
        Me.LabelMode15.Text = "."
        '
        'LabelFREQ15
        '
        Me.LabelFREQ15.AutoSize = True
        Me.LabelFREQ15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelFREQ15.ForeColor = System.Drawing.Color.Black
        Me.LabelFREQ15.Location = New System.Drawing.Point(39, 69)
        Me.LabelFREQ15.Name = "LabelFREQ15"
        Me.LabelFREQ15.Size = New System.Drawing.Size(11, 13)
        Me.LabelFREQ15.TabIndex = 11
        Me.LabelFREQ15.Text = "."
        '
        'LblUTC15
        '
        Me.LblUTC15.AutoSize = True
        Me.LblUTC15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblUTC15.ForeColor = System.Drawing.Color.Black
        Me.LblUTC15.Location = New System.Drawing.Point(157, 40)
        Me.LblUTC15.Name = "LblUTC15"
        Me.LblUTC15.Size = New System.Drawing.Size(11, 13)
        Me.LblUTC15.TabIndex = 10
        Me.LblUTC15.Text = "."
        '
        'Label166
        '
        Me.Label166.AutoSize = True
        Me.Label166.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label166.ForeColor = System.Drawing.Color.Black
        Me.Label166.Location = New System.Drawing.Point(3, 20)
        Me.Label166.Name = "Label166"
        Me.Label166.Size = New System.Drawing.Size(63, 13)
        Me.Label166.TabIndex = 24
        Me.Label166.Text = "To Radio:"
        '
        'LblDayQso15
        '
        Me.LblDayQso15.AutoSize = True
        Me.LblDayQso15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblDayQso15.ForeColor = System.Drawing.Color.Black
        Me.LblDayQso15.Location = New System.Drawing.Point(39, 39)
        Me.LblDayQso15.Name = "LblDayQso15"
        Me.LblDayQso15.Size = New System.Drawing.Size(12, 16)
        Me.LblDayQso15.TabIndex = 9
        Me.LblDayQso15.Text = "."
        '
        'LabelDXCall15
        '
        Me.LabelDXCall15.AutoSize = True
        Me.LabelDXCall15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDXCall15.ForeColor = System.Drawing.Color.Black
        Me.LabelDXCall15.Location = New System.Drawing.Point(72, 18)
        Me.LabelDXCall15.Name = "LabelDXCall15"
        Me.LabelDXCall15.Size = New System.Drawing.Size(69, 16)
        Me.LabelDXCall15.TabIndex = 23
        Me.LabelDXCall15.Text = "CALL-DX"
        '
        'Panel16
        '
        Me.Panel16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel16.Controls.Add(Me.labelMyName16)
        Me.Panel16.Controls.Add(Me.Label170)
        Me.Panel16.Controls.Add(Me.RadioButton23)
        Me.Panel16.Controls.Add(Me.RadioButton24)
        Me.Panel16.Controls.Add(Me.LblMyCall16)
        Me.Panel16.Controls.Add(Me.Label172)
        Me.Panel16.Controls.Add(Me.Label173)
        Me.Panel16.Controls.Add(Me.Label174)
        Me.Panel16.Controls.Add(Me.Label175)
        Me.Panel16.Controls.Add(Me.Label176)
        Me.Panel16.Controls.Add(Me.Label177)
        Me.Panel16.Controls.Add(Me.LabelRST16)
        Me.Panel16.Controls.Add(Me.LabelMode16)
        Me.Panel16.Controls.Add(Me.LabelFREQ16)
        Me.Panel16.Controls.Add(Me.LblUTC16)
        Me.Panel16.Controls.Add(Me.Label182)
        Me.Panel16.Controls.Add(Me.LblDayQso16)
        Me.Panel16.Controls.Add(Me.LabelDXCall16)
        Me.Panel16.Location = New System.Drawing.Point(243, 679)
        Me.Panel16.Name = "Panel16"
        Me.Panel16.Size = New System.Drawing.Size(233, 126)
        Me.Panel16.TabIndex = 16
        '
        'labelMyName16
        '
        Me.labelMyName16.AutoSize = True
        Me.labelMyName16.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelMyName16.Location = New System.Drawing.Point(154, 106)
        Me.labelMyName16.Name = "labelMyName16"
        Me.labelMyName16.Size = New System.Drawing.Size(7, 9)
        Me.labelMyName16.TabIndex = 34
        Me.labelMyName16.Text = "."
        '
        'Label170
        '
        Me.Label170.AutoSize = True
        Me.Label170.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label170.Location = New System.Drawing.Point(125, 106)
        Me.Label170.Name = "Label170"
        Me.Label170.Size = New System.Drawing.Size(23, 9)
        Me.Label170.TabIndex = 33
        Me.Label170.Text = "73 de"
        '
        'RadioButton23
        '
        Me.RadioButton23.AutoSize = True
        Me.RadioButton23.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton23.Location = New System.Drawing.Point(66, 104)
        Me.RadioButton23.Name = "RadioButton23"
        Me.RadioButton23.Size = New System.Drawing.Size(53, 13)
        Me.RadioButton23.TabIndex = 32
        Me.RadioButton23.TabStop = True
        Me.RadioButton23.Text = "TNX Qsl"
        Me.RadioButton23.UseVisualStyleBackColor = True
        '
        'RadioButton24
        '
        Me.RadioButton24.AutoSize = True
        Me.RadioButton24.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton24.Location = New System.Drawing.Point(8, 104)
        Me.RadioButton24.Name = "RadioButton24"
        Me.RadioButton24.Size = New System.Drawing.Size(52, 13)
        Me.RadioButton24.TabIndex = 31
        Me.RadioButton24.TabStop = True
        Me.RadioButton24.Text = "PSE Qsl"
        Me.RadioButton24.UseVisualStyleBackColor = True
        '
        'LblMyCall16
        '
        Me.LblMyCall16.AutoSize = True
        Me.LblMyCall16.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblMyCall16.ForeColor = System.Drawing.Color.Black
        Me.LblMyCall16.Location = New System.Drawing.Point(102, 3)
        Me.LblMyCall16.Name = "LblMyCall16"
        Me.LblMyCall16.Size = New System.Drawing.Size(39, 9)
        Me.LblMyCall16.TabIndex = 3
        Me.LblMyCall16.Text = "MyCall:"
        '
        'Label172
        '
        Me.Label172.AutoSize = True
        Me.Label172.BackColor = System.Drawing.Color.Transparent
        Me.Label172.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label172.ForeColor = System.Drawing.Color.Black
        Me.Label172.Location = New System.Drawing.Point(147, 5)
        Me.Label172.Name = "Label172"
        Me.Label172.Size = New System.Drawing.Size(81, 7)
        Me.Label172.TabIndex = 30
        Me.Label172.Text = "CFM 2 way QSO(s)"
        '
        'Label173
        '
        Me.Label173.AutoSize = True
        Me.Label173.Location = New System.Drawing.Point(165, 69)
        Me.Label173.Name = "Label173"
        Me.Label173.Size = New System.Drawing.Size(29, 13)
        Me.Label173.TabIndex = 29
        Me.Label173.Text = "RST"
        '
        'Label174
        '
        Me.Label174.AutoSize = True
        Me.Label174.Location = New System.Drawing.Point(97, 69)
        Me.Label174.Name = "Label174"
        Me.Label174.Size = New System.Drawing.Size(34, 13)
        Me.Label174.TabIndex = 28
        Me.Label174.Text = "Mode"
        '
        'Label175
        '
        Me.Label175.AutoSize = True
        Me.Label175.Location = New System.Drawing.Point(5, 69)
        Me.Label175.Name = "Label175"
        Me.Label175.Size = New System.Drawing.Size(36, 13)
        Me.Label175.TabIndex = 27
        Me.Label175.Text = "FREQ"
        '
        'Label176
        '
        Me.Label176.AutoSize = True
        Me.Label176.Location = New System.Drawing.Point(129, 41)
        Me.Label176.Name = "Label176"
        Me.Label176.Size = New System.Drawing.Size(29, 13)
        Me.Label176.TabIndex = 26
        Me.Label176.Text = "UTC"
        '
        'Label177
        '
        Me.Label177.AutoSize = True
        Me.Label177.Location = New System.Drawing.Point(5, 41)
        Me.Label177.Name = "Label177"
        Me.Label177.Size = New System.Drawing.Size(30, 13)
        Me.Label177.TabIndex = 25
        Me.Label177.Text = "Date"
        '
        'LabelRST16
        '
        Me.LabelRST16.AccessibleDescription = "0"
        Me.LabelRST16.AutoSize = True
        Me.LabelRST16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelRST16.ForeColor = System.Drawing.Color.Black
        Me.LabelRST16.Location = New System.Drawing.Point(192, 69)
        Me.LabelRST16.Name = "LabelRST16"
        Me.LabelRST16.Size = New System.Drawing.Size(11, 13)
        Me.LabelRST16.TabIndex = 13
        Me.LabelRST16.Text = "."
        '
        'LabelMode16
        '
        Me.LabelMode16.AutoSize = True
        Me.LabelMode16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMode16.ForeColor = System.Drawing.Color.Black
        Me.LabelMode16.Location = New System.Drawing.Point(130, 69)
        Me.LabelMode16.Name = "LabelMode16"
        Me.LabelMode16.Size = New System.Drawing.Size(11, 13)
        Me.LabelMode16.TabIndex = 12
        Me.LabelMode16.Text = "."
        '
        'LabelFREQ16
        '
        Me.LabelFREQ16.AutoSize = True
        Me.LabelFREQ16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelFREQ16.ForeColor = System.Drawing.Color.Black
        Me.LabelFREQ16.Location = New System.Drawing.Point(39, 69)
        Me.LabelFREQ16.Name = "LabelFREQ16"
        Me.LabelFREQ16.Size = New System.Drawing.Size(11, 13)
        Me.LabelFREQ16.TabIndex = 11
        Me.LabelFREQ16.Text = "."
        '
        'LblUTC16
        '
        Me.LblUTC16.AutoSize = True
        Me.LblUTC16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblUTC16.ForeColor = System.Drawing.Color.Black
        Me.LblUTC16.Location = New System.Drawing.Point(157, 40)
        Me.LblUTC16.Name = "LblUTC16"
        Me.LblUTC16.Size = New System.Drawing.Size(11, 13)
        Me.LblUTC16.TabIndex = 10
        Me.LblUTC16.Text = "."
        '
        'Label182
        '
        Me.Label182.AutoSize = True
        Me.Label182.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label182.ForeColor = System.Drawing.Color.Black
        Me.Label182.Location = New System.Drawing.Point(3, 20)
        Me.Label182.Name = "Label182"
        Me.Label182.Size = New System.Drawing.Size(63, 13)
        Me.Label182.TabIndex = 24
        Me.Label182.Text = "To Radio:"
        '
        'LblDayQso16
        '
        Me.LblDayQso16.AutoSize = True
        Me.LblDayQso16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblDayQso16.ForeColor = System.Drawing.Color.Black
        Me.LblDayQso16.Location = New System.Drawing.Point(39, 39)
        Me.LblDayQso16.Name = "LblDayQso16"
        Me.LblDayQso16.Size = New System.Drawing.Size(12, 16)
        Me.LblDayQso16.TabIndex = 9
        Me.LblDayQso16.Text = "."
        '
        'LabelDXCall16
        '
        Me.LabelDXCall16.AutoSize = True
        Me.LabelDXCall16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDXCall16.ForeColor = System.Drawing.Color.Black
        Me.LabelDXCall16.Location = New System.Drawing.Point(72, 18)
        Me.LabelDXCall16.Name = "LabelDXCall16"
        Me.LabelDXCall16.Size = New System.Drawing.Size(69, 16)
        Me.LabelDXCall16.TabIndex = 23
        Me.LabelDXCall16.Text = "CALL-DX"
        '
        'Panel14
        '
        Me.Panel14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel14.Controls.Add(Me.labelMyName14)
        Me.Panel14.Controls.Add(Me.Label186)
        Me.Panel14.Controls.Add(Me.RadioButton25)
        Me.Panel14.Controls.Add(Me.RadioButton26)
        Me.Panel14.Controls.Add(Me.LblMyCall14)
        Me.Panel14.Controls.Add(Me.Label188)
        Me.Panel14.Controls.Add(Me.Label189)
        Me.Panel14.Controls.Add(Me.Label190)
        Me.Panel14.Controls.Add(Me.Label191)
        Me.Panel14.Controls.Add(Me.Label192)
        Me.Panel14.Controls.Add(Me.Label193)
        Me.Panel14.Controls.Add(Me.LabelRST14)
        Me.Panel14.Controls.Add(Me.LabelMode14)
        Me.Panel14.Controls.Add(Me.LabelFREQ14)
        Me.Panel14.Controls.Add(Me.LblUTC14)
        Me.Panel14.Controls.Add(Me.Label198)
        Me.Panel14.Controls.Add(Me.LblDayQso14)
        Me.Panel14.Controls.Add(Me.LabelDXCall14)
        Me.Panel14.Location = New System.Drawing.Point(482, 547)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(233, 126)
        Me.Panel14.TabIndex = 14
        '
        'labelMyName14
        '
        Me.labelMyName14.AutoSize = True
        Me.labelMyName14.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelMyName14.Location = New System.Drawing.Point(154, 106)
        Me.labelMyName14.Name = "labelMyName14"
        Me.labelMyName14.Size = New System.Drawing.Size(7, 9)
        Me.labelMyName14.TabIndex = 34
        Me.labelMyName14.Text = "."
        '
        'Label186
        '
        Me.Label186.AutoSize = True
        Me.Label186.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label186.Location = New System.Drawing.Point(125, 106)
        Me.Label186.Name = "Label186"
        Me.Label186.Size = New System.Drawing.Size(23, 9)
        Me.Label186.TabIndex = 33
        Me.Label186.Text = "73 de"
        '
        'RadioButton25
        '
        Me.RadioButton25.AutoSize = True
        Me.RadioButton25.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton25.Location = New System.Drawing.Point(66, 104)
        Me.RadioButton25.Name = "RadioButton25"
        Me.RadioButton25.Size = New System.Drawing.Size(53, 13)
        Me.RadioButton25.TabIndex = 32
        Me.RadioButton25.TabStop = True
        Me.RadioButton25.Text = "TNX Qsl"
        Me.RadioButton25.UseVisualStyleBackColor = True
        '
        'RadioButton26
        '
        Me.RadioButton26.AutoSize = True
        Me.RadioButton26.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton26.Location = New System.Drawing.Point(8, 104)
        Me.RadioButton26.Name = "RadioButton26"
        Me.RadioButton26.Size = New System.Drawing.Size(52, 13)
        Me.RadioButton26.TabIndex = 31
        Me.RadioButton26.TabStop = True
        Me.RadioButton26.Text = "PSE Qsl"
        Me.RadioButton26.UseVisualStyleBackColor = True
        '
        'LblMyCall14
        '
        Me.LblMyCall14.AutoSize = True
        Me.LblMyCall14.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblMyCall14.ForeColor = System.Drawing.Color.Black
        Me.LblMyCall14.Location = New System.Drawing.Point(102, 3)
        Me.LblMyCall14.Name = "LblMyCall14"
        Me.LblMyCall14.Size = New System.Drawing.Size(39, 9)
        Me.LblMyCall14.TabIndex = 3
        Me.LblMyCall14.Text = "MyCall:"
        '
        'Label188
        '
        Me.Label188.AutoSize = True
        Me.Label188.BackColor = System.Drawing.Color.Transparent
        Me.Label188.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label188.ForeColor = System.Drawing.Color.Black
        Me.Label188.Location = New System.Drawing.Point(147, 5)
        Me.Label188.Name = "Label188"
        Me.Label188.Size = New System.Drawing.Size(81, 7)
        Me.Label188.TabIndex = 30
        Me.Label188.Text = "CFM 2 way QSO(s)"
        '
        'Label189
        '
        Me.Label189.AutoSize = True
        Me.Label189.Location = New System.Drawing.Point(165, 69)
        Me.Label189.Name = "Label189"
        Me.Label189.Size = New System.Drawing.Size(29, 13)
        Me.Label189.TabIndex = 29
        Me.Label189.Text = "RST"
        '
        'Label190
        '
        Me.Label190.AutoSize = True
        Me.Label190.Location = New System.Drawing.Point(97, 69)
        Me.Label190.Name = "Label190"
        Me.Label190.Size = New System.Drawing.Size(34, 13)
        Me.Label190.TabIndex = 28
        Me.Label190.Text = "Mode"
        '
        'Label191
        '
        Me.Label191.AutoSize = True
        Me.Label191.Location = New System.Drawing.Point(5, 69)
        Me.Label191.Name = "Label191"
        Me.Label191.Size = New System.Drawing.Size(36, 13)
        Me.Label191.TabIndex = 27
        Me.Label191.Text = "FREQ"
        '
        'Label192
        '
        Me.Label192.AutoSize = True
        Me.Label192.Location = New System.Drawing.Point(129, 41)
        Me.Label192.Name = "Label192"
        Me.Label192.Size = New System.Drawing.Size(29, 13)
        Me.Label192.TabIndex = 26
        Me.Label192.Text = "UTC"
        '
        'Label193
        '
        Me.Label193.AutoSize = True
        Me.Label193.Location = New System.Drawing.Point(5, 41)
        Me.Label193.Name = "Label193"
        Me.Label193.Size = New System.Drawing.Size(30, 13)
        Me.Label193.TabIndex = 25
        Me.Label193.Text = "Date"
        '
        'LabelRST14
        '
        Me.LabelRST14.AccessibleDescription = "0"
        Me.LabelRST14.AutoSize = True
        Me.LabelRST14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelRST14.ForeColor = System.Drawing.Color.Black
        Me.LabelRST14.Location = New System.Drawing.Point(192, 69)
        Me.LabelRST14.Name = "LabelRST14"
        Me.LabelRST14.Size = New System.Drawing.Size(11, 13)
        Me.LabelRST14.TabIndex = 13
        Me.LabelRST14.Text = "."
        '
        'LabelMode14
        '
        Me.LabelMode14.AutoSize = True
        Me.LabelMode14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMode14.ForeColor = System.Drawing.Color.Black
        Me.LabelMode14.Location = New System.Drawing.Point(130, 69)
        Me.LabelMode14.Name = "LabelMode14"
        Me.LabelMode14.Size = New System.Drawing.Size(11, 13)
        Me.LabelMode14.TabIndex = 12
        Me.LabelMode14.Text = "."
        '
        'LabelFREQ14
        '
        Me.LabelFREQ14.AutoSize = True
        Me.LabelFREQ14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelFREQ14.ForeColor = System.Drawing.Color.Black
        Me.LabelFREQ14.Location = New System.Drawing.Point(39, 69)
        Me.LabelFREQ14.Name = "LabelFREQ14"
        Me.LabelFREQ14.Size = New System.Drawing.Size(11, 13)
        Me.LabelFREQ14.TabIndex = 11
        Me.LabelFREQ14.Text = "."
        '
        'LblUTC14
        '
        Me.LblUTC14.AutoSize = True
        Me.LblUTC14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblUTC14.ForeColor = System.Drawing.Color.Black
        Me.LblUTC14.Location = New System.Drawing.Point(157, 40)
        Me.LblUTC14.Name = "LblUTC14"
        Me.LblUTC14.Size = New System.Drawing.Size(11, 13)
        Me.LblUTC14.TabIndex = 10
        Me.LblUTC14.Text = "."
        '
        'Label198
        '
        Me.Label198.AutoSize = True
        Me.Label198.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label198.ForeColor = System.Drawing.Color.Black
        Me.Label198.Location = New System.Drawing.Point(3, 20)
        Me.Label198.Name = "Label198"
        Me.Label198.Size = New System.Drawing.Size(63, 13)
        Me.Label198.TabIndex = 24
        Me.Label198.Text = "To Radio:"
        '
        'LblDayQso14
        '
        Me.LblDayQso14.AutoSize = True
        Me.LblDayQso14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblDayQso14.ForeColor = System.Drawing.Color.Black
        Me.LblDayQso14.Location = New System.Drawing.Point(39, 39)
        Me.LblDayQso14.Name = "LblDayQso14"
        Me.LblDayQso14.Size = New System.Drawing.Size(12, 16)
        Me.LblDayQso14.TabIndex = 9
        Me.LblDayQso14.Text = "."
        '
        'LabelDXCall14
        '
        Me.LabelDXCall14.AutoSize = True
        Me.LabelDXCall14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDXCall14.ForeColor = System.Drawing.Color.Black
        Me.LabelDXCall14.Location = New System.Drawing.Point(72, 18)
        Me.LabelDXCall14.Name = "LabelDXCall14"
        Me.LabelDXCall14.Size = New System.Drawing.Size(69, 16)
        Me.LabelDXCall14.TabIndex = 23
        Me.LabelDXCall14.Text = "CALL-DX"
        '
        'Panel12
        '
        Me.Panel12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel12.Controls.Add(Me.labelMyName12)
        Me.Panel12.Controls.Add(Me.Label202)
        Me.Panel12.Controls.Add(Me.RadioButton27)
        Me.Panel12.Controls.Add(Me.RadioButton28)
        Me.Panel12.Controls.Add(Me.LblMyCall12)
        Me.Panel12.Controls.Add(Me.Label204)
        Me.Panel12.Controls.Add(Me.Label205)
        Me.Panel12.Controls.Add(Me.Label206)
        Me.Panel12.Controls.Add(Me.Label207)
        Me.Panel12.Controls.Add(Me.Label208)
        Me.Panel12.Controls.Add(Me.Label209)
        Me.Panel12.Controls.Add(Me.LabelRST12)
        Me.Panel12.Controls.Add(Me.LabelMode12)
        Me.Panel12.Controls.Add(Me.LabelFREQ12)
        Me.Panel12.Controls.Add(Me.LblUTC12)
        Me.Panel12.Controls.Add(Me.Label214)
        Me.Panel12.Controls.Add(Me.LblDayQso12)
        Me.Panel12.Controls.Add(Me.LabelDXCall12)
        Me.Panel12.Location = New System.Drawing.Point(4, 547)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(233, 126)
        Me.Panel12.TabIndex = 12
        '
        'labelMyName12
        '
        Me.labelMyName12.AutoSize = True
        Me.labelMyName12.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelMyName12.Location = New System.Drawing.Point(154, 106)
        Me.labelMyName12.Name = "labelMyName12"
        Me.labelMyName12.Size = New System.Drawing.Size(7, 9)
        Me.labelMyName12.TabIndex = 34
        Me.labelMyName12.Text = "."
        '
        'Label202
        '
        Me.Label202.AutoSize = True
        Me.Label202.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label202.Location = New System.Drawing.Point(125, 106)
        Me.Label202.Name = "Label202"
        Me.Label202.Size = New System.Drawing.Size(23, 9)
        Me.Label202.TabIndex = 33
        Me.Label202.Text = "73 de"
        '
        'RadioButton27
        '
        Me.RadioButton27.AutoSize = True
        Me.RadioButton27.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton27.Location = New System.Drawing.Point(66, 104)
        Me.RadioButton27.Name = "RadioButton27"
        Me.RadioButton27.Size = New System.Drawing.Size(53, 13)
        Me.RadioButton27.TabIndex = 32
        Me.RadioButton27.TabStop = True
        Me.RadioButton27.Text = "TNX Qsl"
        Me.RadioButton27.UseVisualStyleBackColor = True
        '
        'RadioButton28
        '
        Me.RadioButton28.AutoSize = True
        Me.RadioButton28.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton28.Location = New System.Drawing.Point(8, 104)
        Me.RadioButton28.Name = "RadioButton28"
        Me.RadioButton28.Size = New System.Drawing.Size(52, 13)
        Me.RadioButton28.TabIndex = 31
        Me.RadioButton28.TabStop = True
        Me.RadioButton28.Text = "PSE Qsl"
        Me.RadioButton28.UseVisualStyleBackColor = True
        '
        'LblMyCall12
        '
        Me.LblMyCall12.AutoSize = True
        Me.LblMyCall12.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblMyCall12.ForeColor = System.Drawing.Color.Black
        Me.LblMyCall12.Location = New System.Drawing.Point(102, 3)
        Me.LblMyCall12.Name = "LblMyCall12"
        Me.LblMyCall12.Size = New System.Drawing.Size(39, 9)
        Me.LblMyCall12.TabIndex = 3
        Me.LblMyCall12.Text = "MyCall:"
        '
        'Label204
        '
        Me.Label204.AutoSize = True
        Me.Label204.BackColor = System.Drawing.Color.Transparent
        Me.Label204.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label204.ForeColor = System.Drawing.Color.Black
        Me.Label204.Location = New System.Drawing.Point(147, 5)
        Me.Label204.Name = "Label204"
        Me.Label204.Size = New System.Drawing.Size(81, 7)
        Me.Label204.TabIndex = 30
        Me.Label204.Text = "CFM 2 way QSO(s)"
        '
        'Label205
        '
        Me.Label205.AutoSize = True
        Me.Label205.Location = New System.Drawing.Point(165, 69)
        Me.Label205.Name = "Label205"
        Me.Label205.Size = New System.Drawing.Size(29, 13)
        Me.Label205.TabIndex = 29
        Me.Label205.Text = "RST"
        '
        'Label206
        '
        Me.Label206.AutoSize = True
        Me.Label206.Location = New System.Drawing.Point(97, 69)
        Me.Label206.Name = "Label206"
        Me.Label206.Size = New System.Drawing.Size(34, 13)
        Me.Label206.TabIndex = 28
        Me.Label206.Text = "Mode"
        '
        'Label207
        '
        Me.Label207.AutoSize = True
        Me.Label207.Location = New System.Drawing.Point(5, 69)
        Me.Label207.Name = "Label207"
        Me.Label207.Size = New System.Drawing.Size(36, 13)
        Me.Label207.TabIndex = 27
        Me.Label207.Text = "FREQ"
        '
        'Label208
        '
        Me.Label208.AutoSize = True
        Me.Label208.Location = New System.Drawing.Point(129, 41)
        Me.Label208.Name = "Label208"
        Me.Label208.Size = New System.Drawing.Size(29, 13)
        Me.Label208.TabIndex = 26
        Me.Label208.Text = "UTC"
        '
        'Label209
        '
        Me.Label209.AutoSize = True
        Me.Label209.Location = New System.Drawing.Point(5, 41)
        Me.Label209.Name = "Label209"
        Me.Label209.Size = New System.Drawing.Size(30, 13)
        Me.Label209.TabIndex = 25
        Me.Label209.Text = "Date"
        '
        'LabelRST12
        '
        Me.LabelRST12.AccessibleDescription = "0"
        Me.LabelRST12.AutoSize = True
        Me.LabelRST12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelRST12.ForeColor = System.Drawing.Color.Black
        Me.LabelRST12.Location = New System.Drawing.Point(192, 69)
        Me.LabelRST12.Name = "LabelRST12"
        Me.LabelRST12.Size = New System.Drawing.Size(11, 13)
        Me.LabelRST12.TabIndex = 13
        Me.LabelRST12.Text = "."
        '
        'LabelMode12
        '
        Me.LabelMode12.AutoSize = True
        Me.LabelMode12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMode12.ForeColor = System.Drawing.Color.Black
        Me.LabelMode12.Location = New System.Drawing.Point(130, 69)
        Me.LabelMode12.Name = "LabelMode12"
        Me.LabelMode12.Size = New System.Drawing.Size(11, 13)
        Me.LabelMode12.TabIndex = 12
        Me.LabelMode12.Text = "."
        '
        'LabelFREQ12
        '
        Me.LabelFREQ12.AutoSize = True
        Me.LabelFREQ12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelFREQ12.ForeColor = System.Drawing.Color.Black
        Me.LabelFREQ12.Location = New System.Drawing.Point(39, 69)
        Me.LabelFREQ12.Name = "LabelFREQ12"
        Me.LabelFREQ12.Size = New System.Drawing.Size(11, 13)
        Me.LabelFREQ12.TabIndex = 11
        Me.LabelFREQ12.Text = "."
        '
        'LblUTC12
        '
        Me.LblUTC12.AutoSize = True
        Me.LblUTC12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblUTC12.ForeColor = System.Drawing.Color.Black
        Me.LblUTC12.Location = New System.Drawing.Point(157, 40)
        Me.LblUTC12.Name = "LblUTC12"
        Me.LblUTC12.Size = New System.Drawing.Size(11, 13)
        Me.LblUTC12.TabIndex = 10
        Me.LblUTC12.Text = "."
        '
        'Label214
        '
        Me.Label214.AutoSize = True
        Me.Label214.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label214.ForeColor = System.Drawing.Color.Black
        Me.Label214.Location = New System.Drawing.Point(3, 20)
        Me.Label214.Name = "Label214"
        Me.Label214.Size = New System.Drawing.Size(63, 13)
        Me.Label214.TabIndex = 24
        Me.Label214.Text = "To Radio:"
        '
        'LblDayQso12
        '
        Me.LblDayQso12.AutoSize = True
        Me.LblDayQso12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblDayQso12.ForeColor = System.Drawing.Color.Black
        Me.LblDayQso12.Location = New System.Drawing.Point(39, 39)
        Me.LblDayQso12.Name = "LblDayQso12"
        Me.LblDayQso12.Size = New System.Drawing.Size(12, 16)
        Me.LblDayQso12.TabIndex = 9
        Me.LblDayQso12.Text = "."
        '
        'LabelDXCall12
        '
        Me.LabelDXCall12.AutoSize = True
        Me.LabelDXCall12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDXCall12.ForeColor = System.Drawing.Color.Black
        Me.LabelDXCall12.Location = New System.Drawing.Point(72, 18)
        Me.LabelDXCall12.Name = "LabelDXCall12"
        Me.LabelDXCall12.Size = New System.Drawing.Size(69, 16)
        Me.LabelDXCall12.TabIndex = 23
        Me.LabelDXCall12.Text = "CALL-DX"
        '
        'Panel13
        '
        Me.Panel13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel13.Controls.Add(Me.labelMyName13)
        Me.Panel13.Controls.Add(Me.Label218)
        Me.Panel13.Controls.Add(Me.RadioButton29)
        Me.Panel13.Controls.Add(Me.RadioButton30)
        Me.Panel13.Controls.Add(Me.LblMyCall13)
        Me.Panel13.Controls.Add(Me.Label220)
        Me.Panel13.Controls.Add(Me.Label221)
        Me.Panel13.Controls.Add(Me.Label222)
        Me.Panel13.Controls.Add(Me.Label223)
        Me.Panel13.Controls.Add(Me.Label224)
        Me.Panel13.Controls.Add(Me.Label225)
        Me.Panel13.Controls.Add(Me.LabelRST13)
        Me.Panel13.Controls.Add(Me.LabelMode13)
        Me.Panel13.Controls.Add(Me.LabelFREQ13)
        Me.Panel13.Controls.Add(Me.LblUTC13)
        Me.Panel13.Controls.Add(Me.Label230)
        Me.Panel13.Controls.Add(Me.LblDayQso13)
        Me.Panel13.Controls.Add(Me.LabelDXCall13)
        Me.Panel13.Location = New System.Drawing.Point(243, 547)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(233, 126)
        Me.Panel13.TabIndex = 13
        '
        'labelMyName13
        '
        Me.labelMyName13.AutoSize = True
        Me.labelMyName13.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelMyName13.Location = New System.Drawing.Point(154, 106)
        Me.labelMyName13.Name = "labelMyName13"
        Me.labelMyName13.Size = New System.Drawing.Size(7, 9)
        Me.labelMyName13.TabIndex = 34
        Me.labelMyName13.Text = "."
        '
        'Label218
        '
        Me.Label218.AutoSize = True
        Me.Label218.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label218.Location = New System.Drawing.Point(125, 106)
        Me.Label218.Name = "Label218"
        Me.Label218.Size = New System.Drawing.Size(23, 9)
        Me.Label218.TabIndex = 33
        Me.Label218.Text = "73 de"
        '
        'RadioButton29
        '
        Me.RadioButton29.AutoSize = True
        Me.RadioButton29.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton29.Location = New System.Drawing.Point(66, 104)
        Me.RadioButton29.Name = "RadioButton29"
        Me.RadioButton29.Size = New System.Drawing.Size(53, 13)
        Me.RadioButton29.TabIndex = 32
        Me.RadioButton29.TabStop = True
        Me.RadioButton29.Text = "TNX Qsl"
        Me.RadioButton29.UseVisualStyleBackColor = True
        '
        'RadioButton30
        '
        Me.RadioButton30.AutoSize = True
        Me.RadioButton30.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton30.Location = New System.Drawing.Point(8, 104)
        Me.RadioButton30.Name = "RadioButton30"
        Me.RadioButton30.Size = New System.Drawing.Size(52, 13)
        Me.RadioButton30.TabIndex = 31
        Me.RadioButton30.TabStop = True
        Me.RadioButton30.Text = "PSE Qsl"
        Me.RadioButton30.UseVisualStyleBackColor = True
        '
        'LblMyCall13
        '
        Me.LblMyCall13.AutoSize = True
        Me.LblMyCall13.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblMyCall13.ForeColor = System.Drawing.Color.Black
        Me.LblMyCall13.Location = New System.Drawing.Point(102, 3)
        Me.LblMyCall13.Name = "LblMyCall13"
        Me.LblMyCall13.Size = New System.Drawing.Size(39, 9)
        Me.LblMyCall13.TabIndex = 3
        Me.LblMyCall13.Text = "MyCall:"
        '
        'Label220
        '
        Me.Label220.AutoSize = True
        Me.Label220.BackColor = System.Drawing.Color.Transparent
        Me.Label220.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label220.ForeColor = System.Drawing.Color.Black
        Me.Label220.Location = New System.Drawing.Point(147, 5)
        Me.Label220.Name = "Label220"
        Me.Label220.Size = New System.Drawing.Size(81, 7)
        Me.Label220.TabIndex = 30
        Me.Label220.Text = "CFM 2 way QSO(s)"
        '
        'Label221
        '
        Me.Label221.AutoSize = True
        Me.Label221.Location = New System.Drawing.Point(165, 69)
        Me.Label221.Name = "Label221"
        Me.Label221.Size = New System.Drawing.Size(29, 13)
        Me.Label221.TabIndex = 29
        Me.Label221.Text = "RST"
        '
        'Label222
        '
        Me.Label222.AutoSize = True
        Me.Label222.Location = New System.Drawing.Point(97, 69)
        Me.Label222.Name = "Label222"
        Me.Label222.Size = New System.Drawing.Size(34, 13)
        Me.Label222.TabIndex = 28
        Me.Label222.Text = "Mode"
        '
        'Label223
        '
        Me.Label223.AutoSize = True
        Me.Label223.Location = New System.Drawing.Point(5, 69)
        Me.Label223.Name = "Label223"
        Me.Label223.Size = New System.Drawing.Size(36, 13)
        Me.Label223.TabIndex = 27
        Me.Label223.Text = "FREQ"
        '
        'Label224
        '
        Me.Label224.AutoSize = True
        Me.Label224.Location = New System.Drawing.Point(129, 41)
        Me.Label224.Name = "Label224"
        Me.Label224.Size = New System.Drawing.Size(29, 13)
        Me.Label224.TabIndex = 26
        Me.Label224.Text = "UTC"
        '
        'Label225
        '
        Me.Label225.AutoSize = True
        Me.Label225.Location = New System.Drawing.Point(5, 41)
        Me.Label225.Name = "Label225"
        Me.Label225.Size = New System.Drawing.Size(30, 13)
        Me.Label225.TabIndex = 25
        Me.Label225.Text = "Date"
        '
        'LabelRST13
        '
        Me.LabelRST13.AccessibleDescription = "0"
        Me.LabelRST13.AutoSize = True
        Me.LabelRST13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelRST13.ForeColor = System.Drawing.Color.Black
        Me.LabelRST13.Location = New System.Drawing.Point(192, 69)
        Me.LabelRST13.Name = "LabelRST13"
        Me.LabelRST13.Size = New System.Drawing.Size(11, 13)
        Me.LabelRST13.TabIndex = 13
        Me.LabelRST13.Text = "."
        '
        'LabelMode13
        '
        Me.LabelMode13.AutoSize = True
        Me.LabelMode13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMode13.ForeColor = System.Drawing.Color.Black
        Me.LabelMode13.Location = New System.Drawing.Point(130, 69)
        Me.LabelMode13.Name = "LabelMode13"
        Me.LabelMode13.Size = New System.Drawing.Size(11, 13)
        Me.LabelMode13.TabIndex = 12
        Me.LabelMode13.Text = "."
        '
        'LabelFREQ13
        '
        Me.LabelFREQ13.AutoSize = True
        Me.LabelFREQ13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelFREQ13.ForeColor = System.Drawing.Color.Black
        Me.LabelFREQ13.Location = New System.Drawing.Point(39, 69)
        Me.LabelFREQ13.Name = "LabelFREQ13"
        Me.LabelFREQ13.Size = New System.Drawing.Size(11, 13)
        Me.LabelFREQ13.TabIndex = 11
        Me.LabelFREQ13.Text = "."
        '
        'LblUTC13
        '
        Me.LblUTC13.AutoSize = True
        Me.LblUTC13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblUTC13.ForeColor = System.Drawing.Color.Black
        Me.LblUTC13.Location = New System.Drawing.Point(157, 40)
        Me.LblUTC13.Name = "LblUTC13"
        Me.LblUTC13.Size = New System.Drawing.Size(11, 13)
        Me.LblUTC13.TabIndex = 10
        Me.LblUTC13.Text = "."
        '
        'Label230
        '
        Me.Label230.AutoSize = True
        Me.Label230.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label230.ForeColor = System.Drawing.Color.Black
        Me.Label230.Location = New System.Drawing.Point(3, 20)
        Me.Label230.Name = "Label230"
        Me.Label230.Size = New System.Drawing.Size(63, 13)
        Me.Label230.TabIndex = 24
        Me.Label230.Text = "To Radio:"
        '
        'LblDayQso13
        '
        Me.LblDayQso13.AutoSize = True
        Me.LblDayQso13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblDayQso13.ForeColor = System.Drawing.Color.Black
        Me.LblDayQso13.Location = New System.Drawing.Point(39, 39)
        Me.LblDayQso13.Name = "LblDayQso13"
        Me.LblDayQso13.Size = New System.Drawing.Size(12, 16)
        Me.LblDayQso13.TabIndex = 9
        Me.LblDayQso13.Text = "."
        '
        'LabelDXCall13
        '
        Me.LabelDXCall13.AutoSize = True
        Me.LabelDXCall13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDXCall13.ForeColor = System.Drawing.Color.Black
        Me.LabelDXCall13.Location = New System.Drawing.Point(72, 18)
        Me.LabelDXCall13.Name = "LabelDXCall13"
        Me.LabelDXCall13.Size = New System.Drawing.Size(69, 16)
        Me.LabelDXCall13.TabIndex = 23
        Me.LabelDXCall13.Text = "CALL-DX"
        '
        'Panel11
        '
        Me.Panel11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel11.Controls.Add(Me.labelMyName11)
        Me.Panel11.Controls.Add(Me.Label234)
        Me.Panel11.Controls.Add(Me.RadioButton31)
        Me.Panel11.Controls.Add(Me.RadioButton32)
        Me.Panel11.Controls.Add(Me.LblMyCall11)
        Me.Panel11.Controls.Add(Me.Label236)
        Me.Panel11.Controls.Add(Me.Label237)
        Me.Panel11.Controls.Add(Me.Label238)
        Me.Panel11.Controls.Add(Me.Label239)
        Me.Panel11.Controls.Add(Me.Label240)
        Me.Panel11.Controls.Add(Me.Label241)
        Me.Panel11.Controls.Add(Me.LabelRST11)
        Me.Panel11.Controls.Add(Me.LabelMode11)
        Me.Panel11.Controls.Add(Me.LabelFREQ11)
        Me.Panel11.Controls.Add(Me.LblUTC11)
        Me.Panel11.Controls.Add(Me.Label246)
        Me.Panel11.Controls.Add(Me.LblDayQso11)
        Me.Panel11.Controls.Add(Me.LabelDXCall11)
        Me.Panel11.Location = New System.Drawing.Point(482, 415)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(233, 126)
        Me.Panel11.TabIndex = 11
        '
        'labelMyName11
        '
        Me.labelMyName11.AutoSize = True
        Me.labelMyName11.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelMyName11.Location = New System.Drawing.Point(154, 106)
        Me.labelMyName11.Name = "labelMyName11"
        Me.labelMyName11.Size = New System.Drawing.Size(7, 9)
        Me.labelMyName11.TabIndex = 34
        Me.labelMyName11.Text = "."
        '
        'Label234
        '
        Me.Label234.AutoSize = True
        Me.Label234.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label234.Location = New System.Drawing.Point(125, 106)
        Me.Label234.Name = "Label234"
        Me.Label234.Size = New System.Drawing.Size(23, 9)
        Me.Label234.TabIndex = 33
        Me.Label234.Text = "73 de"
        '
        'RadioButton31
        '
        Me.RadioButton31.AutoSize = True
        Me.RadioButton31.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton31.Location = New System.Drawing.Point(66, 104)
        Me.RadioButton31.Name = "RadioButton31"
        Me.RadioButton31.Size = New System.Drawing.Size(53, 13)
        Me.RadioButton31.TabIndex = 32
        Me.RadioButton31.TabStop = True
        Me.RadioButton31.Text = "TNX Qsl"
        Me.RadioButton31.UseVisualStyleBackColor = True
        '
        'RadioButton32
        '
        Me.RadioButton32.AutoSize = True
        Me.RadioButton32.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton32.Location = New System.Drawing.Point(8, 104)
        Me.RadioButton32.Name = "RadioButton32"
        Me.RadioButton32.Size = New System.Drawing.Size(52, 13)
        Me.RadioButton32.TabIndex = 31
        Me.RadioButton32.TabStop = True
        Me.RadioButton32.Text = "PSE Qsl"
        Me.RadioButton32.UseVisualStyleBackColor = True
        '
        'LblMyCall11
        '
        Me.LblMyCall11.AutoSize = True
        Me.LblMyCall11.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblMyCall11.ForeColor = System.Drawing.Color.Black
        Me.LblMyCall11.Location = New System.Drawing.Point(102, 3)
        Me.LblMyCall11.Name = "LblMyCall11"
        Me.LblMyCall11.Size = New System.Drawing.Size(39, 9)
        Me.LblMyCall11.TabIndex = 3
        Me.LblMyCall11.Text = "MyCall:"
        '
        'Label236
        '
        Me.Label236.AutoSize = True
        Me.Label236.BackColor = System.Drawing.Color.Transparent
        Me.Label236.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label236.ForeColor = System.Drawing.Color.Black
        Me.Label236.Location = New System.Drawing.Point(147, 5)
        Me.Label236.Name = "Label236"
        Me.Label236.Size = New System.Drawing.Size(81, 7)
        Me.Label236.TabIndex = 30
        Me.Label236.Text = "CFM 2 way QSO(s)"
        '
        'Label237
        '
        Me.Label237.AutoSize = True
        Me.Label237.Location = New System.Drawing.Point(165, 69)
        Me.Label237.Name = "Label237"
        Me.Label237.Size = New System.Drawing.Size(29, 13)
        Me.Label237.TabIndex = 29
        Me.Label237.Text = "RST"
        '
        'Label238
        '
        Me.Label238.AutoSize = True
        Me.Label238.Location = New System.Drawing.Point(97, 69)
        Me.Label238.Name = "Label238"
        Me.Label238.Size = New System.Drawing.Size(34, 13)
        Me.Label238.TabIndex = 28
        Me.Label238.Text = "Mode"
        '
        'Label239
        '
        Me.Label239.AutoSize = True
        Me.Label239.Location = New System.Drawing.Point(5, 69)
        Me.Label239.Name = "Label239"
        Me.Label239.Size = New System.Drawing.Size(36, 13)
        Me.Label239.TabIndex = 27
        Me.Label239.Text = "FREQ"
        '
        'Label240
        '
        Me.Label240.AutoSize = True
        Me.Label240.Location = New System.Drawing.Point(129, 41)
        Me.Label240.Name = "Label240"
        Me.Label240.Size = New System.Drawing.Size(29, 13)
        Me.Label240.TabIndex = 26
        Me.Label240.Text = "UTC"
        '
        'Label241
        '
        Me.Label241.AutoSize = True
        Me.Label241.Location = New System.Drawing.Point(5, 41)
        Me.Label241.Name = "Label241"
        Me.Label241.Size = New System.Drawing.Size(30, 13)
        Me.Label241.TabIndex = 25
        Me.Label241.Text = "Date"
        '
        'LabelRST11
        '
        Me.LabelRST11.AccessibleDescription = "0"
        Me.LabelRST11.AutoSize = True
        Me.LabelRST11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelRST11.ForeColor = System.Drawing.Color.Black
        Me.LabelRST11.Location = New System.Drawing.Point(192, 69)
        Me.LabelRST11.Name = "LabelRST11"
        Me.LabelRST11.Size = New System.Drawing.Size(11, 13)
        Me.LabelRST11.TabIndex = 13
        Me.LabelRST11.Text = "."
        '
        'LabelMode11
        '
        Me.LabelMode11.AutoSize = True
        Me.LabelMode11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMode11.ForeColor = System.Drawing.Color.Black
        Me.LabelMode11.Location = New System.Drawing.Point(130, 69)
        Me.LabelMode11.Name = "LabelMode11"
        Me.LabelMode11.Size = New System.Drawing.Size(11, 13)
        Me.LabelMode11.TabIndex = 12
        Me.LabelMode11.Text = "."
        '
        'LabelFREQ11
        '
        Me.LabelFREQ11.AutoSize = True
        Me.LabelFREQ11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelFREQ11.ForeColor = System.Drawing.Color.Black
        Me.LabelFREQ11.Location = New System.Drawing.Point(39, 69)
        Me.LabelFREQ11.Name = "LabelFREQ11"
        Me.LabelFREQ11.Size = New System.Drawing.Size(11, 13)
        Me.LabelFREQ11.TabIndex = 11
        Me.LabelFREQ11.Text = "."
        '
        'LblUTC11
        '
        Me.LblUTC11.AutoSize = True
        Me.LblUTC11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblUTC11.ForeColor = System.Drawing.Color.Black
        Me.LblUTC11.Location = New System.Drawing.Point(157, 40)
        Me.LblUTC11.Name = "LblUTC11"
        Me.LblUTC11.Size = New System.Drawing.Size(11, 13)
        Me.LblUTC11.TabIndex = 10
        Me.LblUTC11.Text = "."
        '
        'Label246
        '
        Me.Label246.AutoSize = True
        Me.Label246.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label246.ForeColor = System.Drawing.Color.Black
        Me.Label246.Location = New System.Drawing.Point(3, 20)
        Me.Label246.Name = "Label246"
        Me.Label246.Size = New System.Drawing.Size(63, 13)
        Me.Label246.TabIndex = 24
        Me.Label246.Text = "To Radio:"
        '
        'LblDayQso11
        '
        Me.LblDayQso11.AutoSize = True
        Me.LblDayQso11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblDayQso11.ForeColor = System.Drawing.Color.Black
        Me.LblDayQso11.Location = New System.Drawing.Point(39, 39)
        Me.LblDayQso11.Name = "LblDayQso11"
        Me.LblDayQso11.Size = New System.Drawing.Size(12, 16)
        Me.LblDayQso11.TabIndex = 9
        Me.LblDayQso11.Text = "."
        '
        'LabelDXCall11
        '
        Me.LabelDXCall11.AutoSize = True
        Me.LabelDXCall11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDXCall11.ForeColor = System.Drawing.Color.Black
        Me.LabelDXCall11.Location = New System.Drawing.Point(72, 18)
        Me.LabelDXCall11.Name = "LabelDXCall11"
        Me.LabelDXCall11.Size = New System.Drawing.Size(69, 16)
        Me.LabelDXCall11.TabIndex = 23
        Me.LabelDXCall11.Text = "CALL-DX"
        '
        'Panel9
        '
        Me.Panel9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel9.Controls.Add(Me.labelMyName9)
        Me.Panel9.Controls.Add(Me.Label250)
        Me.Panel9.Controls.Add(Me.RadioButton33)
        Me.Panel9.Controls.Add(Me.RadioButton34)
        Me.Panel9.Controls.Add(Me.LblMyCall9)
        Me.Panel9.Controls.Add(Me.Label252)
        Me.Panel9.Controls.Add(Me.Label253)
        Me.Panel9.Controls.Add(Me.Label254)
        Me.Panel9.Controls.Add(Me.Label255)
        Me.Panel9.Controls.Add(Me.Label256)
        Me.Panel9.Controls.Add(Me.Label257)
        Me.Panel9.Controls.Add(Me.LabelRST9)
        Me.Panel9.Controls.Add(Me.LabelMode9)
        Me.Panel9.Controls.Add(Me.LabelFREQ9)
        Me.Panel9.Controls.Add(Me.LblUTC9)
        Me.Panel9.Controls.Add(Me.Label262)
        Me.Panel9.Controls.Add(Me.LblDayQso9)
        Me.Panel9.Controls.Add(Me.LabelDXCall9)
        Me.Panel9.Location = New System.Drawing.Point(4, 415)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(233, 126)
        Me.Panel9.TabIndex = 9
        '
        'labelMyName9
        '
        Me.labelMyName9.AutoSize = True
        Me.labelMyName9.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelMyName9.Location = New System.Drawing.Point(154, 106)
        Me.labelMyName9.Name = "labelMyName9"
        Me.labelMyName9.Size = New System.Drawing.Size(7, 9)
        Me.labelMyName9.TabIndex = 34
        Me.labelMyName9.Text = "."
        '
        'Label250
        '
        Me.Label250.AutoSize = True
        Me.Label250.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label250.Location = New System.Drawing.Point(125, 106)
        Me.Label250.Name = "Label250"
        Me.Label250.Size = New System.Drawing.Size(23, 9)
        Me.Label250.TabIndex = 33
        Me.Label250.Text = "73 de"
        '
        'RadioButton33
        '
        Me.RadioButton33.AutoSize = True
        Me.RadioButton33.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton33.Location = New System.Drawing.Point(66, 104)
        Me.RadioButton33.Name = "RadioButton33"
        Me.RadioButton33.Size = New System.Drawing.Size(53, 13)
        Me.RadioButton33.TabIndex = 32
        Me.RadioButton33.TabStop = True
        Me.RadioButton33.Text = "TNX Qsl"
        Me.RadioButton33.UseVisualStyleBackColor = True
        '
        'RadioButton34
        '
        Me.RadioButton34.AutoSize = True
        Me.RadioButton34.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton34.Location = New System.Drawing.Point(8, 104)
        Me.RadioButton34.Name = "RadioButton34"
        Me.RadioButton34.Size = New System.Drawing.Size(52, 13)
        Me.RadioButton34.TabIndex = 31
        Me.RadioButton34.TabStop = True
        Me.RadioButton34.Text = "PSE Qsl"
        Me.RadioButton34.UseVisualStyleBackColor = True
        '
        'LblMyCall9
        '
        Me.LblMyCall9.AutoSize = True
        Me.LblMyCall9.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblMyCall9.ForeColor = System.Drawing.Color.Black
        Me.LblMyCall9.Location = New System.Drawing.Point(102, 3)
        Me.LblMyCall9.Name = "LblMyCall9"
        Me.LblMyCall9.Size = New System.Drawing.Size(39, 9)
        Me.LblMyCall9.TabIndex = 3
        Me.LblMyCall9.Text = "MyCall:"
        '
        'Label252
        '
        Me.Label252.AutoSize = True
        Me.Label252.BackColor = System.Drawing.Color.Transparent
        Me.Label252.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label252.ForeColor = System.Drawing.Color.Black
        Me.Label252.Location = New System.Drawing.Point(147, 5)
        Me.Label252.Name = "Label252"
        Me.Label252.Size = New System.Drawing.Size(81, 7)
        Me.Label252.TabIndex = 30
        Me.Label252.Text = "CFM 2 way QSO(s)"
        '
        'Label253
        '
        Me.Label253.AutoSize = True
        Me.Label253.Location = New System.Drawing.Point(165, 69)
        Me.Label253.Name = "Label253"
        Me.Label253.Size = New System.Drawing.Size(29, 13)
        Me.Label253.TabIndex = 29
        Me.Label253.Text = "RST"
        '
        'Label254
        '
        Me.Label254.AutoSize = True
        Me.Label254.Location = New System.Drawing.Point(97, 69)
        Me.Label254.Name = "Label254"
        Me.Label254.Size = New System.Drawing.Size(34, 13)
        Me.Label254.TabIndex = 28
        Me.Label254.Text = "Mode"
        '
        'Label255
        '
        Me.Label255.AutoSize = True
        Me.Label255.Location = New System.Drawing.Point(5, 69)
        Me.Label255.Name = "Label255"
        Me.Label255.Size = New System.Drawing.Size(36, 13)
        Me.Label255.TabIndex = 27
        Me.Label255.Text = "FREQ"
        '
        'Label256
        '
        Me.Label256.AutoSize = True
        Me.Label256.Location = New System.Drawing.Point(129, 41)
        Me.Label256.Name = "Label256"
        Me.Label256.Size = New System.Drawing.Size(29, 13)
        Me.Label256.TabIndex = 26
        Me.Label256.Text = "UTC"
        '
        'Label257
        '
        Me.Label257.AutoSize = True
        Me.Label257.Location = New System.Drawing.Point(5, 41)
        Me.Label257.Name = "Label257"
        Me.Label257.Size = New System.Drawing.Size(30, 13)
        Me.Label257.TabIndex = 25
        Me.Label257.Text = "Date"
        '
        'LabelRST9
        '
        Me.LabelRST9.AccessibleDescription = "0"
        Me.LabelRST9.AutoSize = True
        Me.LabelRST9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelRST9.ForeColor = System.Drawing.Color.Black
        Me.LabelRST9.Location = New System.Drawing.Point(192, 69)
        Me.LabelRST9.Name = "LabelRST9"
        Me.LabelRST9.Size = New System.Drawing.Size(11, 13)
        Me.LabelRST9.TabIndex = 13
        Me.LabelRST9.Text = "."
        '
        'LabelMode9
        '
        Me.LabelMode9.AutoSize = True
        Me.LabelMode9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMode9.ForeColor = System.Drawing.Color.Black
        Me.LabelMode9.Location = New System.Drawing.Point(130, 69)
        Me.LabelMode9.Name = "LabelMode9"
        Me.LabelMode9.Size = New System.Drawing.Size(11, 13)
        Me.LabelMode9.TabIndex = 12
        Me.LabelMode9.Text = "."
        '
        'LabelFREQ9
        '
        Me.LabelFREQ9.AutoSize = True
        Me.LabelFREQ9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelFREQ9.ForeColor = System.Drawing.Color.Black
        Me.LabelFREQ9.Location = New System.Drawing.Point(39, 69)
        Me.LabelFREQ9.Name = "LabelFREQ9"
        Me.LabelFREQ9.Size = New System.Drawing.Size(11, 13)
        Me.LabelFREQ9.TabIndex = 11
        Me.LabelFREQ9.Text = "."
        '
        'LblUTC9
        '
        Me.LblUTC9.AutoSize = True
        Me.LblUTC9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblUTC9.ForeColor = System.Drawing.Color.Black
        Me.LblUTC9.Location = New System.Drawing.Point(157, 40)
        Me.LblUTC9.Name = "LblUTC9"
        Me.LblUTC9.Size = New System.Drawing.Size(11, 13)
        Me.LblUTC9.TabIndex = 10
        Me.LblUTC9.Text = "."
        '
        'Label262
        '
        Me.Label262.AutoSize = True
        Me.Label262.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label262.ForeColor = System.Drawing.Color.Black
        Me.Label262.Location = New System.Drawing.Point(3, 20)
        Me.Label262.Name = "Label262"
        Me.Label262.Size = New System.Drawing.Size(63, 13)
        Me.Label262.TabIndex = 24
        Me.Label262.Text = "To Radio:"
        '
        'LblDayQso9
        '
        Me.LblDayQso9.AutoSize = True
        Me.LblDayQso9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblDayQso9.ForeColor = System.Drawing.Color.Black
        Me.LblDayQso9.Location = New System.Drawing.Point(39, 39)
        Me.LblDayQso9.Name = "LblDayQso9"
        Me.LblDayQso9.Size = New System.Drawing.Size(12, 16)
        Me.LblDayQso9.TabIndex = 9
        Me.LblDayQso9.Text = "."
        '
        'LabelDXCall9
        '
        Me.LabelDXCall9.AutoSize = True
        Me.LabelDXCall9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDXCall9.ForeColor = System.Drawing.Color.Black
        Me.LabelDXCall9.Location = New System.Drawing.Point(72, 18)
        Me.LabelDXCall9.Name = "LabelDXCall9"
        Me.LabelDXCall9.Size = New System.Drawing.Size(69, 16)
        Me.LabelDXCall9.TabIndex = 23
        Me.LabelDXCall9.Text = "CALL-DX"
        '
    End Sub

End Class
