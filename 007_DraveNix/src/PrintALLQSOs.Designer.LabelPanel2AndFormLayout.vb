Partial Class PrintALLQSOs
    Inherits System.Windows.Forms.Form

    'It can be modified using the Windows Forms Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PrintALLQSOs))
        '
        'LblMyCall4
        '
        Me.LblMyCall4.TabIndex = 3
        Me.LblMyCall4.Text = "MyCall:"
        '
        'Label76
        '
        Me.Label76.AutoSize = True
        Me.Label76.BackColor = System.Drawing.Color.Transparent
        Me.Label76.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label76.ForeColor = System.Drawing.Color.Black
        Me.Label76.Location = New System.Drawing.Point(147, 5)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(81, 7)
        Me.Label76.TabIndex = 30
        Me.Label76.Text = "CFM 2 way QSO(s)"
        '
        'Label77
        '
        Me.Label77.AutoSize = True
        Me.Label77.Location = New System.Drawing.Point(165, 69)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(29, 13)
        Me.Label77.TabIndex = 29
        Me.Label77.Text = "RST"
        '
        'Label78
        '
        Me.Label78.AutoSize = True
        Me.Label78.Location = New System.Drawing.Point(97, 69)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(34, 13)
        Me.Label78.TabIndex = 28
        Me.Label78.Text = "Mode"
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.Location = New System.Drawing.Point(5, 69)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(36, 13)
        Me.Label79.TabIndex = 27
        Me.Label79.Text = "FREQ"
        '
        'Label80
        '
        Me.Label80.AutoSize = True
        Me.Label80.Location = New System.Drawing.Point(129, 41)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(29, 13)
        Me.Label80.TabIndex = 26
        Me.Label80.Text = "UTC"
        '
        'Label81
        '
        Me.Label81.AutoSize = True
        Me.Label81.Location = New System.Drawing.Point(5, 41)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(30, 13)
        Me.Label81.TabIndex = 25
        Me.Label81.Text = "Date"
        '
        'LabelRST4
        '
        Me.LabelRST4.AccessibleDescription = "0"
        Me.LabelRST4.AutoSize = True
        Me.LabelRST4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelRST4.ForeColor = System.Drawing.Color.Black
        Me.LabelRST4.Location = New System.Drawing.Point(192, 69)
        Me.LabelRST4.Name = "LabelRST4"
        Me.LabelRST4.Size = New System.Drawing.Size(11, 13)
        Me.LabelRST4.TabIndex = 13
        Me.LabelRST4.Text = "."
        '
        'LabelMode4
        '
        Me.LabelMode4.AutoSize = True
        Me.LabelMode4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMode4.ForeColor = System.Drawing.Color.Black
        Me.LabelMode4.Location = New System.Drawing.Point(130, 69)
        Me.LabelMode4.Name = "LabelMode4"
        Me.LabelMode4.Size = New System.Drawing.Size(11, 13)
        Me.LabelMode4.TabIndex = 12
        Me.LabelMode4.Text = "."
        '
        'LabelFREQ4
        '
        Me.LabelFREQ4.AutoSize = True
        Me.LabelFREQ4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelFREQ4.ForeColor = System.Drawing.Color.Black
        Me.LabelFREQ4.Location = New System.Drawing.Point(39, 69)
        Me.LabelFREQ4.Name = "LabelFREQ4"
        Me.LabelFREQ4.Size = New System.Drawing.Size(11, 13)
        Me.LabelFREQ4.TabIndex = 11
        Me.LabelFREQ4.Text = "."
        '
        'LblUTC4
        '
        Me.LblUTC4.AutoSize = True
        Me.LblUTC4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblUTC4.ForeColor = System.Drawing.Color.Black
        Me.LblUTC4.Location = New System.Drawing.Point(157, 40)
        Me.LblUTC4.Name = "LblUTC4"
        Me.LblUTC4.Size = New System.Drawing.Size(11, 13)
        Me.LblUTC4.TabIndex = 10
        Me.LblUTC4.Text = "."
        '
        'Label86
        '
        Me.Label86.AutoSize = True
        Me.Label86.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label86.ForeColor = System.Drawing.Color.Black
        Me.Label86.Location = New System.Drawing.Point(3, 20)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(63, 13)
        Me.Label86.TabIndex = 24
        Me.Label86.Text = "To Radio:"
        '
        'LblDayQso4
        '
        Me.LblDayQso4.AutoSize = True
        Me.LblDayQso4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblDayQso4.ForeColor = System.Drawing.Color.Black
        Me.LblDayQso4.Location = New System.Drawing.Point(39, 39)
        Me.LblDayQso4.Name = "LblDayQso4"
        Me.LblDayQso4.Size = New System.Drawing.Size(12, 16)
        Me.LblDayQso4.TabIndex = 9
        Me.LblDayQso4.Text = "."
        '
        'LabelDXCall4
        '
        Me.LabelDXCall4.AutoSize = True
        Me.LabelDXCall4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDXCall4.ForeColor = System.Drawing.Color.Black
        Me.LabelDXCall4.Location = New System.Drawing.Point(72, 18)
        Me.LabelDXCall4.Name = "LabelDXCall4"
        Me.LabelDXCall4.Size = New System.Drawing.Size(69, 16)
        Me.LabelDXCall4.TabIndex = 23
        Me.LabelDXCall4.Text = "CALL-DX"
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.labelMyName2)
        Me.Panel2.Controls.Add(Me.Label25)
        Me.Panel2.Controls.Add(Me.RadioButton5)
        Me.Panel2.Controls.Add(Me.RadioButton6)
        Me.Panel2.Controls.Add(Me.LblMyCall2)
        Me.Panel2.Controls.Add(Me.Label28)
        Me.Panel2.Controls.Add(Me.Label29)
        Me.Panel2.Controls.Add(Me.Label30)
        Me.Panel2.Controls.Add(Me.Label31)
        Me.Panel2.Controls.Add(Me.Label32)
        Me.Panel2.Controls.Add(Me.Label33)
        Me.Panel2.Controls.Add(Me.LabelRST2)
        Me.Panel2.Controls.Add(Me.LabelMode2)
        Me.Panel2.Controls.Add(Me.LabelFREQ2)
        Me.Panel2.Controls.Add(Me.LblUTC2)
        Me.Panel2.Controls.Add(Me.Label38)
        Me.Panel2.Controls.Add(Me.LblDayQso2)
        Me.Panel2.Controls.Add(Me.LabelDXCall2)
        Me.Panel2.Location = New System.Drawing.Point(482, 19)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(233, 126)
        Me.Panel2.TabIndex = 2
        '
        'labelMyName2
        '
        Me.labelMyName2.AutoSize = True
        Me.labelMyName2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelMyName2.Location = New System.Drawing.Point(154, 106)
        Me.labelMyName2.Name = "labelMyName2"
        Me.labelMyName2.Size = New System.Drawing.Size(7, 9)
        Me.labelMyName2.TabIndex = 34
        Me.labelMyName2.Text = "."
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(125, 106)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(23, 9)
        Me.Label25.TabIndex = 33
        Me.Label25.Text = "73 de"
        '
        'RadioButton5
        '
        Me.RadioButton5.AutoSize = True
        Me.RadioButton5.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton5.Location = New System.Drawing.Point(66, 104)
        Me.RadioButton5.Name = "RadioButton5"
        Me.RadioButton5.Size = New System.Drawing.Size(53, 13)
        Me.RadioButton5.TabIndex = 32
        Me.RadioButton5.TabStop = True
        Me.RadioButton5.Text = "TNX Qsl"
        Me.RadioButton5.UseVisualStyleBackColor = True
        '
        'RadioButton6
        '
        Me.RadioButton6.AutoSize = True
        Me.RadioButton6.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton6.Location = New System.Drawing.Point(8, 104)
        Me.RadioButton6.Name = "RadioButton6"
        Me.RadioButton6.Size = New System.Drawing.Size(52, 13)
        Me.RadioButton6.TabIndex = 31
        Me.RadioButton6.TabStop = True
        Me.RadioButton6.Text = "PSE Qsl"
        Me.RadioButton6.UseVisualStyleBackColor = True
        '
        'LblMyCall2
        '
        Me.LblMyCall2.AutoSize = True
        Me.LblMyCall2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblMyCall2.ForeColor = System.Drawing.Color.Black
        Me.LblMyCall2.Location = New System.Drawing.Point(102, 3)
        Me.LblMyCall2.Name = "LblMyCall2"
        Me.LblMyCall2.Size = New System.Drawing.Size(39, 9)
        Me.LblMyCall2.TabIndex = 3
        Me.LblMyCall2.Text = "MyCall:"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.BackColor = System.Drawing.Color.Transparent
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.Black
        Me.Label28.Location = New System.Drawing.Point(147, 5)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(81, 7)
        Me.Label28.TabIndex = 30
        Me.Label28.Text = "CFM 2 way QSO(s)"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(165, 69)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(29, 13)
        Me.Label29.TabIndex = 29
        Me.Label29.Text = "RST"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(97, 69)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(34, 13)
        Me.Label30.TabIndex = 28
        Me.Label30.Text = "Mode"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(5, 69)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(36, 13)
        Me.Label31.TabIndex = 27
        Me.Label31.Text = "FREQ"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(129, 41)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(29, 13)
        Me.Label32.TabIndex = 26
        Me.Label32.Text = "UTC"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(5, 41)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(30, 13)
        Me.Label33.TabIndex = 25
        Me.Label33.Text = "Date"
        '
        'LabelRST2
        '
        Me.LabelRST2.AccessibleDescription = "0"
        Me.LabelRST2.AutoSize = True
        Me.LabelRST2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelRST2.ForeColor = System.Drawing.Color.Black
        Me.LabelRST2.Location = New System.Drawing.Point(192, 69)
        Me.LabelRST2.Name = "LabelRST2"
        Me.LabelRST2.Size = New System.Drawing.Size(11, 13)
        Me.LabelRST2.TabIndex = 13
        Me.LabelRST2.Text = "."
        '
        'LabelMode2
        '
        Me.LabelMode2.AutoSize = True
        Me.LabelMode2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMode2.ForeColor = System.Drawing.Color.Black
        Me.LabelMode2.Location = New System.Drawing.Point(130, 69)
        Me.LabelMode2.Name = "LabelMode2"
        Me.LabelMode2.Size = New System.Drawing.Size(11, 13)
        Me.LabelMode2.TabIndex = 12
        Me.LabelMode2.Text = "."
        '
        'LabelFREQ2
        '
        Me.LabelFREQ2.AutoSize = True
        Me.LabelFREQ2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelFREQ2.ForeColor = System.Drawing.Color.Black
        Me.LabelFREQ2.Location = New System.Drawing.Point(39, 69)
        Me.LabelFREQ2.Name = "LabelFREQ2"
        Me.LabelFREQ2.Size = New System.Drawing.Size(11, 13)
        Me.LabelFREQ2.TabIndex = 11
        Me.LabelFREQ2.Text = "."
        '
        'LblUTC2
        '
        Me.LblUTC2.AutoSize = True
        Me.LblUTC2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblUTC2.ForeColor = System.Drawing.Color.Black
        Me.LblUTC2.Location = New System.Drawing.Point(157, 40)
        Me.LblUTC2.Name = "LblUTC2"
        Me.LblUTC2.Size = New System.Drawing.Size(11, 13)
        Me.LblUTC2.TabIndex = 10
        Me.LblUTC2.Text = "."
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.ForeColor = System.Drawing.Color.Black
        Me.Label38.Location = New System.Drawing.Point(3, 20)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(63, 13)
        Me.Label38.TabIndex = 24
        Me.Label38.Text = "To Radio:"
        '
        'LblDayQso2
        '
        Me.LblDayQso2.AutoSize = True
        Me.LblDayQso2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblDayQso2.ForeColor = System.Drawing.Color.Black
        Me.LblDayQso2.Location = New System.Drawing.Point(39, 39)
        Me.LblDayQso2.Name = "LblDayQso2"
        Me.LblDayQso2.Size = New System.Drawing.Size(12, 16)
        Me.LblDayQso2.TabIndex = 9
        Me.LblDayQso2.Text = "."
        '
        'LabelDXCall2
        '
        Me.LabelDXCall2.AutoSize = True
        Me.LabelDXCall2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDXCall2.ForeColor = System.Drawing.Color.Black
        Me.LabelDXCall2.Location = New System.Drawing.Point(72, 18)
        Me.LabelDXCall2.Name = "LabelDXCall2"
        Me.LabelDXCall2.Size = New System.Drawing.Size(69, 16)
        Me.LabelDXCall2.TabIndex = 23
        Me.LabelDXCall2.Text = "CALL-DX"
        '
        'ButtonPreviwLabel
        '
        Me.ButtonPreviwLabel.BackColor = System.Drawing.Color.SteelBlue
        Me.ButtonPreviwLabel.ForeColor = System.Drawing.Color.Yellow
        Me.ButtonPreviwLabel.Image = CType(resources.GetObject("ButtonPreviwLabel.Image"), System.Drawing.Image)
        Me.ButtonPreviwLabel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonPreviwLabel.Location = New System.Drawing.Point(736, 36)
        Me.ButtonPreviwLabel.Name = "ButtonPreviwLabel"
        Me.ButtonPreviwLabel.Size = New System.Drawing.Size(98, 30)
        Me.ButtonPreviwLabel.TabIndex = 6
        Me.ButtonPreviwLabel.Text = "Previw Label"
        Me.ButtonPreviwLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ButtonPreviwLabel.UseVisualStyleBackColor = False
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'PrintPreviewDialog1
        '
        Me.PrintPreviewDialog1.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreviewDialog1.Enabled = True
        Me.PrintPreviewDialog1.Icon = CType(resources.GetObject("PrintPreviewDialog1.Icon"), System.Drawing.Icon)
        Me.PrintPreviewDialog1.Name = "PrintPreviewDialog1"
        Me.PrintPreviewDialog1.Visible = False
        '
        'ButtonLabelSetup
        '
        Me.ButtonLabelSetup.BackColor = System.Drawing.Color.SteelBlue
        Me.ButtonLabelSetup.ForeColor = System.Drawing.Color.Yellow
        Me.ButtonLabelSetup.Image = CType(resources.GetObject("ButtonLabelSetup.Image"), System.Drawing.Image)
        Me.ButtonLabelSetup.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonLabelSetup.Location = New System.Drawing.Point(736, 68)
        Me.ButtonLabelSetup.Name = "ButtonLabelSetup"
        Me.ButtonLabelSetup.Size = New System.Drawing.Size(98, 30)
        Me.ButtonLabelSetup.TabIndex = 7
        Me.ButtonLabelSetup.Text = "Label Setup"
        Me.ButtonLabelSetup.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ButtonLabelSetup.UseVisualStyleBackColor = False
        '
        'ButtonPrintLabel
        '
        Me.ButtonPrintLabel.BackColor = System.Drawing.Color.SteelBlue
        Me.ButtonPrintLabel.ForeColor = System.Drawing.Color.Yellow
        Me.ButtonPrintLabel.Image = CType(resources.GetObject("ButtonPrintLabel.Image"), System.Drawing.Image)
        Me.ButtonPrintLabel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonPrintLabel.Location = New System.Drawing.Point(736, 104)
        Me.ButtonPrintLabel.Name = "ButtonPrintLabel"
        Me.ButtonPrintLabel.Size = New System.Drawing.Size(98, 30)
        Me.ButtonPrintLabel.TabIndex = 8
        Me.ButtonPrintLabel.Text = "Print Label"
        Me.ButtonPrintLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ButtonPrintLabel.UseVisualStyleBackColor = False
        '
        'PrintALLQSOs
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(856, 490)
        Me.Controls.Add(Me.ButtonPrintLabel)
        Me.Controls.Add(Me.ButtonLabelSetup)
        Me.Controls.Add(Me.ButtonPreviwLabel)
        Me.Controls.Add(Me.GroupBoxLabel)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "PrintALLQSOs"
        Me.Text = "Print Label 70x37"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.GroupBoxLabel.ResumeLayout(False)
        Me.Panel0.ResumeLayout(False)
        Me.Panel0.PerformLayout()
        Me.Panel23.ResumeLayout(False)
        Me.Panel23.PerformLayout()
        Me.Panel21.ResumeLayout(False)
        Me.Panel21.PerformLayout()
        Me.Panel22.ResumeLayout(False)
        Me.Panel22.PerformLayout()
        Me.Panel20.ResumeLayout(False)
        Me.Panel20.PerformLayout()
        Me.Panel18.ResumeLayout(False)
        Me.Panel18.PerformLayout()
        Me.Panel19.ResumeLayout(False)
        Me.Panel19.PerformLayout()
        Me.Panel17.ResumeLayout(False)
        Me.Panel17.PerformLayout()
        Me.Panel15.ResumeLayout(False)
        Me.Panel15.PerformLayout()
        Me.Panel16.ResumeLayout(False)
        Me.Panel16.PerformLayout()
        Me.Panel14.ResumeLayout(False)
        Me.Panel14.PerformLayout()
        Me.Panel12.ResumeLayout(False)
        Me.Panel12.PerformLayout()
        Me.Panel13.ResumeLayout(False)
        Me.Panel13.PerformLayout()
        Me.Panel11.ResumeLayout(False)
        Me.Panel11.PerformLayout()
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        Me.Panel10.ResumeLayout(False)
        Me.Panel10.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
