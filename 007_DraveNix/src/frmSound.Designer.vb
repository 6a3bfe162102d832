<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSound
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cboDeviceIn = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cboDeviceOut = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cboMMVARIComport = New System.Windows.Forms.ComboBox()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.chkMMVARIKeyingLineDTR = New System.Windows.Forms.CheckBox()
        Me.chkMMVARIKeyingLineRTS = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.MMVARIFskTXFreq = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cmbMMVARIFSKPortType = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.rbMMVARIFSK = New System.Windows.Forms.RadioButton()
        Me.rbMMVARIAFSK = New System.Windows.Forms.RadioButton()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lblSetRXBackcolor = New System.Windows.Forms.Label()
        Me.ColorDialog = New System.Windows.Forms.ColorDialog()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lblSetRXTextColor = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lblSetTXBackColor = New System.Windows.Forms.Label()
        Me.lblSetTXTextColor = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.lblSetCallsignColor = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.lblSetMyCallsignColor = New System.Windows.Forms.Label()
        Me.btnSetMMVARIFont = New System.Windows.Forms.Button()
        Me.txtRXFontName = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.FontDialog = New System.Windows.Forms.FontDialog()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.DefaultColors = New System.Windows.Forms.Button()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.MColor3 = New System.Windows.Forms.Label()
        Me.MColor2 = New System.Windows.Forms.Label()
        Me.MColor1 = New System.Windows.Forms.Label()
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
        Me.WColor4 = New System.Windows.Forms.Label()
        Me.WColor3 = New System.Windows.Forms.Label()
        Me.WColor2 = New System.Windows.Forms.Label()
        Me.WColor1 = New System.Windows.Forms.Label()
        Me.WColor0 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.pictlevel = New System.Windows.Forms.PictureBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.rbIC2 = New System.Windows.Forms.RadioButton()
        Me.rbIC1 = New System.Windows.Forms.RadioButton()
        Me.rbIC3 = New System.Windows.Forms.RadioButton()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.txtMyWeb = New System.Windows.Forms.TextBox()
        Me.txtMyEmail = New System.Windows.Forms.TextBox()
        Me.txtMy070 = New System.Windows.Forms.TextBox()
        Me.txtMyEPC = New System.Windows.Forms.TextBox()
        Me.txtMyVP = New System.Windows.Forms.TextBox()
        Me.txtMyTenTen = New System.Windows.Forms.TextBox()
        Me.txtMyGrid = New System.Windows.Forms.TextBox()
        Me.txtMyCounty = New System.Windows.Forms.TextBox()
        Me.txtMyQTH = New System.Windows.Forms.TextBox()
        Me.txtMyName = New System.Windows.Forms.TextBox()
        Me.txtMyCall = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.MMVARISpectLowerLimit = New System.Windows.Forms.TextBox()
        Me.MMVARISpectUpperLimit = New System.Windows.Forms.TextBox()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.pictlevel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(14, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(80, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Input Device"
        '
        'cboDeviceIn
        '
        Me.cboDeviceIn.FormattingEnabled = True
        Me.cboDeviceIn.Location = New System.Drawing.Point(13, 25)
        Me.cboDeviceIn.Name = "cboDeviceIn"
        Me.cboDeviceIn.Size = New System.Drawing.Size(347, 21)
        Me.cboDeviceIn.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(14, 78)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(89, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Output Device"
        '
        'cboDeviceOut
        '
        Me.cboDeviceOut.FormattingEnabled = True
        Me.cboDeviceOut.Location = New System.Drawing.Point(14, 94)
        Me.cboDeviceOut.Name = "cboDeviceOut"
        Me.cboDeviceOut.Size = New System.Drawing.Size(346, 21)
        Me.cboDeviceOut.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(43, 50)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(62, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "COM PTT"
        '
        'cboMMVARIComport
        '
        Me.cboMMVARIComport.FormattingEnabled = True
        Me.cboMMVARIComport.Location = New System.Drawing.Point(114, 47)
        Me.cboMMVARIComport.Name = "cboMMVARIComport"
        Me.cboMMVARIComport.Size = New System.Drawing.Size(81, 21)
        Me.cboMMVARIComport.TabIndex = 5
        '
        'btnOK
        '
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.Location = New System.Drawing.Point(413, 418)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(87, 23)
        Me.btnOK.TabIndex = 6
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(506, 418)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(87, 23)
        Me.btnCancel.TabIndex = 7
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'chkMMVARIKeyingLineDTR
        '
        Me.chkMMVARIKeyingLineDTR.AutoSize = True
        Me.chkMMVARIKeyingLineDTR.Location = New System.Drawing.Point(160, 76)
        Me.chkMMVARIKeyingLineDTR.Name = "chkMMVARIKeyingLineDTR"
        Me.chkMMVARIKeyingLineDTR.Size = New System.Drawing.Size(52, 17)
        Me.chkMMVARIKeyingLineDTR.TabIndex = 12
        Me.chkMMVARIKeyingLineDTR.Text = "DTR"
        Me.chkMMVARIKeyingLineDTR.UseVisualStyleBackColor = True
        '
        'chkMMVARIKeyingLineRTS
        '
        Me.chkMMVARIKeyingLineRTS.AutoSize = True
        Me.chkMMVARIKeyingLineRTS.Location = New System.Drawing.Point(97, 76)
        Me.chkMMVARIKeyingLineRTS.Name = "chkMMVARIKeyingLineRTS"
        Me.chkMMVARIKeyingLineRTS.Size = New System.Drawing.Size(51, 17)
        Me.chkMMVARIKeyingLineRTS.TabIndex = 11
        Me.chkMMVARIKeyingLineRTS.Text = "RST"
        Me.chkMMVARIKeyingLineRTS.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.MMVARIFskTXFreq)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label51)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.cmbMMVARIFSKPortType)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.rbMMVARIFSK)
        Me.GroupBox1.Controls.Add(Me.rbMMVARIAFSK)
        Me.GroupBox1.Controls.Add(Me.chkMMVARIKeyingLineDTR)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.chkMMVARIKeyingLineRTS)
        Me.GroupBox1.Controls.Add(Me.cboMMVARIComport)
        Me.GroupBox1.Location = New System.Drawing.Point(367, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(241, 223)
        Me.GroupBox1.TabIndex = 12
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Com Port Setting"
        '
        'MMVARIFskTXFreq
        '
        Me.MMVARIFskTXFreq.Location = New System.Drawing.Point(120, 128)
        Me.MMVARIFskTXFreq.Name = "MMVARIFskTXFreq"
        Me.MMVARIFskTXFreq.Size = New System.Drawing.Size(82, 20)
        Me.MMVARIFskTXFreq.TabIndex = 21
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(26, 131)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(83, 13)
        Me.Label4.TabIndex = 20
        Me.Label4.Text = "FSK TX Freq."
        '
        'Label51
        '
        Me.Label51.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label51.Location = New System.Drawing.Point(8, 158)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(227, 58)
        Me.Label51.TabIndex = 19
        Me.Label51.Text = "If the Com port is set to None. " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ptt will be asserted eithe" & _
    "r via the FSK " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "port or via the radio interface."
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(26, 105)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(89, 13)
        Me.Label6.TabIndex = 18
        Me.Label6.Text = "FSK Port Type"
        '
        'cmbMMVARIFSKPortType
        '
        Me.cmbMMVARIFSKPortType.FormattingEnabled = True
        Me.cmbMMVARIFSKPortType.Items.AddRange(New Object() {"Select", "FSK8250", "EXTFSK", "EXTFSK64", "TinyFSK", "Winkeyer"})
        Me.cmbMMVARIFSKPortType.Location = New System.Drawing.Point(121, 101)
        Me.cmbMMVARIFSKPortType.Name = "cmbMMVARIFSKPortType"
        Me.cmbMMVARIFSKPortType.Size = New System.Drawing.Size(81, 21)
        Me.cmbMMVARIFSKPortType.TabIndex = 17
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(20, 77)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(71, 13)
        Me.Label5.TabIndex = 16
        Me.Label5.Text = "Select Line"
        '
        'rbMMVARIFSK
        '
        Me.rbMMVARIFSK.AutoSize = True
        Me.rbMMVARIFSK.Location = New System.Drawing.Point(129, 19)
        Me.rbMMVARIFSK.Name = "rbMMVARIFSK"
        Me.rbMMVARIFSK.Size = New System.Drawing.Size(48, 17)
        Me.rbMMVARIFSK.TabIndex = 13
        Me.rbMMVARIFSK.TabStop = True
        Me.rbMMVARIFSK.Text = "FSK"
        Me.rbMMVARIFSK.UseVisualStyleBackColor = True
        '
        'rbMMVARIAFSK
        '
        Me.rbMMVARIAFSK.AutoSize = True
        Me.rbMMVARIAFSK.Location = New System.Drawing.Point(62, 19)
        Me.rbMMVARIAFSK.Name = "rbMMVARIAFSK"
        Me.rbMMVARIAFSK.Size = New System.Drawing.Size(56, 17)
        Me.rbMMVARIAFSK.TabIndex = 13
        Me.rbMMVARIAFSK.TabStop = True
        Me.rbMMVARIAFSK.Tag = "1"
        Me.rbMMVARIAFSK.Text = "AFSK"
        Me.rbMMVARIAFSK.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(21, 139)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(86, 13)
        Me.Label7.TabIndex = 13
        Me.Label7.Text = "RX BackColor"
        '
        'lblSetRXBackcolor
        '
        Me.lblSetRXBackcolor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSetRXBackcolor.Location = New System.Drawing.Point(113, 138)
        Me.lblSetRXBackcolor.Name = "lblSetRXBackcolor"
        Me.lblSetRXBackcolor.Size = New System.Drawing.Size(49, 19)
        Me.lblSetRXBackcolor.TabIndex = 14
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(181, 139)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(82, 13)
        Me.Label8.TabIndex = 15
        Me.Label8.Text = "RX TextColor"
        '
        'lblSetRXTextColor
        '
        Me.lblSetRXTextColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSetRXTextColor.Location = New System.Drawing.Point(273, 138)
        Me.lblSetRXTextColor.Name = "lblSetRXTextColor"
        Me.lblSetRXTextColor.Size = New System.Drawing.Size(49, 19)
        Me.lblSetRXTextColor.TabIndex = 16
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(21, 164)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(85, 13)
        Me.Label9.TabIndex = 17
        Me.Label9.Text = "TX BackColor"
        '
        'lblSetTXBackColor
        '
        Me.lblSetTXBackColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSetTXBackColor.Location = New System.Drawing.Point(113, 163)
        Me.lblSetTXBackColor.Name = "lblSetTXBackColor"
        Me.lblSetTXBackColor.Size = New System.Drawing.Size(49, 19)
        Me.lblSetTXBackColor.TabIndex = 18
        '
        'lblSetTXTextColor
        '
        Me.lblSetTXTextColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSetTXTextColor.Location = New System.Drawing.Point(273, 163)
        Me.lblSetTXTextColor.Name = "lblSetTXTextColor"
        Me.lblSetTXTextColor.Size = New System.Drawing.Size(49, 19)
        Me.lblSetTXTextColor.TabIndex = 19
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(181, 164)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(81, 13)
        Me.Label10.TabIndex = 20
        Me.Label10.Text = "TX TextColor"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(86, 193)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(138, 13)
        Me.Label11.TabIndex = 21
        Me.Label11.Text = "Callsign Highlight Color"
        '
        'lblSetCallsignColor
        '
        Me.lblSetCallsignColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSetCallsignColor.Location = New System.Drawing.Point(226, 192)
        Me.lblSetCallsignColor.Name = "lblSetCallsignColor"
        Me.lblSetCallsignColor.Size = New System.Drawing.Size(49, 19)
        Me.lblSetCallsignColor.TabIndex = 22
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(115, 217)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(104, 13)
        Me.Label12.TabIndex = 23
        Me.Label12.Text = "My Callsign Color"
        '
        'lblSetMyCallsignColor
        '
        Me.lblSetMyCallsignColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSetMyCallsignColor.Location = New System.Drawing.Point(226, 216)
        Me.lblSetMyCallsignColor.Name = "lblSetMyCallsignColor"
        Me.lblSetMyCallsignColor.Size = New System.Drawing.Size(49, 19)
        Me.lblSetMyCallsignColor.TabIndex = 24
        '
        'btnSetMMVARIFont
        '
        Me.btnSetMMVARIFont.Location = New System.Drawing.Point(258, 267)
        Me.btnSetMMVARIFont.Name = "btnSetMMVARIFont"
        Me.btnSetMMVARIFont.Size = New System.Drawing.Size(48, 20)
        Me.btnSetMMVARIFont.TabIndex = 27
        Me.btnSetMMVARIFont.Text = "Set"
        Me.btnSetMMVARIFont.UseVisualStyleBackColor = True
        '
        'txtRXFontName
        '
        Me.txtRXFontName.Location = New System.Drawing.Point(36, 267)
        Me.txtRXFontName.Name = "txtRXFontName"
        Me.txtRXFontName.Size = New System.Drawing.Size(214, 20)
        Me.txtRXFontName.TabIndex = 26
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(97, 249)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(81, 13)
        Me.Label13.TabIndex = 25
        Me.Label13.Text = "Window Font"
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.GroupBox2.Controls.Add(Me.DefaultColors)
        Me.GroupBox2.Controls.Add(Me.Label37)
        Me.GroupBox2.Controls.Add(Me.MColor3)
        Me.GroupBox2.Controls.Add(Me.MColor2)
        Me.GroupBox2.Controls.Add(Me.MColor1)
        Me.GroupBox2.Controls.Add(Me.MColor0)
        Me.GroupBox2.Controls.Add(Me.SColor5)
        Me.GroupBox2.Controls.Add(Me.SColor4)
        Me.GroupBox2.Controls.Add(Me.SColor3)
        Me.GroupBox2.Controls.Add(Me.SColor2)
        Me.GroupBox2.Controls.Add(Me.SColor1)
        Me.GroupBox2.Controls.Add(Me.SColor0)
        Me.GroupBox2.Controls.Add(Me.Label30)
        Me.GroupBox2.Controls.Add(Me.WColor7)
        Me.GroupBox2.Controls.Add(Me.WColor6)
        Me.GroupBox2.Controls.Add(Me.WColor5)
        Me.GroupBox2.Controls.Add(Me.WColor4)
        Me.GroupBox2.Controls.Add(Me.WColor3)
        Me.GroupBox2.Controls.Add(Me.WColor2)
        Me.GroupBox2.Controls.Add(Me.WColor1)
        Me.GroupBox2.Controls.Add(Me.WColor0)
        Me.GroupBox2.Controls.Add(Me.Label22)
        Me.GroupBox2.Controls.Add(Me.pictlevel)
        Me.GroupBox2.Controls.Add(Me.Label21)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.Black
        Me.GroupBox2.Location = New System.Drawing.Point(14, 308)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(346, 133)
        Me.GroupBox2.TabIndex = 28
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Waterfall Settings"
        '
        'DefaultColors
        '
        Me.DefaultColors.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.DefaultColors.Location = New System.Drawing.Point(226, 89)
        Me.DefaultColors.Name = "DefaultColors"
        Me.DefaultColors.Size = New System.Drawing.Size(101, 29)
        Me.DefaultColors.TabIndex = 41
        Me.DefaultColors.Text = "Default"
        Me.DefaultColors.UseVisualStyleBackColor = False
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(13, 102)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(29, 13)
        Me.Label37.TabIndex = 40
        Me.Label37.Text = "Misc"
        '
        'MColor3
        '
        Me.MColor3.BackColor = System.Drawing.Color.Black
        Me.MColor3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MColor3.Location = New System.Drawing.Point(150, 94)
        Me.MColor3.Name = "MColor3"
        Me.MColor3.Size = New System.Drawing.Size(23, 21)
        Me.MColor3.TabIndex = 39
        Me.MColor3.Tag = "3"
        Me.ToolTip1.SetToolTip(Me.MColor3, "TX Marker")
        '
        'MColor2
        '
        Me.MColor2.BackColor = System.Drawing.Color.Black
        Me.MColor2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MColor2.Location = New System.Drawing.Point(126, 94)
        Me.MColor2.Name = "MColor2"
        Me.MColor2.Size = New System.Drawing.Size(23, 21)
        Me.MColor2.TabIndex = 38
        Me.MColor2.Tag = "2"
        Me.ToolTip1.SetToolTip(Me.MColor2, "RX Marker")
        '
        'MColor1
        '
        Me.MColor1.BackColor = System.Drawing.Color.Black
        Me.MColor1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MColor1.Location = New System.Drawing.Point(101, 94)
        Me.MColor1.Name = "MColor1"
        Me.MColor1.Size = New System.Drawing.Size(23, 21)
        Me.MColor1.TabIndex = 37
        Me.MColor1.Tag = "1"
        Me.ToolTip1.SetToolTip(Me.MColor1, "Marker Frame")
        '
        'MColor0
        '
        Me.MColor0.BackColor = System.Drawing.Color.Black
        Me.MColor0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MColor0.Location = New System.Drawing.Point(77, 94)
        Me.MColor0.Name = "MColor0"
        Me.MColor0.Size = New System.Drawing.Size(23, 21)
        Me.MColor0.TabIndex = 36
        Me.MColor0.Tag = "0"
        Me.ToolTip1.SetToolTip(Me.MColor0, "Text Color")
        '
        'SColor5
        '
        Me.SColor5.BackColor = System.Drawing.Color.Black
        Me.SColor5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SColor5.Location = New System.Drawing.Point(196, 70)
        Me.SColor5.Name = "SColor5"
        Me.SColor5.Size = New System.Drawing.Size(23, 21)
        Me.SColor5.TabIndex = 35
        Me.SColor5.Tag = "5"
        Me.ToolTip1.SetToolTip(Me.SColor5, "TX Cursor Color")
        '
        'SColor4
        '
        Me.SColor4.BackColor = System.Drawing.Color.Black
        Me.SColor4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SColor4.Location = New System.Drawing.Point(173, 70)
        Me.SColor4.Name = "SColor4"
        Me.SColor4.Size = New System.Drawing.Size(23, 21)
        Me.SColor4.TabIndex = 34
        Me.SColor4.Tag = "4"
        Me.ToolTip1.SetToolTip(Me.SColor4, "RX Cursor Color")
        '
        'SColor3
        '
        Me.SColor3.BackColor = System.Drawing.Color.Black
        Me.SColor3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SColor3.Location = New System.Drawing.Point(148, 70)
        Me.SColor3.Name = "SColor3"
        Me.SColor3.Size = New System.Drawing.Size(23, 21)
        Me.SColor3.TabIndex = 33
        Me.SColor3.Tag = "3"
        Me.ToolTip1.SetToolTip(Me.SColor3, "Scale Line Color")
        '
        'SColor2
        '
        Me.SColor2.BackColor = System.Drawing.Color.Black
        Me.SColor2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SColor2.Location = New System.Drawing.Point(125, 70)
        Me.SColor2.Name = "SColor2"
        Me.SColor2.Size = New System.Drawing.Size(23, 21)
        Me.SColor2.TabIndex = 32
        Me.SColor2.Tag = "2"
        Me.ToolTip1.SetToolTip(Me.SColor2, "Character Color")
        '
        'SColor1
        '
        Me.SColor1.BackColor = System.Drawing.Color.Black
        Me.SColor1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SColor1.Location = New System.Drawing.Point(101, 70)
        Me.SColor1.Name = "SColor1"
        Me.SColor1.Size = New System.Drawing.Size(23, 21)
        Me.SColor1.TabIndex = 31
        Me.SColor1.Tag = "1"
        Me.ToolTip1.SetToolTip(Me.SColor1, "Signal Color")
        '
        'SColor0
        '
        Me.SColor0.BackColor = System.Drawing.Color.Black
        Me.SColor0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SColor0.Location = New System.Drawing.Point(77, 70)
        Me.SColor0.Name = "SColor0"
        Me.SColor0.Size = New System.Drawing.Size(23, 21)
        Me.SColor0.TabIndex = 30
        Me.SColor0.Tag = "0"
        Me.ToolTip1.SetToolTip(Me.SColor0, "Background Color")
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(10, 74)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(52, 13)
        Me.Label30.TabIndex = 29
        Me.Label30.Text = "Spectrum"
        '
        'WColor7
        '
        Me.WColor7.BackColor = System.Drawing.Color.Black
        Me.WColor7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.WColor7.Location = New System.Drawing.Point(243, 43)
        Me.WColor7.Name = "WColor7"
        Me.WColor7.Size = New System.Drawing.Size(23, 21)
        Me.WColor7.TabIndex = 28
        Me.WColor7.Tag = "7"
        Me.ToolTip1.SetToolTip(Me.WColor7, "Strength Level 7")
        '
        'WColor6
        '
        Me.WColor6.BackColor = System.Drawing.Color.Black
        Me.WColor6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.WColor6.Location = New System.Drawing.Point(219, 43)
        Me.WColor6.Name = "WColor6"
        Me.WColor6.Size = New System.Drawing.Size(23, 21)
        Me.WColor6.TabIndex = 27
        Me.WColor6.Tag = "6"
        Me.ToolTip1.SetToolTip(Me.WColor6, "Strength Level 6")
        '
        'WColor5
        '
        Me.WColor5.BackColor = System.Drawing.Color.Black
        Me.WColor5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.WColor5.Location = New System.Drawing.Point(195, 43)
        Me.WColor5.Name = "WColor5"
        Me.WColor5.Size = New System.Drawing.Size(23, 21)
        Me.WColor5.TabIndex = 26
        Me.WColor5.Tag = "5"
        Me.ToolTip1.SetToolTip(Me.WColor5, "Strength Level 5")
        '
        'WColor4
        '
        Me.WColor4.BackColor = System.Drawing.Color.Black
        Me.WColor4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.WColor4.Location = New System.Drawing.Point(171, 43)
        Me.WColor4.Name = "WColor4"
        Me.WColor4.Size = New System.Drawing.Size(23, 21)
        Me.WColor4.TabIndex = 25
        Me.WColor4.Tag = "4"
        Me.ToolTip1.SetToolTip(Me.WColor4, "Strength Level 4")
        '
        'WColor3
        '
        Me.WColor3.BackColor = System.Drawing.Color.Black
        Me.WColor3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.WColor3.Location = New System.Drawing.Point(147, 43)
        Me.WColor3.Name = "WColor3"
        Me.WColor3.Size = New System.Drawing.Size(23, 21)
        Me.WColor3.TabIndex = 24
        Me.WColor3.Tag = "3"
        Me.ToolTip1.SetToolTip(Me.WColor3, "Strength Level 3")
        '
        'WColor2
        '
        Me.WColor2.BackColor = System.Drawing.Color.Black
        Me.WColor2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.WColor2.Location = New System.Drawing.Point(124, 43)
        Me.WColor2.Name = "WColor2"
        Me.WColor2.Size = New System.Drawing.Size(23, 21)
        Me.WColor2.TabIndex = 23
        Me.WColor2.Tag = "2"
        Me.ToolTip1.SetToolTip(Me.WColor2, "Strength Level 2")
        '
        'WColor1
        '
        Me.WColor1.BackColor = System.Drawing.Color.Black
        Me.WColor1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.WColor1.Location = New System.Drawing.Point(100, 43)
        Me.WColor1.Name = "WColor1"
        Me.WColor1.Size = New System.Drawing.Size(23, 21)
        Me.WColor1.TabIndex = 22
        Me.WColor1.Tag = "1"
        Me.ToolTip1.SetToolTip(Me.WColor1, "Strength Level 1")
        '
        'WColor0
        '
        Me.WColor0.BackColor = System.Drawing.Color.Black
        Me.WColor0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.WColor0.Location = New System.Drawing.Point(76, 43)
        Me.WColor0.Name = "WColor0"
        Me.WColor0.Size = New System.Drawing.Size(23, 21)
        Me.WColor0.TabIndex = 21
        Me.WColor0.Tag = "0"
        Me.ToolTip1.SetToolTip(Me.WColor0, "Background Color")
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(10, 48)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(49, 13)
        Me.Label22.TabIndex = 20
        Me.Label22.Text = "Waterfall"
        '
        'pictlevel
        '
        Me.pictlevel.BackColor = System.Drawing.Color.Black
        Me.pictlevel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pictlevel.Location = New System.Drawing.Point(63, 17)
        Me.pictlevel.Name = "pictlevel"
        Me.pictlevel.Size = New System.Drawing.Size(264, 21)
        Me.pictlevel.TabIndex = 19
        Me.pictlevel.TabStop = False
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(10, 23)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(33, 13)
        Me.Label21.TabIndex = 18
        Me.Label21.Text = "Level"
        '
        'rbIC2
        '
        Me.rbIC2.AutoSize = True
        Me.rbIC2.Location = New System.Drawing.Point(64, 52)
        Me.rbIC2.Name = "rbIC2"
        Me.rbIC2.Size = New System.Drawing.Size(47, 17)
        Me.rbIC2.TabIndex = 29
        Me.rbIC2.TabStop = True
        Me.rbIC2.Tag = "1"
        Me.rbIC2.Text = "Left"
        Me.rbIC2.UseVisualStyleBackColor = True
        '
        'rbIC1
        '
        Me.rbIC1.AutoSize = True
        Me.rbIC1.Location = New System.Drawing.Point(140, 52)
        Me.rbIC1.Name = "rbIC1"
        Me.rbIC1.Size = New System.Drawing.Size(56, 17)
        Me.rbIC1.TabIndex = 30
        Me.rbIC1.TabStop = True
        Me.rbIC1.Tag = "0"
        Me.rbIC1.Text = "Mono"
        Me.rbIC1.UseVisualStyleBackColor = True
        '
        'rbIC3
        '
        Me.rbIC3.AutoSize = True
        Me.rbIC3.Location = New System.Drawing.Point(240, 52)
        Me.rbIC3.Name = "rbIC3"
        Me.rbIC3.Size = New System.Drawing.Size(55, 17)
        Me.rbIC3.TabIndex = 31
        Me.rbIC3.TabStop = True
        Me.rbIC3.Tag = "2"
        Me.rbIC3.Text = "Right"
        Me.rbIC3.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.txtMyWeb)
        Me.GroupBox3.Controls.Add(Me.txtMyEmail)
        Me.GroupBox3.Controls.Add(Me.txtMy070)
        Me.GroupBox3.Controls.Add(Me.txtMyEPC)
        Me.GroupBox3.Controls.Add(Me.txtMyVP)
        Me.GroupBox3.Controls.Add(Me.txtMyTenTen)
        Me.GroupBox3.Controls.Add(Me.txtMyGrid)
        Me.GroupBox3.Controls.Add(Me.txtMyCounty)
        Me.GroupBox3.Controls.Add(Me.txtMyQTH)
        Me.GroupBox3.Controls.Add(Me.txtMyName)
        Me.GroupBox3.Controls.Add(Me.txtMyCall)
        Me.GroupBox3.Controls.Add(Me.Label27)
        Me.GroupBox3.Controls.Add(Me.Label26)
        Me.GroupBox3.Controls.Add(Me.Label25)
        Me.GroupBox3.Controls.Add(Me.Label24)
        Me.GroupBox3.Controls.Add(Me.Label23)
        Me.GroupBox3.Controls.Add(Me.Label20)
        Me.GroupBox3.Controls.Add(Me.Label19)
        Me.GroupBox3.Controls.Add(Me.Label18)
        Me.GroupBox3.Controls.Add(Me.Label17)
        Me.GroupBox3.Controls.Add(Me.Label16)
        Me.GroupBox3.Controls.Add(Me.Label15)
        Me.GroupBox3.Location = New System.Drawing.Point(616, 12)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(245, 317)
        Me.GroupBox3.TabIndex = 56
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Substitutions"
        '
        'txtMyWeb
        '
        Me.txtMyWeb.Location = New System.Drawing.Point(106, 278)
        Me.txtMyWeb.Name = "txtMyWeb"
        Me.txtMyWeb.Size = New System.Drawing.Size(116, 20)
        Me.txtMyWeb.TabIndex = 77
        '
        'txtMyEmail
        '
        Me.txtMyEmail.Location = New System.Drawing.Point(106, 252)
        Me.txtMyEmail.Name = "txtMyEmail"
        Me.txtMyEmail.Size = New System.Drawing.Size(116, 20)
        Me.txtMyEmail.TabIndex = 76
        '
        'txtMy070
        '
        Me.txtMy070.Location = New System.Drawing.Point(106, 226)
        Me.txtMy070.Name = "txtMy070"
        Me.txtMy070.Size = New System.Drawing.Size(116, 20)
        Me.txtMy070.TabIndex = 75
        '
        'txtMyEPC
        '
        Me.txtMyEPC.Location = New System.Drawing.Point(106, 200)
        Me.txtMyEPC.Name = "txtMyEPC"
        Me.txtMyEPC.Size = New System.Drawing.Size(116, 20)
        Me.txtMyEPC.TabIndex = 74
        '
        'txtMyVP
        '
        Me.txtMyVP.Location = New System.Drawing.Point(106, 174)
        Me.txtMyVP.Name = "txtMyVP"
        Me.txtMyVP.Size = New System.Drawing.Size(116, 20)
        Me.txtMyVP.TabIndex = 73
        '
        'txtMyTenTen
        '
        Me.txtMyTenTen.Location = New System.Drawing.Point(106, 148)
        Me.txtMyTenTen.Name = "txtMyTenTen"
        Me.txtMyTenTen.Size = New System.Drawing.Size(116, 20)
        Me.txtMyTenTen.TabIndex = 72
        '
        'txtMyGrid
        '
        Me.txtMyGrid.Location = New System.Drawing.Point(106, 122)
        Me.txtMyGrid.Name = "txtMyGrid"
        Me.txtMyGrid.Size = New System.Drawing.Size(116, 20)
        Me.txtMyGrid.TabIndex = 71
        '
        'txtMyCounty
        '
        Me.txtMyCounty.Location = New System.Drawing.Point(106, 96)
        Me.txtMyCounty.Name = "txtMyCounty"
        Me.txtMyCounty.Size = New System.Drawing.Size(116, 20)
        Me.txtMyCounty.TabIndex = 70
        '
        'txtMyQTH
        '
        Me.txtMyQTH.Location = New System.Drawing.Point(106, 70)
        Me.txtMyQTH.Name = "txtMyQTH"
        Me.txtMyQTH.Size = New System.Drawing.Size(116, 20)
        Me.txtMyQTH.TabIndex = 69
        '
        'txtMyName
        '
        Me.txtMyName.Location = New System.Drawing.Point(106, 44)
        Me.txtMyName.Name = "txtMyName"
        Me.txtMyName.Size = New System.Drawing.Size(116, 20)
        Me.txtMyName.TabIndex = 68
        '
        'txtMyCall
        '
        Me.txtMyCall.Location = New System.Drawing.Point(106, 18)
        Me.txtMyCall.Name = "txtMyCall"
        Me.txtMyCall.Size = New System.Drawing.Size(116, 20)
        Me.txtMyCall.TabIndex = 67
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(29, 281)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(67, 13)
        Me.Label27.TabIndex = 66
        Me.Label27.Tag = ""
        Me.Label27.Text = "<MYWEB>"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(21, 255)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(76, 13)
        Me.Label26.TabIndex = 65
        Me.Label26.Tag = ""
        Me.Label26.Text = "<MYEMAIL>"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(37, 229)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(60, 13)
        Me.Label25.TabIndex = 64
        Me.Label25.Tag = ""
        Me.Label25.Text = "<MY070>"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(34, 203)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(63, 13)
        Me.Label24.TabIndex = 63
        Me.Label24.Tag = ""
        Me.Label24.Text = "<MYEPC>"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(42, 177)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(55, 13)
        Me.Label23.TabIndex = 62
        Me.Label23.Tag = ""
        Me.Label23.Text = "<MYVP>"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(7, 151)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(89, 13)
        Me.Label20.TabIndex = 61
        Me.Label20.Tag = ""
        Me.Label20.Text = "<MYTENTEN>"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(27, 125)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(70, 13)
        Me.Label19.TabIndex = 60
        Me.Label19.Tag = ""
        Me.Label19.Text = "<MYGRID>"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(6, 99)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(90, 13)
        Me.Label18.TabIndex = 59
        Me.Label18.Tag = ""
        Me.Label18.Text = "<MYCOUNTY>"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(31, 73)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(65, 13)
        Me.Label17.TabIndex = 58
        Me.Label17.Tag = ""
        Me.Label17.Text = "<MYQTH>"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(22, 47)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(74, 13)
        Me.Label16.TabIndex = 57
        Me.Label16.Tag = ""
        Me.Label16.Text = "<MYNAME>"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(28, 21)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(69, 13)
        Me.Label15.TabIndex = 56
        Me.Label15.Tag = ""
        Me.Label15.Text = "<MYCALL>"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.MMVARISpectUpperLimit)
        Me.GroupBox4.Controls.Add(Me.MMVARISpectLowerLimit)
        Me.GroupBox4.Controls.Add(Me.Label28)
        Me.GroupBox4.Controls.Add(Me.Label14)
        Me.GroupBox4.Location = New System.Drawing.Point(390, 249)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(193, 70)
        Me.GroupBox4.TabIndex = 57
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Spectrum Frequency Limits"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(6, 22)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(71, 13)
        Me.Label14.TabIndex = 0
        Me.Label14.Text = "Lower Limit"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(104, 22)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(71, 13)
        Me.Label28.TabIndex = 1
        Me.Label28.Text = "Upper Limit"
        '
        'MMVARISpectLowerLimit
        '
        Me.MMVARISpectLowerLimit.Location = New System.Drawing.Point(19, 38)
        Me.MMVARISpectLowerLimit.Name = "MMVARISpectLowerLimit"
        Me.MMVARISpectLowerLimit.Size = New System.Drawing.Size(48, 20)
        Me.MMVARISpectLowerLimit.TabIndex = 2
        '
        'MMVARISpectUpperLimit
        '
        Me.MMVARISpectUpperLimit.Location = New System.Drawing.Point(118, 38)
        Me.MMVARISpectUpperLimit.Name = "MMVARISpectUpperLimit"
        Me.MMVARISpectUpperLimit.Size = New System.Drawing.Size(48, 20)
        Me.MMVARISpectUpperLimit.TabIndex = 3
        '
        'frmSound
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.ClientSize = New System.Drawing.Size(892, 471)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.rbIC3)
        Me.Controls.Add(Me.rbIC1)
        Me.Controls.Add(Me.rbIC2)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.btnSetMMVARIFont)
        Me.Controls.Add(Me.txtRXFontName)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.lblSetMyCallsignColor)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.lblSetCallsignColor)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.lblSetTXTextColor)
        Me.Controls.Add(Me.lblSetTXBackColor)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.lblSetRXTextColor)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.lblSetRXBackcolor)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.cboDeviceOut)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cboDeviceIn)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmSound"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "MMVARI Setup"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.pictlevel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cboDeviceIn As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cboDeviceOut As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cboMMVARIComport As System.Windows.Forms.ComboBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents chkMMVARIKeyingLineDTR As System.Windows.Forms.CheckBox
    Friend WithEvents chkMMVARIKeyingLineRTS As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rbMMVARIFSK As System.Windows.Forms.RadioButton
    Friend WithEvents rbMMVARIAFSK As System.Windows.Forms.RadioButton
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cmbMMVARIFSKPortType As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents MMVARIFskTXFreq As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lblSetRXBackcolor As System.Windows.Forms.Label
    Friend WithEvents ColorDialog As System.Windows.Forms.ColorDialog
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lblSetRXTextColor As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lblSetTXBackColor As System.Windows.Forms.Label
    Friend WithEvents lblSetTXTextColor As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents lblSetCallsignColor As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents lblSetMyCallsignColor As System.Windows.Forms.Label
    Friend WithEvents btnSetMMVARIFont As System.Windows.Forms.Button
    Friend WithEvents txtRXFontName As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents FontDialog As System.Windows.Forms.FontDialog
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents DefaultColors As System.Windows.Forms.Button
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents MColor3 As System.Windows.Forms.Label
    Friend WithEvents MColor2 As System.Windows.Forms.Label
    Friend WithEvents MColor1 As System.Windows.Forms.Label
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
    Friend WithEvents WColor4 As System.Windows.Forms.Label
    Friend WithEvents WColor3 As System.Windows.Forms.Label
    Friend WithEvents WColor2 As System.Windows.Forms.Label
    Friend WithEvents WColor1 As System.Windows.Forms.Label
    Friend WithEvents WColor0 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents pictlevel As System.Windows.Forms.PictureBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents rbIC2 As System.Windows.Forms.RadioButton
    Friend WithEvents rbIC1 As System.Windows.Forms.RadioButton
    Friend WithEvents rbIC3 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents txtMyWeb As System.Windows.Forms.TextBox
    Friend WithEvents txtMyEmail As System.Windows.Forms.TextBox
    Friend WithEvents txtMy070 As System.Windows.Forms.TextBox
    Friend WithEvents txtMyEPC As System.Windows.Forms.TextBox
    Friend WithEvents txtMyVP As System.Windows.Forms.TextBox
    Friend WithEvents txtMyTenTen As System.Windows.Forms.TextBox
    Friend WithEvents txtMyGrid As System.Windows.Forms.TextBox
    Friend WithEvents txtMyCounty As System.Windows.Forms.TextBox
    Friend WithEvents txtMyQTH As System.Windows.Forms.TextBox
    Friend WithEvents txtMyName As System.Windows.Forms.TextBox
    Friend WithEvents txtMyCall As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents MMVARISpectUpperLimit As System.Windows.Forms.TextBox
    Friend WithEvents MMVARISpectLowerLimit As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
End Class
