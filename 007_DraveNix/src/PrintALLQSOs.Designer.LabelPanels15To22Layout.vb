Partial Class PrintALLQSOs
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Me.RadioButton46.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton46.Location = New System.Drawing.Point(8, 104)
        Me.RadioButton46.Name = "RadioButton46"
        Me.RadioButton46.Size = New System.Drawing.Size(52, 13)
        Me.RadioButton46.TabIndex = 31
        Me.RadioButton46.TabStop = True
        Me.RadioButton46.Text = "PSE Qsl"
        Me.RadioButton46.UseVisualStyleBackColor = True
        '
        'LblMyCall21
        '
        Me.LblMyCall21.AutoSize = True
        Me.LblMyCall21.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblMyCall21.ForeColor = System.Drawing.Color.Black
        Me.LblMyCall21.Location = New System.Drawing.Point(102, 3)
        Me.LblMyCall21.Name = "LblMyCall21"
        Me.LblMyCall21.Size = New System.Drawing.Size(39, 9)
        Me.LblMyCall21.TabIndex = 3
        Me.LblMyCall21.Text = "MyCall:"
        '
        'Label348
        '
        Me.Label348.AutoSize = True
        Me.Label348.BackColor = System.Drawing.Color.Transparent
        Me.Label348.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label348.ForeColor = System.Drawing.Color.Black
        Me.Label348.Location = New System.Drawing.Point(147, 5)
        Me.Label348.Name = "Label348"
        Me.Label348.Size = New System.Drawing.Size(81, 7)
        Me.Label348.TabIndex = 30
        Me.Label348.Text = "CFM 2 way QSO(s)"
        '
        'Label349
        '
        Me.Label349.AutoSize = True
        Me.Label349.Location = New System.Drawing.Point(165, 69)
        Me.Label349.Name = "Label349"
        Me.Label349.Size = New System.Drawing.Size(29, 13)
        Me.Label349.TabIndex = 29
        Me.Label349.Text = "RST"
        '
        'Label350
        '
        Me.Label350.AutoSize = True
        Me.Label350.Location = New System.Drawing.Point(97, 69)
        Me.Label350.Name = "Label350"
        Me.Label350.Size = New System.Drawing.Size(34, 13)
        Me.Label350.TabIndex = 28
        Me.Label350.Text = "Mode"
        '
        'Label351
        '
        Me.Label351.AutoSize = True
        Me.Label351.Location = New System.Drawing.Point(5, 69)
        Me.Label351.Name = "Label351"
        Me.Label351.Size = New System.Drawing.Size(36, 13)
        Me.Label351.TabIndex = 27
        Me.Label351.Text = "FREQ"
        '
        'Label352
        '
        Me.Label352.AutoSize = True
        Me.Label352.Location = New System.Drawing.Point(129, 41)
        Me.Label352.Name = "Label352"
        Me.Label352.Size = New System.Drawing.Size(29, 13)
        Me.Label352.TabIndex = 26
        Me.Label352.Text = "UTC"
        '
        'Label353
        '
        Me.Label353.AutoSize = True
        Me.Label353.Location = New System.Drawing.Point(5, 41)
        Me.Label353.Name = "Label353"
        Me.Label353.Size = New System.Drawing.Size(30, 13)
        Me.Label353.TabIndex = 25
        Me.Label353.Text = "Date"
        '
        'LabelRST21
        '
        Me.LabelRST21.AccessibleDescription = "0"
        Me.LabelRST21.AutoSize = True
        Me.LabelRST21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelRST21.ForeColor = System.Drawing.Color.Black
        Me.LabelRST21.Location = New System.Drawing.Point(192, 69)
        Me.LabelRST21.Name = "LabelRST21"
        Me.LabelRST21.Size = New System.Drawing.Size(11, 13)
        Me.LabelRST21.TabIndex = 13
        Me.LabelRST21.Text = "."
        '
        'LabelMode21
        '
        Me.LabelMode21.AutoSize = True
        Me.LabelMode21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMode21.ForeColor = System.Drawing.Color.Black
        Me.LabelMode21.Location = New System.Drawing.Point(130, 69)
        Me.LabelMode21.Name = "LabelMode21"
        Me.LabelMode21.Size = New System.Drawing.Size(11, 13)
        Me.LabelMode21.TabIndex = 12
        Me.LabelMode21.Text = "."
        '
        'LabelFREQ21
        '
        Me.LabelFREQ21.AutoSize = True
        Me.LabelFREQ21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelFREQ21.ForeColor = System.Drawing.Color.Black
        Me.LabelFREQ21.Location = New System.Drawing.Point(39, 69)
        Me.LabelFREQ21.Name = "LabelFREQ21"
        Me.LabelFREQ21.Size = New System.Drawing.Size(11, 13)
        Me.LabelFREQ21.TabIndex = 11
        Me.LabelFREQ21.Text = "."
        '
        'LblUTC21
        '
        Me.LblUTC21.AutoSize = True
        Me.LblUTC21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblUTC21.ForeColor = System.Drawing.Color.Black
        Me.LblUTC21.Location = New System.Drawing.Point(157, 40)
        Me.LblUTC21.Name = "LblUTC21"
        Me.LblUTC21.Size = New System.Drawing.Size(11, 13)
        Me.LblUTC21.TabIndex = 10
        Me.LblUTC21.Text = "."
        '
        'Label358
        '
        Me.Label358.AutoSize = True
        Me.Label358.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label358.ForeColor = System.Drawing.Color.Black
        Me.Label358.Location = New System.Drawing.Point(3, 20)
        Me.Label358.Name = "Label358"
        Me.Label358.Size = New System.Drawing.Size(63, 13)
        Me.Label358.TabIndex = 24
        Me.Label358.Text = "To Radio:"
        '
        'LblDayQso21
        '
        Me.LblDayQso21.AutoSize = True
        Me.LblDayQso21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblDayQso21.ForeColor = System.Drawing.Color.Black
        Me.LblDayQso21.Location = New System.Drawing.Point(39, 39)
        Me.LblDayQso21.Name = "LblDayQso21"
        Me.LblDayQso21.Size = New System.Drawing.Size(12, 16)
        Me.LblDayQso21.TabIndex = 9
        Me.LblDayQso21.Text = "."
        '
        'LabelDXCall21
        '
        Me.LabelDXCall21.AutoSize = True
        Me.LabelDXCall21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDXCall21.ForeColor = System.Drawing.Color.Black
        Me.LabelDXCall21.Location = New System.Drawing.Point(72, 18)
        Me.LabelDXCall21.Name = "LabelDXCall21"
        Me.LabelDXCall21.Size = New System.Drawing.Size(69, 16)
        Me.LabelDXCall21.TabIndex = 23
        Me.LabelDXCall21.Text = "CALL-DX"
        '
        'Panel22
        '
        Me.Panel22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel22.Controls.Add(Me.labelMyName22)
        Me.Panel22.Controls.Add(Me.Label362)
        Me.Panel22.Controls.Add(Me.RadioButton47)
        Me.Panel22.Controls.Add(Me.RadioButton48)
        Me.Panel22.Controls.Add(Me.LblMyCall22)
        Me.Panel22.Controls.Add(Me.Label364)
        Me.Panel22.Controls.Add(Me.Label365)
        Me.Panel22.Controls.Add(Me.Label366)
        Me.Panel22.Controls.Add(Me.Label367)
        Me.Panel22.Controls.Add(Me.Label368)
        Me.Panel22.Controls.Add(Me.Label369)
        Me.Panel22.Controls.Add(Me.LabelRST22)
        Me.Panel22.Controls.Add(Me.LabelMode22)
        Me.Panel22.Controls.Add(Me.LabelFREQ22)
        Me.Panel22.Controls.Add(Me.LblUTC22)
        Me.Panel22.Controls.Add(Me.Label374)
        Me.Panel22.Controls.Add(Me.LblDayQso22)
        Me.Panel22.Controls.Add(Me.LabelDXCall22)
        Me.Panel22.Location = New System.Drawing.Point(243, 943)
        Me.Panel22.Name = "Panel22"
        Me.Panel22.Size = New System.Drawing.Size(233, 126)
        Me.Panel22.TabIndex = 22
        '
        'labelMyName22
        '
        Me.labelMyName22.AutoSize = True
        Me.labelMyName22.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelMyName22.Location = New System.Drawing.Point(154, 106)
        Me.labelMyName22.Name = "labelMyName22"
        Me.labelMyName22.Size = New System.Drawing.Size(7, 9)
        Me.labelMyName22.TabIndex = 34
        Me.labelMyName22.Text = "."
        '
        'Label362
        '
        Me.Label362.AutoSize = True
        Me.Label362.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label362.Location = New System.Drawing.Point(125, 106)
        Me.Label362.Name = "Label362"
        Me.Label362.Size = New System.Drawing.Size(23, 9)
        Me.Label362.TabIndex = 33
        Me.Label362.Text = "73 de"
        '
        'RadioButton47
        '
        Me.RadioButton47.AutoSize = True
        Me.RadioButton47.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton47.Location = New System.Drawing.Point(66, 104)
        Me.RadioButton47.Name = "RadioButton47"
        Me.RadioButton47.Size = New System.Drawing.Size(53, 13)
        Me.RadioButton47.TabIndex = 32
        Me.RadioButton47.TabStop = True
        Me.RadioButton47.Text = "TNX Qsl"
        Me.RadioButton47.UseVisualStyleBackColor = True
        '
        'RadioButton48
        '
        Me.RadioButton48.AutoSize = True
        Me.RadioButton48.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton48.Location = New System.Drawing.Point(8, 104)
        Me.RadioButton48.Name = "RadioButton48"
        Me.RadioButton48.Size = New System.Drawing.Size(52, 13)
        Me.RadioButton48.TabIndex = 31
        Me.RadioButton48.TabStop = True
        Me.RadioButton48.Text = "PSE Qsl"
        Me.RadioButton48.UseVisualStyleBackColor = True
        '
        'LblMyCall22
        '
        Me.LblMyCall22.AutoSize = True
        Me.LblMyCall22.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblMyCall22.ForeColor = System.Drawing.Color.Black
        Me.LblMyCall22.Location = New System.Drawing.Point(102, 3)
        Me.LblMyCall22.Name = "LblMyCall22"
        Me.LblMyCall22.Size = New System.Drawing.Size(39, 9)
        Me.LblMyCall22.TabIndex = 3
        Me.LblMyCall22.Text = "MyCall:"
        '
        'Label364
        '
        Me.Label364.AutoSize = True
        Me.Label364.BackColor = System.Drawing.Color.Transparent
        Me.Label364.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label364.ForeColor = System.Drawing.Color.Black
        Me.Label364.Location = New System.Drawing.Point(147, 5)
        Me.Label364.Name = "Label364"
        Me.Label364.Size = New System.Drawing.Size(81, 7)
        Me.Label364.TabIndex = 30
        Me.Label364.Text = "CFM 2 way QSO(s)"
        '
        'Label365
        '
        Me.Label365.AutoSize = True
        Me.Label365.Location = New System.Drawing.Point(165, 69)
        Me.Label365.Name = "Label365"
        Me.Label365.Size = New System.Drawing.Size(29, 13)
        Me.Label365.TabIndex = 29
        Me.Label365.Text = "RST"
        '
        'Label366
        '
        Me.Label366.AutoSize = True
        Me.Label366.Location = New System.Drawing.Point(97, 69)
        Me.Label366.Name = "Label366"
        Me.Label366.Size = New System.Drawing.Size(34, 13)
        Me.Label366.TabIndex = 28
        Me.Label366.Text = "Mode"
        '
        'Label367
        '
        Me.Label367.AutoSize = True
        Me.Label367.Location = New System.Drawing.Point(5, 69)
        Me.Label367.Name = "Label367"
        Me.Label367.Size = New System.Drawing.Size(36, 13)
        Me.Label367.TabIndex = 27
        Me.Label367.Text = "FREQ"
        '
        'Label368
        '
        Me.Label368.AutoSize = True
        Me.Label368.Location = New System.Drawing.Point(129, 41)
        Me.Label368.Name = "Label368"
        Me.Label368.Size = New System.Drawing.Size(29, 13)
        Me.Label368.TabIndex = 26
        Me.Label368.Text = "UTC"
        '
        'Label369
        '
        Me.Label369.AutoSize = True
        Me.Label369.Location = New System.Drawing.Point(5, 41)
        Me.Label369.Name = "Label369"
        Me.Label369.Size = New System.Drawing.Size(30, 13)
        Me.Label369.TabIndex = 25
        Me.Label369.Text = "Date"
        '
        'LabelRST22
        '
        Me.LabelRST22.AccessibleDescription = "0"
        Me.LabelRST22.AutoSize = True
        Me.LabelRST22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelRST22.ForeColor = System.Drawing.Color.Black
        Me.LabelRST22.Location = New System.Drawing.Point(192, 69)
        Me.LabelRST22.Name = "LabelRST22"
        Me.LabelRST22.Size = New System.Drawing.Size(11, 13)
        Me.LabelRST22.TabIndex = 13
        Me.LabelRST22.Text = "."
        '
        'LabelMode22
        '
        Me.LabelMode22.AutoSize = True
        Me.LabelMode22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMode22.ForeColor = System.Drawing.Color.Black
        Me.LabelMode22.Location = New System.Drawing.Point(130, 69)
        Me.LabelMode22.Name = "LabelMode22"
        Me.LabelMode22.Size = New System.Drawing.Size(11, 13)
        Me.LabelMode22.TabIndex = 12
        Me.LabelMode22.Text = "."
        '
        'LabelFREQ22
        '
        Me.LabelFREQ22.AutoSize = True
        Me.LabelFREQ22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelFREQ22.ForeColor = System.Drawing.Color.Black
        Me.LabelFREQ22.Location = New System.Drawing.Point(39, 69)
        Me.LabelFREQ22.Name = "LabelFREQ22"
        Me.LabelFREQ22.Size = New System.Drawing.Size(11, 13)
        Me.LabelFREQ22.TabIndex = 11
        Me.LabelFREQ22.Text = "."
        '
        'LblUTC22
        '
        Me.LblUTC22.AutoSize = True
        Me.LblUTC22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblUTC22.ForeColor = System.Drawing.Color.Black
        Me.LblUTC22.Location = New System.Drawing.Point(157, 40)
        Me.LblUTC22.Name = "LblUTC22"
        Me.LblUTC22.Size = New System.Drawing.Size(11, 13)
        Me.LblUTC22.TabIndex = 10
        Me.LblUTC22.Text = "."
        '
        'Label374
        '
        Me.Label374.AutoSize = True
        Me.Label374.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label374.ForeColor = System.Drawing.Color.Black
        Me.Label374.Location = New System.Drawing.Point(3, 20)
        Me.Label374.Name = "Label374"
        Me.Label374.Size = New System.Drawing.Size(63, 13)
        Me.Label374.TabIndex = 24
        Me.Label374.Text = "To Radio:"
        '
        'LblDayQso22
        '
        Me.LblDayQso22.AutoSize = True
        Me.LblDayQso22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblDayQso22.ForeColor = System.Drawing.Color.Black
        Me.LblDayQso22.Location = New System.Drawing.Point(39, 39)
        Me.LblDayQso22.Name = "LblDayQso22"
        Me.LblDayQso22.Size = New System.Drawing.Size(12, 16)
        Me.LblDayQso22.TabIndex = 9
        Me.LblDayQso22.Text = "."
        '
        'LabelDXCall22
        '
        Me.LabelDXCall22.AutoSize = True
        Me.LabelDXCall22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDXCall22.ForeColor = System.Drawing.Color.Black
        Me.LabelDXCall22.Location = New System.Drawing.Point(72, 18)
        Me.LabelDXCall22.Name = "LabelDXCall22"
        Me.LabelDXCall22.Size = New System.Drawing.Size(69, 16)
        Me.LabelDXCall22.TabIndex = 23
        Me.LabelDXCall22.Text = "CALL-DX"
        '
        'Panel20
        '
        Me.Panel20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel20.Controls.Add(Me.labelMyName20)
        Me.Panel20.Controls.Add(Me.Label282)
        Me.Panel20.Controls.Add(Me.RadioButton37)
        Me.Panel20.Controls.Add(Me.RadioButton38)
        Me.Panel20.Controls.Add(Me.LblMyCall20)
        Me.Panel20.Controls.Add(Me.Label284)
        Me.Panel20.Controls.Add(Me.Label285)
        Me.Panel20.Controls.Add(Me.Label286)
        Me.Panel20.Controls.Add(Me.Label287)
        Me.Panel20.Controls.Add(Me.Label288)
        Me.Panel20.Controls.Add(Me.Label289)
        Me.Panel20.Controls.Add(Me.LabelRST20)
        Me.Panel20.Controls.Add(Me.LabelMode20)
        Me.Panel20.Controls.Add(Me.LabelFREQ20)
        Me.Panel20.Controls.Add(Me.LblUTC20)
        Me.Panel20.Controls.Add(Me.Label294)
        Me.Panel20.Controls.Add(Me.LblDayQso20)
        Me.Panel20.Controls.Add(Me.LabelDXCall20)
        Me.Panel20.Location = New System.Drawing.Point(482, 811)
        Me.Panel20.Name = "Panel20"
        Me.Panel20.Size = New System.Drawing.Size(233, 126)
        Me.Panel20.TabIndex = 20
        '
        'labelMyName20
        '
        Me.labelMyName20.AutoSize = True
        Me.labelMyName20.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelMyName20.Location = New System.Drawing.Point(154, 106)
        Me.labelMyName20.Name = "labelMyName20"
        Me.labelMyName20.Size = New System.Drawing.Size(7, 9)
        Me.labelMyName20.TabIndex = 34
        Me.labelMyName20.Text = "."
        '
        'Label282
        '
        Me.Label282.AutoSize = True
        Me.Label282.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label282.Location = New System.Drawing.Point(125, 106)
        Me.Label282.Name = "Label282"
        Me.Label282.Size = New System.Drawing.Size(23, 9)
        Me.Label282.TabIndex = 33
        Me.Label282.Text = "73 de"
        '
        'RadioButton37
        '
        Me.RadioButton37.AutoSize = True
        Me.RadioButton37.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton37.Location = New System.Drawing.Point(66, 104)
        Me.RadioButton37.Name = "RadioButton37"
        Me.RadioButton37.Size = New System.Drawing.Size(53, 13)
        Me.RadioButton37.TabIndex = 32
        Me.RadioButton37.TabStop = True
        Me.RadioButton37.Text = "TNX Qsl"
        Me.RadioButton37.UseVisualStyleBackColor = True
        '
        'RadioButton38
        '
        Me.RadioButton38.AutoSize = True
        Me.RadioButton38.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton38.Location = New System.Drawing.Point(8, 104)
        Me.RadioButton38.Name = "RadioButton38"
        Me.RadioButton38.Size = New System.Drawing.Size(52, 13)
        Me.RadioButton38.TabIndex = 31
        Me.RadioButton38.TabStop = True
        Me.RadioButton38.Text = "PSE Qsl"
        Me.RadioButton38.UseVisualStyleBackColor = True
        '
        'LblMyCall20
        '
        Me.LblMyCall20.AutoSize = True
        Me.LblMyCall20.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblMyCall20.ForeColor = System.Drawing.Color.Black
        Me.LblMyCall20.Location = New System.Drawing.Point(102, 3)
        Me.LblMyCall20.Name = "LblMyCall20"
        Me.LblMyCall20.Size = New System.Drawing.Size(39, 9)
        Me.LblMyCall20.TabIndex = 3
        Me.LblMyCall20.Text = "MyCall:"
        '
        'Label284
        '
        Me.Label284.AutoSize = True
        Me.Label284.BackColor = System.Drawing.Color.Transparent
        Me.Label284.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label284.ForeColor = System.Drawing.Color.Black
        Me.Label284.Location = New System.Drawing.Point(147, 5)
        Me.Label284.Name = "Label284"
        Me.Label284.Size = New System.Drawing.Size(81, 7)
        Me.Label284.TabIndex = 30
        Me.Label284.Text = "CFM 2 way QSO(s)"
        '
        'Label285
        '
        Me.Label285.AutoSize = True
        Me.Label285.Location = New System.Drawing.Point(165, 69)
        Me.Label285.Name = "Label285"
        Me.Label285.Size = New System.Drawing.Size(29, 13)
        Me.Label285.TabIndex = 29
        Me.Label285.Text = "RST"
        '
        'Label286
        '
        Me.Label286.AutoSize = True
        Me.Label286.Location = New System.Drawing.Point(97, 69)
        Me.Label286.Name = "Label286"
        Me.Label286.Size = New System.Drawing.Size(34, 13)
        Me.Label286.TabIndex = 28
        Me.Label286.Text = "Mode"
        '
        'Label287
        '
        Me.Label287.AutoSize = True
        Me.Label287.Location = New System.Drawing.Point(5, 69)
        Me.Label287.Name = "Label287"
        Me.Label287.Size = New System.Drawing.Size(36, 13)
        Me.Label287.TabIndex = 27
        Me.Label287.Text = "FREQ"
        '
        'Label288
        '
        Me.Label288.AutoSize = True
        Me.Label288.Location = New System.Drawing.Point(129, 41)
        Me.Label288.Name = "Label288"
        Me.Label288.Size = New System.Drawing.Size(29, 13)
        Me.Label288.TabIndex = 26
        Me.Label288.Text = "UTC"
        '
        'Label289
        '
        Me.Label289.AutoSize = True
        Me.Label289.Location = New System.Drawing.Point(5, 41)
        Me.Label289.Name = "Label289"
        Me.Label289.Size = New System.Drawing.Size(30, 13)
        Me.Label289.TabIndex = 25
        Me.Label289.Text = "Date"
        '
        'LabelRST20
        '
        Me.LabelRST20.AccessibleDescription = "0"
        Me.LabelRST20.AutoSize = True
        Me.LabelRST20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelRST20.ForeColor = System.Drawing.Color.Black
        Me.LabelRST20.Location = New System.Drawing.Point(192, 69)
        Me.LabelRST20.Name = "LabelRST20"
        Me.LabelRST20.Size = New System.Drawing.Size(11, 13)
        Me.LabelRST20.TabIndex = 13
        Me.LabelRST20.Text = "."
        '
        'LabelMode20
        '
        Me.LabelMode20.AutoSize = True
        Me.LabelMode20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMode20.ForeColor = System.Drawing.Color.Black
        Me.LabelMode20.Location = New System.Drawing.Point(130, 69)
        Me.LabelMode20.Name = "LabelMode20"
        Me.LabelMode20.Size = New System.Drawing.Size(11, 13)
        Me.LabelMode20.TabIndex = 12
        Me.LabelMode20.Text = "."
        '
        'LabelFREQ20
        '
        Me.LabelFREQ20.AutoSize = True
        Me.LabelFREQ20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelFREQ20.ForeColor = System.Drawing.Color.Black
        Me.LabelFREQ20.Location = New System.Drawing.Point(39, 69)
        Me.LabelFREQ20.Name = "LabelFREQ20"
        Me.LabelFREQ20.Size = New System.Drawing.Size(11, 13)
        Me.LabelFREQ20.TabIndex = 11
        Me.LabelFREQ20.Text = "."
        '
        'LblUTC20
        '
        Me.LblUTC20.AutoSize = True
        Me.LblUTC20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblUTC20.ForeColor = System.Drawing.Color.Black
        Me.LblUTC20.Location = New System.Drawing.Point(157, 40)
        Me.LblUTC20.Name = "LblUTC20"
        Me.LblUTC20.Size = New System.Drawing.Size(11, 13)
        Me.LblUTC20.TabIndex = 10
        Me.LblUTC20.Text = "."
        '
        'Label294
        '
        Me.Label294.AutoSize = True
        Me.Label294.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label294.ForeColor = System.Drawing.Color.Black
        Me.Label294.Location = New System.Drawing.Point(3, 20)
        Me.Label294.Name = "Label294"
        Me.Label294.Size = New System.Drawing.Size(63, 13)
        Me.Label294.TabIndex = 24
        Me.Label294.Text = "To Radio:"
        '
        'LblDayQso20
        '
        Me.LblDayQso20.AutoSize = True
        Me.LblDayQso20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblDayQso20.ForeColor = System.Drawing.Color.Black
        Me.LblDayQso20.Location = New System.Drawing.Point(39, 39)
        Me.LblDayQso20.Name = "LblDayQso20"
        Me.LblDayQso20.Size = New System.Drawing.Size(12, 16)
        Me.LblDayQso20.TabIndex = 9
        Me.LblDayQso20.Text = "."
        '
        'LabelDXCall20
        '
        Me.LabelDXCall20.AutoSize = True
        Me.LabelDXCall20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDXCall20.ForeColor = System.Drawing.Color.Black
        Me.LabelDXCall20.Location = New System.Drawing.Point(72, 18)
        Me.LabelDXCall20.Name = "LabelDXCall20"
        Me.LabelDXCall20.Size = New System.Drawing.Size(69, 16)
        Me.LabelDXCall20.TabIndex = 23
        Me.LabelDXCall20.Text = "CALL-DX"
        '
        'Panel18
        '
        Me.Panel18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel18.Controls.Add(Me.labelMyName18)
        Me.Panel18.Controls.Add(Me.Label298)
        Me.Panel18.Controls.Add(Me.RadioButton39)
        Me.Panel18.Controls.Add(Me.RadioButton40)
        Me.Panel18.Controls.Add(Me.LblMyCall18)
        Me.Panel18.Controls.Add(Me.Label300)
        Me.Panel18.Controls.Add(Me.Label301)
        Me.Panel18.Controls.Add(Me.Label302)
        Me.Panel18.Controls.Add(Me.Label303)
        Me.Panel18.Controls.Add(Me.Label304)
        Me.Panel18.Controls.Add(Me.Label305)
        Me.Panel18.Controls.Add(Me.LabelRST18)
        Me.Panel18.Controls.Add(Me.LabelMode18)
        Me.Panel18.Controls.Add(Me.LabelFREQ18)
        Me.Panel18.Controls.Add(Me.LblUTC18)
        Me.Panel18.Controls.Add(Me.Label310)
        Me.Panel18.Controls.Add(Me.LblDayQso18)
        Me.Panel18.Controls.Add(Me.LabelDXCall18)
        Me.Panel18.Location = New System.Drawing.Point(4, 811)
        Me.Panel18.Name = "Panel18"
        Me.Panel18.Size = New System.Drawing.Size(233, 126)
        Me.Panel18.TabIndex = 18
        '
        'labelMyName18
        '
        Me.labelMyName18.AutoSize = True
        Me.labelMyName18.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelMyName18.Location = New System.Drawing.Point(154, 106)
        Me.labelMyName18.Name = "labelMyName18"
        Me.labelMyName18.Size = New System.Drawing.Size(7, 9)
        Me.labelMyName18.TabIndex = 34
        Me.labelMyName18.Text = "."
        '
        'Label298
        '
        Me.Label298.AutoSize = True
        Me.Label298.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label298.Location = New System.Drawing.Point(125, 106)
        Me.Label298.Name = "Label298"
        Me.Label298.Size = New System.Drawing.Size(23, 9)
        Me.Label298.TabIndex = 33
        Me.Label298.Text = "73 de"
        '
        'RadioButton39
        '
        Me.RadioButton39.AutoSize = True
        Me.RadioButton39.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton39.Location = New System.Drawing.Point(66, 104)
        Me.RadioButton39.Name = "RadioButton39"
        Me.RadioButton39.Size = New System.Drawing.Size(53, 13)
        Me.RadioButton39.TabIndex = 32
        Me.RadioButton39.TabStop = True
        Me.RadioButton39.Text = "TNX Qsl"
        Me.RadioButton39.UseVisualStyleBackColor = True
        '
        'RadioButton40
        '
        Me.RadioButton40.AutoSize = True
        Me.RadioButton40.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton40.Location = New System.Drawing.Point(8, 104)
        Me.RadioButton40.Name = "RadioButton40"
        Me.RadioButton40.Size = New System.Drawing.Size(52, 13)
        Me.RadioButton40.TabIndex = 31
        Me.RadioButton40.TabStop = True
        Me.RadioButton40.Text = "PSE Qsl"
        Me.RadioButton40.UseVisualStyleBackColor = True
        '
        'LblMyCall18
        '
        Me.LblMyCall18.AutoSize = True
        Me.LblMyCall18.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblMyCall18.ForeColor = System.Drawing.Color.Black
        Me.LblMyCall18.Location = New System.Drawing.Point(102, 3)
        Me.LblMyCall18.Name = "LblMyCall18"
        Me.LblMyCall18.Size = New System.Drawing.Size(39, 9)
        Me.LblMyCall18.TabIndex = 3
        Me.LblMyCall18.Text = "MyCall:"
        '
        'Label300
        '
        Me.Label300.AutoSize = True
        Me.Label300.BackColor = System.Drawing.Color.Transparent
        Me.Label300.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label300.ForeColor = System.Drawing.Color.Black
        Me.Label300.Location = New System.Drawing.Point(147, 5)
        Me.Label300.Name = "Label300"
        Me.Label300.Size = New System.Drawing.Size(81, 7)
        Me.Label300.TabIndex = 30
        Me.Label300.Text = "CFM 2 way QSO(s)"
        '
        'Label301
        '
        Me.Label301.AutoSize = True
        Me.Label301.Location = New System.Drawing.Point(165, 69)
        Me.Label301.Name = "Label301"
        Me.Label301.Size = New System.Drawing.Size(29, 13)
        Me.Label301.TabIndex = 29
        Me.Label301.Text = "RST"
        '
        'Label302
        '
        Me.Label302.AutoSize = True
        Me.Label302.Location = New System.Drawing.Point(97, 69)
        Me.Label302.Name = "Label302"
        Me.Label302.Size = New System.Drawing.Size(34, 13)
        Me.Label302.TabIndex = 28
        Me.Label302.Text = "Mode"
        '
        'Label303
        '
        Me.Label303.AutoSize = True
        Me.Label303.Location = New System.Drawing.Point(5, 69)
        Me.Label303.Name = "Label303"
        Me.Label303.Size = New System.Drawing.Size(36, 13)
        Me.Label303.TabIndex = 27
        Me.Label303.Text = "FREQ"
        '
        'Label304
        '
        Me.Label304.AutoSize = True
        Me.Label304.Location = New System.Drawing.Point(129, 41)
        Me.Label304.Name = "Label304"
        Me.Label304.Size = New System.Drawing.Size(29, 13)
        Me.Label304.TabIndex = 26
        Me.Label304.Text = "UTC"
        '
        'Label305
        '
        Me.Label305.AutoSize = True
        Me.Label305.Location = New System.Drawing.Point(5, 41)
        Me.Label305.Name = "Label305"
        Me.Label305.Size = New System.Drawing.Size(30, 13)
        Me.Label305.TabIndex = 25
        Me.Label305.Text = "Date"
        '
        'LabelRST18
        '
        Me.LabelRST18.AccessibleDescription = "0"
        Me.LabelRST18.AutoSize = True
        Me.LabelRST18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelRST18.ForeColor = System.Drawing.Color.Black
        Me.LabelRST18.Location = New System.Drawing.Point(192, 69)
        Me.LabelRST18.Name = "LabelRST18"
        Me.LabelRST18.Size = New System.Drawing.Size(11, 13)
        Me.LabelRST18.TabIndex = 13
        Me.LabelRST18.Text = "."
        '
        'LabelMode18
        '
        Me.LabelMode18.AutoSize = True
        Me.LabelMode18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMode18.ForeColor = System.Drawing.Color.Black
        Me.LabelMode18.Location = New System.Drawing.Point(130, 69)
        Me.LabelMode18.Name = "LabelMode18"
        Me.LabelMode18.Size = New System.Drawing.Size(11, 13)
        Me.LabelMode18.TabIndex = 12
        Me.LabelMode18.Text = "."
        '
        'LabelFREQ18
        '
        Me.LabelFREQ18.AutoSize = True
        Me.LabelFREQ18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelFREQ18.ForeColor = System.Drawing.Color.Black
        Me.LabelFREQ18.Location = New System.Drawing.Point(39, 69)
        Me.LabelFREQ18.Name = "LabelFREQ18"
        Me.LabelFREQ18.Size = New System.Drawing.Size(11, 13)
        Me.LabelFREQ18.TabIndex = 11
        Me.LabelFREQ18.Text = "."
        '
        'LblUTC18
        '
        Me.LblUTC18.AutoSize = True
        Me.LblUTC18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblUTC18.ForeColor = System.Drawing.Color.Black
        Me.LblUTC18.Location = New System.Drawing.Point(157, 40)
        Me.LblUTC18.Name = "LblUTC18"
        Me.LblUTC18.Size = New System.Drawing.Size(11, 13)
        Me.LblUTC18.TabIndex = 10
        Me.LblUTC18.Text = "."
        '
        'Label310
        '
        Me.Label310.AutoSize = True
        Me.Label310.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label310.ForeColor = System.Drawing.Color.Black
        Me.Label310.Location = New System.Drawing.Point(3, 20)
        Me.Label310.Name = "Label310"
        Me.Label310.Size = New System.Drawing.Size(63, 13)
        Me.Label310.TabIndex = 24
        Me.Label310.Text = "To Radio:"
        '
        'LblDayQso18
        '
        Me.LblDayQso18.AutoSize = True
        Me.LblDayQso18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblDayQso18.ForeColor = System.Drawing.Color.Black
        Me.LblDayQso18.Location = New System.Drawing.Point(39, 39)
        Me.LblDayQso18.Name = "LblDayQso18"
        Me.LblDayQso18.Size = New System.Drawing.Size(12, 16)
        Me.LblDayQso18.TabIndex = 9
        Me.LblDayQso18.Text = "."
        '
        'LabelDXCall18
        '
        Me.LabelDXCall18.AutoSize = True
        Me.LabelDXCall18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDXCall18.ForeColor = System.Drawing.Color.Black
        Me.LabelDXCall18.Location = New System.Drawing.Point(72, 18)
        Me.LabelDXCall18.Name = "LabelDXCall18"
        Me.LabelDXCall18.Size = New System.Drawing.Size(69, 16)
        Me.LabelDXCall18.TabIndex = 23
        Me.LabelDXCall18.Text = "CALL-DX"
        '
        'Panel19
        '
        Me.Panel19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel19.Controls.Add(Me.labelMyName19)
        Me.Panel19.Controls.Add(Me.Label314)
        Me.Panel19.Controls.Add(Me.RadioButton41)
        Me.Panel19.Controls.Add(Me.RadioButton42)
        Me.Panel19.Controls.Add(Me.LblMyCall19)
        Me.Panel19.Controls.Add(Me.Label316)
        Me.Panel19.Controls.Add(Me.Label317)
        Me.Panel19.Controls.Add(Me.Label318)
        Me.Panel19.Controls.Add(Me.Label319)
        Me.Panel19.Controls.Add(Me.Label320)
        Me.Panel19.Controls.Add(Me.Label321)
        Me.Panel19.Controls.Add(Me.LabelRST19)
        Me.Panel19.Controls.Add(Me.LabelMode19)
        Me.Panel19.Controls.Add(Me.LabelFREQ19)
        Me.Panel19.Controls.Add(Me.LblUTC19)
        Me.Panel19.Controls.Add(Me.Label326)
        Me.Panel19.Controls.Add(Me.LblDayQso19)
        Me.Panel19.Controls.Add(Me.LabelDXCall19)
        Me.Panel19.Location = New System.Drawing.Point(243, 811)
        Me.Panel19.Name = "Panel19"
        Me.Panel19.Size = New System.Drawing.Size(233, 126)
        Me.Panel19.TabIndex = 19
        '
        'labelMyName19
        '
        Me.labelMyName19.AutoSize = True
        Me.labelMyName19.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelMyName19.Location = New System.Drawing.Point(154, 106)
        Me.labelMyName19.Name = "labelMyName19"
        Me.labelMyName19.Size = New System.Drawing.Size(7, 9)
        Me.labelMyName19.TabIndex = 34
        Me.labelMyName19.Text = "."
        '
        'Label314
        '
        Me.Label314.AutoSize = True
        Me.Label314.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label314.Location = New System.Drawing.Point(125, 106)
        Me.Label314.Name = "Label314"
        Me.Label314.Size = New System.Drawing.Size(23, 9)
        Me.Label314.TabIndex = 33
        Me.Label314.Text = "73 de"
        '
        'RadioButton41
        '
        Me.RadioButton41.AutoSize = True
        Me.RadioButton41.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton41.Location = New System.Drawing.Point(66, 104)
        Me.RadioButton41.Name = "RadioButton41"
        Me.RadioButton41.Size = New System.Drawing.Size(53, 13)
        Me.RadioButton41.TabIndex = 32
        Me.RadioButton41.TabStop = True
        Me.RadioButton41.Text = "TNX Qsl"
        Me.RadioButton41.UseVisualStyleBackColor = True
        '
        'RadioButton42
        '
        Me.RadioButton42.AutoSize = True
        Me.RadioButton42.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton42.Location = New System.Drawing.Point(8, 104)
        Me.RadioButton42.Name = "RadioButton42"
        Me.RadioButton42.Size = New System.Drawing.Size(52, 13)
        Me.RadioButton42.TabIndex = 31
        Me.RadioButton42.TabStop = True
        Me.RadioButton42.Text = "PSE Qsl"
        Me.RadioButton42.UseVisualStyleBackColor = True
        '
        'LblMyCall19
        '
        Me.LblMyCall19.AutoSize = True
        Me.LblMyCall19.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblMyCall19.ForeColor = System.Drawing.Color.Black
        Me.LblMyCall19.Location = New System.Drawing.Point(102, 3)
        Me.LblMyCall19.Name = "LblMyCall19"
        Me.LblMyCall19.Size = New System.Drawing.Size(39, 9)
        Me.LblMyCall19.TabIndex = 3
        Me.LblMyCall19.Text = "MyCall:"
        '
        'Label316
        '
        Me.Label316.AutoSize = True
        Me.Label316.BackColor = System.Drawing.Color.Transparent
        Me.Label316.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label316.ForeColor = System.Drawing.Color.Black
        Me.Label316.Location = New System.Drawing.Point(147, 5)
        Me.Label316.Name = "Label316"
        Me.Label316.Size = New System.Drawing.Size(81, 7)
        Me.Label316.TabIndex = 30
        Me.Label316.Text = "CFM 2 way QSO(s)"
        '
        'Label317
        '
        Me.Label317.AutoSize = True
        Me.Label317.Location = New System.Drawing.Point(165, 69)
        Me.Label317.Name = "Label317"
        Me.Label317.Size = New System.Drawing.Size(29, 13)
        Me.Label317.TabIndex = 29
        Me.Label317.Text = "RST"
        '
        'Label318
        '
        Me.Label318.AutoSize = True
        Me.Label318.Location = New System.Drawing.Point(97, 69)
        Me.Label318.Name = "Label318"
        Me.Label318.Size = New System.Drawing.Size(34, 13)
        Me.Label318.TabIndex = 28
        Me.Label318.Text = "Mode"
        '
        'Label319
        '
        Me.Label319.AutoSize = True
        Me.Label319.Location = New System.Drawing.Point(5, 69)
        Me.Label319.Name = "Label319"
        Me.Label319.Size = New System.Drawing.Size(36, 13)
        Me.Label319.TabIndex = 27
        Me.Label319.Text = "FREQ"
        '
        'Label320
        '
        Me.Label320.AutoSize = True
        Me.Label320.Location = New System.Drawing.Point(129, 41)
        Me.Label320.Name = "Label320"
        Me.Label320.Size = New System.Drawing.Size(29, 13)
        Me.Label320.TabIndex = 26
        Me.Label320.Text = "UTC"
        '
        'Label321
        '
        Me.Label321.AutoSize = True
        Me.Label321.Location = New System.Drawing.Point(5, 41)
        Me.Label321.Name = "Label321"
        Me.Label321.Size = New System.Drawing.Size(30, 13)
        Me.Label321.TabIndex = 25
        Me.Label321.Text = "Date"
        '
        'LabelRST19
        '
        Me.LabelRST19.AccessibleDescription = "0"
        Me.LabelRST19.AutoSize = True
        Me.LabelRST19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelRST19.ForeColor = System.Drawing.Color.Black
        Me.LabelRST19.Location = New System.Drawing.Point(192, 69)
        Me.LabelRST19.Name = "LabelRST19"
        Me.LabelRST19.Size = New System.Drawing.Size(11, 13)
        Me.LabelRST19.TabIndex = 13
        Me.LabelRST19.Text = "."
        '
        'LabelMode19
        '
        Me.LabelMode19.AutoSize = True
        Me.LabelMode19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMode19.ForeColor = System.Drawing.Color.Black
        Me.LabelMode19.Location = New System.Drawing.Point(130, 69)
        Me.LabelMode19.Name = "LabelMode19"
        Me.LabelMode19.Size = New System.Drawing.Size(11, 13)
        Me.LabelMode19.TabIndex = 12
        Me.LabelMode19.Text = "."
        '
        'LabelFREQ19
        '
        Me.LabelFREQ19.AutoSize = True
        Me.LabelFREQ19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelFREQ19.ForeColor = System.Drawing.Color.Black
        Me.LabelFREQ19.Location = New System.Drawing.Point(39, 69)
        Me.LabelFREQ19.Name = "LabelFREQ19"
        Me.LabelFREQ19.Size = New System.Drawing.Size(11, 13)
        Me.LabelFREQ19.TabIndex = 11
        Me.LabelFREQ19.Text = "."
        '
        'LblUTC19
        '
        Me.LblUTC19.AutoSize = True
        Me.LblUTC19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblUTC19.ForeColor = System.Drawing.Color.Black
        Me.LblUTC19.Location = New System.Drawing.Point(157, 40)
        Me.LblUTC19.Name = "LblUTC19"
        Me.LblUTC19.Size = New System.Drawing.Size(11, 13)
        Me.LblUTC19.TabIndex = 10
        Me.LblUTC19.Text = "."
        '
        'Label326
        '
        Me.Label326.AutoSize = True
        Me.Label326.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label326.ForeColor = System.Drawing.Color.Black
        Me.Label326.Location = New System.Drawing.Point(3, 20)
        Me.Label326.Name = "Label326"
        Me.Label326.Size = New System.Drawing.Size(63, 13)
        Me.Label326.TabIndex = 24
        Me.Label326.Text = "To Radio:"
        '
        'LblDayQso19
        '
        Me.LblDayQso19.AutoSize = True
        Me.LblDayQso19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblDayQso19.ForeColor = System.Drawing.Color.Black
        Me.LblDayQso19.Location = New System.Drawing.Point(39, 39)
        Me.LblDayQso19.Name = "LblDayQso19"
        Me.LblDayQso19.Size = New System.Drawing.Size(12, 16)
        Me.LblDayQso19.TabIndex = 9
        Me.LblDayQso19.Text = "."
        '
        'LabelDXCall19
        '
        Me.LabelDXCall19.AutoSize = True
        Me.LabelDXCall19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDXCall19.ForeColor = System.Drawing.Color.Black
        Me.LabelDXCall19.Location = New System.Drawing.Point(72, 18)
        Me.LabelDXCall19.Name = "LabelDXCall19"
        Me.LabelDXCall19.Size = New System.Drawing.Size(69, 16)
        Me.LabelDXCall19.TabIndex = 23
        Me.LabelDXCall19.Text = "CALL-DX"
        '
        'Panel17
        '
        Me.Panel17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel17.Controls.Add(Me.labelMyName17)
        Me.Panel17.Controls.Add(Me.Label138)
        Me.Panel17.Controls.Add(Me.RadioButton19)
        Me.Panel17.Controls.Add(Me.RadioButton20)
        Me.Panel17.Controls.Add(Me.LblMyCall17)
        Me.Panel17.Controls.Add(Me.Label140)
        Me.Panel17.Controls.Add(Me.Label141)
        Me.Panel17.Controls.Add(Me.Label142)
        Me.Panel17.Controls.Add(Me.Label143)
        Me.Panel17.Controls.Add(Me.Label144)
        Me.Panel17.Controls.Add(Me.Label145)
        Me.Panel17.Controls.Add(Me.LabelRST17)
        Me.Panel17.Controls.Add(Me.LabelMode17)
        Me.Panel17.Controls.Add(Me.LabelFREQ17)
        Me.Panel17.Controls.Add(Me.LblUTC17)
        Me.Panel17.Controls.Add(Me.Label150)
        Me.Panel17.Controls.Add(Me.LblDayQso17)
        Me.Panel17.Controls.Add(Me.LabelDXCall17)
        Me.Panel17.Location = New System.Drawing.Point(482, 679)
        Me.Panel17.Name = "Panel17"
        Me.Panel17.Size = New System.Drawing.Size(233, 126)
        Me.Panel17.TabIndex = 17
        '
        'labelMyName17
        '
        Me.labelMyName17.AutoSize = True
        Me.labelMyName17.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelMyName17.Location = New System.Drawing.Point(154, 106)
        Me.labelMyName17.Name = "labelMyName17"
        Me.labelMyName17.Size = New System.Drawing.Size(7, 9)
        Me.labelMyName17.TabIndex = 34
        Me.labelMyName17.Text = "."
        '
        'Label138
        '
        Me.Label138.AutoSize = True
        Me.Label138.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label138.Location = New System.Drawing.Point(125, 106)
        Me.Label138.Name = "Label138"
        Me.Label138.Size = New System.Drawing.Size(23, 9)
        Me.Label138.TabIndex = 33
        Me.Label138.Text = "73 de"
        '
        'RadioButton19
        '
        Me.RadioButton19.AutoSize = True
        Me.RadioButton19.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton19.Location = New System.Drawing.Point(66, 104)
        Me.RadioButton19.Name = "RadioButton19"
        Me.RadioButton19.Size = New System.Drawing.Size(53, 13)
        Me.RadioButton19.TabIndex = 32
        Me.RadioButton19.TabStop = True
        Me.RadioButton19.Text = "TNX Qsl"
        Me.RadioButton19.UseVisualStyleBackColor = True
        '
        'RadioButton20
        '
        Me.RadioButton20.AutoSize = True
        Me.RadioButton20.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton20.Location = New System.Drawing.Point(8, 104)
        Me.RadioButton20.Name = "RadioButton20"
        Me.RadioButton20.Size = New System.Drawing.Size(52, 13)
        Me.RadioButton20.TabIndex = 31
        Me.RadioButton20.TabStop = True
        Me.RadioButton20.Text = "PSE Qsl"
        Me.RadioButton20.UseVisualStyleBackColor = True
        '
        'LblMyCall17
        '
        Me.LblMyCall17.AutoSize = True
        Me.LblMyCall17.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblMyCall17.ForeColor = System.Drawing.Color.Black
        Me.LblMyCall17.Location = New System.Drawing.Point(102, 3)
        Me.LblMyCall17.Name = "LblMyCall17"
        Me.LblMyCall17.Size = New System.Drawing.Size(39, 9)
        Me.LblMyCall17.TabIndex = 3
        Me.LblMyCall17.Text = "MyCall:"
        '
        'Label140
        '
        Me.Label140.AutoSize = True
        Me.Label140.BackColor = System.Drawing.Color.Transparent
        Me.Label140.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label140.ForeColor = System.Drawing.Color.Black
        Me.Label140.Location = New System.Drawing.Point(147, 5)
        Me.Label140.Name = "Label140"
        Me.Label140.Size = New System.Drawing.Size(81, 7)
        Me.Label140.TabIndex = 30
        Me.Label140.Text = "CFM 2 way QSO(s)"
        '
        'Label141
        '
        Me.Label141.AutoSize = True
        Me.Label141.Location = New System.Drawing.Point(165, 69)
        Me.Label141.Name = "Label141"
        Me.Label141.Size = New System.Drawing.Size(29, 13)
        Me.Label141.TabIndex = 29
        Me.Label141.Text = "RST"
        '
        'Label142
        '
        Me.Label142.AutoSize = True
        Me.Label142.Location = New System.Drawing.Point(97, 69)
        Me.Label142.Name = "Label142"
        Me.Label142.Size = New System.Drawing.Size(34, 13)
        Me.Label142.TabIndex = 28
        Me.Label142.Text = "Mode"
        '
        'Label143
        '
        Me.Label143.AutoSize = True
        Me.Label143.Location = New System.Drawing.Point(5, 69)
        Me.Label143.Name = "Label143"
        Me.Label143.Size = New System.Drawing.Size(36, 13)
        Me.Label143.TabIndex = 27
        Me.Label143.Text = "FREQ"
        '
        'Label144
        '
        Me.Label144.AutoSize = True
        Me.Label144.Location = New System.Drawing.Point(129, 41)
        Me.Label144.Name = "Label144"
        Me.Label144.Size = New System.Drawing.Size(29, 13)
        Me.Label144.TabIndex = 26
        Me.Label144.Text = "UTC"
        '
        'Label145
        '
        Me.Label145.AutoSize = True
        Me.Label145.Location = New System.Drawing.Point(5, 41)
        Me.Label145.Name = "Label145"
        Me.Label145.Size = New System.Drawing.Size(30, 13)
        Me.Label145.TabIndex = 25
        Me.Label145.Text = "Date"
        '
        'LabelRST17
        '
        Me.LabelRST17.AccessibleDescription = "0"
        Me.LabelRST17.AutoSize = True
        Me.LabelRST17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelRST17.ForeColor = System.Drawing.Color.Black
        Me.LabelRST17.Location = New System.Drawing.Point(192, 69)
        Me.LabelRST17.Name = "LabelRST17"
        Me.LabelRST17.Size = New System.Drawing.Size(11, 13)
        Me.LabelRST17.TabIndex = 13
        Me.LabelRST17.Text = "."
        '
        'LabelMode17
        '
        Me.LabelMode17.AutoSize = True
        Me.LabelMode17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMode17.ForeColor = System.Drawing.Color.Black
        Me.LabelMode17.Location = New System.Drawing.Point(130, 69)
        Me.LabelMode17.Name = "LabelMode17"
        Me.LabelMode17.Size = New System.Drawing.Size(11, 13)
        Me.LabelMode17.TabIndex = 12
        Me.LabelMode17.Text = "."
        '
        'LabelFREQ17
        '
        Me.LabelFREQ17.AutoSize = True
        Me.LabelFREQ17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelFREQ17.ForeColor = System.Drawing.Color.Black
        Me.LabelFREQ17.Location = New System.Drawing.Point(39, 69)
        Me.LabelFREQ17.Name = "LabelFREQ17"
        Me.LabelFREQ17.Size = New System.Drawing.Size(11, 13)
        Me.LabelFREQ17.TabIndex = 11
        Me.LabelFREQ17.Text = "."
        '
        'LblUTC17
        '
        Me.LblUTC17.AutoSize = True
        Me.LblUTC17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblUTC17.ForeColor = System.Drawing.Color.Black
        Me.LblUTC17.Location = New System.Drawing.Point(157, 40)
        Me.LblUTC17.Name = "LblUTC17"
        Me.LblUTC17.Size = New System.Drawing.Size(11, 13)
        Me.LblUTC17.TabIndex = 10
        Me.LblUTC17.Text = "."
        '
        'Label150
        '
        Me.Label150.AutoSize = True
        Me.Label150.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label150.ForeColor = System.Drawing.Color.Black
        Me.Label150.Location = New System.Drawing.Point(3, 20)
        Me.Label150.Name = "Label150"
        Me.Label150.Size = New System.Drawing.Size(63, 13)
        Me.Label150.TabIndex = 24
        Me.Label150.Text = "To Radio:"
        '
        'LblDayQso17
        '
        Me.LblDayQso17.AutoSize = True
        Me.LblDayQso17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblDayQso17.ForeColor = System.Drawing.Color.Black
        Me.LblDayQso17.Location = New System.Drawing.Point(39, 39)
        Me.LblDayQso17.Name = "LblDayQso17"
        Me.LblDayQso17.Size = New System.Drawing.Size(12, 16)
        Me.LblDayQso17.TabIndex = 9
        Me.LblDayQso17.Text = "."
        '
        'LabelDXCall17
        '
        Me.LabelDXCall17.AutoSize = True
        Me.LabelDXCall17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDXCall17.ForeColor = System.Drawing.Color.Black
        Me.LabelDXCall17.Location = New System.Drawing.Point(72, 18)
        Me.LabelDXCall17.Name = "LabelDXCall17"
        Me.LabelDXCall17.Size = New System.Drawing.Size(69, 16)
        Me.LabelDXCall17.TabIndex = 23
        Me.LabelDXCall17.Text = "CALL-DX"
        '
        'Panel15
        '
        Me.Panel15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel15.Controls.Add(Me.labelMyName15)
        Me.Panel15.Controls.Add(Me.Label154)
        Me.Panel15.Controls.Add(Me.RadioButton21)
        Me.Panel15.Controls.Add(Me.RadioButton22)
        Me.Panel15.Controls.Add(Me.LblMyCall15)
        Me.Panel15.Controls.Add(Me.Label156)
        Me.Panel15.Controls.Add(Me.Label157)
        Me.Panel15.Controls.Add(Me.Label158)
        Me.Panel15.Controls.Add(Me.Label159)
        Me.Panel15.Controls.Add(Me.Label160)
        Me.Panel15.Controls.Add(Me.Label161)
        Me.Panel15.Controls.Add(Me.LabelRST15)
        Me.Panel15.Controls.Add(Me.LabelMode15)
        Me.Panel15.Controls.Add(Me.LabelFREQ15)
        Me.Panel15.Controls.Add(Me.LblUTC15)
        Me.Panel15.Controls.Add(Me.Label166)
        Me.Panel15.Controls.Add(Me.LblDayQso15)
        Me.Panel15.Controls.Add(Me.LabelDXCall15)
        Me.Panel15.Location = New System.Drawing.Point(4, 679)
        Me.Panel15.Name = "Panel15"
        Me.Panel15.Size = New System.Drawing.Size(233, 126)
        Me.Panel15.TabIndex = 15
        '
        'labelMyName15
        '
        Me.labelMyName15.AutoSize = True
        Me.labelMyName15.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelMyName15.Location = New System.Drawing.Point(154, 106)
        Me.labelMyName15.Name = "labelMyName15"
        Me.labelMyName15.Size = New System.Drawing.Size(7, 9)
        Me.labelMyName15.TabIndex = 34
        Me.labelMyName15.Text = "."
        '
        'Label154
        '
        Me.Label154.AutoSize = True
        Me.Label154.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label154.Location = New System.Drawing.Point(125, 106)
        Me.Label154.Name = "Label154"
        Me.Label154.Size = New System.Drawing.Size(23, 9)
        Me.Label154.TabIndex = 33
        Me.Label154.Text = "73 de"
        '
        'RadioButton21
        '
        Me.RadioButton21.AutoSize = True
        Me.RadioButton21.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton21.Location = New System.Drawing.Point(66, 104)
        Me.RadioButton21.Name = "RadioButton21"
        Me.RadioButton21.Size = New System.Drawing.Size(53, 13)
        Me.RadioButton21.TabIndex = 32
        Me.RadioButton21.TabStop = True
        Me.RadioButton21.Text = "TNX Qsl"
        Me.RadioButton21.UseVisualStyleBackColor = True
        '
        'RadioButton22
        '
        Me.RadioButton22.AutoSize = True
        Me.RadioButton22.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton22.Location = New System.Drawing.Point(8, 104)
        Me.RadioButton22.Name = "RadioButton22"
        Me.RadioButton22.Size = New System.Drawing.Size(52, 13)
        Me.RadioButton22.TabIndex = 31
        Me.RadioButton22.TabStop = True
        Me.RadioButton22.Text = "PSE Qsl"
        Me.RadioButton22.UseVisualStyleBackColor = True
        '
        'LblMyCall15
        '
        Me.LblMyCall15.AutoSize = True
        Me.LblMyCall15.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblMyCall15.ForeColor = System.Drawing.Color.Black
        Me.LblMyCall15.Location = New System.Drawing.Point(102, 3)
        Me.LblMyCall15.Name = "LblMyCall15"
        Me.LblMyCall15.Size = New System.Drawing.Size(39, 9)
        Me.LblMyCall15.TabIndex = 3
        Me.LblMyCall15.Text = "MyCall:"
        '
        'Label156
        '
        Me.Label156.AutoSize = True
        Me.Label156.BackColor = System.Drawing.Color.Transparent
        Me.Label156.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label156.ForeColor = System.Drawing.Color.Black
        Me.Label156.Location = New System.Drawing.Point(147, 5)
        Me.Label156.Name = "Label156"
        Me.Label156.Size = New System.Drawing.Size(81, 7)
        Me.Label156.TabIndex = 30
        Me.Label156.Text = "CFM 2 way QSO(s)"
        '
        'Label157
        '
        Me.Label157.AutoSize = True
        Me.Label157.Location = New System.Drawing.Point(165, 69)
        Me.Label157.Name = "Label157"
        Me.Label157.Size = New System.Drawing.Size(29, 13)
        Me.Label157.TabIndex = 29
        Me.Label157.Text = "RST"
        '
        'Label158
        '
        Me.Label158.AutoSize = True
        Me.Label158.Location = New System.Drawing.Point(97, 69)
        Me.Label158.Name = "Label158"
        Me.Label158.Size = New System.Drawing.Size(34, 13)
        Me.Label158.TabIndex = 28
        Me.Label158.Text = "Mode"
        '
        'Label159
        '
        Me.Label159.AutoSize = True
        Me.Label159.Location = New System.Drawing.Point(5, 69)
        Me.Label159.Name = "Label159"
        Me.Label159.Size = New System.Drawing.Size(36, 13)
        Me.Label159.TabIndex = 27
        Me.Label159.Text = "FREQ"
        '
        'Label160
        '
        Me.Label160.AutoSize = True
        Me.Label160.Location = New System.Drawing.Point(129, 41)
        Me.Label160.Name = "Label160"
        Me.Label160.Size = New System.Drawing.Size(29, 13)
        Me.Label160.TabIndex = 26
        Me.Label160.Text = "UTC"
        '
        'Label161
        '
        Me.Label161.AutoSize = True
        Me.Label161.Location = New System.Drawing.Point(5, 41)
        Me.Label161.Name = "Label161"
        Me.Label161.Size = New System.Drawing.Size(30, 13)
        Me.Label161.TabIndex = 25
        Me.Label161.Text = "Date"
        '
        'LabelRST15
        '
        Me.LabelRST15.AccessibleDescription = "0"
        Me.LabelRST15.AutoSize = True
        Me.LabelRST15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelRST15.ForeColor = System.Drawing.Color.Black
    End Sub

End Class
