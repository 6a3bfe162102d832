<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ContestSetup2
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ContestSetup2))
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.ContestSetup = New System.Windows.Forms.TabPage()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.cmbcontestcategorySTATION = New System.Windows.Forms.ComboBox()
        Me.txtContestOperators = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.label5 = New System.Windows.Forms.Label()
        Me.label28 = New System.Windows.Forms.Label()
        Me.cmbContestBand = New System.Windows.Forms.ComboBox()
        Me.label6 = New System.Windows.Forms.Label()
        Me.cmbContestMode = New System.Windows.Forms.ComboBox()
        Me.txtSentExchange = New System.Windows.Forms.TextBox()
        Me.label7 = New System.Windows.Forms.Label()
        Me.label14 = New System.Windows.Forms.Label()
        Me.cmbContestCategoryOP = New System.Windows.Forms.ComboBox()
        Me.label8 = New System.Windows.Forms.Label()
        Me.cmbcontestCategoryTIME = New System.Windows.Forms.ComboBox()
        Me.label13 = New System.Windows.Forms.Label()
        Me.label9 = New System.Windows.Forms.Label()
        Me.cmbContestCategory = New System.Windows.Forms.ComboBox()
        Me.cmbcontestCategoryOVERLAY = New System.Windows.Forms.ComboBox()
        Me.label12 = New System.Windows.Forms.Label()
        Me.label10 = New System.Windows.Forms.Label()
        Me.cmbcontestcategoryTRANSMITTER = New System.Windows.Forms.ComboBox()
        Me.cmbcontestcategoryPOWER = New System.Windows.Forms.ComboBox()
        Me.label11 = New System.Windows.Forms.Label()
        Me.btnContinueContest = New System.Windows.Forms.Button()
        Me.btnStartNewContest = New System.Windows.Forms.Button()
        Me.groupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtContestMode = New System.Windows.Forms.TextBox()
        Me.label4 = New System.Windows.Forms.Label()
        Me.txtCabrilloNamE = New System.Windows.Forms.TextBox()
        Me.label3 = New System.Windows.Forms.Label()
        Me.txtDislpayName = New System.Windows.Forms.TextBox()
        Me.label2 = New System.Windows.Forms.Label()
        Me.ComboContest = New System.Windows.Forms.ComboBox()
        Me.label1 = New System.Windows.Forms.Label()
        Me.StationSetup = New System.Windows.Forms.TabPage()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.label29 = New System.Windows.Forms.Label()
        Me.TextBoxcallsignContest = New System.Windows.Forms.TextBox()
        Me.label23 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.TextBoxNameContest = New System.Windows.Forms.TextBox()
        Me.TextBoxAndressCountryContest = New System.Windows.Forms.TextBox()
        Me.label22 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.TextBoxQTHcontest = New System.Windows.Forms.TextBox()
        Me.TextBoxAndress_Postal_Code = New System.Windows.Forms.TextBox()
        Me.label21 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.TextBoxCountrycontest = New System.Windows.Forms.TextBox()
        Me.TextBoxAndressStateProvince = New System.Windows.Forms.TextBox()
        Me.label20 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.TextBoxprefixcontest = New System.Windows.Forms.TextBox()
        Me.TextBoxAndressCITY = New System.Windows.Forms.TextBox()
        Me.label19 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.TextBoxcontinentocontest = New System.Windows.Forms.TextBox()
        Me.TextBoxAndress = New System.Windows.Forms.TextBox()
        Me.label18 = New System.Windows.Forms.Label()
        Me.label24 = New System.Windows.Forms.Label()
        Me.TextBoxemailcontest = New System.Windows.Forms.TextBox()
        Me.TextBoxCertificateContest = New System.Windows.Forms.TextBox()
        Me.label17 = New System.Windows.Forms.Label()
        Me.label25 = New System.Windows.Forms.Label()
        Me.TextBoxcqzonecontest = New System.Windows.Forms.TextBox()
        Me.TextBoxCLUBcontest = New System.Windows.Forms.TextBox()
        Me.label16 = New System.Windows.Forms.Label()
        Me.label26 = New System.Windows.Forms.Label()
        Me.TextBoxituzonecontest = New System.Windows.Forms.TextBox()
        Me.TextBoxLocationcontest = New System.Windows.Forms.TextBox()
        Me.label15 = New System.Windows.Forms.Label()
        Me.label27 = New System.Windows.Forms.Label()
        Me.TextBoxlocatorcontest = New System.Windows.Forms.TextBox()
        Me.btnSaveInfo = New System.Windows.Forms.Button()
        Me.SaveFileDialog = New System.Windows.Forms.SaveFileDialog()
        Me.TabControl1.SuspendLayout()
        Me.ContestSetup.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.groupBox1.SuspendLayout()
        Me.StationSetup.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.ContestSetup)
        Me.TabControl1.Controls.Add(Me.StationSetup)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.HotTrack = True
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(577, 458)
        Me.TabControl1.TabIndex = 0
        '
        'ContestSetup
        '
        Me.ContestSetup.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.ContestSetup.Controls.Add(Me.GroupBox2)
        Me.ContestSetup.Controls.Add(Me.btnContinueContest)
        Me.ContestSetup.Controls.Add(Me.btnStartNewContest)
        Me.ContestSetup.Controls.Add(Me.groupBox1)
        Me.ContestSetup.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.ContestSetup.Location = New System.Drawing.Point(4, 24)
        Me.ContestSetup.Name = "ContestSetup"
        Me.ContestSetup.Padding = New System.Windows.Forms.Padding(3)
        Me.ContestSetup.Size = New System.Drawing.Size(569, 430)
        Me.ContestSetup.TabIndex = 0
        Me.ContestSetup.Text = "Contest Setup"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.cmbcontestcategorySTATION)
        Me.GroupBox2.Controls.Add(Me.txtContestOperators)
        Me.GroupBox2.Controls.Add(Me.Label35)
        Me.GroupBox2.Controls.Add(Me.label5)
        Me.GroupBox2.Controls.Add(Me.label28)
        Me.GroupBox2.Controls.Add(Me.cmbContestBand)
        Me.GroupBox2.Controls.Add(Me.label6)
        Me.GroupBox2.Controls.Add(Me.cmbContestMode)
        Me.GroupBox2.Controls.Add(Me.txtSentExchange)
        Me.GroupBox2.Controls.Add(Me.label7)
        Me.GroupBox2.Controls.Add(Me.label14)
        Me.GroupBox2.Controls.Add(Me.cmbContestCategoryOP)
        Me.GroupBox2.Controls.Add(Me.label8)
        Me.GroupBox2.Controls.Add(Me.cmbcontestCategoryTIME)
        Me.GroupBox2.Controls.Add(Me.label13)
        Me.GroupBox2.Controls.Add(Me.label9)
        Me.GroupBox2.Controls.Add(Me.cmbContestCategory)
        Me.GroupBox2.Controls.Add(Me.cmbcontestCategoryOVERLAY)
        Me.GroupBox2.Controls.Add(Me.label12)
        Me.GroupBox2.Controls.Add(Me.label10)
        Me.GroupBox2.Controls.Add(Me.cmbcontestcategoryTRANSMITTER)
        Me.GroupBox2.Controls.Add(Me.cmbcontestcategoryPOWER)
        Me.GroupBox2.Controls.Add(Me.label11)
        Me.GroupBox2.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.GroupBox2.Location = New System.Drawing.Point(32, 135)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(504, 242)
        Me.GroupBox2.TabIndex = 49
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Category"
        '
        'cmbcontestcategorySTATION
        '
        Me.cmbcontestcategorySTATION.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbcontestcategorySTATION.FormattingEnabled = True
        Me.cmbcontestcategorySTATION.Items.AddRange(New Object() {"DISTRIBUTED", "FIXED", "MOBILE", "PORTABLE", "ROVER", "ROVER-LIMITED", "ROVER-UNLIMITED", "EXPEDITION", "HQ", "SCHOOL", "EXPLORER"})
        Me.cmbcontestcategorySTATION.Location = New System.Drawing.Point(152, 130)
        Me.cmbcontestcategorySTATION.Name = "cmbcontestcategorySTATION"
        Me.cmbcontestcategorySTATION.Size = New System.Drawing.Size(213, 21)
        Me.cmbcontestcategorySTATION.TabIndex = 41
        '
        'txtContestOperators
        '
        Me.txtContestOperators.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtContestOperators.Location = New System.Drawing.Point(123, 215)
        Me.txtContestOperators.Name = "txtContestOperators"
        Me.txtContestOperators.Size = New System.Drawing.Size(337, 21)
        Me.txtContestOperators.TabIndex = 48
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(43, 218)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(74, 15)
        Me.Label35.TabIndex = 47
        Me.Label35.Text = "Operators:"
        '
        'label5
        '
        Me.label5.AutoSize = True
        Me.label5.Location = New System.Drawing.Point(5, 22)
        Me.label5.Name = "label5"
        Me.label5.Size = New System.Drawing.Size(105, 15)
        Me.label5.TabIndex = 24
        Me.label5.Text = "Category-Band:"
        '
        'label28
        '
        Me.label28.AutoSize = True
        Me.label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label28.Location = New System.Drawing.Point(233, 189)
        Me.label28.Name = "label28"
        Me.label28.Size = New System.Drawing.Size(202, 13)
        Me.label28.TabIndex = 46
        Me.label28.Text = "((Enter ""#"" to send serial number.)"
        '
        'cmbContestBand
        '
        Me.cmbContestBand.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbContestBand.FormattingEnabled = True
        Me.cmbContestBand.Items.AddRange(New Object() {"ALL", "1.8", "3.5", "7", "14", "21", "28", "50"})
        Me.cmbContestBand.Location = New System.Drawing.Point(152, 22)
        Me.cmbContestBand.Name = "cmbContestBand"
        Me.cmbContestBand.Size = New System.Drawing.Size(90, 21)
        Me.cmbContestBand.TabIndex = 25
        '
        'label6
        '
        Me.label6.AutoSize = True
        Me.label6.Location = New System.Drawing.Point(259, 24)
        Me.label6.Name = "label6"
        Me.label6.Size = New System.Drawing.Size(104, 15)
        Me.label6.TabIndex = 26
        Me.label6.Text = "Category-Mode"
        '
        'cmbContestMode
        '
        Me.cmbContestMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbContestMode.FormattingEnabled = True
        Me.cmbContestMode.Items.AddRange(New Object() {"CW", "SSB", "RTTY", "PSK", "DIGI", "Mixed"})
        Me.cmbContestMode.Location = New System.Drawing.Point(399, 22)
        Me.cmbContestMode.Name = "cmbContestMode"
        Me.cmbContestMode.Size = New System.Drawing.Size(90, 21)
        Me.cmbContestMode.TabIndex = 27
        '
        'txtSentExchange
        '
        Me.txtSentExchange.Location = New System.Drawing.Point(123, 185)
        Me.txtSentExchange.Name = "txtSentExchange"
        Me.txtSentExchange.Size = New System.Drawing.Size(100, 21)
        Me.txtSentExchange.TabIndex = 43
        '
        'label7
        '
        Me.label7.AutoSize = True
        Me.label7.Location = New System.Drawing.Point(5, 50)
        Me.label7.Name = "label7"
        Me.label7.Size = New System.Drawing.Size(128, 15)
        Me.label7.TabIndex = 28
        Me.label7.Text = "Category-Operator:"
        '
        'label14
        '
        Me.label14.AutoSize = True
        Me.label14.Location = New System.Drawing.Point(10, 188)
        Me.label14.Name = "label14"
        Me.label14.Size = New System.Drawing.Size(107, 15)
        Me.label14.TabIndex = 42
        Me.label14.Text = "Sent Exchange:"
        '
        'cmbContestCategoryOP
        '
        Me.cmbContestCategoryOP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbContestCategoryOP.FormattingEnabled = True
        Me.cmbContestCategoryOP.Items.AddRange(New Object() {"SINGLE-OP", "MULTI-OP", "CHECKLOG"})
        Me.cmbContestCategoryOP.Location = New System.Drawing.Point(152, 49)
        Me.cmbContestCategoryOP.Name = "cmbContestCategoryOP"
        Me.cmbContestCategoryOP.Size = New System.Drawing.Size(90, 21)
        Me.cmbContestCategoryOP.TabIndex = 29
        '
        'label8
        '
        Me.label8.AutoSize = True
        Me.label8.Location = New System.Drawing.Point(259, 51)
        Me.label8.Name = "label8"
        Me.label8.Size = New System.Drawing.Size(100, 15)
        Me.label8.TabIndex = 30
        Me.label8.Text = "Category-Time"
        '
        'cmbcontestCategoryTIME
        '
        Me.cmbcontestCategoryTIME.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbcontestCategoryTIME.FormattingEnabled = True
        Me.cmbcontestCategoryTIME.Items.AddRange(New Object() {"6-HOURS", "8-HOURS", "12-HOURS", "24-HOURS"})
        Me.cmbcontestCategoryTIME.Location = New System.Drawing.Point(399, 49)
        Me.cmbcontestCategoryTIME.Name = "cmbcontestCategoryTIME"
        Me.cmbcontestCategoryTIME.Size = New System.Drawing.Size(90, 21)
        Me.cmbcontestCategoryTIME.TabIndex = 31
        '
        'label13
        '
        Me.label13.AutoSize = True
        Me.label13.Location = New System.Drawing.Point(5, 129)
        Me.label13.Name = "label13"
        Me.label13.Size = New System.Drawing.Size(117, 15)
        Me.label13.TabIndex = 40
        Me.label13.Text = "Category-Station:"
        '
        'label9
        '
        Me.label9.AutoSize = True
        Me.label9.Location = New System.Drawing.Point(5, 77)
        Me.label9.Name = "label9"
        Me.label9.Size = New System.Drawing.Size(119, 15)
        Me.label9.TabIndex = 32
        Me.label9.Text = "Category-Overlay:"
        '
        'cmbContestCategory
        '
        Me.cmbContestCategory.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbContestCategory.FormattingEnabled = True
        Me.cmbContestCategory.Items.AddRange(New Object() {"ASSISTED", "NON-ASSISTED"})
        Me.cmbContestCategory.Location = New System.Drawing.Point(399, 103)
        Me.cmbContestCategory.Name = "cmbContestCategory"
        Me.cmbContestCategory.Size = New System.Drawing.Size(90, 21)
        Me.cmbContestCategory.TabIndex = 39
        '
        'cmbcontestCategoryOVERLAY
        '
        Me.cmbcontestCategoryOVERLAY.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbcontestCategoryOVERLAY.FormattingEnabled = True
        Me.cmbcontestCategoryOVERLAY.Items.AddRange(New Object() {"CLASSIC", "YOUTH", "ROOKIE", "NOVICE-TECH", "TB-WIRES", "YL"})
        Me.cmbcontestCategoryOVERLAY.Location = New System.Drawing.Point(152, 76)
        Me.cmbcontestCategoryOVERLAY.Name = "cmbcontestCategoryOVERLAY"
        Me.cmbcontestCategoryOVERLAY.Size = New System.Drawing.Size(90, 21)
        Me.cmbcontestCategoryOVERLAY.TabIndex = 33
        '
        'label12
        '
        Me.label12.AutoSize = True
        Me.label12.Location = New System.Drawing.Point(257, 104)
        Me.label12.Name = "label12"
        Me.label12.Size = New System.Drawing.Size(136, 15)
        Me.label12.TabIndex = 38
        Me.label12.Text = "Category-Assistance"
        '
        'label10
        '
        Me.label10.AutoSize = True
        Me.label10.Location = New System.Drawing.Point(257, 78)
        Me.label10.Name = "label10"
        Me.label10.Size = New System.Drawing.Size(108, 15)
        Me.label10.TabIndex = 34
        Me.label10.Text = "Category-Power"
        '
        'cmbcontestcategoryTRANSMITTER
        '
        Me.cmbcontestcategoryTRANSMITTER.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbcontestcategoryTRANSMITTER.FormattingEnabled = True
        Me.cmbcontestcategoryTRANSMITTER.Items.AddRange(New Object() {"UNLIMITED", "ONE", "TWO", "LIMITED", "SWL"})
        Me.cmbcontestcategoryTRANSMITTER.Location = New System.Drawing.Point(152, 103)
        Me.cmbcontestcategoryTRANSMITTER.Name = "cmbcontestcategoryTRANSMITTER"
        Me.cmbcontestcategoryTRANSMITTER.Size = New System.Drawing.Size(90, 21)
        Me.cmbcontestcategoryTRANSMITTER.TabIndex = 37
        '
        'cmbcontestcategoryPOWER
        '
        Me.cmbcontestcategoryPOWER.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbcontestcategoryPOWER.FormattingEnabled = True
        Me.cmbcontestcategoryPOWER.Items.AddRange(New Object() {"HIGH", "LOW", "QRP"})
        Me.cmbcontestcategoryPOWER.Location = New System.Drawing.Point(399, 76)
        Me.cmbcontestcategoryPOWER.Name = "cmbcontestcategoryPOWER"
        Me.cmbcontestcategoryPOWER.Size = New System.Drawing.Size(90, 21)
        Me.cmbcontestcategoryPOWER.TabIndex = 35
        '
        'label11
        '
        Me.label11.AutoSize = True
        Me.label11.Location = New System.Drawing.Point(5, 104)
        Me.label11.Name = "label11"
        Me.label11.Size = New System.Drawing.Size(145, 15)
        Me.label11.TabIndex = 36
        Me.label11.Text = "Category-Transmitter:"
        '
        'btnContinueContest
        '
        Me.btnContinueContest.BackColor = System.Drawing.Color.Coral
        Me.btnContinueContest.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnContinueContest.Location = New System.Drawing.Point(282, 377)
        Me.btnContinueContest.Name = "btnContinueContest"
        Me.btnContinueContest.Size = New System.Drawing.Size(152, 47)
        Me.btnContinueContest.TabIndex = 45
        Me.btnContinueContest.Text = "Continue Current Contest"
        Me.btnContinueContest.UseVisualStyleBackColor = False
        '
        'btnStartNewContest
        '
        Me.btnStartNewContest.BackColor = System.Drawing.Color.Coral
        Me.btnStartNewContest.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnStartNewContest.Location = New System.Drawing.Point(135, 377)
        Me.btnStartNewContest.Name = "btnStartNewContest"
        Me.btnStartNewContest.Size = New System.Drawing.Size(125, 47)
        Me.btnStartNewContest.TabIndex = 44
        Me.btnStartNewContest.Text = "Start New Contest"
        Me.btnStartNewContest.UseVisualStyleBackColor = False
        '
        'groupBox1
        '
        Me.groupBox1.Controls.Add(Me.txtContestMode)
        Me.groupBox1.Controls.Add(Me.label4)
        Me.groupBox1.Controls.Add(Me.txtCabrilloNamE)
        Me.groupBox1.Controls.Add(Me.label3)
        Me.groupBox1.Controls.Add(Me.txtDislpayName)
        Me.groupBox1.Controls.Add(Me.label2)
        Me.groupBox1.Controls.Add(Me.ComboContest)
        Me.groupBox1.Controls.Add(Me.label1)
        Me.groupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.groupBox1.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.groupBox1.Location = New System.Drawing.Point(50, 17)
        Me.groupBox1.Name = "groupBox1"
        Me.groupBox1.Size = New System.Drawing.Size(473, 118)
        Me.groupBox1.TabIndex = 1
        Me.groupBox1.TabStop = False
        Me.groupBox1.Text = "Contest Selection"
        '
        'txtContestMode
        '
        Me.txtContestMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtContestMode.Location = New System.Drawing.Point(367, 75)
        Me.txtContestMode.Name = "txtContestMode"
        Me.txtContestMode.Size = New System.Drawing.Size(100, 20)
        Me.txtContestMode.TabIndex = 7
        Me.txtContestMode.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'label4
        '
        Me.label4.AutoSize = True
        Me.label4.Location = New System.Drawing.Point(369, 57)
        Me.label4.Name = "label4"
        Me.label4.Size = New System.Drawing.Size(95, 15)
        Me.label4.TabIndex = 6
        Me.label4.Text = "Contest Mode"
        '
        'txtCabrilloNamE
        '
        Me.txtCabrilloNamE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCabrilloNamE.Location = New System.Drawing.Point(232, 75)
        Me.txtCabrilloNamE.Name = "txtCabrilloNamE"
        Me.txtCabrilloNamE.Size = New System.Drawing.Size(129, 20)
        Me.txtCabrilloNamE.TabIndex = 5
        Me.txtCabrilloNamE.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'label3
        '
        Me.label3.AutoSize = True
        Me.label3.Location = New System.Drawing.Point(256, 57)
        Me.label3.Name = "label3"
        Me.label3.Size = New System.Drawing.Size(99, 15)
        Me.label3.TabIndex = 4
        Me.label3.Text = "Cabrillo Name"
        '
        'txtDislpayName
        '
        Me.txtDislpayName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDislpayName.Location = New System.Drawing.Point(6, 75)
        Me.txtDislpayName.Name = "txtDislpayName"
        Me.txtDislpayName.Size = New System.Drawing.Size(220, 20)
        Me.txtDislpayName.TabIndex = 3
        Me.txtDislpayName.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'label2
        '
        Me.label2.AutoSize = True
        Me.label2.Location = New System.Drawing.Point(63, 57)
        Me.label2.Name = "label2"
        Me.label2.Size = New System.Drawing.Size(132, 15)
        Me.label2.TabIndex = 2
        Me.label2.Text = "Contest Description"
        '
        'ComboContest
        '
        Me.ComboContest.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboContest.FormattingEnabled = True
        Me.ComboContest.Location = New System.Drawing.Point(152, 31)
        Me.ComboContest.Name = "ComboContest"
        Me.ComboContest.Size = New System.Drawing.Size(145, 21)
        Me.ComboContest.TabIndex = 1
        '
        'label1
        '
        Me.label1.AutoSize = True
        Me.label1.Location = New System.Drawing.Point(181, 13)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(99, 15)
        Me.label1.TabIndex = 0
        Me.label1.Text = "Select Contest"
        '
        'StationSetup
        '
        Me.StationSetup.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.StationSetup.Controls.Add(Me.GroupBox3)
        Me.StationSetup.Controls.Add(Me.btnSaveInfo)
        Me.StationSetup.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.StationSetup.Location = New System.Drawing.Point(4, 24)
        Me.StationSetup.Name = "StationSetup"
        Me.StationSetup.Padding = New System.Windows.Forms.Padding(3)
        Me.StationSetup.Size = New System.Drawing.Size(569, 430)
        Me.StationSetup.TabIndex = 1
        Me.StationSetup.Text = "Contest Station Setup"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.label29)
        Me.GroupBox3.Controls.Add(Me.TextBoxcallsignContest)
        Me.GroupBox3.Controls.Add(Me.label23)
        Me.GroupBox3.Controls.Add(Me.Label34)
        Me.GroupBox3.Controls.Add(Me.TextBoxNameContest)
        Me.GroupBox3.Controls.Add(Me.TextBoxAndressCountryContest)
        Me.GroupBox3.Controls.Add(Me.label22)
        Me.GroupBox3.Controls.Add(Me.Label33)
        Me.GroupBox3.Controls.Add(Me.TextBoxQTHcontest)
        Me.GroupBox3.Controls.Add(Me.TextBoxAndress_Postal_Code)
        Me.GroupBox3.Controls.Add(Me.label21)
        Me.GroupBox3.Controls.Add(Me.Label32)
        Me.GroupBox3.Controls.Add(Me.TextBoxCountrycontest)
        Me.GroupBox3.Controls.Add(Me.TextBoxAndressStateProvince)
        Me.GroupBox3.Controls.Add(Me.label20)
        Me.GroupBox3.Controls.Add(Me.Label31)
        Me.GroupBox3.Controls.Add(Me.TextBoxprefixcontest)
        Me.GroupBox3.Controls.Add(Me.TextBoxAndressCITY)
        Me.GroupBox3.Controls.Add(Me.label19)
        Me.GroupBox3.Controls.Add(Me.Label30)
        Me.GroupBox3.Controls.Add(Me.TextBoxcontinentocontest)
        Me.GroupBox3.Controls.Add(Me.TextBoxAndress)
        Me.GroupBox3.Controls.Add(Me.label18)
        Me.GroupBox3.Controls.Add(Me.label24)
        Me.GroupBox3.Controls.Add(Me.TextBoxemailcontest)
        Me.GroupBox3.Controls.Add(Me.TextBoxCertificateContest)
        Me.GroupBox3.Controls.Add(Me.label17)
        Me.GroupBox3.Controls.Add(Me.label25)
        Me.GroupBox3.Controls.Add(Me.TextBoxcqzonecontest)
        Me.GroupBox3.Controls.Add(Me.TextBoxCLUBcontest)
        Me.GroupBox3.Controls.Add(Me.label16)
        Me.GroupBox3.Controls.Add(Me.label26)
        Me.GroupBox3.Controls.Add(Me.TextBoxituzonecontest)
        Me.GroupBox3.Controls.Add(Me.TextBoxLocationcontest)
        Me.GroupBox3.Controls.Add(Me.label15)
        Me.GroupBox3.Controls.Add(Me.label27)
        Me.GroupBox3.Controls.Add(Me.TextBoxlocatorcontest)
        Me.GroupBox3.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.GroupBox3.Location = New System.Drawing.Point(5, 37)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(558, 311)
        Me.GroupBox3.TabIndex = 94
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Settin For Cabrillo"
        '
        'label29
        '
        Me.label29.AutoSize = True
        Me.label29.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label29.ForeColor = System.Drawing.Color.OrangeRed
        Me.label29.Location = New System.Drawing.Point(56, 25)
        Me.label29.Name = "label29"
        Me.label29.Size = New System.Drawing.Size(443, 20)
        Me.label29.TabIndex = 92
        Me.label29.Text = "This information is used for filling out Cabrillo Header. "
        '
        'TextBoxcallsignContest
        '
        Me.TextBoxcallsignContest.Location = New System.Drawing.Point(81, 59)
        Me.TextBoxcallsignContest.Name = "TextBoxcallsignContest"
        Me.TextBoxcallsignContest.Size = New System.Drawing.Size(145, 21)
        Me.TextBoxcallsignContest.TabIndex = 56
        '
        'label23
        '
        Me.label23.AutoSize = True
        Me.label23.Location = New System.Drawing.Point(9, 62)
        Me.label23.Name = "label23"
        Me.label23.Size = New System.Drawing.Size(69, 15)
        Me.label23.TabIndex = 57
        Me.label23.Text = "Call Sign:"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(242, 278)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(115, 15)
        Me.Label34.TabIndex = 91
        Me.Label34.Text = "Andress-Country:"
        '
        'TextBoxNameContest
        '
        Me.TextBoxNameContest.Location = New System.Drawing.Point(60, 86)
        Me.TextBoxNameContest.Name = "TextBoxNameContest"
        Me.TextBoxNameContest.Size = New System.Drawing.Size(166, 21)
        Me.TextBoxNameContest.TabIndex = 58
        '
        'TextBoxAndressCountryContest
        '
        Me.TextBoxAndressCountryContest.Location = New System.Drawing.Point(362, 275)
        Me.TextBoxAndressCountryContest.Name = "TextBoxAndressCountryContest"
        Me.TextBoxAndressCountryContest.Size = New System.Drawing.Size(188, 21)
        Me.TextBoxAndressCountryContest.TabIndex = 90
        '
        'label22
        '
        Me.label22.AutoSize = True
        Me.label22.Location = New System.Drawing.Point(9, 89)
        Me.label22.Name = "label22"
        Me.label22.Size = New System.Drawing.Size(49, 15)
        Me.label22.TabIndex = 59
        Me.label22.Text = "Name:"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(242, 251)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(144, 15)
        Me.Label33.TabIndex = 89
        Me.Label33.Text = "Andress-Postal Code:"
        '
        'TextBoxQTHcontest
        '
        Me.TextBoxQTHcontest.Location = New System.Drawing.Point(60, 113)
        Me.TextBoxQTHcontest.Name = "TextBoxQTHcontest"
        Me.TextBoxQTHcontest.Size = New System.Drawing.Size(166, 21)
        Me.TextBoxQTHcontest.TabIndex = 60
        '
        'TextBoxAndress_Postal_Code
        '
        Me.TextBoxAndress_Postal_Code.Location = New System.Drawing.Point(387, 248)
        Me.TextBoxAndress_Postal_Code.Name = "TextBoxAndress_Postal_Code"
        Me.TextBoxAndress_Postal_Code.Size = New System.Drawing.Size(163, 21)
        Me.TextBoxAndress_Postal_Code.TabIndex = 88
        '
        'label21
        '
        Me.label21.AutoSize = True
        Me.label21.Location = New System.Drawing.Point(9, 116)
        Me.label21.Name = "label21"
        Me.label21.Size = New System.Drawing.Size(39, 15)
        Me.label21.TabIndex = 61
        Me.label21.Text = "QTH:"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(242, 224)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(160, 15)
        Me.Label32.TabIndex = 87
        Me.Label32.Text = "Andress-State-Province:"
        '
        'TextBoxCountrycontest
        '
        Me.TextBoxCountrycontest.Location = New System.Drawing.Point(69, 140)
        Me.TextBoxCountrycontest.Name = "TextBoxCountrycontest"
        Me.TextBoxCountrycontest.Size = New System.Drawing.Size(157, 21)
        Me.TextBoxCountrycontest.TabIndex = 62
        '
        'TextBoxAndressStateProvince
        '
        Me.TextBoxAndressStateProvince.Location = New System.Drawing.Point(402, 221)
        Me.TextBoxAndressStateProvince.Name = "TextBoxAndressStateProvince"
        Me.TextBoxAndressStateProvince.Size = New System.Drawing.Size(148, 21)
        Me.TextBoxAndressStateProvince.TabIndex = 86
        '
        'label20
        '
        Me.label20.AutoSize = True
        Me.label20.Location = New System.Drawing.Point(9, 143)
        Me.label20.Name = "label20"
        Me.label20.Size = New System.Drawing.Size(59, 15)
        Me.label20.TabIndex = 63
        Me.label20.Text = "Country:"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(242, 197)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(90, 15)
        Me.Label31.TabIndex = 85
        Me.Label31.Text = "Andress-City:"
        '
        'TextBoxprefixcontest
        '
        Me.TextBoxprefixcontest.Location = New System.Drawing.Point(69, 167)
        Me.TextBoxprefixcontest.Name = "TextBoxprefixcontest"
        Me.TextBoxprefixcontest.Size = New System.Drawing.Size(67, 21)
        Me.TextBoxprefixcontest.TabIndex = 64
        '
        'TextBoxAndressCITY
        '
        Me.TextBoxAndressCITY.Location = New System.Drawing.Point(338, 194)
        Me.TextBoxAndressCITY.Name = "TextBoxAndressCITY"
        Me.TextBoxAndressCITY.Size = New System.Drawing.Size(212, 21)
        Me.TextBoxAndressCITY.TabIndex = 84
        '
        'label19
        '
        Me.label19.AutoSize = True
        Me.label19.Location = New System.Drawing.Point(9, 170)
        Me.label19.Name = "label19"
        Me.label19.Size = New System.Drawing.Size(48, 15)
        Me.label19.TabIndex = 65
        Me.label19.Text = "Prefix:"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(242, 170)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(62, 15)
        Me.Label30.TabIndex = 83
        Me.Label30.Text = "Andress:"
        '
        'TextBoxcontinentocontest
        '
        Me.TextBoxcontinentocontest.Location = New System.Drawing.Point(83, 194)
        Me.TextBoxcontinentocontest.Name = "TextBoxcontinentocontest"
        Me.TextBoxcontinentocontest.Size = New System.Drawing.Size(135, 21)
        Me.TextBoxcontinentocontest.TabIndex = 66
        '
        'TextBoxAndress
        '
        Me.TextBoxAndress.Location = New System.Drawing.Point(310, 167)
        Me.TextBoxAndress.Name = "TextBoxAndress"
        Me.TextBoxAndress.Size = New System.Drawing.Size(240, 21)
        Me.TextBoxAndress.TabIndex = 82
        '
        'label18
        '
        Me.label18.AutoSize = True
        Me.label18.Location = New System.Drawing.Point(9, 197)
        Me.label18.Name = "label18"
        Me.label18.Size = New System.Drawing.Size(72, 15)
        Me.label18.TabIndex = 67
        Me.label18.Text = "Continent:"
        '
        'label24
        '
        Me.label24.AutoSize = True
        Me.label24.Location = New System.Drawing.Point(242, 143)
        Me.label24.Name = "label24"
        Me.label24.Size = New System.Drawing.Size(76, 15)
        Me.label24.TabIndex = 81
        Me.label24.Text = "Certificate:"
        '
        'TextBoxemailcontest
        '
        Me.TextBoxemailcontest.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxemailcontest.Location = New System.Drawing.Point(87, 221)
        Me.TextBoxemailcontest.Name = "TextBoxemailcontest"
        Me.TextBoxemailcontest.Size = New System.Drawing.Size(149, 21)
        Me.TextBoxemailcontest.TabIndex = 68
        '
        'TextBoxCertificateContest
        '
        Me.TextBoxCertificateContest.Location = New System.Drawing.Point(351, 140)
        Me.TextBoxCertificateContest.Name = "TextBoxCertificateContest"
        Me.TextBoxCertificateContest.Size = New System.Drawing.Size(69, 21)
        Me.TextBoxCertificateContest.TabIndex = 80
        '
        'label17
        '
        Me.label17.AutoSize = True
        Me.label17.Location = New System.Drawing.Point(9, 224)
        Me.label17.Name = "label17"
        Me.label17.Size = New System.Drawing.Size(81, 15)
        Me.label17.TabIndex = 69
        Me.label17.Text = "Your Email:"
        '
        'label25
        '
        Me.label25.AutoSize = True
        Me.label25.Location = New System.Drawing.Point(242, 116)
        Me.label25.Name = "label25"
        Me.label25.Size = New System.Drawing.Size(40, 15)
        Me.label25.TabIndex = 79
        Me.label25.Text = "Club:"
        '
        'TextBoxcqzonecontest
        '
        Me.TextBoxcqzonecontest.Location = New System.Drawing.Point(91, 248)
        Me.TextBoxcqzonecontest.Name = "TextBoxcqzonecontest"
        Me.TextBoxcqzonecontest.Size = New System.Drawing.Size(57, 21)
        Me.TextBoxcqzonecontest.TabIndex = 70
        '
        'TextBoxCLUBcontest
        '
        Me.TextBoxCLUBcontest.Location = New System.Drawing.Point(351, 113)
        Me.TextBoxCLUBcontest.Name = "TextBoxCLUBcontest"
        Me.TextBoxCLUBcontest.Size = New System.Drawing.Size(199, 21)
        Me.TextBoxCLUBcontest.TabIndex = 78
        '
        'label16
        '
        Me.label16.AutoSize = True
        Me.label16.Location = New System.Drawing.Point(9, 251)
        Me.label16.Name = "label16"
        Me.label16.Size = New System.Drawing.Size(66, 15)
        Me.label16.TabIndex = 71
        Me.label16.Text = "CQ Zone:"
        '
        'label26
        '
        Me.label26.AutoSize = True
        Me.label26.Location = New System.Drawing.Point(242, 89)
        Me.label26.Name = "label26"
        Me.label26.Size = New System.Drawing.Size(66, 15)
        Me.label26.TabIndex = 77
        Me.label26.Text = "Location:"
        '
        'TextBoxituzonecontest
        '
        Me.TextBoxituzonecontest.Location = New System.Drawing.Point(91, 275)
        Me.TextBoxituzonecontest.Name = "TextBoxituzonecontest"
        Me.TextBoxituzonecontest.Size = New System.Drawing.Size(57, 21)
        Me.TextBoxituzonecontest.TabIndex = 72
        '
        'TextBoxLocationcontest
        '
        Me.TextBoxLocationcontest.Location = New System.Drawing.Point(351, 86)
        Me.TextBoxLocationcontest.Name = "TextBoxLocationcontest"
        Me.TextBoxLocationcontest.Size = New System.Drawing.Size(127, 21)
        Me.TextBoxLocationcontest.TabIndex = 76
        '
        'label15
        '
        Me.label15.AutoSize = True
        Me.label15.Location = New System.Drawing.Point(9, 278)
        Me.label15.Name = "label15"
        Me.label15.Size = New System.Drawing.Size(69, 15)
        Me.label15.TabIndex = 73
        Me.label15.Text = "ITU Zone:"
        '
        'label27
        '
        Me.label27.AutoSize = True
        Me.label27.Location = New System.Drawing.Point(242, 62)
        Me.label27.Name = "label27"
        Me.label27.Size = New System.Drawing.Size(59, 15)
        Me.label27.TabIndex = 75
        Me.label27.Text = "Locator:"
        '
        'TextBoxlocatorcontest
        '
        Me.TextBoxlocatorcontest.Location = New System.Drawing.Point(351, 59)
        Me.TextBoxlocatorcontest.Name = "TextBoxlocatorcontest"
        Me.TextBoxlocatorcontest.Size = New System.Drawing.Size(127, 21)
        Me.TextBoxlocatorcontest.TabIndex = 74
        '
        'btnSaveInfo
        '
        Me.btnSaveInfo.BackColor = System.Drawing.Color.Coral
        Me.btnSaveInfo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnSaveInfo.Image = CType(resources.GetObject("btnSaveInfo.Image"), System.Drawing.Image)
        Me.btnSaveInfo.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSaveInfo.Location = New System.Drawing.Point(249, 354)
        Me.btnSaveInfo.Name = "btnSaveInfo"
        Me.btnSaveInfo.Size = New System.Drawing.Size(70, 39)
        Me.btnSaveInfo.TabIndex = 93
        Me.btnSaveInfo.Text = "Save"
        Me.btnSaveInfo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSaveInfo.UseVisualStyleBackColor = False
        '
        'SaveFileDialog
        '
        '
        'ContestSetup2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.ClientSize = New System.Drawing.Size(577, 458)
        Me.Controls.Add(Me.TabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "ContestSetup2"
        Me.Text = "ContestSetup"
        Me.TabControl1.ResumeLayout(False)
        Me.ContestSetup.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.groupBox1.ResumeLayout(False)
        Me.groupBox1.PerformLayout()
        Me.StationSetup.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents ContestSetup As System.Windows.Forms.TabPage
    Private WithEvents label28 As System.Windows.Forms.Label
    Private WithEvents btnContinueContest As System.Windows.Forms.Button
    Private WithEvents btnStartNewContest As System.Windows.Forms.Button
    Private WithEvents txtSentExchange As System.Windows.Forms.TextBox
    Private WithEvents label14 As System.Windows.Forms.Label
    Private WithEvents cmbcontestcategorySTATION As System.Windows.Forms.ComboBox
    Private WithEvents label13 As System.Windows.Forms.Label
    Private WithEvents cmbContestCategory As System.Windows.Forms.ComboBox
    Private WithEvents label12 As System.Windows.Forms.Label
    Private WithEvents cmbcontestcategoryTRANSMITTER As System.Windows.Forms.ComboBox
    Private WithEvents label11 As System.Windows.Forms.Label
    Private WithEvents cmbcontestcategoryPOWER As System.Windows.Forms.ComboBox
    Private WithEvents label10 As System.Windows.Forms.Label
    Private WithEvents cmbcontestCategoryOVERLAY As System.Windows.Forms.ComboBox
    Private WithEvents label9 As System.Windows.Forms.Label
    Private WithEvents cmbcontestCategoryTIME As System.Windows.Forms.ComboBox
    Private WithEvents label8 As System.Windows.Forms.Label
    Private WithEvents cmbContestCategoryOP As System.Windows.Forms.ComboBox
    Private WithEvents label7 As System.Windows.Forms.Label
    Private WithEvents cmbContestMode As System.Windows.Forms.ComboBox
    Private WithEvents label6 As System.Windows.Forms.Label
    Private WithEvents cmbContestBand As System.Windows.Forms.ComboBox
    Private WithEvents label5 As System.Windows.Forms.Label
    Private WithEvents groupBox1 As System.Windows.Forms.GroupBox
    Private WithEvents txtContestMode As System.Windows.Forms.TextBox
    Private WithEvents label4 As System.Windows.Forms.Label
    Private WithEvents txtCabrilloNamE As System.Windows.Forms.TextBox
    Private WithEvents label3 As System.Windows.Forms.Label
    Private WithEvents txtDislpayName As System.Windows.Forms.TextBox
    Private WithEvents label2 As System.Windows.Forms.Label
    Private WithEvents ComboContest As System.Windows.Forms.ComboBox
    Private WithEvents label1 As System.Windows.Forms.Label
    Friend WithEvents StationSetup As System.Windows.Forms.TabPage
    Private WithEvents btnSaveInfo As System.Windows.Forms.Button
    Private WithEvents label29 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents TextBoxAndressCountryContest As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents TextBoxAndress_Postal_Code As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents TextBoxAndressStateProvince As System.Windows.Forms.TextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents TextBoxAndressCITY As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents TextBoxAndress As System.Windows.Forms.TextBox
    Friend WithEvents label24 As System.Windows.Forms.Label
    Friend WithEvents TextBoxCertificateContest As System.Windows.Forms.TextBox
    Friend WithEvents label25 As System.Windows.Forms.Label
    Friend WithEvents TextBoxCLUBcontest As System.Windows.Forms.TextBox
    Friend WithEvents label26 As System.Windows.Forms.Label
    Friend WithEvents TextBoxLocationcontest As System.Windows.Forms.TextBox
    Friend WithEvents label27 As System.Windows.Forms.Label
    Friend WithEvents TextBoxlocatorcontest As System.Windows.Forms.TextBox
    Friend WithEvents label15 As System.Windows.Forms.Label
    Friend WithEvents TextBoxituzonecontest As System.Windows.Forms.TextBox
    Friend WithEvents label16 As System.Windows.Forms.Label
    Friend WithEvents TextBoxcqzonecontest As System.Windows.Forms.TextBox
    Friend WithEvents label17 As System.Windows.Forms.Label
    Friend WithEvents TextBoxemailcontest As System.Windows.Forms.TextBox
    Friend WithEvents label18 As System.Windows.Forms.Label
    Friend WithEvents TextBoxcontinentocontest As System.Windows.Forms.TextBox
    Friend WithEvents label19 As System.Windows.Forms.Label
    Friend WithEvents TextBoxprefixcontest As System.Windows.Forms.TextBox
    Friend WithEvents label20 As System.Windows.Forms.Label
    Friend WithEvents TextBoxCountrycontest As System.Windows.Forms.TextBox
    Friend WithEvents label21 As System.Windows.Forms.Label
    Friend WithEvents TextBoxQTHcontest As System.Windows.Forms.TextBox
    Friend WithEvents label22 As System.Windows.Forms.Label
    Friend WithEvents TextBoxNameContest As System.Windows.Forms.TextBox
    Friend WithEvents label23 As System.Windows.Forms.Label
    Friend WithEvents TextBoxcallsignContest As System.Windows.Forms.TextBox
    Friend WithEvents SaveFileDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents txtContestOperators As System.Windows.Forms.TextBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
End Class
