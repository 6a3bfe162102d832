Partial Class NewLogSQLite
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(NewLogSQLite))
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.LblINFOPROGRAM = New System.Windows.Forms.ToolStripStatusLabel
        Me.CountryInfo = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripProgressBar1 = New System.Windows.Forms.ToolStripProgressBar
        Me.lblBearing = New System.Windows.Forms.ToolStripStatusLabel
        Me.Status = New System.Windows.Forms.ToolStripStatusLabel
        Me.LblTRXFRQrig2 = New System.Windows.Forms.Label
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.LblTXFRQRig1 = New System.Windows.Forms.Label
        Me.LblRXFRQRig1 = New System.Windows.Forms.Label
        Me.LblRtx1 = New System.Windows.Forms.Label
        Me.LblRTX2 = New System.Windows.Forms.Label
        Me.BtnFM1 = New System.Windows.Forms.Button
        Me.BtnAM1 = New System.Windows.Forms.Button
        Me.BtnCW1 = New System.Windows.Forms.Button
        Me.BtnRTTY1 = New System.Windows.Forms.Button
        Me.BtnLSB1 = New System.Windows.Forms.Button
        Me.BtnUSB1 = New System.Windows.Forms.Button
        Me.BtnFM = New System.Windows.Forms.Button
        Me.BtnAM = New System.Windows.Forms.Button
        Me.BtnCW = New System.Windows.Forms.Button
        Me.BtnLSB = New System.Windows.Forms.Button
        Me.BtnUSB = New System.Windows.Forms.Button
        Me.BtnRTTY = New System.Windows.Forms.Button
        Me.BtnRXRig1 = New System.Windows.Forms.Button
        Me.BtnRXrig2 = New System.Windows.Forms.Button
        Me.NumericUpDown2 = New System.Windows.Forms.NumericUpDown
        Me.ButtonSETrig2 = New System.Windows.Forms.Button
        Me.BtnSETRig1 = New System.Windows.Forms.Button
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown
        Me.Rig1Base = New System.Windows.Forms.Panel
        Me.Rig1TopPanel = New System.Windows.Forms.Panel
        Me.Lblstazionertx1 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.LblVFOARig1 = New System.Windows.Forms.Label
        Me.LblVFOBRig1 = New System.Windows.Forms.Label
        Me.LblModeRig1 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.LblStatusRig1 = New System.Windows.Forms.Label
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.Lbldata = New System.Windows.Forms.Label
        Me.LblOra = New System.Windows.Forms.Label
        Me.Lblgiorno = New System.Windows.Forms.Label
        Me.LblMese = New System.Windows.Forms.Label
        Me.Lblzone = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.mnuImportADIF = New System.Windows.Forms.MenuStrip
        Me.FILEToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuColorSetup = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuImportwlfile = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuDownloadwlfile = New System.Windows.Forms.ToolStripMenuItem
        Me.OpenLogJALNERELToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SaveYourDBToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DownloadNewLogJALNERELToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DigitalContestModeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.mnyPreviousQSOs = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuPreviousQsosNewestFirst = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuPreviousQsosOldestFirst = New System.Windows.Forms.ToolStripMenuItem
        Me.DXCCWorkedStatusToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.UTILITIToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.WorMapAmplifaierToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.WA7BNMToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.VOACAPONLINEToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HAMSPOTToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.QRZToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.PSKREPORTERToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CHATROOMToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PrintQSLLabelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuDisableFrequencyTableLookup = New System.Windows.Forms.ToolStripMenuItem
        Me.ContestModeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuDigitalModes = New System.Windows.Forms.ToolStripMenuItem
        Me.OpenWSJTJTDX = New System.Windows.Forms.ToolStripMenuItem
        Me.AudioRecorderToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuOpenPSK = New System.Windows.Forms.ToolStripMenuItem
        Me.MMVARIToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CwReaderToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.DigitalExpressToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.TelnetToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HamQTHToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MapToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuOnlineLogs = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuOpenLOTW = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuOpenEqsl = New System.Windows.Forms.ToolStripMenuItem
        Me.QRZToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuClublog = New System.Windows.Forms.ToolStripMenuItem
        Me.RotorControlToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuDebug = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuDebugOn = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuDebugOff = New System.Windows.Forms.ToolStripMenuItem
        Me.ResetYourToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Timer4 = New System.Windows.Forms.Timer(Me.components)
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.LBLTIME = New System.Windows.Forms.Label
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.Timer5 = New System.Windows.Forms.Timer(Me.components)
        Me.Button1 = New System.Windows.Forms.Button
        Me.ComboBox2 = New System.Windows.Forms.ComboBox
        Me.Band = New System.Windows.Forms.GroupBox
        Me.Btnuhf = New System.Windows.Forms.Button
        Me.Btn10m = New System.Windows.Forms.Button
        Me.Btn17m = New System.Windows.Forms.Button
        Me.btn40m = New System.Windows.Forms.Button
        Me.Btn2m = New System.Windows.Forms.Button
        Me.Btn6m = New System.Windows.Forms.Button
        Me.Btn12m = New System.Windows.Forms.Button
        Me.Btn15m = New System.Windows.Forms.Button
        Me.btn20m = New System.Windows.Forms.Button
        Me.Btn30m = New System.Windows.Forms.Button
        Me.Btn80m = New System.Windows.Forms.Button
        Me.btn160m = New System.Windows.Forms.Button
        Me.Rig2Base = New System.Windows.Forms.Panel
        Me.Rig2TopPanel = New System.Windows.Forms.Panel
        Me.Lblstazionertx2 = New System.Windows.Forms.Label
        Me.Label59 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.LblSTATUSrig2 = New System.Windows.Forms.Label
        Me.LblVFOBrig2 = New System.Windows.Forms.Label
        Me.LblVFOARig2 = New System.Windows.Forms.Label
        Me.LblMODErig2 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.LblRXFRQrig2 = New System.Windows.Forms.Label
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.N1MMUDPTimer = New System.Windows.Forms.Timer(Me.components)
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtOPCALL = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.TXTOPNAME = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.TXTGRIDSQUARE = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.TxtTimeON = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.TxtTimeOFF = New System.Windows.Forms.TextBox
        Me.TxtQSOdataOFF = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.TXTMYGRIDSQUARE = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.TXTMYCalsign = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.TXTCQZONE = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.TXTRSTSENT = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.TXTITUZONE = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.ButtonEXIT = New System.Windows.Forms.Button
        Me.TXTMODE = New System.Windows.Forms.TextBox
        Me.TXTFreqID = New System.Windows.Forms.TextBox
        Me.TXTNote = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.TXTRSTRCVD = New System.Windows.Forms.TextBox
        Me.btnSave = New System.Windows.Forms.Button
        Me.Label9 = New System.Windows.Forms.Label
        Me.TXTSUBMODE = New System.Windows.Forms.TextBox
        Me.btnRefresh = New System.Windows.Forms.Button
        Me.Label11 = New System.Windows.Forms.Label
        Me.LblUTC = New System.Windows.Forms.Label
        Me.TXTBAND = New System.Windows.Forms.TextBox
        Me.Label37 = New System.Windows.Forms.Label
        Me.BtnCallLookup = New System.Windows.Forms.Button
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.cmbeQSLRcvd = New System.Windows.Forms.ComboBox
        Me.cmbeQSLSent = New System.Windows.Forms.ComboBox
        Me.cmbeQSLSend = New System.Windows.Forms.ComboBox
        Me.cmbLOTWRcvd = New System.Windows.Forms.ComboBox
        Me.cmbLOTWSent = New System.Windows.Forms.ComboBox
        Me.cmbLOTWSend = New System.Windows.Forms.ComboBox
        Me.cmbQSLCRcvd = New System.Windows.Forms.ComboBox
        Me.cmbQSLCSent = New System.Windows.Forms.ComboBox
        Me.cmbQSLCSend = New System.Windows.Forms.ComboBox
        Me.Label60 = New System.Windows.Forms.Label
        Me.Label62 = New System.Windows.Forms.Label
        Me.Label63 = New System.Windows.Forms.Label
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.LBLaNTENNA = New System.Windows.Forms.Label
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.LblAntenna2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtQSODATE = New System.Windows.Forms.TextBox
        Me.btnTimeOn = New System.Windows.Forms.Button
        Me.rtfQsoBefore = New System.Windows.Forms.RichTextBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.cmbQRZRcvd = New System.Windows.Forms.ComboBox
        Me.cmbQRZSent = New System.Windows.Forms.ComboBox
        Me.cmbQRZSend = New System.Windows.Forms.ComboBox
        Me.CheckforUpdate = New System.Windows.Forms.Timer(Me.components)
        Me.TimerMode = New System.Windows.Forms.Timer(Me.components)
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.GMapControl2 = New GMap.NET.WindowsForms.GMapControl
        Me.HRDLogNETToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.StatusStrip1.SuspendLayout()
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Rig1Base.SuspendLayout()
        Me.Rig1TopPanel.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.mnuImportADIF.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Band.SuspendLayout()
        Me.Rig2Base.SuspendLayout()
        Me.Rig2TopPanel.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LblINFOPROGRAM, Me.CountryInfo, Me.ToolStripProgressBar1, Me.lblBearing, Me.Status})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 508)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Padding = New System.Windows.Forms.Padding(1, 0, 19, 0)
        Me.StatusStrip1.Size = New System.Drawing.Size(1224, 22)
        Me.StatusStrip1.TabIndex = 3
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'LblINFOPROGRAM
        '
        Me.LblINFOPROGRAM.BackColor = System.Drawing.Color.Lime
        Me.LblINFOPROGRAM.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblINFOPROGRAM.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.LblINFOPROGRAM.LinkColor = System.Drawing.Color.Lime
        Me.LblINFOPROGRAM.Name = "LblINFOPROGRAM"
        Me.LblINFOPROGRAM.Size = New System.Drawing.Size(0, 17)
        '
        'CountryInfo
        '
        Me.CountryInfo.BackColor = System.Drawing.Color.Gold
        Me.CountryInfo.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.CountryInfo.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CountryInfo.ForeColor = System.Drawing.Color.Black
        Me.CountryInfo.LinkColor = System.Drawing.Color.Lime
        Me.CountryInfo.Name = "CountryInfo"
        Me.CountryInfo.Size = New System.Drawing.Size(4, 17)
        '
        'ToolStripProgressBar1
        '
        Me.ToolStripProgressBar1.ForeColor = System.Drawing.Color.GreenYellow
        Me.ToolStripProgressBar1.Name = "ToolStripProgressBar1"
        Me.ToolStripProgressBar1.Size = New System.Drawing.Size(200, 16)
        Me.ToolStripProgressBar1.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.ToolStripProgressBar1.Visible = False
        '
        'lblBearing
        '
        Me.lblBearing.BackColor = System.Drawing.Color.Lime
        Me.lblBearing.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBearing.ForeColor = System.Drawing.SystemColors.Desktop
        Me.lblBearing.Name = "lblBearing"
        Me.lblBearing.Size = New System.Drawing.Size(0, 17)
        '
        'Status
        '
        Me.Status.BackColor = System.Drawing.Color.White
        Me.Status.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status.ForeColor = System.Drawing.Color.Red
        Me.Status.Name = "Status"
        Me.Status.Size = New System.Drawing.Size(0, 17)
        '
        'LblTRXFRQrig2
        '
        Me.LblTRXFRQrig2.AutoSize = True
        Me.LblTRXFRQrig2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTRXFRQrig2.ForeColor = System.Drawing.Color.Red
        Me.LblTRXFRQrig2.Location = New System.Drawing.Point(934, 228)
        Me.LblTRXFRQrig2.Name = "LblTRXFRQrig2"
        Me.LblTRXFRQrig2.Size = New System.Drawing.Size(35, 15)
        Me.LblTRXFRQrig2.TabIndex = 101
        Me.LblTRXFRQrig2.Text = "0.00"
        Me.LblTRXFRQrig2.Visible = False
        '
        'ComboBox1
        '
        Me.ComboBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(827, 227)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(21, 21)
        Me.ComboBox1.TabIndex = 113
        Me.ComboBox1.Visible = False
        '
        'LblTXFRQRig1
        '
        Me.LblTXFRQRig1.AutoSize = True
        Me.LblTXFRQRig1.BackColor = System.Drawing.Color.Transparent
        Me.LblTXFRQRig1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTXFRQRig1.ForeColor = System.Drawing.Color.White
        Me.LblTXFRQRig1.Location = New System.Drawing.Point(886, 203)
        Me.LblTXFRQRig1.Name = "LblTXFRQRig1"
        Me.LblTXFRQRig1.Size = New System.Drawing.Size(40, 20)
        Me.LblTXFRQRig1.TabIndex = 97
        Me.LblTXFRQRig1.Text = "0.00"
        Me.LblTXFRQRig1.Visible = False
        '
        'LblRXFRQRig1
        '
        Me.LblRXFRQRig1.AutoSize = True
        Me.LblRXFRQRig1.BackColor = System.Drawing.Color.Transparent
        Me.LblRXFRQRig1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblRXFRQRig1.ForeColor = System.Drawing.Color.White
        Me.LblRXFRQRig1.Location = New System.Drawing.Point(792, 187)
        Me.LblRXFRQRig1.Name = "LblRXFRQRig1"
        Me.LblRXFRQRig1.Size = New System.Drawing.Size(40, 20)
        Me.LblRXFRQRig1.TabIndex = 96
        Me.LblRXFRQRig1.Text = "0.00"
        Me.LblRXFRQRig1.Visible = False
        '
        'LblRtx1
        '
        Me.LblRtx1.AutoSize = True
        Me.LblRtx1.BackColor = System.Drawing.Color.Gold
        Me.LblRtx1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblRtx1.Location = New System.Drawing.Point(3, 13)
        Me.LblRtx1.Name = "LblRtx1"
        Me.LblRtx1.Size = New System.Drawing.Size(46, 16)
        Me.LblRtx1.TabIndex = 128
        Me.LblRtx1.Text = "RTX1"
        '
        'LblRTX2
        '
        Me.LblRTX2.AutoSize = True
        Me.LblRTX2.BackColor = System.Drawing.Color.Gold
        Me.LblRTX2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblRTX2.ForeColor = System.Drawing.Color.Black
        Me.LblRTX2.Location = New System.Drawing.Point(3, 90)
        Me.LblRTX2.Name = "LblRTX2"
        Me.LblRTX2.Size = New System.Drawing.Size(46, 16)
        Me.LblRTX2.TabIndex = 129
        Me.LblRTX2.Text = "RTX2"
        '
        'BtnFM1
        '
        Me.BtnFM1.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.BtnFM1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnFM1.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.BtnFM1.Location = New System.Drawing.Point(397, 44)
        Me.BtnFM1.Margin = New System.Windows.Forms.Padding(2)
        Me.BtnFM1.Name = "BtnFM1"
        Me.BtnFM1.Size = New System.Drawing.Size(57, 30)
        Me.BtnFM1.TabIndex = 145
        Me.BtnFM1.Text = "FM"
        Me.BtnFM1.UseVisualStyleBackColor = False
        '
        'BtnAM1
        '
        Me.BtnAM1.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.BtnAM1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnAM1.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.BtnAM1.Location = New System.Drawing.Point(337, 44)
        Me.BtnAM1.Margin = New System.Windows.Forms.Padding(2)
        Me.BtnAM1.Name = "BtnAM1"
        Me.BtnAM1.Size = New System.Drawing.Size(57, 30)
        Me.BtnAM1.TabIndex = 144
        Me.BtnAM1.Text = "AM"
        Me.BtnAM1.UseVisualStyleBackColor = False
        '
        'BtnCW1
        '
        Me.BtnCW1.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.BtnCW1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnCW1.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.BtnCW1.Location = New System.Drawing.Point(277, 44)
        Me.BtnCW1.Margin = New System.Windows.Forms.Padding(2)
        Me.BtnCW1.Name = "BtnCW1"
        Me.BtnCW1.Size = New System.Drawing.Size(57, 30)
        Me.BtnCW1.TabIndex = 143
        Me.BtnCW1.Text = "CW"
        Me.BtnCW1.UseVisualStyleBackColor = False
        '
        'BtnRTTY1
        '
        Me.BtnRTTY1.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.BtnRTTY1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnRTTY1.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.BtnRTTY1.Location = New System.Drawing.Point(217, 44)
        Me.BtnRTTY1.Margin = New System.Windows.Forms.Padding(2)
        Me.BtnRTTY1.Name = "BtnRTTY1"
        Me.BtnRTTY1.Size = New System.Drawing.Size(57, 30)
        Me.BtnRTTY1.TabIndex = 142
        Me.BtnRTTY1.Text = "RTTY"
        Me.BtnRTTY1.UseVisualStyleBackColor = False
        '
        'BtnLSB1
        '
        Me.BtnLSB1.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.BtnLSB1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnLSB1.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.BtnLSB1.Location = New System.Drawing.Point(157, 44)
        Me.BtnLSB1.Margin = New System.Windows.Forms.Padding(2)
        Me.BtnLSB1.Name = "BtnLSB1"
        Me.BtnLSB1.Size = New System.Drawing.Size(57, 30)
        Me.BtnLSB1.TabIndex = 141
        Me.BtnLSB1.Text = "LSB"
        Me.BtnLSB1.UseVisualStyleBackColor = False
        '
        'BtnUSB1
        '
        Me.BtnUSB1.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.BtnUSB1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnUSB1.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.BtnUSB1.Location = New System.Drawing.Point(97, 44)
        Me.BtnUSB1.Margin = New System.Windows.Forms.Padding(2)
        Me.BtnUSB1.Name = "BtnUSB1"
        Me.BtnUSB1.Size = New System.Drawing.Size(57, 30)
        Me.BtnUSB1.TabIndex = 140
        Me.BtnUSB1.Text = "USB"
        Me.BtnUSB1.UseVisualStyleBackColor = False
        '
        'BtnFM
        '
        Me.BtnFM.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.BtnFM.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnFM.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.BtnFM.Location = New System.Drawing.Point(395, 118)
        Me.BtnFM.Margin = New System.Windows.Forms.Padding(2)
        Me.BtnFM.Name = "BtnFM"
        Me.BtnFM.Size = New System.Drawing.Size(57, 30)
        Me.BtnFM.TabIndex = 138
        Me.BtnFM.Text = "FM"
        Me.BtnFM.UseVisualStyleBackColor = False
        '
        'BtnAM
        '
        Me.BtnAM.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.BtnAM.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnAM.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.BtnAM.Location = New System.Drawing.Point(335, 118)
        Me.BtnAM.Margin = New System.Windows.Forms.Padding(2)
        Me.BtnAM.Name = "BtnAM"
        Me.BtnAM.Size = New System.Drawing.Size(57, 30)
        Me.BtnAM.TabIndex = 137
        Me.BtnAM.Text = "AM"
        Me.BtnAM.UseVisualStyleBackColor = False
        '
        'BtnCW
        '
        Me.BtnCW.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.BtnCW.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnCW.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.BtnCW.Location = New System.Drawing.Point(275, 118)
        Me.BtnCW.Margin = New System.Windows.Forms.Padding(2)
        Me.BtnCW.Name = "BtnCW"
        Me.BtnCW.Size = New System.Drawing.Size(57, 30)
        Me.BtnCW.TabIndex = 136
        Me.BtnCW.Text = "CW"
        Me.BtnCW.UseVisualStyleBackColor = False
        '
        'BtnLSB
        '
        Me.BtnLSB.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.BtnLSB.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnLSB.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.BtnLSB.Location = New System.Drawing.Point(155, 117)
        Me.BtnLSB.Margin = New System.Windows.Forms.Padding(2)
        Me.BtnLSB.Name = "BtnLSB"
        Me.BtnLSB.Size = New System.Drawing.Size(57, 30)
        Me.BtnLSB.TabIndex = 135
        Me.BtnLSB.Text = "LSB"
        Me.BtnLSB.UseVisualStyleBackColor = False
        '
        'BtnUSB
        '
        Me.BtnUSB.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.BtnUSB.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnUSB.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.BtnUSB.Location = New System.Drawing.Point(95, 117)
        Me.BtnUSB.Margin = New System.Windows.Forms.Padding(2)
        Me.BtnUSB.Name = "BtnUSB"
        Me.BtnUSB.Size = New System.Drawing.Size(57, 30)
        Me.BtnUSB.TabIndex = 134
        Me.BtnUSB.Text = "USB"
        Me.BtnUSB.UseVisualStyleBackColor = False
        '
        'BtnRTTY
        '
        Me.BtnRTTY.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.BtnRTTY.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnRTTY.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.BtnRTTY.Location = New System.Drawing.Point(215, 117)
        Me.BtnRTTY.Margin = New System.Windows.Forms.Padding(2)
        Me.BtnRTTY.Name = "BtnRTTY"
        Me.BtnRTTY.Size = New System.Drawing.Size(57, 30)
        Me.BtnRTTY.TabIndex = 133
        Me.BtnRTTY.Text = "RTTY"
        Me.BtnRTTY.UseVisualStyleBackColor = False
        '
        'BtnRXRig1
        '
        Me.BtnRXRig1.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.BtnRXRig1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnRXRig1.ForeColor = System.Drawing.Color.Gold
        Me.BtnRXRig1.Image = CType(resources.GetObject("BtnRXRig1.Image"), System.Drawing.Image)
        Me.BtnRXRig1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnRXRig1.Location = New System.Drawing.Point(6, 44)
        Me.BtnRXRig1.Name = "BtnRXRig1"
        Me.BtnRXRig1.Size = New System.Drawing.Size(88, 30)
        Me.BtnRXRig1.TabIndex = 132
        Me.BtnRXRig1.Text = "RX1"
        Me.BtnRXRig1.UseVisualStyleBackColor = False
        '
        'BtnRXrig2
        '
        Me.BtnRXrig2.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.BtnRXrig2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnRXrig2.ForeColor = System.Drawing.Color.Gold
        Me.BtnRXrig2.Image = CType(resources.GetObject("BtnRXrig2.Image"), System.Drawing.Image)
        Me.BtnRXrig2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnRXrig2.Location = New System.Drawing.Point(4, 117)
        Me.BtnRXrig2.Name = "BtnRXrig2"
        Me.BtnRXrig2.Size = New System.Drawing.Size(88, 30)
        Me.BtnRXrig2.TabIndex = 131
        Me.BtnRXrig2.Text = "RX2"
        Me.BtnRXrig2.UseVisualStyleBackColor = False
        '
        'NumericUpDown2
        '
        Me.NumericUpDown2.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.NumericUpDown2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDown2.ForeColor = System.Drawing.Color.Red
        Me.NumericUpDown2.Increment = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.NumericUpDown2.Location = New System.Drawing.Point(235, 86)
        Me.NumericUpDown2.Maximum = New Decimal(New Integer() {1500000000, 0, 0, 0})
        Me.NumericUpDown2.Name = "NumericUpDown2"
        Me.NumericUpDown2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NumericUpDown2.Size = New System.Drawing.Size(148, 26)
        Me.NumericUpDown2.TabIndex = 130
        Me.NumericUpDown2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ButtonSETrig2
        '
        Me.ButtonSETrig2.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.ButtonSETrig2.ForeColor = System.Drawing.Color.Red
        Me.ButtonSETrig2.Image = CType(resources.GetObject("ButtonSETrig2.Image"), System.Drawing.Image)
        Me.ButtonSETrig2.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ButtonSETrig2.Location = New System.Drawing.Point(388, 85)
        Me.ButtonSETrig2.Name = "ButtonSETrig2"
        Me.ButtonSETrig2.Size = New System.Drawing.Size(70, 30)
        Me.ButtonSETrig2.TabIndex = 129
        Me.ButtonSETrig2.Text = "SET"
        Me.ButtonSETrig2.UseVisualStyleBackColor = False
        '
        'BtnSETRig1
        '
        Me.BtnSETRig1.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.BtnSETRig1.ForeColor = System.Drawing.Color.Red
        Me.BtnSETRig1.Image = CType(resources.GetObject("BtnSETRig1.Image"), System.Drawing.Image)
        Me.BtnSETRig1.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnSETRig1.Location = New System.Drawing.Point(387, 9)
        Me.BtnSETRig1.Name = "BtnSETRig1"
        Me.BtnSETRig1.Size = New System.Drawing.Size(70, 30)
        Me.BtnSETRig1.TabIndex = 128
        Me.BtnSETRig1.Text = "SET"
        Me.BtnSETRig1.UseVisualStyleBackColor = False
        '
        'NumericUpDown1
        '
        Me.NumericUpDown1.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.NumericUpDown1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDown1.ForeColor = System.Drawing.Color.Red
        Me.NumericUpDown1.Increment = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.NumericUpDown1.Location = New System.Drawing.Point(234, 13)
        Me.NumericUpDown1.Maximum = New Decimal(New Integer() {1500000000, 0, 0, 0})
        Me.NumericUpDown1.Name = "NumericUpDown1"
        Me.NumericUpDown1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NumericUpDown1.Size = New System.Drawing.Size(148, 26)
        Me.NumericUpDown1.TabIndex = 127
        Me.NumericUpDown1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Rig1Base
        '
        Me.Rig1Base.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Rig1Base.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Rig1Base.Controls.Add(Me.Rig1TopPanel)
        Me.Rig1Base.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Rig1Base.Location = New System.Drawing.Point(5, 372)
        Me.Rig1Base.Name = "Rig1Base"
        Me.Rig1Base.Size = New System.Drawing.Size(307, 103)
        Me.Rig1Base.TabIndex = 147
        '
        'Rig1TopPanel
        '
        Me.Rig1TopPanel.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Rig1TopPanel.Controls.Add(Me.Lblstazionertx1)
        Me.Rig1TopPanel.Controls.Add(Me.Label38)
        Me.Rig1TopPanel.Controls.Add(Me.Label34)
        Me.Rig1TopPanel.Controls.Add(Me.Label33)
        Me.Rig1TopPanel.Controls.Add(Me.LblVFOARig1)
        Me.Rig1TopPanel.Controls.Add(Me.LblVFOBRig1)
        Me.Rig1TopPanel.Controls.Add(Me.LblModeRig1)
        Me.Rig1TopPanel.Controls.Add(Me.Label35)
        Me.Rig1TopPanel.Controls.Add(Me.LblStatusRig1)
        Me.Rig1TopPanel.Location = New System.Drawing.Point(3, 3)
        Me.Rig1TopPanel.Name = "Rig1TopPanel"
        Me.Rig1TopPanel.Size = New System.Drawing.Size(297, 92)
        Me.Rig1TopPanel.TabIndex = 130
        '
        'Lblstazionertx1
        '
        Me.Lblstazionertx1.AutoSize = True
        Me.Lblstazionertx1.BackColor = System.Drawing.Color.GreenYellow
        Me.Lblstazionertx1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lblstazionertx1.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Lblstazionertx1.Location = New System.Drawing.Point(183, 5)
        Me.Lblstazionertx1.Name = "Lblstazionertx1"
        Me.Lblstazionertx1.Size = New System.Drawing.Size(30, 13)
        Me.Lblstazionertx1.TabIndex = 134
        Me.Lblstazionertx1.Text = "N/A"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.BackColor = System.Drawing.Color.Gold
        Me.Label38.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label38.ForeColor = System.Drawing.Color.Black
        Me.Label38.Location = New System.Drawing.Point(4, 69)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(59, 19)
        Me.Label38.TabIndex = 133
        Me.Label38.Text = "VFO B:"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.BackColor = System.Drawing.Color.Gold
        Me.Label34.Font = New System.Drawing.Font("Tahoma", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.Black
        Me.Label34.Location = New System.Drawing.Point(4, 20)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(64, 33)
        Me.Label34.TabIndex = 132
        Me.Label34.Text = "VFO"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.BackColor = System.Drawing.Color.Gold
        Me.Label33.ForeColor = System.Drawing.Color.Black
        Me.Label33.Location = New System.Drawing.Point(4, 3)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(42, 15)
        Me.Label33.TabIndex = 131
        Me.Label33.Text = "RTX1"
        '
        'LblVFOARig1
        '
        Me.LblVFOARig1.AutoSize = True
        Me.LblVFOARig1.BackColor = System.Drawing.Color.Transparent
        Me.LblVFOARig1.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblVFOARig1.ForeColor = System.Drawing.Color.Red
        Me.LblVFOARig1.Location = New System.Drawing.Point(71, 22)
        Me.LblVFOARig1.Name = "LblVFOARig1"
        Me.LblVFOARig1.Size = New System.Drawing.Size(67, 31)
        Me.LblVFOARig1.TabIndex = 130
        Me.LblVFOARig1.Text = "0.00"
        '
        'LblVFOBRig1
        '
        Me.LblVFOBRig1.AutoSize = True
        Me.LblVFOBRig1.ForeColor = System.Drawing.Color.Red
        Me.LblVFOBRig1.Location = New System.Drawing.Point(74, 72)
        Me.LblVFOBRig1.Name = "LblVFOBRig1"
        Me.LblVFOBRig1.Size = New System.Drawing.Size(35, 15)
        Me.LblVFOBRig1.TabIndex = 129
        Me.LblVFOBRig1.Text = "0.00"
        '
        'LblModeRig1
        '
        Me.LblModeRig1.AutoSize = True
        Me.LblModeRig1.BackColor = System.Drawing.Color.Transparent
        Me.LblModeRig1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblModeRig1.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.LblModeRig1.Location = New System.Drawing.Point(177, 69)
        Me.LblModeRig1.Name = "LblModeRig1"
        Me.LblModeRig1.Size = New System.Drawing.Size(35, 20)
        Me.LblModeRig1.TabIndex = 78
        Me.LblModeRig1.Text = "N/A"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.BackColor = System.Drawing.Color.Transparent
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label35.Location = New System.Drawing.Point(218, 69)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(49, 20)
        Me.Label35.TabIndex = 77
        Me.Label35.Text = "Mode"
        '
        'LblStatusRig1
        '
        Me.LblStatusRig1.AutoSize = True
        Me.LblStatusRig1.BackColor = System.Drawing.Color.GreenYellow
        Me.LblStatusRig1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblStatusRig1.ForeColor = System.Drawing.Color.RoyalBlue
        Me.LblStatusRig1.Location = New System.Drawing.Point(93, 5)
        Me.LblStatusRig1.Name = "LblStatusRig1"
        Me.LblStatusRig1.Size = New System.Drawing.Size(30, 13)
        Me.LblStatusRig1.TabIndex = 76
        Me.LblStatusRig1.Text = "N/A"
        '
        'Timer1
        '
        Me.Timer1.Interval = 3000
        '
        'Lbldata
        '
        Me.Lbldata.AutoSize = True
        Me.Lbldata.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Lbldata.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Lbldata.Location = New System.Drawing.Point(98, 3)
        Me.Lbldata.Name = "Lbldata"
        Me.Lbldata.Size = New System.Drawing.Size(56, 19)
        Me.Lbldata.TabIndex = 152
        Me.Lbldata.Text = "DATA"
        '
        'LblOra
        '
        Me.LblOra.AutoSize = True
        Me.LblOra.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LblOra.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.LblOra.Location = New System.Drawing.Point(226, 3)
        Me.LblOra.Name = "LblOra"
        Me.LblOra.Size = New System.Drawing.Size(45, 19)
        Me.LblOra.TabIndex = 151
        Me.LblOra.Text = "ORA"
        '
        'Lblgiorno
        '
        Me.Lblgiorno.AutoSize = True
        Me.Lblgiorno.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Lblgiorno.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Lblgiorno.Location = New System.Drawing.Point(13, 3)
        Me.Lblgiorno.Name = "Lblgiorno"
        Me.Lblgiorno.Size = New System.Drawing.Size(76, 19)
        Me.Lblgiorno.TabIndex = 150
        Me.Lblgiorno.Text = "GIORNO"
        '
        'LblMese
        '
        Me.LblMese.AutoSize = True
        Me.LblMese.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LblMese.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.LblMese.Location = New System.Drawing.Point(134, 3)
        Me.LblMese.Name = "LblMese"
        Me.LblMese.Size = New System.Drawing.Size(53, 19)
        Me.LblMese.TabIndex = 149
        Me.LblMese.Text = "MESE"
        '
        'Lblzone
        '
        Me.Lblzone.AutoSize = True
        Me.Lblzone.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Lblzone.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Lblzone.Location = New System.Drawing.Point(327, 3)
        Me.Lblzone.Name = "Lblzone"
        Me.Lblzone.Size = New System.Drawing.Size(55, 19)
        Me.Lblzone.TabIndex = 148
        Me.Lblzone.Text = "ZONA"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.Lblgiorno)
        Me.Panel1.Controls.Add(Me.Lbldata)
        Me.Panel1.Controls.Add(Me.LblMese)
        Me.Panel1.Controls.Add(Me.Lblzone)
        Me.Panel1.Controls.Add(Me.LblOra)
        Me.Panel1.Location = New System.Drawing.Point(5, 475)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(612, 28)
        Me.Panel1.TabIndex = 153
        '
        'mnuImportADIF
        '
        Me.mnuImportADIF.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.mnuImportADIF.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FILEToolStripMenuItem, Me.mnuDigitalModes, Me.TelnetToolStripMenuItem, Me.HamQTHToolStripMenuItem, Me.MapToolStripMenuItem, Me.mnuOnlineLogs, Me.RotorControlToolStripMenuItem, Me.mnuHelp})
        Me.mnuImportADIF.Location = New System.Drawing.Point(0, 0)
        Me.mnuImportADIF.Name = "mnuImportADIF"
        Me.mnuImportADIF.Size = New System.Drawing.Size(1224, 24)
        Me.mnuImportADIF.TabIndex = 156
        Me.mnuImportADIF.Text = "MenuStrip1"
        '
        'FILEToolStripMenuItem
        '
        Me.FILEToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuColorSetup, Me.mnuImportwlfile, Me.mnuDownloadwlfile, Me.OpenLogJALNERELToolStripMenuItem, Me.SaveYourDBToolStripMenuItem, Me.DownloadNewLogJALNERELToolStripMenuItem, Me.DigitalContestModeToolStripMenuItem, Me.mnyPreviousQSOs, Me.DXCCWorkedStatusToolStripMenuItem, Me.UTILITIToolStripMenuItem, Me.PrintQSLLabelToolStripMenuItem, Me.mnuDisableFrequencyTableLookup, Me.ContestModeToolStripMenuItem})
        Me.FILEToolStripMenuItem.Image = CType(resources.GetObject("FILEToolStripMenuItem.Image"), System.Drawing.Image)
        Me.FILEToolStripMenuItem.Name = "FILEToolStripMenuItem"
        Me.FILEToolStripMenuItem.Size = New System.Drawing.Size(130, 20)
        Me.FILEToolStripMenuItem.Text = "Contextual menu "
        '
        'mnuColorSetup
        '
        Me.mnuColorSetup.Image = CType(resources.GetObject("mnuColorSetup.Image"), System.Drawing.Image)
        Me.mnuColorSetup.Name = "mnuColorSetup"
        Me.mnuColorSetup.Size = New System.Drawing.Size(265, 22)
        Me.mnuColorSetup.Text = "Setup"
        '
        'mnuImportwlfile
        '
        Me.mnuImportwlfile.Image = CType(resources.GetObject("mnuImportwlfile.Image"), System.Drawing.Image)
        Me.mnuImportwlfile.Name = "mnuImportwlfile"
        Me.mnuImportwlfile.Size = New System.Drawing.Size(265, 22)
        Me.mnuImportwlfile.Text = "Manually Import wl_cty.dat file"
        '
        'mnuDownloadwlfile
        '
        Me.mnuDownloadwlfile.Image = CType(resources.GetObject("mnuDownloadwlfile.Image"), System.Drawing.Image)
        Me.mnuDownloadwlfile.Name = "mnuDownloadwlfile"
        Me.mnuDownloadwlfile.Size = New System.Drawing.Size(265, 22)
        Me.mnuDownloadwlfile.Text = "Download and Import wl_cty.dat file"
        '
        'OpenLogJALNERELToolStripMenuItem
        '
        Me.OpenLogJALNERELToolStripMenuItem.Image = CType(resources.GetObject("OpenLogJALNERELToolStripMenuItem.Image"), System.Drawing.Image)
        Me.OpenLogJALNERELToolStripMenuItem.Name = "OpenLogJALNERELToolStripMenuItem"
        Me.OpenLogJALNERELToolStripMenuItem.Size = New System.Drawing.Size(265, 22)
        Me.OpenLogJALNERELToolStripMenuItem.Text = "Open LogJALNEREL"
        '
        'SaveYourDBToolStripMenuItem
        '
        Me.SaveYourDBToolStripMenuItem.Image = CType(resources.GetObject("SaveYourDBToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SaveYourDBToolStripMenuItem.Name = "SaveYourDBToolStripMenuItem"
        Me.SaveYourDBToolStripMenuItem.Size = New System.Drawing.Size(265, 22)
        Me.SaveYourDBToolStripMenuItem.Text = "Save your DB "
        '
        'DownloadNewLogJALNERELToolStripMenuItem
        '
        Me.DownloadNewLogJALNERELToolStripMenuItem.Image = CType(resources.GetObject("DownloadNewLogJALNERELToolStripMenuItem.Image"), System.Drawing.Image)
        Me.DownloadNewLogJALNERELToolStripMenuItem.Name = "DownloadNewLogJALNERELToolStripMenuItem"
        Me.DownloadNewLogJALNERELToolStripMenuItem.Size = New System.Drawing.Size(265, 22)
        Me.DownloadNewLogJALNERELToolStripMenuItem.Text = "Download NewLogJALNEREL"
        '
        'DigitalContestModeToolStripMenuItem
        '
        Me.DigitalContestModeToolStripMenuItem.Image = CType(resources.GetObject("DigitalContestModeToolStripMenuItem.Image"), System.Drawing.Image)
        Me.DigitalContestModeToolStripMenuItem.Name = "DigitalContestModeToolStripMenuItem"
        Me.DigitalContestModeToolStripMenuItem.Size = New System.Drawing.Size(265, 22)
        Me.DigitalContestModeToolStripMenuItem.Text = "Digital Contest Mode"
        '
        'mnyPreviousQSOs
        '
        Me.mnyPreviousQSOs.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuPreviousQsosNewestFirst, Me.mnuPreviousQsosOldestFirst})
        Me.mnyPreviousQSOs.Image = CType(resources.GetObject("mnyPreviousQSOs.Image"), System.Drawing.Image)
        Me.mnyPreviousQSOs.Name = "mnyPreviousQSOs"
        Me.mnyPreviousQSOs.Size = New System.Drawing.Size(265, 22)
        Me.mnyPreviousQSOs.Text = "Previous QSO Display Order"
        '
        'mnuPreviousQsosNewestFirst
        '
        Me.mnuPreviousQsosNewestFirst.Name = "mnuPreviousQsosNewestFirst"
        Me.mnuPreviousQsosNewestFirst.Size = New System.Drawing.Size(138, 22)
        Me.mnuPreviousQsosNewestFirst.Tag = "1"
        Me.mnuPreviousQsosNewestFirst.Text = "Newest First"
        '
        'mnuPreviousQsosOldestFirst
        '
        Me.mnuPreviousQsosOldestFirst.Name = "mnuPreviousQsosOldestFirst"
        Me.mnuPreviousQsosOldestFirst.Size = New System.Drawing.Size(138, 22)
        Me.mnuPreviousQsosOldestFirst.Tag = "2"
        Me.mnuPreviousQsosOldestFirst.Text = "Oldest First"
        '
        'DXCCWorkedStatusToolStripMenuItem
        '
        Me.DXCCWorkedStatusToolStripMenuItem.Image = CType(resources.GetObject("DXCCWorkedStatusToolStripMenuItem.Image"), System.Drawing.Image)
        Me.DXCCWorkedStatusToolStripMenuItem.Name = "DXCCWorkedStatusToolStripMenuItem"
        Me.DXCCWorkedStatusToolStripMenuItem.Size = New System.Drawing.Size(265, 22)
        Me.DXCCWorkedStatusToolStripMenuItem.Text = "DXCC Worked Status"
        '
        'UTILITIToolStripMenuItem
        '
        Me.UTILITIToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.WorMapAmplifaierToolStripMenuItem, Me.WA7BNMToolStripMenuItem, Me.VOACAPONLINEToolStripMenuItem, Me.HAMSPOTToolStripMenuItem, Me.QRZToolStripMenuItem1, Me.PSKREPORTERToolStripMenuItem, Me.CHATROOMToolStripMenuItem})
        Me.UTILITIToolStripMenuItem.Image = CType(resources.GetObject("UTILITIToolStripMenuItem.Image"), System.Drawing.Image)
        Me.UTILITIToolStripMenuItem.Name = "UTILITIToolStripMenuItem"
        Me.UTILITIToolStripMenuItem.Size = New System.Drawing.Size(265, 22)
        Me.UTILITIToolStripMenuItem.Text = "Utility"
        '
        'WorMapAmplifaierToolStripMenuItem
        '
        Me.WorMapAmplifaierToolStripMenuItem.Image = CType(resources.GetObject("WorMapAmplifaierToolStripMenuItem.Image"), System.Drawing.Image)
        Me.WorMapAmplifaierToolStripMenuItem.Name = "WorMapAmplifaierToolStripMenuItem"
        Me.WorMapAmplifaierToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.WorMapAmplifaierToolStripMenuItem.Text = "WorMap-Amplifaier"
        '
        'WA7BNMToolStripMenuItem
        '
        Me.WA7BNMToolStripMenuItem.Image = CType(resources.GetObject("WA7BNMToolStripMenuItem.Image"), System.Drawing.Image)
        Me.WA7BNMToolStripMenuItem.Name = "WA7BNMToolStripMenuItem"
        Me.WA7BNMToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.WA7BNMToolStripMenuItem.Text = "WA7BNM"
        '
        'VOACAPONLINEToolStripMenuItem
        '
        Me.VOACAPONLINEToolStripMenuItem.Image = CType(resources.GetObject("VOACAPONLINEToolStripMenuItem.Image"), System.Drawing.Image)
        Me.VOACAPONLINEToolStripMenuItem.Name = "VOACAPONLINEToolStripMenuItem"
        Me.VOACAPONLINEToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.VOACAPONLINEToolStripMenuItem.Text = "VOACAP ONLINE"
        '
        'HAMSPOTToolStripMenuItem
        '
        Me.HAMSPOTToolStripMenuItem.Image = CType(resources.GetObject("HAMSPOTToolStripMenuItem.Image"), System.Drawing.Image)
        Me.HAMSPOTToolStripMenuItem.Name = "HAMSPOTToolStripMenuItem"
        Me.HAMSPOTToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.HAMSPOTToolStripMenuItem.Text = "HAM SPOT"
        '
        'QRZToolStripMenuItem1
        '
        Me.QRZToolStripMenuItem1.Image = CType(resources.GetObject("QRZToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.QRZToolStripMenuItem1.Name = "QRZToolStripMenuItem1"
        Me.QRZToolStripMenuItem1.Size = New System.Drawing.Size(180, 22)
        Me.QRZToolStripMenuItem1.Text = "QRZ"
        '
        'PSKREPORTERToolStripMenuItem
        '
        Me.PSKREPORTERToolStripMenuItem.Image = CType(resources.GetObject("PSKREPORTERToolStripMenuItem.Image"), System.Drawing.Image)
        Me.PSKREPORTERToolStripMenuItem.Name = "PSKREPORTERToolStripMenuItem"
        Me.PSKREPORTERToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.PSKREPORTERToolStripMenuItem.Text = "PSK REPORTER"
        '
        'CHATROOMToolStripMenuItem
        '
        Me.CHATROOMToolStripMenuItem.Image = CType(resources.GetObject("CHATROOMToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CHATROOMToolStripMenuItem.Name = "CHATROOMToolStripMenuItem"
        Me.CHATROOMToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.CHATROOMToolStripMenuItem.Text = "CHAT ROOM"
        '
        'PrintQSLLabelToolStripMenuItem
        '
        Me.PrintQSLLabelToolStripMenuItem.Image = CType(resources.GetObject("PrintQSLLabelToolStripMenuItem.Image"), System.Drawing.Image)
        Me.PrintQSLLabelToolStripMenuItem.Name = "PrintQSLLabelToolStripMenuItem"
        Me.PrintQSLLabelToolStripMenuItem.Size = New System.Drawing.Size(265, 22)
        Me.PrintQSLLabelToolStripMenuItem.Text = "Print QSL - Label"
        '
        'mnuDisableFrequencyTableLookup
        '
        Me.mnuDisableFrequencyTableLookup.Name = "mnuDisableFrequencyTableLookup"
        Me.mnuDisableFrequencyTableLookup.Size = New System.Drawing.Size(265, 22)
        Me.mnuDisableFrequencyTableLookup.Text = "Disable Frequency Table Lookup"
        '
        'ContestModeToolStripMenuItem
        '
        Me.ContestModeToolStripMenuItem.Image = CType(resources.GetObject("ContestModeToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ContestModeToolStripMenuItem.Name = "ContestModeToolStripMenuItem"
        Me.ContestModeToolStripMenuItem.Size = New System.Drawing.Size(265, 22)
        Me.ContestModeToolStripMenuItem.Text = "Contest Mode"
        '
        'mnuDigitalModes
        '
        Me.mnuDigitalModes.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpenWSJTJTDX, Me.AudioRecorderToolStripMenuItem, Me.mnuOpenPSK, Me.MMVARIToolStripMenuItem, Me.CwReaderToolStripMenuItem2, Me.DigitalExpressToolStripMenuItem1})
        Me.mnuDigitalModes.Image = CType(resources.GetObject("mnuDigitalModes.Image"), System.Drawing.Image)
        Me.mnuDigitalModes.Name = "mnuDigitalModes"
        Me.mnuDigitalModes.Size = New System.Drawing.Size(100, 20)
        Me.mnuDigitalModes.Text = "Digital Ways"
        '
        'OpenWSJTJTDX
        '
        Me.OpenWSJTJTDX.BackColor = System.Drawing.Color.White
        Me.OpenWSJTJTDX.Image = CType(resources.GetObject("OpenWSJTJTDX.Image"), System.Drawing.Image)
        Me.OpenWSJTJTDX.Name = "OpenWSJTJTDX"
        Me.OpenWSJTJTDX.Size = New System.Drawing.Size(164, 28)
        Me.OpenWSJTJTDX.Text = "Open WSJT"
        '
        'AudioRecorderToolStripMenuItem
        '
        Me.AudioRecorderToolStripMenuItem.BackColor = System.Drawing.Color.White
        Me.AudioRecorderToolStripMenuItem.Image = CType(resources.GetObject("AudioRecorderToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AudioRecorderToolStripMenuItem.Name = "AudioRecorderToolStripMenuItem"
        Me.AudioRecorderToolStripMenuItem.Size = New System.Drawing.Size(164, 28)
        Me.AudioRecorderToolStripMenuItem.Text = "Audio Recorder"
        '
        'mnuOpenPSK
        '
        Me.mnuOpenPSK.Image = CType(resources.GetObject("mnuOpenPSK.Image"), System.Drawing.Image)
        Me.mnuOpenPSK.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mnuOpenPSK.Name = "mnuOpenPSK"
        Me.mnuOpenPSK.Size = New System.Drawing.Size(164, 28)
        Me.mnuOpenPSK.Text = "PSK"
        '
        'MMVARIToolStripMenuItem
        '
        Me.MMVARIToolStripMenuItem.Image = CType(resources.GetObject("MMVARIToolStripMenuItem.Image"), System.Drawing.Image)
        Me.MMVARIToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.MMVARIToolStripMenuItem.Name = "MMVARIToolStripMenuItem"
        Me.MMVARIToolStripMenuItem.Size = New System.Drawing.Size(164, 28)
        Me.MMVARIToolStripMenuItem.Text = "MMVARI"
        '
        'CwReaderToolStripMenuItem2
        '
        Me.CwReaderToolStripMenuItem2.Image = CType(resources.GetObject("CwReaderToolStripMenuItem2.Image"), System.Drawing.Image)
        Me.CwReaderToolStripMenuItem2.Name = "CwReaderToolStripMenuItem2"
        Me.CwReaderToolStripMenuItem2.Size = New System.Drawing.Size(164, 28)
        Me.CwReaderToolStripMenuItem2.Text = "CwReader"
        '
        'DigitalExpressToolStripMenuItem1
        '
        Me.DigitalExpressToolStripMenuItem1.Image = CType(resources.GetObject("DigitalExpressToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.DigitalExpressToolStripMenuItem1.Name = "DigitalExpressToolStripMenuItem1"
        Me.DigitalExpressToolStripMenuItem1.Size = New System.Drawing.Size(164, 28)
        Me.DigitalExpressToolStripMenuItem1.Text = "DigitalExpress"
        '
        'TelnetToolStripMenuItem
        '
        Me.TelnetToolStripMenuItem.Image = CType(resources.GetObject("TelnetToolStripMenuItem.Image"), System.Drawing.Image)
        Me.TelnetToolStripMenuItem.Name = "TelnetToolStripMenuItem"
        Me.TelnetToolStripMenuItem.Size = New System.Drawing.Size(66, 20)
        Me.TelnetToolStripMenuItem.Text = "Telnet"
        '
        'HamQTHToolStripMenuItem
        '
        Me.HamQTHToolStripMenuItem.Image = CType(resources.GetObject("HamQTHToolStripMenuItem.Image"), System.Drawing.Image)
        Me.HamQTHToolStripMenuItem.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.HamQTHToolStripMenuItem.Name = "HamQTHToolStripMenuItem"
        Me.HamQTHToolStripMenuItem.Size = New System.Drawing.Size(84, 20)
        Me.HamQTHToolStripMenuItem.Text = "HamQTH"
        '
        'MapToolStripMenuItem
        '
        Me.MapToolStripMenuItem.Image = CType(resources.GetObject("MapToolStripMenuItem.Image"), System.Drawing.Image)
        Me.MapToolStripMenuItem.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.MapToolStripMenuItem.Name = "MapToolStripMenuItem"
        Me.MapToolStripMenuItem.Size = New System.Drawing.Size(149, 20)
        Me.MapToolStripMenuItem.Text = "Telnet and WSJT Map "
        '
        'mnuOnlineLogs
        '
        Me.mnuOnlineLogs.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuOpenLOTW, Me.mnuOpenEqsl, Me.QRZToolStripMenuItem, Me.mnuClublog, Me.HRDLogNETToolStripMenuItem})
        Me.mnuOnlineLogs.Image = CType(resources.GetObject("mnuOnlineLogs.Image"), System.Drawing.Image)
        Me.mnuOnlineLogs.Name = "mnuOnlineLogs"
        Me.mnuOnlineLogs.Size = New System.Drawing.Size(98, 20)
        Me.mnuOnlineLogs.Text = "Online Logs"
        '
        'mnuOpenLOTW
        '
        Me.mnuOpenLOTW.Image = CType(resources.GetObject("mnuOpenLOTW.Image"), System.Drawing.Image)
        Me.mnuOpenLOTW.Name = "mnuOpenLOTW"
        Me.mnuOpenLOTW.Size = New System.Drawing.Size(180, 22)
        Me.mnuOpenLOTW.Text = "LoTW"
        '
        'mnuOpenEqsl
        '
        Me.mnuOpenEqsl.Image = CType(resources.GetObject("mnuOpenEqsl.Image"), System.Drawing.Image)
        Me.mnuOpenEqsl.Name = "mnuOpenEqsl"
        Me.mnuOpenEqsl.Size = New System.Drawing.Size(180, 22)
        Me.mnuOpenEqsl.Text = "eQSL"
        '
        'QRZToolStripMenuItem
        '
        Me.QRZToolStripMenuItem.Image = CType(resources.GetObject("QRZToolStripMenuItem.Image"), System.Drawing.Image)
        Me.QRZToolStripMenuItem.Name = "QRZToolStripMenuItem"
        Me.QRZToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.QRZToolStripMenuItem.Text = "QRZ"
        '
        'mnuClublog
        '
        Me.mnuClublog.Image = CType(resources.GetObject("mnuClublog.Image"), System.Drawing.Image)
        Me.mnuClublog.Name = "mnuClublog"
        Me.mnuClublog.Size = New System.Drawing.Size(180, 22)
        Me.mnuClublog.Text = "Clublog"
        '
        'RotorControlToolStripMenuItem
        '
        Me.RotorControlToolStripMenuItem.Image = CType(resources.GetObject("RotorControlToolStripMenuItem.Image"), System.Drawing.Image)
        Me.RotorControlToolStripMenuItem.Name = "RotorControlToolStripMenuItem"
        Me.RotorControlToolStripMenuItem.Size = New System.Drawing.Size(107, 20)
        Me.RotorControlToolStripMenuItem.Text = "Rotor Control"
        '
        'mnuHelp
        '
        Me.mnuHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HelpToolStripMenuItem, Me.AboutToolStripMenuItem, Me.mnuDebug, Me.ResetYourToolStripMenuItem})
        Me.mnuHelp.Image = CType(resources.GetObject("mnuHelp.Image"), System.Drawing.Image)
        Me.mnuHelp.Name = "mnuHelp"
        Me.mnuHelp.Size = New System.Drawing.Size(60, 20)
        Me.mnuHelp.Text = "Help"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.Image = CType(resources.GetObject("HelpToolStripMenuItem.Image"), System.Drawing.Image)
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.HelpToolStripMenuItem.Text = "Help"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.BackColor = System.Drawing.SystemColors.Control
        Me.AboutToolStripMenuItem.Image = CType(resources.GetObject("AboutToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.AboutToolStripMenuItem.Text = "About"
        '
        'mnuDebug
        '
        Me.mnuDebug.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuDebugOn, Me.mnuDebugOff})
        Me.mnuDebug.Image = CType(resources.GetObject("mnuDebug.Image"), System.Drawing.Image)
        Me.mnuDebug.Name = "mnuDebug"
        Me.mnuDebug.Size = New System.Drawing.Size(173, 22)
        Me.mnuDebug.Text = "Debug"
        '
        'mnuDebugOn
        '
        Me.mnuDebugOn.Image = CType(resources.GetObject("mnuDebugOn.Image"), System.Drawing.Image)
        Me.mnuDebugOn.Name = "mnuDebugOn"
        Me.mnuDebugOn.Size = New System.Drawing.Size(129, 22)
        Me.mnuDebugOn.Text = "Debug On"
        '
        'mnuDebugOff
        '
        Me.mnuDebugOff.Image = CType(resources.GetObject("mnuDebugOff.Image"), System.Drawing.Image)
        Me.mnuDebugOff.Name = "mnuDebugOff"
        Me.mnuDebugOff.Size = New System.Drawing.Size(129, 22)
        Me.mnuDebugOff.Text = "Debug Off"
        '
        'ResetYourToolStripMenuItem
        '
        Me.ResetYourToolStripMenuItem.Image = CType(resources.GetObject("ResetYourToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ResetYourToolStripMenuItem.Name = "ResetYourToolStripMenuItem"
        Me.ResetYourToolStripMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.ResetYourToolStripMenuItem.Text = "Reset your settings"
        '
        'Panel5
        '
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel5.Controls.Add(Me.LblRTX2)
        Me.Panel5.Controls.Add(Me.LblRtx1)
        Me.Panel5.Controls.Add(Me.LBLTIME)
        Me.Panel5.Controls.Add(Me.BtnRXRig1)
        Me.Panel5.Controls.Add(Me.BtnRXrig2)
        Me.Panel5.Controls.Add(Me.BtnRTTY1)
        Me.Panel5.Controls.Add(Me.BtnUSB1)
        Me.Panel5.Controls.Add(Me.BtnLSB1)
        Me.Panel5.Controls.Add(Me.BtnCW1)
        Me.Panel5.Controls.Add(Me.BtnAM1)
        Me.Panel5.Controls.Add(Me.BtnFM)
        Me.Panel5.Controls.Add(Me.BtnFM1)
        Me.Panel5.Controls.Add(Me.BtnAM)
        Me.Panel5.Controls.Add(Me.NumericUpDown2)
        Me.Panel5.Controls.Add(Me.BtnCW)
        Me.Panel5.Controls.Add(Me.ButtonSETrig2)
        Me.Panel5.Controls.Add(Me.BtnRTTY)
        Me.Panel5.Controls.Add(Me.BtnLSB)
        Me.Panel5.Controls.Add(Me.BtnSETRig1)
        Me.Panel5.Controls.Add(Me.BtnUSB)
        Me.Panel5.Controls.Add(Me.NumericUpDown1)
        Me.Panel5.Location = New System.Drawing.Point(754, 341)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(465, 162)
        Me.Panel5.TabIndex = 157
        '
        'LBLTIME
        '
        Me.LBLTIME.AutoSize = True
        Me.LBLTIME.Location = New System.Drawing.Point(159, 90)
        Me.LBLTIME.Name = "LBLTIME"
        Me.LBLTIME.Size = New System.Drawing.Size(39, 15)
        Me.LBLTIME.TabIndex = 0
        Me.LBLTIME.Text = "Time"
        Me.LBLTIME.Visible = False
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.Filter = "File c#|*.adi| Tutti i file|*.*"
        '
        'SaveFileDialog1
        '
        Me.SaveFileDialog1.Filter = "File c#|*.adi| Tutti i file|*.*"
        '
        'Timer5
        '
        Me.Timer5.Interval = 150
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.Red
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.Location = New System.Drawing.Point(1141, 248)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(76, 24)
        Me.Button1.TabIndex = 111
        Me.Button1.Text = "SET-RTX"
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Visible = False
        '
        'ComboBox2
        '
        Me.ComboBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Location = New System.Drawing.Point(788, 235)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(26, 21)
        Me.ComboBox2.TabIndex = 114
        Me.ComboBox2.Visible = False
        '
        'Band
        '
        Me.Band.Controls.Add(Me.Btnuhf)
        Me.Band.Controls.Add(Me.Btn10m)
        Me.Band.Controls.Add(Me.Btn17m)
        Me.Band.Controls.Add(Me.btn40m)
        Me.Band.Controls.Add(Me.Btn2m)
        Me.Band.Controls.Add(Me.Btn6m)
        Me.Band.Controls.Add(Me.Btn12m)
        Me.Band.Controls.Add(Me.Btn15m)
        Me.Band.Controls.Add(Me.btn20m)
        Me.Band.Controls.Add(Me.Btn30m)
        Me.Band.Controls.Add(Me.Btn80m)
        Me.Band.Controls.Add(Me.btn160m)
        Me.Band.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Band.Location = New System.Drawing.Point(618, 357)
        Me.Band.Name = "Band"
        Me.Band.Size = New System.Drawing.Size(129, 146)
        Me.Band.TabIndex = 166
        Me.Band.TabStop = False
        Me.Band.Text = "BAND"
        '
        'Btnuhf
        '
        Me.Btnuhf.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Btnuhf.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btnuhf.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Btnuhf.Location = New System.Drawing.Point(86, 109)
        Me.Btnuhf.Name = "Btnuhf"
        Me.Btnuhf.Size = New System.Drawing.Size(38, 30)
        Me.Btnuhf.TabIndex = 0
        Me.Btnuhf.Tag = "12"
        Me.Btnuhf.Text = "430"
        Me.Btnuhf.UseVisualStyleBackColor = False
        '
        'Btn10m
        '
        Me.Btn10m.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Btn10m.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Btn10m.Location = New System.Drawing.Point(86, 79)
        Me.Btn10m.Name = "Btn10m"
        Me.Btn10m.Size = New System.Drawing.Size(38, 30)
        Me.Btn10m.TabIndex = 0
        Me.Btn10m.Tag = "9"
        Me.Btn10m.Text = "28"
        Me.Btn10m.UseVisualStyleBackColor = False
        '
        'Btn17m
        '
        Me.Btn17m.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Btn17m.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Btn17m.Location = New System.Drawing.Point(86, 49)
        Me.Btn17m.Name = "Btn17m"
        Me.Btn17m.Size = New System.Drawing.Size(38, 30)
        Me.Btn17m.TabIndex = 0
        Me.Btn17m.Tag = "6"
        Me.Btn17m.Text = "18"
        Me.Btn17m.UseVisualStyleBackColor = False
        '
        'btn40m
        '
        Me.btn40m.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.btn40m.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.btn40m.Location = New System.Drawing.Point(86, 19)
        Me.btn40m.Name = "btn40m"
        Me.btn40m.Size = New System.Drawing.Size(38, 30)
        Me.btn40m.TabIndex = 0
        Me.btn40m.Tag = "3"
        Me.btn40m.Text = "7"
        Me.btn40m.UseVisualStyleBackColor = False
        '
        'Btn2m
        '
        Me.Btn2m.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Btn2m.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn2m.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Btn2m.Location = New System.Drawing.Point(45, 109)
        Me.Btn2m.Name = "Btn2m"
        Me.Btn2m.Size = New System.Drawing.Size(38, 30)
        Me.Btn2m.TabIndex = 0
        Me.Btn2m.Tag = "11"
        Me.Btn2m.Text = "144"
        Me.Btn2m.UseVisualStyleBackColor = False
        '
        'Btn6m
        '
        Me.Btn6m.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Btn6m.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Btn6m.Location = New System.Drawing.Point(4, 109)
        Me.Btn6m.Name = "Btn6m"
        Me.Btn6m.Size = New System.Drawing.Size(38, 30)
        Me.Btn6m.TabIndex = 0
        Me.Btn6m.Tag = "10"
        Me.Btn6m.Text = "50"
        Me.Btn6m.UseVisualStyleBackColor = False
        '
        'Btn12m
        '
        Me.Btn12m.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Btn12m.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Btn12m.Location = New System.Drawing.Point(45, 79)
        Me.Btn12m.Name = "Btn12m"
        Me.Btn12m.Size = New System.Drawing.Size(38, 30)
        Me.Btn12m.TabIndex = 0
        Me.Btn12m.Tag = "8"
        Me.Btn12m.Text = "24"
        Me.Btn12m.UseVisualStyleBackColor = False
        '
        'Btn15m
        '
        Me.Btn15m.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Btn15m.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Btn15m.Location = New System.Drawing.Point(4, 79)
        Me.Btn15m.Name = "Btn15m"
        Me.Btn15m.Size = New System.Drawing.Size(38, 30)
        Me.Btn15m.TabIndex = 0
        Me.Btn15m.Tag = "7"
        Me.Btn15m.Text = "21"
        Me.Btn15m.UseVisualStyleBackColor = False
        '
        'btn20m
        '
        Me.btn20m.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.btn20m.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.btn20m.Location = New System.Drawing.Point(45, 49)
        Me.btn20m.Name = "btn20m"
        Me.btn20m.Size = New System.Drawing.Size(38, 30)
        Me.btn20m.TabIndex = 0
        Me.btn20m.Tag = "5"
        Me.btn20m.Text = "14"
        Me.btn20m.UseVisualStyleBackColor = False
        '
        'Btn30m
        '
        Me.Btn30m.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Btn30m.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Btn30m.Location = New System.Drawing.Point(4, 49)
        Me.Btn30m.Name = "Btn30m"
        Me.Btn30m.Size = New System.Drawing.Size(38, 30)
        Me.Btn30m.TabIndex = 0
        Me.Btn30m.Tag = "4"
        Me.Btn30m.Text = "10"
        Me.Btn30m.UseVisualStyleBackColor = False
        '
        'Btn80m
        '
        Me.Btn80m.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Btn80m.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Btn80m.Location = New System.Drawing.Point(45, 19)
        Me.Btn80m.Name = "Btn80m"
        Me.Btn80m.Size = New System.Drawing.Size(38, 30)
        Me.Btn80m.TabIndex = 0
        Me.Btn80m.Tag = "2"
        Me.Btn80m.Text = "3.5"
        Me.Btn80m.UseVisualStyleBackColor = False
        '
        'btn160m
        '
        Me.btn160m.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.btn160m.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.btn160m.Location = New System.Drawing.Point(4, 19)
        Me.btn160m.Name = "btn160m"
        Me.btn160m.Size = New System.Drawing.Size(38, 30)
        Me.btn160m.TabIndex = 0
        Me.btn160m.Tag = "1"
        Me.btn160m.Text = "1.8"
        Me.btn160m.UseVisualStyleBackColor = False
        '
        'Rig2Base
        '
        Me.Rig2Base.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Rig2Base.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Rig2Base.Controls.Add(Me.Rig2TopPanel)
        Me.Rig2Base.Location = New System.Drawing.Point(318, 371)
        Me.Rig2Base.Name = "Rig2Base"
        Me.Rig2Base.Size = New System.Drawing.Size(299, 104)
        Me.Rig2Base.TabIndex = 167
        '
        'Rig2TopPanel
        '
        Me.Rig2TopPanel.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Rig2TopPanel.Controls.Add(Me.Lblstazionertx2)
        Me.Rig2TopPanel.Controls.Add(Me.Label59)
        Me.Rig2TopPanel.Controls.Add(Me.Label26)
        Me.Rig2TopPanel.Controls.Add(Me.LblSTATUSrig2)
        Me.Rig2TopPanel.Controls.Add(Me.LblVFOBrig2)
        Me.Rig2TopPanel.Controls.Add(Me.LblVFOARig2)
        Me.Rig2TopPanel.Controls.Add(Me.LblMODErig2)
        Me.Rig2TopPanel.Controls.Add(Me.Label36)
        Me.Rig2TopPanel.Controls.Add(Me.Label27)
        Me.Rig2TopPanel.Location = New System.Drawing.Point(3, 3)
        Me.Rig2TopPanel.Name = "Rig2TopPanel"
        Me.Rig2TopPanel.Size = New System.Drawing.Size(289, 93)
        Me.Rig2TopPanel.TabIndex = 0
        '
        'Lblstazionertx2
        '
        Me.Lblstazionertx2.AutoSize = True
        Me.Lblstazionertx2.BackColor = System.Drawing.Color.GreenYellow
        Me.Lblstazionertx2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lblstazionertx2.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Lblstazionertx2.Location = New System.Drawing.Point(183, 6)
        Me.Lblstazionertx2.Name = "Lblstazionertx2"
        Me.Lblstazionertx2.Size = New System.Drawing.Size(29, 13)
        Me.Lblstazionertx2.TabIndex = 137
        Me.Lblstazionertx2.Text = "RIG"
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.BackColor = System.Drawing.Color.Gold
        Me.Label59.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label59.ForeColor = System.Drawing.Color.Black
        Me.Label59.Location = New System.Drawing.Point(4, 71)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(59, 19)
        Me.Label59.TabIndex = 136
        Me.Label59.Text = "VFO B:"
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.Color.Gold
        Me.Label26.Font = New System.Drawing.Font("Tahoma", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.Black
        Me.Label26.Location = New System.Drawing.Point(4, 20)
        Me.Label26.Name = "Label26"
        Me.Label26.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label26.Size = New System.Drawing.Size(64, 33)
        Me.Label26.TabIndex = 135
        Me.Label26.Text = "VFO"
        '
        'LblSTATUSrig2
        '
        Me.LblSTATUSrig2.AutoSize = True
        Me.LblSTATUSrig2.BackColor = System.Drawing.Color.GreenYellow
        Me.LblSTATUSrig2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblSTATUSrig2.ForeColor = System.Drawing.Color.RoyalBlue
        Me.LblSTATUSrig2.Location = New System.Drawing.Point(87, 6)
        Me.LblSTATUSrig2.Name = "LblSTATUSrig2"
        Me.LblSTATUSrig2.Size = New System.Drawing.Size(30, 13)
        Me.LblSTATUSrig2.TabIndex = 134
        Me.LblSTATUSrig2.Text = "N/A"
        '
        'LblVFOBrig2
        '
        Me.LblVFOBrig2.AutoSize = True
        Me.LblVFOBrig2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblVFOBrig2.ForeColor = System.Drawing.Color.Red
        Me.LblVFOBrig2.Location = New System.Drawing.Point(82, 74)
        Me.LblVFOBrig2.Name = "LblVFOBrig2"
        Me.LblVFOBrig2.Size = New System.Drawing.Size(35, 15)
        Me.LblVFOBrig2.TabIndex = 133
        Me.LblVFOBrig2.Text = "0.00"
        '
        'LblVFOARig2
        '
        Me.LblVFOARig2.AutoSize = True
        Me.LblVFOARig2.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblVFOARig2.ForeColor = System.Drawing.Color.Red
        Me.LblVFOARig2.Location = New System.Drawing.Point(71, 22)
        Me.LblVFOARig2.Name = "LblVFOARig2"
        Me.LblVFOARig2.Size = New System.Drawing.Size(67, 31)
        Me.LblVFOARig2.TabIndex = 131
        Me.LblVFOARig2.Text = "0.00"
        '
        'LblMODErig2
        '
        Me.LblMODErig2.AutoSize = True
        Me.LblMODErig2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblMODErig2.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.LblMODErig2.Location = New System.Drawing.Point(177, 69)
        Me.LblMODErig2.Name = "LblMODErig2"
        Me.LblMODErig2.Size = New System.Drawing.Size(35, 20)
        Me.LblMODErig2.TabIndex = 130
        Me.LblMODErig2.Text = "N/A"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label36.Location = New System.Drawing.Point(218, 69)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(49, 20)
        Me.Label36.TabIndex = 129
        Me.Label36.Text = "Mode"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.BackColor = System.Drawing.Color.Gold
        Me.Label27.ForeColor = System.Drawing.Color.Black
        Me.Label27.Location = New System.Drawing.Point(4, 3)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(42, 15)
        Me.Label27.TabIndex = 92
        Me.Label27.Text = "RTX2"
        '
        'LblRXFRQrig2
        '
        Me.LblRXFRQrig2.AutoSize = True
        Me.LblRXFRQrig2.BackColor = System.Drawing.Color.Transparent
        Me.LblRXFRQrig2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblRXFRQrig2.ForeColor = System.Drawing.Color.Red
        Me.LblRXFRQrig2.Location = New System.Drawing.Point(846, 152)
        Me.LblRXFRQrig2.Name = "LblRXFRQrig2"
        Me.LblRXFRQrig2.Size = New System.Drawing.Size(35, 15)
        Me.LblRXFRQrig2.TabIndex = 132
        Me.LblRXFRQrig2.Text = "0.00"
        '
        'N1MMUDPTimer
        '
        Me.N1MMUDPTimer.Interval = 5000
        '
        'GroupBox6
        '
        Me.GroupBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox6.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.GroupBox6.Location = New System.Drawing.Point(5, 255)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(435, 78)
        Me.GroupBox6.TabIndex = 189
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Qso Previus with DX Station"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label2.Location = New System.Drawing.Point(14, 28)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(63, 15)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "OP Call :"
        '
        'txtOPCALL
        '
        Me.txtOPCALL.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.txtOPCALL.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtOPCALL.Location = New System.Drawing.Point(112, 25)
        Me.txtOPCALL.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtOPCALL.Name = "txtOPCALL"
        Me.txtOPCALL.Size = New System.Drawing.Size(107, 21)
        Me.txtOPCALL.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label3.Location = New System.Drawing.Point(229, 28)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(77, 15)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "OP NAME :"
        '
        'TXTOPNAME
        '
        Me.TXTOPNAME.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.TXTOPNAME.Location = New System.Drawing.Point(314, 25)
        Me.TXTOPNAME.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.TXTOPNAME.Name = "TXTOPNAME"
        Me.TXTOPNAME.Size = New System.Drawing.Size(137, 21)
        Me.TXTOPNAME.TabIndex = 1
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label13.Location = New System.Drawing.Point(379, 234)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(132, 15)
        Me.Label13.TabIndex = 0
        Me.Label13.Text = "DX GRID SQUARE :"
        '
        'TXTGRIDSQUARE
        '
        Me.TXTGRIDSQUARE.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.TXTGRIDSQUARE.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TXTGRIDSQUARE.Location = New System.Drawing.Point(516, 232)
        Me.TXTGRIDSQUARE.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.TXTGRIDSQUARE.Name = "TXTGRIDSQUARE"
        Me.TXTGRIDSQUARE.Size = New System.Drawing.Size(97, 21)
        Me.TXTGRIDSQUARE.TabIndex = 1
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label16.Location = New System.Drawing.Point(376, 86)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(78, 15)
        Me.Label16.TabIndex = 0
        Me.Label16.Text = "TIME OFF :"
        '
        'TxtTimeON
        '
        Me.TxtTimeON.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.TxtTimeON.Location = New System.Drawing.Point(459, 56)
        Me.TxtTimeON.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.TxtTimeON.Name = "TxtTimeON"
        Me.TxtTimeON.Size = New System.Drawing.Size(84, 21)
        Me.TxtTimeON.TabIndex = 1
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label18.Location = New System.Drawing.Point(373, 153)
        Me.Label18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(109, 15)
        Me.Label18.TabIndex = 0
        Me.Label18.Text = "QSO DATE OFF:"
        '
        'TxtTimeOFF
        '
        Me.TxtTimeOFF.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.TxtTimeOFF.Location = New System.Drawing.Point(459, 82)
        Me.TxtTimeOFF.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.TxtTimeOFF.Name = "TxtTimeOFF"
        Me.TxtTimeOFF.Size = New System.Drawing.Size(84, 21)
        Me.TxtTimeOFF.TabIndex = 1
        '
        'TxtQSOdataOFF
        '
        Me.TxtQSOdataOFF.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.TxtQSOdataOFF.Location = New System.Drawing.Point(485, 150)
        Me.TxtQSOdataOFF.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.TxtQSOdataOFF.Name = "TxtQSOdataOFF"
        Me.TxtQSOdataOFF.Size = New System.Drawing.Size(128, 21)
        Me.TxtQSOdataOFF.TabIndex = 1
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label14.Location = New System.Drawing.Point(376, 208)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(133, 15)
        Me.Label14.TabIndex = 0
        Me.Label14.Text = "MY GRID SQUARE :"
        '
        'TXTMYGRIDSQUARE
        '
        Me.TXTMYGRIDSQUARE.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.TXTMYGRIDSQUARE.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TXTMYGRIDSQUARE.Location = New System.Drawing.Point(516, 205)
        Me.TXTMYGRIDSQUARE.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.TXTMYGRIDSQUARE.Name = "TXTMYGRIDSQUARE"
        Me.TXTMYGRIDSQUARE.Size = New System.Drawing.Size(97, 21)
        Me.TXTMYGRIDSQUARE.TabIndex = 1
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label15.Location = New System.Drawing.Point(385, 181)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(97, 15)
        Me.Label15.TabIndex = 0
        Me.Label15.Text = "MY CALSIGN :"
        '
        'TXTMYCalsign
        '
        Me.TXTMYCalsign.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.TXTMYCalsign.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TXTMYCalsign.Location = New System.Drawing.Point(485, 178)
        Me.TXTMYCalsign.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.TXTMYCalsign.Name = "TXTMYCalsign"
        Me.TXTMYCalsign.Size = New System.Drawing.Size(130, 21)
        Me.TXTMYCalsign.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label4.Location = New System.Drawing.Point(14, 59)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(75, 15)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "CQ ZONE :"
        '
        'TXTCQZONE
        '
        Me.TXTCQZONE.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.TXTCQZONE.Location = New System.Drawing.Point(112, 56)
        Me.TXTCQZONE.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.TXTCQZONE.Name = "TXTCQZONE"
        Me.TXTCQZONE.Size = New System.Drawing.Size(68, 21)
        Me.TXTCQZONE.TabIndex = 1
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label6.Location = New System.Drawing.Point(14, 89)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(82, 15)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "RST SENT :"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label5.Location = New System.Drawing.Point(198, 63)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(78, 15)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "ITU ZONE :"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label8.Location = New System.Drawing.Point(14, 119)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(56, 15)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "MODE :"
        '
        'TXTRSTSENT
        '
        Me.TXTRSTSENT.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.TXTRSTSENT.Location = New System.Drawing.Point(112, 86)
        Me.TXTRSTSENT.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.TXTRSTSENT.Name = "TXTRSTSENT"
        Me.TXTRSTSENT.Size = New System.Drawing.Size(68, 21)
        Me.TXTRSTSENT.TabIndex = 1
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label10.Location = New System.Drawing.Point(14, 149)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(62, 15)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "FreqID : "
        '
        'TXTITUZONE
        '
        Me.TXTITUZONE.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.TXTITUZONE.Location = New System.Drawing.Point(298, 59)
        Me.TXTITUZONE.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.TXTITUZONE.Name = "TXTITUZONE"
        Me.TXTITUZONE.Size = New System.Drawing.Size(68, 21)
        Me.TXTITUZONE.TabIndex = 1
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label12.Location = New System.Drawing.Point(14, 179)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(49, 15)
        Me.Label12.TabIndex = 0
        Me.Label12.Text = "Note : "
        '
        'ButtonEXIT
        '
        Me.ButtonEXIT.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.ButtonEXIT.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.ButtonEXIT.Image = CType(resources.GetObject("ButtonEXIT.Image"), System.Drawing.Image)
        Me.ButtonEXIT.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonEXIT.Location = New System.Drawing.Point(646, 292)
        Me.ButtonEXIT.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.ButtonEXIT.Name = "ButtonEXIT"
        Me.ButtonEXIT.Size = New System.Drawing.Size(80, 29)
        Me.ButtonEXIT.TabIndex = 1
        Me.ButtonEXIT.Text = "EXIT"
        Me.ButtonEXIT.UseVisualStyleBackColor = False
        '
        'TXTMODE
        '
        Me.TXTMODE.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.TXTMODE.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TXTMODE.Location = New System.Drawing.Point(112, 116)
        Me.TXTMODE.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.TXTMODE.Name = "TXTMODE"
        Me.TXTMODE.Size = New System.Drawing.Size(68, 21)
        Me.TXTMODE.TabIndex = 1
        '
        'TXTFreqID
        '
        Me.TXTFreqID.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.TXTFreqID.Location = New System.Drawing.Point(112, 146)
        Me.TXTFreqID.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.TXTFreqID.Name = "TXTFreqID"
        Me.TXTFreqID.Size = New System.Drawing.Size(107, 21)
        Me.TXTFreqID.TabIndex = 1
        '
        'TXTNote
        '
        Me.TXTNote.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.TXTNote.Location = New System.Drawing.Point(112, 173)
        Me.TXTNote.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.TXTNote.Multiline = True
        Me.TXTNote.Name = "TXTNote"
        Me.TXTNote.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TXTNote.Size = New System.Drawing.Size(255, 81)
        Me.TXTNote.TabIndex = 1
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label7.Location = New System.Drawing.Point(193, 89)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(83, 15)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "RST RCVD :"
        '
        'TXTRSTRCVD
        '
        Me.TXTRSTRCVD.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.TXTRSTRCVD.Location = New System.Drawing.Point(298, 89)
        Me.TXTRSTRCVD.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.TXTRSTRCVD.Name = "TXTRSTRCVD"
        Me.TXTRSTRCVD.Size = New System.Drawing.Size(68, 21)
        Me.TXTRSTRCVD.TabIndex = 1
        '
        'btnSave
        '
        Me.btnSave.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.btnSave.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.btnSave.Image = CType(resources.GetObject("btnSave.Image"), System.Drawing.Image)
        Me.btnSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSave.Location = New System.Drawing.Point(467, 292)
        Me.btnSave.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(80, 29)
        Me.btnSave.TabIndex = 1
        Me.btnSave.Text = "Save"
        Me.btnSave.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label9.Location = New System.Drawing.Point(193, 119)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(88, 15)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "SUB MODE :"
        '
        'TXTSUBMODE
        '
        Me.TXTSUBMODE.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.TXTSUBMODE.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TXTSUBMODE.Location = New System.Drawing.Point(298, 119)
        Me.TXTSUBMODE.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.TXTSUBMODE.Name = "TXTSUBMODE"
        Me.TXTSUBMODE.Size = New System.Drawing.Size(68, 21)
        Me.TXTSUBMODE.TabIndex = 1
        '
        'btnRefresh
        '
        Me.btnRefresh.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.btnRefresh.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.btnRefresh.Image = CType(resources.GetObject("btnRefresh.Image"), System.Drawing.Image)
        Me.btnRefresh.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRefresh.Location = New System.Drawing.Point(553, 292)
        Me.btnRefresh.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(80, 29)
        Me.btnRefresh.TabIndex = 1
        Me.btnRefresh.Text = "Refresh"
        Me.btnRefresh.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnRefresh.UseVisualStyleBackColor = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label11.Location = New System.Drawing.Point(229, 149)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(52, 15)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = "BAND :"
        '
        'LblUTC
        '
        Me.LblUTC.AutoSize = True
        Me.LblUTC.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LblUTC.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.LblUTC.Location = New System.Drawing.Point(531, 260)
        Me.LblUTC.Name = "LblUTC"
        Me.LblUTC.Size = New System.Drawing.Size(73, 19)
        Me.LblUTC.TabIndex = 154
        Me.LblUTC.Text = "Label11"
        '
        'TXTBAND
        '
        Me.TXTBAND.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.TXTBAND.Location = New System.Drawing.Point(298, 146)
        Me.TXTBAND.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.TXTBAND.Name = "TXTBAND"
        Me.TXTBAND.Size = New System.Drawing.Size(69, 21)
        Me.TXTBAND.TabIndex = 1
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label37.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label37.Location = New System.Drawing.Point(471, 260)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(54, 19)
        Me.Label37.TabIndex = 155
        Me.Label37.Text = "UTC :"
        '
        'BtnCallLookup
        '
        Me.BtnCallLookup.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.BtnCallLookup.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnCallLookup.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.BtnCallLookup.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnCallLookup.Location = New System.Drawing.Point(17, 208)
        Me.BtnCallLookup.Name = "BtnCallLookup"
        Me.BtnCallLookup.Size = New System.Drawing.Size(79, 37)
        Me.BtnCallLookup.TabIndex = 162
        Me.BtnCallLookup.Text = "Lookup"
        Me.BtnCallLookup.UseVisualStyleBackColor = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.GroupBox7)
        Me.GroupBox3.Controls.Add(Me.Label17)
        Me.GroupBox3.Controls.Add(Me.cmbeQSLRcvd)
        Me.GroupBox3.Controls.Add(Me.cmbeQSLSent)
        Me.GroupBox3.Controls.Add(Me.cmbeQSLSend)
        Me.GroupBox3.Controls.Add(Me.cmbLOTWRcvd)
        Me.GroupBox3.Controls.Add(Me.cmbLOTWSent)
        Me.GroupBox3.Controls.Add(Me.cmbLOTWSend)
        Me.GroupBox3.Controls.Add(Me.cmbQSLCRcvd)
        Me.GroupBox3.Controls.Add(Me.cmbQSLCSent)
        Me.GroupBox3.Controls.Add(Me.cmbQSLCSend)
        Me.GroupBox3.Controls.Add(Me.Label60)
        Me.GroupBox3.Controls.Add(Me.Label62)
        Me.GroupBox3.Controls.Add(Me.Label63)
        Me.GroupBox3.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.GroupBox3.Location = New System.Drawing.Point(550, 8)
        Me.GroupBox3.Margin = New System.Windows.Forms.Padding(0)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Padding = New System.Windows.Forms.Padding(0)
        Me.GroupBox3.Size = New System.Drawing.Size(182, 108)
        Me.GroupBox3.TabIndex = 182
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "QSL Status"
        '
        'GroupBox7
        '
        Me.GroupBox7.Location = New System.Drawing.Point(70, 111)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(103, 64)
        Me.GroupBox7.TabIndex = 190
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "GroupBox7"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(2, 80)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(46, 15)
        Me.Label17.TabIndex = 15
        Me.Label17.Text = "eQSL:"
        '
        'cmbeQSLRcvd
        '
        Me.cmbeQSLRcvd.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.cmbeQSLRcvd.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.cmbeQSLRcvd.FormattingEnabled = True
        Me.cmbeQSLRcvd.Items.AddRange(New Object() {"N", "Y"})
        Me.cmbeQSLRcvd.Location = New System.Drawing.Point(140, 80)
        Me.cmbeQSLRcvd.Name = "cmbeQSLRcvd"
        Me.cmbeQSLRcvd.Size = New System.Drawing.Size(37, 23)
        Me.cmbeQSLRcvd.TabIndex = 14
        '
        'cmbeQSLSent
        '
        Me.cmbeQSLSent.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.cmbeQSLSent.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.cmbeQSLSent.FormattingEnabled = True
        Me.cmbeQSLSent.Items.AddRange(New Object() {"N", "Y"})
        Me.cmbeQSLSent.Location = New System.Drawing.Point(97, 80)
        Me.cmbeQSLSent.Name = "cmbeQSLSent"
        Me.cmbeQSLSent.Size = New System.Drawing.Size(37, 23)
        Me.cmbeQSLSent.TabIndex = 13
        '
        'cmbeQSLSend
        '
        Me.cmbeQSLSend.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.cmbeQSLSend.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.cmbeQSLSend.FormattingEnabled = True
        Me.cmbeQSLSend.Items.AddRange(New Object() {"N", "Y"})
        Me.cmbeQSLSend.Location = New System.Drawing.Point(52, 80)
        Me.cmbeQSLSend.Name = "cmbeQSLSend"
        Me.cmbeQSLSend.Size = New System.Drawing.Size(37, 23)
        Me.cmbeQSLSend.TabIndex = 12
        '
        'cmbLOTWRcvd
        '
        Me.cmbLOTWRcvd.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.cmbLOTWRcvd.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.cmbLOTWRcvd.FormattingEnabled = True
        Me.cmbLOTWRcvd.Items.AddRange(New Object() {"N", "Y"})
        Me.cmbLOTWRcvd.Location = New System.Drawing.Point(140, 55)
        Me.cmbLOTWRcvd.Name = "cmbLOTWRcvd"
        Me.cmbLOTWRcvd.Size = New System.Drawing.Size(37, 23)
        Me.cmbLOTWRcvd.TabIndex = 11
        '
        'cmbLOTWSent
        '
        Me.cmbLOTWSent.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.cmbLOTWSent.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.cmbLOTWSent.FormattingEnabled = True
        Me.cmbLOTWSent.Items.AddRange(New Object() {"N", "Y"})
        Me.cmbLOTWSent.Location = New System.Drawing.Point(97, 55)
        Me.cmbLOTWSent.Name = "cmbLOTWSent"
        Me.cmbLOTWSent.Size = New System.Drawing.Size(37, 23)
        Me.cmbLOTWSent.TabIndex = 10
        '
        'cmbLOTWSend
        '
        Me.cmbLOTWSend.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.cmbLOTWSend.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.cmbLOTWSend.FormattingEnabled = True
        Me.cmbLOTWSend.Items.AddRange(New Object() {"N", "Y"})
        Me.cmbLOTWSend.Location = New System.Drawing.Point(52, 55)
        Me.cmbLOTWSend.Name = "cmbLOTWSend"
        Me.cmbLOTWSend.Size = New System.Drawing.Size(37, 23)
        Me.cmbLOTWSend.TabIndex = 9
        '
        'cmbQSLCRcvd
        '
        Me.cmbQSLCRcvd.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.cmbQSLCRcvd.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.cmbQSLCRcvd.FormattingEnabled = True
        Me.cmbQSLCRcvd.Items.AddRange(New Object() {"N", "Y"})
        Me.cmbQSLCRcvd.Location = New System.Drawing.Point(139, 30)
        Me.cmbQSLCRcvd.Name = "cmbQSLCRcvd"
        Me.cmbQSLCRcvd.Size = New System.Drawing.Size(37, 23)
        Me.cmbQSLCRcvd.TabIndex = 8
        '
        'cmbQSLCSent
        '
        Me.cmbQSLCSent.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.cmbQSLCSent.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.cmbQSLCSent.FormattingEnabled = True
        Me.cmbQSLCSent.Items.AddRange(New Object() {"N", "Y"})
        Me.cmbQSLCSent.Location = New System.Drawing.Point(96, 30)
        Me.cmbQSLCSent.Name = "cmbQSLCSent"
        Me.cmbQSLCSent.Size = New System.Drawing.Size(37, 23)
        Me.cmbQSLCSent.TabIndex = 7
        '
        'cmbQSLCSend
        '
        Me.cmbQSLCSend.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.cmbQSLCSend.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.cmbQSLCSend.FormattingEnabled = True
        Me.cmbQSLCSend.Items.AddRange(New Object() {"N", "Y"})
        Me.cmbQSLCSend.Location = New System.Drawing.Point(52, 30)
        Me.cmbQSLCSend.Name = "cmbQSLCSend"
        Me.cmbQSLCSend.Size = New System.Drawing.Size(37, 23)
        Me.cmbQSLCSend.TabIndex = 6
        '
        'Label60
        '
        Me.Label60.Location = New System.Drawing.Point(37, 14)
        Me.Label60.Margin = New System.Windows.Forms.Padding(0)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(136, 13)
        Me.Label60.TabIndex = 5
        Me.Label60.Text = "     Snd     Snt     Rcv"
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Location = New System.Drawing.Point(3, 55)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(41, 15)
        Me.Label62.TabIndex = 1
        Me.Label62.Text = "Lotw:"
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Location = New System.Drawing.Point(2, 30)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(41, 15)
        Me.Label63.TabIndex = 0
        Me.Label63.Text = "Card:"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label19)
        Me.GroupBox4.Controls.Add(Me.LBLaNTENNA)
        Me.GroupBox4.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.GroupBox4.Location = New System.Drawing.Point(620, 189)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(112, 49)
        Me.GroupBox4.TabIndex = 183
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "RTX1 antenna "
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(6, 25)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(0, 15)
        Me.Label19.TabIndex = 167
        '
        'LBLaNTENNA
        '
        Me.LBLaNTENNA.AutoSize = True
        Me.LBLaNTENNA.Location = New System.Drawing.Point(15, 24)
        Me.LBLaNTENNA.Name = "LBLaNTENNA"
        Me.LBLaNTENNA.Size = New System.Drawing.Size(59, 15)
        Me.LBLaNTENNA.TabIndex = 166
        Me.LBLaNTENNA.Text = "Antenna"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.LblAntenna2)
        Me.GroupBox5.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.GroupBox5.Location = New System.Drawing.Point(620, 238)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(112, 49)
        Me.GroupBox5.TabIndex = 184
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "RTX2 antenna"
        '
        'LblAntenna2
        '
        Me.LblAntenna2.AutoSize = True
        Me.LblAntenna2.Location = New System.Drawing.Point(15, 23)
        Me.LblAntenna2.Name = "LblAntenna2"
        Me.LblAntenna2.Size = New System.Drawing.Size(59, 15)
        Me.LblAntenna2.TabIndex = 167
        Me.LblAntenna2.Text = "Antenna"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label1.Location = New System.Drawing.Point(399, 128)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(83, 15)
        Me.Label1.TabIndex = 185
        Me.Label1.Text = "QSO DATE :"
        '
        'txtQSODATE
        '
        Me.txtQSODATE.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.txtQSODATE.Location = New System.Drawing.Point(485, 122)
        Me.txtQSODATE.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtQSODATE.Name = "txtQSODATE"
        Me.txtQSODATE.Size = New System.Drawing.Size(128, 21)
        Me.txtQSODATE.TabIndex = 186
        '
        'btnTimeOn
        '
        Me.btnTimeOn.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.btnTimeOn.Location = New System.Drawing.Point(376, 56)
        Me.btnTimeOn.Margin = New System.Windows.Forms.Padding(1)
        Me.btnTimeOn.Name = "btnTimeOn"
        Me.btnTimeOn.Size = New System.Drawing.Size(81, 24)
        Me.btnTimeOn.TabIndex = 187
        Me.btnTimeOn.Text = "TIME ON :"
        Me.btnTimeOn.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.btnTimeOn.UseVisualStyleBackColor = True
        '
        'rtfQsoBefore
        '
        Me.rtfQsoBefore.BackColor = System.Drawing.Color.Gold
        Me.rtfQsoBefore.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.rtfQsoBefore.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtfQsoBefore.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.rtfQsoBefore.Location = New System.Drawing.Point(10, 274)
        Me.rtfQsoBefore.Name = "rtfQsoBefore"
        Me.rtfQsoBefore.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.rtfQsoBefore.Size = New System.Drawing.Size(424, 53)
        Me.rtfQsoBefore.TabIndex = 188
        Me.rtfQsoBefore.Text = ""
        Me.rtfQsoBefore.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.GroupBox8)
        Me.GroupBox1.Controls.Add(Me.rtfQsoBefore)
        Me.GroupBox1.Controls.Add(Me.btnTimeOn)
        Me.GroupBox1.Controls.Add(Me.txtQSODATE)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.GroupBox5)
        Me.GroupBox1.Controls.Add(Me.GroupBox4)
        Me.GroupBox1.Controls.Add(Me.GroupBox3)
        Me.GroupBox1.Controls.Add(Me.BtnCallLookup)
        Me.GroupBox1.Controls.Add(Me.Label37)
        Me.GroupBox1.Controls.Add(Me.TXTBAND)
        Me.GroupBox1.Controls.Add(Me.LblUTC)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.btnRefresh)
        Me.GroupBox1.Controls.Add(Me.TXTSUBMODE)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.btnSave)
        Me.GroupBox1.Controls.Add(Me.TXTRSTRCVD)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.TXTNote)
        Me.GroupBox1.Controls.Add(Me.TXTFreqID)
        Me.GroupBox1.Controls.Add(Me.TXTMODE)
        Me.GroupBox1.Controls.Add(Me.ButtonEXIT)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.TXTITUZONE)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.TXTRSTSENT)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.TXTCQZONE)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.TXTMYCalsign)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.TXTMYGRIDSQUARE)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.TxtQSOdataOFF)
        Me.GroupBox1.Controls.Add(Me.TxtTimeOFF)
        Me.GroupBox1.Controls.Add(Me.Label18)
        Me.GroupBox1.Controls.Add(Me.TxtTimeON)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.TXTGRIDSQUARE)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.TXTOPNAME)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.txtOPCALL)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.GroupBox6)
        Me.GroupBox1.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.GroupBox1.Location = New System.Drawing.Point(7, 27)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.GroupBox1.Size = New System.Drawing.Size(739, 339)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = " Ham Radio Information "
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.Label22)
        Me.GroupBox8.Controls.Add(Me.Label21)
        Me.GroupBox8.Controls.Add(Me.Label20)
        Me.GroupBox8.Controls.Add(Me.cmbQRZRcvd)
        Me.GroupBox8.Controls.Add(Me.cmbQRZSent)
        Me.GroupBox8.Controls.Add(Me.cmbQRZSend)
        Me.GroupBox8.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.GroupBox8.Location = New System.Drawing.Point(620, 117)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(112, 67)
        Me.GroupBox8.TabIndex = 190
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "QRZ Status"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(79, 17)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(30, 15)
        Me.Label22.TabIndex = 11
        Me.Label22.Text = "Rcv"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(44, 17)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(28, 15)
        Me.Label21.TabIndex = 10
        Me.Label21.Text = "Snt"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(2, 17)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(32, 15)
        Me.Label20.TabIndex = 9
        Me.Label20.Text = "Snd"
        '
        'cmbQRZRcvd
        '
        Me.cmbQRZRcvd.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.cmbQRZRcvd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbQRZRcvd.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.cmbQRZRcvd.FormattingEnabled = True
        Me.cmbQRZRcvd.Items.AddRange(New Object() {"N", "Y"})
        Me.cmbQRZRcvd.Location = New System.Drawing.Point(79, 37)
        Me.cmbQRZRcvd.Name = "cmbQRZRcvd"
        Me.cmbQRZRcvd.Size = New System.Drawing.Size(30, 21)
        Me.cmbQRZRcvd.TabIndex = 8
        '
        'cmbQRZSent
        '
        Me.cmbQRZSent.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.cmbQRZSent.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbQRZSent.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.cmbQRZSent.FormattingEnabled = True
        Me.cmbQRZSent.Items.AddRange(New Object() {"N", "Y"})
        Me.cmbQRZSent.Location = New System.Drawing.Point(42, 37)
        Me.cmbQRZSent.Name = "cmbQRZSent"
        Me.cmbQRZSent.Size = New System.Drawing.Size(30, 21)
        Me.cmbQRZSent.TabIndex = 7
        '
        'cmbQRZSend
        '
        Me.cmbQRZSend.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.cmbQRZSend.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbQRZSend.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.cmbQRZSend.FormattingEnabled = True
        Me.cmbQRZSend.Items.AddRange(New Object() {"N", "Y"})
        Me.cmbQRZSend.Location = New System.Drawing.Point(4, 37)
        Me.cmbQRZSend.Name = "cmbQRZSend"
        Me.cmbQRZSend.Size = New System.Drawing.Size(30, 21)
        Me.cmbQRZSend.TabIndex = 6
        '
        'CheckforUpdate
        '
        Me.CheckforUpdate.Interval = 1000
        '
        'TimerMode
        '
        Me.TimerMode.Enabled = True
        Me.TimerMode.Interval = 2000
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.GMapControl2)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.GroupBox2.Location = New System.Drawing.Point(754, 29)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(465, 306)
        Me.GroupBox2.TabIndex = 165
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "MapJALNEREL"
        '
        'GMapControl2
        '
        Me.GMapControl2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.GMapControl2.BackColor = System.Drawing.SystemColors.Control
        Me.GMapControl2.Bearing = 0!
        Me.GMapControl2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.GMapControl2.CanDragMap = True
        Me.GMapControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GMapControl2.EmptyTileColor = System.Drawing.Color.Navy
        Me.GMapControl2.ForeColor = System.Drawing.Color.Black
        Me.GMapControl2.GrayScaleMode = False
        Me.GMapControl2.HelperLineOption = GMap.NET.WindowsForms.HelperLineOptions.DontShowHelperLines
        Me.GMapControl2.LevelsKeepInMemory = 5
        Me.GMapControl2.Location = New System.Drawing.Point(3, 14)
        Me.GMapControl2.MarkersEnabled = True
        Me.GMapControl2.MaxZoom = 50
        Me.GMapControl2.MinZoom = 0
        Me.GMapControl2.MouseWheelZoomEnabled = True
        Me.GMapControl2.MouseWheelZoomType = GMap.NET.MouseWheelZoomType.MousePositionWithoutCenter
        Me.GMapControl2.Name = "GMapControl2"
        Me.GMapControl2.NegativeMode = False
        Me.GMapControl2.PolygonsEnabled = False
        Me.GMapControl2.RetryLoadTile = 0
        Me.GMapControl2.RoutesEnabled = True
        Me.GMapControl2.ScaleMode = GMap.NET.WindowsForms.ScaleModes.ScaleUp
        Me.GMapControl2.SelectedAreaFillColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(65, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.GMapControl2.ShowTileGridLines = False
        Me.GMapControl2.Size = New System.Drawing.Size(459, 289)
        Me.GMapControl2.TabIndex = 14
        Me.GMapControl2.Zoom = 2.0R
        '
        'HRDLogNETToolStripMenuItem
        '
        Me.HRDLogNETToolStripMenuItem.Name = "HRDLogNETToolStripMenuItem"
        Me.HRDLogNETToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.HRDLogNETToolStripMenuItem.Text = "HRDLog.NET"
        '
        'NewLogSQLite
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.ClientSize = New System.Drawing.Size(1224, 530)
        Me.Controls.Add(Me.Rig2Base)
        Me.Controls.Add(Me.Band)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.ComboBox1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.ComboBox2)
        Me.Controls.Add(Me.LblRXFRQrig2)
        Me.Controls.Add(Me.LblTRXFRQrig2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Rig1Base)
        Me.Controls.Add(Me.LblTXFRQRig1)
        Me.Controls.Add(Me.LblRXFRQRig1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.mnuImportADIF)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Panel5)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.mnuImportADIF
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Name = "NewLogSQLite"
        Me.Text = "NewLog by N0CALL"
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Rig1Base.ResumeLayout(False)
        Me.Rig1TopPanel.ResumeLayout(False)
        Me.Rig1TopPanel.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.mnuImportADIF.ResumeLayout(False)
        Me.mnuImportADIF.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Band.ResumeLayout(False)
        Me.Rig2Base.ResumeLayout(False)
        Me.Rig2TopPanel.ResumeLayout(False)
        Me.Rig2TopPanel.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
