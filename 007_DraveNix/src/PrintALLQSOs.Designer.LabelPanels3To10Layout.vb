Partial Class PrintALLQSOs
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        '
        'Panel10
        '
        Me.Panel10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel10.Controls.Add(Me.labelMyName10)
        Me.Panel10.Controls.Add(Me.Label266)
        Me.Panel10.Controls.Add(Me.RadioButton35)
        Me.Panel10.Controls.Add(Me.RadioButton36)
        Me.Panel10.Controls.Add(Me.LblMyCall10)
        Me.Panel10.Controls.Add(Me.Label268)
        Me.Panel10.Controls.Add(Me.Label269)
        Me.Panel10.Controls.Add(Me.Label270)
        Me.Panel10.Controls.Add(Me.Label271)
        Me.Panel10.Controls.Add(Me.Label272)
        Me.Panel10.Controls.Add(Me.Label273)
        Me.Panel10.Controls.Add(Me.LabelRST10)
        Me.Panel10.Controls.Add(Me.LabelMode10)
        Me.Panel10.Controls.Add(Me.LabelFREQ10)
        Me.Panel10.Controls.Add(Me.LblUTC10)
        Me.Panel10.Controls.Add(Me.Label278)
        Me.Panel10.Controls.Add(Me.LblDayQso10)
        Me.Panel10.Controls.Add(Me.LabelDXCall10)
        Me.Panel10.Location = New System.Drawing.Point(243, 415)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(233, 126)
        Me.Panel10.TabIndex = 10
        '
        'labelMyName10
        '
        Me.labelMyName10.AutoSize = True
        Me.labelMyName10.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelMyName10.Location = New System.Drawing.Point(154, 106)
        Me.labelMyName10.Name = "labelMyName10"
        Me.labelMyName10.Size = New System.Drawing.Size(7, 9)
        Me.labelMyName10.TabIndex = 34
        Me.labelMyName10.Text = "."
        '
        'Label266
        '
        Me.Label266.AutoSize = True
        Me.Label266.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label266.Location = New System.Drawing.Point(125, 106)
        Me.Label266.Name = "Label266"
        Me.Label266.Size = New System.Drawing.Size(23, 9)
        Me.Label266.TabIndex = 33
        Me.Label266.Text = "73 de"
        '
        'RadioButton35
        '
        Me.RadioButton35.AutoSize = True
        Me.RadioButton35.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton35.Location = New System.Drawing.Point(66, 104)
        Me.RadioButton35.Name = "RadioButton35"
        Me.RadioButton35.Size = New System.Drawing.Size(53, 13)
        Me.RadioButton35.TabIndex = 32
        Me.RadioButton35.TabStop = True
        Me.RadioButton35.Text = "TNX Qsl"
        Me.RadioButton35.UseVisualStyleBackColor = True
        '
        'RadioButton36
        '
        Me.RadioButton36.AutoSize = True
        Me.RadioButton36.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton36.Location = New System.Drawing.Point(8, 104)
        Me.RadioButton36.Name = "RadioButton36"
        Me.RadioButton36.Size = New System.Drawing.Size(52, 13)
        Me.RadioButton36.TabIndex = 31
        Me.RadioButton36.TabStop = True
        Me.RadioButton36.Text = "PSE Qsl"
        Me.RadioButton36.UseVisualStyleBackColor = True
        '
        'LblMyCall10
        '
        Me.LblMyCall10.AutoSize = True
        Me.LblMyCall10.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblMyCall10.ForeColor = System.Drawing.Color.Black
        Me.LblMyCall10.Location = New System.Drawing.Point(102, 3)
        Me.LblMyCall10.Name = "LblMyCall10"
        Me.LblMyCall10.Size = New System.Drawing.Size(39, 9)
        Me.LblMyCall10.TabIndex = 3
        Me.LblMyCall10.Text = "MyCall:"
        '
        'Label268
        '
        Me.Label268.AutoSize = True
        Me.Label268.BackColor = System.Drawing.Color.Transparent
        Me.Label268.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label268.ForeColor = System.Drawing.Color.Black
        Me.Label268.Location = New System.Drawing.Point(147, 5)
        Me.Label268.Name = "Label268"
        Me.Label268.Size = New System.Drawing.Size(81, 7)
        Me.Label268.TabIndex = 30
        Me.Label268.Text = "CFM 2 way QSO(s)"
        '
        'Label269
        '
        Me.Label269.AutoSize = True
        Me.Label269.Location = New System.Drawing.Point(165, 69)
        Me.Label269.Name = "Label269"
        Me.Label269.Size = New System.Drawing.Size(29, 13)
        Me.Label269.TabIndex = 29
        Me.Label269.Text = "RST"
        '
        'Label270
        '
        Me.Label270.AutoSize = True
        Me.Label270.Location = New System.Drawing.Point(97, 69)
        Me.Label270.Name = "Label270"
        Me.Label270.Size = New System.Drawing.Size(34, 13)
        Me.Label270.TabIndex = 28
        Me.Label270.Text = "Mode"
        '
        'Label271
        '
        Me.Label271.AutoSize = True
        Me.Label271.Location = New System.Drawing.Point(5, 69)
        Me.Label271.Name = "Label271"
        Me.Label271.Size = New System.Drawing.Size(36, 13)
        Me.Label271.TabIndex = 27
        Me.Label271.Text = "FREQ"
        '
        'Label272
        '
        Me.Label272.AutoSize = True
        Me.Label272.Location = New System.Drawing.Point(129, 41)
        Me.Label272.Name = "Label272"
        Me.Label272.Size = New System.Drawing.Size(29, 13)
        Me.Label272.TabIndex = 26
        Me.Label272.Text = "UTC"
        '
        'Label273
        '
        Me.Label273.AutoSize = True
        Me.Label273.Location = New System.Drawing.Point(5, 41)
        Me.Label273.Name = "Label273"
        Me.Label273.Size = New System.Drawing.Size(30, 13)
        Me.Label273.TabIndex = 25
        Me.Label273.Text = "Date"
        '
        'LabelRST10
        '
        Me.LabelRST10.AccessibleDescription = "0"
        Me.LabelRST10.AutoSize = True
        Me.LabelRST10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelRST10.ForeColor = System.Drawing.Color.Black
        Me.LabelRST10.Location = New System.Drawing.Point(192, 69)
        Me.LabelRST10.Name = "LabelRST10"
        Me.LabelRST10.Size = New System.Drawing.Size(11, 13)
        Me.LabelRST10.TabIndex = 13
        Me.LabelRST10.Text = "."
        '
        'LabelMode10
        '
        Me.LabelMode10.AutoSize = True
        Me.LabelMode10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMode10.ForeColor = System.Drawing.Color.Black
        Me.LabelMode10.Location = New System.Drawing.Point(130, 69)
        Me.LabelMode10.Name = "LabelMode10"
        Me.LabelMode10.Size = New System.Drawing.Size(11, 13)
        Me.LabelMode10.TabIndex = 12
        Me.LabelMode10.Text = "."
        '
        'LabelFREQ10
        '
        Me.LabelFREQ10.AutoSize = True
        Me.LabelFREQ10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelFREQ10.ForeColor = System.Drawing.Color.Black
        Me.LabelFREQ10.Location = New System.Drawing.Point(39, 69)
        Me.LabelFREQ10.Name = "LabelFREQ10"
        Me.LabelFREQ10.Size = New System.Drawing.Size(11, 13)
        Me.LabelFREQ10.TabIndex = 11
        Me.LabelFREQ10.Text = "."
        '
        'LblUTC10
        '
        Me.LblUTC10.AutoSize = True
        Me.LblUTC10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblUTC10.ForeColor = System.Drawing.Color.Black
        Me.LblUTC10.Location = New System.Drawing.Point(157, 40)
        Me.LblUTC10.Name = "LblUTC10"
        Me.LblUTC10.Size = New System.Drawing.Size(11, 13)
        Me.LblUTC10.TabIndex = 10
        Me.LblUTC10.Text = "."
        '
        'Label278
        '
        Me.Label278.AutoSize = True
        Me.Label278.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label278.ForeColor = System.Drawing.Color.Black
        Me.Label278.Location = New System.Drawing.Point(3, 20)
        Me.Label278.Name = "Label278"
        Me.Label278.Size = New System.Drawing.Size(63, 13)
        Me.Label278.TabIndex = 24
        Me.Label278.Text = "To Radio:"
        '
        'LblDayQso10
        '
        Me.LblDayQso10.AutoSize = True
        Me.LblDayQso10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblDayQso10.ForeColor = System.Drawing.Color.Black
        Me.LblDayQso10.Location = New System.Drawing.Point(39, 39)
        Me.LblDayQso10.Name = "LblDayQso10"
        Me.LblDayQso10.Size = New System.Drawing.Size(12, 16)
        Me.LblDayQso10.TabIndex = 9
        Me.LblDayQso10.Text = "."
        '
        'LabelDXCall10
        '
        Me.LabelDXCall10.AutoSize = True
        Me.LabelDXCall10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDXCall10.ForeColor = System.Drawing.Color.Black
        Me.LabelDXCall10.Location = New System.Drawing.Point(72, 18)
        Me.LabelDXCall10.Name = "LabelDXCall10"
        Me.LabelDXCall10.Size = New System.Drawing.Size(69, 16)
        Me.LabelDXCall10.TabIndex = 23
        Me.LabelDXCall10.Text = "CALL-DX"
        '
        'Panel8
        '
        Me.Panel8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel8.Controls.Add(Me.labelMyName8)
        Me.Panel8.Controls.Add(Me.Label90)
        Me.Panel8.Controls.Add(Me.RadioButton13)
        Me.Panel8.Controls.Add(Me.RadioButton14)
        Me.Panel8.Controls.Add(Me.LblMyCall8)
        Me.Panel8.Controls.Add(Me.Label92)
        Me.Panel8.Controls.Add(Me.Label93)
        Me.Panel8.Controls.Add(Me.Label94)
        Me.Panel8.Controls.Add(Me.Label95)
        Me.Panel8.Controls.Add(Me.Label96)
        Me.Panel8.Controls.Add(Me.Label97)
        Me.Panel8.Controls.Add(Me.LabelRST8)
        Me.Panel8.Controls.Add(Me.LabelMode8)
        Me.Panel8.Controls.Add(Me.LabelFREQ8)
        Me.Panel8.Controls.Add(Me.LblUTC8)
        Me.Panel8.Controls.Add(Me.Label102)
        Me.Panel8.Controls.Add(Me.LblDayQso8)
        Me.Panel8.Controls.Add(Me.LabelDXCall8)
        Me.Panel8.Location = New System.Drawing.Point(482, 283)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(233, 126)
        Me.Panel8.TabIndex = 8
        '
        'labelMyName8
        '
        Me.labelMyName8.AutoSize = True
        Me.labelMyName8.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelMyName8.Location = New System.Drawing.Point(154, 106)
        Me.labelMyName8.Name = "labelMyName8"
        Me.labelMyName8.Size = New System.Drawing.Size(7, 9)
        Me.labelMyName8.TabIndex = 34
        Me.labelMyName8.Text = "."
        '
        'Label90
        '
        Me.Label90.AutoSize = True
        Me.Label90.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label90.Location = New System.Drawing.Point(125, 106)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(23, 9)
        Me.Label90.TabIndex = 33
        Me.Label90.Text = "73 de"
        '
        'RadioButton13
        '
        Me.RadioButton13.AutoSize = True
        Me.RadioButton13.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton13.Location = New System.Drawing.Point(66, 104)
        Me.RadioButton13.Name = "RadioButton13"
        Me.RadioButton13.Size = New System.Drawing.Size(53, 13)
        Me.RadioButton13.TabIndex = 32
        Me.RadioButton13.TabStop = True
        Me.RadioButton13.Text = "TNX Qsl"
        Me.RadioButton13.UseVisualStyleBackColor = True
        '
        'RadioButton14
        '
        Me.RadioButton14.AutoSize = True
        Me.RadioButton14.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton14.Location = New System.Drawing.Point(8, 104)
        Me.RadioButton14.Name = "RadioButton14"
        Me.RadioButton14.Size = New System.Drawing.Size(52, 13)
        Me.RadioButton14.TabIndex = 31
        Me.RadioButton14.TabStop = True
        Me.RadioButton14.Text = "PSE Qsl"
        Me.RadioButton14.UseVisualStyleBackColor = True
        '
        'LblMyCall8
        '
        Me.LblMyCall8.AutoSize = True
        Me.LblMyCall8.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblMyCall8.ForeColor = System.Drawing.Color.Black
        Me.LblMyCall8.Location = New System.Drawing.Point(102, 3)
        Me.LblMyCall8.Name = "LblMyCall8"
        Me.LblMyCall8.Size = New System.Drawing.Size(39, 9)
        Me.LblMyCall8.TabIndex = 3
        Me.LblMyCall8.Text = "MyCall:"
        '
        'Label92
        '
        Me.Label92.AutoSize = True
        Me.Label92.BackColor = System.Drawing.Color.Transparent
        Me.Label92.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label92.ForeColor = System.Drawing.Color.Black
        Me.Label92.Location = New System.Drawing.Point(147, 5)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(81, 7)
        Me.Label92.TabIndex = 30
        Me.Label92.Text = "CFM 2 way QSO(s)"
        '
        'Label93
        '
        Me.Label93.AutoSize = True
        Me.Label93.Location = New System.Drawing.Point(165, 69)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(29, 13)
        Me.Label93.TabIndex = 29
        Me.Label93.Text = "RST"
        '
        'Label94
        '
        Me.Label94.AutoSize = True
        Me.Label94.Location = New System.Drawing.Point(97, 69)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(34, 13)
        Me.Label94.TabIndex = 28
        Me.Label94.Text = "Mode"
        '
        'Label95
        '
        Me.Label95.AutoSize = True
        Me.Label95.Location = New System.Drawing.Point(5, 69)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(36, 13)
        Me.Label95.TabIndex = 27
        Me.Label95.Text = "FREQ"
        '
        'Label96
        '
        Me.Label96.AutoSize = True
        Me.Label96.Location = New System.Drawing.Point(129, 41)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(29, 13)
        Me.Label96.TabIndex = 26
        Me.Label96.Text = "UTC"
        '
        'Label97
        '
        Me.Label97.AutoSize = True
        Me.Label97.Location = New System.Drawing.Point(5, 41)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(30, 13)
        Me.Label97.TabIndex = 25
        Me.Label97.Text = "Date"
        '
        'LabelRST8
        '
        Me.LabelRST8.AccessibleDescription = "0"
        Me.LabelRST8.AutoSize = True
        Me.LabelRST8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelRST8.ForeColor = System.Drawing.Color.Black
        Me.LabelRST8.Location = New System.Drawing.Point(192, 69)
        Me.LabelRST8.Name = "LabelRST8"
        Me.LabelRST8.Size = New System.Drawing.Size(11, 13)
        Me.LabelRST8.TabIndex = 13
        Me.LabelRST8.Text = "."
        '
        'LabelMode8
        '
        Me.LabelMode8.AutoSize = True
        Me.LabelMode8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMode8.ForeColor = System.Drawing.Color.Black
        Me.LabelMode8.Location = New System.Drawing.Point(130, 69)
        Me.LabelMode8.Name = "LabelMode8"
        Me.LabelMode8.Size = New System.Drawing.Size(11, 13)
        Me.LabelMode8.TabIndex = 12
        Me.LabelMode8.Text = "."
        '
        'LabelFREQ8
        '
        Me.LabelFREQ8.AutoSize = True
        Me.LabelFREQ8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelFREQ8.ForeColor = System.Drawing.Color.Black
        Me.LabelFREQ8.Location = New System.Drawing.Point(39, 69)
        Me.LabelFREQ8.Name = "LabelFREQ8"
        Me.LabelFREQ8.Size = New System.Drawing.Size(11, 13)
        Me.LabelFREQ8.TabIndex = 11
        Me.LabelFREQ8.Text = "."
        '
        'LblUTC8
        '
        Me.LblUTC8.AutoSize = True
        Me.LblUTC8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblUTC8.ForeColor = System.Drawing.Color.Black
        Me.LblUTC8.Location = New System.Drawing.Point(157, 40)
        Me.LblUTC8.Name = "LblUTC8"
        Me.LblUTC8.Size = New System.Drawing.Size(11, 13)
        Me.LblUTC8.TabIndex = 10
        Me.LblUTC8.Text = "."
        '
        'Label102
        '
        Me.Label102.AutoSize = True
        Me.Label102.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label102.ForeColor = System.Drawing.Color.Black
        Me.Label102.Location = New System.Drawing.Point(3, 20)
        Me.Label102.Name = "Label102"
        Me.Label102.Size = New System.Drawing.Size(63, 13)
        Me.Label102.TabIndex = 24
        Me.Label102.Text = "To Radio:"
        '
        'LblDayQso8
        '
        Me.LblDayQso8.AutoSize = True
        Me.LblDayQso8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblDayQso8.ForeColor = System.Drawing.Color.Black
        Me.LblDayQso8.Location = New System.Drawing.Point(39, 39)
        Me.LblDayQso8.Name = "LblDayQso8"
        Me.LblDayQso8.Size = New System.Drawing.Size(12, 16)
        Me.LblDayQso8.TabIndex = 9
        Me.LblDayQso8.Text = "."
        '
        'LabelDXCall8
        '
        Me.LabelDXCall8.AutoSize = True
        Me.LabelDXCall8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDXCall8.ForeColor = System.Drawing.Color.Black
        Me.LabelDXCall8.Location = New System.Drawing.Point(72, 18)
        Me.LabelDXCall8.Name = "LabelDXCall8"
        Me.LabelDXCall8.Size = New System.Drawing.Size(69, 16)
        Me.LabelDXCall8.TabIndex = 23
        Me.LabelDXCall8.Text = "CALL-DX"
        '
        'Panel6
        '
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel6.Controls.Add(Me.labelMyName6)
        Me.Panel6.Controls.Add(Me.Label106)
        Me.Panel6.Controls.Add(Me.RadioButton15)
        Me.Panel6.Controls.Add(Me.RadioButton16)
        Me.Panel6.Controls.Add(Me.LblMyCall6)
        Me.Panel6.Controls.Add(Me.Label108)
        Me.Panel6.Controls.Add(Me.Label109)
        Me.Panel6.Controls.Add(Me.Label110)
        Me.Panel6.Controls.Add(Me.Label111)
        Me.Panel6.Controls.Add(Me.Label112)
        Me.Panel6.Controls.Add(Me.Label113)
        Me.Panel6.Controls.Add(Me.LabelRST6)
        Me.Panel6.Controls.Add(Me.LabelMode6)
        Me.Panel6.Controls.Add(Me.LabelFREQ6)
        Me.Panel6.Controls.Add(Me.LblUTC6)
        Me.Panel6.Controls.Add(Me.Label118)
        Me.Panel6.Controls.Add(Me.LblDayQso6)
        Me.Panel6.Controls.Add(Me.LabelDXCall6)
        Me.Panel6.Location = New System.Drawing.Point(4, 283)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(233, 126)
        Me.Panel6.TabIndex = 6
        '
        'labelMyName6
        '
        Me.labelMyName6.AutoSize = True
        Me.labelMyName6.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelMyName6.Location = New System.Drawing.Point(154, 106)
        Me.labelMyName6.Name = "labelMyName6"
        Me.labelMyName6.Size = New System.Drawing.Size(7, 9)
        Me.labelMyName6.TabIndex = 34
        Me.labelMyName6.Text = "."
        '
        'Label106
        '
        Me.Label106.AutoSize = True
        Me.Label106.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label106.Location = New System.Drawing.Point(125, 106)
        Me.Label106.Name = "Label106"
        Me.Label106.Size = New System.Drawing.Size(23, 9)
        Me.Label106.TabIndex = 33
        Me.Label106.Text = "73 de"
        '
        'RadioButton15
        '
        Me.RadioButton15.AutoSize = True
        Me.RadioButton15.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton15.Location = New System.Drawing.Point(66, 104)
        Me.RadioButton15.Name = "RadioButton15"
        Me.RadioButton15.Size = New System.Drawing.Size(53, 13)
        Me.RadioButton15.TabIndex = 32
        Me.RadioButton15.TabStop = True
        Me.RadioButton15.Text = "TNX Qsl"
        Me.RadioButton15.UseVisualStyleBackColor = True
        '
        'RadioButton16
        '
        Me.RadioButton16.AutoSize = True
        Me.RadioButton16.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton16.Location = New System.Drawing.Point(8, 104)
        Me.RadioButton16.Name = "RadioButton16"
        Me.RadioButton16.Size = New System.Drawing.Size(52, 13)
        Me.RadioButton16.TabIndex = 31
        Me.RadioButton16.TabStop = True
        Me.RadioButton16.Text = "PSE Qsl"
        Me.RadioButton16.UseVisualStyleBackColor = True
        '
        'LblMyCall6
        '
        Me.LblMyCall6.AutoSize = True
        Me.LblMyCall6.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblMyCall6.ForeColor = System.Drawing.Color.Black
        Me.LblMyCall6.Location = New System.Drawing.Point(102, 3)
        Me.LblMyCall6.Name = "LblMyCall6"
        Me.LblMyCall6.Size = New System.Drawing.Size(39, 9)
        Me.LblMyCall6.TabIndex = 3
        Me.LblMyCall6.Text = "MyCall:"
        '
        'Label108
        '
        Me.Label108.AutoSize = True
        Me.Label108.BackColor = System.Drawing.Color.Transparent
        Me.Label108.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label108.ForeColor = System.Drawing.Color.Black
        Me.Label108.Location = New System.Drawing.Point(147, 5)
        Me.Label108.Name = "Label108"
        Me.Label108.Size = New System.Drawing.Size(81, 7)
        Me.Label108.TabIndex = 30
        Me.Label108.Text = "CFM 2 way QSO(s)"
        '
        'Label109
        '
        Me.Label109.AutoSize = True
        Me.Label109.Location = New System.Drawing.Point(165, 69)
        Me.Label109.Name = "Label109"
        Me.Label109.Size = New System.Drawing.Size(29, 13)
        Me.Label109.TabIndex = 29
        Me.Label109.Text = "RST"
        '
        'Label110
        '
        Me.Label110.AutoSize = True
        Me.Label110.Location = New System.Drawing.Point(97, 69)
        Me.Label110.Name = "Label110"
        Me.Label110.Size = New System.Drawing.Size(34, 13)
        Me.Label110.TabIndex = 28
        Me.Label110.Text = "Mode"
        '
        'Label111
        '
        Me.Label111.AutoSize = True
        Me.Label111.Location = New System.Drawing.Point(5, 69)
        Me.Label111.Name = "Label111"
        Me.Label111.Size = New System.Drawing.Size(36, 13)
        Me.Label111.TabIndex = 27
        Me.Label111.Text = "FREQ"
        '
        'Label112
        '
        Me.Label112.AutoSize = True
        Me.Label112.Location = New System.Drawing.Point(129, 41)
        Me.Label112.Name = "Label112"
        Me.Label112.Size = New System.Drawing.Size(29, 13)
        Me.Label112.TabIndex = 26
        Me.Label112.Text = "UTC"
        '
        'Label113
        '
        Me.Label113.AutoSize = True
        Me.Label113.Location = New System.Drawing.Point(5, 41)
        Me.Label113.Name = "Label113"
        Me.Label113.Size = New System.Drawing.Size(30, 13)
        Me.Label113.TabIndex = 25
        Me.Label113.Text = "Date"
        '
        'LabelRST6
        '
        Me.LabelRST6.AccessibleDescription = "0"
        Me.LabelRST6.AutoSize = True
        Me.LabelRST6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelRST6.ForeColor = System.Drawing.Color.Black
        Me.LabelRST6.Location = New System.Drawing.Point(192, 69)
        Me.LabelRST6.Name = "LabelRST6"
        Me.LabelRST6.Size = New System.Drawing.Size(11, 13)
        Me.LabelRST6.TabIndex = 13
        Me.LabelRST6.Text = "."
        '
        'LabelMode6
        '
        Me.LabelMode6.AutoSize = True
        Me.LabelMode6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMode6.ForeColor = System.Drawing.Color.Black
        Me.LabelMode6.Location = New System.Drawing.Point(130, 69)
        Me.LabelMode6.Name = "LabelMode6"
        Me.LabelMode6.Size = New System.Drawing.Size(11, 13)
        Me.LabelMode6.TabIndex = 12
        Me.LabelMode6.Text = "."
        '
        'LabelFREQ6
        '
        Me.LabelFREQ6.AutoSize = True
        Me.LabelFREQ6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelFREQ6.ForeColor = System.Drawing.Color.Black
        Me.LabelFREQ6.Location = New System.Drawing.Point(39, 69)
        Me.LabelFREQ6.Name = "LabelFREQ6"
        Me.LabelFREQ6.Size = New System.Drawing.Size(11, 13)
        Me.LabelFREQ6.TabIndex = 11
        Me.LabelFREQ6.Text = "."
        '
        'LblUTC6
        '
        Me.LblUTC6.AutoSize = True
        Me.LblUTC6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblUTC6.ForeColor = System.Drawing.Color.Black
        Me.LblUTC6.Location = New System.Drawing.Point(157, 40)
        Me.LblUTC6.Name = "LblUTC6"
        Me.LblUTC6.Size = New System.Drawing.Size(11, 13)
        Me.LblUTC6.TabIndex = 10
        Me.LblUTC6.Text = "."
        '
        'Label118
        '
        Me.Label118.AutoSize = True
        Me.Label118.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label118.ForeColor = System.Drawing.Color.Black
        Me.Label118.Location = New System.Drawing.Point(3, 20)
        Me.Label118.Name = "Label118"
        Me.Label118.Size = New System.Drawing.Size(63, 13)
        Me.Label118.TabIndex = 24
        Me.Label118.Text = "To Radio:"
        '
        'LblDayQso6
        '
        Me.LblDayQso6.AutoSize = True
        Me.LblDayQso6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblDayQso6.ForeColor = System.Drawing.Color.Black
        Me.LblDayQso6.Location = New System.Drawing.Point(39, 39)
        Me.LblDayQso6.Name = "LblDayQso6"
        Me.LblDayQso6.Size = New System.Drawing.Size(12, 16)
        Me.LblDayQso6.TabIndex = 9
        Me.LblDayQso6.Text = "."
        '
        'LabelDXCall6
        '
        Me.LabelDXCall6.AutoSize = True
        Me.LabelDXCall6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDXCall6.ForeColor = System.Drawing.Color.Black
        Me.LabelDXCall6.Location = New System.Drawing.Point(72, 18)
        Me.LabelDXCall6.Name = "LabelDXCall6"
        Me.LabelDXCall6.Size = New System.Drawing.Size(69, 16)
        Me.LabelDXCall6.TabIndex = 23
        Me.LabelDXCall6.Text = "CALL-DX"
        '
        'Panel7
        '
        Me.Panel7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel7.Controls.Add(Me.labelMyName7)
        Me.Panel7.Controls.Add(Me.Label122)
        Me.Panel7.Controls.Add(Me.RadioButton17)
        Me.Panel7.Controls.Add(Me.RadioButton18)
        Me.Panel7.Controls.Add(Me.LblMyCall7)
        Me.Panel7.Controls.Add(Me.Label124)
        Me.Panel7.Controls.Add(Me.Label125)
        Me.Panel7.Controls.Add(Me.Label126)
        Me.Panel7.Controls.Add(Me.Label127)
        Me.Panel7.Controls.Add(Me.Label128)
        Me.Panel7.Controls.Add(Me.Label129)
        Me.Panel7.Controls.Add(Me.LabelRST7)
        Me.Panel7.Controls.Add(Me.LabelMode7)
        Me.Panel7.Controls.Add(Me.LabelFREQ7)
        Me.Panel7.Controls.Add(Me.LblUTC7)
        Me.Panel7.Controls.Add(Me.Label134)
        Me.Panel7.Controls.Add(Me.LblDayQso7)
        Me.Panel7.Controls.Add(Me.LabelDXCall7)
        Me.Panel7.Location = New System.Drawing.Point(243, 283)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(233, 126)
        Me.Panel7.TabIndex = 7
        '
        'labelMyName7
        '
        Me.labelMyName7.AutoSize = True
        Me.labelMyName7.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelMyName7.Location = New System.Drawing.Point(154, 106)
        Me.labelMyName7.Name = "labelMyName7"
        Me.labelMyName7.Size = New System.Drawing.Size(7, 9)
        Me.labelMyName7.TabIndex = 34
        Me.labelMyName7.Text = "."
        '
        'Label122
        '
        Me.Label122.AutoSize = True
        Me.Label122.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label122.Location = New System.Drawing.Point(125, 106)
        Me.Label122.Name = "Label122"
        Me.Label122.Size = New System.Drawing.Size(23, 9)
        Me.Label122.TabIndex = 33
        Me.Label122.Text = "73 de"
        '
        'RadioButton17
        '
        Me.RadioButton17.AutoSize = True
        Me.RadioButton17.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton17.Location = New System.Drawing.Point(66, 104)
        Me.RadioButton17.Name = "RadioButton17"
        Me.RadioButton17.Size = New System.Drawing.Size(53, 13)
        Me.RadioButton17.TabIndex = 32
        Me.RadioButton17.TabStop = True
        Me.RadioButton17.Text = "TNX Qsl"
        Me.RadioButton17.UseVisualStyleBackColor = True
        '
        'RadioButton18
        '
        Me.RadioButton18.AutoSize = True
        Me.RadioButton18.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton18.Location = New System.Drawing.Point(8, 104)
        Me.RadioButton18.Name = "RadioButton18"
        Me.RadioButton18.Size = New System.Drawing.Size(52, 13)
        Me.RadioButton18.TabIndex = 31
        Me.RadioButton18.TabStop = True
        Me.RadioButton18.Text = "PSE Qsl"
        Me.RadioButton18.UseVisualStyleBackColor = True
        '
        'LblMyCall7
        '
        Me.LblMyCall7.AutoSize = True
        Me.LblMyCall7.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblMyCall7.ForeColor = System.Drawing.Color.Black
        Me.LblMyCall7.Location = New System.Drawing.Point(102, 3)
        Me.LblMyCall7.Name = "LblMyCall7"
        Me.LblMyCall7.Size = New System.Drawing.Size(39, 9)
        Me.LblMyCall7.TabIndex = 3
        Me.LblMyCall7.Text = "MyCall:"
        '
        'Label124
        '
        Me.Label124.AutoSize = True
        Me.Label124.BackColor = System.Drawing.Color.Transparent
        Me.Label124.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label124.ForeColor = System.Drawing.Color.Black
        Me.Label124.Location = New System.Drawing.Point(147, 5)
        Me.Label124.Name = "Label124"
        Me.Label124.Size = New System.Drawing.Size(81, 7)
        Me.Label124.TabIndex = 30
        Me.Label124.Text = "CFM 2 way QSO(s)"
        '
        'Label125
        '
        Me.Label125.AutoSize = True
        Me.Label125.Location = New System.Drawing.Point(165, 69)
        Me.Label125.Name = "Label125"
        Me.Label125.Size = New System.Drawing.Size(29, 13)
        Me.Label125.TabIndex = 29
        Me.Label125.Text = "RST"
        '
        'Label126
        '
        Me.Label126.AutoSize = True
        Me.Label126.Location = New System.Drawing.Point(97, 69)
        Me.Label126.Name = "Label126"
        Me.Label126.Size = New System.Drawing.Size(34, 13)
        Me.Label126.TabIndex = 28
        Me.Label126.Text = "Mode"
        '
        'Label127
        '
        Me.Label127.AutoSize = True
        Me.Label127.Location = New System.Drawing.Point(5, 69)
        Me.Label127.Name = "Label127"
        Me.Label127.Size = New System.Drawing.Size(36, 13)
        Me.Label127.TabIndex = 27
        Me.Label127.Text = "FREQ"
        '
        'Label128
        '
        Me.Label128.AutoSize = True
        Me.Label128.Location = New System.Drawing.Point(129, 41)
        Me.Label128.Name = "Label128"
        Me.Label128.Size = New System.Drawing.Size(29, 13)
        Me.Label128.TabIndex = 26
        Me.Label128.Text = "UTC"
        '
        'Label129
        '
        Me.Label129.AutoSize = True
        Me.Label129.Location = New System.Drawing.Point(5, 41)
        Me.Label129.Name = "Label129"
        Me.Label129.Size = New System.Drawing.Size(30, 13)
        Me.Label129.TabIndex = 25
        Me.Label129.Text = "Date"
        '
        'LabelRST7
        '
        Me.LabelRST7.AccessibleDescription = "0"
        Me.LabelRST7.AutoSize = True
        Me.LabelRST7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelRST7.ForeColor = System.Drawing.Color.Black
        Me.LabelRST7.Location = New System.Drawing.Point(192, 69)
        Me.LabelRST7.Name = "LabelRST7"
        Me.LabelRST7.Size = New System.Drawing.Size(11, 13)
        Me.LabelRST7.TabIndex = 13
        Me.LabelRST7.Text = "."
        '
        'LabelMode7
        '
        Me.LabelMode7.AutoSize = True
        Me.LabelMode7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMode7.ForeColor = System.Drawing.Color.Black
        Me.LabelMode7.Location = New System.Drawing.Point(130, 69)
        Me.LabelMode7.Name = "LabelMode7"
        Me.LabelMode7.Size = New System.Drawing.Size(11, 13)
        Me.LabelMode7.TabIndex = 12
        Me.LabelMode7.Text = "."
        '
        'LabelFREQ7
        '
        Me.LabelFREQ7.AutoSize = True
        Me.LabelFREQ7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelFREQ7.ForeColor = System.Drawing.Color.Black
        Me.LabelFREQ7.Location = New System.Drawing.Point(39, 69)
        Me.LabelFREQ7.Name = "LabelFREQ7"
        Me.LabelFREQ7.Size = New System.Drawing.Size(11, 13)
        Me.LabelFREQ7.TabIndex = 11
        Me.LabelFREQ7.Text = "."
        '
        'LblUTC7
        '
        Me.LblUTC7.AutoSize = True
        Me.LblUTC7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblUTC7.ForeColor = System.Drawing.Color.Black
        Me.LblUTC7.Location = New System.Drawing.Point(157, 40)
        Me.LblUTC7.Name = "LblUTC7"
        Me.LblUTC7.Size = New System.Drawing.Size(11, 13)
        Me.LblUTC7.TabIndex = 10
        Me.LblUTC7.Text = "."
        '
        'Label134
        '
        Me.Label134.AutoSize = True
        Me.Label134.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label134.ForeColor = System.Drawing.Color.Black
        Me.Label134.Location = New System.Drawing.Point(3, 20)
        Me.Label134.Name = "Label134"
        Me.Label134.Size = New System.Drawing.Size(63, 13)
        Me.Label134.TabIndex = 24
        Me.Label134.Text = "To Radio:"
        '
        'LblDayQso7
        '
        Me.LblDayQso7.AutoSize = True
        Me.LblDayQso7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblDayQso7.ForeColor = System.Drawing.Color.Black
        Me.LblDayQso7.Location = New System.Drawing.Point(39, 39)
        Me.LblDayQso7.Name = "LblDayQso7"
        Me.LblDayQso7.Size = New System.Drawing.Size(12, 16)
        Me.LblDayQso7.TabIndex = 9
        Me.LblDayQso7.Text = "."
        '
        'LabelDXCall7
        '
        Me.LabelDXCall7.AutoSize = True
        Me.LabelDXCall7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDXCall7.ForeColor = System.Drawing.Color.Black
        Me.LabelDXCall7.Location = New System.Drawing.Point(72, 18)
        Me.LabelDXCall7.Name = "LabelDXCall7"
        Me.LabelDXCall7.Size = New System.Drawing.Size(69, 16)
        Me.LabelDXCall7.TabIndex = 23
        Me.LabelDXCall7.Text = "CALL-DX"
        '
        'Panel5
        '
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Controls.Add(Me.labelMyName5)
        Me.Panel5.Controls.Add(Me.Label42)
        Me.Panel5.Controls.Add(Me.RadioButton7)
        Me.Panel5.Controls.Add(Me.RadioButton8)
        Me.Panel5.Controls.Add(Me.LblMyCall5)
        Me.Panel5.Controls.Add(Me.Label44)
        Me.Panel5.Controls.Add(Me.Label45)
        Me.Panel5.Controls.Add(Me.Label46)
        Me.Panel5.Controls.Add(Me.Label47)
        Me.Panel5.Controls.Add(Me.Label48)
        Me.Panel5.Controls.Add(Me.Label49)
        Me.Panel5.Controls.Add(Me.LabelRST5)
        Me.Panel5.Controls.Add(Me.LabelMode5)
        Me.Panel5.Controls.Add(Me.LabelFREQ5)
        Me.Panel5.Controls.Add(Me.LblUTC5)
        Me.Panel5.Controls.Add(Me.Label54)
        Me.Panel5.Controls.Add(Me.LblDayQso5)
        Me.Panel5.Controls.Add(Me.LabelDXCall5)
        Me.Panel5.Location = New System.Drawing.Point(482, 151)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(233, 126)
        Me.Panel5.TabIndex = 5
        '
        'labelMyName5
        '
        Me.labelMyName5.AutoSize = True
        Me.labelMyName5.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelMyName5.Location = New System.Drawing.Point(154, 106)
        Me.labelMyName5.Name = "labelMyName5"
        Me.labelMyName5.Size = New System.Drawing.Size(7, 9)
        Me.labelMyName5.TabIndex = 34
        Me.labelMyName5.Text = "."
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(125, 106)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(23, 9)
        Me.Label42.TabIndex = 33
        Me.Label42.Text = "73 de"
        '
        'RadioButton7
        '
        Me.RadioButton7.AutoSize = True
        Me.RadioButton7.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton7.Location = New System.Drawing.Point(66, 104)
        Me.RadioButton7.Name = "RadioButton7"
        Me.RadioButton7.Size = New System.Drawing.Size(53, 13)
        Me.RadioButton7.TabIndex = 32
        Me.RadioButton7.TabStop = True
        Me.RadioButton7.Text = "TNX Qsl"
        Me.RadioButton7.UseVisualStyleBackColor = True
        '
        'RadioButton8
        '
        Me.RadioButton8.AutoSize = True
        Me.RadioButton8.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton8.Location = New System.Drawing.Point(8, 104)
        Me.RadioButton8.Name = "RadioButton8"
        Me.RadioButton8.Size = New System.Drawing.Size(52, 13)
        Me.RadioButton8.TabIndex = 31
        Me.RadioButton8.TabStop = True
        Me.RadioButton8.Text = "PSE Qsl"
        Me.RadioButton8.UseVisualStyleBackColor = True
        '
        'LblMyCall5
        '
        Me.LblMyCall5.AutoSize = True
        Me.LblMyCall5.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblMyCall5.ForeColor = System.Drawing.Color.Black
        Me.LblMyCall5.Location = New System.Drawing.Point(102, 3)
        Me.LblMyCall5.Name = "LblMyCall5"
        Me.LblMyCall5.Size = New System.Drawing.Size(39, 9)
        Me.LblMyCall5.TabIndex = 3
        Me.LblMyCall5.Text = "MyCall:"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.BackColor = System.Drawing.Color.Transparent
        Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.ForeColor = System.Drawing.Color.Black
        Me.Label44.Location = New System.Drawing.Point(147, 5)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(81, 7)
        Me.Label44.TabIndex = 30
        Me.Label44.Text = "CFM 2 way QSO(s)"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(165, 69)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(29, 13)
        Me.Label45.TabIndex = 29
        Me.Label45.Text = "RST"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(97, 69)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(34, 13)
        Me.Label46.TabIndex = 28
        Me.Label46.Text = "Mode"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(5, 69)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(36, 13)
        Me.Label47.TabIndex = 27
        Me.Label47.Text = "FREQ"
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(129, 41)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(29, 13)
        Me.Label48.TabIndex = 26
        Me.Label48.Text = "UTC"
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(5, 41)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(30, 13)
        Me.Label49.TabIndex = 25
        Me.Label49.Text = "Date"
        '
        'LabelRST5
        '
        Me.LabelRST5.AccessibleDescription = "0"
        Me.LabelRST5.AutoSize = True
        Me.LabelRST5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelRST5.ForeColor = System.Drawing.Color.Black
        Me.LabelRST5.Location = New System.Drawing.Point(192, 69)
        Me.LabelRST5.Name = "LabelRST5"
        Me.LabelRST5.Size = New System.Drawing.Size(11, 13)
        Me.LabelRST5.TabIndex = 13
        Me.LabelRST5.Text = "."
        '
        'LabelMode5
        '
        Me.LabelMode5.AutoSize = True
        Me.LabelMode5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMode5.ForeColor = System.Drawing.Color.Black
        Me.LabelMode5.Location = New System.Drawing.Point(130, 69)
        Me.LabelMode5.Name = "LabelMode5"
        Me.LabelMode5.Size = New System.Drawing.Size(11, 13)
        Me.LabelMode5.TabIndex = 12
        Me.LabelMode5.Text = "."
        '
        'LabelFREQ5
        '
        Me.LabelFREQ5.AutoSize = True
        Me.LabelFREQ5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelFREQ5.ForeColor = System.Drawing.Color.Black
        Me.LabelFREQ5.Location = New System.Drawing.Point(39, 69)
        Me.LabelFREQ5.Name = "LabelFREQ5"
        Me.LabelFREQ5.Size = New System.Drawing.Size(11, 13)
        Me.LabelFREQ5.TabIndex = 11
        Me.LabelFREQ5.Text = "."
        '
        'LblUTC5
        '
        Me.LblUTC5.AutoSize = True
        Me.LblUTC5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblUTC5.ForeColor = System.Drawing.Color.Black
        Me.LblUTC5.Location = New System.Drawing.Point(157, 40)
        Me.LblUTC5.Name = "LblUTC5"
        Me.LblUTC5.Size = New System.Drawing.Size(11, 13)
        Me.LblUTC5.TabIndex = 10
        Me.LblUTC5.Text = "."
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.ForeColor = System.Drawing.Color.Black
        Me.Label54.Location = New System.Drawing.Point(3, 20)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(63, 13)
        Me.Label54.TabIndex = 24
        Me.Label54.Text = "To Radio:"
        '
        'LblDayQso5
        '
        Me.LblDayQso5.AutoSize = True
        Me.LblDayQso5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblDayQso5.ForeColor = System.Drawing.Color.Black
        Me.LblDayQso5.Location = New System.Drawing.Point(39, 39)
        Me.LblDayQso5.Name = "LblDayQso5"
        Me.LblDayQso5.Size = New System.Drawing.Size(12, 16)
        Me.LblDayQso5.TabIndex = 9
        Me.LblDayQso5.Text = "."
        '
        'LabelDXCall5
        '
        Me.LabelDXCall5.AutoSize = True
        Me.LabelDXCall5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDXCall5.ForeColor = System.Drawing.Color.Black
        Me.LabelDXCall5.Location = New System.Drawing.Point(72, 18)
        Me.LabelDXCall5.Name = "LabelDXCall5"
        Me.LabelDXCall5.Size = New System.Drawing.Size(69, 16)
        Me.LabelDXCall5.TabIndex = 23
        Me.LabelDXCall5.Text = "CALL-DX"
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.labelMyName3)
        Me.Panel3.Controls.Add(Me.Label58)
        Me.Panel3.Controls.Add(Me.RadioButton9)
        Me.Panel3.Controls.Add(Me.RadioButton10)
        Me.Panel3.Controls.Add(Me.LblMyCall3)
        Me.Panel3.Controls.Add(Me.Label60)
        Me.Panel3.Controls.Add(Me.Label61)
        Me.Panel3.Controls.Add(Me.Label62)
        Me.Panel3.Controls.Add(Me.Label63)
        Me.Panel3.Controls.Add(Me.Label64)
        Me.Panel3.Controls.Add(Me.Label65)
        Me.Panel3.Controls.Add(Me.LabelRST3)
        Me.Panel3.Controls.Add(Me.LabelMode3)
        Me.Panel3.Controls.Add(Me.LabelFREQ3)
        Me.Panel3.Controls.Add(Me.LblUTC3)
        Me.Panel3.Controls.Add(Me.Label70)
        Me.Panel3.Controls.Add(Me.LblDayQso3)
        Me.Panel3.Controls.Add(Me.LabelDXCall3)
        Me.Panel3.Location = New System.Drawing.Point(4, 151)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(233, 126)
        Me.Panel3.TabIndex = 3
        '
        'labelMyName3
        '
        Me.labelMyName3.AutoSize = True
        Me.labelMyName3.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelMyName3.Location = New System.Drawing.Point(154, 106)
        Me.labelMyName3.Name = "labelMyName3"
        Me.labelMyName3.Size = New System.Drawing.Size(7, 9)
        Me.labelMyName3.TabIndex = 34
        Me.labelMyName3.Text = "."
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.Location = New System.Drawing.Point(125, 106)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(23, 9)
        Me.Label58.TabIndex = 33
        Me.Label58.Text = "73 de"
        '
        'RadioButton9
        '
        Me.RadioButton9.AutoSize = True
        Me.RadioButton9.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton9.Location = New System.Drawing.Point(66, 104)
        Me.RadioButton9.Name = "RadioButton9"
        Me.RadioButton9.Size = New System.Drawing.Size(53, 13)
        Me.RadioButton9.TabIndex = 32
        Me.RadioButton9.TabStop = True
        Me.RadioButton9.Text = "TNX Qsl"
        Me.RadioButton9.UseVisualStyleBackColor = True
        '
        'RadioButton10
        '
        Me.RadioButton10.AutoSize = True
        Me.RadioButton10.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton10.Location = New System.Drawing.Point(8, 104)
        Me.RadioButton10.Name = "RadioButton10"
        Me.RadioButton10.Size = New System.Drawing.Size(52, 13)
        Me.RadioButton10.TabIndex = 31
        Me.RadioButton10.TabStop = True
        Me.RadioButton10.Text = "PSE Qsl"
        Me.RadioButton10.UseVisualStyleBackColor = True
        '
        'LblMyCall3
        '
        Me.LblMyCall3.AutoSize = True
        Me.LblMyCall3.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblMyCall3.ForeColor = System.Drawing.Color.Black
        Me.LblMyCall3.Location = New System.Drawing.Point(102, 3)
        Me.LblMyCall3.Name = "LblMyCall3"
        Me.LblMyCall3.Size = New System.Drawing.Size(39, 9)
        Me.LblMyCall3.TabIndex = 3
        Me.LblMyCall3.Text = "MyCall:"
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.BackColor = System.Drawing.Color.Transparent
        Me.Label60.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.ForeColor = System.Drawing.Color.Black
        Me.Label60.Location = New System.Drawing.Point(147, 5)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(81, 7)
        Me.Label60.TabIndex = 30
        Me.Label60.Text = "CFM 2 way QSO(s)"
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Location = New System.Drawing.Point(165, 69)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(29, 13)
        Me.Label61.TabIndex = 29
        Me.Label61.Text = "RST"
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Location = New System.Drawing.Point(97, 69)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(34, 13)
        Me.Label62.TabIndex = 28
        Me.Label62.Text = "Mode"
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Location = New System.Drawing.Point(5, 69)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(36, 13)
        Me.Label63.TabIndex = 27
        Me.Label63.Text = "FREQ"
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Location = New System.Drawing.Point(129, 41)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(29, 13)
        Me.Label64.TabIndex = 26
        Me.Label64.Text = "UTC"
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Location = New System.Drawing.Point(5, 41)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(30, 13)
        Me.Label65.TabIndex = 25
        Me.Label65.Text = "Date"
        '
        'LabelRST3
        '
        Me.LabelRST3.AccessibleDescription = "0"
        Me.LabelRST3.AutoSize = True
        Me.LabelRST3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelRST3.ForeColor = System.Drawing.Color.Black
        Me.LabelRST3.Location = New System.Drawing.Point(192, 69)
        Me.LabelRST3.Name = "LabelRST3"
        Me.LabelRST3.Size = New System.Drawing.Size(11, 13)
        Me.LabelRST3.TabIndex = 13
        Me.LabelRST3.Text = "."
        '
        'LabelMode3
        '
        Me.LabelMode3.AutoSize = True
        Me.LabelMode3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMode3.ForeColor = System.Drawing.Color.Black
        Me.LabelMode3.Location = New System.Drawing.Point(130, 69)
        Me.LabelMode3.Name = "LabelMode3"
        Me.LabelMode3.Size = New System.Drawing.Size(11, 13)
        Me.LabelMode3.TabIndex = 12
        Me.LabelMode3.Text = "."
        '
        'LabelFREQ3
        '
        Me.LabelFREQ3.AutoSize = True
        Me.LabelFREQ3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelFREQ3.ForeColor = System.Drawing.Color.Black
        Me.LabelFREQ3.Location = New System.Drawing.Point(39, 69)
        Me.LabelFREQ3.Name = "LabelFREQ3"
        Me.LabelFREQ3.Size = New System.Drawing.Size(11, 13)
        Me.LabelFREQ3.TabIndex = 11
        Me.LabelFREQ3.Text = "."
        '
        'LblUTC3
        '
        Me.LblUTC3.AutoSize = True
        Me.LblUTC3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblUTC3.ForeColor = System.Drawing.Color.Black
        Me.LblUTC3.Location = New System.Drawing.Point(157, 40)
        Me.LblUTC3.Name = "LblUTC3"
        Me.LblUTC3.Size = New System.Drawing.Size(11, 13)
        Me.LblUTC3.TabIndex = 10
        Me.LblUTC3.Text = "."
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label70.ForeColor = System.Drawing.Color.Black
        Me.Label70.Location = New System.Drawing.Point(3, 20)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(63, 13)
        Me.Label70.TabIndex = 24
        Me.Label70.Text = "To Radio:"
        '
        'LblDayQso3
        '
        Me.LblDayQso3.AutoSize = True
        Me.LblDayQso3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblDayQso3.ForeColor = System.Drawing.Color.Black
        Me.LblDayQso3.Location = New System.Drawing.Point(39, 39)
        Me.LblDayQso3.Name = "LblDayQso3"
        Me.LblDayQso3.Size = New System.Drawing.Size(12, 16)
        Me.LblDayQso3.TabIndex = 9
        Me.LblDayQso3.Text = "."
        '
        'LabelDXCall3
        '
        Me.LabelDXCall3.AutoSize = True
        Me.LabelDXCall3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDXCall3.ForeColor = System.Drawing.Color.Black
        Me.LabelDXCall3.Location = New System.Drawing.Point(72, 18)
        Me.LabelDXCall3.Name = "LabelDXCall3"
        Me.LabelDXCall3.Size = New System.Drawing.Size(69, 16)
        Me.LabelDXCall3.TabIndex = 23
        Me.LabelDXCall3.Text = "CALL-DX"
        '
        'Panel4
        '
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.labelMyName4)
        Me.Panel4.Controls.Add(Me.Label74)
        Me.Panel4.Controls.Add(Me.RadioButton11)
        Me.Panel4.Controls.Add(Me.RadioButton12)
        Me.Panel4.Controls.Add(Me.LblMyCall4)
        Me.Panel4.Controls.Add(Me.Label76)
        Me.Panel4.Controls.Add(Me.Label77)
        Me.Panel4.Controls.Add(Me.Label78)
        Me.Panel4.Controls.Add(Me.Label79)
        Me.Panel4.Controls.Add(Me.Label80)
        Me.Panel4.Controls.Add(Me.Label81)
        Me.Panel4.Controls.Add(Me.LabelRST4)
        Me.Panel4.Controls.Add(Me.LabelMode4)
        Me.Panel4.Controls.Add(Me.LabelFREQ4)
        Me.Panel4.Controls.Add(Me.LblUTC4)
        Me.Panel4.Controls.Add(Me.Label86)
        Me.Panel4.Controls.Add(Me.LblDayQso4)
        Me.Panel4.Controls.Add(Me.LabelDXCall4)
        Me.Panel4.Location = New System.Drawing.Point(243, 151)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(233, 126)
        Me.Panel4.TabIndex = 4
        '
        'labelMyName4
        '
        Me.labelMyName4.AutoSize = True
        Me.labelMyName4.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelMyName4.Location = New System.Drawing.Point(154, 106)
        Me.labelMyName4.Name = "labelMyName4"
        Me.labelMyName4.Size = New System.Drawing.Size(7, 9)
        Me.labelMyName4.TabIndex = 34
        Me.labelMyName4.Text = "."
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label74.Location = New System.Drawing.Point(125, 106)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(23, 9)
        Me.Label74.TabIndex = 33
        Me.Label74.Text = "73 de"
        '
        'RadioButton11
        '
        Me.RadioButton11.AutoSize = True
        Me.RadioButton11.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton11.Location = New System.Drawing.Point(66, 104)
        Me.RadioButton11.Name = "RadioButton11"
        Me.RadioButton11.Size = New System.Drawing.Size(53, 13)
        Me.RadioButton11.TabIndex = 32
        Me.RadioButton11.TabStop = True
        Me.RadioButton11.Text = "TNX Qsl"
        Me.RadioButton11.UseVisualStyleBackColor = True
        '
        'RadioButton12
        '
        Me.RadioButton12.AutoSize = True
        Me.RadioButton12.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton12.Location = New System.Drawing.Point(8, 104)
        Me.RadioButton12.Name = "RadioButton12"
        Me.RadioButton12.Size = New System.Drawing.Size(52, 13)
        Me.RadioButton12.TabIndex = 31
        Me.RadioButton12.TabStop = True
        Me.RadioButton12.Text = "PSE Qsl"
        Me.RadioButton12.UseVisualStyleBackColor = True
        '
        'LblMyCall4
        '
        Me.LblMyCall4.AutoSize = True
        Me.LblMyCall4.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblMyCall4.ForeColor = System.Drawing.Color.Black
        Me.LblMyCall4.Location = New System.Drawing.Point(102, 3)
        Me.LblMyCall4.Name = "LblMyCall4"
        Me.LblMyCall4.Size = New System.Drawing.Size(39, 9)
    End Sub
End Class
