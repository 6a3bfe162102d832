Partial Class ContestmodeRTTY
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ContestmodeRTTY))
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lblMiscExch = New System.Windows.Forms.Label()
        Me.txtMiscExch = New System.Windows.Forms.TextBox()
        Me.lblDupe = New System.Windows.Forms.Label()
        Me.TXTnSent = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TLPBoxes = New System.Windows.Forms.TableLayoutPanel()
        Me.textID = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtQsoDate = New System.Windows.Forms.TextBox()
        Me.lblStProv = New System.Windows.Forms.Label()
        Me.TxtStateProv = New System.Windows.Forms.TextBox()
        Me.TXTBAND = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.btnClear = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.TXTRSTRCVD = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TXTFreqID = New System.Windows.Forms.TextBox()
        Me.TXTMODE = New System.Windows.Forms.TextBox()
        Me.TXTnRcved = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TXTRSTSENT = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lblNrcvd = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TXTCQZONE = New System.Windows.Forms.TextBox()
        Me.lblCQZone = New System.Windows.Forms.Label()
        Me.TxtTimeOFF = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TxtTimeON = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.lblNsent = New System.Windows.Forms.Label()
        Me.txtOPCALL = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.PositionLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.LBLContestmode = New System.Windows.Forms.ToolStripStatusLabel()
        Me.sLabelBand = New System.Windows.Forms.ToolStripStatusLabel()
        Me.sLabelMode = New System.Windows.Forms.ToolStripStatusLabel()
        Me.sLabelAssisted = New System.Windows.Forms.ToolStripStatusLabel()
        Me.sLabelOPERATOR = New System.Windows.Forms.ToolStripStatusLabel()
        Me.sLabelTime = New System.Windows.Forms.ToolStripStatusLabel()
        Me.sLabelOVERLAY = New System.Windows.Forms.ToolStripStatusLabel()
        Me.sLabelPower = New System.Windows.Forms.ToolStripStatusLabel()
        Me.sLabelStationCategory = New System.Windows.Forms.ToolStripStatusLabel()
        Me.sLabelTrasitter = New System.Windows.Forms.ToolStripStatusLabel()
        Me.DataGridContest = New System.Windows.Forms.DataGridView()
        Me.TimerContQSO = New System.Windows.Forms.Timer(Me.components)
        Me.Timer4 = New System.Windows.Forms.Timer(Me.components)
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.SettingContestToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOpenContestSetup = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteALLRecordToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportALLQSOsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCreateCabrillo = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuImportADIFFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDisableFrequencyTableLookup = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImportRecordToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EXITToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RefreshToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOpenScoreWindow = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.EnglishManualToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ItalianManualToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.GroupBox1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        CType(Me.DataGridContest, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel6.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.lblMiscExch)
        Me.GroupBox1.Controls.Add(Me.txtMiscExch)
        Me.GroupBox1.Controls.Add(Me.lblDupe)
        Me.GroupBox1.Controls.Add(Me.TXTnSent)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.TLPBoxes)
        Me.GroupBox1.Controls.Add(Me.textID)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.txtQsoDate)
        Me.GroupBox1.Controls.Add(Me.lblStProv)
        Me.GroupBox1.Controls.Add(Me.TxtStateProv)
        Me.GroupBox1.Controls.Add(Me.TXTBAND)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.btnClear)
        Me.GroupBox1.Controls.Add(Me.btnSave)
        Me.GroupBox1.Controls.Add(Me.TXTRSTRCVD)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.TXTFreqID)
        Me.GroupBox1.Controls.Add(Me.TXTMODE)
        Me.GroupBox1.Controls.Add(Me.TXTnRcved)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.TXTRSTSENT)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.lblNrcvd)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.TXTCQZONE)
        Me.GroupBox1.Controls.Add(Me.lblCQZone)
        Me.GroupBox1.Controls.Add(Me.TxtTimeOFF)
        Me.GroupBox1.Controls.Add(Me.Label17)
        Me.GroupBox1.Controls.Add(Me.TxtTimeON)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.lblNsent)
        Me.GroupBox1.Controls.Add(Me.txtOPCALL)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.GroupBox1.Location = New System.Drawing.Point(0, 165)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.GroupBox1.Size = New System.Drawing.Size(554, 113)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Contest Mode"
        '
        'lblMiscExch
        '
        Me.lblMiscExch.AutoSize = True
        Me.lblMiscExch.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMiscExch.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lblMiscExch.Location = New System.Drawing.Point(1002, 17)
        Me.lblMiscExch.Margin = New System.Windows.Forms.Padding(0)
        Me.lblMiscExch.Name = "lblMiscExch"
        Me.lblMiscExch.Size = New System.Drawing.Size(30, 14)
        Me.lblMiscExch.TabIndex = 13
        Me.lblMiscExch.Text = "Misc"
        Me.lblMiscExch.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtMiscExch
        '
        Me.txtMiscExch.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMiscExch.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMiscExch.Location = New System.Drawing.Point(991, 35)
        Me.txtMiscExch.Margin = New System.Windows.Forms.Padding(0)
        Me.txtMiscExch.Name = "txtMiscExch"
        Me.txtMiscExch.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtMiscExch.Size = New System.Drawing.Size(50, 22)
        Me.txtMiscExch.TabIndex = 12
        '
        'lblDupe
        '
        Me.lblDupe.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDupe.ForeColor = System.Drawing.Color.Red
        Me.lblDupe.Location = New System.Drawing.Point(437, 60)
        Me.lblDupe.Margin = New System.Windows.Forms.Padding(0)
        Me.lblDupe.Name = "lblDupe"
        Me.lblDupe.Size = New System.Drawing.Size(63, 18)
        Me.lblDupe.TabIndex = 11
        Me.lblDupe.Text = "DUPE"
        Me.lblDupe.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblDupe.Visible = False
        '
        'TXTnSent
        '
        Me.TXTnSent.Location = New System.Drawing.Point(766, 36)
        Me.TXTnSent.Margin = New System.Windows.Forms.Padding(0)
        Me.TXTnSent.Name = "TXTnSent"
        Me.TXTnSent.Size = New System.Drawing.Size(50, 21)
        Me.TXTnSent.TabIndex = 10
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label1.Location = New System.Drawing.Point(512, 17)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(24, 14)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "ID#"
        '
        'TLPBoxes
        '
        Me.TLPBoxes.AutoSize = True
        Me.TLPBoxes.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TLPBoxes.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TLPBoxes.ColumnCount = 2
        Me.TLPBoxes.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TLPBoxes.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TLPBoxes.GrowStyle = System.Windows.Forms.TableLayoutPanelGrowStyle.FixedSize
        Me.TLPBoxes.Location = New System.Drawing.Point(244, 17)
        Me.TLPBoxes.Margin = New System.Windows.Forms.Padding(0)
        Me.TLPBoxes.Name = "TLPBoxes"
        Me.TLPBoxes.RowCount = 2
        Me.TLPBoxes.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 40.54054!))
        Me.TLPBoxes.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 59.45946!))
        Me.TLPBoxes.Size = New System.Drawing.Size(3, 3)
        Me.TLPBoxes.TabIndex = 8
        '
        'textID
        '
        Me.textID.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textID.Location = New System.Drawing.Point(498, 31)
        Me.textID.Name = "textID"
        Me.textID.Size = New System.Drawing.Size(47, 26)
        Me.textID.TabIndex = 7
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label12.Location = New System.Drawing.Point(49, 62)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(40, 14)
        Me.Label12.TabIndex = 5
        Me.Label12.Text = "Date : "
        '
        'txtQsoDate
        '
        Me.txtQsoDate.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtQsoDate.Location = New System.Drawing.Point(13, 80)
        Me.txtQsoDate.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtQsoDate.Name = "txtQsoDate"
        Me.txtQsoDate.Size = New System.Drawing.Size(107, 26)
        Me.txtQsoDate.TabIndex = 4
        '
        'lblStProv
        '
        Me.lblStProv.AutoSize = True
        Me.lblStProv.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStProv.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lblStProv.Location = New System.Drawing.Point(932, 17)
        Me.lblStProv.Margin = New System.Windows.Forms.Padding(0)
        Me.lblStProv.Name = "lblStProv"
        Me.lblStProv.Size = New System.Drawing.Size(60, 14)
        Me.lblStProv.TabIndex = 3
        Me.lblStProv.Text = "State/Prov"
        Me.lblStProv.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtStateProv
        '
        Me.TxtStateProv.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtStateProv.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtStateProv.Location = New System.Drawing.Point(930, 35)
        Me.TxtStateProv.Margin = New System.Windows.Forms.Padding(0)
        Me.TxtStateProv.Name = "TxtStateProv"
        Me.TxtStateProv.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtStateProv.Size = New System.Drawing.Size(50, 22)
        Me.TxtStateProv.TabIndex = 2
        '
        'TXTBAND
        '
        Me.TXTBAND.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TXTBAND.Location = New System.Drawing.Point(391, 80)
        Me.TXTBAND.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.TXTBAND.Name = "TXTBAND"
        Me.TXTBAND.Size = New System.Drawing.Size(46, 26)
        Me.TXTBAND.TabIndex = 1
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label11.Location = New System.Drawing.Point(396, 62)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(40, 14)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = "BAND "
        '
        'btnClear
        '
        Me.btnClear.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClear.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.btnClear.Location = New System.Drawing.Point(439, 78)
        Me.btnClear.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(61, 29)
        Me.btnClear.TabIndex = 1
        Me.btnClear.Text = "Clear"
        Me.btnClear.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.btnSave.Image = CType(resources.GetObject("btnSave.Image"), System.Drawing.Image)
        Me.btnSave.Location = New System.Drawing.Point(500, 77)
        Me.btnSave.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(30, 29)
        Me.btnSave.TabIndex = 1
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'TXTRSTRCVD
        '
        Me.TXTRSTRCVD.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TXTRSTRCVD.Location = New System.Drawing.Point(188, 31)
        Me.TXTRSTRCVD.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.TXTRSTRCVD.Name = "TXTRSTRCVD"
        Me.TXTRSTRCVD.Size = New System.Drawing.Size(50, 26)
        Me.TXTRSTRCVD.TabIndex = 1
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label7.Location = New System.Drawing.Point(189, 14)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(51, 15)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "RSTRcvd"
        '
        'TXTFreqID
        '
        Me.TXTFreqID.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TXTFreqID.Location = New System.Drawing.Point(123, 80)
        Me.TXTFreqID.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.TXTFreqID.Name = "TXTFreqID"
        Me.TXTFreqID.Size = New System.Drawing.Size(76, 26)
        Me.TXTFreqID.TabIndex = 1
        '
        'TXTMODE
        '
        Me.TXTMODE.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TXTMODE.Location = New System.Drawing.Point(335, 80)
        Me.TXTMODE.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.TXTMODE.Name = "TXTMODE"
        Me.TXTMODE.Size = New System.Drawing.Size(53, 26)
        Me.TXTMODE.TabIndex = 1
        '
        'TXTnRcved
        '
        Me.TXTnRcved.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TXTnRcved.Location = New System.Drawing.Point(820, 35)
        Me.TXTnRcved.Margin = New System.Windows.Forms.Padding(0)
        Me.TXTnRcved.Name = "TXTnRcved"
        Me.TXTnRcved.Size = New System.Drawing.Size(50, 22)
        Me.TXTnRcved.TabIndex = 1
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label10.Location = New System.Drawing.Point(140, 62)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(49, 14)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "FreqID : "
        '
        'TXTRSTSENT
        '
        Me.TXTRSTSENT.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TXTRSTSENT.Location = New System.Drawing.Point(129, 31)
        Me.TXTRSTSENT.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.TXTRSTSENT.Name = "TXTRSTSENT"
        Me.TXTRSTSENT.Size = New System.Drawing.Size(50, 26)
        Me.TXTRSTSENT.TabIndex = 1
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label8.Location = New System.Drawing.Point(342, 62)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(42, 14)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "MODE "
        '
        'lblNrcvd
        '
        Me.lblNrcvd.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNrcvd.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lblNrcvd.Location = New System.Drawing.Point(820, 17)
        Me.lblNrcvd.Margin = New System.Windows.Forms.Padding(0)
        Me.lblNrcvd.Name = "lblNrcvd"
        Me.lblNrcvd.Size = New System.Drawing.Size(63, 14)
        Me.lblNrcvd.TabIndex = 0
        Me.lblNrcvd.Text = "N°Rcvd"
        Me.lblNrcvd.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label6.Location = New System.Drawing.Point(130, 13)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(51, 15)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "RSTSent"
        '
        'TXTCQZONE
        '
        Me.TXTCQZONE.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TXTCQZONE.Location = New System.Drawing.Point(877, 35)
        Me.TXTCQZONE.Margin = New System.Windows.Forms.Padding(0)
        Me.TXTCQZONE.Name = "TXTCQZONE"
        Me.TXTCQZONE.Size = New System.Drawing.Size(50, 22)
        Me.TXTCQZONE.TabIndex = 1
        '
        'lblCQZone
        '
        Me.lblCQZone.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCQZone.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lblCQZone.Location = New System.Drawing.Point(874, 17)
        Me.lblCQZone.Margin = New System.Windows.Forms.Padding(0)
        Me.lblCQZone.Name = "lblCQZone"
        Me.lblCQZone.Size = New System.Drawing.Size(63, 14)
        Me.lblCQZone.TabIndex = 0
        Me.lblCQZone.Text = "CQ Zone"
        Me.lblCQZone.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtTimeOFF
        '
        Me.TxtTimeOFF.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtTimeOFF.Location = New System.Drawing.Point(202, 80)
        Me.TxtTimeOFF.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.TxtTimeOFF.Name = "TxtTimeOFF"
        Me.TxtTimeOFF.Size = New System.Drawing.Size(65, 26)
        Me.TxtTimeOFF.TabIndex = 1
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label17.Location = New System.Drawing.Point(275, 62)
        Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(54, 14)
        Me.Label17.TabIndex = 0
        Me.Label17.Text = "TIME ON "
        '
        'TxtTimeON
        '
        Me.TxtTimeON.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtTimeON.Location = New System.Drawing.Point(270, 80)
        Me.TxtTimeON.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.TxtTimeON.Name = "TxtTimeON"
        Me.TxtTimeON.Size = New System.Drawing.Size(62, 26)
        Me.TxtTimeON.TabIndex = 1
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label16.Location = New System.Drawing.Point(207, 62)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(58, 14)
        Me.Label16.TabIndex = 0
        Me.Label16.Text = "TIME OFF "
        '
        'lblNsent
        '
        Me.lblNsent.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNsent.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lblNsent.Location = New System.Drawing.Point(763, 18)
        Me.lblNsent.Margin = New System.Windows.Forms.Padding(0)
        Me.lblNsent.Name = "lblNsent"
        Me.lblNsent.Size = New System.Drawing.Size(63, 14)
        Me.lblNsent.TabIndex = 0
        Me.lblNsent.Text = "N°Sent"
        Me.lblNsent.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtOPCALL
        '
        Me.txtOPCALL.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtOPCALL.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOPCALL.Location = New System.Drawing.Point(13, 31)
        Me.txtOPCALL.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtOPCALL.Name = "txtOPCALL"
        Me.txtOPCALL.Size = New System.Drawing.Size(107, 26)
        Me.txtOPCALL.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label2.Location = New System.Drawing.Point(49, 14)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(34, 15)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "CALL"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PositionLabel, Me.ToolStripStatusLabel1, Me.ToolStripStatusLabel2, Me.LBLContestmode, Me.sLabelBand, Me.sLabelMode, Me.sLabelAssisted, Me.sLabelOPERATOR, Me.sLabelTime, Me.sLabelOVERLAY, Me.sLabelPower, Me.sLabelStationCategory, Me.sLabelTrasitter})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 280)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Padding = New System.Windows.Forms.Padding(1, 0, 19, 0)
        Me.StatusStrip1.Size = New System.Drawing.Size(554, 22)
        Me.StatusStrip1.TabIndex = 3
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'PositionLabel
        '
        Me.PositionLabel.BackColor = System.Drawing.Color.Tomato
        Me.PositionLabel.Name = "PositionLabel"
        Me.PositionLabel.Size = New System.Drawing.Size(0, 17)
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(0, 17)
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Enabled = False
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(0, 17)
        '
        'LBLContestmode
        '
        Me.LBLContestmode.BackColor = System.Drawing.Color.Khaki
        Me.LBLContestmode.ForeColor = System.Drawing.Color.OrangeRed
        Me.LBLContestmode.Name = "LBLContestmode"
        Me.LBLContestmode.Size = New System.Drawing.Size(0, 17)
        '
        'sLabelBand
        '
        Me.sLabelBand.BackColor = System.Drawing.Color.Tomato
        Me.sLabelBand.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.sLabelBand.Name = "sLabelBand"
        Me.sLabelBand.Size = New System.Drawing.Size(0, 17)
        '
        'sLabelMode
        '
        Me.sLabelMode.BackColor = System.Drawing.Color.Tomato
        Me.sLabelMode.Name = "sLabelMode"
        Me.sLabelMode.Size = New System.Drawing.Size(0, 17)
        '
        'sLabelAssisted
        '
        Me.sLabelAssisted.BackColor = System.Drawing.Color.Tomato
        Me.sLabelAssisted.Name = "sLabelAssisted"
        Me.sLabelAssisted.Size = New System.Drawing.Size(0, 17)
        '
        'sLabelOPERATOR
        '
        Me.sLabelOPERATOR.BackColor = System.Drawing.Color.Tomato
        Me.sLabelOPERATOR.Name = "sLabelOPERATOR"
        Me.sLabelOPERATOR.Size = New System.Drawing.Size(0, 17)
        '
        'sLabelTime
        '
        Me.sLabelTime.BackColor = System.Drawing.Color.Tomato
        Me.sLabelTime.Name = "sLabelTime"
        Me.sLabelTime.Size = New System.Drawing.Size(0, 17)
        '
        'sLabelOVERLAY
        '
        Me.sLabelOVERLAY.BackColor = System.Drawing.Color.Tomato
        Me.sLabelOVERLAY.Name = "sLabelOVERLAY"
        Me.sLabelOVERLAY.Size = New System.Drawing.Size(0, 17)
        '
        'sLabelPower
        '
        Me.sLabelPower.BackColor = System.Drawing.Color.Tomato
        Me.sLabelPower.Name = "sLabelPower"
        Me.sLabelPower.Size = New System.Drawing.Size(0, 17)
        '
        'sLabelStationCategory
        '
        Me.sLabelStationCategory.BackColor = System.Drawing.Color.Tomato
        Me.sLabelStationCategory.Name = "sLabelStationCategory"
        Me.sLabelStationCategory.Size = New System.Drawing.Size(0, 17)
        '
        'sLabelTrasitter
        '
        Me.sLabelTrasitter.BackColor = System.Drawing.Color.Tomato
        Me.sLabelTrasitter.Name = "sLabelTrasitter"
        Me.sLabelTrasitter.Size = New System.Drawing.Size(0, 17)
        '
        'DataGridContest
        '
        Me.DataGridContest.AllowUserToAddRows = False
        Me.DataGridContest.AllowUserToDeleteRows = False
        Me.DataGridContest.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridContest.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DataGridContest.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DataGridContest.BackgroundColor = System.Drawing.Color.Black
        Me.DataGridContest.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridContest.GridColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.DataGridContest.Location = New System.Drawing.Point(8, 7)
        Me.DataGridContest.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.DataGridContest.Name = "DataGridContest"
        Me.DataGridContest.ReadOnly = True
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Desktop
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HotTrack
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridContest.RowHeadersDefaultCellStyle = DataGridViewCellStyle11
        DataGridViewCellStyle12.BackColor = System.Drawing.Color.Black
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.Color.Yellow
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.Color.Black
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.Color.Yellow
        Me.DataGridContest.RowsDefaultCellStyle = DataGridViewCellStyle12
        Me.DataGridContest.Size = New System.Drawing.Size(535, 115)
        Me.DataGridContest.TabIndex = 0
        '
        'TimerContQSO
        '
        Me.TimerContQSO.Interval = 5000
        '
        'Timer4
        '
        Me.Timer4.Interval = 15000
        '
        'Panel6
        '
        Me.Panel6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel6.Controls.Add(Me.DataGridContest)
        Me.Panel6.Location = New System.Drawing.Point(0, 27)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(554, 132)
        Me.Panel6.TabIndex = 158
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.Filter = "File c#|*.adi| Tutti i file|*.*"
        '
        'SaveFileDialog1
        '
        Me.SaveFileDialog1.Filter = "File c#|*.adi| Tutti i file|*.*"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SettingContestToolStripMenuItem, Me.EXITToolStripMenuItem, Me.RefreshToolStripMenuItem, Me.ToolStripMenuItem1, Me.DeleteToolStripMenuItem, Me.mnuOpenScoreWindow, Me.mnuHelp})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(554, 24)
        Me.MenuStrip1.TabIndex = 159
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'SettingContestToolStripMenuItem
        '
        Me.SettingContestToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuOpenContestSetup, Me.DeleteALLRecordToolStripMenuItem, Me.ExportALLQSOsToolStripMenuItem, Me.mnuCreateCabrillo, Me.mnuImportADIFFile, Me.mnuDisableFrequencyTableLookup, Me.ImportRecordToolStripMenuItem})
        Me.SettingContestToolStripMenuItem.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.SettingContestToolStripMenuItem.Image = CType(resources.GetObject("SettingContestToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SettingContestToolStripMenuItem.Name = "SettingContestToolStripMenuItem"
        Me.SettingContestToolStripMenuItem.Size = New System.Drawing.Size(53, 20)
        Me.SettingContestToolStripMenuItem.Text = "File"
        '
        'mnuOpenContestSetup
        '
        Me.mnuOpenContestSetup.Image = CType(resources.GetObject("mnuOpenContestSetup.Image"), System.Drawing.Image)
        Me.mnuOpenContestSetup.Name = "mnuOpenContestSetup"
        Me.mnuOpenContestSetup.Size = New System.Drawing.Size(243, 22)
        Me.mnuOpenContestSetup.Text = "Open Contest Setup"
        '
        'DeleteALLRecordToolStripMenuItem
        '
        Me.DeleteALLRecordToolStripMenuItem.Image = CType(resources.GetObject("DeleteALLRecordToolStripMenuItem.Image"), System.Drawing.Image)
        Me.DeleteALLRecordToolStripMenuItem.Name = "DeleteALLRecordToolStripMenuItem"
        Me.DeleteALLRecordToolStripMenuItem.Size = New System.Drawing.Size(243, 22)
        Me.DeleteALLRecordToolStripMenuItem.Text = "Delete ALL Record"
        '
        'ExportALLQSOsToolStripMenuItem
        '
        Me.ExportALLQSOsToolStripMenuItem.Image = CType(resources.GetObject("ExportALLQSOsToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ExportALLQSOsToolStripMenuItem.Name = "ExportALLQSOsToolStripMenuItem"
        Me.ExportALLQSOsToolStripMenuItem.Size = New System.Drawing.Size(243, 22)
        Me.ExportALLQSOsToolStripMenuItem.Text = "Export ALL QSOs"
        '
        'mnuCreateCabrillo
        '
        Me.mnuCreateCabrillo.Image = CType(resources.GetObject("mnuCreateCabrillo.Image"), System.Drawing.Image)
        Me.mnuCreateCabrillo.Name = "mnuCreateCabrillo"
        Me.mnuCreateCabrillo.Size = New System.Drawing.Size(243, 22)
        Me.mnuCreateCabrillo.Text = "Create Cabrillo Export"
        '
        'mnuImportADIFFile
        '
        Me.mnuImportADIFFile.Image = CType(resources.GetObject("mnuImportADIFFile.Image"), System.Drawing.Image)
        Me.mnuImportADIFFile.Name = "mnuImportADIFFile"
        Me.mnuImportADIFFile.Size = New System.Drawing.Size(243, 22)
        Me.mnuImportADIFFile.Text = "Import Contest ADIF File"
        '
        'mnuDisableFrequencyTableLookup
        '
        Me.mnuDisableFrequencyTableLookup.Name = "mnuDisableFrequencyTableLookup"
        Me.mnuDisableFrequencyTableLookup.Size = New System.Drawing.Size(243, 22)
        Me.mnuDisableFrequencyTableLookup.Text = "Disable Frequency Table Lookup"
        '
        'ImportRecordToolStripMenuItem
        '
        Me.ImportRecordToolStripMenuItem.Image = CType(resources.GetObject("ImportRecordToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ImportRecordToolStripMenuItem.Name = "ImportRecordToolStripMenuItem"
        Me.ImportRecordToolStripMenuItem.Size = New System.Drawing.Size(243, 22)
        Me.ImportRecordToolStripMenuItem.Text = "import records into my Log"
        '
        'EXITToolStripMenuItem
        '
        Me.EXITToolStripMenuItem.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.EXITToolStripMenuItem.Image = CType(resources.GetObject("EXITToolStripMenuItem.Image"), System.Drawing.Image)
        Me.EXITToolStripMenuItem.Name = "EXITToolStripMenuItem"
        Me.EXITToolStripMenuItem.Size = New System.Drawing.Size(57, 20)
        Me.EXITToolStripMenuItem.Text = "EXIT"
        '
        'RefreshToolStripMenuItem
        '
        Me.RefreshToolStripMenuItem.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.RefreshToolStripMenuItem.Image = CType(resources.GetObject("RefreshToolStripMenuItem.Image"), System.Drawing.Image)
        Me.RefreshToolStripMenuItem.Name = "RefreshToolStripMenuItem"
        Me.RefreshToolStripMenuItem.Size = New System.Drawing.Size(74, 20)
        Me.RefreshToolStripMenuItem.Text = "Refresh"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(12, 20)
        '
        'DeleteToolStripMenuItem
        '
        Me.DeleteToolStripMenuItem.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.DeleteToolStripMenuItem.Image = CType(resources.GetObject("DeleteToolStripMenuItem.Image"), System.Drawing.Image)
        Me.DeleteToolStripMenuItem.Name = "DeleteToolStripMenuItem"
        Me.DeleteToolStripMenuItem.Size = New System.Drawing.Size(68, 20)
        Me.DeleteToolStripMenuItem.Text = "Delete"
        '
        'mnuOpenScoreWindow
        '
        Me.mnuOpenScoreWindow.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.mnuOpenScoreWindow.Image = CType(resources.GetObject("mnuOpenScoreWindow.Image"), System.Drawing.Image)
        Me.mnuOpenScoreWindow.Name = "mnuOpenScoreWindow"
        Me.mnuOpenScoreWindow.Size = New System.Drawing.Size(143, 20)
        Me.mnuOpenScoreWindow.Text = "Open Score Window"
        '
        'mnuHelp
        '
        Me.mnuHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EnglishManualToolStripMenuItem, Me.ItalianManualToolStripMenuItem})
        Me.mnuHelp.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.mnuHelp.Image = CType(resources.GetObject("mnuHelp.Image"), System.Drawing.Image)
        Me.mnuHelp.Name = "mnuHelp"
        Me.mnuHelp.Size = New System.Drawing.Size(60, 20)
        Me.mnuHelp.Text = "Help"
        '
        'EnglishManualToolStripMenuItem
        '
        Me.EnglishManualToolStripMenuItem.Name = "EnglishManualToolStripMenuItem"
        Me.EnglishManualToolStripMenuItem.Size = New System.Drawing.Size(158, 22)
        Me.EnglishManualToolStripMenuItem.Text = "English manual "
        '
        'ItalianManualToolStripMenuItem
        '
        Me.ItalianManualToolStripMenuItem.Name = "ItalianManualToolStripMenuItem"
        Me.ItalianManualToolStripMenuItem.Size = New System.Drawing.Size(158, 22)
        Me.ItalianManualToolStripMenuItem.Text = "Italian Manual "
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(267, 365)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(51, 15)
        Me.Label3.TabIndex = 160
        Me.Label3.Text = "Label3"
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ProgressBar1.Location = New System.Drawing.Point(0, 157)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(554, 5)
        Me.ProgressBar1.TabIndex = 12
        '
        'ContestmodeRTTY
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.ClientSize = New System.Drawing.Size(554, 302)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Panel6)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Name = "ContestmodeRTTY"
        Me.Text = "NewLogOSH Contest Mode"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        CType(Me.DataGridContest, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel6.ResumeLayout(False)
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
