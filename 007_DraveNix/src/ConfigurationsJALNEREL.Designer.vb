Partial Class ConfigurationsOSH
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim IDLabel As System.Windows.Forms.Label
        Dim LONGITUDINELabel As System.Windows.Forms.Label
        Dim CALLLabel As System.Windows.Forms.Label
        Dim LATUTUDINELabel As System.Windows.Forms.Label
        Dim Label49 As System.Windows.Forms.Label
        Dim ANTENNALabel As System.Windows.Forms.Label
        Dim CLUBLabel As System.Windows.Forms.Label
        Dim EMAILLabel As System.Windows.Forms.Label
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ConfigurationsOSH))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtCWGetPath = New System.Windows.Forms.TextBox()
        Me.btnBrowse = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.BtnBrowsercwType = New System.Windows.Forms.Button()
        Me.TxtCWTypePath = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.rbIC3 = New System.Windows.Forms.RadioButton()
        Me.rbIC2 = New System.Windows.Forms.RadioButton()
        Me.rbIC1 = New System.Windows.Forms.RadioButton()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.CMBInputSound = New System.Windows.Forms.ComboBox()
        Me.BtnFontSize = New System.Windows.Forms.Button()
        Me.DefaultColors = New System.Windows.Forms.Button()
        Me.BtnFontColor = New System.Windows.Forms.Button()
        Me.pictlevel = New System.Windows.Forms.PictureBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.WColor7 = New System.Windows.Forms.Label()
        Me.MColor3 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.MColor2 = New System.Windows.Forms.Label()
        Me.MColor1 = New System.Windows.Forms.Label()
        Me.WColor0 = New System.Windows.Forms.Label()
        Me.MColor0 = New System.Windows.Forms.Label()
        Me.WColor1 = New System.Windows.Forms.Label()
        Me.WColor2 = New System.Windows.Forms.Label()
        Me.WColor3 = New System.Windows.Forms.Label()
        Me.WColor4 = New System.Windows.Forms.Label()
        Me.SColor5 = New System.Windows.Forms.Label()
        Me.WColor5 = New System.Windows.Forms.Label()
        Me.SColor4 = New System.Windows.Forms.Label()
        Me.WColor6 = New System.Windows.Forms.Label()
        Me.SColor3 = New System.Windows.Forms.Label()
        Me.SColor2 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.SColor1 = New System.Windows.Forms.Label()
        Me.SColor0 = New System.Windows.Forms.Label()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.OpenFileDialog2 = New System.Windows.Forms.OpenFileDialog()
        Me.ColorDialog = New System.Windows.Forms.ColorDialog()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ColorStatus6 = New System.Windows.Forms.Label()
        Me.ColorStatus5 = New System.Windows.Forms.Label()
        Me.ColorStatus4 = New System.Windows.Forms.Label()
        Me.ColorStatus7 = New System.Windows.Forms.Label()
        Me.ColorStatus3 = New System.Windows.Forms.Label()
        Me.ColorStatus2 = New System.Windows.Forms.Label()
        Me.ColorStatus1 = New System.Windows.Forms.Label()
        Me.ColorStatus0 = New System.Windows.Forms.Label()
        Me.txtRadioMode = New System.Windows.Forms.TextBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.mainTextBox = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.MainColor = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.BtnDefaultColorSetup = New System.Windows.Forms.Button()
        Me.MainText = New System.Windows.Forms.Label()
        Me.TextDigitalcontest = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.chkEnableStationBandModeColoring = New System.Windows.Forms.CheckBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.chkEnableStationModeColoring = New System.Windows.Forms.CheckBox()
        Me.chkEnableStationBandColoring = New System.Windows.Forms.CheckBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.chkEnableCountryBandModeColoring = New System.Windows.Forms.CheckBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.chkEnableCountryBandColoring = New System.Windows.Forms.CheckBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.chkEnableCountryModeColoring = New System.Windows.Forms.CheckBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.BTNLanguage = New System.Windows.Forms.Button()
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.TxtPass_Eqsl = New System.Windows.Forms.TextBox()
        Me.TxtUserEqsl = New System.Windows.Forms.TextBox()
        Me.GroupBox13 = New System.Windows.Forms.GroupBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.TxtUserLotw = New System.Windows.Forms.TextBox()
        Me.TxtPassword_Lotw = New System.Windows.Forms.TextBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.chkActiveID = New System.Windows.Forms.CheckBox()
        Me.BtnMovePrevius = New System.Windows.Forms.Button()
        Me.btnMoveNext = New System.Windows.Forms.Button()
        Me.BtnMoveFirst = New System.Windows.Forms.Button()
        Me.BtnMoveLast = New System.Windows.Forms.Button()
        Me.ButtonEXITMyInformation = New System.Windows.Forms.Button()
        Me.btnRefreshMyInformation = New System.Windows.Forms.Button()
        Me.btnDeleteMyinformation = New System.Windows.Forms.Button()
        Me.btnSaveMyInformation = New System.Windows.Forms.Button()
        Me.AddNewButtonMyInformation = New System.Windows.Forms.Button()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.TxtCITTA = New System.Windows.Forms.TextBox()
        Me.TxtLONGITUDINE = New System.Windows.Forms.TextBox()
        Me.IDTextBox = New System.Windows.Forms.TextBox()
        Me.TxtLATITUDINE = New System.Windows.Forms.TextBox()
        Me.TxtMYCALL = New System.Windows.Forms.TextBox()
        Me.TxtMYLOCATORE = New System.Windows.Forms.TextBox()
        Me.NOMEOPLabel = New System.Windows.Forms.Label()
        Me.LOCATORELabel = New System.Windows.Forms.Label()
        Me.TxtMYOPNAME = New System.Windows.Forms.TextBox()
        Me.TxtSTAZIONEARRL = New System.Windows.Forms.TextBox()
        Me.INDIRIZZOLabel = New System.Windows.Forms.Label()
        Me.STAZIONE_ARRLLabel = New System.Windows.Forms.Label()
        Me.TxtiNDRIZZO = New System.Windows.Forms.TextBox()
        Me.TxtAntenna2 = New System.Windows.Forms.TextBox()
        Me.TxtANTENNA = New System.Windows.Forms.TextBox()
        Me.CittàLabel = New System.Windows.Forms.Label()
        Me.TxtSTAZIONERTX2 = New System.Windows.Forms.TextBox()
        Me.TxtSTAZIONERTX1 = New System.Windows.Forms.TextBox()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.PAESELabel = New System.Windows.Forms.Label()
        Me.STAZIONE_RTXLabel = New System.Windows.Forms.Label()
        Me.TxtPAESE = New System.Windows.Forms.TextBox()
        Me.TxtCLASSELICENZA = New System.Windows.Forms.TextBox()
        Me.CALSSE_LICENZALabel = New System.Windows.Forms.Label()
        Me.TxtCLUB = New System.Windows.Forms.TextBox()
        Me.TxtEMAIL = New System.Windows.Forms.TextBox()
        Me.GroupBox14 = New System.Windows.Forms.GroupBox()
        Me.LblUser = New System.Windows.Forms.Label()
        Me.TxtUser = New System.Windows.Forms.TextBox()
        Me.LblPassword = New System.Windows.Forms.Label()
        Me.TxtPassword = New System.Windows.Forms.TextBox()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.grpRadio2Modebase = New System.Windows.Forms.GroupBox()
        Me.chkRadio2LSBMode = New System.Windows.Forms.CheckBox()
        Me.chkRadio2USBMode = New System.Windows.Forms.CheckBox()
        Me.BtnOmniRigSetup = New System.Windows.Forms.Button()
        Me.grpRadio1Modebase = New System.Windows.Forms.GroupBox()
        Me.chkRadio1LSBMode = New System.Windows.Forms.CheckBox()
        Me.chkRadio1USBMode = New System.Windows.Forms.CheckBox()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.grpGroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.btnAddNew = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.txtReport = New System.Windows.Forms.TextBox()
        Me.txtHighFreq = New System.Windows.Forms.TextBox()
        Me.txtLowFreq = New System.Windows.Forms.TextBox()
        Me.txtMode = New System.Windows.Forms.TextBox()
        Me.txtBand = New System.Windows.Forms.TextBox()
        Me.DataGridView = New System.Windows.Forms.DataGridView()
        Me.BandLimitView = New System.Windows.Forms.DataGridView()
        Me.MenuStrip = New System.Windows.Forms.MenuStrip()
        Me.mnuLoadFreqFromFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuExportBandList = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDisableFrequencyTableLookup = New System.Windows.Forms.ToolStripMenuItem()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.GroupBox20 = New System.Windows.Forms.GroupBox()
        Me.rbInterface2 = New System.Windows.Forms.RadioButton()
        Me.rbInterface1 = New System.Windows.Forms.RadioButton()
        Me.GroupBox19 = New System.Windows.Forms.GroupBox()
        Me.GroupBox18 = New System.Windows.Forms.GroupBox()
        Me.GroupBox21 = New System.Windows.Forms.GroupBox()
        Me.txtDelayRX = New System.Windows.Forms.TextBox()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.txtDelayTX = New System.Windows.Forms.TextBox()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.ButtonSAVESETTING = New System.Windows.Forms.Button()
        Me.chkMMVARIKeyingLineDTR = New System.Windows.Forms.CheckBox()
        Me.chkMMVARIKeyingLineRTS = New System.Windows.Forms.CheckBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.ComboRTX = New System.Windows.Forms.ComboBox()
        Me.cboStopbit = New System.Windows.Forms.ComboBox()
        Me.cboFormat = New System.Windows.Forms.ComboBox()
        Me.cboParity = New System.Windows.Forms.ComboBox()
        Me.cboBaudrate = New System.Windows.Forms.ComboBox()
        Me.cboPort = New System.Windows.Forms.ComboBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.GroupBox15 = New System.Windows.Forms.GroupBox()
        Me.chkEnable = New System.Windows.Forms.CheckBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.txtIPAddress = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.txtPort = New System.Windows.Forms.TextBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Btnn1mm = New System.Windows.Forms.Button()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.chkClearWSJTListonBandchange = New System.Windows.Forms.CheckBox()
        Me.GroupBox17 = New System.Windows.Forms.GroupBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.txtWSJTMessageUDPPort = New System.Windows.Forms.TextBox()
        Me.GroupBox16 = New System.Windows.Forms.GroupBox()
        Me.txtWSJTMessageUDPIP = New System.Windows.Forms.TextBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.Applications = New System.Windows.Forms.GroupBox()
        Me.CHKJTDXDefault = New System.Windows.Forms.CheckBox()
        Me.ChkWSJTDefault = New System.Windows.Forms.CheckBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.GetJTDXPath = New System.Windows.Forms.Button()
        Me.txtJTDXPath = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.GetWSJTPath = New System.Windows.Forms.Button()
        Me.txtWSJTXPath = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.ChkEnableWSJTSecondaryLogging = New System.Windows.Forms.CheckBox()
        Me.txtWSJTLoggingPort = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.txtWSJTLoggingIP = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.ChkEnableJTDXExternalLogging = New System.Windows.Forms.CheckBox()
        Me.txtExternalLoggingTCPPort = New System.Windows.Forms.TextBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.txtExternalLoggingTCPIP = New System.Windows.Forms.TextBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialog = New System.Windows.Forms.SaveFileDialog()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.mnuDisplayInformation = New System.Windows.Forms.ToolStripMenuItem()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.PositionLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.GroupBox22 = New System.Windows.Forms.GroupBox()
        Me.Button2 = New System.Windows.Forms.Button()
        IDLabel = New System.Windows.Forms.Label()
        LONGITUDINELabel = New System.Windows.Forms.Label()
        CALLLabel = New System.Windows.Forms.Label()
        LATUTUDINELabel = New System.Windows.Forms.Label()
        Label49 = New System.Windows.Forms.Label()
        ANTENNALabel = New System.Windows.Forms.Label()
        CLUBLabel = New System.Windows.Forms.Label()
        EMAILLabel = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.pictlevel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox14.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.grpRadio2Modebase.SuspendLayout()
        Me.grpRadio1Modebase.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.grpGroupBox1.SuspendLayout()
        CType(Me.DataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BandLimitView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox20.SuspendLayout()
        Me.GroupBox19.SuspendLayout()
        Me.GroupBox18.SuspendLayout()
        Me.GroupBox21.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.GroupBox15.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage5.SuspendLayout()
        Me.GroupBox17.SuspendLayout()
        Me.GroupBox16.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Applications.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.GroupBox22.SuspendLayout()
        Me.SuspendLayout()
        '
        'IDLabel
        '
        IDLabel.AutoSize = True
        IDLabel.ForeColor = System.Drawing.SystemColors.HotTrack
        IDLabel.Location = New System.Drawing.Point(10, 152)
        IDLabel.Name = "IDLabel"
        IDLabel.Size = New System.Drawing.Size(22, 15)
        IDLabel.TabIndex = 33
        IDLabel.Text = "ID:"
        '
        'LONGITUDINELabel
        '
        LONGITUDINELabel.AutoSize = True
        LONGITUDINELabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LONGITUDINELabel.ForeColor = System.Drawing.SystemColors.HotTrack
        LONGITUDINELabel.Location = New System.Drawing.Point(312, 365)
        LONGITUDINELabel.Name = "LONGITUDINELabel"
        LONGITUDINELabel.Size = New System.Drawing.Size(105, 13)
        LONGITUDINELabel.TabIndex = 61
        LONGITUDINELabel.Text = "LONGITUDINE: *"
        '
        'CALLLabel
        '
        CALLLabel.AutoSize = True
        CALLLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CALLLabel.ForeColor = System.Drawing.SystemColors.HotTrack
        CALLLabel.Location = New System.Drawing.Point(10, 178)
        CALLLabel.Name = "CALLLabel"
        CALLLabel.Size = New System.Drawing.Size(41, 13)
        CALLLabel.TabIndex = 35
        CALLLabel.Text = "CALL:"
        '
        'LATUTUDINELabel
        '
        LATUTUDINELabel.AutoSize = True
        LATUTUDINELabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LATUTUDINELabel.ForeColor = System.Drawing.SystemColors.HotTrack
        LATUTUDINELabel.Location = New System.Drawing.Point(312, 340)
        LATUTUDINELabel.Name = "LATUTUDINELabel"
        LATUTUDINELabel.Size = New System.Drawing.Size(94, 13)
        LATUTUDINELabel.TabIndex = 59
        LATUTUDINELabel.Text = "LATITUDINE: *"
        '
        'Label49
        '
        Label49.AutoSize = True
        Label49.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label49.ForeColor = System.Drawing.SystemColors.HotTrack
        Label49.Location = New System.Drawing.Point(313, 240)
        Label49.Name = "Label49"
        Label49.Size = New System.Drawing.Size(77, 13)
        Label49.TabIndex = 53
        Label49.Text = "ANTENNA:2"
        '
        'ANTENNALabel
        '
        ANTENNALabel.AutoSize = True
        ANTENNALabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ANTENNALabel.ForeColor = System.Drawing.SystemColors.HotTrack
        ANTENNALabel.Location = New System.Drawing.Point(312, 215)
        ANTENNALabel.Name = "ANTENNALabel"
        ANTENNALabel.Size = New System.Drawing.Size(77, 13)
        ANTENNALabel.TabIndex = 53
        ANTENNALabel.Text = "ANTENNA:1"
        '
        'CLUBLabel
        '
        CLUBLabel.AutoSize = True
        CLUBLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CLUBLabel.ForeColor = System.Drawing.SystemColors.HotTrack
        CLUBLabel.Location = New System.Drawing.Point(312, 290)
        CLUBLabel.Name = "CLUBLabel"
        CLUBLabel.Size = New System.Drawing.Size(43, 13)
        CLUBLabel.TabIndex = 45
        CLUBLabel.Text = "CLUB:"
        '
        'EMAILLabel
        '
        EMAILLabel.AutoSize = True
        EMAILLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        EMAILLabel.ForeColor = System.Drawing.SystemColors.HotTrack
        EMAILLabel.Location = New System.Drawing.Point(10, 309)
        EMAILLabel.Name = "EMAILLabel"
        EMAILLabel.Size = New System.Drawing.Size(48, 13)
        EMAILLabel.TabIndex = 47
        EMAILLabel.Text = "EMAIL:"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtCWGetPath)
        Me.GroupBox1.Controls.Add(Me.btnBrowse)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.GroupBox1.Location = New System.Drawing.Point(26, 9)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(454, 58)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "CWGET-Path"
        '
        'txtCWGetPath
        '
        Me.txtCWGetPath.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCWGetPath.Location = New System.Drawing.Point(108, 20)
        Me.txtCWGetPath.Name = "txtCWGetPath"
        Me.txtCWGetPath.Size = New System.Drawing.Size(262, 23)
        Me.txtCWGetPath.TabIndex = 13
        '
        'btnBrowse
        '
        Me.btnBrowse.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.btnBrowse.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBrowse.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.btnBrowse.Image = CType(resources.GetObject("btnBrowse.Image"), System.Drawing.Image)
        Me.btnBrowse.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnBrowse.Location = New System.Drawing.Point(376, 16)
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.Size = New System.Drawing.Size(71, 27)
        Me.btnBrowse.TabIndex = 17
        Me.btnBrowse.Text = "Browse"
        Me.btnBrowse.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnBrowse.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label1.Location = New System.Drawing.Point(21, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(81, 15)
        Me.Label1.TabIndex = 14
        Me.Label1.Text = "CWGet Path :"
        '
        'BtnBrowsercwType
        '
        Me.BtnBrowsercwType.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.BtnBrowsercwType.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnBrowsercwType.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.BtnBrowsercwType.Image = CType(resources.GetObject("BtnBrowsercwType.Image"), System.Drawing.Image)
        Me.BtnBrowsercwType.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnBrowsercwType.Location = New System.Drawing.Point(374, 21)
        Me.BtnBrowsercwType.Name = "BtnBrowsercwType"
        Me.BtnBrowsercwType.Size = New System.Drawing.Size(71, 26)
        Me.BtnBrowsercwType.TabIndex = 16
        Me.BtnBrowsercwType.Text = "Browse"
        Me.BtnBrowsercwType.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnBrowsercwType.UseVisualStyleBackColor = False
        '
        'TxtCWTypePath
        '
        Me.TxtCWTypePath.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCWTypePath.Location = New System.Drawing.Point(93, 23)
        Me.TxtCWTypePath.Name = "TxtCWTypePath"
        Me.TxtCWTypePath.Size = New System.Drawing.Size(279, 23)
        Me.TxtCWTypePath.TabIndex = 12
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label2.Location = New System.Drawing.Point(4, 26)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(87, 15)
        Me.Label2.TabIndex = 15
        Me.Label2.Text = "CWType Path :"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.GroupBox3)
        Me.GroupBox2.Controls.Add(Me.BtnFontSize)
        Me.GroupBox2.Controls.Add(Me.DefaultColors)
        Me.GroupBox2.Controls.Add(Me.BtnFontColor)
        Me.GroupBox2.Controls.Add(Me.pictlevel)
        Me.GroupBox2.Controls.Add(Me.Label21)
        Me.GroupBox2.Controls.Add(Me.Label22)
        Me.GroupBox2.Controls.Add(Me.WColor7)
        Me.GroupBox2.Controls.Add(Me.MColor3)
        Me.GroupBox2.Controls.Add(Me.Label37)
        Me.GroupBox2.Controls.Add(Me.MColor2)
        Me.GroupBox2.Controls.Add(Me.MColor1)
        Me.GroupBox2.Controls.Add(Me.WColor0)
        Me.GroupBox2.Controls.Add(Me.MColor0)
        Me.GroupBox2.Controls.Add(Me.WColor1)
        Me.GroupBox2.Controls.Add(Me.WColor2)
        Me.GroupBox2.Controls.Add(Me.WColor3)
        Me.GroupBox2.Controls.Add(Me.WColor4)
        Me.GroupBox2.Controls.Add(Me.SColor5)
        Me.GroupBox2.Controls.Add(Me.WColor5)
        Me.GroupBox2.Controls.Add(Me.SColor4)
        Me.GroupBox2.Controls.Add(Me.WColor6)
        Me.GroupBox2.Controls.Add(Me.SColor3)
        Me.GroupBox2.Controls.Add(Me.SColor2)
        Me.GroupBox2.Controls.Add(Me.Label30)
        Me.GroupBox2.Controls.Add(Me.SColor1)
        Me.GroupBox2.Controls.Add(Me.SColor0)
        Me.GroupBox2.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.GroupBox2.Location = New System.Drawing.Point(21, 132)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(484, 179)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Waterfall Settings"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.rbIC3)
        Me.GroupBox3.Controls.Add(Me.rbIC2)
        Me.GroupBox3.Controls.Add(Me.rbIC1)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Controls.Add(Me.CMBInputSound)
        Me.GroupBox3.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.GroupBox3.Location = New System.Drawing.Point(212, 72)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(266, 100)
        Me.GroupBox3.TabIndex = 69
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Input Soundcard #"
        '
        'rbIC3
        '
        Me.rbIC3.AutoSize = True
        Me.rbIC3.Location = New System.Drawing.Point(194, 67)
        Me.rbIC3.Name = "rbIC3"
        Me.rbIC3.Size = New System.Drawing.Size(63, 23)
        Me.rbIC3.TabIndex = 4
        Me.rbIC3.TabStop = True
        Me.rbIC3.Tag = "2"
        Me.rbIC3.Text = "Right"
        Me.rbIC3.UseVisualStyleBackColor = True
        '
        'rbIC2
        '
        Me.rbIC2.AutoSize = True
        Me.rbIC2.Location = New System.Drawing.Point(109, 67)
        Me.rbIC2.Name = "rbIC2"
        Me.rbIC2.Size = New System.Drawing.Size(52, 23)
        Me.rbIC2.TabIndex = 3
        Me.rbIC2.TabStop = True
        Me.rbIC2.Tag = "1"
        Me.rbIC2.Text = "Left"
        Me.rbIC2.UseVisualStyleBackColor = True
        '
        'rbIC1
        '
        Me.rbIC1.AutoSize = True
        Me.rbIC1.Location = New System.Drawing.Point(10, 67)
        Me.rbIC1.Name = "rbIC1"
        Me.rbIC1.Size = New System.Drawing.Size(68, 23)
        Me.rbIC1.TabIndex = 2
        Me.rbIC1.TabStop = True
        Me.rbIC1.Tag = "0"
        Me.rbIC1.Text = "Mono"
        Me.rbIC1.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AccessibleName = ""
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(81, 49)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(105, 19)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Input Channel"
        '
        'CMBInputSound
        '
        Me.CMBInputSound.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMBInputSound.FormattingEnabled = True
        Me.CMBInputSound.Location = New System.Drawing.Point(15, 23)
        Me.CMBInputSound.Name = "CMBInputSound"
        Me.CMBInputSound.Size = New System.Drawing.Size(237, 26)
        Me.CMBInputSound.TabIndex = 0
        Me.CMBInputSound.Tag = "0"
        '
        'BtnFontSize
        '
        Me.BtnFontSize.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.BtnFontSize.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnFontSize.Location = New System.Drawing.Point(27, 144)
        Me.BtnFontSize.Name = "BtnFontSize"
        Me.BtnFontSize.Size = New System.Drawing.Size(113, 27)
        Me.BtnFontSize.TabIndex = 70
        Me.BtnFontSize.Text = "Font Type/Size"
        Me.BtnFontSize.UseVisualStyleBackColor = False
        '
        'DefaultColors
        '
        Me.DefaultColors.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.DefaultColors.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DefaultColors.Location = New System.Drawing.Point(146, 143)
        Me.DefaultColors.Name = "DefaultColors"
        Me.DefaultColors.Size = New System.Drawing.Size(58, 29)
        Me.DefaultColors.TabIndex = 68
        Me.DefaultColors.Text = "Default"
        Me.DefaultColors.UseVisualStyleBackColor = False
        '
        'BtnFontColor
        '
        Me.BtnFontColor.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.BtnFontColor.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnFontColor.Location = New System.Drawing.Point(124, 82)
        Me.BtnFontColor.Name = "BtnFontColor"
        Me.BtnFontColor.Size = New System.Drawing.Size(82, 26)
        Me.BtnFontColor.TabIndex = 71
        Me.BtnFontColor.Text = "Font Color"
        Me.BtnFontColor.UseVisualStyleBackColor = False
        '
        'pictlevel
        '
        Me.pictlevel.BackColor = System.Drawing.Color.Black
        Me.pictlevel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pictlevel.Location = New System.Drawing.Point(10, 43)
        Me.pictlevel.Name = "pictlevel"
        Me.pictlevel.Size = New System.Drawing.Size(160, 21)
        Me.pictlevel.TabIndex = 46
        Me.pictlevel.TabStop = False
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(60, 22)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(41, 18)
        Me.Label21.TabIndex = 45
        Me.Label21.Text = "Level"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(230, 22)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(66, 18)
        Me.Label22.TabIndex = 47
        Me.Label22.Text = "Waterfall"
        '
        'WColor7
        '
        Me.WColor7.BackColor = System.Drawing.Color.Black
        Me.WColor7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.WColor7.Location = New System.Drawing.Point(326, 43)
        Me.WColor7.Name = "WColor7"
        Me.WColor7.Size = New System.Drawing.Size(20, 21)
        Me.WColor7.TabIndex = 55
        Me.WColor7.Tag = "7"
        '
        'MColor3
        '
        Me.MColor3.BackColor = System.Drawing.Color.Black
        Me.MColor3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MColor3.Location = New System.Drawing.Point(90, 83)
        Me.MColor3.Name = "MColor3"
        Me.MColor3.Size = New System.Drawing.Size(20, 21)
        Me.MColor3.TabIndex = 66
        Me.MColor3.Tag = "3"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(52, 65)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(37, 18)
        Me.Label37.TabIndex = 67
        Me.Label37.Text = "Misc"
        '
        'MColor2
        '
        Me.MColor2.BackColor = System.Drawing.Color.Black
        Me.MColor2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MColor2.Location = New System.Drawing.Point(69, 83)
        Me.MColor2.Name = "MColor2"
        Me.MColor2.Size = New System.Drawing.Size(20, 21)
        Me.MColor2.TabIndex = 65
        Me.MColor2.Tag = "2"
        '
        'MColor1
        '
        Me.MColor1.BackColor = System.Drawing.Color.Black
        Me.MColor1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MColor1.Location = New System.Drawing.Point(48, 83)
        Me.MColor1.Name = "MColor1"
        Me.MColor1.Size = New System.Drawing.Size(20, 21)
        Me.MColor1.TabIndex = 64
        Me.MColor1.Tag = "1"
        '
        'WColor0
        '
        Me.WColor0.BackColor = System.Drawing.Color.Black
        Me.WColor0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.WColor0.Location = New System.Drawing.Point(186, 43)
        Me.WColor0.Name = "WColor0"
        Me.WColor0.Size = New System.Drawing.Size(20, 21)
        Me.WColor0.TabIndex = 48
        Me.WColor0.Tag = "0"
        '
        'MColor0
        '
        Me.MColor0.BackColor = System.Drawing.Color.Black
        Me.MColor0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MColor0.Location = New System.Drawing.Point(27, 83)
        Me.MColor0.Name = "MColor0"
        Me.MColor0.Size = New System.Drawing.Size(20, 21)
        Me.MColor0.TabIndex = 63
        Me.MColor0.Tag = "0"
        '
        'WColor1
        '
        Me.WColor1.BackColor = System.Drawing.Color.Black
        Me.WColor1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.WColor1.Location = New System.Drawing.Point(206, 43)
        Me.WColor1.Name = "WColor1"
        Me.WColor1.Size = New System.Drawing.Size(20, 21)
        Me.WColor1.TabIndex = 49
        Me.WColor1.Tag = "1"
        '
        'WColor2
        '
        Me.WColor2.BackColor = System.Drawing.Color.Black
        Me.WColor2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.WColor2.Location = New System.Drawing.Point(226, 43)
        Me.WColor2.Name = "WColor2"
        Me.WColor2.Size = New System.Drawing.Size(20, 21)
        Me.WColor2.TabIndex = 50
        Me.WColor2.Tag = "2"
        '
        'WColor3
        '
        Me.WColor3.BackColor = System.Drawing.Color.Black
        Me.WColor3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.WColor3.Location = New System.Drawing.Point(246, 43)
        Me.WColor3.Name = "WColor3"
        Me.WColor3.Size = New System.Drawing.Size(20, 21)
        Me.WColor3.TabIndex = 51
        Me.WColor3.Tag = "3"
        '
        'WColor4
        '
        Me.WColor4.BackColor = System.Drawing.Color.Black
        Me.WColor4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.WColor4.Location = New System.Drawing.Point(266, 43)
        Me.WColor4.Name = "WColor4"
        Me.WColor4.Size = New System.Drawing.Size(20, 21)
        Me.WColor4.TabIndex = 52
        Me.WColor4.Tag = "4"
        '
        'SColor5
        '
        Me.SColor5.BackColor = System.Drawing.Color.Black
        Me.SColor5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SColor5.Location = New System.Drawing.Point(455, 42)
        Me.SColor5.Name = "SColor5"
        Me.SColor5.Size = New System.Drawing.Size(20, 21)
        Me.SColor5.TabIndex = 62
        Me.SColor5.Tag = "5"
        '
        'WColor5
        '
        Me.WColor5.BackColor = System.Drawing.Color.Black
        Me.WColor5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.WColor5.Location = New System.Drawing.Point(286, 43)
        Me.WColor5.Name = "WColor5"
        Me.WColor5.Size = New System.Drawing.Size(20, 21)
        Me.WColor5.TabIndex = 53
        Me.WColor5.Tag = "5"
        '
        'SColor4
        '
        Me.SColor4.BackColor = System.Drawing.Color.Black
        Me.SColor4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SColor4.Location = New System.Drawing.Point(435, 42)
        Me.SColor4.Name = "SColor4"
        Me.SColor4.Size = New System.Drawing.Size(20, 21)
        Me.SColor4.TabIndex = 61
        Me.SColor4.Tag = "4"
        '
        'WColor6
        '
        Me.WColor6.BackColor = System.Drawing.Color.Black
        Me.WColor6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.WColor6.Location = New System.Drawing.Point(306, 43)
        Me.WColor6.Name = "WColor6"
        Me.WColor6.Size = New System.Drawing.Size(20, 21)
        Me.WColor6.TabIndex = 54
        Me.WColor6.Tag = "6"
        '
        'SColor3
        '
        Me.SColor3.BackColor = System.Drawing.Color.Black
        Me.SColor3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SColor3.Location = New System.Drawing.Point(415, 42)
        Me.SColor3.Name = "SColor3"
        Me.SColor3.Size = New System.Drawing.Size(20, 21)
        Me.SColor3.TabIndex = 60
        Me.SColor3.Tag = "3"
        '
        'SColor2
        '
        Me.SColor2.BackColor = System.Drawing.Color.Black
        Me.SColor2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SColor2.Location = New System.Drawing.Point(395, 42)
        Me.SColor2.Name = "SColor2"
        Me.SColor2.Size = New System.Drawing.Size(20, 21)
        Me.SColor2.TabIndex = 59
        Me.SColor2.Tag = "2"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(358, 21)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(67, 18)
        Me.Label30.TabIndex = 56
        Me.Label30.Text = "Spectrum"
        '
        'SColor1
        '
        Me.SColor1.BackColor = System.Drawing.Color.Black
        Me.SColor1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SColor1.Location = New System.Drawing.Point(375, 42)
        Me.SColor1.Name = "SColor1"
        Me.SColor1.Size = New System.Drawing.Size(20, 21)
        Me.SColor1.TabIndex = 58
        Me.SColor1.Tag = "1"
        '
        'SColor0
        '
        Me.SColor0.BackColor = System.Drawing.Color.Black
        Me.SColor0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SColor0.Location = New System.Drawing.Point(355, 42)
        Me.SColor0.Name = "SColor0"
        Me.SColor0.Size = New System.Drawing.Size(20, 21)
        Me.SColor0.TabIndex = 57
        Me.SColor0.Tag = "0"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'OpenFileDialog2
        '
        Me.OpenFileDialog2.FileName = "OpenFileDialog2"
        '
        'ColorStatus6
        '
        Me.ColorStatus6.BackColor = System.Drawing.Color.Black
        Me.ColorStatus6.Location = New System.Drawing.Point(162, 65)
        Me.ColorStatus6.Name = "ColorStatus6"
        Me.ColorStatus6.Size = New System.Drawing.Size(15, 15)
        Me.ColorStatus6.TabIndex = 104
        Me.ColorStatus6.Tag = "6"
        Me.ColorStatus6.Text = " "
        Me.ToolTip1.SetToolTip(Me.ColorStatus6, "Click on square to change color.")
        '
        'ColorStatus5
        '
        Me.ColorStatus5.BackColor = System.Drawing.Color.Black
        Me.ColorStatus5.Location = New System.Drawing.Point(162, 45)
        Me.ColorStatus5.Name = "ColorStatus5"
        Me.ColorStatus5.Size = New System.Drawing.Size(15, 15)
        Me.ColorStatus5.TabIndex = 103
        Me.ColorStatus5.Tag = "5"
        Me.ColorStatus5.Text = " "
        Me.ToolTip1.SetToolTip(Me.ColorStatus5, "Click on square to change color.")
        '
        'ColorStatus4
        '
        Me.ColorStatus4.BackColor = System.Drawing.Color.Black
        Me.ColorStatus4.Location = New System.Drawing.Point(162, 23)
        Me.ColorStatus4.Name = "ColorStatus4"
        Me.ColorStatus4.Size = New System.Drawing.Size(15, 15)
        Me.ColorStatus4.TabIndex = 102
        Me.ColorStatus4.Tag = "4"
        Me.ColorStatus4.Text = " "
        Me.ToolTip1.SetToolTip(Me.ColorStatus4, "Click on square to change color.")
        '
        'ColorStatus7
        '
        Me.ColorStatus7.BackColor = System.Drawing.Color.Black
        Me.ColorStatus7.Location = New System.Drawing.Point(190, 33)
        Me.ColorStatus7.Name = "ColorStatus7"
        Me.ColorStatus7.Size = New System.Drawing.Size(15, 15)
        Me.ColorStatus7.TabIndex = 92
        Me.ColorStatus7.Tag = "7"
        Me.ColorStatus7.Text = " "
        Me.ToolTip1.SetToolTip(Me.ColorStatus7, "Click on square to change color.")
        '
        'ColorStatus3
        '
        Me.ColorStatus3.BackColor = System.Drawing.Color.Black
        Me.ColorStatus3.Location = New System.Drawing.Point(189, 75)
        Me.ColorStatus3.Name = "ColorStatus3"
        Me.ColorStatus3.Size = New System.Drawing.Size(15, 15)
        Me.ColorStatus3.TabIndex = 90
        Me.ColorStatus3.Tag = "3"
        Me.ColorStatus3.Text = " "
        Me.ToolTip1.SetToolTip(Me.ColorStatus3, "Click on square to change color.")
        '
        'ColorStatus2
        '
        Me.ColorStatus2.BackColor = System.Drawing.Color.Black
        Me.ColorStatus2.Location = New System.Drawing.Point(189, 57)
        Me.ColorStatus2.Name = "ColorStatus2"
        Me.ColorStatus2.Size = New System.Drawing.Size(15, 15)
        Me.ColorStatus2.TabIndex = 88
        Me.ColorStatus2.Tag = "2"
        Me.ColorStatus2.Text = " "
        Me.ToolTip1.SetToolTip(Me.ColorStatus2, "Click on square to change color.")
        '
        'ColorStatus1
        '
        Me.ColorStatus1.BackColor = System.Drawing.Color.Black
        Me.ColorStatus1.Location = New System.Drawing.Point(189, 39)
        Me.ColorStatus1.Name = "ColorStatus1"
        Me.ColorStatus1.Size = New System.Drawing.Size(15, 15)
        Me.ColorStatus1.TabIndex = 86
        Me.ColorStatus1.Tag = "1"
        Me.ColorStatus1.Text = " "
        Me.ToolTip1.SetToolTip(Me.ColorStatus1, "Click on square to change color.")
        '
        'ColorStatus0
        '
        Me.ColorStatus0.BackColor = System.Drawing.Color.Black
        Me.ColorStatus0.Location = New System.Drawing.Point(142, 23)
        Me.ColorStatus0.Name = "ColorStatus0"
        Me.ColorStatus0.Size = New System.Drawing.Size(15, 15)
        Me.ColorStatus0.TabIndex = 84
        Me.ColorStatus0.Tag = "0"
        Me.ColorStatus0.Text = " "
        Me.ToolTip1.SetToolTip(Me.ColorStatus0, "Click on square to change color.")
        '
        'txtRadioMode
        '
        Me.txtRadioMode.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRadioMode.Location = New System.Drawing.Point(385, 294)
        Me.txtRadioMode.Name = "txtRadioMode"
        Me.txtRadioMode.Size = New System.Drawing.Size(55, 23)
        Me.txtRadioMode.TabIndex = 15
        Me.ToolTip1.SetToolTip(Me.txtRadioMode, "Supported Modes include:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "USB" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "LSB" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "CW" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "CW-R" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "DIGI-U" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "DIGI-L" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "RTTY" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "RTTY-R" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "AM" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "FM")
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label5)
        Me.GroupBox4.Controls.Add(Me.mainTextBox)
        Me.GroupBox4.Controls.Add(Me.Label9)
        Me.GroupBox4.Controls.Add(Me.MainColor)
        Me.GroupBox4.Controls.Add(Me.Label8)
        Me.GroupBox4.Controls.Add(Me.BtnDefaultColorSetup)
        Me.GroupBox4.Controls.Add(Me.MainText)
        Me.GroupBox4.Controls.Add(Me.TextDigitalcontest)
        Me.GroupBox4.Controls.Add(Me.Label7)
        Me.GroupBox4.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.GroupBox4.Location = New System.Drawing.Point(126, 6)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(168, 161)
        Me.GroupBox4.TabIndex = 2
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Set the Colors Logger"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(74, 98)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(50, 15)
        Me.Label5.TabIndex = 59
        Me.Label5.Text = "TextBox"
        '
        'mainTextBox
        '
        Me.mainTextBox.BackColor = System.Drawing.Color.Black
        Me.mainTextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.mainTextBox.Location = New System.Drawing.Point(131, 99)
        Me.mainTextBox.Name = "mainTextBox"
        Me.mainTextBox.Size = New System.Drawing.Size(15, 15)
        Me.mainTextBox.TabIndex = 58
        Me.mainTextBox.Tag = "0"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(23, 28)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(102, 15)
        Me.Label9.TabIndex = 52
        Me.Label9.Text = "Main-NewLogosh"
        '
        'MainColor
        '
        Me.MainColor.BackColor = System.Drawing.Color.Black
        Me.MainColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MainColor.Location = New System.Drawing.Point(131, 28)
        Me.MainColor.Name = "MainColor"
        Me.MainColor.Size = New System.Drawing.Size(15, 15)
        Me.MainColor.TabIndex = 51
        Me.MainColor.Tag = "0"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(27, 52)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(98, 15)
        Me.Label8.TabIndex = 54
        Me.Label8.Text = "Text-NewLogosh"
        '
        'BtnDefaultColorSetup
        '
        Me.BtnDefaultColorSetup.BackColor = System.Drawing.Color.Coral
        Me.BtnDefaultColorSetup.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnDefaultColorSetup.Location = New System.Drawing.Point(55, 127)
        Me.BtnDefaultColorSetup.Name = "BtnDefaultColorSetup"
        Me.BtnDefaultColorSetup.Size = New System.Drawing.Size(59, 28)
        Me.BtnDefaultColorSetup.TabIndex = 57
        Me.BtnDefaultColorSetup.Text = "Default"
        Me.BtnDefaultColorSetup.UseVisualStyleBackColor = False
        '
        'MainText
        '
        Me.MainText.BackColor = System.Drawing.Color.Black
        Me.MainText.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MainText.Location = New System.Drawing.Point(131, 52)
        Me.MainText.Name = "MainText"
        Me.MainText.Size = New System.Drawing.Size(15, 15)
        Me.MainText.TabIndex = 53
        Me.MainText.Tag = "0"
        '
        'TextDigitalcontest
        '
        Me.TextDigitalcontest.BackColor = System.Drawing.Color.Black
        Me.TextDigitalcontest.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextDigitalcontest.Location = New System.Drawing.Point(131, 74)
        Me.TextDigitalcontest.Name = "TextDigitalcontest"
        Me.TextDigitalcontest.Size = New System.Drawing.Size(15, 15)
        Me.TextDigitalcontest.TabIndex = 55
        Me.TextDigitalcontest.Tag = "0"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(13, 74)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(111, 15)
        Me.Label7.TabIndex = 56
        Me.Label7.Text = "Text-DigitalContest"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.GroupBox8)
        Me.GroupBox5.Controls.Add(Me.GroupBox7)
        Me.GroupBox5.Controls.Add(Me.GroupBox6)
        Me.GroupBox5.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.GroupBox5.Location = New System.Drawing.Point(300, 6)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(293, 291)
        Me.GroupBox5.TabIndex = 3
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Callsign coloring based on status"
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.Label15)
        Me.GroupBox8.Controls.Add(Me.ColorStatus7)
        Me.GroupBox8.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.GroupBox8.Location = New System.Drawing.Point(8, 216)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(277, 65)
        Me.GroupBox8.TabIndex = 113
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Station Dupe"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(8, 32)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(176, 15)
        Me.Label15.TabIndex = 91
        Me.Label15.Text = "Station Dupe (Worked Before):"
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.Label4)
        Me.GroupBox7.Controls.Add(Me.ColorStatus4)
        Me.GroupBox7.Controls.Add(Me.chkEnableStationBandModeColoring)
        Me.GroupBox7.Controls.Add(Me.Label10)
        Me.GroupBox7.Controls.Add(Me.chkEnableStationModeColoring)
        Me.GroupBox7.Controls.Add(Me.chkEnableStationBandColoring)
        Me.GroupBox7.Controls.Add(Me.ColorStatus6)
        Me.GroupBox7.Controls.Add(Me.ColorStatus5)
        Me.GroupBox7.Controls.Add(Me.Label12)
        Me.GroupBox7.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.GroupBox7.Location = New System.Drawing.Point(8, 123)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(277, 92)
        Me.GroupBox7.TabIndex = 112
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Station New"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(12, 25)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(145, 15)
        Me.Label4.TabIndex = 99
        Me.Label4.Text = "Station new Band/Mode:"
        '
        'chkEnableStationBandModeColoring
        '
        Me.chkEnableStationBandModeColoring.AutoSize = True
        Me.chkEnableStationBandModeColoring.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkEnableStationBandModeColoring.Location = New System.Drawing.Point(183, 22)
        Me.chkEnableStationBandModeColoring.Name = "chkEnableStationBandModeColoring"
        Me.chkEnableStationBandModeColoring.Size = New System.Drawing.Size(62, 19)
        Me.chkEnableStationBandModeColoring.TabIndex = 105
        Me.chkEnableStationBandModeColoring.Text = "Enable"
        Me.chkEnableStationBandModeColoring.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(44, 43)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(112, 15)
        Me.Label10.TabIndex = 100
        Me.Label10.Text = "Station  New Band:"
        '
        'chkEnableStationModeColoring
        '
        Me.chkEnableStationModeColoring.AutoSize = True
        Me.chkEnableStationModeColoring.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkEnableStationModeColoring.Location = New System.Drawing.Point(183, 64)
        Me.chkEnableStationModeColoring.Name = "chkEnableStationModeColoring"
        Me.chkEnableStationModeColoring.Size = New System.Drawing.Size(62, 19)
        Me.chkEnableStationModeColoring.TabIndex = 107
        Me.chkEnableStationModeColoring.Text = "Enable"
        Me.chkEnableStationModeColoring.UseVisualStyleBackColor = True
        '
        'chkEnableStationBandColoring
        '
        Me.chkEnableStationBandColoring.AutoSize = True
        Me.chkEnableStationBandColoring.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkEnableStationBandColoring.Location = New System.Drawing.Point(183, 43)
        Me.chkEnableStationBandColoring.Name = "chkEnableStationBandColoring"
        Me.chkEnableStationBandColoring.Size = New System.Drawing.Size(62, 19)
        Me.chkEnableStationBandColoring.TabIndex = 106
        Me.chkEnableStationBandColoring.Text = "Enable"
        Me.chkEnableStationBandColoring.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(39, 64)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(117, 15)
        Me.Label12.TabIndex = 101
        Me.Label12.Text = "Station  New Mode:"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.Label14)
        Me.GroupBox6.Controls.Add(Me.chkEnableCountryBandModeColoring)
        Me.GroupBox6.Controls.Add(Me.ColorStatus0)
        Me.GroupBox6.Controls.Add(Me.Label6)
        Me.GroupBox6.Controls.Add(Me.ColorStatus1)
        Me.GroupBox6.Controls.Add(Me.chkEnableCountryBandColoring)
        Me.GroupBox6.Controls.Add(Me.ColorStatus3)
        Me.GroupBox6.Controls.Add(Me.Label11)
        Me.GroupBox6.Controls.Add(Me.Label13)
        Me.GroupBox6.Controls.Add(Me.ColorStatus2)
        Me.GroupBox6.Controls.Add(Me.chkEnableCountryModeColoring)
        Me.GroupBox6.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.GroupBox6.Location = New System.Drawing.Point(8, 24)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(277, 98)
        Me.GroupBox6.TabIndex = 111
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Country"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(8, 26)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(125, 15)
        Me.Label14.TabIndex = 83
        Me.Label14.Text = "Country Not Worked:"
        '
        'chkEnableCountryBandModeColoring
        '
        Me.chkEnableCountryBandModeColoring.AutoSize = True
        Me.chkEnableCountryBandModeColoring.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkEnableCountryBandModeColoring.Location = New System.Drawing.Point(211, 76)
        Me.chkEnableCountryBandModeColoring.Name = "chkEnableCountryBandModeColoring"
        Me.chkEnableCountryBandModeColoring.Size = New System.Drawing.Size(62, 19)
        Me.chkEnableCountryBandModeColoring.TabIndex = 113
        Me.chkEnableCountryBandModeColoring.Text = "Enable"
        Me.chkEnableCountryBandModeColoring.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(4, 42)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(175, 15)
        Me.Label6.TabIndex = 85
        Me.Label6.Text = "Country not worked this band:"
        '
        'chkEnableCountryBandColoring
        '
        Me.chkEnableCountryBandColoring.AutoSize = True
        Me.chkEnableCountryBandColoring.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkEnableCountryBandColoring.Location = New System.Drawing.Point(210, 38)
        Me.chkEnableCountryBandColoring.Name = "chkEnableCountryBandColoring"
        Me.chkEnableCountryBandColoring.Size = New System.Drawing.Size(62, 19)
        Me.chkEnableCountryBandColoring.TabIndex = 111
        Me.chkEnableCountryBandColoring.Text = "Enable"
        Me.chkEnableCountryBandColoring.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(4, 58)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(180, 15)
        Me.Label11.TabIndex = 87
        Me.Label11.Text = "Country not worked this Mode:"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(4, 74)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(185, 15)
        Me.Label13.TabIndex = 89
        Me.Label13.Text = "Country not worked this Ba/Mo:"
        '
        'chkEnableCountryModeColoring
        '
        Me.chkEnableCountryModeColoring.AutoSize = True
        Me.chkEnableCountryModeColoring.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkEnableCountryModeColoring.Location = New System.Drawing.Point(210, 57)
        Me.chkEnableCountryModeColoring.Name = "chkEnableCountryModeColoring"
        Me.chkEnableCountryModeColoring.Size = New System.Drawing.Size(62, 19)
        Me.chkEnableCountryModeColoring.TabIndex = 112
        Me.chkEnableCountryModeColoring.Text = "Enable"
        Me.chkEnableCountryModeColoring.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Controls.Add(Me.TabPage7)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.HotTrack = True
        Me.TabControl1.Location = New System.Drawing.Point(-3, 33)
        Me.TabControl1.Multiline = True
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(727, 543)
        Me.TabControl1.TabIndex = 4
        '
        'TabPage6
        '
        Me.TabPage6.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.TabPage6.Controls.Add(Me.GroupBox11)
        Me.TabPage6.Location = New System.Drawing.Point(4, 24)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage6.Size = New System.Drawing.Size(719, 515)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "My Information"
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.Label42)
        Me.GroupBox11.Controls.Add(Me.BTNLanguage)
        Me.GroupBox11.Controls.Add(Me.GroupBox12)
        Me.GroupBox11.Controls.Add(Me.GroupBox13)
        Me.GroupBox11.Controls.Add(Me.chkActiveID)
        Me.GroupBox11.Controls.Add(Me.BtnMovePrevius)
        Me.GroupBox11.Controls.Add(Me.btnMoveNext)
        Me.GroupBox11.Controls.Add(Me.BtnMoveFirst)
        Me.GroupBox11.Controls.Add(Me.BtnMoveLast)
        Me.GroupBox11.Controls.Add(Me.ButtonEXITMyInformation)
        Me.GroupBox11.Controls.Add(Me.btnRefreshMyInformation)
        Me.GroupBox11.Controls.Add(Me.btnDeleteMyinformation)
        Me.GroupBox11.Controls.Add(Me.btnSaveMyInformation)
        Me.GroupBox11.Controls.Add(Me.AddNewButtonMyInformation)
        Me.GroupBox11.Controls.Add(Me.DataGridView1)
        Me.GroupBox11.Controls.Add(Me.TxtCITTA)
        Me.GroupBox11.Controls.Add(Me.TxtLONGITUDINE)
        Me.GroupBox11.Controls.Add(IDLabel)
        Me.GroupBox11.Controls.Add(LONGITUDINELabel)
        Me.GroupBox11.Controls.Add(Me.IDTextBox)
        Me.GroupBox11.Controls.Add(Me.TxtLATITUDINE)
        Me.GroupBox11.Controls.Add(CALLLabel)
        Me.GroupBox11.Controls.Add(LATUTUDINELabel)
        Me.GroupBox11.Controls.Add(Me.TxtMYCALL)
        Me.GroupBox11.Controls.Add(Me.TxtMYLOCATORE)
        Me.GroupBox11.Controls.Add(Me.NOMEOPLabel)
        Me.GroupBox11.Controls.Add(Me.LOCATORELabel)
        Me.GroupBox11.Controls.Add(Me.TxtMYOPNAME)
        Me.GroupBox11.Controls.Add(Me.TxtSTAZIONEARRL)
        Me.GroupBox11.Controls.Add(Me.INDIRIZZOLabel)
        Me.GroupBox11.Controls.Add(Me.STAZIONE_ARRLLabel)
        Me.GroupBox11.Controls.Add(Me.TxtiNDRIZZO)
        Me.GroupBox11.Controls.Add(Me.TxtAntenna2)
        Me.GroupBox11.Controls.Add(Me.TxtANTENNA)
        Me.GroupBox11.Controls.Add(Label49)
        Me.GroupBox11.Controls.Add(Me.CittàLabel)
        Me.GroupBox11.Controls.Add(ANTENNALabel)
        Me.GroupBox11.Controls.Add(Me.TxtSTAZIONERTX2)
        Me.GroupBox11.Controls.Add(Me.TxtSTAZIONERTX1)
        Me.GroupBox11.Controls.Add(Me.Label50)
        Me.GroupBox11.Controls.Add(Me.PAESELabel)
        Me.GroupBox11.Controls.Add(Me.STAZIONE_RTXLabel)
        Me.GroupBox11.Controls.Add(Me.TxtPAESE)
        Me.GroupBox11.Controls.Add(Me.TxtCLASSELICENZA)
        Me.GroupBox11.Controls.Add(CLUBLabel)
        Me.GroupBox11.Controls.Add(Me.CALSSE_LICENZALabel)
        Me.GroupBox11.Controls.Add(Me.TxtCLUB)
        Me.GroupBox11.Controls.Add(Me.TxtEMAIL)
        Me.GroupBox11.Controls.Add(EMAILLabel)
        Me.GroupBox11.Controls.Add(Me.GroupBox14)
        Me.GroupBox11.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox11.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.GroupBox11.Location = New System.Drawing.Point(15, 6)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(688, 480)
        Me.GroupBox11.TabIndex = 65
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "Personal Information Table"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Label42.Location = New System.Drawing.Point(6, 339)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(188, 15)
        Me.Label42.TabIndex = 85
        Me.Label42.Text = "change the language of this form "
        '
        'BTNLanguage
        '
        Me.BTNLanguage.Location = New System.Drawing.Point(13, 368)
        Me.BTNLanguage.Name = "BTNLanguage"
        Me.BTNLanguage.Size = New System.Drawing.Size(133, 23)
        Me.BTNLanguage.TabIndex = 84
        Me.BTNLanguage.Text = "Cambia Lingua"
        Me.BTNLanguage.UseVisualStyleBackColor = True
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.Label43)
        Me.GroupBox12.Controls.Add(Me.Label44)
        Me.GroupBox12.Controls.Add(Me.TxtPass_Eqsl)
        Me.GroupBox12.Controls.Add(Me.TxtUserEqsl)
        Me.GroupBox12.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.GroupBox12.Location = New System.Drawing.Point(9, 395)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(210, 79)
        Me.GroupBox12.TabIndex = 83
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "EQSL"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(10, 48)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(59, 15)
        Me.Label43.TabIndex = 1
        Me.Label43.Text = "Password"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(10, 20)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(32, 15)
        Me.Label44.TabIndex = 1
        Me.Label44.Text = "User"
        '
        'TxtPass_Eqsl
        '
        Me.TxtPass_Eqsl.Location = New System.Drawing.Point(79, 45)
        Me.TxtPass_Eqsl.Name = "TxtPass_Eqsl"
        Me.TxtPass_Eqsl.PasswordChar = Global.Microsoft.VisualBasic.ChrW(35)
        Me.TxtPass_Eqsl.Size = New System.Drawing.Size(123, 23)
        Me.TxtPass_Eqsl.TabIndex = 0
        '
        'TxtUserEqsl
        '
        Me.TxtUserEqsl.Location = New System.Drawing.Point(79, 12)
        Me.TxtUserEqsl.Name = "TxtUserEqsl"
        Me.TxtUserEqsl.Size = New System.Drawing.Size(122, 23)
        Me.TxtUserEqsl.TabIndex = 0
        '
        'GroupBox13
        '
        Me.GroupBox13.Controls.Add(Me.Label46)
        Me.GroupBox13.Controls.Add(Me.TxtUserLotw)
        Me.GroupBox13.Controls.Add(Me.TxtPassword_Lotw)
        Me.GroupBox13.Controls.Add(Me.Label47)
        Me.GroupBox13.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.GroupBox13.Location = New System.Drawing.Point(455, 391)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(219, 85)
        Me.GroupBox13.TabIndex = 79
        Me.GroupBox13.TabStop = False
        Me.GroupBox13.Text = "LoTW"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(6, 31)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(32, 15)
        Me.Label46.TabIndex = 75
        Me.Label46.Text = "User"
        '
        'TxtUserLotw
        '
        Me.TxtUserLotw.Location = New System.Drawing.Point(44, 24)
        Me.TxtUserLotw.Name = "TxtUserLotw"
        Me.TxtUserLotw.Size = New System.Drawing.Size(153, 23)
        Me.TxtUserLotw.TabIndex = 76
        '
        'TxtPassword_Lotw
        '
        Me.TxtPassword_Lotw.Location = New System.Drawing.Point(71, 52)
        Me.TxtPassword_Lotw.Name = "TxtPassword_Lotw"
        Me.TxtPassword_Lotw.PasswordChar = Global.Microsoft.VisualBasic.ChrW(35)
        Me.TxtPassword_Lotw.Size = New System.Drawing.Size(135, 23)
        Me.TxtPassword_Lotw.TabIndex = 76
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(6, 56)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(59, 15)
        Me.Label47.TabIndex = 75
        Me.Label47.Text = "Password"
        '
        'chkActiveID
        '
        Me.chkActiveID.AutoSize = True
        Me.chkActiveID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkActiveID.ForeColor = System.Drawing.Color.GreenYellow
        Me.chkActiveID.Location = New System.Drawing.Point(13, 128)
        Me.chkActiveID.Name = "chkActiveID"
        Me.chkActiveID.Size = New System.Drawing.Size(79, 17)
        Me.chkActiveID.TabIndex = 78
        Me.chkActiveID.Text = "Active ID"
        Me.chkActiveID.UseVisualStyleBackColor = True
        '
        'BtnMovePrevius
        '
        Me.BtnMovePrevius.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.BtnMovePrevius.Image = CType(resources.GetObject("BtnMovePrevius.Image"), System.Drawing.Image)
        Me.BtnMovePrevius.Location = New System.Drawing.Point(174, 137)
        Me.BtnMovePrevius.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.BtnMovePrevius.Name = "BtnMovePrevius"
        Me.BtnMovePrevius.Size = New System.Drawing.Size(36, 29)
        Me.BtnMovePrevius.TabIndex = 72
        Me.BtnMovePrevius.UseVisualStyleBackColor = True
        '
        'btnMoveNext
        '
        Me.btnMoveNext.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.btnMoveNext.Image = CType(resources.GetObject("btnMoveNext.Image"), System.Drawing.Image)
        Me.btnMoveNext.Location = New System.Drawing.Point(213, 137)
        Me.btnMoveNext.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btnMoveNext.Name = "btnMoveNext"
        Me.btnMoveNext.Size = New System.Drawing.Size(36, 29)
        Me.btnMoveNext.TabIndex = 73
        Me.btnMoveNext.UseVisualStyleBackColor = True
        '
        'BtnMoveFirst
        '
        Me.BtnMoveFirst.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.BtnMoveFirst.Image = CType(resources.GetObject("BtnMoveFirst.Image"), System.Drawing.Image)
        Me.BtnMoveFirst.Location = New System.Drawing.Point(130, 138)
        Me.BtnMoveFirst.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.BtnMoveFirst.Name = "BtnMoveFirst"
        Me.BtnMoveFirst.Size = New System.Drawing.Size(36, 29)
        Me.BtnMoveFirst.TabIndex = 74
        Me.BtnMoveFirst.UseVisualStyleBackColor = True
        '
        'BtnMoveLast
        '
        Me.BtnMoveLast.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.BtnMoveLast.Image = CType(resources.GetObject("BtnMoveLast.Image"), System.Drawing.Image)
        Me.BtnMoveLast.Location = New System.Drawing.Point(257, 137)
        Me.BtnMoveLast.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.BtnMoveLast.Name = "BtnMoveLast"
        Me.BtnMoveLast.Size = New System.Drawing.Size(36, 29)
        Me.BtnMoveLast.TabIndex = 71
        Me.BtnMoveLast.UseVisualStyleBackColor = True
        '
        'ButtonEXITMyInformation
        '
        Me.ButtonEXITMyInformation.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.ButtonEXITMyInformation.Image = CType(resources.GetObject("ButtonEXITMyInformation.Image"), System.Drawing.Image)
        Me.ButtonEXITMyInformation.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonEXITMyInformation.Location = New System.Drawing.Point(603, 308)
        Me.ButtonEXITMyInformation.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.ButtonEXITMyInformation.Name = "ButtonEXITMyInformation"
        Me.ButtonEXITMyInformation.Size = New System.Drawing.Size(71, 26)
        Me.ButtonEXITMyInformation.TabIndex = 70
        Me.ButtonEXITMyInformation.Text = "EXIT"
        Me.ButtonEXITMyInformation.UseVisualStyleBackColor = True
        '
        'btnRefreshMyInformation
        '
        Me.btnRefreshMyInformation.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.btnRefreshMyInformation.Image = CType(resources.GetObject("btnRefreshMyInformation.Image"), System.Drawing.Image)
        Me.btnRefreshMyInformation.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRefreshMyInformation.Location = New System.Drawing.Point(603, 273)
        Me.btnRefreshMyInformation.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btnRefreshMyInformation.Name = "btnRefreshMyInformation"
        Me.btnRefreshMyInformation.Size = New System.Drawing.Size(71, 29)
        Me.btnRefreshMyInformation.TabIndex = 68
        Me.btnRefreshMyInformation.Text = "Refresh"
        Me.btnRefreshMyInformation.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnRefreshMyInformation.UseVisualStyleBackColor = True
        '
        'btnDeleteMyinformation
        '
        Me.btnDeleteMyinformation.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.btnDeleteMyinformation.Image = CType(resources.GetObject("btnDeleteMyinformation.Image"), System.Drawing.Image)
        Me.btnDeleteMyinformation.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDeleteMyinformation.Location = New System.Drawing.Point(603, 238)
        Me.btnDeleteMyinformation.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btnDeleteMyinformation.Name = "btnDeleteMyinformation"
        Me.btnDeleteMyinformation.Size = New System.Drawing.Size(71, 29)
        Me.btnDeleteMyinformation.TabIndex = 67
        Me.btnDeleteMyinformation.Text = "Delete"
        Me.btnDeleteMyinformation.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnDeleteMyinformation.UseVisualStyleBackColor = True
        '
        'btnSaveMyInformation
        '
        Me.btnSaveMyInformation.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.btnSaveMyInformation.Image = CType(resources.GetObject("btnSaveMyInformation.Image"), System.Drawing.Image)
        Me.btnSaveMyInformation.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSaveMyInformation.Location = New System.Drawing.Point(603, 203)
        Me.btnSaveMyInformation.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btnSaveMyInformation.Name = "btnSaveMyInformation"
        Me.btnSaveMyInformation.Size = New System.Drawing.Size(71, 29)
        Me.btnSaveMyInformation.TabIndex = 66
        Me.btnSaveMyInformation.Text = "Save"
        Me.btnSaveMyInformation.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSaveMyInformation.UseVisualStyleBackColor = True
        '
        'AddNewButtonMyInformation
        '
        Me.AddNewButtonMyInformation.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.AddNewButtonMyInformation.Location = New System.Drawing.Point(603, 168)
        Me.AddNewButtonMyInformation.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.AddNewButtonMyInformation.Name = "AddNewButtonMyInformation"
        Me.AddNewButtonMyInformation.Size = New System.Drawing.Size(71, 29)
        Me.AddNewButtonMyInformation.TabIndex = 65
        Me.AddNewButtonMyInformation.Text = "Add New"
        Me.AddNewButtonMyInformation.UseVisualStyleBackColor = True
        '
        'DataGridView1
        '
        Me.DataGridView1.BackgroundColor = System.Drawing.Color.White
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Location = New System.Drawing.Point(13, 40)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(661, 82)
        Me.DataGridView1.TabIndex = 64
        '
        'TxtCITTA
        '
        Me.TxtCITTA.Location = New System.Drawing.Point(133, 253)
        Me.TxtCITTA.Name = "TxtCITTA"
        Me.TxtCITTA.Size = New System.Drawing.Size(160, 23)
        Me.TxtCITTA.TabIndex = 42
        '
        'TxtLONGITUDINE
        '
        Me.TxtLONGITUDINE.Location = New System.Drawing.Point(434, 362)
        Me.TxtLONGITUDINE.Name = "TxtLONGITUDINE"
        Me.TxtLONGITUDINE.Size = New System.Drawing.Size(160, 23)
        Me.TxtLONGITUDINE.TabIndex = 62
        '
        'IDTextBox
        '
        Me.IDTextBox.Location = New System.Drawing.Point(38, 149)
        Me.IDTextBox.Name = "IDTextBox"
        Me.IDTextBox.Size = New System.Drawing.Size(61, 23)
        Me.IDTextBox.TabIndex = 34
        '
        'TxtLATITUDINE
        '
        Me.TxtLATITUDINE.Location = New System.Drawing.Point(434, 337)
        Me.TxtLATITUDINE.Name = "TxtLATITUDINE"
        Me.TxtLATITUDINE.Size = New System.Drawing.Size(160, 23)
        Me.TxtLATITUDINE.TabIndex = 60
        '
        'TxtMYCALL
        '
        Me.TxtMYCALL.Location = New System.Drawing.Point(133, 175)
        Me.TxtMYCALL.Name = "TxtMYCALL"
        Me.TxtMYCALL.Size = New System.Drawing.Size(160, 23)
        Me.TxtMYCALL.TabIndex = 36
        '
        'TxtMYLOCATORE
        '
        Me.TxtMYLOCATORE.Location = New System.Drawing.Point(434, 312)
        Me.TxtMYLOCATORE.Name = "TxtMYLOCATORE"
        Me.TxtMYLOCATORE.Size = New System.Drawing.Size(160, 23)
        Me.TxtMYLOCATORE.TabIndex = 58
        '
        'NOMEOPLabel
        '
        Me.NOMEOPLabel.AutoSize = True
        Me.NOMEOPLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NOMEOPLabel.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.NOMEOPLabel.Location = New System.Drawing.Point(10, 204)
        Me.NOMEOPLabel.Name = "NOMEOPLabel"
        Me.NOMEOPLabel.Size = New System.Drawing.Size(118, 13)
        Me.NOMEOPLabel.TabIndex = 37
        Me.NOMEOPLabel.Text = "NAME  OPERATOR"
        '
        'LOCATORELabel
        '
        Me.LOCATORELabel.AutoSize = True
        Me.LOCATORELabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LOCATORELabel.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.LOCATORELabel.Location = New System.Drawing.Point(312, 315)
        Me.LOCATORELabel.Name = "LOCATORELabel"
        Me.LOCATORELabel.Size = New System.Drawing.Size(73, 13)
        Me.LOCATORELabel.TabIndex = 57
        Me.LOCATORELabel.Text = "LOCATOR :"
        '
        'TxtMYOPNAME
        '
        Me.TxtMYOPNAME.Location = New System.Drawing.Point(133, 201)
        Me.TxtMYOPNAME.Name = "TxtMYOPNAME"
        Me.TxtMYOPNAME.Size = New System.Drawing.Size(160, 23)
        Me.TxtMYOPNAME.TabIndex = 38
        '
        'TxtSTAZIONEARRL
        '
        Me.TxtSTAZIONEARRL.Location = New System.Drawing.Point(434, 262)
        Me.TxtSTAZIONEARRL.Name = "TxtSTAZIONEARRL"
        Me.TxtSTAZIONEARRL.Size = New System.Drawing.Size(160, 23)
        Me.TxtSTAZIONEARRL.TabIndex = 56
        '
        'INDIRIZZOLabel
        '
        Me.INDIRIZZOLabel.AutoSize = True
        Me.INDIRIZZOLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.INDIRIZZOLabel.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.INDIRIZZOLabel.Location = New System.Drawing.Point(10, 230)
        Me.INDIRIZZOLabel.Name = "INDIRIZZOLabel"
        Me.INDIRIZZOLabel.Size = New System.Drawing.Size(78, 13)
        Me.INDIRIZZOLabel.TabIndex = 39
        Me.INDIRIZZOLabel.Text = "ADDRESS  :"
        '
        'STAZIONE_ARRLLabel
        '
        Me.STAZIONE_ARRLLabel.AutoSize = True
        Me.STAZIONE_ARRLLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.STAZIONE_ARRLLabel.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.STAZIONE_ARRLLabel.Location = New System.Drawing.Point(312, 265)
        Me.STAZIONE_ARRLLabel.Name = "STAZIONE_ARRLLabel"
        Me.STAZIONE_ARRLLabel.Size = New System.Drawing.Size(106, 13)
        Me.STAZIONE_ARRLLabel.TabIndex = 55
        Me.STAZIONE_ARRLLabel.Text = "ARRL STATION :"
        '
        'TxtiNDRIZZO
        '
        Me.TxtiNDRIZZO.Location = New System.Drawing.Point(133, 227)
        Me.TxtiNDRIZZO.Name = "TxtiNDRIZZO"
        Me.TxtiNDRIZZO.Size = New System.Drawing.Size(160, 23)
        Me.TxtiNDRIZZO.TabIndex = 40
        '
        'TxtAntenna2
        '
        Me.TxtAntenna2.Location = New System.Drawing.Point(434, 237)
        Me.TxtAntenna2.Name = "TxtAntenna2"
        Me.TxtAntenna2.Size = New System.Drawing.Size(160, 23)
        Me.TxtAntenna2.TabIndex = 54
        '
        'TxtANTENNA
        '
        Me.TxtANTENNA.Location = New System.Drawing.Point(434, 212)
        Me.TxtANTENNA.Name = "TxtANTENNA"
        Me.TxtANTENNA.Size = New System.Drawing.Size(160, 23)
        Me.TxtANTENNA.TabIndex = 54
        '
        'CittàLabel
        '
        Me.CittàLabel.AutoSize = True
        Me.CittàLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CittàLabel.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.CittàLabel.Location = New System.Drawing.Point(10, 256)
        Me.CittàLabel.Name = "CittàLabel"
        Me.CittàLabel.Size = New System.Drawing.Size(43, 13)
        Me.CittàLabel.TabIndex = 41
        Me.CittàLabel.Text = "CITY :"
        '
        'TxtSTAZIONERTX2
        '
        Me.TxtSTAZIONERTX2.Location = New System.Drawing.Point(434, 187)
        Me.TxtSTAZIONERTX2.Name = "TxtSTAZIONERTX2"
        Me.TxtSTAZIONERTX2.Size = New System.Drawing.Size(160, 23)
        Me.TxtSTAZIONERTX2.TabIndex = 52
        '
        'TxtSTAZIONERTX1
        '
        Me.TxtSTAZIONERTX1.Location = New System.Drawing.Point(434, 162)
        Me.TxtSTAZIONERTX1.Name = "TxtSTAZIONERTX1"
        Me.TxtSTAZIONERTX1.Size = New System.Drawing.Size(160, 23)
        Me.TxtSTAZIONERTX1.TabIndex = 52
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label50.Location = New System.Drawing.Point(312, 190)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(105, 13)
        Me.Label50.TabIndex = 51
        Me.Label50.Text = "STATION RTX-2:"
        '
        'PAESELabel
        '
        Me.PAESELabel.AutoSize = True
        Me.PAESELabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PAESELabel.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.PAESELabel.Location = New System.Drawing.Point(10, 282)
        Me.PAESELabel.Name = "PAESELabel"
        Me.PAESELabel.Size = New System.Drawing.Size(75, 13)
        Me.PAESELabel.TabIndex = 43
        Me.PAESELabel.Text = "COUNTRY :"
        '
        'STAZIONE_RTXLabel
        '
        Me.STAZIONE_RTXLabel.AutoSize = True
        Me.STAZIONE_RTXLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.STAZIONE_RTXLabel.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.STAZIONE_RTXLabel.Location = New System.Drawing.Point(313, 165)
        Me.STAZIONE_RTXLabel.Name = "STAZIONE_RTXLabel"
        Me.STAZIONE_RTXLabel.Size = New System.Drawing.Size(105, 13)
        Me.STAZIONE_RTXLabel.TabIndex = 51
        Me.STAZIONE_RTXLabel.Text = "STATION RTX-1:"
        '
        'TxtPAESE
        '
        Me.TxtPAESE.Location = New System.Drawing.Point(133, 279)
        Me.TxtPAESE.Name = "TxtPAESE"
        Me.TxtPAESE.Size = New System.Drawing.Size(160, 23)
        Me.TxtPAESE.TabIndex = 44
        '
        'TxtCLASSELICENZA
        '
        Me.TxtCLASSELICENZA.Location = New System.Drawing.Point(434, 137)
        Me.TxtCLASSELICENZA.Name = "TxtCLASSELICENZA"
        Me.TxtCLASSELICENZA.Size = New System.Drawing.Size(160, 23)
        Me.TxtCLASSELICENZA.TabIndex = 50
        '
        'CALSSE_LICENZALabel
        '
        Me.CALSSE_LICENZALabel.AutoSize = True
        Me.CALSSE_LICENZALabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CALSSE_LICENZALabel.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.CALSSE_LICENZALabel.Location = New System.Drawing.Point(312, 140)
        Me.CALSSE_LICENZALabel.Name = "CALSSE_LICENZALabel"
        Me.CALSSE_LICENZALabel.Size = New System.Drawing.Size(110, 13)
        Me.CALSSE_LICENZALabel.TabIndex = 49
        Me.CALSSE_LICENZALabel.Text = "LICENSE CLASS :"
        '
        'TxtCLUB
        '
        Me.TxtCLUB.Location = New System.Drawing.Point(434, 287)
        Me.TxtCLUB.Name = "TxtCLUB"
        Me.TxtCLUB.Size = New System.Drawing.Size(160, 23)
        Me.TxtCLUB.TabIndex = 46
        '
        'TxtEMAIL
        '
        Me.TxtEMAIL.Location = New System.Drawing.Point(133, 306)
        Me.TxtEMAIL.Name = "TxtEMAIL"
        Me.TxtEMAIL.Size = New System.Drawing.Size(160, 23)
        Me.TxtEMAIL.TabIndex = 48
        '
        'GroupBox14
        '
        Me.GroupBox14.Controls.Add(Me.LblUser)
        Me.GroupBox14.Controls.Add(Me.TxtUser)
        Me.GroupBox14.Controls.Add(Me.LblPassword)
        Me.GroupBox14.Controls.Add(Me.TxtPassword)
        Me.GroupBox14.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.GroupBox14.Location = New System.Drawing.Point(225, 395)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(224, 79)
        Me.GroupBox14.TabIndex = 77
        Me.GroupBox14.TabStop = False
        Me.GroupBox14.Text = "HamQTH"
        '
        'LblUser
        '
        Me.LblUser.AutoSize = True
        Me.LblUser.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.LblUser.Location = New System.Drawing.Point(6, 20)
        Me.LblUser.Name = "LblUser"
        Me.LblUser.Size = New System.Drawing.Size(32, 15)
        Me.LblUser.TabIndex = 75
        Me.LblUser.Text = "User"
        '
        'TxtUser
        '
        Me.TxtUser.Location = New System.Drawing.Point(71, 17)
        Me.TxtUser.Name = "TxtUser"
        Me.TxtUser.Size = New System.Drawing.Size(147, 23)
        Me.TxtUser.TabIndex = 76
        '
        'LblPassword
        '
        Me.LblPassword.AutoSize = True
        Me.LblPassword.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.LblPassword.Location = New System.Drawing.Point(6, 53)
        Me.LblPassword.Name = "LblPassword"
        Me.LblPassword.Size = New System.Drawing.Size(59, 15)
        Me.LblPassword.TabIndex = 75
        Me.LblPassword.Text = "Password"
        '
        'TxtPassword
        '
        Me.TxtPassword.Location = New System.Drawing.Point(71, 48)
        Me.TxtPassword.Name = "TxtPassword"
        Me.TxtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(35)
        Me.TxtPassword.Size = New System.Drawing.Size(147, 23)
        Me.TxtPassword.TabIndex = 76
        '
        'TabPage7
        '
        Me.TabPage7.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.TabPage7.Controls.Add(Me.grpRadio2Modebase)
        Me.TabPage7.Controls.Add(Me.BtnOmniRigSetup)
        Me.TabPage7.Controls.Add(Me.grpRadio1Modebase)
        Me.TabPage7.Location = New System.Drawing.Point(4, 24)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Size = New System.Drawing.Size(719, 515)
        Me.TabPage7.TabIndex = 6
        Me.TabPage7.Text = "Radio Control Setup"
        '
        'grpRadio2Modebase
        '
        Me.grpRadio2Modebase.Controls.Add(Me.chkRadio2LSBMode)
        Me.grpRadio2Modebase.Controls.Add(Me.chkRadio2USBMode)
        Me.grpRadio2Modebase.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpRadio2Modebase.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.grpRadio2Modebase.Location = New System.Drawing.Point(374, 58)
        Me.grpRadio2Modebase.Name = "grpRadio2Modebase"
        Me.grpRadio2Modebase.Size = New System.Drawing.Size(306, 87)
        Me.grpRadio2Modebase.TabIndex = 23
        Me.grpRadio2Modebase.TabStop = False
        Me.grpRadio2Modebase.Text = "Radio 2 is"
        '
        'chkRadio2LSBMode
        '
        Me.chkRadio2LSBMode.AutoSize = True
        Me.chkRadio2LSBMode.Location = New System.Drawing.Point(165, 20)
        Me.chkRadio2LSBMode.Name = "chkRadio2LSBMode"
        Me.chkRadio2LSBMode.Size = New System.Drawing.Size(139, 42)
        Me.chkRadio2LSBMode.TabIndex = 18
        Me.chkRadio2LSBMode.Tag = "2"
        Me.chkRadio2LSBMode.Text = "LSB Based Radio" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(Most Icom's)"
        Me.chkRadio2LSBMode.UseVisualStyleBackColor = True
        '
        'chkRadio2USBMode
        '
        Me.chkRadio2USBMode.AutoSize = True
        Me.chkRadio2USBMode.Location = New System.Drawing.Point(19, 20)
        Me.chkRadio2USBMode.Name = "chkRadio2USBMode"
        Me.chkRadio2USBMode.Size = New System.Drawing.Size(144, 42)
        Me.chkRadio2USBMode.TabIndex = 17
        Me.chkRadio2USBMode.Tag = "1"
        Me.chkRadio2USBMode.Text = "USB Based Radio" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(Kenwood,Yeasu)"
        Me.chkRadio2USBMode.UseVisualStyleBackColor = True
        '
        'BtnOmniRigSetup
        '
        Me.BtnOmniRigSetup.BackColor = System.Drawing.Color.Black
        Me.BtnOmniRigSetup.ForeColor = System.Drawing.Color.Gold
        Me.BtnOmniRigSetup.Location = New System.Drawing.Point(24, 16)
        Me.BtnOmniRigSetup.Name = "BtnOmniRigSetup"
        Me.BtnOmniRigSetup.Size = New System.Drawing.Size(119, 27)
        Me.BtnOmniRigSetup.TabIndex = 22
        Me.BtnOmniRigSetup.Text = "Setup Omni-Rig"
        Me.BtnOmniRigSetup.UseVisualStyleBackColor = False
        '
        'grpRadio1Modebase
        '
        Me.grpRadio1Modebase.Controls.Add(Me.chkRadio1LSBMode)
        Me.grpRadio1Modebase.Controls.Add(Me.chkRadio1USBMode)
        Me.grpRadio1Modebase.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpRadio1Modebase.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.grpRadio1Modebase.Location = New System.Drawing.Point(39, 58)
        Me.grpRadio1Modebase.Name = "grpRadio1Modebase"
        Me.grpRadio1Modebase.Size = New System.Drawing.Size(306, 87)
        Me.grpRadio1Modebase.TabIndex = 21
        Me.grpRadio1Modebase.TabStop = False
        Me.grpRadio1Modebase.Text = "Radio 1 is"
        '
        'chkRadio1LSBMode
        '
        Me.chkRadio1LSBMode.AutoSize = True
        Me.chkRadio1LSBMode.Location = New System.Drawing.Point(165, 20)
        Me.chkRadio1LSBMode.Name = "chkRadio1LSBMode"
        Me.chkRadio1LSBMode.Size = New System.Drawing.Size(139, 42)
        Me.chkRadio1LSBMode.TabIndex = 18
        Me.chkRadio1LSBMode.Tag = "2"
        Me.chkRadio1LSBMode.Text = "LSB Based Radio" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(Most Icom's)"
        Me.chkRadio1LSBMode.UseVisualStyleBackColor = True
        '
        'chkRadio1USBMode
        '
        Me.chkRadio1USBMode.AutoSize = True
        Me.chkRadio1USBMode.Location = New System.Drawing.Point(19, 20)
        Me.chkRadio1USBMode.Name = "chkRadio1USBMode"
        Me.chkRadio1USBMode.Size = New System.Drawing.Size(144, 42)
        Me.chkRadio1USBMode.TabIndex = 17
        Me.chkRadio1USBMode.Tag = "1"
        Me.chkRadio1USBMode.Text = "USB Based Radio" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(Kenwood,Yeasu)"
        Me.chkRadio1USBMode.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.TabPage3.Controls.Add(Me.Label45)
        Me.TabPage3.Controls.Add(Me.grpGroupBox1)
        Me.TabPage3.Controls.Add(Me.MenuStrip)
        Me.TabPage3.Location = New System.Drawing.Point(4, 24)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(719, 515)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Frequency Setup "
        '
        'Label45
        '
        Me.Label45.BackColor = System.Drawing.Color.Black
        Me.Label45.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.ForeColor = System.Drawing.Color.Gold
        Me.Label45.Location = New System.Drawing.Point(10, 389)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(693, 90)
        Me.Label45.TabIndex = 4
        Me.Label45.Text = resources.GetString("Label45.Text")
        '
        'grpGroupBox1
        '
        Me.grpGroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.grpGroupBox1.Controls.Add(Me.Label16)
        Me.grpGroupBox1.Controls.Add(Me.btnDelete)
        Me.grpGroupBox1.Controls.Add(Me.btnAddNew)
        Me.grpGroupBox1.Controls.Add(Me.btnSave)
        Me.grpGroupBox1.Controls.Add(Me.txtRadioMode)
        Me.grpGroupBox1.Controls.Add(Me.Label18)
        Me.grpGroupBox1.Controls.Add(Me.Label20)
        Me.grpGroupBox1.Controls.Add(Me.Label23)
        Me.grpGroupBox1.Controls.Add(Me.Label24)
        Me.grpGroupBox1.Controls.Add(Me.Label25)
        Me.grpGroupBox1.Controls.Add(Me.Label26)
        Me.grpGroupBox1.Controls.Add(Me.txtReport)
        Me.grpGroupBox1.Controls.Add(Me.txtHighFreq)
        Me.grpGroupBox1.Controls.Add(Me.txtLowFreq)
        Me.grpGroupBox1.Controls.Add(Me.txtMode)
        Me.grpGroupBox1.Controls.Add(Me.txtBand)
        Me.grpGroupBox1.Controls.Add(Me.DataGridView)
        Me.grpGroupBox1.Controls.Add(Me.BandLimitView)
        Me.grpGroupBox1.ForeColor = System.Drawing.Color.Black
        Me.grpGroupBox1.Location = New System.Drawing.Point(6, 30)
        Me.grpGroupBox1.Name = "grpGroupBox1"
        Me.grpGroupBox1.Size = New System.Drawing.Size(705, 356)
        Me.grpGroupBox1.TabIndex = 3
        Me.grpGroupBox1.TabStop = False
        Me.grpGroupBox1.Text = "Limiti di Banda"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Calibri", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label16.Location = New System.Drawing.Point(16, 328)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(50, 15)
        Me.Label16.TabIndex = 19
        Me.Label16.Text = "Label16"
        '
        'btnDelete
        '
        Me.btnDelete.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDelete.ForeColor = System.Drawing.Color.SlateBlue
        Me.btnDelete.Image = CType(resources.GetObject("btnDelete.Image"), System.Drawing.Image)
        Me.btnDelete.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDelete.Location = New System.Drawing.Point(524, 283)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(72, 35)
        Me.btnDelete.TabIndex = 18
        Me.btnDelete.Text = "Delete"
        Me.btnDelete.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'btnAddNew
        '
        Me.btnAddNew.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddNew.ForeColor = System.Drawing.Color.SlateBlue
        Me.btnAddNew.Image = CType(resources.GetObject("btnAddNew.Image"), System.Drawing.Image)
        Me.btnAddNew.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAddNew.Location = New System.Drawing.Point(602, 284)
        Me.btnAddNew.Name = "btnAddNew"
        Me.btnAddNew.Size = New System.Drawing.Size(95, 34)
        Me.btnAddNew.TabIndex = 17
        Me.btnAddNew.Text = "Add New"
        Me.btnAddNew.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAddNew.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.ForeColor = System.Drawing.Color.SlateBlue
        Me.btnSave.Image = CType(resources.GetObject("btnSave.Image"), System.Drawing.Image)
        Me.btnSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSave.Location = New System.Drawing.Point(446, 283)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(72, 35)
        Me.btnSave.TabIndex = 16
        Me.btnSave.Text = "Save"
        Me.btnSave.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Navy
        Me.Label18.Location = New System.Drawing.Point(372, 276)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(72, 15)
        Me.Label18.TabIndex = 14
        Me.Label18.Text = "Radio Mode"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Navy
        Me.Label20.Location = New System.Drawing.Point(322, 276)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(45, 15)
        Me.Label20.TabIndex = 13
        Me.Label20.Text = "Report"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Navy
        Me.Label23.Location = New System.Drawing.Point(225, 276)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(91, 15)
        Me.Label23.TabIndex = 12
        Me.Label23.Text = "High Frequency"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Navy
        Me.Label24.Location = New System.Drawing.Point(134, 276)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(90, 15)
        Me.Label24.TabIndex = 11
        Me.Label24.Text = "Low Frequency"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.Navy
        Me.Label25.Location = New System.Drawing.Point(90, 276)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(39, 15)
        Me.Label25.TabIndex = 10
        Me.Label25.Text = "Mode"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.Navy
        Me.Label26.Location = New System.Drawing.Point(27, 276)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(34, 15)
        Me.Label26.TabIndex = 9
        Me.Label26.Text = "Band"
        '
        'txtReport
        '
        Me.txtReport.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtReport.Location = New System.Drawing.Point(316, 294)
        Me.txtReport.Name = "txtReport"
        Me.txtReport.Size = New System.Drawing.Size(55, 23)
        Me.txtReport.TabIndex = 8
        '
        'txtHighFreq
        '
        Me.txtHighFreq.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHighFreq.Location = New System.Drawing.Point(245, 294)
        Me.txtHighFreq.Name = "txtHighFreq"
        Me.txtHighFreq.Size = New System.Drawing.Size(55, 23)
        Me.txtHighFreq.TabIndex = 7
        '
        'txtLowFreq
        '
        Me.txtLowFreq.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLowFreq.Location = New System.Drawing.Point(153, 295)
        Me.txtLowFreq.Name = "txtLowFreq"
        Me.txtLowFreq.Size = New System.Drawing.Size(55, 23)
        Me.txtLowFreq.TabIndex = 6
        '
        'txtMode
        '
        Me.txtMode.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMode.Location = New System.Drawing.Point(81, 295)
        Me.txtMode.Name = "txtMode"
        Me.txtMode.Size = New System.Drawing.Size(55, 23)
        Me.txtMode.TabIndex = 5
        '
        'txtBand
        '
        Me.txtBand.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBand.Location = New System.Drawing.Point(19, 295)
        Me.txtBand.Name = "txtBand"
        Me.txtBand.Size = New System.Drawing.Size(55, 23)
        Me.txtBand.TabIndex = 4
        '
        'DataGridView
        '
        Me.DataGridView.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DataGridView.Location = New System.Drawing.Point(21, 30)
        Me.DataGridView.Name = "DataGridView"
        Me.DataGridView.ReadOnly = True
        Me.DataGridView.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView.Size = New System.Drawing.Size(662, 225)
        Me.DataGridView.TabIndex = 3
        '
        'BandLimitView
        '
        Me.BandLimitView.AllowUserToAddRows = False
        Me.BandLimitView.AllowUserToDeleteRows = False
        Me.BandLimitView.AllowUserToResizeColumns = False
        Me.BandLimitView.AllowUserToResizeRows = False
        Me.BandLimitView.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.BandLimitView.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        Me.BandLimitView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.BandLimitView.Location = New System.Drawing.Point(7, 16)
        Me.BandLimitView.Margin = New System.Windows.Forms.Padding(0)
        Me.BandLimitView.Name = "BandLimitView"
        Me.BandLimitView.RowHeadersVisible = False
        Me.BandLimitView.Size = New System.Drawing.Size(690, 253)
        Me.BandLimitView.TabIndex = 0
        '
        'MenuStrip
        '
        Me.MenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuLoadFreqFromFile, Me.mnuExportBandList, Me.mnuDisableFrequencyTableLookup})
        Me.MenuStrip.Location = New System.Drawing.Point(3, 3)
        Me.MenuStrip.Name = "MenuStrip"
        Me.MenuStrip.Size = New System.Drawing.Size(713, 24)
        Me.MenuStrip.TabIndex = 2
        '
        'mnuLoadFreqFromFile
        '
        Me.mnuLoadFreqFromFile.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuLoadFreqFromFile.ForeColor = System.Drawing.Color.RoyalBlue
        Me.mnuLoadFreqFromFile.Image = CType(resources.GetObject("mnuLoadFreqFromFile.Image"), System.Drawing.Image)
        Me.mnuLoadFreqFromFile.Name = "mnuLoadFreqFromFile"
        Me.mnuLoadFreqFromFile.Size = New System.Drawing.Size(167, 20)
        Me.mnuLoadFreqFromFile.Text = "Reload Band/Modes List"
        '
        'mnuExportBandList
        '
        Me.mnuExportBandList.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuExportBandList.ForeColor = System.Drawing.Color.RoyalBlue
        Me.mnuExportBandList.Image = CType(resources.GetObject("mnuExportBandList.Image"), System.Drawing.Image)
        Me.mnuExportBandList.Name = "mnuExportBandList"
        Me.mnuExportBandList.Size = New System.Drawing.Size(166, 20)
        Me.mnuExportBandList.Text = "Export Band/Modes List"
        '
        'mnuDisableFrequencyTableLookup
        '
        Me.mnuDisableFrequencyTableLookup.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuDisableFrequencyTableLookup.ForeColor = System.Drawing.Color.RoyalBlue
        Me.mnuDisableFrequencyTableLookup.Name = "mnuDisableFrequencyTableLookup"
        Me.mnuDisableFrequencyTableLookup.Size = New System.Drawing.Size(192, 20)
        Me.mnuDisableFrequencyTableLookup.Text = "Disable Frequency Table Lookup"
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.TabPage2.Controls.Add(Me.GroupBox22)
        Me.TabPage2.Controls.Add(Me.GroupBox4)
        Me.TabPage2.Controls.Add(Me.GroupBox5)
        Me.TabPage2.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPage2.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.TabPage2.Location = New System.Drawing.Point(4, 24)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(719, 515)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Set Color"
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.TabPage1.Controls.Add(Me.GroupBox20)
        Me.TabPage1.Controls.Add(Me.GroupBox19)
        Me.TabPage1.Controls.Add(Me.GroupBox18)
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPage1.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.TabPage1.Location = New System.Drawing.Point(4, 24)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(719, 515)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "CW-Waterfall"
        '
        'GroupBox20
        '
        Me.GroupBox20.Controls.Add(Me.rbInterface2)
        Me.GroupBox20.Controls.Add(Me.rbInterface1)
        Me.GroupBox20.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox20.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.GroupBox20.Location = New System.Drawing.Point(94, 317)
        Me.GroupBox20.Name = "GroupBox20"
        Me.GroupBox20.Size = New System.Drawing.Size(325, 43)
        Me.GroupBox20.TabIndex = 23
        Me.GroupBox20.TabStop = False
        Me.GroupBox20.Text = "Interface type for CW Output"
        '
        'rbInterface2
        '
        Me.rbInterface2.AutoSize = True
        Me.rbInterface2.Location = New System.Drawing.Point(113, 18)
        Me.rbInterface2.Name = "rbInterface2"
        Me.rbInterface2.Size = New System.Drawing.Size(185, 23)
        Me.rbInterface2.TabIndex = 1
        Me.rbInterface2.TabStop = True
        Me.rbInterface2.Tag = "1"
        Me.rbInterface2.Text = "Winkey via Microkeyer"
        Me.rbInterface2.UseVisualStyleBackColor = True
        '
        'rbInterface1
        '
        Me.rbInterface1.AutoSize = True
        Me.rbInterface1.Location = New System.Drawing.Point(19, 18)
        Me.rbInterface1.Name = "rbInterface1"
        Me.rbInterface1.Size = New System.Drawing.Size(87, 23)
        Me.rbInterface1.TabIndex = 0
        Me.rbInterface1.TabStop = True
        Me.rbInterface1.Tag = "1"
        Me.rbInterface1.Text = "CW-Type"
        Me.rbInterface1.UseVisualStyleBackColor = True
        '
        'GroupBox19
        '
        Me.GroupBox19.Controls.Add(Me.BtnBrowsercwType)
        Me.GroupBox19.Controls.Add(Me.TxtCWTypePath)
        Me.GroupBox19.Controls.Add(Me.Label2)
        Me.GroupBox19.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox19.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.GroupBox19.Location = New System.Drawing.Point(26, 73)
        Me.GroupBox19.Name = "GroupBox19"
        Me.GroupBox19.Size = New System.Drawing.Size(454, 53)
        Me.GroupBox19.TabIndex = 22
        Me.GroupBox19.TabStop = False
        Me.GroupBox19.Text = "CW-Type Path"
        '
        'GroupBox18
        '
        Me.GroupBox18.Controls.Add(Me.GroupBox21)
        Me.GroupBox18.Controls.Add(Me.ButtonSAVESETTING)
        Me.GroupBox18.Controls.Add(Me.chkMMVARIKeyingLineDTR)
        Me.GroupBox18.Controls.Add(Me.chkMMVARIKeyingLineRTS)
        Me.GroupBox18.Controls.Add(Me.Label17)
        Me.GroupBox18.Controls.Add(Me.ComboRTX)
        Me.GroupBox18.Controls.Add(Me.cboStopbit)
        Me.GroupBox18.Controls.Add(Me.cboFormat)
        Me.GroupBox18.Controls.Add(Me.cboParity)
        Me.GroupBox18.Controls.Add(Me.cboBaudrate)
        Me.GroupBox18.Controls.Add(Me.cboPort)
        Me.GroupBox18.Controls.Add(Me.Label19)
        Me.GroupBox18.Controls.Add(Me.Label31)
        Me.GroupBox18.Controls.Add(Me.Label48)
        Me.GroupBox18.Controls.Add(Me.Label51)
        Me.GroupBox18.Controls.Add(Me.Label52)
        Me.GroupBox18.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox18.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.GroupBox18.Location = New System.Drawing.Point(510, 17)
        Me.GroupBox18.Margin = New System.Windows.Forms.Padding(2, 4, 2, 4)
        Me.GroupBox18.Name = "GroupBox18"
        Me.GroupBox18.Padding = New System.Windows.Forms.Padding(2, 4, 2, 4)
        Me.GroupBox18.Size = New System.Drawing.Size(187, 343)
        Me.GroupBox18.TabIndex = 21
        Me.GroupBox18.TabStop = False
        Me.GroupBox18.Text = "COM setting"
        '
        'GroupBox21
        '
        Me.GroupBox21.Controls.Add(Me.txtDelayRX)
        Me.GroupBox21.Controls.Add(Me.Label53)
        Me.GroupBox21.Controls.Add(Me.txtDelayTX)
        Me.GroupBox21.Controls.Add(Me.Label54)
        Me.GroupBox21.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox21.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.GroupBox21.Location = New System.Drawing.Point(20, 232)
        Me.GroupBox21.Name = "GroupBox21"
        Me.GroupBox21.Size = New System.Drawing.Size(147, 45)
        Me.GroupBox21.TabIndex = 26
        Me.GroupBox21.TabStop = False
        Me.GroupBox21.Text = "Delay ms"
        '
        'txtDelayRX
        '
        Me.txtDelayRX.BackColor = System.Drawing.SystemColors.Menu
        Me.txtDelayRX.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDelayRX.Location = New System.Drawing.Point(98, 20)
        Me.txtDelayRX.Name = "txtDelayRX"
        Me.txtDelayRX.Size = New System.Drawing.Size(34, 20)
        Me.txtDelayRX.TabIndex = 25
        Me.txtDelayRX.TabStop = False
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.Location = New System.Drawing.Point(74, 29)
        Me.Label53.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(20, 13)
        Me.Label53.TabIndex = 24
        Me.Label53.Text = "Rx"
        '
        'txtDelayTX
        '
        Me.txtDelayTX.BackColor = System.Drawing.SystemColors.Menu
        Me.txtDelayTX.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDelayTX.Location = New System.Drawing.Point(32, 20)
        Me.txtDelayTX.Name = "txtDelayTX"
        Me.txtDelayTX.Size = New System.Drawing.Size(34, 20)
        Me.txtDelayTX.TabIndex = 23
        Me.txtDelayTX.TabStop = False
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.Location = New System.Drawing.Point(9, 29)
        Me.Label54.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(19, 13)
        Me.Label54.TabIndex = 22
        Me.Label54.Text = "Tx"
        '
        'ButtonSAVESETTING
        '
        Me.ButtonSAVESETTING.BackColor = System.Drawing.Color.Coral
        Me.ButtonSAVESETTING.Location = New System.Drawing.Point(6, 298)
        Me.ButtonSAVESETTING.Name = "ButtonSAVESETTING"
        Me.ButtonSAVESETTING.Size = New System.Drawing.Size(176, 35)
        Me.ButtonSAVESETTING.TabIndex = 25
        Me.ButtonSAVESETTING.Text = "Save COM Port Setting"
        Me.ButtonSAVESETTING.UseVisualStyleBackColor = False
        '
        'chkMMVARIKeyingLineDTR
        '
        Me.chkMMVARIKeyingLineDTR.AutoSize = True
        Me.chkMMVARIKeyingLineDTR.Location = New System.Drawing.Point(97, 197)
        Me.chkMMVARIKeyingLineDTR.Name = "chkMMVARIKeyingLineDTR"
        Me.chkMMVARIKeyingLineDTR.Size = New System.Drawing.Size(55, 23)
        Me.chkMMVARIKeyingLineDTR.TabIndex = 24
        Me.chkMMVARIKeyingLineDTR.Text = "DTR"
        Me.chkMMVARIKeyingLineDTR.UseVisualStyleBackColor = True
        '
        'chkMMVARIKeyingLineRTS
        '
        Me.chkMMVARIKeyingLineRTS.AutoSize = True
        Me.chkMMVARIKeyingLineRTS.Location = New System.Drawing.Point(28, 197)
        Me.chkMMVARIKeyingLineRTS.Name = "chkMMVARIKeyingLineRTS"
        Me.chkMMVARIKeyingLineRTS.Size = New System.Drawing.Size(53, 23)
        Me.chkMMVARIKeyingLineRTS.TabIndex = 23
        Me.chkMMVARIKeyingLineRTS.Text = "RST"
        Me.chkMMVARIKeyingLineRTS.UseVisualStyleBackColor = True
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(59, 172)
        Me.Label17.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(34, 15)
        Me.Label17.TabIndex = 22
        Me.Label17.Text = "RTX"
        '
        'ComboRTX
        '
        Me.ComboRTX.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboRTX.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboRTX.FormattingEnabled = True
        Me.ComboRTX.Location = New System.Drawing.Point(106, 167)
        Me.ComboRTX.Name = "ComboRTX"
        Me.ComboRTX.Size = New System.Drawing.Size(65, 23)
        Me.ComboRTX.TabIndex = 21
        Me.ComboRTX.TabStop = False
        '
        'cboStopbit
        '
        Me.cboStopbit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboStopbit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboStopbit.FormattingEnabled = True
        Me.cboStopbit.Location = New System.Drawing.Point(106, 139)
        Me.cboStopbit.Name = "cboStopbit"
        Me.cboStopbit.Size = New System.Drawing.Size(65, 23)
        Me.cboStopbit.TabIndex = 20
        Me.cboStopbit.TabStop = False
        '
        'cboFormat
        '
        Me.cboFormat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFormat.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboFormat.FormattingEnabled = True
        Me.cboFormat.Location = New System.Drawing.Point(106, 111)
        Me.cboFormat.Name = "cboFormat"
        Me.cboFormat.Size = New System.Drawing.Size(65, 23)
        Me.cboFormat.TabIndex = 19
        Me.cboFormat.TabStop = False
        '
        'cboParity
        '
        Me.cboParity.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboParity.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboParity.FormattingEnabled = True
        Me.cboParity.Location = New System.Drawing.Point(106, 83)
        Me.cboParity.Name = "cboParity"
        Me.cboParity.Size = New System.Drawing.Size(65, 23)
        Me.cboParity.TabIndex = 18
        Me.cboParity.TabStop = False
        '
        'cboBaudrate
        '
        Me.cboBaudrate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBaudrate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboBaudrate.FormattingEnabled = True
        Me.cboBaudrate.Location = New System.Drawing.Point(106, 55)
        Me.cboBaudrate.Name = "cboBaudrate"
        Me.cboBaudrate.Size = New System.Drawing.Size(65, 23)
        Me.cboBaudrate.TabIndex = 17
        Me.cboBaudrate.TabStop = False
        '
        'cboPort
        '
        Me.cboPort.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPort.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboPort.FormattingEnabled = True
        Me.cboPort.Location = New System.Drawing.Point(106, 27)
        Me.cboPort.Name = "cboPort"
        Me.cboPort.Size = New System.Drawing.Size(76, 23)
        Me.cboPort.TabIndex = 16
        Me.cboPort.TabStop = False
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(40, 144)
        Me.Label19.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(57, 15)
        Me.Label19.TabIndex = 4
        Me.Label19.Text = "Stop Bit"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(49, 116)
        Me.Label31.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(52, 15)
        Me.Label31.TabIndex = 3
        Me.Label31.Text = "Format"
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.Location = New System.Drawing.Point(54, 87)
        Me.Label48.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(43, 15)
        Me.Label48.TabIndex = 2
        Me.Label48.Text = "Parity"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.Location = New System.Drawing.Point(57, 60)
        Me.Label51.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(44, 15)
        Me.Label51.TabIndex = 1
        Me.Label51.Text = "Baud "
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.Location = New System.Drawing.Point(4, 31)
        Me.Label52.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(97, 15)
        Me.Label52.TabIndex = 0
        Me.Label52.Text = "Port WinKeyer"
        '
        'TabPage4
        '
        Me.TabPage4.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.TabPage4.Controls.Add(Me.GroupBox15)
        Me.TabPage4.Controls.Add(Me.TextBox1)
        Me.TabPage4.Controls.Add(Me.PictureBox2)
        Me.TabPage4.Controls.Add(Me.PictureBox1)
        Me.TabPage4.Controls.Add(Me.Btnn1mm)
        Me.TabPage4.Controls.Add(Me.Label27)
        Me.TabPage4.Location = New System.Drawing.Point(4, 24)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(719, 515)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "N1MM UDP Setup"
        '
        'GroupBox15
        '
        Me.GroupBox15.Controls.Add(Me.chkEnable)
        Me.GroupBox15.Controls.Add(Me.Label29)
        Me.GroupBox15.Controls.Add(Me.txtIPAddress)
        Me.GroupBox15.Controls.Add(Me.Label28)
        Me.GroupBox15.Controls.Add(Me.txtPort)
        Me.GroupBox15.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox15.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.GroupBox15.Location = New System.Drawing.Point(7, 16)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.Size = New System.Drawing.Size(294, 146)
        Me.GroupBox15.TabIndex = 20
        Me.GroupBox15.TabStop = False
        Me.GroupBox15.Text = "N1MM Setup Port"
        '
        'chkEnable
        '
        Me.chkEnable.AutoSize = True
        Me.chkEnable.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkEnable.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.chkEnable.Location = New System.Drawing.Point(18, 117)
        Me.chkEnable.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.chkEnable.Name = "chkEnable"
        Me.chkEnable.Size = New System.Drawing.Size(206, 23)
        Me.chkEnable.TabIndex = 10
        Me.chkEnable.Text = "Enable N1MM UDP Bridge"
        Me.chkEnable.UseVisualStyleBackColor = True
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label29.Location = New System.Drawing.Point(14, 38)
        Me.Label29.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(80, 19)
        Me.Label29.TabIndex = 11
        Me.Label29.Text = "IP Address"
        '
        'txtIPAddress
        '
        Me.txtIPAddress.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIPAddress.Location = New System.Drawing.Point(102, 34)
        Me.txtIPAddress.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtIPAddress.Name = "txtIPAddress"
        Me.txtIPAddress.Size = New System.Drawing.Size(179, 23)
        Me.txtIPAddress.TabIndex = 13
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label28.Location = New System.Drawing.Point(51, 75)
        Me.Label28.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(43, 19)
        Me.Label28.TabIndex = 12
        Me.Label28.Text = "Port:"
        '
        'txtPort
        '
        Me.txtPort.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPort.Location = New System.Drawing.Point(102, 75)
        Me.txtPort.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtPort.Name = "txtPort"
        Me.txtPort.Size = New System.Drawing.Size(89, 23)
        Me.txtPort.TabIndex = 14
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(145, 469)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(100, 23)
        Me.TextBox1.TabIndex = 19
        Me.TextBox1.Visible = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(7, 168)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(139, 97)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 18
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(152, 168)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(149, 97)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 17
        Me.PictureBox1.TabStop = False
        '
        'Btnn1mm
        '
        Me.Btnn1mm.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Btnn1mm.Font = New System.Drawing.Font("Calibri", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btnn1mm.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Btnn1mm.Location = New System.Drawing.Point(125, 271)
        Me.Btnn1mm.Name = "Btnn1mm"
        Me.Btnn1mm.Size = New System.Drawing.Size(73, 35)
        Me.Btnn1mm.TabIndex = 16
        Me.Btnn1mm.Text = "Close"
        Me.Btnn1mm.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Btnn1mm.UseVisualStyleBackColor = False
        '
        'Label27
        '
        Me.Label27.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label27.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label27.Location = New System.Drawing.Point(308, 27)
        Me.Label27.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(386, 278)
        Me.Label27.TabIndex = 15
        Me.Label27.Text = resources.GetString("Label27.Text")
        '
        'TabPage5
        '
        Me.TabPage5.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.TabPage5.Controls.Add(Me.chkClearWSJTListonBandchange)
        Me.TabPage5.Controls.Add(Me.GroupBox17)
        Me.TabPage5.Controls.Add(Me.GroupBox16)
        Me.TabPage5.Controls.Add(Me.Button1)
        Me.TabPage5.Controls.Add(Me.PictureBox3)
        Me.TabPage5.Controls.Add(Me.Applications)
        Me.TabPage5.Controls.Add(Me.GroupBox9)
        Me.TabPage5.Controls.Add(Me.GroupBox10)
        Me.TabPage5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPage5.Location = New System.Drawing.Point(4, 24)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(719, 515)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "WSJTX/JTDX Setup"
        '
        'chkClearWSJTListonBandchange
        '
        Me.chkClearWSJTListonBandchange.AutoSize = True
        Me.chkClearWSJTListonBandchange.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.chkClearWSJTListonBandchange.Location = New System.Drawing.Point(48, 421)
        Me.chkClearWSJTListonBandchange.Name = "chkClearWSJTListonBandchange"
        Me.chkClearWSJTListonBandchange.Size = New System.Drawing.Size(272, 17)
        Me.chkClearWSJTListonBandchange.TabIndex = 37
        Me.chkClearWSJTListonBandchange.Text = "Clear WSJTX List Window on Band Change"
        Me.chkClearWSJTListonBandchange.UseVisualStyleBackColor = True
        '
        'GroupBox17
        '
        Me.GroupBox17.Controls.Add(Me.Label40)
        Me.GroupBox17.Controls.Add(Me.txtWSJTMessageUDPPort)
        Me.GroupBox17.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox17.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.GroupBox17.Location = New System.Drawing.Point(408, 16)
        Me.GroupBox17.Name = "GroupBox17"
        Me.GroupBox17.Size = New System.Drawing.Size(213, 78)
        Me.GroupBox17.TabIndex = 36
        Me.GroupBox17.TabStop = False
        Me.GroupBox17.Text = "WSJT/JTDX Message UDP Port"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label40.Location = New System.Drawing.Point(20, 41)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(84, 19)
        Me.Label40.TabIndex = 26
        Me.Label40.Text = "UDP Port #"
        '
        'txtWSJTMessageUDPPort
        '
        Me.txtWSJTMessageUDPPort.Location = New System.Drawing.Point(110, 37)
        Me.txtWSJTMessageUDPPort.Name = "txtWSJTMessageUDPPort"
        Me.txtWSJTMessageUDPPort.Size = New System.Drawing.Size(72, 26)
        Me.txtWSJTMessageUDPPort.TabIndex = 28
        '
        'GroupBox16
        '
        Me.GroupBox16.Controls.Add(Me.txtWSJTMessageUDPIP)
        Me.GroupBox16.Controls.Add(Me.Label41)
        Me.GroupBox16.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox16.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.GroupBox16.Location = New System.Drawing.Point(97, 16)
        Me.GroupBox16.Name = "GroupBox16"
        Me.GroupBox16.Size = New System.Drawing.Size(305, 78)
        Me.GroupBox16.TabIndex = 35
        Me.GroupBox16.TabStop = False
        Me.GroupBox16.Text = "WSJT/JTDX Message IP"
        '
        'txtWSJTMessageUDPIP
        '
        Me.txtWSJTMessageUDPIP.Location = New System.Drawing.Point(196, 37)
        Me.txtWSJTMessageUDPIP.Name = "txtWSJTMessageUDPIP"
        Me.txtWSJTMessageUDPIP.Size = New System.Drawing.Size(93, 27)
        Me.txtWSJTMessageUDPIP.TabIndex = 27
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label41.Location = New System.Drawing.Point(15, 40)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(175, 19)
        Me.Label41.TabIndex = 25
        Me.Label41.Text = "WSJT/JTDX Messaging IP"
        '
        'Button1
        '
        Me.Button1.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Button1.Location = New System.Drawing.Point(536, 252)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(131, 22)
        Me.Button1.TabIndex = 34
        Me.Button1.Text = "Open MessageTest Form"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(536, 100)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(131, 152)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox3.TabIndex = 32
        Me.PictureBox3.TabStop = False
        '
        'Applications
        '
        Me.Applications.Controls.Add(Me.CHKJTDXDefault)
        Me.Applications.Controls.Add(Me.ChkWSJTDefault)
        Me.Applications.Controls.Add(Me.Label32)
        Me.Applications.Controls.Add(Me.GetJTDXPath)
        Me.Applications.Controls.Add(Me.txtJTDXPath)
        Me.Applications.Controls.Add(Me.Label33)
        Me.Applications.Controls.Add(Me.GetWSJTPath)
        Me.Applications.Controls.Add(Me.txtWSJTXPath)
        Me.Applications.Controls.Add(Me.Label34)
        Me.Applications.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Applications.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Applications.Location = New System.Drawing.Point(51, 274)
        Me.Applications.Name = "Applications"
        Me.Applications.Size = New System.Drawing.Size(603, 132)
        Me.Applications.TabIndex = 31
        Me.Applications.TabStop = False
        Me.Applications.Text = "Application Paths"
        '
        'CHKJTDXDefault
        '
        Me.CHKJTDXDefault.AutoSize = True
        Me.CHKJTDXDefault.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CHKJTDXDefault.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.CHKJTDXDefault.Location = New System.Drawing.Point(400, 26)
        Me.CHKJTDXDefault.Name = "CHKJTDXDefault"
        Me.CHKJTDXDefault.Size = New System.Drawing.Size(60, 23)
        Me.CHKJTDXDefault.TabIndex = 10
        Me.CHKJTDXDefault.Tag = "2"
        Me.CHKJTDXDefault.Text = "JTDX"
        Me.CHKJTDXDefault.UseVisualStyleBackColor = True
        '
        'ChkWSJTDefault
        '
        Me.ChkWSJTDefault.AutoSize = True
        Me.ChkWSJTDefault.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkWSJTDefault.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.ChkWSJTDefault.Location = New System.Drawing.Point(330, 26)
        Me.ChkWSJTDefault.Name = "ChkWSJTDefault"
        Me.ChkWSJTDefault.Size = New System.Drawing.Size(64, 23)
        Me.ChkWSJTDefault.TabIndex = 9
        Me.ChkWSJTDefault.Tag = "1"
        Me.ChkWSJTDefault.Text = "WSJT"
        Me.ChkWSJTDefault.UseVisualStyleBackColor = True
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label32.Location = New System.Drawing.Point(142, 26)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(179, 19)
        Me.Label32.TabIndex = 8
        Me.Label32.Text = "Default program to load:"
        '
        'GetJTDXPath
        '
        Me.GetJTDXPath.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.GetJTDXPath.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GetJTDXPath.ForeColor = System.Drawing.Color.White
        Me.GetJTDXPath.Image = CType(resources.GetObject("GetJTDXPath.Image"), System.Drawing.Image)
        Me.GetJTDXPath.Location = New System.Drawing.Point(558, 92)
        Me.GetJTDXPath.Name = "GetJTDXPath"
        Me.GetJTDXPath.Size = New System.Drawing.Size(32, 34)
        Me.GetJTDXPath.TabIndex = 6
        Me.GetJTDXPath.Text = "..."
        Me.GetJTDXPath.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.GetJTDXPath.UseVisualStyleBackColor = False
        '
        'txtJTDXPath
        '
        Me.txtJTDXPath.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtJTDXPath.Location = New System.Drawing.Point(104, 98)
        Me.txtJTDXPath.Name = "txtJTDXPath"
        Me.txtJTDXPath.Size = New System.Drawing.Size(451, 26)
        Me.txtJTDXPath.TabIndex = 5
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label33.Location = New System.Drawing.Point(17, 100)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(81, 19)
        Me.Label33.TabIndex = 4
        Me.Label33.Text = "JTDX Path:"
        '
        'GetWSJTPath
        '
        Me.GetWSJTPath.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.GetWSJTPath.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GetWSJTPath.ForeColor = System.Drawing.Color.White
        Me.GetWSJTPath.Image = CType(resources.GetObject("GetWSJTPath.Image"), System.Drawing.Image)
        Me.GetWSJTPath.Location = New System.Drawing.Point(558, 47)
        Me.GetWSJTPath.Name = "GetWSJTPath"
        Me.GetWSJTPath.Size = New System.Drawing.Size(32, 36)
        Me.GetWSJTPath.TabIndex = 2
        Me.GetWSJTPath.Text = "..."
        Me.GetWSJTPath.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.GetWSJTPath.UseVisualStyleBackColor = False
        '
        'txtWSJTXPath
        '
        Me.txtWSJTXPath.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWSJTXPath.Location = New System.Drawing.Point(109, 53)
        Me.txtWSJTXPath.Margin = New System.Windows.Forms.Padding(0)
        Me.txtWSJTXPath.Name = "txtWSJTXPath"
        Me.txtWSJTXPath.Size = New System.Drawing.Size(446, 26)
        Me.txtWSJTXPath.TabIndex = 1
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label34.Location = New System.Drawing.Point(12, 56)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(94, 19)
        Me.Label34.TabIndex = 0
        Me.Label34.Text = "WSJTX Path:"
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.ChkEnableWSJTSecondaryLogging)
        Me.GroupBox9.Controls.Add(Me.txtWSJTLoggingPort)
        Me.GroupBox9.Controls.Add(Me.Label35)
        Me.GroupBox9.Controls.Add(Me.txtWSJTLoggingIP)
        Me.GroupBox9.Controls.Add(Me.Label36)
        Me.GroupBox9.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox9.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.GroupBox9.Location = New System.Drawing.Point(38, 94)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(249, 180)
        Me.GroupBox9.TabIndex = 30
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "WSJT Secondary Logging"
        '
        'ChkEnableWSJTSecondaryLogging
        '
        Me.ChkEnableWSJTSecondaryLogging.AutoSize = True
        Me.ChkEnableWSJTSecondaryLogging.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkEnableWSJTSecondaryLogging.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.ChkEnableWSJTSecondaryLogging.Location = New System.Drawing.Point(13, 152)
        Me.ChkEnableWSJTSecondaryLogging.Name = "ChkEnableWSJTSecondaryLogging"
        Me.ChkEnableWSJTSecondaryLogging.Size = New System.Drawing.Size(222, 22)
        Me.ChkEnableWSJTSecondaryLogging.TabIndex = 14
        Me.ChkEnableWSJTSecondaryLogging.Text = "Enable WSJT Secondary Logging"
        Me.ChkEnableWSJTSecondaryLogging.UseVisualStyleBackColor = True
        '
        'txtWSJTLoggingPort
        '
        Me.txtWSJTLoggingPort.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWSJTLoggingPort.Location = New System.Drawing.Point(87, 104)
        Me.txtWSJTLoggingPort.Name = "txtWSJTLoggingPort"
        Me.txtWSJTLoggingPort.Size = New System.Drawing.Size(75, 26)
        Me.txtWSJTLoggingPort.TabIndex = 13
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label35.Location = New System.Drawing.Point(26, 81)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(197, 18)
        Me.Label35.TabIndex = 12
        Me.Label35.Text = "WSJT Secondary Logging Port #"
        '
        'txtWSJTLoggingIP
        '
        Me.txtWSJTLoggingIP.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWSJTLoggingIP.Location = New System.Drawing.Point(79, 51)
        Me.txtWSJTLoggingIP.Name = "txtWSJTLoggingIP"
        Me.txtWSJTLoggingIP.Size = New System.Drawing.Size(90, 26)
        Me.txtWSJTLoggingIP.TabIndex = 11
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label36.Location = New System.Drawing.Point(7, 26)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(234, 18)
        Me.Label36.TabIndex = 10
        Me.Label36.Text = "WSJT Secondary Logging Port IP Add."
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.ChkEnableJTDXExternalLogging)
        Me.GroupBox10.Controls.Add(Me.txtExternalLoggingTCPPort)
        Me.GroupBox10.Controls.Add(Me.Label38)
        Me.GroupBox10.Controls.Add(Me.txtExternalLoggingTCPIP)
        Me.GroupBox10.Controls.Add(Me.Label39)
        Me.GroupBox10.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox10.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.GroupBox10.Location = New System.Drawing.Point(293, 94)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(237, 180)
        Me.GroupBox10.TabIndex = 29
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "JTDX Logging"
        '
        'ChkEnableJTDXExternalLogging
        '
        Me.ChkEnableJTDXExternalLogging.AutoSize = True
        Me.ChkEnableJTDXExternalLogging.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkEnableJTDXExternalLogging.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.ChkEnableJTDXExternalLogging.Location = New System.Drawing.Point(16, 152)
        Me.ChkEnableJTDXExternalLogging.Name = "ChkEnableJTDXExternalLogging"
        Me.ChkEnableJTDXExternalLogging.Size = New System.Drawing.Size(205, 22)
        Me.ChkEnableJTDXExternalLogging.TabIndex = 11
        Me.ChkEnableJTDXExternalLogging.Text = "Enable JTDX External Logging"
        Me.ChkEnableJTDXExternalLogging.UseVisualStyleBackColor = True
        '
        'txtExternalLoggingTCPPort
        '
        Me.txtExternalLoggingTCPPort.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtExternalLoggingTCPPort.Location = New System.Drawing.Point(81, 104)
        Me.txtExternalLoggingTCPPort.Name = "txtExternalLoggingTCPPort"
        Me.txtExternalLoggingTCPPort.Size = New System.Drawing.Size(75, 26)
        Me.txtExternalLoggingTCPPort.TabIndex = 10
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label38.Location = New System.Drawing.Point(15, 81)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(206, 18)
        Me.Label38.TabIndex = 9
        Me.Label38.Text = "JTDX External Logging TCP Port #"
        '
        'txtExternalLoggingTCPIP
        '
        Me.txtExternalLoggingTCPIP.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtExternalLoggingTCPIP.Location = New System.Drawing.Point(73, 48)
        Me.txtExternalLoggingTCPIP.Name = "txtExternalLoggingTCPIP"
        Me.txtExternalLoggingTCPIP.Size = New System.Drawing.Size(90, 26)
        Me.txtExternalLoggingTCPIP.TabIndex = 8
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label39.Location = New System.Drawing.Point(11, 27)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(214, 18)
        Me.Label39.TabIndex = 7
        Me.Label39.Text = "JTDX External Logging TCP IP Add."
        '
        'OpenFileDialog
        '
        Me.OpenFileDialog.FileName = "OpenFileDialog1"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuDisplayInformation})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(721, 27)
        Me.MenuStrip1.TabIndex = 5
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'mnuDisplayInformation
        '
        Me.mnuDisplayInformation.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuDisplayInformation.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.mnuDisplayInformation.Name = "mnuDisplayInformation"
        Me.mnuDisplayInformation.Size = New System.Drawing.Size(155, 23)
        Me.mnuDisplayInformation.Text = "Display Information"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PositionLabel2})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 547)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(721, 22)
        Me.StatusStrip1.TabIndex = 66
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'PositionLabel2
        '
        Me.PositionLabel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.PositionLabel2.ForeColor = System.Drawing.Color.Black
        Me.PositionLabel2.Name = "PositionLabel2"
        Me.PositionLabel2.Size = New System.Drawing.Size(70, 17)
        Me.PositionLabel2.Text = "Position 0/0"
        '
        'GroupBox22
        '
        Me.GroupBox22.Controls.Add(Me.Button2)
        Me.GroupBox22.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox22.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.GroupBox22.Location = New System.Drawing.Point(126, 167)
        Me.GroupBox22.Name = "GroupBox22"
        Me.GroupBox22.Size = New System.Drawing.Size(168, 54)
        Me.GroupBox22.TabIndex = 4
        Me.GroupBox22.TabStop = False
        Me.GroupBox22.Text = "Copy Color"
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Location = New System.Drawing.Point(6, 23)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(156, 25)
        Me.Button2.TabIndex = 0
        Me.Button2.Text = "Open Copy Color setup"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'ConfigurationsJALNEREL
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.ClientSize = New System.Drawing.Size(721, 569)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "ConfigurationsJALNEREL"
        Me.Text = "ConfigurationsJALNEREL"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.pictlevel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage6.ResumeLayout(False)
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox13.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox14.PerformLayout()
        Me.TabPage7.ResumeLayout(False)
        Me.grpRadio2Modebase.ResumeLayout(False)
        Me.grpRadio2Modebase.PerformLayout()
        Me.grpRadio1Modebase.ResumeLayout(False)
        Me.grpRadio1Modebase.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.grpGroupBox1.ResumeLayout(False)
        Me.grpGroupBox1.PerformLayout()
        CType(Me.DataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BandLimitView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip.ResumeLayout(False)
        Me.MenuStrip.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox20.ResumeLayout(False)
        Me.GroupBox20.PerformLayout()
        Me.GroupBox19.ResumeLayout(False)
        Me.GroupBox19.PerformLayout()
        Me.GroupBox18.ResumeLayout(False)
        Me.GroupBox18.PerformLayout()
        Me.GroupBox21.ResumeLayout(False)
        Me.GroupBox21.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.GroupBox15.ResumeLayout(False)
        Me.GroupBox15.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.GroupBox17.ResumeLayout(False)
        Me.GroupBox17.PerformLayout()
        Me.GroupBox16.ResumeLayout(False)
        Me.GroupBox16.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Applications.ResumeLayout(False)
        Me.Applications.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.GroupBox22.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
