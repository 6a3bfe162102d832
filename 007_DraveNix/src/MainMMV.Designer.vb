Partial Class MainMMV
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainMMV))
        Me.MMVARI = New AxMMVARILib.AxMMVARI()
        Me.BtnTX = New AxMMVARILib.AxXMMVBtn()
        Me.BtnTXOFF = New AxMMVARILib.AxXMMVBtn()
        Me.CBMode = New System.Windows.Forms.ComboBox()
        Me.BtnBPF0 = New AxMMVARILib.AxXMMVBtn()
        Me.BtnBPF1 = New AxMMVARILib.AxXMMVBtn()
        Me.BtnBPF2 = New AxMMVARILib.AxXMMVBtn()
        Me.BtnBPF3 = New AxMMVARILib.AxXMMVBtn()
        Me.CBRX = New System.Windows.Forms.ComboBox()
        Me.CBTX = New System.Windows.Forms.ComboBox()
        Me.CBSpeed = New System.Windows.Forms.ComboBox()
        Me.BtnAFC = New AxMMVARILib.AxXMMVBtn()
        Me.BtnNET = New AxMMVARILib.AxXMMVBtn()
        Me.RXWindow = New System.Windows.Forms.RichTextBox()
        Me.XMMVLvl = New AxMMVARILib.AxXMMVLvl()
        Me.XMMVView = New AxMMVARILib.AxXMMVView()
        Me.TXWindow = New System.Windows.Forms.RichTextBox()
        Me.txtMode = New System.Windows.Forms.TextBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnSetup = New AxMMVARILib.AxXMMVBtn()
        Me.BtnCliaer = New System.Windows.Forms.Button()
        Me.BtnCliarRX = New System.Windows.Forms.Button()
        Me.BtnMacro12 = New System.Windows.Forms.Button()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.BtnMacro8 = New System.Windows.Forms.Button()
        Me.BtnMacro1 = New System.Windows.Forms.Button()
        Me.BtnMacro2 = New System.Windows.Forms.Button()
        Me.BtnMacro3 = New System.Windows.Forms.Button()
        Me.BtnMacro4 = New System.Windows.Forms.Button()
        Me.BtnMacro5 = New System.Windows.Forms.Button()
        Me.BtnMacro6 = New System.Windows.Forms.Button()
        Me.BtnMacro7 = New System.Windows.Forms.Button()
        Me.BtnMacro11 = New System.Windows.Forms.Button()
        Me.BtnMacro9 = New System.Windows.Forms.Button()
        Me.BtnMacro10 = New System.Windows.Forms.Button()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.mnuFFT = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFFTType = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFFTType1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFFTType2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFFTType3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFFTType4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFFTScale = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFFTScaleType0 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFFTScaleType1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAutoCQ = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEnableAutoCQ = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSetAutoCQTime = New System.Windows.Forms.ToolStripMenuItem()
        Me.MMVARIScaleTimer = New System.Windows.Forms.Timer(Me.components)
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.Label = New System.Windows.Forms.ToolStripStatusLabel()
        Me.LTiming = New System.Windows.Forms.ToolStripStatusLabel()
        Me.mnuRXWindowRtClick = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuCMCall = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCMName = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCMRSTRcvd = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCMCQZone = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCMITUZone = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCMGridSquare = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCMState_Prov = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCMRcvdNr = New System.Windows.Forms.ToolStripMenuItem()
        Me.AutoCQTimer = New System.Windows.Forms.Timer(Me.components)
        CType(Me.MMVARI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BtnTX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BtnTXOFF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BtnBPF0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BtnBPF1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BtnBPF2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BtnBPF3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BtnAFC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BtnNET, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XMMVLvl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XMMVView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnSetup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.mnuRXWindowRtClick.SuspendLayout()
        Me.SuspendLayout()
        '
        'MMVARI
        '
        Me.MMVARI.Enabled = True
        Me.MMVARI.Location = New System.Drawing.Point(841, 526)
        Me.MMVARI.Name = "MMVARI"
        Me.MMVARI.OcxState = CType(resources.GetObject("MMVARI.OcxState"), System.Windows.Forms.AxHost.State)
        Me.MMVARI.Size = New System.Drawing.Size(24, 23)
        Me.MMVARI.TabIndex = 0
        '
        'BtnTX
        '
        Me.BtnTX.Enabled = True
        Me.BtnTX.Location = New System.Drawing.Point(2, 30)
        Me.BtnTX.Name = "BtnTX"
        Me.BtnTX.OcxState = CType(resources.GetObject("BtnTX.OcxState"), System.Windows.Forms.AxHost.State)
        Me.BtnTX.Size = New System.Drawing.Size(69, 24)
        Me.BtnTX.TabIndex = 1
        '
        'BtnTXOFF
        '
        Me.BtnTXOFF.Enabled = True
        Me.BtnTXOFF.Location = New System.Drawing.Point(2, 56)
        Me.BtnTXOFF.Name = "BtnTXOFF"
        Me.BtnTXOFF.OcxState = CType(resources.GetObject("BtnTXOFF.OcxState"), System.Windows.Forms.AxHost.State)
        Me.BtnTXOFF.Size = New System.Drawing.Size(69, 24)
        Me.BtnTXOFF.TabIndex = 2
        '
        'CBMode
        '
        Me.CBMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CBMode.FormattingEnabled = True
        Me.CBMode.Location = New System.Drawing.Point(2, 82)
        Me.CBMode.Name = "CBMode"
        Me.CBMode.Size = New System.Drawing.Size(69, 24)
        Me.CBMode.TabIndex = 3
        '
        'BtnBPF0
        '
        Me.BtnBPF0.Enabled = True
        Me.BtnBPF0.Location = New System.Drawing.Point(4, 380)
        Me.BtnBPF0.Name = "BtnBPF0"
        Me.BtnBPF0.OcxState = CType(resources.GetObject("BtnBPF0.OcxState"), System.Windows.Forms.AxHost.State)
        Me.BtnBPF0.Size = New System.Drawing.Size(29, 20)
        Me.BtnBPF0.TabIndex = 4
        Me.BtnBPF0.Tag = "0"
        '
        'BtnBPF1
        '
        Me.BtnBPF1.Enabled = True
        Me.BtnBPF1.Location = New System.Drawing.Point(39, 380)
        Me.BtnBPF1.Name = "BtnBPF1"
        Me.BtnBPF1.OcxState = CType(resources.GetObject("BtnBPF1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.BtnBPF1.Size = New System.Drawing.Size(29, 20)
        Me.BtnBPF1.TabIndex = 5
        Me.BtnBPF1.Tag = "1"
        '
        'BtnBPF2
        '
        Me.BtnBPF2.Enabled = True
        Me.BtnBPF2.Location = New System.Drawing.Point(75, 380)
        Me.BtnBPF2.Name = "BtnBPF2"
        Me.BtnBPF2.OcxState = CType(resources.GetObject("BtnBPF2.OcxState"), System.Windows.Forms.AxHost.State)
        Me.BtnBPF2.Size = New System.Drawing.Size(29, 20)
        Me.BtnBPF2.TabIndex = 6
        Me.BtnBPF2.Tag = "2"
        '
        'BtnBPF3
        '
        Me.BtnBPF3.Enabled = True
        Me.BtnBPF3.Location = New System.Drawing.Point(108, 380)
        Me.BtnBPF3.Name = "BtnBPF3"
        Me.BtnBPF3.OcxState = CType(resources.GetObject("BtnBPF3.OcxState"), System.Windows.Forms.AxHost.State)
        Me.BtnBPF3.Size = New System.Drawing.Size(29, 20)
        Me.BtnBPF3.TabIndex = 7
        Me.BtnBPF3.Tag = "3"
        '
        'CBRX
        '
        Me.CBRX.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CBRX.FormattingEnabled = True
        Me.CBRX.Location = New System.Drawing.Point(77, 29)
        Me.CBRX.Name = "CBRX"
        Me.CBRX.Size = New System.Drawing.Size(69, 24)
        Me.CBRX.TabIndex = 8
        '
        'CBTX
        '
        Me.CBTX.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CBTX.FormattingEnabled = True
        Me.CBTX.Location = New System.Drawing.Point(77, 55)
        Me.CBTX.Name = "CBTX"
        Me.CBTX.Size = New System.Drawing.Size(69, 24)
        Me.CBTX.TabIndex = 9
        '
        'CBSpeed
        '
        Me.CBSpeed.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CBSpeed.FormattingEnabled = True
        Me.CBSpeed.Location = New System.Drawing.Point(77, 81)
        Me.CBSpeed.Name = "CBSpeed"
        Me.CBSpeed.Size = New System.Drawing.Size(69, 24)
        Me.CBSpeed.TabIndex = 10
        '
        'BtnAFC
        '
        Me.BtnAFC.Enabled = True
        Me.BtnAFC.Location = New System.Drawing.Point(152, 30)
        Me.BtnAFC.Name = "BtnAFC"
        Me.BtnAFC.OcxState = CType(resources.GetObject("BtnAFC.OcxState"), System.Windows.Forms.AxHost.State)
        Me.BtnAFC.Size = New System.Drawing.Size(49, 24)
        Me.BtnAFC.TabIndex = 14
        '
        'BtnNET
        '
        Me.BtnNET.Enabled = True
        Me.BtnNET.Location = New System.Drawing.Point(152, 55)
        Me.BtnNET.Name = "BtnNET"
        Me.BtnNET.OcxState = CType(resources.GetObject("BtnNET.OcxState"), System.Windows.Forms.AxHost.State)
        Me.BtnNET.Size = New System.Drawing.Size(49, 24)
        Me.BtnNET.TabIndex = 15
        '
        'RXWindow
        '
        Me.RXWindow.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RXWindow.BackColor = System.Drawing.Color.Black
        Me.RXWindow.ForeColor = System.Drawing.Color.White
        Me.RXWindow.Location = New System.Drawing.Point(2, 136)
        Me.RXWindow.Name = "RXWindow"
        Me.RXWindow.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.RXWindow.Size = New System.Drawing.Size(652, 159)
        Me.RXWindow.TabIndex = 16
        Me.RXWindow.Text = ""
        '
        'XMMVLvl
        '
        Me.XMMVLvl.Enabled = True
        Me.XMMVLvl.Location = New System.Drawing.Point(77, 108)
        Me.XMMVLvl.Name = "XMMVLvl"
        Me.XMMVLvl.OcxState = CType(resources.GetObject("XMMVLvl.OcxState"), System.Windows.Forms.AxHost.State)
        Me.XMMVLvl.Size = New System.Drawing.Size(124, 22)
        Me.XMMVLvl.TabIndex = 23
        '
        'XMMVView
        '
        Me.XMMVView.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.XMMVView.Enabled = True
        Me.XMMVView.Location = New System.Drawing.Point(207, 29)
        Me.XMMVView.Name = "XMMVView"
        Me.XMMVView.OcxState = CType(resources.GetObject("XMMVView.OcxState"), System.Windows.Forms.AxHost.State)
        Me.XMMVView.Size = New System.Drawing.Size(446, 106)
        Me.XMMVView.TabIndex = 24
        '
        'TXWindow
        '
        Me.TXWindow.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TXWindow.BackColor = System.Drawing.Color.Black
        Me.TXWindow.ForeColor = System.Drawing.Color.White
        Me.TXWindow.Location = New System.Drawing.Point(2, 296)
        Me.TXWindow.Name = "TXWindow"
        Me.TXWindow.Size = New System.Drawing.Size(652, 55)
        Me.TXWindow.TabIndex = 25
        Me.TXWindow.Text = ""
        '
        'txtMode
        '
        Me.txtMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMode.Location = New System.Drawing.Point(2, 108)
        Me.txtMode.Name = "txtMode"
        Me.txtMode.Size = New System.Drawing.Size(69, 22)
        Me.txtMode.TabIndex = 26
        '
        'btnSetup
        '
        Me.btnSetup.Enabled = True
        Me.btnSetup.Location = New System.Drawing.Point(152, 80)
        Me.btnSetup.Name = "btnSetup"
        Me.btnSetup.OcxState = CType(resources.GetObject("btnSetup.OcxState"), System.Windows.Forms.AxHost.State)
        Me.btnSetup.Size = New System.Drawing.Size(49, 24)
        Me.btnSetup.TabIndex = 28
        '
        'BtnCliaer
        '
        Me.BtnCliaer.BackColor = System.Drawing.Color.IndianRed
        Me.BtnCliaer.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnCliaer.ForeColor = System.Drawing.Color.Black
        Me.BtnCliaer.Location = New System.Drawing.Point(2, 353)
        Me.BtnCliaer.Name = "BtnCliaer"
        Me.BtnCliaer.Size = New System.Drawing.Size(68, 26)
        Me.BtnCliaer.TabIndex = 61
        Me.BtnCliaer.Text = "Clear TX "
        Me.BtnCliaer.UseVisualStyleBackColor = False
        '
        'BtnCliarRX
        '
        Me.BtnCliarRX.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BtnCliarRX.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnCliarRX.ForeColor = System.Drawing.Color.Black
        Me.BtnCliarRX.Location = New System.Drawing.Point(75, 353)
        Me.BtnCliarRX.Name = "BtnCliarRX"
        Me.BtnCliarRX.Size = New System.Drawing.Size(62, 26)
        Me.BtnCliarRX.TabIndex = 62
        Me.BtnCliarRX.Text = "Clear RX "
        Me.BtnCliarRX.UseVisualStyleBackColor = False
        '
        'BtnMacro12
        '
        Me.BtnMacro12.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.BtnMacro12.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnMacro12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnMacro12.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.BtnMacro12.Location = New System.Drawing.Point(425, 24)
        Me.BtnMacro12.Margin = New System.Windows.Forms.Padding(0)
        Me.BtnMacro12.Name = "BtnMacro12"
        Me.BtnMacro12.Size = New System.Drawing.Size(86, 25)
        Me.BtnMacro12.TabIndex = 72
        Me.BtnMacro12.Tag = "12"
        Me.BtnMacro12.UseVisualStyleBackColor = False
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 6
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel1.Controls.Add(Me.BtnMacro8, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.BtnMacro12, 5, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.BtnMacro1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.BtnMacro2, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.BtnMacro3, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.BtnMacro4, 3, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.BtnMacro5, 4, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.BtnMacro6, 5, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.BtnMacro7, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.BtnMacro11, 4, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.BtnMacro9, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.BtnMacro10, 3, 1)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(143, 354)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(511, 49)
        Me.TableLayoutPanel1.TabIndex = 75
        '
        'BtnMacro8
        '
        Me.BtnMacro8.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.BtnMacro8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnMacro8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnMacro8.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.BtnMacro8.Location = New System.Drawing.Point(85, 24)
        Me.BtnMacro8.Margin = New System.Windows.Forms.Padding(0)
        Me.BtnMacro8.Name = "BtnMacro8"
        Me.BtnMacro8.Size = New System.Drawing.Size(85, 25)
        Me.BtnMacro8.TabIndex = 75
        Me.BtnMacro8.Tag = "8"
        Me.BtnMacro8.UseVisualStyleBackColor = False
        '
        'BtnMacro1
        '
        Me.BtnMacro1.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.BtnMacro1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnMacro1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnMacro1.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.BtnMacro1.Location = New System.Drawing.Point(0, 1)
        Me.BtnMacro1.Margin = New System.Windows.Forms.Padding(0, 1, 0, 0)
        Me.BtnMacro1.Name = "BtnMacro1"
        Me.BtnMacro1.Size = New System.Drawing.Size(85, 23)
        Me.BtnMacro1.TabIndex = 68
        Me.BtnMacro1.Tag = "1"
        Me.BtnMacro1.UseVisualStyleBackColor = False
        '
        'BtnMacro2
        '
        Me.BtnMacro2.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.BtnMacro2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnMacro2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnMacro2.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.BtnMacro2.Location = New System.Drawing.Point(85, 0)
        Me.BtnMacro2.Margin = New System.Windows.Forms.Padding(0)
        Me.BtnMacro2.Name = "BtnMacro2"
        Me.BtnMacro2.Size = New System.Drawing.Size(85, 24)
        Me.BtnMacro2.TabIndex = 69
        Me.BtnMacro2.Tag = "2"
        Me.BtnMacro2.UseVisualStyleBackColor = False
        '
        'BtnMacro3
        '
        Me.BtnMacro3.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.BtnMacro3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnMacro3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnMacro3.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.BtnMacro3.Location = New System.Drawing.Point(170, 0)
        Me.BtnMacro3.Margin = New System.Windows.Forms.Padding(0)
        Me.BtnMacro3.Name = "BtnMacro3"
        Me.BtnMacro3.Size = New System.Drawing.Size(85, 24)
        Me.BtnMacro3.TabIndex = 70
        Me.BtnMacro3.Tag = "3"
        Me.BtnMacro3.UseVisualStyleBackColor = False
        '
        'BtnMacro4
        '
        Me.BtnMacro4.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.BtnMacro4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnMacro4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnMacro4.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.BtnMacro4.Location = New System.Drawing.Point(255, 0)
        Me.BtnMacro4.Margin = New System.Windows.Forms.Padding(0)
        Me.BtnMacro4.Name = "BtnMacro4"
        Me.BtnMacro4.Size = New System.Drawing.Size(85, 24)
        Me.BtnMacro4.TabIndex = 71
        Me.BtnMacro4.Tag = "4"
        Me.BtnMacro4.UseVisualStyleBackColor = False
        '
        'BtnMacro5
        '
        Me.BtnMacro5.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.BtnMacro5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnMacro5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnMacro5.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.BtnMacro5.Location = New System.Drawing.Point(340, 0)
        Me.BtnMacro5.Margin = New System.Windows.Forms.Padding(0)
        Me.BtnMacro5.Name = "BtnMacro5"
        Me.BtnMacro5.Size = New System.Drawing.Size(85, 24)
        Me.BtnMacro5.TabIndex = 72
        Me.BtnMacro5.Tag = "5"
        Me.BtnMacro5.UseVisualStyleBackColor = False
        '
        'BtnMacro6
        '
        Me.BtnMacro6.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.BtnMacro6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnMacro6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnMacro6.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.BtnMacro6.Location = New System.Drawing.Point(425, 0)
        Me.BtnMacro6.Margin = New System.Windows.Forms.Padding(0)
        Me.BtnMacro6.Name = "BtnMacro6"
        Me.BtnMacro6.Size = New System.Drawing.Size(86, 24)
        Me.BtnMacro6.TabIndex = 73
        Me.BtnMacro6.Tag = "6"
        Me.BtnMacro6.UseVisualStyleBackColor = False
        '
        'BtnMacro7
        '
        Me.BtnMacro7.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.BtnMacro7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnMacro7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnMacro7.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.BtnMacro7.Location = New System.Drawing.Point(0, 24)
        Me.BtnMacro7.Margin = New System.Windows.Forms.Padding(0)
        Me.BtnMacro7.Name = "BtnMacro7"
        Me.BtnMacro7.Size = New System.Drawing.Size(85, 25)
        Me.BtnMacro7.TabIndex = 74
        Me.BtnMacro7.Tag = "7"
        Me.BtnMacro7.UseVisualStyleBackColor = False
        '
        'BtnMacro11
        '
        Me.BtnMacro11.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.BtnMacro11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnMacro11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnMacro11.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.BtnMacro11.Location = New System.Drawing.Point(340, 24)
        Me.BtnMacro11.Margin = New System.Windows.Forms.Padding(0)
        Me.BtnMacro11.Name = "BtnMacro11"
        Me.BtnMacro11.Size = New System.Drawing.Size(85, 25)
        Me.BtnMacro11.TabIndex = 78
        Me.BtnMacro11.Tag = "11"
        Me.BtnMacro11.UseVisualStyleBackColor = False
        '
        'BtnMacro9
        '
        Me.BtnMacro9.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.BtnMacro9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnMacro9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnMacro9.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.BtnMacro9.Location = New System.Drawing.Point(170, 24)
        Me.BtnMacro9.Margin = New System.Windows.Forms.Padding(0)
        Me.BtnMacro9.Name = "BtnMacro9"
        Me.BtnMacro9.Size = New System.Drawing.Size(85, 25)
        Me.BtnMacro9.TabIndex = 76
        Me.BtnMacro9.Tag = "9"
        Me.BtnMacro9.UseVisualStyleBackColor = False
        '
        'BtnMacro10
        '
        Me.BtnMacro10.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.BtnMacro10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnMacro10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnMacro10.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.BtnMacro10.Location = New System.Drawing.Point(255, 24)
        Me.BtnMacro10.Margin = New System.Windows.Forms.Padding(0)
        Me.BtnMacro10.Name = "BtnMacro10"
        Me.BtnMacro10.Size = New System.Drawing.Size(85, 25)
        Me.BtnMacro10.TabIndex = 77
        Me.BtnMacro10.Tag = "10"
        Me.BtnMacro10.UseVisualStyleBackColor = False
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFFT})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(656, 24)
        Me.MenuStrip1.TabIndex = 76
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'mnuFFT
        '
        Me.mnuFFT.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFFTType, Me.mnuFFTScale, Me.mnuAutoCQ})
        Me.mnuFFT.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuFFT.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.mnuFFT.Image = CType(resources.GetObject("mnuFFT.Image"), System.Drawing.Image)
        Me.mnuFFT.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.mnuFFT.Name = "mnuFFT"
        Me.mnuFFT.Size = New System.Drawing.Size(183, 20)
        Me.mnuFFT.Text = "MMV Contextual Menu "
        '
        'mnuFFTType
        '
        Me.mnuFFTType.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFFTType1, Me.mnuFFTType2, Me.mnuFFTType3, Me.mnuFFTType4})
        Me.mnuFFTType.Image = CType(resources.GetObject("mnuFFTType.Image"), System.Drawing.Image)
        Me.mnuFFTType.Name = "mnuFFTType"
        Me.mnuFFTType.Size = New System.Drawing.Size(125, 22)
        Me.mnuFFTType.Text = "Type"
        '
        'mnuFFTType1
        '
        Me.mnuFFTType1.Name = "mnuFFTType1"
        Me.mnuFFTType1.Size = New System.Drawing.Size(135, 22)
        Me.mnuFFTType1.Tag = "0"
        Me.mnuFFTType1.Text = "Spectrum"
        '
        'mnuFFTType2
        '
        Me.mnuFFTType2.Name = "mnuFFTType2"
        Me.mnuFFTType2.Size = New System.Drawing.Size(135, 22)
        Me.mnuFFTType2.Tag = "1"
        Me.mnuFFTType2.Text = "Waterfall"
        '
        'mnuFFTType3
        '
        Me.mnuFFTType3.Name = "mnuFFTType3"
        Me.mnuFFTType3.Size = New System.Drawing.Size(135, 22)
        Me.mnuFFTType3.Tag = "2"
        Me.mnuFFTType3.Text = "Sync"
        '
        'mnuFFTType4
        '
        Me.mnuFFTType4.Name = "mnuFFTType4"
        Me.mnuFFTType4.Size = New System.Drawing.Size(135, 22)
        Me.mnuFFTType4.Tag = "3"
        Me.mnuFFTType4.Text = "Wav"
        '
        'mnuFFTScale
        '
        Me.mnuFFTScale.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFFTScaleType0, Me.mnuFFTScaleType1})
        Me.mnuFFTScale.Image = CType(resources.GetObject("mnuFFTScale.Image"), System.Drawing.Image)
        Me.mnuFFTScale.Name = "mnuFFTScale"
        Me.mnuFFTScale.Size = New System.Drawing.Size(125, 22)
        Me.mnuFFTScale.Text = "Scale"
        '
        'mnuFFTScaleType0
        '
        Me.mnuFFTScaleType0.Name = "mnuFFTScaleType0"
        Me.mnuFFTScaleType0.Size = New System.Drawing.Size(188, 22)
        Me.mnuFFTScaleType0.Tag = "0"
        Me.mnuFFTScaleType0.Text = "Db"
        '
        'mnuFFTScaleType1
        '
        Me.mnuFFTScaleType1.Name = "mnuFFTScaleType1"
        Me.mnuFFTScaleType1.Size = New System.Drawing.Size(188, 22)
        Me.mnuFFTScaleType1.Tag = "1"
        Me.mnuFFTScaleType1.Text = "Square Amplitude"
        '
        'mnuAutoCQ
        '
        Me.mnuAutoCQ.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuEnableAutoCQ, Me.mnuSetAutoCQTime})
        Me.mnuAutoCQ.Image = CType(resources.GetObject("mnuAutoCQ.Image"), System.Drawing.Image)
        Me.mnuAutoCQ.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.mnuAutoCQ.Name = "mnuAutoCQ"
        Me.mnuAutoCQ.Size = New System.Drawing.Size(125, 22)
        Me.mnuAutoCQ.Text = "Auto CQ"
        '
        'mnuEnableAutoCQ
        '
        Me.mnuEnableAutoCQ.Name = "mnuEnableAutoCQ"
        Me.mnuEnableAutoCQ.Size = New System.Drawing.Size(186, 22)
        Me.mnuEnableAutoCQ.Text = "Enable Auto CQ"
        '
        'mnuSetAutoCQTime
        '
        Me.mnuSetAutoCQTime.Name = "mnuSetAutoCQTime"
        Me.mnuSetAutoCQTime.Size = New System.Drawing.Size(186, 22)
        Me.mnuSetAutoCQTime.Text = "Set Auto CQ Time"
        '
        'MMVARIScaleTimer
        '
        Me.MMVARIScaleTimer.Interval = 4000
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Label, Me.LTiming})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 407)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(656, 22)
        Me.StatusStrip1.TabIndex = 77
        Me.StatusStrip1.Text = "StatusStrip2"
        '
        'Label
        '
        Me.Label.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label.ForeColor = System.Drawing.Color.Tomato
        Me.Label.Name = "Label"
        Me.Label.Size = New System.Drawing.Size(0, 17)
        '
        'LTiming
        '
        Me.LTiming.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LTiming.ForeColor = System.Drawing.Color.Yellow
        Me.LTiming.Name = "LTiming"
        Me.LTiming.Size = New System.Drawing.Size(0, 17)
        '
        'mnuRXWindowRtClick
        '
        Me.mnuRXWindowRtClick.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuCMCall, Me.mnuCMName, Me.mnuCMRSTRcvd, Me.mnuCMCQZone, Me.mnuCMITUZone, Me.mnuCMGridSquare, Me.mnuCMState_Prov, Me.mnuCMRcvdNr})
        Me.mnuRXWindowRtClick.Name = "mnuRXWindowRtClick"
        Me.mnuRXWindowRtClick.Size = New System.Drawing.Size(181, 202)
        '
        'mnuCMCall
        '
        Me.mnuCMCall.Name = "mnuCMCall"
        Me.mnuCMCall.Size = New System.Drawing.Size(135, 22)
        Me.mnuCMCall.Text = "Call"
        '
        'mnuCMName
        '
        Me.mnuCMName.Name = "mnuCMName"
        Me.mnuCMName.Size = New System.Drawing.Size(135, 22)
        Me.mnuCMName.Text = "Name"
        '
        'mnuCMRSTRcvd
        '
        Me.mnuCMRSTRcvd.Name = "mnuCMRSTRcvd"
        Me.mnuCMRSTRcvd.Size = New System.Drawing.Size(135, 22)
        Me.mnuCMRSTRcvd.Text = "RST Rcvd"
        '
        'mnuCMCQZone
        '
        Me.mnuCMCQZone.Name = "mnuCMCQZone"
        Me.mnuCMCQZone.Size = New System.Drawing.Size(135, 22)
        Me.mnuCMCQZone.Text = "CQ Zone"
        '
        'mnuCMITUZone
        '
        Me.mnuCMITUZone.Name = "mnuCMITUZone"
        Me.mnuCMITUZone.Size = New System.Drawing.Size(135, 22)
        Me.mnuCMITUZone.Text = "ITU Zone"
        '
        'mnuCMGridSquare
        '
        Me.mnuCMGridSquare.Name = "mnuCMGridSquare"
        Me.mnuCMGridSquare.Size = New System.Drawing.Size(135, 22)
        Me.mnuCMGridSquare.Text = "Grid Square"
        '
        'mnuCMState_Prov
        '
        Me.mnuCMState_Prov.Name = "mnuCMState_Prov"
        Me.mnuCMState_Prov.Size = New System.Drawing.Size(135, 22)
        Me.mnuCMState_Prov.Text = "State/Prov."
        '
        'mnuCMRcvdNr
        '
        Me.mnuCMRcvdNr.Name = "mnuCMRcvdNr"
        Me.mnuCMRcvdNr.Size = New System.Drawing.Size(135, 22)
        Me.mnuCMRcvdNr.Text = "Rcvd Nr."
        '
        'AutoCQTimer
        '
        Me.AutoCQTimer.Interval = 1000
        '
        'MainMMV
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.ClientSize = New System.Drawing.Size(656, 429)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.BtnCliarRX)
        Me.Controls.Add(Me.BtnCliaer)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.btnSetup)
        Me.Controls.Add(Me.txtMode)
        Me.Controls.Add(Me.TXWindow)
        Me.Controls.Add(Me.XMMVView)
        Me.Controls.Add(Me.XMMVLvl)
        Me.Controls.Add(Me.RXWindow)
        Me.Controls.Add(Me.BtnNET)
        Me.Controls.Add(Me.BtnAFC)
        Me.Controls.Add(Me.CBSpeed)
        Me.Controls.Add(Me.CBTX)
        Me.Controls.Add(Me.CBRX)
        Me.Controls.Add(Me.BtnBPF3)
        Me.Controls.Add(Me.BtnBPF2)
        Me.Controls.Add(Me.BtnBPF1)
        Me.Controls.Add(Me.BtnBPF0)
        Me.Controls.Add(Me.CBMode)
        Me.Controls.Add(Me.BtnTXOFF)
        Me.Controls.Add(Me.BtnTX)
        Me.Controls.Add(Me.MMVARI)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "MainMMV"
        Me.Text = "SyraVo-RTTY"
        CType(Me.MMVARI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BtnTX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BtnTXOFF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BtnBPF0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BtnBPF1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BtnBPF2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BtnBPF3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BtnAFC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BtnNET, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XMMVLvl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XMMVView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnSetup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.mnuRXWindowRtClick.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
