Partial Class config
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(config))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPageBasic = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel6 = New System.Windows.Forms.TableLayoutPanel()
        Me.cbEnableCWID_QSO = New System.Windows.Forms.CheckBox()
        Me.cbEnableCWID = New System.Windows.Forms.CheckBox()
        Me.cboDeviceOut1 = New System.Windows.Forms.ComboBox()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.cboDeviceIn1 = New System.Windows.Forms.ComboBox()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.cboRTSDTR = New System.Windows.Forms.ComboBox()
        Me.cboPTT1 = New System.Windows.Forms.ComboBox()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.udTXRate1 = New System.Windows.Forms.NumericUpDown()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.txtrfout1 = New System.Windows.Forms.TextBox()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.txtAntHeight1 = New System.Windows.Forms.TextBox()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.txtGain1 = New System.Windows.Forms.TextBox()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.cboBand1 = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.edcwid = New System.Windows.Forms.TextBox()
        Me.cboAntDir1 = New System.Windows.Forms.ComboBox()
        Me.txtAltitude1 = New System.Windows.Forms.TextBox()
        Me.edcall = New System.Windows.Forms.TextBox()
        Me.txtgrid1 = New System.Windows.Forms.TextBox()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.lblCalculateGrid = New System.Windows.Forms.Label()
        Me.lblEstimateGrid = New System.Windows.Forms.Label()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.udTxFreq = New System.Windows.Forms.NumericUpDown()
        Me.cbStartMinimized = New System.Windows.Forms.CheckBox()
        Me.TabPageAdvanced = New System.Windows.Forms.TabPage()
        Me.rbMixerSmall = New System.Windows.Forms.RadioButton()
        Me.rbMixerNormal = New System.Windows.Forms.RadioButton()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.udbusy = New System.Windows.Forms.NumericUpDown()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cbDCD = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
        Me.rbWFFast = New System.Windows.Forms.RadioButton()
        Me.rbWFSlow = New System.Windows.Forms.RadioButton()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.udAFCWdith = New System.Windows.Forms.NumericUpDown()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.udwfheight = New System.Windows.Forms.NumericUpDown()
        Me.rbScanLower = New System.Windows.Forms.RadioButton()
        Me.rbScanUpper = New System.Windows.Forms.RadioButton()
        Me.rbNormalScan = New System.Windows.Forms.RadioButton()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.udSelfDelay = New System.Windows.Forms.NumericUpDown()
        Me.cbEnableMarquee = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cbwatchdog = New System.Windows.Forms.CheckBox()
        Me.cbShowUTC = New System.Windows.Forms.CheckBox()
        Me.upwatchdog = New System.Windows.Forms.NumericUpDown()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.udSquelchResponse = New System.Windows.Forms.TrackBar()
        Me.rbMediumSQ = New System.Windows.Forms.RadioButton()
        Me.rbSlowSQ = New System.Windows.Forms.RadioButton()
        Me.rbFastSQ = New System.Windows.Forms.RadioButton()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.udPALPF = New System.Windows.Forms.NumericUpDown()
        Me.cboPal = New System.Windows.Forms.ComboBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.spnAverage = New System.Windows.Forms.NumericUpDown()
        Me.spnClip = New System.Windows.Forms.NumericUpDown()
        Me.spnMaxScale = New System.Windows.Forms.NumericUpDown()
        Me.rbLog = New System.Windows.Forms.RadioButton()
        Me.rbRoot = New System.Windows.Forms.RadioButton()
        Me.cboWebMap = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TabPagePersonal = New System.Windows.Forms.TabPage()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.edFirstName = New System.Windows.Forms.TextBox()
        Me.edLastName = New System.Windows.Forms.TextBox()
        Me.edCounty = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.edAddress = New System.Windows.Forms.TextBox()
        Me.edCity = New System.Windows.Forms.TextBox()
        Me.edState = New System.Windows.Forms.TextBox()
        Me.edZip = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.edTenTen = New System.Windows.Forms.TextBox()
        Me.edVP = New System.Windows.Forms.TextBox()
        Me.edEPC = New System.Windows.Forms.TextBox()
        Me.edP070 = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.edEmail = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.edWeb = New System.Windows.Forms.TextBox()
        Me.gbRadio = New System.Windows.Forms.GroupBox()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.txtCommander = New System.Windows.Forms.TextBox()
        Me.rbCommander = New System.Windows.Forms.RadioButton()
        Me.cbAutoStart = New System.Windows.Forms.CheckBox()
        Me.cbActivePTT = New System.Windows.Forms.CheckBox()
        Me.TabPageAlert = New System.Windows.Forms.TabPage()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.gbWaveFile = New System.Windows.Forms.GroupBox()
        Me.txtAlertWaveFile = New System.Windows.Forms.TextBox()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.btnBrowse = New System.Windows.Forms.Button()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.btnTest = New System.Windows.Forms.Button()
        Me.gbComPort = New System.Windows.Forms.GroupBox()
        Me.cbAlertDTR = New System.Windows.Forms.CheckBox()
        Me.cbAlertRTS = New System.Windows.Forms.CheckBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.cboAlertComPort = New System.Windows.Forms.ComboBox()
        Me.gbAlertType = New System.Windows.Forms.GroupBox()
        Me.rbSpeaker = New System.Windows.Forms.RadioButton()
        Me.rbComPort = New System.Windows.Forms.RadioButton()
        Me.rbMessageBox = New System.Windows.Forms.RadioButton()
        Me.rbWaveFile = New System.Windows.Forms.RadioButton()
        Me.rbNone = New System.Windows.Forms.RadioButton()
        Me.TabPageAnchor = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel()
        Me.txtBand1 = New System.Windows.Forms.TextBox()
        Me.txtBand2 = New System.Windows.Forms.TextBox()
        Me.txtBand3 = New System.Windows.Forms.TextBox()
        Me.txtBand4 = New System.Windows.Forms.TextBox()
        Me.txtBand5 = New System.Windows.Forms.TextBox()
        Me.txtBand6 = New System.Windows.Forms.TextBox()
        Me.txtBand7 = New System.Windows.Forms.TextBox()
        Me.txtBand8 = New System.Windows.Forms.TextBox()
        Me.txtBand9 = New System.Windows.Forms.TextBox()
        Me.txtBand10 = New System.Windows.Forms.TextBox()
        Me.txtBand11 = New System.Windows.Forms.TextBox()
        Me.txtBand12 = New System.Windows.Forms.TextBox()
        Me.txtBand13 = New System.Windows.Forms.TextBox()
        Me.txtBand14 = New System.Windows.Forms.TextBox()
        Me.txtBand15 = New System.Windows.Forms.TextBox()
        Me.txtBand16 = New System.Windows.Forms.TextBox()
        Me.txtBand17 = New System.Windows.Forms.TextBox()
        Me.txtBand18 = New System.Windows.Forms.TextBox()
        Me.txtBand19 = New System.Windows.Forms.TextBox()
        Me.txtBand20 = New System.Windows.Forms.TextBox()
        Me.txtBand24 = New System.Windows.Forms.TextBox()
        Me.txtBand23 = New System.Windows.Forms.TextBox()
        Me.txtBand22 = New System.Windows.Forms.TextBox()
        Me.txtBand21 = New System.Windows.Forms.TextBox()
        Me.cboModes = New System.Windows.Forms.ComboBox()
        Me.lblfreq0 = New System.Windows.Forms.Label()
        Me.lblfreq1 = New System.Windows.Forms.Label()
        Me.lblfreq2 = New System.Windows.Forms.Label()
        Me.lblfreq3 = New System.Windows.Forms.Label()
        Me.lblfreq4 = New System.Windows.Forms.Label()
        Me.lblfreq9 = New System.Windows.Forms.Label()
        Me.lblfreq8 = New System.Windows.Forms.Label()
        Me.lblfreq7 = New System.Windows.Forms.Label()
        Me.lblfreq6 = New System.Windows.Forms.Label()
        Me.lblfreq5 = New System.Windows.Forms.Label()
        Me.lblfreq10 = New System.Windows.Forms.Label()
        Me.lblfreq11 = New System.Windows.Forms.Label()
        Me.lblfreq12 = New System.Windows.Forms.Label()
        Me.lblfreq13 = New System.Windows.Forms.Label()
        Me.lblfreq14 = New System.Windows.Forms.Label()
        Me.lblfreq15 = New System.Windows.Forms.Label()
        Me.lblfreq16 = New System.Windows.Forms.Label()
        Me.lblfreq17 = New System.Windows.Forms.Label()
        Me.lblfreq18 = New System.Windows.Forms.Label()
        Me.lblfreq19 = New System.Windows.Forms.Label()
        Me.lblfreq20 = New System.Windows.Forms.Label()
        Me.lblfreq21 = New System.Windows.Forms.Label()
        Me.lblfreq22 = New System.Windows.Forms.Label()
        Me.lblfreq23 = New System.Windows.Forms.Label()
        Me.Label81 = New System.Windows.Forms.Label()
        Me.btnUpdate = New System.Windows.Forms.Button()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TextBox16 = New System.Windows.Forms.TextBox()
        Me.TextBox15 = New System.Windows.Forms.TextBox()
        Me.TextBox14 = New System.Windows.Forms.TextBox()
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.TextBox11 = New System.Windows.Forms.TextBox()
        Me.TextBox12 = New System.Windows.Forms.TextBox()
        Me.TextBox13 = New System.Windows.Forms.TextBox()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPageBasic.SuspendLayout()
        Me.TableLayoutPanel6.SuspendLayout()
        CType(Me.udTXRate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udTxFreq, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageAdvanced.SuspendLayout()
        CType(Me.udbusy, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        CType(Me.udAFCWdith, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udwfheight, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        CType(Me.udSelfDelay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.upwatchdog, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox6.SuspendLayout()
        CType(Me.udSquelchResponse, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox8.SuspendLayout()
        CType(Me.udPALPF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spnAverage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spnClip, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spnMaxScale, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPagePersonal.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.gbRadio.SuspendLayout()
        Me.TabPageAlert.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.gbWaveFile.SuspendLayout()
        Me.gbComPort.SuspendLayout()
        Me.gbAlertType.SuspendLayout()
        Me.TabPageAnchor.SuspendLayout()
        Me.TableLayoutPanel4.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.AutoSize = True
        Me.TableLayoutPanel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel1.BackColor = System.Drawing.Color.Transparent
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.btnOK, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.btnCancel, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.TabControl1, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(377, 513)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'btnOK
        '
        Me.btnOK.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnOK.Location = New System.Drawing.Point(110, 486)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 24)
        Me.btnOK.TabIndex = 0
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnCancel.Location = New System.Drawing.Point(191, 486)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 24)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TableLayoutPanel1.SetColumnSpan(Me.TabControl1, 2)
        Me.TabControl1.Controls.Add(Me.TabPageBasic)
        Me.TabControl1.Controls.Add(Me.TabPageAdvanced)
        Me.TabControl1.Controls.Add(Me.TabPagePersonal)
        Me.TabControl1.Controls.Add(Me.TabPageAlert)
        Me.TabControl1.Controls.Add(Me.TabPageAnchor)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.HotTrack = True
        Me.TabControl1.Location = New System.Drawing.Point(3, 3)
        Me.TabControl1.Multiline = True
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(371, 477)
        Me.TabControl1.TabIndex = 2
        '
        'TabPageBasic
        '
        Me.TabPageBasic.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.TabPageBasic.Controls.Add(Me.TableLayoutPanel6)
        Me.TabPageBasic.Location = New System.Drawing.Point(4, 42)
        Me.TabPageBasic.Name = "TabPageBasic"
        Me.TabPageBasic.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageBasic.Size = New System.Drawing.Size(363, 431)
        Me.TabPageBasic.TabIndex = 8
        Me.TabPageBasic.Text = "Basic"
        '
        'TableLayoutPanel6
        '
        Me.TableLayoutPanel6.AutoSize = True
        Me.TableLayoutPanel6.BackColor = System.Drawing.Color.Transparent
        Me.TableLayoutPanel6.ColumnCount = 4
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel6.Controls.Add(Me.cbEnableCWID_QSO, 2, 15)
        Me.TableLayoutPanel6.Controls.Add(Me.cbEnableCWID, 0, 15)
        Me.TableLayoutPanel6.Controls.Add(Me.cboDeviceOut1, 1, 14)
        Me.TableLayoutPanel6.Controls.Add(Me.Label61, 0, 14)
        Me.TableLayoutPanel6.Controls.Add(Me.cboDeviceIn1, 1, 12)
        Me.TableLayoutPanel6.Controls.Add(Me.Label59, 0, 12)
        Me.TableLayoutPanel6.Controls.Add(Me.cboRTSDTR, 2, 11)
        Me.TableLayoutPanel6.Controls.Add(Me.cboPTT1, 1, 11)
        Me.TableLayoutPanel6.Controls.Add(Me.Label58, 1, 10)
        Me.TableLayoutPanel6.Controls.Add(Me.Label57, 2, 9)
        Me.TableLayoutPanel6.Controls.Add(Me.udTXRate1, 1, 9)
        Me.TableLayoutPanel6.Controls.Add(Me.Label56, 0, 9)
        Me.TableLayoutPanel6.Controls.Add(Me.txtrfout1, 3, 8)
        Me.TableLayoutPanel6.Controls.Add(Me.Label55, 2, 8)
        Me.TableLayoutPanel6.Controls.Add(Me.txtAntHeight1, 3, 2)
        Me.TableLayoutPanel6.Controls.Add(Me.Label54, 2, 2)
        Me.TableLayoutPanel6.Controls.Add(Me.txtGain1, 3, 3)
        Me.TableLayoutPanel6.Controls.Add(Me.Label53, 2, 3)
        Me.TableLayoutPanel6.Controls.Add(Me.cboBand1, 1, 8)
        Me.TableLayoutPanel6.Controls.Add(Me.Label4, 2, 0)
        Me.TableLayoutPanel6.Controls.Add(Me.edcwid, 3, 0)
        Me.TableLayoutPanel6.Controls.Add(Me.cboAntDir1, 1, 3)
        Me.TableLayoutPanel6.Controls.Add(Me.txtAltitude1, 1, 2)
        Me.TableLayoutPanel6.Controls.Add(Me.edcall, 1, 0)
        Me.TableLayoutPanel6.Controls.Add(Me.txtgrid1, 3, 1)
        Me.TableLayoutPanel6.Controls.Add(Me.Label63, 0, 0)
        Me.TableLayoutPanel6.Controls.Add(Me.Label64, 0, 1)
        Me.TableLayoutPanel6.Controls.Add(Me.lblCalculateGrid, 1, 1)
        Me.TableLayoutPanel6.Controls.Add(Me.lblEstimateGrid, 2, 1)
        Me.TableLayoutPanel6.Controls.Add(Me.Label67, 0, 2)
        Me.TableLayoutPanel6.Controls.Add(Me.Label68, 0, 3)
        Me.TableLayoutPanel6.Controls.Add(Me.Label8, 0, 8)
        Me.TableLayoutPanel6.Controls.Add(Me.Label27, 2, 10)
        Me.TableLayoutPanel6.Controls.Add(Me.udTxFreq, 3, 9)
        Me.TableLayoutPanel6.Controls.Add(Me.cbStartMinimized, 1, 16)
        Me.TableLayoutPanel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel6.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel6.Name = "TableLayoutPanel6"
        Me.TableLayoutPanel6.RowCount = 17
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 27.0!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel6.Size = New System.Drawing.Size(357, 425)
        Me.TableLayoutPanel6.TabIndex = 0
        '
        'cbEnableCWID_QSO
        '
        Me.cbEnableCWID_QSO.AutoSize = True
        Me.TableLayoutPanel6.SetColumnSpan(Me.cbEnableCWID_QSO, 2)
        Me.cbEnableCWID_QSO.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbEnableCWID_QSO.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.cbEnableCWID_QSO.Location = New System.Drawing.Point(181, 268)
        Me.cbEnableCWID_QSO.Name = "cbEnableCWID_QSO"
        Me.cbEnableCWID_QSO.Size = New System.Drawing.Size(121, 18)
        Me.cbEnableCWID_QSO.TabIndex = 88
        Me.cbEnableCWID_QSO.Text = "CW ID (QSO Mode)"
        Me.cbEnableCWID_QSO.UseVisualStyleBackColor = True
        '
        'cbEnableCWID
        '
        Me.cbEnableCWID.AutoSize = True
        Me.TableLayoutPanel6.SetColumnSpan(Me.cbEnableCWID, 2)
        Me.cbEnableCWID.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbEnableCWID.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.cbEnableCWID.Location = New System.Drawing.Point(3, 268)
        Me.cbEnableCWID.Name = "cbEnableCWID"
        Me.cbEnableCWID.Size = New System.Drawing.Size(132, 18)
        Me.cbEnableCWID.TabIndex = 87
        Me.cbEnableCWID.Text = "CW ID ( multi thread)"
        Me.cbEnableCWID.UseVisualStyleBackColor = True
        '
        'cboDeviceOut1
        '
        Me.TableLayoutPanel6.SetColumnSpan(Me.cboDeviceOut1, 3)
        Me.cboDeviceOut1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.cboDeviceOut1.FormattingEnabled = True
        Me.cboDeviceOut1.Location = New System.Drawing.Point(92, 241)
        Me.cboDeviceOut1.Name = "cboDeviceOut1"
        Me.cboDeviceOut1.Size = New System.Drawing.Size(262, 22)
        Me.cboDeviceOut1.TabIndex = 18
        Me.ToolTip1.SetToolTip(Me.cboDeviceOut1, "Transmit sound card device")
        '
        'Label61
        '
        Me.Label61.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label61.AutoSize = True
        Me.Label61.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label61.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label61.Location = New System.Drawing.Point(8, 244)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(78, 14)
        Me.Label61.TabIndex = 67
        Me.Label61.Text = "Sound Card TX"
        Me.Label61.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Label61, "Transmit sound card device")
        '
        'cboDeviceIn1
        '
        Me.TableLayoutPanel6.SetColumnSpan(Me.cboDeviceIn1, 3)
        Me.cboDeviceIn1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.cboDeviceIn1.FormattingEnabled = True
        Me.cboDeviceIn1.Location = New System.Drawing.Point(92, 213)
        Me.cboDeviceIn1.Name = "cboDeviceIn1"
        Me.cboDeviceIn1.Size = New System.Drawing.Size(262, 22)
        Me.cboDeviceIn1.TabIndex = 16
        Me.ToolTip1.SetToolTip(Me.cboDeviceIn1, "Receive sound card device")
        '
        'Label59
        '
        Me.Label59.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label59.AutoSize = True
        Me.Label59.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label59.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label59.Location = New System.Drawing.Point(7, 217)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(79, 14)
        Me.Label59.TabIndex = 63
        Me.Label59.Text = "Sound Card RX"
        Me.Label59.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Label59, "Receive sound card device")
        '
        'cboRTSDTR
        '
        Me.cboRTSDTR.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboRTSDTR.FormattingEnabled = True
        Me.cboRTSDTR.Items.AddRange(New Object() {"RTS", "DTR", "RTS+DTR"})
        Me.cboRTSDTR.Location = New System.Drawing.Point(181, 185)
        Me.cboRTSDTR.Name = "cboRTSDTR"
        Me.cboRTSDTR.Size = New System.Drawing.Size(83, 22)
        Me.cboRTSDTR.TabIndex = 15
        Me.ToolTip1.SetToolTip(Me.cboRTSDTR, "PTT Control Lines - None for VOX")
        '
        'cboPTT1
        '
        Me.cboPTT1.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboPTT1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboPTT1.FormattingEnabled = True
        Me.cboPTT1.Location = New System.Drawing.Point(92, 185)
        Me.cboPTT1.Name = "cboPTT1"
        Me.cboPTT1.Size = New System.Drawing.Size(83, 21)
        Me.cboPTT1.TabIndex = 14
        Me.ToolTip1.SetToolTip(Me.cboPTT1, "TX/RX contol method. Use VOX if no COM")
        '
        'Label58
        '
        Me.Label58.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label58.AutoSize = True
        Me.Label58.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label58.Location = New System.Drawing.Point(92, 168)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(83, 14)
        Me.Label58.TabIndex = 60
        Me.Label58.Text = "PTT Port"
        Me.Label58.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.Label58, "TX/RX contol method. Use VOX if no COM")
        '
        'Label57
        '
        Me.Label57.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label57.AutoSize = True
        Me.Label57.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label57.Location = New System.Drawing.Point(189, 147)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(75, 14)
        Me.Label57.TabIndex = 58
        Me.Label57.Text = "Auto ID Frequ"
        Me.Label57.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Label57, "Waterfall frequency for your ID's")
        '
        'udTXRate1
        '
        Me.udTXRate1.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.udTXRate1.Location = New System.Drawing.Point(92, 143)
        Me.udTXRate1.Maximum = New Decimal(New Integer() {15, 0, 0, 0})
        Me.udTXRate1.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.udTXRate1.Name = "udTXRate1"
        Me.udTXRate1.Size = New System.Drawing.Size(83, 22)
        Me.udTXRate1.TabIndex = 12
        Me.udTXRate1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.udTXRate1, "Auto ID's per hour")
        Me.udTXRate1.Value = New Decimal(New Integer() {6, 0, 0, 0})
        '
        'Label56
        '
        Me.Label56.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label56.AutoSize = True
        Me.Label56.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label56.Location = New System.Drawing.Point(33, 147)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(53, 13)
        Me.Label56.TabIndex = 56
        Me.Label56.Text = "RF ID Rate"
        Me.Label56.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Label56, "Auto ID's per hour")
        '
        'txtrfout1
        '
        Me.txtrfout1.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtrfout1.Location = New System.Drawing.Point(270, 115)
        Me.txtrfout1.Name = "txtrfout1"
        Me.txtrfout1.Size = New System.Drawing.Size(84, 22)
        Me.txtrfout1.TabIndex = 11
        Me.ToolTip1.SetToolTip(Me.txtrfout1, "RF output in watts")
        '
        'Label55
        '
        Me.Label55.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label55.AutoSize = True
        Me.Label55.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label55.Location = New System.Drawing.Point(207, 119)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(57, 14)
        Me.Label55.TabIndex = 54
        Me.Label55.Text = "RF Output"
        Me.Label55.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Label55, "RF output in watts")
        '
        'txtAntHeight1
        '
        Me.txtAntHeight1.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtAntHeight1.Location = New System.Drawing.Point(270, 59)
        Me.txtAntHeight1.Name = "txtAntHeight1"
        Me.txtAntHeight1.Size = New System.Drawing.Size(84, 22)
        Me.txtAntHeight1.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.txtAntHeight1, "Antenna height above ground level - feet")
        '
        'Label54
        '
        Me.Label54.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label54.AutoSize = True
        Me.Label54.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label54.Location = New System.Drawing.Point(216, 56)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(48, 28)
        Me.Label54.TabIndex = 52
        Me.Label54.Text = "Antenna Height"
        Me.Label54.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Label54, "Antenna height above ground level - feet")
        '
        'txtGain1
        '
        Me.txtGain1.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtGain1.Location = New System.Drawing.Point(270, 87)
        Me.txtGain1.Name = "txtGain1"
        Me.txtGain1.Size = New System.Drawing.Size(84, 22)
        Me.txtGain1.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.txtGain1, "Gain of antenna in dBi")
        '
        'Label53
        '
        Me.Label53.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label53.AutoSize = True
        Me.Label53.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label53.Location = New System.Drawing.Point(190, 91)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(74, 14)
        Me.Label53.TabIndex = 50
        Me.Label53.Text = "Antenna Gain"
        Me.Label53.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Label53, "Gain of antenna in dBi")
        '
        'cboBand1
        '
        Me.cboBand1.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.cboBand1.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboBand1.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.cboBand1.FormattingEnabled = True
        Me.cboBand1.Location = New System.Drawing.Point(93, 115)
        Me.cboBand1.Name = "cboBand1"
        Me.cboBand1.Size = New System.Drawing.Size(82, 21)
        Me.cboBand1.TabIndex = 10
        Me.ToolTip1.SetToolTip(Me.cboBand1, "Select the band of operation")
        '
        'Label4
        '
        Me.Label4.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label4.Location = New System.Drawing.Point(226, 7)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(38, 14)
        Me.Label4.TabIndex = 47
        Me.Label4.Text = "CW ID"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.ToolTip1.SetToolTip(Me.Label4, "After PSK31 Auto-ID, CW ID with this text")
        '
        'edcwid
        '
        Me.edcwid.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.edcwid.Location = New System.Drawing.Point(270, 3)
        Me.edcwid.Name = "edcwid"
        Me.edcwid.Size = New System.Drawing.Size(84, 22)
        Me.edcwid.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.edcwid, "After PSK31 Auto-ID, CW ID with this text")
        '
        'cboAntDir1
        '
        Me.cboAntDir1.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboAntDir1.FormattingEnabled = True
        Me.cboAntDir1.Items.AddRange(New Object() {"Omni", "North East", "East", "South East", "South", "South West", "West", "North West", "North"})
        Me.cboAntDir1.Location = New System.Drawing.Point(92, 87)
        Me.cboAntDir1.Name = "cboAntDir1"
        Me.cboAntDir1.Size = New System.Drawing.Size(83, 22)
        Me.cboAntDir1.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.cboAntDir1, "Select the best approximated antenna directivity")
        '
        'txtAltitude1
        '
        Me.txtAltitude1.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtAltitude1.Location = New System.Drawing.Point(92, 59)
        Me.txtAltitude1.Name = "txtAltitude1"
        Me.txtAltitude1.Size = New System.Drawing.Size(83, 22)
        Me.txtAltitude1.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.txtAltitude1, "Station Elevation in feet - above mean sea level")
        '
        'edcall
        '
        Me.edcall.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.edcall.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.edcall.Location = New System.Drawing.Point(92, 3)
        Me.edcall.Name = "edcall"
        Me.edcall.Size = New System.Drawing.Size(83, 22)
        Me.edcall.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.edcall, "Enter your call sign")
        '
        'txtgrid1
        '
        Me.txtgrid1.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtgrid1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtgrid1.Location = New System.Drawing.Point(270, 31)
        Me.txtgrid1.Name = "txtgrid1"
        Me.txtgrid1.Size = New System.Drawing.Size(84, 22)
        Me.txtgrid1.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.txtgrid1, "Enter your Maidenhead grid locator or select one of the links")
        '
        'Label63
        '
        Me.Label63.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label63.AutoSize = True
        Me.Label63.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label63.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label63.Location = New System.Drawing.Point(37, 7)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(49, 14)
        Me.Label63.TabIndex = 0
        Me.Label63.Text = "Call Sign"
        Me.ToolTip1.SetToolTip(Me.Label63, "Enter your call sign")
        '
        'Label64
        '
        Me.Label64.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label64.AutoSize = True
        Me.Label64.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label64.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label64.Location = New System.Drawing.Point(3, 35)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(67, 14)
        Me.Label64.TabIndex = 1
        Me.Label64.Text = "Grid Locator"
        Me.ToolTip1.SetToolTip(Me.Label64, "Enter your Maidenhead grid locator or select one of the links")
        '
        'lblCalculateGrid
        '
        Me.lblCalculateGrid.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblCalculateGrid.AutoSize = True
        Me.lblCalculateGrid.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCalculateGrid.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lblCalculateGrid.Location = New System.Drawing.Point(107, 35)
        Me.lblCalculateGrid.Name = "lblCalculateGrid"
        Me.lblCalculateGrid.Size = New System.Drawing.Size(52, 14)
        Me.lblCalculateGrid.TabIndex = 2
        Me.lblCalculateGrid.Text = "Calculate"
        Me.ToolTip1.SetToolTip(Me.lblCalculateGrid, "Calculate grid from latitude/longitude or estimate from QRZ")
        '
        'lblEstimateGrid
        '
        Me.lblEstimateGrid.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblEstimateGrid.AutoSize = True
        Me.lblEstimateGrid.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEstimateGrid.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lblEstimateGrid.Location = New System.Drawing.Point(201, 35)
        Me.lblEstimateGrid.Name = "lblEstimateGrid"
        Me.lblEstimateGrid.Size = New System.Drawing.Size(43, 14)
        Me.lblEstimateGrid.TabIndex = 3
        Me.lblEstimateGrid.Text = "Locator"
        Me.lblEstimateGrid.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label67
        '
        Me.Label67.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label67.AutoSize = True
        Me.Label67.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label67.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label67.Location = New System.Drawing.Point(4, 63)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(82, 13)
        Me.Label67.TabIndex = 6
        Me.Label67.Text = "Ground Altitude"
        Me.ToolTip1.SetToolTip(Me.Label67, "Station Elevation in feet - above mean sea level")
        '
        'Label68
        '
        Me.Label68.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label68.AutoSize = True
        Me.Label68.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label68.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label68.Location = New System.Drawing.Point(36, 85)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(50, 26)
        Me.Label68.TabIndex = 8
        Me.Label68.Text = "Antenna Direction"
        Me.ToolTip1.SetToolTip(Me.Label68, "Select the best approximated antenna directivity")
        '
        'Label8
        '
        Me.Label8.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label8.Location = New System.Drawing.Point(56, 119)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(30, 13)
        Me.Label8.TabIndex = 49
        Me.Label8.Text = "Band"
        Me.ToolTip1.SetToolTip(Me.Label8, "Select the band of operation")
        '
        'Label27
        '
        Me.Label27.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label27.Location = New System.Drawing.Point(181, 168)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(83, 14)
        Me.Label27.TabIndex = 73
        Me.Label27.Text = "PTT (dtr,rts)"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.Label27, "PTT Control Lines - None for VOX")
        '
        'udTxFreq
        '
        Me.udTxFreq.BackColor = System.Drawing.SystemColors.Window
        Me.udTxFreq.Increment = New Decimal(New Integer() {100, 0, 0, 0})
        Me.udTxFreq.Location = New System.Drawing.Point(270, 143)
        Me.udTxFreq.Maximum = New Decimal(New Integer() {2800, 0, 0, 0})
        Me.udTxFreq.Minimum = New Decimal(New Integer() {300, 0, 0, 0})
        Me.udTxFreq.Name = "udTxFreq"
        Me.udTxFreq.Size = New System.Drawing.Size(84, 22)
        Me.udTxFreq.TabIndex = 86
        Me.udTxFreq.Value = New Decimal(New Integer() {300, 0, 0, 0})
        '
        'cbStartMinimized
        '
        Me.cbStartMinimized.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbStartMinimized.AutoSize = True
        Me.TableLayoutPanel6.SetColumnSpan(Me.cbStartMinimized, 2)
        Me.cbStartMinimized.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbStartMinimized.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.cbStartMinimized.Location = New System.Drawing.Point(92, 292)
        Me.cbStartMinimized.Name = "cbStartMinimized"
        Me.cbStartMinimized.Size = New System.Drawing.Size(172, 18)
        Me.cbStartMinimized.TabIndex = 89
        Me.cbStartMinimized.Text = "Start Minimized"
        Me.cbStartMinimized.UseVisualStyleBackColor = True
        '
        'TabPageAdvanced
        '
        Me.TabPageAdvanced.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.TabPageAdvanced.Controls.Add(Me.rbMixerSmall)
        Me.TabPageAdvanced.Controls.Add(Me.rbMixerNormal)
        Me.TabPageAdvanced.Controls.Add(Me.Label30)
        Me.TabPageAdvanced.Controls.Add(Me.udbusy)
        Me.TabPageAdvanced.Controls.Add(Me.Label2)
        Me.TabPageAdvanced.Controls.Add(Me.cbDCD)
        Me.TabPageAdvanced.Controls.Add(Me.GroupBox1)
        Me.TabPageAdvanced.Controls.Add(Me.GroupBox5)
        Me.TabPageAdvanced.Controls.Add(Me.GroupBox6)
        Me.TabPageAdvanced.Controls.Add(Me.GroupBox8)
        Me.TabPageAdvanced.Controls.Add(Me.cboWebMap)
        Me.TabPageAdvanced.Controls.Add(Me.Label1)
        Me.TabPageAdvanced.Location = New System.Drawing.Point(4, 42)
        Me.TabPageAdvanced.Name = "TabPageAdvanced"
        Me.TabPageAdvanced.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageAdvanced.Size = New System.Drawing.Size(363, 431)
        Me.TabPageAdvanced.TabIndex = 9
        Me.TabPageAdvanced.Text = "Advanced"
        '
        'rbMixerSmall
        '
        Me.rbMixerSmall.AutoSize = True
        Me.rbMixerSmall.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbMixerSmall.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.rbMixerSmall.Location = New System.Drawing.Point(167, 355)
        Me.rbMixerSmall.Name = "rbMixerSmall"
        Me.rbMixerSmall.Size = New System.Drawing.Size(53, 18)
        Me.rbMixerSmall.TabIndex = 92
        Me.rbMixerSmall.Text = "Small"
        Me.ToolTip1.SetToolTip(Me.rbMixerSmall, "Displays mixer panel in small size")
        Me.rbMixerSmall.UseVisualStyleBackColor = True
        '
        'rbMixerNormal
        '
        Me.rbMixerNormal.AutoSize = True
        Me.rbMixerNormal.Checked = True
        Me.rbMixerNormal.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbMixerNormal.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.rbMixerNormal.Location = New System.Drawing.Point(92, 355)
        Me.rbMixerNormal.Name = "rbMixerNormal"
        Me.rbMixerNormal.Size = New System.Drawing.Size(62, 18)
        Me.rbMixerNormal.TabIndex = 91
        Me.rbMixerNormal.TabStop = True
        Me.rbMixerNormal.Text = "Normal"
        Me.ToolTip1.SetToolTip(Me.rbMixerNormal, "Displays mixers panle in normal size")
        Me.rbMixerNormal.UseVisualStyleBackColor = True
        '
        'Label30
        '
        Me.Label30.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label30.Location = New System.Drawing.Point(15, 355)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(59, 14)
        Me.Label30.TabIndex = 90
        Me.Label30.Text = "Mixer Size"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'udbusy
        '
        Me.udbusy.Location = New System.Drawing.Point(264, 375)
        Me.udbusy.Maximum = New Decimal(New Integer() {6, 0, 0, 0})
        Me.udbusy.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.udbusy.Name = "udbusy"
        Me.udbusy.Size = New System.Drawing.Size(43, 22)
        Me.udbusy.TabIndex = 89
        Me.udbusy.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'Label2
        '
        Me.Label2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label2.Location = New System.Drawing.Point(133, 388)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(114, 14)
        Me.Label2.TabIndex = 88
        Me.Label2.Text = "Busy Delay (minutes)"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cbDCD
        '
        Me.cbDCD.AutoSize = True
        Me.cbDCD.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbDCD.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.cbDCD.Location = New System.Drawing.Point(15, 375)
        Me.cbDCD.Name = "cbDCD"
        Me.cbDCD.Size = New System.Drawing.Size(93, 18)
        Me.cbDCD.TabIndex = 13
        Me.cbDCD.Text = "Cautious DCD"
        Me.cbDCD.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.GroupBox12)
        Me.GroupBox1.Controls.Add(Me.Label40)
        Me.GroupBox1.Controls.Add(Me.udAFCWdith)
        Me.GroupBox1.Controls.Add(Me.Label28)
        Me.GroupBox1.Controls.Add(Me.udwfheight)
        Me.GroupBox1.Controls.Add(Me.rbScanLower)
        Me.GroupBox1.Controls.Add(Me.rbScanUpper)
        Me.GroupBox1.Controls.Add(Me.rbNormalScan)
        Me.GroupBox1.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.GroupBox1.Location = New System.Drawing.Point(9, 39)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(329, 85)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Skimmer Channels"
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.rbWFFast)
        Me.GroupBox12.Controls.Add(Me.rbWFSlow)
        Me.GroupBox12.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.GroupBox12.Location = New System.Drawing.Point(197, 40)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(123, 39)
        Me.GroupBox12.TabIndex = 15
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "Waterfall Speed"
        '
        'rbWFFast
        '
        Me.rbWFFast.AutoSize = True
        Me.rbWFFast.Location = New System.Drawing.Point(64, 17)
        Me.rbWFFast.Name = "rbWFFast"
        Me.rbWFFast.Size = New System.Drawing.Size(46, 18)
        Me.rbWFFast.TabIndex = 1
        Me.rbWFFast.Text = "Fast"
        Me.rbWFFast.UseVisualStyleBackColor = True
        '
        'rbWFSlow
        '
        Me.rbWFSlow.AutoSize = True
        Me.rbWFSlow.Checked = True
        Me.rbWFSlow.Location = New System.Drawing.Point(8, 17)
        Me.rbWFSlow.Name = "rbWFSlow"
        Me.rbWFSlow.Size = New System.Drawing.Size(49, 18)
        Me.rbWFSlow.TabIndex = 0
        Me.rbWFSlow.TabStop = True
        Me.rbWFSlow.Text = "Slow"
        Me.rbWFSlow.UseVisualStyleBackColor = True
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(141, 17)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(59, 14)
        Me.Label40.TabIndex = 14
        Me.Label40.Text = "AFC Width"
        '
        'udAFCWdith
        '
        Me.udAFCWdith.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.udAFCWdith.Location = New System.Drawing.Point(216, 15)
        Me.udAFCWdith.Maximum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.udAFCWdith.Name = "udAFCWdith"
        Me.udAFCWdith.Size = New System.Drawing.Size(46, 20)
        Me.udAFCWdith.TabIndex = 13
        Me.udAFCWdith.Value = New Decimal(New Integer() {25, 0, 0, 0})
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(91, 37)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(90, 14)
        Me.Label28.TabIndex = 8
        Me.Label28.Text = "Waterfall Height"
        '
        'udwfheight
        '
        Me.udwfheight.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.udwfheight.Location = New System.Drawing.Point(94, 53)
        Me.udwfheight.Maximum = New Decimal(New Integer() {250, 0, 0, 0})
        Me.udwfheight.Minimum = New Decimal(New Integer() {25, 0, 0, 0})
        Me.udwfheight.Name = "udwfheight"
        Me.udwfheight.Size = New System.Drawing.Size(64, 20)
        Me.udwfheight.TabIndex = 9
        Me.udwfheight.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'rbScanLower
        '
        Me.rbScanLower.AutoSize = True
        Me.rbScanLower.Location = New System.Drawing.Point(6, 55)
        Me.rbScanLower.Name = "rbScanLower"
        Me.rbScanLower.Size = New System.Drawing.Size(72, 18)
        Me.rbScanLower.TabIndex = 2
        Me.rbScanLower.Text = "All Below"
        Me.rbScanLower.UseVisualStyleBackColor = True
        '
        'rbScanUpper
        '
        Me.rbScanUpper.AutoSize = True
        Me.rbScanUpper.Location = New System.Drawing.Point(7, 35)
        Me.rbScanUpper.Name = "rbScanUpper"
        Me.rbScanUpper.Size = New System.Drawing.Size(72, 18)
        Me.rbScanUpper.TabIndex = 1
        Me.rbScanUpper.Text = "All Above"
        Me.rbScanUpper.UseVisualStyleBackColor = True
        '
        'rbNormalScan
        '
        Me.rbNormalScan.AutoSize = True
        Me.rbNormalScan.Checked = True
        Me.rbNormalScan.Location = New System.Drawing.Point(7, 15)
        Me.rbNormalScan.Name = "rbNormalScan"
        Me.rbNormalScan.Size = New System.Drawing.Size(118, 18)
        Me.rbNormalScan.TabIndex = 0
        Me.rbNormalScan.TabStop = True
        Me.rbNormalScan.Text = "Split Above+Below"
        Me.rbNormalScan.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Label34)
        Me.GroupBox5.Controls.Add(Me.udSelfDelay)
        Me.GroupBox5.Controls.Add(Me.cbEnableMarquee)
        Me.GroupBox5.Controls.Add(Me.Label3)
        Me.GroupBox5.Controls.Add(Me.cbwatchdog)
        Me.GroupBox5.Controls.Add(Me.cbShowUTC)
        Me.GroupBox5.Controls.Add(Me.upwatchdog)
        Me.GroupBox5.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.GroupBox5.Location = New System.Drawing.Point(11, 270)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(326, 82)
        Me.GroupBox5.TabIndex = 5
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Time/Timer"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(214, 39)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(72, 14)
        Me.Label34.TabIndex = 57
        Me.Label34.Text = "Self ID Delay"
        '
        'udSelfDelay
        '
        Me.udSelfDelay.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.udSelfDelay.Location = New System.Drawing.Point(159, 38)
        Me.udSelfDelay.Maximum = New Decimal(New Integer() {60, 0, 0, 0})
        Me.udSelfDelay.Minimum = New Decimal(New Integer() {15, 0, 0, 0})
        Me.udSelfDelay.Name = "udSelfDelay"
        Me.udSelfDelay.Size = New System.Drawing.Size(49, 20)
        Me.udSelfDelay.TabIndex = 56
        Me.udSelfDelay.Value = New Decimal(New Integer() {30, 0, 0, 0})
        '
        'cbEnableMarquee
        '
        Me.cbEnableMarquee.AutoSize = True
        Me.cbEnableMarquee.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbEnableMarquee.Location = New System.Drawing.Point(12, 39)
        Me.cbEnableMarquee.Name = "cbEnableMarquee"
        Me.cbEnableMarquee.Size = New System.Drawing.Size(118, 17)
        Me.cbEnableMarquee.TabIndex = 55
        Me.cbEnableMarquee.Text = "Enable Marquee"
        Me.cbEnableMarquee.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(264, 59)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(56, 13)
        Me.Label3.TabIndex = 54
        Me.Label3.Text = "Seconds"
        '
        'cbwatchdog
        '
        Me.cbwatchdog.AutoSize = True
        Me.cbwatchdog.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbwatchdog.Location = New System.Drawing.Point(12, 59)
        Me.cbwatchdog.Name = "cbwatchdog"
        Me.cbwatchdog.Size = New System.Drawing.Size(194, 17)
        Me.cbwatchdog.TabIndex = 2
        Me.cbwatchdog.Text = "Enable Auto-ID TX Watchdog"
        Me.cbwatchdog.UseVisualStyleBackColor = True
        '
        'cbShowUTC
        '
        Me.cbShowUTC.AutoSize = True
        Me.cbShowUTC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbShowUTC.Location = New System.Drawing.Point(12, 19)
        Me.cbShowUTC.Name = "cbShowUTC"
        Me.cbShowUTC.Size = New System.Drawing.Size(141, 17)
        Me.cbShowUTC.TabIndex = 0
        Me.cbShowUTC.Text = "Display Time in UTC"
        Me.cbShowUTC.UseVisualStyleBackColor = True
        '
        'upwatchdog
        '
        Me.upwatchdog.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.upwatchdog.Location = New System.Drawing.Point(212, 58)
        Me.upwatchdog.Maximum = New Decimal(New Integer() {240, 0, 0, 0})
        Me.upwatchdog.Minimum = New Decimal(New Integer() {40, 0, 0, 0})
        Me.upwatchdog.Name = "upwatchdog"
        Me.upwatchdog.Size = New System.Drawing.Size(46, 20)
        Me.upwatchdog.TabIndex = 3
        Me.upwatchdog.Value = New Decimal(New Integer() {80, 0, 0, 0})
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.Label6)
        Me.GroupBox6.Controls.Add(Me.Label5)
        Me.GroupBox6.Controls.Add(Me.udSquelchResponse)
        Me.GroupBox6.Controls.Add(Me.rbMediumSQ)
        Me.GroupBox6.Controls.Add(Me.rbSlowSQ)
        Me.GroupBox6.Controls.Add(Me.rbFastSQ)
        Me.GroupBox6.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox6.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.GroupBox6.Location = New System.Drawing.Point(9, 210)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(328, 60)
        Me.GroupBox6.TabIndex = 4
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Squelch Response"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(288, 39)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(31, 14)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "Slow"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(135, 39)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(28, 14)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "Fast"
        '
        'udSquelchResponse
        '
        Me.udSquelchResponse.AutoSize = False
        Me.udSquelchResponse.Enabled = False
        Me.udSquelchResponse.Location = New System.Drawing.Point(135, 19)
        Me.udSquelchResponse.Maximum = 200
        Me.udSquelchResponse.Minimum = 10
        Me.udSquelchResponse.Name = "udSquelchResponse"
        Me.udSquelchResponse.Size = New System.Drawing.Size(187, 17)
        Me.udSquelchResponse.TabIndex = 3
        Me.udSquelchResponse.TickFrequency = 5
        Me.udSquelchResponse.Value = 10
        '
        'rbMediumSQ
        '
        Me.rbMediumSQ.AutoSize = True
        Me.rbMediumSQ.Location = New System.Drawing.Point(6, 35)
        Me.rbMediumSQ.Name = "rbMediumSQ"
        Me.rbMediumSQ.Size = New System.Drawing.Size(99, 18)
        Me.rbMediumSQ.TabIndex = 2
        Me.rbMediumSQ.TabStop = True
        Me.rbMediumSQ.Text = "User (10 - 200)"
        Me.rbMediumSQ.UseVisualStyleBackColor = True
        '
        'rbSlowSQ
        '
        Me.rbSlowSQ.AutoSize = True
        Me.rbSlowSQ.Location = New System.Drawing.Point(64, 16)
        Me.rbSlowSQ.Name = "rbSlowSQ"
        Me.rbSlowSQ.Size = New System.Drawing.Size(49, 18)
        Me.rbSlowSQ.TabIndex = 1
        Me.rbSlowSQ.TabStop = True
        Me.rbSlowSQ.Text = "Slow"
        Me.rbSlowSQ.UseVisualStyleBackColor = True
        '
        'rbFastSQ
        '
        Me.rbFastSQ.AutoSize = True
        Me.rbFastSQ.Location = New System.Drawing.Point(6, 16)
        Me.rbFastSQ.Name = "rbFastSQ"
        Me.rbFastSQ.Size = New System.Drawing.Size(46, 18)
        Me.rbFastSQ.TabIndex = 0
        Me.rbFastSQ.TabStop = True
        Me.rbFastSQ.Text = "Fast"
        Me.rbFastSQ.UseVisualStyleBackColor = True
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.Label23)
        Me.GroupBox8.Controls.Add(Me.udPALPF)
        Me.GroupBox8.Controls.Add(Me.cboPal)
        Me.GroupBox8.Controls.Add(Me.Label19)
        Me.GroupBox8.Controls.Add(Me.Label43)
        Me.GroupBox8.Controls.Add(Me.Label42)
        Me.GroupBox8.Controls.Add(Me.Label41)
        Me.GroupBox8.Controls.Add(Me.spnAverage)
        Me.GroupBox8.Controls.Add(Me.spnClip)
        Me.GroupBox8.Controls.Add(Me.spnMaxScale)
        Me.GroupBox8.Controls.Add(Me.rbLog)
        Me.GroupBox8.Controls.Add(Me.rbRoot)
        Me.GroupBox8.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox8.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.GroupBox8.Location = New System.Drawing.Point(9, 125)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(328, 85)
        Me.GroupBox8.TabIndex = 3
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "FFT Mode"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(190, 62)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(58, 14)
        Me.Label23.TabIndex = 11
        Me.Label23.Text = "WF Factor"
        '
        'udPALPF
        '
        Me.udPALPF.DecimalPlaces = 1
        Me.udPALPF.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.udPALPF.Location = New System.Drawing.Point(258, 58)
        Me.udPALPF.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.udPALPF.Minimum = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.udPALPF.Name = "udPALPF"
        Me.udPALPF.Size = New System.Drawing.Size(42, 22)
        Me.udPALPF.TabIndex = 10
        Me.udPALPF.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'cboPal
        '
        Me.cboPal.FormattingEnabled = True
        Me.cboPal.Items.AddRange(New Object() {"Default", "Banana", "Bizarre", "Blue", "Blueband", "Brown", "Cold Fire", "Cyan05", "Cyan10", "Cyan20", "Gray", "Jungle", "Negative", "Orange", "Pink", "Rainbow", "Scope", "Scope1", "Sunburst", "Topo", "TTC"})
        Me.cboPal.Location = New System.Drawing.Point(99, 58)
        Me.cboPal.Name = "cboPal"
        Me.cboPal.Size = New System.Drawing.Size(85, 22)
        Me.cboPal.TabIndex = 9
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(6, 62)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(82, 14)
        Me.Label19.TabIndex = 8
        Me.Label19.Text = "Waterfall Color"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(237, 19)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(48, 14)
        Me.Label43.TabIndex = 7
        Me.Label43.Text = "Average"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(155, 19)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(46, 14)
        Me.Label42.TabIndex = 6
        Me.Label42.Text = "Clipping"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(73, 19)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(58, 14)
        Me.Label41.TabIndex = 5
        Me.Label41.Text = "Max Scale"
        '
        'spnAverage
        '
        Me.spnAverage.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.spnAverage.Location = New System.Drawing.Point(237, 35)
        Me.spnAverage.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.spnAverage.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.spnAverage.Name = "spnAverage"
        Me.spnAverage.Size = New System.Drawing.Size(65, 20)
        Me.spnAverage.TabIndex = 4
        Me.spnAverage.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'spnClip
        '
        Me.spnClip.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.spnClip.Location = New System.Drawing.Point(155, 35)
        Me.spnClip.Name = "spnClip"
        Me.spnClip.Size = New System.Drawing.Size(65, 20)
        Me.spnClip.TabIndex = 3
        '
        'spnMaxScale
        '
        Me.spnMaxScale.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.spnMaxScale.Location = New System.Drawing.Point(73, 35)
        Me.spnMaxScale.Name = "spnMaxScale"
        Me.spnMaxScale.Size = New System.Drawing.Size(65, 20)
        Me.spnMaxScale.TabIndex = 2
        '
        'rbLog
        '
        Me.rbLog.AutoSize = True
        Me.rbLog.Checked = True
        Me.rbLog.Location = New System.Drawing.Point(9, 19)
        Me.rbLog.Name = "rbLog"
        Me.rbLog.Size = New System.Drawing.Size(42, 18)
        Me.rbLog.TabIndex = 0
        Me.rbLog.TabStop = True
        Me.rbLog.Text = "Log"
        Me.rbLog.UseVisualStyleBackColor = True
        '
        'rbRoot
        '
        Me.rbRoot.AutoSize = True
        Me.rbRoot.Location = New System.Drawing.Point(9, 35)
        Me.rbRoot.Name = "rbRoot"
        Me.rbRoot.Size = New System.Drawing.Size(48, 18)
        Me.rbRoot.TabIndex = 1
        Me.rbRoot.Text = "Root"
        Me.rbRoot.UseVisualStyleBackColor = True
        '
        'cboWebMap
        '
        Me.cboWebMap.FormattingEnabled = True
        Me.cboWebMap.Items.AddRange(New Object() {"United States", "North America", "South America", "Europe", "Africa", "Asia", "Oceania", "Eastern Hemisphere", "Western Hemisphere", "Northern Hemisphere", "Southern Hemisphere", "World", "Center on Me", "Mid Pacific", "Mid Atlantic"})
        Me.cboWebMap.Location = New System.Drawing.Point(84, 12)
        Me.cboWebMap.Name = "cboWebMap"
        Me.cboWebMap.Size = New System.Drawing.Size(253, 22)
        Me.cboWebMap.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label1.Location = New System.Drawing.Point(6, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(55, 14)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Web Map"
        '
        'TabPagePersonal
        '
        Me.TabPagePersonal.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.TabPagePersonal.Controls.Add(Me.GroupBox2)
        Me.TabPagePersonal.Controls.Add(Me.gbRadio)
        Me.TabPagePersonal.Location = New System.Drawing.Point(4, 42)
        Me.TabPagePersonal.Name = "TabPagePersonal"
        Me.TabPagePersonal.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPagePersonal.Size = New System.Drawing.Size(363, 431)
        Me.TabPagePersonal.TabIndex = 10
        Me.TabPagePersonal.Text = "Personal - Radio Control"
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.Controls.Add(Me.TableLayoutPanel3)
        Me.GroupBox2.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.GroupBox2.Location = New System.Drawing.Point(9, 6)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(340, 185)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Personal Information"
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.ColumnCount = 8
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel3.Controls.Add(Me.Label9, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.Label10, 2, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.Label11, 0, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.edFirstName, 0, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.edLastName, 2, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.edCounty, 0, 3)
        Me.TableLayoutPanel3.Controls.Add(Me.Label12, 3, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.Label13, 3, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.Label14, 4, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.Label15, 6, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.edAddress, 4, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.edCity, 3, 3)
        Me.TableLayoutPanel3.Controls.Add(Me.edState, 5, 3)
        Me.TableLayoutPanel3.Controls.Add(Me.edZip, 6, 3)
        Me.TableLayoutPanel3.Controls.Add(Me.Label16, 0, 4)
        Me.TableLayoutPanel3.Controls.Add(Me.Label17, 2, 4)
        Me.TableLayoutPanel3.Controls.Add(Me.Label20, 4, 4)
        Me.TableLayoutPanel3.Controls.Add(Me.Label21, 6, 4)
        Me.TableLayoutPanel3.Controls.Add(Me.edTenTen, 0, 5)
        Me.TableLayoutPanel3.Controls.Add(Me.edVP, 2, 5)
        Me.TableLayoutPanel3.Controls.Add(Me.edEPC, 4, 5)
        Me.TableLayoutPanel3.Controls.Add(Me.edP070, 6, 5)
        Me.TableLayoutPanel3.Controls.Add(Me.Label22, 0, 6)
        Me.TableLayoutPanel3.Controls.Add(Me.edEmail, 0, 7)
        Me.TableLayoutPanel3.Controls.Add(Me.Label25, 4, 6)
        Me.TableLayoutPanel3.Controls.Add(Me.edWeb, 4, 7)
        Me.TableLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(3, 18)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 8
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(334, 164)
        Me.TableLayoutPanel3.TabIndex = 0
        '
        'Label9
        '
        Me.Label9.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label9.AutoSize = True
        Me.TableLayoutPanel3.SetColumnSpan(Me.Label9, 2)
        Me.Label9.Location = New System.Drawing.Point(3, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(67, 13)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "First Name"
        '
        'Label10
        '
        Me.Label10.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label10.AutoSize = True
        Me.TableLayoutPanel3.SetColumnSpan(Me.Label10, 2)
        Me.Label10.Location = New System.Drawing.Point(85, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(67, 13)
        Me.Label10.TabIndex = 1
        Me.Label10.Text = "Last Name"
        '
        'Label11
        '
        Me.Label11.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label11.AutoSize = True
        Me.TableLayoutPanel3.SetColumnSpan(Me.Label11, 2)
        Me.Label11.Location = New System.Drawing.Point(3, 39)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(46, 13)
        Me.Label11.TabIndex = 2
        Me.Label11.Text = "County"
        '
        'edFirstName
        '
        Me.edFirstName.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel3.SetColumnSpan(Me.edFirstName, 2)
        Me.edFirstName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.edFirstName.Location = New System.Drawing.Point(3, 16)
        Me.edFirstName.Name = "edFirstName"
        Me.edFirstName.Size = New System.Drawing.Size(76, 20)
        Me.edFirstName.TabIndex = 0
        '
        'edLastName
        '
        Me.edLastName.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel3.SetColumnSpan(Me.edLastName, 2)
        Me.edLastName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.edLastName.Location = New System.Drawing.Point(85, 16)
        Me.edLastName.Name = "edLastName"
        Me.edLastName.Size = New System.Drawing.Size(76, 20)
        Me.edLastName.TabIndex = 1
        '
        'edCounty
        '
        Me.edCounty.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel3.SetColumnSpan(Me.edCounty, 3)
        Me.edCounty.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.edCounty.Location = New System.Drawing.Point(3, 55)
        Me.edCounty.Name = "edCounty"
        Me.edCounty.Size = New System.Drawing.Size(117, 20)
        Me.edCounty.TabIndex = 3
        '
        'Label12
        '
        Me.Label12.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label12.AutoSize = True
        Me.TableLayoutPanel3.SetColumnSpan(Me.Label12, 2)
        Me.Label12.Location = New System.Drawing.Point(167, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(52, 13)
        Me.Label12.TabIndex = 6
        Me.Label12.Text = "Address"
        '
        'Label13
        '
        Me.Label13.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(126, 39)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(28, 13)
        Me.Label13.TabIndex = 7
        Me.Label13.Text = "City"
        '
        'Label14
        '
        Me.Label14.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label14.AutoSize = True
        Me.TableLayoutPanel3.SetColumnSpan(Me.Label14, 2)
        Me.Label14.Location = New System.Drawing.Point(167, 39)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(76, 13)
        Me.Label14.TabIndex = 8
        Me.Label14.Text = "State"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'Label15
        '
        Me.Label15.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label15.AutoSize = True
        Me.TableLayoutPanel3.SetColumnSpan(Me.Label15, 2)
        Me.Label15.Location = New System.Drawing.Point(249, 39)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(58, 13)
        Me.Label15.TabIndex = 9
        Me.Label15.Text = "Zip Code"
        '
        'edAddress
        '
        Me.edAddress.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel3.SetColumnSpan(Me.edAddress, 4)
        Me.edAddress.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.edAddress.Location = New System.Drawing.Point(167, 16)
        Me.edAddress.Name = "edAddress"
        Me.edAddress.Size = New System.Drawing.Size(164, 20)
        Me.edAddress.TabIndex = 2
        '
        'edCity
        '
        Me.edCity.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel3.SetColumnSpan(Me.edCity, 2)
        Me.edCity.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.edCity.Location = New System.Drawing.Point(126, 55)
        Me.edCity.Name = "edCity"
        Me.edCity.Size = New System.Drawing.Size(76, 20)
        Me.edCity.TabIndex = 4
        '
        'edState
        '
        Me.edState.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.edState.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.edState.Location = New System.Drawing.Point(208, 55)
        Me.edState.Name = "edState"
        Me.edState.Size = New System.Drawing.Size(35, 20)
        Me.edState.TabIndex = 5
        '
        'edZip
        '
        Me.edZip.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel3.SetColumnSpan(Me.edZip, 2)
        Me.edZip.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.edZip.Location = New System.Drawing.Point(249, 55)
        Me.edZip.Name = "edZip"
        Me.edZip.Size = New System.Drawing.Size(82, 20)
        Me.edZip.TabIndex = 6
        '
        'Label16
        '
        Me.Label16.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label16.AutoSize = True
        Me.TableLayoutPanel3.SetColumnSpan(Me.Label16, 2)
        Me.Label16.Location = New System.Drawing.Point(3, 78)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(55, 13)
        Me.Label16.TabIndex = 14
        Me.Label16.Text = "Ten-Ten"
        '
        'Label17
        '
        Me.Label17.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label17.AutoSize = True
        Me.TableLayoutPanel3.SetColumnSpan(Me.Label17, 2)
        Me.Label17.Location = New System.Drawing.Point(85, 78)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(23, 13)
        Me.Label17.TabIndex = 15
        Me.Label17.Text = "VP"
        '
        'Label20
        '
        Me.Label20.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label20.AutoSize = True
        Me.TableLayoutPanel3.SetColumnSpan(Me.Label20, 2)
        Me.Label20.Location = New System.Drawing.Point(167, 78)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(31, 13)
        Me.Label20.TabIndex = 16
        Me.Label20.Text = "EPC"
        '
        'Label21
        '
        Me.Label21.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label21.AutoSize = True
        Me.TableLayoutPanel3.SetColumnSpan(Me.Label21, 2)
        Me.Label21.Location = New System.Drawing.Point(249, 78)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(36, 13)
        Me.Label21.TabIndex = 17
        Me.Label21.Text = "P070"
        '
        'edTenTen
        '
        Me.edTenTen.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel3.SetColumnSpan(Me.edTenTen, 2)
        Me.edTenTen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.edTenTen.Location = New System.Drawing.Point(3, 94)
        Me.edTenTen.Name = "edTenTen"
        Me.edTenTen.Size = New System.Drawing.Size(76, 20)
        Me.edTenTen.TabIndex = 7
        '
        'edVP
        '
        Me.edVP.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel3.SetColumnSpan(Me.edVP, 2)
        Me.edVP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.edVP.Location = New System.Drawing.Point(85, 94)
        Me.edVP.Name = "edVP"
        Me.edVP.Size = New System.Drawing.Size(76, 20)
        Me.edVP.TabIndex = 8
        '
        'edEPC
        '
        Me.edEPC.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel3.SetColumnSpan(Me.edEPC, 2)
        Me.edEPC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.edEPC.Location = New System.Drawing.Point(167, 94)
        Me.edEPC.Name = "edEPC"
        Me.edEPC.Size = New System.Drawing.Size(76, 20)
        Me.edEPC.TabIndex = 9
        '
        'edP070
        '
        Me.edP070.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel3.SetColumnSpan(Me.edP070, 2)
        Me.edP070.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.edP070.Location = New System.Drawing.Point(249, 94)
        Me.edP070.Name = "edP070"
        Me.edP070.Size = New System.Drawing.Size(82, 20)
        Me.edP070.TabIndex = 10
        '
        'Label22
        '
        Me.Label22.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label22.AutoSize = True
        Me.TableLayoutPanel3.SetColumnSpan(Me.Label22, 3)
        Me.Label22.Location = New System.Drawing.Point(3, 117)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(86, 13)
        Me.Label22.TabIndex = 18
        Me.Label22.Text = "Email Address"
        '
        'edEmail
        '
        Me.edEmail.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel3.SetColumnSpan(Me.edEmail, 4)
        Me.edEmail.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.edEmail.Location = New System.Drawing.Point(3, 133)
        Me.edEmail.Name = "edEmail"
        Me.edEmail.Size = New System.Drawing.Size(158, 20)
        Me.edEmail.TabIndex = 11
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.TableLayoutPanel3.SetColumnSpan(Me.Label25, 3)
        Me.Label25.Location = New System.Drawing.Point(167, 117)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(82, 13)
        Me.Label25.TabIndex = 20
        Me.Label25.Text = "Web Address"
        '
        'edWeb
        '
        Me.edWeb.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel3.SetColumnSpan(Me.edWeb, 4)
        Me.edWeb.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.edWeb.Location = New System.Drawing.Point(167, 133)
        Me.edWeb.Name = "edWeb"
        Me.edWeb.Size = New System.Drawing.Size(164, 20)
        Me.edWeb.TabIndex = 12
        '
        'gbRadio
        '
        Me.gbRadio.BackColor = System.Drawing.Color.Transparent
        Me.gbRadio.Controls.Add(Me.Button3)
        Me.gbRadio.Controls.Add(Me.txtCommander)
        Me.gbRadio.Controls.Add(Me.rbCommander)
        Me.gbRadio.Controls.Add(Me.cbAutoStart)
        Me.gbRadio.Controls.Add(Me.cbActivePTT)
        Me.gbRadio.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbRadio.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.gbRadio.Location = New System.Drawing.Point(9, 197)
        Me.gbRadio.Name = "gbRadio"
        Me.gbRadio.Size = New System.Drawing.Size(340, 207)
        Me.gbRadio.TabIndex = 1
        Me.gbRadio.TabStop = False
        Me.gbRadio.Text = "Radio Control"
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(294, 57)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(28, 23)
        Me.Button3.TabIndex = 32
        Me.Button3.Text = "..."
        Me.ToolTip1.SetToolTip(Me.Button3, "Click to specify path to Commander")
        Me.Button3.UseVisualStyleBackColor = True
        '
        'txtCommander
        '
        Me.txtCommander.Location = New System.Drawing.Point(6, 57)
        Me.txtCommander.Name = "txtCommander"
        Me.txtCommander.Size = New System.Drawing.Size(282, 22)
        Me.txtCommander.TabIndex = 31
        Me.txtCommander.Text = "C:\DXLab\Commander\CI-V Commander.exe"
        '
        'rbCommander
        '
        Me.rbCommander.AutoSize = True
        Me.rbCommander.Font = New System.Drawing.Font("Microsoft Sans Serif", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbCommander.Location = New System.Drawing.Point(10, 19)
        Me.rbCommander.Name = "rbCommander"
        Me.rbCommander.Size = New System.Drawing.Size(321, 37)
        Me.rbCommander.TabIndex = 29
        Me.rbCommander.TabStop = True
        Me.rbCommander.Text = "DXLabs Commander"
        Me.rbCommander.UseVisualStyleBackColor = True
        '
        'cbAutoStart
        '
        Me.cbAutoStart.AutoSize = True
        Me.cbAutoStart.Location = New System.Drawing.Point(70, 184)
        Me.cbAutoStart.Name = "cbAutoStart"
        Me.cbAutoStart.Size = New System.Drawing.Size(170, 18)
        Me.cbAutoStart.TabIndex = 28
        Me.cbAutoStart.Text = "Auto start on program launch"
        Me.cbAutoStart.UseVisualStyleBackColor = True
        '
        'cbActivePTT
        '
        Me.cbActivePTT.AutoSize = True
        Me.cbActivePTT.Location = New System.Drawing.Point(70, 161)
        Me.cbActivePTT.Name = "cbActivePTT"
        Me.cbActivePTT.Size = New System.Drawing.Size(153, 18)
        Me.cbActivePTT.TabIndex = 9
        Me.cbActivePTT.Text = "CAT Controlled T/R Switch"
        Me.cbActivePTT.UseVisualStyleBackColor = True
        '
        'TabPageAlert
        '
        Me.TabPageAlert.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.TabPageAlert.Controls.Add(Me.Panel2)
        Me.TabPageAlert.Location = New System.Drawing.Point(4, 42)
        Me.TabPageAlert.Name = "TabPageAlert"
        Me.TabPageAlert.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageAlert.Size = New System.Drawing.Size(363, 431)
        Me.TabPageAlert.TabIndex = 13
        Me.TabPageAlert.Text = "Alerter"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Transparent
        Me.Panel2.Controls.Add(Me.gbWaveFile)
        Me.Panel2.Controls.Add(Me.Label71)
        Me.Panel2.Controls.Add(Me.btnTest)
        Me.Panel2.Controls.Add(Me.gbComPort)
        Me.Panel2.Controls.Add(Me.gbAlertType)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel2.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Panel2.Location = New System.Drawing.Point(3, 3)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(357, 425)
        Me.Panel2.TabIndex = 0
        '
        'gbWaveFile
        '
        Me.gbWaveFile.Controls.Add(Me.txtAlertWaveFile)
        Me.gbWaveFile.Controls.Add(Me.Label70)
        Me.gbWaveFile.Controls.Add(Me.btnBrowse)
        Me.gbWaveFile.Enabled = False
        Me.gbWaveFile.Location = New System.Drawing.Point(13, 213)
        Me.gbWaveFile.Name = "gbWaveFile"
        Me.gbWaveFile.Size = New System.Drawing.Size(339, 82)
        Me.gbWaveFile.TabIndex = 7
        Me.gbWaveFile.TabStop = False
        '
        'txtAlertWaveFile
        '
        Me.txtAlertWaveFile.Location = New System.Drawing.Point(8, 43)
        Me.txtAlertWaveFile.Name = "txtAlertWaveFile"
        Me.txtAlertWaveFile.Size = New System.Drawing.Size(292, 22)
        Me.txtAlertWaveFile.TabIndex = 4
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.Location = New System.Drawing.Point(10, 24)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(101, 14)
        Me.Label70.TabIndex = 2
        Me.Label70.Text = "Wave File Location"
        '
        'btnBrowse
        '
        Me.btnBrowse.Location = New System.Drawing.Point(306, 43)
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.Size = New System.Drawing.Size(32, 23)
        Me.btnBrowse.TabIndex = 3
        Me.btnBrowse.Text = "..."
        Me.btnBrowse.UseVisualStyleBackColor = True
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Location = New System.Drawing.Point(103, 17)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(69, 14)
        Me.Label71.TabIndex = 6
        Me.Label71.Tag = "0"
        Me.Label71.Text = "Setup Utility"
        '
        'btnTest
        '
        Me.btnTest.Location = New System.Drawing.Point(141, 310)
        Me.btnTest.Name = "btnTest"
        Me.btnTest.Size = New System.Drawing.Size(75, 23)
        Me.btnTest.TabIndex = 5
        Me.btnTest.Text = "Test"
        Me.btnTest.UseVisualStyleBackColor = True
        '
        'gbComPort
        '
        Me.gbComPort.Controls.Add(Me.cbAlertDTR)
        Me.gbComPort.Controls.Add(Me.cbAlertRTS)
        Me.gbComPort.Controls.Add(Me.Label26)
        Me.gbComPort.Controls.Add(Me.cboAlertComPort)
        Me.gbComPort.Enabled = False
        Me.gbComPort.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.gbComPort.Location = New System.Drawing.Point(153, 49)
        Me.gbComPort.Name = "gbComPort"
        Me.gbComPort.Size = New System.Drawing.Size(152, 155)
        Me.gbComPort.TabIndex = 1
        Me.gbComPort.TabStop = False
        Me.gbComPort.Text = "Com Port Setup"
        '
        'cbAlertDTR
        '
        Me.cbAlertDTR.AutoSize = True
        Me.cbAlertDTR.Location = New System.Drawing.Point(77, 129)
        Me.cbAlertDTR.Name = "cbAlertDTR"
        Me.cbAlertDTR.Size = New System.Drawing.Size(47, 18)
        Me.cbAlertDTR.TabIndex = 3
        Me.cbAlertDTR.Text = "DTR"
        Me.cbAlertDTR.UseVisualStyleBackColor = True
        '
        'cbAlertRTS
        '
        Me.cbAlertRTS.AutoSize = True
        Me.cbAlertRTS.Location = New System.Drawing.Point(17, 129)
        Me.cbAlertRTS.Name = "cbAlertRTS"
        Me.cbAlertRTS.Size = New System.Drawing.Size(45, 18)
        Me.cbAlertRTS.TabIndex = 2
        Me.cbAlertRTS.Text = "RTS"
        Me.cbAlertRTS.UseVisualStyleBackColor = True
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(17, 31)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(52, 14)
        Me.Label26.TabIndex = 1
        Me.Label26.Text = "Com Port"
        '
        'cboAlertComPort
        '
        Me.cboAlertComPort.FormattingEnabled = True
        Me.cboAlertComPort.Location = New System.Drawing.Point(17, 65)
        Me.cboAlertComPort.Name = "cboAlertComPort"
        Me.cboAlertComPort.Size = New System.Drawing.Size(121, 22)
        Me.cboAlertComPort.TabIndex = 0
        '
        'gbAlertType
        '
        Me.gbAlertType.Controls.Add(Me.rbSpeaker)
        Me.gbAlertType.Controls.Add(Me.rbComPort)
        Me.gbAlertType.Controls.Add(Me.rbMessageBox)
        Me.gbAlertType.Controls.Add(Me.rbWaveFile)
        Me.gbAlertType.Controls.Add(Me.rbNone)
        Me.gbAlertType.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.gbAlertType.Location = New System.Drawing.Point(13, 49)
        Me.gbAlertType.Name = "gbAlertType"
        Me.gbAlertType.Size = New System.Drawing.Size(134, 158)
        Me.gbAlertType.TabIndex = 0
        Me.gbAlertType.TabStop = False
        Me.gbAlertType.Text = "Alert Type"
        '
        'rbSpeaker
        '
        Me.rbSpeaker.AutoSize = True
        Me.rbSpeaker.Location = New System.Drawing.Point(15, 135)
        Me.rbSpeaker.Name = "rbSpeaker"
        Me.rbSpeaker.Size = New System.Drawing.Size(93, 18)
        Me.rbSpeaker.TabIndex = 4
        Me.rbSpeaker.Tag = "4"
        Me.rbSpeaker.Text = "Beep Speaker"
        Me.rbSpeaker.UseVisualStyleBackColor = True
        '
        'rbComPort
        '
        Me.rbComPort.AutoSize = True
        Me.rbComPort.Location = New System.Drawing.Point(15, 108)
        Me.rbComPort.Name = "rbComPort"
        Me.rbComPort.Size = New System.Drawing.Size(70, 18)
        Me.rbComPort.TabIndex = 3
        Me.rbComPort.Tag = "3"
        Me.rbComPort.Text = "Com Port"
        Me.rbComPort.UseVisualStyleBackColor = True
        '
        'rbMessageBox
        '
        Me.rbMessageBox.AutoSize = True
        Me.rbMessageBox.Location = New System.Drawing.Point(15, 81)
        Me.rbMessageBox.Name = "rbMessageBox"
        Me.rbMessageBox.Size = New System.Drawing.Size(91, 18)
        Me.rbMessageBox.TabIndex = 2
        Me.rbMessageBox.Tag = "2"
        Me.rbMessageBox.Text = "Message Box"
        Me.rbMessageBox.UseVisualStyleBackColor = True
        '
        'rbWaveFile
        '
        Me.rbWaveFile.AutoSize = True
        Me.rbWaveFile.Location = New System.Drawing.Point(15, 54)
        Me.rbWaveFile.Name = "rbWaveFile"
        Me.rbWaveFile.Size = New System.Drawing.Size(75, 18)
        Me.rbWaveFile.TabIndex = 1
        Me.rbWaveFile.Tag = "1"
        Me.rbWaveFile.Text = "Wave File"
        Me.rbWaveFile.UseVisualStyleBackColor = True
        '
        'rbNone
        '
        Me.rbNone.AutoSize = True
        Me.rbNone.Checked = True
        Me.rbNone.Location = New System.Drawing.Point(15, 27)
        Me.rbNone.Name = "rbNone"
        Me.rbNone.Size = New System.Drawing.Size(51, 18)
        Me.rbNone.TabIndex = 0
        Me.rbNone.TabStop = True
        Me.rbNone.Text = "None"
        Me.rbNone.UseVisualStyleBackColor = True
        '
        'TabPageAnchor
        '
        Me.TabPageAnchor.Controls.Add(Me.TableLayoutPanel4)
        Me.TabPageAnchor.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPageAnchor.Location = New System.Drawing.Point(4, 42)
        Me.TabPageAnchor.Name = "TabPageAnchor"
        Me.TabPageAnchor.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageAnchor.Size = New System.Drawing.Size(363, 431)
        Me.TabPageAnchor.TabIndex = 14
        Me.TabPageAnchor.Text = "Anchor Frequencies"
        Me.TabPageAnchor.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.ColumnCount = 5
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel4.Controls.Add(Me.txtBand1, 0, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.txtBand2, 1, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.txtBand3, 2, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.txtBand4, 3, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.txtBand5, 4, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.txtBand6, 0, 3)
        Me.TableLayoutPanel4.Controls.Add(Me.txtBand7, 1, 3)
        Me.TableLayoutPanel4.Controls.Add(Me.txtBand8, 2, 3)
        Me.TableLayoutPanel4.Controls.Add(Me.txtBand9, 3, 3)
        Me.TableLayoutPanel4.Controls.Add(Me.txtBand10, 4, 3)
        Me.TableLayoutPanel4.Controls.Add(Me.txtBand11, 0, 5)
        Me.TableLayoutPanel4.Controls.Add(Me.txtBand12, 1, 5)
        Me.TableLayoutPanel4.Controls.Add(Me.txtBand13, 2, 5)
        Me.TableLayoutPanel4.Controls.Add(Me.txtBand14, 3, 5)
        Me.TableLayoutPanel4.Controls.Add(Me.txtBand15, 4, 5)
        Me.TableLayoutPanel4.Controls.Add(Me.txtBand16, 0, 7)
        Me.TableLayoutPanel4.Controls.Add(Me.txtBand17, 1, 7)
        Me.TableLayoutPanel4.Controls.Add(Me.txtBand18, 2, 7)
        Me.TableLayoutPanel4.Controls.Add(Me.txtBand19, 3, 7)
        Me.TableLayoutPanel4.Controls.Add(Me.txtBand20, 4, 7)
        Me.TableLayoutPanel4.Controls.Add(Me.txtBand24, 3, 9)
        Me.TableLayoutPanel4.Controls.Add(Me.txtBand23, 2, 9)
        Me.TableLayoutPanel4.Controls.Add(Me.txtBand22, 1, 9)
        Me.TableLayoutPanel4.Controls.Add(Me.txtBand21, 0, 9)
        Me.TableLayoutPanel4.Controls.Add(Me.cboModes, 4, 9)
        Me.TableLayoutPanel4.Controls.Add(Me.lblfreq0, 0, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.lblfreq1, 1, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.lblfreq2, 2, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.lblfreq3, 3, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.lblfreq4, 4, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.lblfreq9, 4, 2)
        Me.TableLayoutPanel4.Controls.Add(Me.lblfreq8, 3, 2)
        Me.TableLayoutPanel4.Controls.Add(Me.lblfreq7, 2, 2)
        Me.TableLayoutPanel4.Controls.Add(Me.lblfreq6, 1, 2)
        Me.TableLayoutPanel4.Controls.Add(Me.lblfreq5, 0, 2)
        Me.TableLayoutPanel4.Controls.Add(Me.lblfreq10, 0, 4)
        Me.TableLayoutPanel4.Controls.Add(Me.lblfreq11, 1, 4)
        Me.TableLayoutPanel4.Controls.Add(Me.lblfreq12, 2, 4)
        Me.TableLayoutPanel4.Controls.Add(Me.lblfreq13, 3, 4)
        Me.TableLayoutPanel4.Controls.Add(Me.lblfreq14, 4, 4)
        Me.TableLayoutPanel4.Controls.Add(Me.lblfreq15, 0, 6)
        Me.TableLayoutPanel4.Controls.Add(Me.lblfreq16, 1, 6)
        Me.TableLayoutPanel4.Controls.Add(Me.lblfreq17, 2, 6)
        Me.TableLayoutPanel4.Controls.Add(Me.lblfreq18, 3, 6)
        Me.TableLayoutPanel4.Controls.Add(Me.lblfreq19, 4, 6)
        Me.TableLayoutPanel4.Controls.Add(Me.lblfreq20, 0, 8)
        Me.TableLayoutPanel4.Controls.Add(Me.lblfreq21, 1, 8)
        Me.TableLayoutPanel4.Controls.Add(Me.lblfreq22, 2, 8)
        Me.TableLayoutPanel4.Controls.Add(Me.lblfreq23, 3, 8)
        Me.TableLayoutPanel4.Controls.Add(Me.Label81, 4, 8)
        Me.TableLayoutPanel4.Controls.Add(Me.btnUpdate, 4, 11)
        Me.TableLayoutPanel4.Controls.Add(Me.Label18, 0, 10)
        Me.TableLayoutPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 12
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 27.0!))
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(357, 425)
        Me.TableLayoutPanel4.TabIndex = 0
        '
        'txtBand1
        '
        Me.txtBand1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtBand1.Location = New System.Drawing.Point(3, 17)
        Me.txtBand1.Name = "txtBand1"
        Me.txtBand1.Size = New System.Drawing.Size(65, 20)
        Me.txtBand1.TabIndex = 0
        Me.txtBand1.Tag = "0"
        '
        'txtBand2
        '
        Me.txtBand2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtBand2.Location = New System.Drawing.Point(74, 17)
        Me.txtBand2.Name = "txtBand2"
        Me.txtBand2.Size = New System.Drawing.Size(65, 20)
        Me.txtBand2.TabIndex = 1
        Me.txtBand2.Tag = "1"
        '
        'txtBand3
        '
        Me.txtBand3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtBand3.Location = New System.Drawing.Point(145, 17)
        Me.txtBand3.Name = "txtBand3"
        Me.txtBand3.Size = New System.Drawing.Size(65, 20)
        Me.txtBand3.TabIndex = 2
        Me.txtBand3.Tag = "2"
        '
        'txtBand4
        '
        Me.txtBand4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtBand4.Location = New System.Drawing.Point(216, 17)
        Me.txtBand4.Name = "txtBand4"
        Me.txtBand4.Size = New System.Drawing.Size(65, 20)
        Me.txtBand4.TabIndex = 3
        Me.txtBand4.Tag = "3"
        '
        'txtBand5
        '
        Me.txtBand5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtBand5.Location = New System.Drawing.Point(287, 17)
        Me.txtBand5.Name = "txtBand5"
        Me.txtBand5.Size = New System.Drawing.Size(67, 20)
        Me.txtBand5.TabIndex = 4
        Me.txtBand5.Tag = "4"
        '
        'txtBand6
        '
        Me.txtBand6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtBand6.Location = New System.Drawing.Point(3, 57)
        Me.txtBand6.Name = "txtBand6"
        Me.txtBand6.Size = New System.Drawing.Size(65, 20)
        Me.txtBand6.TabIndex = 5
        Me.txtBand6.Tag = "6"
        '
        'txtBand7
        '
        Me.txtBand7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtBand7.Location = New System.Drawing.Point(74, 57)
        Me.txtBand7.Name = "txtBand7"
        Me.txtBand7.Size = New System.Drawing.Size(65, 20)
        Me.txtBand7.TabIndex = 6
        '
        'txtBand8
        '
        Me.txtBand8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtBand8.Location = New System.Drawing.Point(145, 57)
        Me.txtBand8.Name = "txtBand8"
        Me.txtBand8.Size = New System.Drawing.Size(65, 20)
        Me.txtBand8.TabIndex = 7
        Me.txtBand8.Tag = "8"
        '
        'txtBand9
        '
        Me.txtBand9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtBand9.Location = New System.Drawing.Point(216, 57)
        Me.txtBand9.Name = "txtBand9"
        Me.txtBand9.Size = New System.Drawing.Size(65, 20)
        Me.txtBand9.TabIndex = 8
        '
        'txtBand10
        '
        Me.txtBand10.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtBand10.Location = New System.Drawing.Point(287, 57)
        Me.txtBand10.Name = "txtBand10"
        Me.txtBand10.Size = New System.Drawing.Size(67, 20)
        Me.txtBand10.TabIndex = 9
        Me.txtBand10.Tag = "9"
        '
        'txtBand11
        '
        Me.txtBand11.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtBand11.Location = New System.Drawing.Point(3, 97)
        Me.txtBand11.Name = "txtBand11"
        Me.txtBand11.Size = New System.Drawing.Size(65, 20)
        Me.txtBand11.TabIndex = 10
        Me.txtBand11.Tag = "1"
        '
        'txtBand12
        '
        Me.txtBand12.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtBand12.Location = New System.Drawing.Point(74, 97)
        Me.txtBand12.Name = "txtBand12"
        Me.txtBand12.Size = New System.Drawing.Size(65, 20)
        Me.txtBand12.TabIndex = 11
        Me.txtBand12.Tag = "1"
        '
        'txtBand13
        '
        Me.txtBand13.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtBand13.Location = New System.Drawing.Point(145, 97)
        Me.txtBand13.Name = "txtBand13"
        Me.txtBand13.Size = New System.Drawing.Size(65, 20)
        Me.txtBand13.TabIndex = 12
        Me.txtBand13.Tag = "2"
        '
        'txtBand14
        '
        Me.txtBand14.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtBand14.Location = New System.Drawing.Point(216, 97)
        Me.txtBand14.Name = "txtBand14"
        Me.txtBand14.Size = New System.Drawing.Size(65, 20)
        Me.txtBand14.TabIndex = 13
        Me.txtBand14.Tag = "13"
        '
        'txtBand15
        '
        Me.txtBand15.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtBand15.Location = New System.Drawing.Point(287, 97)
        Me.txtBand15.Name = "txtBand15"
        Me.txtBand15.Size = New System.Drawing.Size(67, 20)
        Me.txtBand15.TabIndex = 14
        Me.txtBand15.Tag = "14"
        '
        'txtBand16
        '
        Me.txtBand16.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtBand16.Location = New System.Drawing.Point(3, 137)
        Me.txtBand16.Name = "txtBand16"
        Me.txtBand16.Size = New System.Drawing.Size(65, 20)
        Me.txtBand16.TabIndex = 15
        Me.txtBand16.Tag = "15"
        '
        'txtBand17
        '
        Me.txtBand17.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtBand17.Location = New System.Drawing.Point(74, 137)
        Me.txtBand17.Name = "txtBand17"
        Me.txtBand17.Size = New System.Drawing.Size(65, 20)
        Me.txtBand17.TabIndex = 16
        Me.txtBand17.Tag = "16"
        '
        'txtBand18
        '
        Me.txtBand18.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtBand18.Location = New System.Drawing.Point(145, 137)
        Me.txtBand18.Name = "txtBand18"
        Me.txtBand18.Size = New System.Drawing.Size(65, 20)
        Me.txtBand18.TabIndex = 17
        Me.txtBand18.Tag = "17"
        '
        'txtBand19
        '
        Me.txtBand19.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtBand19.Location = New System.Drawing.Point(216, 137)
        Me.txtBand19.Name = "txtBand19"
        Me.txtBand19.Size = New System.Drawing.Size(65, 20)
        Me.txtBand19.TabIndex = 18
        Me.txtBand19.Tag = "18"
        '
        'txtBand20
        '
        Me.txtBand20.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtBand20.Location = New System.Drawing.Point(287, 137)
        Me.txtBand20.Name = "txtBand20"
        Me.txtBand20.Size = New System.Drawing.Size(67, 20)
        Me.txtBand20.TabIndex = 19
        Me.txtBand20.Tag = "19"
        '
        'txtBand24
        '
        Me.txtBand24.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtBand24.Location = New System.Drawing.Point(216, 177)
        Me.txtBand24.Name = "txtBand24"
        Me.txtBand24.Size = New System.Drawing.Size(65, 20)
        Me.txtBand24.TabIndex = 20
        Me.txtBand24.Tag = "3"
        '
        'txtBand23
        '
        Me.txtBand23.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtBand23.Location = New System.Drawing.Point(145, 177)
        Me.txtBand23.Name = "txtBand23"
        Me.txtBand23.Size = New System.Drawing.Size(65, 20)
        Me.txtBand23.TabIndex = 21
        Me.txtBand23.Tag = "2"
        '
        'txtBand22
        '
        Me.txtBand22.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtBand22.Location = New System.Drawing.Point(74, 177)
        Me.txtBand22.Name = "txtBand22"
        Me.txtBand22.Size = New System.Drawing.Size(65, 20)
        Me.txtBand22.TabIndex = 22
        Me.txtBand22.Tag = "21"
        '
        'txtBand21
        '
        Me.txtBand21.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtBand21.Location = New System.Drawing.Point(3, 177)
        Me.txtBand21.Name = "txtBand21"
        Me.txtBand21.Size = New System.Drawing.Size(65, 20)
        Me.txtBand21.TabIndex = 23
        Me.txtBand21.Tag = "20"
        '
        'cboModes
        '
        Me.cboModes.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboModes.FormattingEnabled = True
        Me.cboModes.Location = New System.Drawing.Point(287, 177)
        Me.cboModes.Name = "cboModes"
        Me.cboModes.Size = New System.Drawing.Size(67, 22)
        Me.cboModes.TabIndex = 24
        '
        'lblfreq0
        '
        Me.lblfreq0.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblfreq0.AutoSize = True
        Me.lblfreq0.Location = New System.Drawing.Point(3, 0)
        Me.lblfreq0.Name = "lblfreq0"
        Me.lblfreq0.Size = New System.Drawing.Size(45, 14)
        Me.lblfreq0.TabIndex = 25
        Me.lblfreq0.Tag = "0"
        Me.lblfreq0.Text = "Label18"
        '
        'lblfreq1
        '
        Me.lblfreq1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblfreq1.AutoSize = True
        Me.lblfreq1.Location = New System.Drawing.Point(74, 0)
        Me.lblfreq1.Name = "lblfreq1"
        Me.lblfreq1.Size = New System.Drawing.Size(45, 14)
        Me.lblfreq1.TabIndex = 26
        Me.lblfreq1.Tag = "1"
        Me.lblfreq1.Text = "Label19"
        '
        'lblfreq2
        '
        Me.lblfreq2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblfreq2.AutoSize = True
        Me.lblfreq2.Location = New System.Drawing.Point(145, 0)
        Me.lblfreq2.Name = "lblfreq2"
        Me.lblfreq2.Size = New System.Drawing.Size(45, 14)
        Me.lblfreq2.TabIndex = 27
        Me.lblfreq2.Tag = "3"
        Me.lblfreq2.Text = "Label23"
        '
        'lblfreq3
        '
        Me.lblfreq3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblfreq3.AutoSize = True
        Me.lblfreq3.Location = New System.Drawing.Point(216, 0)
        Me.lblfreq3.Name = "lblfreq3"
        Me.lblfreq3.Size = New System.Drawing.Size(45, 14)
        Me.lblfreq3.TabIndex = 28
        Me.lblfreq3.Text = "Label24"
        '
        'lblfreq4
        '
        Me.lblfreq4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblfreq4.AutoSize = True
        Me.lblfreq4.Location = New System.Drawing.Point(287, 0)
        Me.lblfreq4.Name = "lblfreq4"
        Me.lblfreq4.Size = New System.Drawing.Size(45, 14)
        Me.lblfreq4.TabIndex = 29
        Me.lblfreq4.Tag = "4"
        Me.lblfreq4.Text = "Label29"
        '
        'lblfreq9
        '
        Me.lblfreq9.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblfreq9.AutoSize = True
        Me.lblfreq9.Location = New System.Drawing.Point(287, 40)
        Me.lblfreq9.Name = "lblfreq9"
        Me.lblfreq9.Size = New System.Drawing.Size(45, 14)
        Me.lblfreq9.TabIndex = 30
        Me.lblfreq9.Tag = "9"
        Me.lblfreq9.Text = "Label31"
        '
        'lblfreq8
        '
        Me.lblfreq8.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblfreq8.AutoSize = True
        Me.lblfreq8.Location = New System.Drawing.Point(216, 40)
        Me.lblfreq8.Name = "lblfreq8"
        Me.lblfreq8.Size = New System.Drawing.Size(45, 14)
        Me.lblfreq8.TabIndex = 31
        Me.lblfreq8.Tag = "8"
        Me.lblfreq8.Text = "Label44"
        '
        'lblfreq7
        '
        Me.lblfreq7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblfreq7.AutoSize = True
        Me.lblfreq7.Location = New System.Drawing.Point(145, 40)
        Me.lblfreq7.Name = "lblfreq7"
        Me.lblfreq7.Size = New System.Drawing.Size(45, 14)
        Me.lblfreq7.TabIndex = 32
        Me.lblfreq7.Text = "Label45"
        '
        'lblfreq6
        '
        Me.lblfreq6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblfreq6.AutoSize = True
        Me.lblfreq6.Location = New System.Drawing.Point(74, 40)
        Me.lblfreq6.Name = "lblfreq6"
        Me.lblfreq6.Size = New System.Drawing.Size(45, 14)
        Me.lblfreq6.TabIndex = 33
        Me.lblfreq6.Tag = "7"
        Me.lblfreq6.Text = "Label46"
        '
        'lblfreq5
        '
        Me.lblfreq5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblfreq5.AutoSize = True
        Me.lblfreq5.Location = New System.Drawing.Point(3, 40)
        Me.lblfreq5.Name = "lblfreq5"
        Me.lblfreq5.Size = New System.Drawing.Size(45, 14)
        Me.lblfreq5.TabIndex = 34
        Me.lblfreq5.Tag = "5"
        Me.lblfreq5.Text = "Label47"
        '
        'lblfreq10
        '
        Me.lblfreq10.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblfreq10.AutoSize = True
        Me.lblfreq10.Location = New System.Drawing.Point(3, 80)
        Me.lblfreq10.Name = "lblfreq10"
        Me.lblfreq10.Size = New System.Drawing.Size(45, 14)
        Me.lblfreq10.TabIndex = 35
        Me.lblfreq10.Tag = "10"
        Me.lblfreq10.Text = "Label48"
        '
        'lblfreq11
        '
        Me.lblfreq11.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblfreq11.AutoSize = True
        Me.lblfreq11.Location = New System.Drawing.Point(74, 80)
        Me.lblfreq11.Name = "lblfreq11"
        Me.lblfreq11.Size = New System.Drawing.Size(45, 14)
        Me.lblfreq11.TabIndex = 36
        Me.lblfreq11.Tag = "11"
        Me.lblfreq11.Text = "Label49"
        '
        'lblfreq12
        '
        Me.lblfreq12.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblfreq12.AutoSize = True
        Me.lblfreq12.Location = New System.Drawing.Point(145, 80)
        Me.lblfreq12.Name = "lblfreq12"
        Me.lblfreq12.Size = New System.Drawing.Size(45, 14)
        Me.lblfreq12.TabIndex = 37
        Me.lblfreq12.Tag = "12"
        Me.lblfreq12.Text = "Label50"
        '
        'lblfreq13
        '
        Me.lblfreq13.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblfreq13.AutoSize = True
        Me.lblfreq13.Location = New System.Drawing.Point(216, 80)
        Me.lblfreq13.Name = "lblfreq13"
        Me.lblfreq13.Size = New System.Drawing.Size(45, 14)
        Me.lblfreq13.TabIndex = 38
        Me.lblfreq13.Tag = "13"
        Me.lblfreq13.Text = "Label51"
        '
        'lblfreq14
        '
        Me.lblfreq14.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblfreq14.AutoSize = True
        Me.lblfreq14.Location = New System.Drawing.Point(287, 80)
        Me.lblfreq14.Name = "lblfreq14"
        Me.lblfreq14.Size = New System.Drawing.Size(45, 14)
        Me.lblfreq14.TabIndex = 39
        Me.lblfreq14.Tag = "14"
        Me.lblfreq14.Text = "Label52"
        '
        'lblfreq15
        '
        Me.lblfreq15.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblfreq15.AutoSize = True
        Me.lblfreq15.Location = New System.Drawing.Point(3, 120)
        Me.lblfreq15.Name = "lblfreq15"
        Me.lblfreq15.Size = New System.Drawing.Size(45, 14)
        Me.lblfreq15.TabIndex = 40
        Me.lblfreq15.Tag = "15"
        Me.lblfreq15.Text = "Label72"
        '
        'lblfreq16
        '
        Me.lblfreq16.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblfreq16.AutoSize = True
        Me.lblfreq16.Location = New System.Drawing.Point(74, 120)
        Me.lblfreq16.Name = "lblfreq16"
        Me.lblfreq16.Size = New System.Drawing.Size(45, 14)
        Me.lblfreq16.TabIndex = 41
        Me.lblfreq16.Tag = "1"
        Me.lblfreq16.Text = "Label73"
        '
        'lblfreq17
        '
        Me.lblfreq17.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblfreq17.AutoSize = True
        Me.lblfreq17.Location = New System.Drawing.Point(145, 120)
        Me.lblfreq17.Name = "lblfreq17"
        Me.lblfreq17.Size = New System.Drawing.Size(45, 14)
        Me.lblfreq17.TabIndex = 42
        Me.lblfreq17.Tag = "7"
        Me.lblfreq17.Text = "Label74"
        '
        'lblfreq18
        '
        Me.lblfreq18.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblfreq18.AutoSize = True
        Me.lblfreq18.Location = New System.Drawing.Point(216, 120)
        Me.lblfreq18.Name = "lblfreq18"
        Me.lblfreq18.Size = New System.Drawing.Size(45, 14)
        Me.lblfreq18.TabIndex = 43
        Me.lblfreq18.Tag = "18"
        Me.lblfreq18.Text = "Label75"
        '
        'lblfreq19
        '
        Me.lblfreq19.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblfreq19.AutoSize = True
        Me.lblfreq19.Location = New System.Drawing.Point(287, 120)
        Me.lblfreq19.Name = "lblfreq19"
        Me.lblfreq19.Size = New System.Drawing.Size(45, 14)
        Me.lblfreq19.TabIndex = 44
        Me.lblfreq19.Tag = "19"
        Me.lblfreq19.Text = "Label76"
        '
        'lblfreq20
        '
        Me.lblfreq20.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblfreq20.AutoSize = True
        Me.lblfreq20.Location = New System.Drawing.Point(3, 160)
        Me.lblfreq20.Name = "lblfreq20"
        Me.lblfreq20.Size = New System.Drawing.Size(45, 14)
        Me.lblfreq20.TabIndex = 45
        Me.lblfreq20.Tag = "20"
        Me.lblfreq20.Text = "Label77"
        '
        'lblfreq21
        '
        Me.lblfreq21.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblfreq21.AutoSize = True
        Me.lblfreq21.Location = New System.Drawing.Point(74, 160)
        Me.lblfreq21.Name = "lblfreq21"
        Me.lblfreq21.Size = New System.Drawing.Size(45, 14)
        Me.lblfreq21.TabIndex = 46
        Me.lblfreq21.Tag = "21"
        Me.lblfreq21.Text = "Label78"
        '
        'lblfreq22
        '
        Me.lblfreq22.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblfreq22.AutoSize = True
        Me.lblfreq22.Location = New System.Drawing.Point(145, 160)
        Me.lblfreq22.Name = "lblfreq22"
        Me.lblfreq22.Size = New System.Drawing.Size(45, 14)
        Me.lblfreq22.TabIndex = 47
        Me.lblfreq22.Tag = "22"
        Me.lblfreq22.Text = "Label79"
        '
        'lblfreq23
        '
        Me.lblfreq23.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblfreq23.AutoSize = True
        Me.lblfreq23.Location = New System.Drawing.Point(216, 160)
        Me.lblfreq23.Name = "lblfreq23"
        Me.lblfreq23.Size = New System.Drawing.Size(45, 14)
        Me.lblfreq23.TabIndex = 48
        Me.lblfreq23.Tag = "23"
        Me.lblfreq23.Text = "Label80"
        '
        'Label81
        '
        Me.Label81.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label81.AutoSize = True
        Me.Label81.Location = New System.Drawing.Point(287, 160)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(56, 14)
        Me.Label81.TabIndex = 49
        Me.Label81.Text = "PSK Mode"
        '
        'btnUpdate
        '
        Me.btnUpdate.Location = New System.Drawing.Point(287, 401)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(67, 21)
        Me.btnUpdate.TabIndex = 50
        Me.btnUpdate.Text = "Update"
        Me.btnUpdate.UseVisualStyleBackColor = True
        '
        'Label18
        '
        Me.TableLayoutPanel4.SetColumnSpan(Me.Label18, 5)
        Me.Label18.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label18.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label18.Location = New System.Drawing.Point(3, 202)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(351, 196)
        Me.Label18.TabIndex = 51
        Me.Label18.Text = resources.GetString("Label18.Text")
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.TextBox16)
        Me.TabPage1.Controls.Add(Me.TextBox15)
        Me.TabPage1.Controls.Add(Me.TextBox14)
        Me.TabPage1.Controls.Add(Me.TextBox10)
        Me.TabPage1.Controls.Add(Me.TextBox11)
        Me.TabPage1.Controls.Add(Me.TextBox12)
        Me.TabPage1.Controls.Add(Me.TextBox13)
        Me.TabPage1.Controls.Add(Me.TextBox6)
        Me.TabPage1.Controls.Add(Me.TextBox7)
        Me.TabPage1.Controls.Add(Me.TextBox8)
        Me.TabPage1.Controls.Add(Me.TextBox9)
        Me.TabPage1.Controls.Add(Me.TextBox4)
        Me.TabPage1.Controls.Add(Me.TextBox5)
        Me.TabPage1.Controls.Add(Me.TextBox3)
        Me.TabPage1.Controls.Add(Me.TextBox2)
        Me.TabPage1.Controls.Add(Me.Label24)
        Me.TabPage1.Controls.Add(Me.Label38)
        Me.TabPage1.Controls.Add(Me.Label39)
        Me.TabPage1.Controls.Add(Me.Label44)
        Me.TabPage1.Controls.Add(Me.Label45)
        Me.TabPage1.Controls.Add(Me.Label33)
        Me.TabPage1.Controls.Add(Me.Label35)
        Me.TabPage1.Controls.Add(Me.Label36)
        Me.TabPage1.Controls.Add(Me.Label37)
        Me.TabPage1.Controls.Add(Me.Label31)
        Me.TabPage1.Controls.Add(Me.Label32)
        Me.TabPage1.Controls.Add(Me.Label29)
        Me.TabPage1.Location = New System.Drawing.Point(4, 42)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(363, 431)
        Me.TabPage1.TabIndex = 15
        Me.TabPage1.Text = "Frequency Setup"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TextBox16
        '
        Me.TextBox16.Location = New System.Drawing.Point(152, 185)
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.Size = New System.Drawing.Size(100, 22)
        Me.TextBox16.TabIndex = 27
        Me.TextBox16.Text = "21080.0"
        '
        'TextBox15
        '
        Me.TextBox15.Location = New System.Drawing.Point(152, 130)
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.Size = New System.Drawing.Size(100, 22)
        Me.TextBox15.TabIndex = 26
        Me.TextBox15.Text = "14080.0"
        '
        'TextBox14
        '
        Me.TextBox14.Location = New System.Drawing.Point(152, 75)
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Size = New System.Drawing.Size(100, 22)
        Me.TextBox14.TabIndex = 25
        Me.TextBox14.Text = "7070.0"
        '
        'TextBox10
        '
        Me.TextBox10.Location = New System.Drawing.Point(46, 322)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New System.Drawing.Size(100, 22)
        Me.TextBox10.TabIndex = 24
        '
        'TextBox11
        '
        Me.TextBox11.Location = New System.Drawing.Point(46, 295)
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New System.Drawing.Size(100, 22)
        Me.TextBox11.TabIndex = 23
        '
        'TextBox12
        '
        Me.TextBox12.Location = New System.Drawing.Point(46, 267)
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Size = New System.Drawing.Size(100, 22)
        Me.TextBox12.TabIndex = 22
        Me.TextBox12.Text = "50250.0"
        '
        'TextBox13
        '
        Me.TextBox13.Location = New System.Drawing.Point(46, 240)
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Size = New System.Drawing.Size(100, 22)
        Me.TextBox13.TabIndex = 21
        Me.TextBox13.Text = "28120.0"
        '
        'TextBox6
        '
        Me.TextBox6.Location = New System.Drawing.Point(46, 212)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(100, 22)
        Me.TextBox6.TabIndex = 20
        Me.TextBox6.Text = "24920.0"
        '
        'TextBox7
        '
        Me.TextBox7.Location = New System.Drawing.Point(46, 185)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(100, 22)
        Me.TextBox7.TabIndex = 19
        Me.TextBox7.Text = "21070.0"
        '
        'TextBox8
        '
        Me.TextBox8.Location = New System.Drawing.Point(46, 157)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(100, 22)
        Me.TextBox8.TabIndex = 18
        Me.TextBox8.Text = "18100.0"
        '
        'TextBox9
        '
        Me.TextBox9.Location = New System.Drawing.Point(46, 130)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(100, 22)
        Me.TextBox9.TabIndex = 17
        Me.TextBox9.Text = "14070.0"
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(46, 102)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(100, 22)
        Me.TextBox4.TabIndex = 16
        Me.TextBox4.Text = "10140.0"
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(46, 75)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(100, 22)
        Me.TextBox5.TabIndex = 15
        Me.TextBox5.Text = "7040.0"
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(46, 47)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(100, 22)
        Me.TextBox3.TabIndex = 14
        Me.TextBox3.Text = "3580.0"
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(46, 20)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(100, 22)
        Me.TextBox2.TabIndex = 13
        Me.TextBox2.Text = "1838.0"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(-1, 23)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(35, 14)
        Me.Label24.TabIndex = 12
        Me.Label24.Text = "160M"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(5, 325)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(29, 14)
        Me.Label38.TabIndex = 11
        Me.Label38.Text = "UHF"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(11, 298)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(23, 14)
        Me.Label39.TabIndex = 10
        Me.Label39.Text = "2M"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(11, 270)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(23, 14)
        Me.Label44.TabIndex = 9
        Me.Label44.Text = "6M"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(5, 243)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(29, 14)
        Me.Label45.TabIndex = 8
        Me.Label45.Text = "10M"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(5, 215)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(29, 14)
        Me.Label33.TabIndex = 7
        Me.Label33.Text = "12M"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(5, 188)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(29, 14)
        Me.Label35.TabIndex = 6
        Me.Label35.Text = "15M"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(5, 160)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(29, 14)
        Me.Label36.TabIndex = 5
        Me.Label36.Text = "17M"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(5, 133)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(29, 14)
        Me.Label37.TabIndex = 4
        Me.Label37.Text = "20M"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(5, 105)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(29, 14)
        Me.Label31.TabIndex = 3
        Me.Label31.Text = "30M"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(5, 78)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(29, 14)
        Me.Label32.TabIndex = 2
        Me.Label32.Text = "40M"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(5, 50)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(29, 14)
        Me.Label29.TabIndex = 1
        Me.Label29.Text = "80M"
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 5000
        Me.ToolTip1.InitialDelay = 250
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ReshowDelay = 100
        Me.ToolTip1.ShowAlways = True
        Me.ToolTip1.UseAnimation = False
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel2.BackColor = System.Drawing.SystemColors.Control
        Me.TableLayoutPanel2.ColumnCount = 4
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 106.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.Label7, 2, 0)
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 1
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(200, 100)
        Me.TableLayoutPanel2.TabIndex = 0
        '
        'Label7
        '
        Me.Label7.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(55, 37)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(31, 26)
        Me.Label7.TabIndex = 47
        Me.Label7.Text = "CW ID"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'TextBox1
        '
        Me.TextBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox1.Location = New System.Drawing.Point(254, 3)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(100, 20)
        Me.TextBox1.TabIndex = 1
        '
        'config
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.ClientSize = New System.Drawing.Size(377, 513)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "config"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPageBasic.ResumeLayout(False)
        Me.TabPageBasic.PerformLayout()
        Me.TableLayoutPanel6.ResumeLayout(False)
        Me.TableLayoutPanel6.PerformLayout()
        CType(Me.udTXRate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udTxFreq, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageAdvanced.ResumeLayout(False)
        Me.TabPageAdvanced.PerformLayout()
        CType(Me.udbusy, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        CType(Me.udAFCWdith, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udwfheight, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        CType(Me.udSelfDelay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.upwatchdog, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        CType(Me.udSquelchResponse, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        CType(Me.udPALPF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spnAverage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spnClip, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spnMaxScale, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPagePersonal.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel3.PerformLayout()
        Me.gbRadio.ResumeLayout(False)
        Me.gbRadio.PerformLayout()
        Me.TabPageAlert.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.gbWaveFile.ResumeLayout(False)
        Me.gbWaveFile.PerformLayout()
        Me.gbComPort.ResumeLayout(False)
        Me.gbComPort.PerformLayout()
        Me.gbAlertType.ResumeLayout(False)
        Me.gbAlertType.PerformLayout()
        Me.TabPageAnchor.ResumeLayout(False)
        Me.TableLayoutPanel4.ResumeLayout(False)
        Me.TableLayoutPanel4.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
