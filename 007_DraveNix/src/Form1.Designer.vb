Partial Class Form1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.StatusBar = New System.Windows.Forms.StatusStrip
        Me.ToolStripStatusLabelWWv = New System.Windows.Forms.ToolStripStatusLabel
        Me.DXCCInfo = New System.Windows.Forms.ToolStripStatusLabel
        Me.status = New System.Windows.Forms.ToolStripStatusLabel
        Me.JALNERELStatus = New System.Windows.Forms.ToolStripStatusLabel
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.SetupToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ClusterSetupToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FilterSetupToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AnnounceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.LocalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FullToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ClearGridToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuPostDXSpot = New System.Windows.Forms.ToolStripMenuItem
        Me.AnnouncementToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAnnounceFull = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAnnounceLocal = New System.Windows.Forms.ToolStripMenuItem
        Me.JalnerelTimerCheck = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTips = New System.Windows.Forms.ToolTip(Me.components)
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.ColorStat = New System.Windows.Forms.ToolStripStatusLabel
        Me.Color1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.Color2 = New System.Windows.Forms.ToolStripStatusLabel
        Me.Color3 = New System.Windows.Forms.ToolStripStatusLabel
        Me.Color4 = New System.Windows.Forms.ToolStripStatusLabel
        Me.Color5 = New System.Windows.Forms.ToolStripStatusLabel
        Me.Color6 = New System.Windows.Forms.ToolStripStatusLabel
        Me.Color7 = New System.Windows.Forms.ToolStripStatusLabel
        Me.Color8 = New System.Windows.Forms.ToolStripStatusLabel
        Me.Label11 = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.ComboBox2 = New System.Windows.Forms.ComboBox
        Me.ComboBox3 = New System.Windows.Forms.ComboBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtrcv = New System.Windows.Forms.TextBox
        Me.StayAliveTimer = New System.Windows.Forms.Timer(Me.components)
        Me.GetOshfreq = New System.Windows.Forms.Timer(Me.components)
        Me.TelnetJALNERELCluster = New System.Windows.Forms.TabPage
        Me.cmbWWV = New System.Windows.Forms.ComboBox
        Me.cmdClusterConnect = New System.Windows.Forms.Button
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel
        Me.cmdSendData = New System.Windows.Forms.Button
        Me.txtSendData = New System.Windows.Forms.TextBox
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.Btn10 = New System.Windows.Forms.Button
        Me.Btn9 = New System.Windows.Forms.Button
        Me.Btn8 = New System.Windows.Forms.Button
        Me.Btn7 = New System.Windows.Forms.Button
        Me.Btn6 = New System.Windows.Forms.Button
        Me.Btn5 = New System.Windows.Forms.Button
        Me.Btn4 = New System.Windows.Forms.Button
        Me.Btn3 = New System.Windows.Forms.Button
        Me.Btn2 = New System.Windows.Forms.Button
        Me.Btn1 = New System.Windows.Forms.Button
        Me.rtfRecievedData = New System.Windows.Forms.RichTextBox
        Me.Spots = New System.Windows.Forms.TabPage
        Me.SpotsGrid = New System.Windows.Forms.DataGridView
        Me.Callsign = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Frequency = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Comment = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DXCC = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Spotter = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Time = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Mode = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.RadioMode = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DXInfo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.JalnerelRadioModeRTTY = New System.Windows.Forms.ComboBox
        Me.JalnerelRadioModePSK = New System.Windows.Forms.ComboBox
        Me.JalnerelRadioModeCW = New System.Windows.Forms.ComboBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.JALNERELAudioFreqRTTY = New System.Windows.Forms.TextBox
        Me.JALNERELAudioFreqPSK = New System.Windows.Forms.TextBox
        Me.JALNERELAudioFreqCW = New System.Windows.Forms.TextBox
        Me.IZ4DataClusterDataSet = New IZ4DataClusterDataSet
        Me.IZ4DataClusterDataSetBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.TimerWWv = New System.Windows.Forms.Timer(Me.components)
        Me.StatusBar.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.TelnetJALNERELCluster.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Spots.SuspendLayout()
        CType(Me.SpotsGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        CType(Me.IZ4DataClusterDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IZ4DataClusterDataSetBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'StatusBar
        '
        Me.StatusBar.AutoSize = False
        Me.StatusBar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabelWWv, Me.DXCCInfo, Me.status, Me.JALNERELStatus})
        Me.StatusBar.Location = New System.Drawing.Point(0, 482)
        Me.StatusBar.Name = "StatusBar"
        Me.StatusBar.Size = New System.Drawing.Size(680, 27)
        Me.StatusBar.TabIndex = 0
        Me.StatusBar.Text = "StatusStrip1"
        '
        'ToolStripStatusLabelWWv
        '
        Me.ToolStripStatusLabelWWv.BackColor = System.Drawing.Color.White
        Me.ToolStripStatusLabelWWv.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripStatusLabelWWv.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.ToolStripStatusLabelWWv.Name = "ToolStripStatusLabelWWv"
        Me.ToolStripStatusLabelWWv.Size = New System.Drawing.Size(0, 22)
        '
        'DXCCInfo
        '
        Me.DXCCInfo.BackColor = System.Drawing.Color.White
        Me.DXCCInfo.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DXCCInfo.ForeColor = System.Drawing.Color.IndianRed
        Me.DXCCInfo.Name = "DXCCInfo"
        Me.DXCCInfo.Size = New System.Drawing.Size(0, 22)
        '
        'status
        '
        Me.status.AutoSize = False
        Me.status.BackColor = System.Drawing.Color.White
        Me.status.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.status.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.status.ForeColor = System.Drawing.Color.Black
        Me.status.Name = "status"
        Me.status.Size = New System.Drawing.Size(665, 22)
        Me.status.Spring = True
        Me.status.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'JALNERELStatus
        '
        Me.JALNERELStatus.AutoSize = False
        Me.JALNERELStatus.BackColor = System.Drawing.Color.White
        Me.JALNERELStatus.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.JALNERELStatus.ForeColor = System.Drawing.Color.Black
        Me.JALNERELStatus.Image = CType(resources.GetObject("JALNERELStatus.Image"), System.Drawing.Image)
        Me.JALNERELStatus.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.JALNERELStatus.Name = "JALNERELStatus"
        Me.JALNERELStatus.RightToLeftAutoMirrorImage = True
        Me.JALNERELStatus.Size = New System.Drawing.Size(266, 22)
        Me.JALNERELStatus.Spring = True
        Me.JALNERELStatus.Text = "Telnet connected to NewLogJALNEREL "
        Me.JALNERELStatus.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SetupToolStripMenuItem, Me.AnnounceToolStripMenuItem, Me.ClearGridToolStripMenuItem, Me.mnuPostDXSpot, Me.AnnouncementToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Padding = New System.Windows.Forms.Padding(0)
        Me.MenuStrip1.Size = New System.Drawing.Size(680, 24)
        Me.MenuStrip1.TabIndex = 2
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'SetupToolStripMenuItem
        '
        Me.SetupToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ClusterSetupToolStripMenuItem, Me.FilterSetupToolStripMenuItem})
        Me.SetupToolStripMenuItem.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SetupToolStripMenuItem.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.SetupToolStripMenuItem.Image = CType(resources.GetObject("SetupToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SetupToolStripMenuItem.Name = "SetupToolStripMenuItem"
        Me.SetupToolStripMenuItem.Size = New System.Drawing.Size(73, 24)
        Me.SetupToolStripMenuItem.Text = "Setting"
        '
        'ClusterSetupToolStripMenuItem
        '
        Me.ClusterSetupToolStripMenuItem.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ClusterSetupToolStripMenuItem.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.ClusterSetupToolStripMenuItem.Image = CType(resources.GetObject("ClusterSetupToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ClusterSetupToolStripMenuItem.Name = "ClusterSetupToolStripMenuItem"
        Me.ClusterSetupToolStripMenuItem.Size = New System.Drawing.Size(185, 22)
        Me.ClusterSetupToolStripMenuItem.Text = "Impostazioni Cluster"
        '
        'FilterSetupToolStripMenuItem
        '
        Me.FilterSetupToolStripMenuItem.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FilterSetupToolStripMenuItem.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.FilterSetupToolStripMenuItem.Image = CType(resources.GetObject("FilterSetupToolStripMenuItem.Image"), System.Drawing.Image)
        Me.FilterSetupToolStripMenuItem.Name = "FilterSetupToolStripMenuItem"
        Me.FilterSetupToolStripMenuItem.Size = New System.Drawing.Size(185, 22)
        Me.FilterSetupToolStripMenuItem.Text = "Impostazioni Filtro"
        '
        'AnnounceToolStripMenuItem
        '
        Me.AnnounceToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LocalToolStripMenuItem, Me.FullToolStripMenuItem})
        Me.AnnounceToolStripMenuItem.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AnnounceToolStripMenuItem.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.AnnounceToolStripMenuItem.Image = CType(resources.GetObject("AnnounceToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AnnounceToolStripMenuItem.Name = "AnnounceToolStripMenuItem"
        Me.AnnounceToolStripMenuItem.Size = New System.Drawing.Size(60, 24)
        Me.AnnounceToolStripMenuItem.Text = "Spot"
        '
        'LocalToolStripMenuItem
        '
        Me.LocalToolStripMenuItem.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.LocalToolStripMenuItem.Name = "LocalToolStripMenuItem"
        Me.LocalToolStripMenuItem.Size = New System.Drawing.Size(108, 22)
        Me.LocalToolStripMenuItem.Text = "Locale"
        '
        'FullToolStripMenuItem
        '
        Me.FullToolStripMenuItem.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.FullToolStripMenuItem.Name = "FullToolStripMenuItem"
        Me.FullToolStripMenuItem.Size = New System.Drawing.Size(108, 22)
        Me.FullToolStripMenuItem.Text = "Tutti"
        '
        'ClearGridToolStripMenuItem
        '
        Me.ClearGridToolStripMenuItem.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ClearGridToolStripMenuItem.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.ClearGridToolStripMenuItem.Image = CType(resources.GetObject("ClearGridToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ClearGridToolStripMenuItem.Name = "ClearGridToolStripMenuItem"
        Me.ClearGridToolStripMenuItem.Size = New System.Drawing.Size(116, 24)
        Me.ClearGridToolStripMenuItem.Text = "Cancella Griglia"
        '
        'mnuPostDXSpot
        '
        Me.mnuPostDXSpot.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuPostDXSpot.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.mnuPostDXSpot.Image = CType(resources.GetObject("mnuPostDXSpot.Image"), System.Drawing.Image)
        Me.mnuPostDXSpot.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.mnuPostDXSpot.Name = "mnuPostDXSpot"
        Me.mnuPostDXSpot.Size = New System.Drawing.Size(105, 24)
        Me.mnuPostDXSpot.Text = "Post DX Spot"
        Me.mnuPostDXSpot.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'AnnouncementToolStripMenuItem
        '
        Me.AnnouncementToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuAnnounceFull, Me.mnuAnnounceLocal})
        Me.AnnouncementToolStripMenuItem.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AnnouncementToolStripMenuItem.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.AnnouncementToolStripMenuItem.Image = CType(resources.GetObject("AnnouncementToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AnnouncementToolStripMenuItem.Name = "AnnouncementToolStripMenuItem"
        Me.AnnouncementToolStripMenuItem.Size = New System.Drawing.Size(120, 24)
        Me.AnnouncementToolStripMenuItem.Text = "Announcement"
        '
        'mnuAnnounceFull
        '
        Me.mnuAnnounceFull.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.mnuAnnounceFull.Name = "mnuAnnounceFull"
        Me.mnuAnnounceFull.Size = New System.Drawing.Size(101, 22)
        Me.mnuAnnounceFull.Text = "Full"
        '
        'mnuAnnounceLocal
        '
        Me.mnuAnnounceLocal.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.mnuAnnounceLocal.Name = "mnuAnnounceLocal"
        Me.mnuAnnounceLocal.Size = New System.Drawing.Size(101, 22)
        Me.mnuAnnounceLocal.Text = "Local"
        '
        'JalnerelTimerCheck
        '
        Me.JalnerelTimerCheck.Enabled = True
        Me.JalnerelTimerCheck.Interval = 2000
        '
        'ToolTips
        '
        Me.ToolTips.IsBalloon = True
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.StatusStrip1.Dock = System.Windows.Forms.DockStyle.Top
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ColorStat, Me.Color1, Me.Color2, Me.Color3, Me.Color4, Me.Color5, Me.Color6, Me.Color7, Me.Color8})
        Me.StatusStrip1.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
        Me.StatusStrip1.Location = New System.Drawing.Point(3, 3)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.ShowItemToolTips = True
        Me.StatusStrip1.Size = New System.Drawing.Size(666, 24)
        Me.StatusStrip1.SizingGrip = False
        Me.StatusStrip1.TabIndex = 1
        Me.StatusStrip1.Text = "StatusStrip1"
        Me.ToolTips.SetToolTip(Me.StatusStrip1, "Hold mouse over colors for status.")
        '
        'ColorStat
        '
        Me.ColorStat.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ColorStat.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.ColorStat.Name = "ColorStat"
        Me.ColorStat.Size = New System.Drawing.Size(78, 19)
        Me.ColorStat.Text = "Color Status:"
        '
        'Color1
        '
        Me.Color1.AutoSize = False
        Me.Color1.AutoToolTip = True
        Me.Color1.BackColor = System.Drawing.Color.White
        Me.Color1.Margin = New System.Windows.Forms.Padding(50, 3, 0, 2)
        Me.Color1.Name = "Color1"
        Me.Color1.Size = New System.Drawing.Size(20, 12)
        Me.Color1.ToolTipText = "Country Not Worked"
        '
        'Color2
        '
        Me.Color2.AutoSize = False
        Me.Color2.AutoToolTip = True
        Me.Color2.BackColor = System.Drawing.Color.Tan
        Me.Color2.Margin = New System.Windows.Forms.Padding(10, 3, 0, 2)
        Me.Color2.Name = "Color2"
        Me.Color2.Size = New System.Drawing.Size(20, 12)
        Me.Color2.ToolTipText = "Country Not Worked This Band"
        '
        'Color3
        '
        Me.Color3.AutoSize = False
        Me.Color3.BackColor = System.Drawing.Color.Silver
        Me.Color3.Margin = New System.Windows.Forms.Padding(10, 3, 0, 2)
        Me.Color3.Name = "Color3"
        Me.Color3.Size = New System.Drawing.Size(20, 12)
        Me.Color3.ToolTipText = "Country Not Worked This Mode"
        '
        'Color4
        '
        Me.Color4.AutoSize = False
        Me.Color4.BackColor = System.Drawing.Color.DarkRed
        Me.Color4.Margin = New System.Windows.Forms.Padding(10, 3, 0, 2)
        Me.Color4.Name = "Color4"
        Me.Color4.Size = New System.Drawing.Size(20, 12)
        Me.Color4.ToolTipText = "Country Not Worked This Band/Mode"
        '
        'Color5
        '
        Me.Color5.AutoSize = False
        Me.Color5.BackColor = System.Drawing.Color.Tomato
        Me.Color5.Margin = New System.Windows.Forms.Padding(10, 3, 0, 2)
        Me.Color5.Name = "Color5"
        Me.Color5.Size = New System.Drawing.Size(20, 12)
        Me.Color5.ToolTipText = "Station New Band/Mode"
        '
        'Color6
        '
        Me.Color6.AutoSize = False
        Me.Color6.AutoToolTip = True
        Me.Color6.BackColor = System.Drawing.Color.Aqua
        Me.Color6.Margin = New System.Windows.Forms.Padding(10, 3, 0, 2)
        Me.Color6.Name = "Color6"
        Me.Color6.Size = New System.Drawing.Size(20, 12)
        Me.Color6.ToolTipText = "Station New Band"
        '
        'Color7
        '
        Me.Color7.AutoSize = False
        Me.Color7.AutoToolTip = True
        Me.Color7.BackColor = System.Drawing.Color.Blue
        Me.Color7.Margin = New System.Windows.Forms.Padding(10, 3, 0, 2)
        Me.Color7.Name = "Color7"
        Me.Color7.Size = New System.Drawing.Size(20, 12)
        Me.Color7.ToolTipText = "Station New Mode"
        '
        'Color8
        '
        Me.Color8.AutoSize = False
        Me.Color8.AutoToolTip = True
        Me.Color8.BackColor = System.Drawing.Color.Lime
        Me.Color8.Margin = New System.Windows.Forms.Padding(10, 3, 0, 2)
        Me.Color8.Name = "Color8"
        Me.Color8.Size = New System.Drawing.Size(20, 12)
        Me.Color8.Tag = "8"
        Me.Color8.ToolTipText = "Dupe (Worked Before!)"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label11.Location = New System.Drawing.Point(168, 46)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(27, 13)
        Me.Label11.TabIndex = 12
        Me.Label11.Text = "CW"
        '
        'GroupBox3
        '
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.Color.Red
        Me.GroupBox3.Location = New System.Drawing.Point(251, 67)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(222, 65)
        Me.GroupBox3.TabIndex = 9
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Audio Frequency"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label11)
        Me.GroupBox4.Controls.Add(Me.Label12)
        Me.GroupBox4.Controls.Add(Me.Label13)
        Me.GroupBox4.Controls.Add(Me.ComboBox1)
        Me.GroupBox4.Controls.Add(Me.ComboBox2)
        Me.GroupBox4.Controls.Add(Me.ComboBox3)
        Me.GroupBox4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.ForeColor = System.Drawing.Color.Red
        Me.GroupBox4.Location = New System.Drawing.Point(13, 67)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(227, 66)
        Me.GroupBox4.TabIndex = 8
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Radio Mode (USB is Default)"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label12.Location = New System.Drawing.Point(79, 46)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(66, 13)
        Me.Label12.TabIndex = 11
        Me.Label12.Text = "PSK / etal"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label13.Location = New System.Drawing.Point(22, 46)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(40, 13)
        Me.Label13.TabIndex = 10
        Me.Label13.Text = "RTTY"
        '
        'ComboBox1
        '
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(151, 22)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(63, 21)
        Me.ComboBox1.TabIndex = 9
        '
        'ComboBox2
        '
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Location = New System.Drawing.Point(82, 22)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(63, 21)
        Me.ComboBox2.TabIndex = 8
        '
        'ComboBox3
        '
        Me.ComboBox3.FormattingEnabled = True
        Me.ComboBox3.Location = New System.Drawing.Point(13, 22)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(63, 21)
        Me.ComboBox3.TabIndex = 7
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(10, 9)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(464, 44)
        Me.Label14.TabIndex = 0
        Me.Label14.Text = resources.GetString("Label14.Text")
        '
        'txtrcv
        '
        Me.txtrcv.Location = New System.Drawing.Point(78, 266)
        Me.txtrcv.Name = "txtrcv"
        Me.txtrcv.Size = New System.Drawing.Size(347, 20)
        Me.txtrcv.TabIndex = 3
        Me.txtrcv.Visible = False
        '
        'StayAliveTimer
        '
        Me.StayAliveTimer.Enabled = True
        Me.StayAliveTimer.Interval = 60000
        '
        'GetOshfreq
        '
        Me.GetOshfreq.Interval = 750
        '
        'TelnetJALNERELCluster
        '
        Me.TelnetJALNERELCluster.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.TelnetJALNERELCluster.Controls.Add(Me.cmbWWV)
        Me.TelnetJALNERELCluster.Controls.Add(Me.cmdClusterConnect)
        Me.TelnetJALNERELCluster.Controls.Add(Me.TableLayoutPanel2)
        Me.TelnetJALNERELCluster.Controls.Add(Me.TableLayoutPanel1)
        Me.TelnetJALNERELCluster.Controls.Add(Me.rtfRecievedData)
        Me.TelnetJALNERELCluster.Location = New System.Drawing.Point(4, 24)
        Me.TelnetJALNERELCluster.Margin = New System.Windows.Forms.Padding(0)
        Me.TelnetJALNERELCluster.Name = "TelnetJALNERELCluster"
        Me.TelnetJALNERELCluster.Size = New System.Drawing.Size(672, 430)
        Me.TelnetJALNERELCluster.TabIndex = 1
        Me.TelnetJALNERELCluster.Text = "TelnetJALNEREL Window"
        '
        'cmbWWV
        '
        Me.cmbWWV.Dock = System.Windows.Forms.DockStyle.Right
        Me.cmbWWV.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbWWV.Location = New System.Drawing.Point(400, 0)
        Me.cmbWWV.Name = "cmbWWV"
        Me.cmbWWV.Size = New System.Drawing.Size(272, 23)
        Me.cmbWWV.TabIndex = 10
        '
        'cmdClusterConnect
        '
        Me.cmdClusterConnect.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.cmdClusterConnect.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdClusterConnect.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.cmdClusterConnect.Image = CType(resources.GetObject("cmdClusterConnect.Image"), System.Drawing.Image)
        Me.cmdClusterConnect.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdClusterConnect.Location = New System.Drawing.Point(8, 3)
        Me.cmdClusterConnect.Name = "cmdClusterConnect"
        Me.cmdClusterConnect.Size = New System.Drawing.Size(108, 30)
        Me.cmdClusterConnect.TabIndex = 9
        Me.cmdClusterConnect.Text = "Connect"
        Me.cmdClusterConnect.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdClusterConnect.UseVisualStyleBackColor = False
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 2
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 88.01917!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 11.98083!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.cmdSendData, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.txtSendData, 0, 0)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(0, 377)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 1
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(672, 24)
        Me.TableLayoutPanel2.TabIndex = 7
        '
        'cmdSendData
        '
        Me.cmdSendData.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSendData.BackColor = System.Drawing.Color.Orange
        Me.cmdSendData.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSendData.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.cmdSendData.Location = New System.Drawing.Point(591, 0)
        Me.cmdSendData.Margin = New System.Windows.Forms.Padding(0)
        Me.cmdSendData.Name = "cmdSendData"
        Me.cmdSendData.Size = New System.Drawing.Size(81, 24)
        Me.cmdSendData.TabIndex = 6
        Me.cmdSendData.Text = "Send"
        Me.cmdSendData.UseVisualStyleBackColor = False
        '
        'txtSendData
        '
        Me.txtSendData.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSendData.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSendData.Location = New System.Drawing.Point(3, 0)
        Me.txtSendData.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.txtSendData.Name = "txtSendData"
        Me.txtSendData.Size = New System.Drawing.Size(588, 26)
        Me.txtSendData.TabIndex = 7
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel1.ColumnCount = 10
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 9.651898!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.28481!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Btn10, 9, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Btn9, 8, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Btn8, 7, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Btn7, 6, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Btn6, 5, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Btn5, 4, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Btn4, 3, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Btn3, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Btn2, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Btn1, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 401)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(672, 29)
        Me.TableLayoutPanel1.TabIndex = 6
        '
        'Btn10
        '
        Me.Btn10.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Btn10.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Btn10.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn10.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Btn10.Image = CType(resources.GetObject("Btn10.Image"), System.Drawing.Image)
        Me.Btn10.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn10.Location = New System.Drawing.Point(602, 0)
        Me.Btn10.Margin = New System.Windows.Forms.Padding(0)
        Me.Btn10.Name = "Btn10"
        Me.Btn10.Size = New System.Drawing.Size(70, 29)
        Me.Btn10.TabIndex = 9
        Me.Btn10.Tag = "10"
        Me.Btn10.Text = "mycall"
        Me.Btn10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn10.UseVisualStyleBackColor = False
        '
        'Btn9
        '
        Me.Btn9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Btn9.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Btn9.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn9.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Btn9.Image = CType(resources.GetObject("Btn9.Image"), System.Drawing.Image)
        Me.Btn9.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn9.Location = New System.Drawing.Point(535, 0)
        Me.Btn9.Margin = New System.Windows.Forms.Padding(0)
        Me.Btn9.Name = "Btn9"
        Me.Btn9.Size = New System.Drawing.Size(67, 29)
        Me.Btn9.TabIndex = 8
        Me.Btn9.Tag = "9"
        Me.Btn9.Text = "Nodx"
        Me.Btn9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn9.UseVisualStyleBackColor = False
        '
        'Btn8
        '
        Me.Btn8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Btn8.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Btn8.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn8.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Btn8.Image = CType(resources.GetObject("Btn8.Image"), System.Drawing.Image)
        Me.Btn8.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn8.Location = New System.Drawing.Point(468, 0)
        Me.Btn8.Margin = New System.Windows.Forms.Padding(0)
        Me.Btn8.Name = "Btn8"
        Me.Btn8.Size = New System.Drawing.Size(67, 29)
        Me.Btn8.TabIndex = 7
        Me.Btn8.Tag = "8"
        Me.Btn8.Text = "dx"
        Me.Btn8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn8.UseVisualStyleBackColor = False
        '
        'Btn7
        '
        Me.Btn7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Btn7.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Btn7.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn7.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Btn7.Image = CType(resources.GetObject("Btn7.Image"), System.Drawing.Image)
        Me.Btn7.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn7.Location = New System.Drawing.Point(401, 0)
        Me.Btn7.Margin = New System.Windows.Forms.Padding(0)
        Me.Btn7.Name = "Btn7"
        Me.Btn7.Size = New System.Drawing.Size(67, 29)
        Me.Btn7.TabIndex = 6
        Me.Btn7.Tag = "7"
        Me.Btn7.Text = "Clear"
        Me.Btn7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn7.UseVisualStyleBackColor = False
        '
        'Btn6
        '
        Me.Btn6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Btn6.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Btn6.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn6.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Btn6.Image = CType(resources.GetObject("Btn6.Image"), System.Drawing.Image)
        Me.Btn6.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn6.Location = New System.Drawing.Point(332, 0)
        Me.Btn6.Margin = New System.Windows.Forms.Padding(0)
        Me.Btn6.Name = "Btn6"
        Me.Btn6.Size = New System.Drawing.Size(69, 29)
        Me.Btn6.TabIndex = 5
        Me.Btn6.Tag = "6"
        Me.Btn6.Text = "wwv"
        Me.Btn6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn6.UseVisualStyleBackColor = False
        '
        'Btn5
        '
        Me.Btn5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Btn5.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Btn5.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn5.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Btn5.Image = CType(resources.GetObject("Btn5.Image"), System.Drawing.Image)
        Me.Btn5.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn5.Location = New System.Drawing.Point(268, 0)
        Me.Btn5.Margin = New System.Windows.Forms.Padding(0)
        Me.Btn5.Name = "Btn5"
        Me.Btn5.Size = New System.Drawing.Size(64, 29)
        Me.Btn5.TabIndex = 4
        Me.Btn5.Tag = "5"
        Me.Btn5.Text = "Users"
        Me.Btn5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn5.UseVisualStyleBackColor = False
        '
        'Btn4
        '
        Me.Btn4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Btn4.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Btn4.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn4.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Btn4.Image = CType(resources.GetObject("Btn4.Image"), System.Drawing.Image)
        Me.Btn4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn4.Location = New System.Drawing.Point(201, 0)
        Me.Btn4.Margin = New System.Windows.Forms.Padding(0)
        Me.Btn4.Name = "Btn4"
        Me.Btn4.Size = New System.Drawing.Size(67, 29)
        Me.Btn4.TabIndex = 3
        Me.Btn4.Tag = "4"
        Me.Btn4.Text = "sh/dx"
        Me.Btn4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn4.UseVisualStyleBackColor = False
        '
        'Btn3
        '
        Me.Btn3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Btn3.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Btn3.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn3.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Btn3.Image = CType(resources.GetObject("Btn3.Image"), System.Drawing.Image)
        Me.Btn3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn3.Location = New System.Drawing.Point(134, 0)
        Me.Btn3.Margin = New System.Windows.Forms.Padding(0)
        Me.Btn3.Name = "Btn3"
        Me.Btn3.Size = New System.Drawing.Size(67, 29)
        Me.Btn3.TabIndex = 2
        Me.Btn3.Tag = "3"
        Me.Btn3.Text = "di/n"
        Me.Btn3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn3.UseVisualStyleBackColor = False
        '
        'Btn2
        '
        Me.Btn2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Btn2.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Btn2.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn2.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Btn2.Image = CType(resources.GetObject("Btn2.Image"), System.Drawing.Image)
        Me.Btn2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn2.Location = New System.Drawing.Point(67, 0)
        Me.Btn2.Margin = New System.Windows.Forms.Padding(0)
        Me.Btn2.Name = "Btn2"
        Me.Btn2.Size = New System.Drawing.Size(67, 29)
        Me.Btn2.TabIndex = 1
        Me.Btn2.TabStop = False
        Me.Btn2.Tag = "2"
        Me.Btn2.Text = "Conn"
        Me.Btn2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn2.UseVisualStyleBackColor = False
        '
        'Btn1
        '
        Me.Btn1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Btn1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Btn1.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Btn1.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn1.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Btn1.Image = CType(resources.GetObject("Btn1.Image"), System.Drawing.Image)
        Me.Btn1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn1.Location = New System.Drawing.Point(0, 0)
        Me.Btn1.Margin = New System.Windows.Forms.Padding(0)
        Me.Btn1.Name = "Btn1"
        Me.Btn1.Size = New System.Drawing.Size(67, 29)
        Me.Btn1.TabIndex = 0
        Me.Btn1.Tag = "1"
        Me.Btn1.Text = "Bye"
        Me.Btn1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn1.UseVisualStyleBackColor = False
        '
        'rtfRecievedData
        '
        Me.rtfRecievedData.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rtfRecievedData.BackColor = System.Drawing.Color.Black
        Me.rtfRecievedData.DetectUrls = False
        Me.rtfRecievedData.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtfRecievedData.ForeColor = System.Drawing.Color.White
        Me.rtfRecievedData.HideSelection = False
        Me.rtfRecievedData.Location = New System.Drawing.Point(3, 33)
        Me.rtfRecievedData.MaxLength = 8000
        Me.rtfRecievedData.Name = "rtfRecievedData"
        Me.rtfRecievedData.Size = New System.Drawing.Size(665, 339)
        Me.rtfRecievedData.TabIndex = 3
        Me.rtfRecievedData.Text = ""
        '
        'Spots
        '
        Me.Spots.Controls.Add(Me.StatusStrip1)
        Me.Spots.Controls.Add(Me.SpotsGrid)
        Me.Spots.Location = New System.Drawing.Point(4, 24)
        Me.Spots.Name = "Spots"
        Me.Spots.Padding = New System.Windows.Forms.Padding(3)
        Me.Spots.Size = New System.Drawing.Size(672, 430)
        Me.Spots.TabIndex = 0
        Me.Spots.Text = "Spots"
        Me.Spots.UseVisualStyleBackColor = True
        '
        'SpotsGrid
        '
        Me.SpotsGrid.AllowUserToAddRows = False
        Me.SpotsGrid.AllowUserToDeleteRows = False
        Me.SpotsGrid.AllowUserToResizeColumns = False
        Me.SpotsGrid.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.SpotsGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.SpotsGrid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SpotsGrid.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.SpotsGrid.BackgroundColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.SpotsGrid.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.SpotsGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.SpotsGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Callsign, Me.Frequency, Me.Comment, Me.DXCC, Me.Spotter, Me.Time, Me.Mode, Me.RadioMode, Me.DXInfo})
        Me.SpotsGrid.EnableHeadersVisualStyles = False
        Me.SpotsGrid.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.SpotsGrid.Location = New System.Drawing.Point(3, 27)
        Me.SpotsGrid.Margin = New System.Windows.Forms.Padding(0)
        Me.SpotsGrid.MultiSelect = False
        Me.SpotsGrid.Name = "SpotsGrid"
        Me.SpotsGrid.ReadOnly = True
        Me.SpotsGrid.RowHeadersVisible = False
        Me.SpotsGrid.RowTemplate.Height = 18
        Me.SpotsGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.SpotsGrid.ShowCellToolTips = False
        Me.SpotsGrid.Size = New System.Drawing.Size(666, 400)
        Me.SpotsGrid.TabIndex = 0
        '
        'Callsign
        '
        Me.Callsign.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Callsign.FillWeight = 154.8223!
        Me.Callsign.HeaderText = "Callsign DX"
        Me.Callsign.Name = "Callsign"
        Me.Callsign.ReadOnly = True
        Me.Callsign.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Callsign.Width = 85
        '
        'Frequency
        '
        Me.Frequency.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Frequency.FillWeight = 48.45475!
        Me.Frequency.HeaderText = "Frequency"
        Me.Frequency.Name = "Frequency"
        Me.Frequency.ReadOnly = True
        Me.Frequency.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Frequency.Width = 80
        '
        'Comment
        '
        Me.Comment.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Comment.FillWeight = 199.8134!
        Me.Comment.HeaderText = "Comment"
        Me.Comment.Name = "Comment"
        Me.Comment.ReadOnly = True
        Me.Comment.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DXCC
        '
        Me.DXCC.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DXCC.FillWeight = 48.45475!
        Me.DXCC.HeaderText = "DXCC"
        Me.DXCC.Name = "DXCC"
        Me.DXCC.ReadOnly = True
        Me.DXCC.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DXCC.Width = 50
        '
        'Spotter
        '
        Me.Spotter.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Spotter.FillWeight = 48.45475!
        Me.Spotter.HeaderText = "Spotter"
        Me.Spotter.Name = "Spotter"
        Me.Spotter.ReadOnly = True
        Me.Spotter.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Spotter.Width = 85
        '
        'Time
        '
        Me.Time.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Time.FillWeight = 48.45475!
        Me.Time.HeaderText = "Time"
        Me.Time.Name = "Time"
        Me.Time.ReadOnly = True
        Me.Time.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Time.Width = 52
        '
        'Mode
        '
        Me.Mode.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Mode.FillWeight = 48.45475!
        Me.Mode.HeaderText = "Mode"
        Me.Mode.Name = "Mode"
        Me.Mode.ReadOnly = True
        Me.Mode.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Mode.Width = 52
        '
        'RadioMode
        '
        Me.RadioMode.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.RadioMode.HeaderText = "RadioMode"
        Me.RadioMode.Name = "RadioMode"
        Me.RadioMode.ReadOnly = True
        Me.RadioMode.Visible = False
        Me.RadioMode.Width = 5
        '
        'DXInfo
        '
        Me.DXInfo.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DXInfo.HeaderText = "DXInfo"
        Me.DXInfo.Name = "DXInfo"
        Me.DXInfo.ReadOnly = True
        Me.DXInfo.Visible = False
        Me.DXInfo.Width = 5
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.Spots)
        Me.TabControl1.Controls.Add(Me.TelnetJALNERELCluster)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(0, 24)
        Me.TabControl1.Margin = New System.Windows.Forms.Padding(0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.Padding = New System.Drawing.Point(0, 0)
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(680, 458)
        Me.TabControl1.TabIndex = 1
        '
        'JalnerelRadioModeRTTY
        '
        Me.JalnerelRadioModeRTTY.FormattingEnabled = True
        Me.JalnerelRadioModeRTTY.Location = New System.Drawing.Point(13, 22)
        Me.JalnerelRadioModeRTTY.Name = "JalnerelRadioModeRTTY"
        Me.JalnerelRadioModeRTTY.Size = New System.Drawing.Size(66, 21)
        Me.JalnerelRadioModeRTTY.TabIndex = 7
        '
        'JalnerelRadioModePSK
        '
        Me.JalnerelRadioModePSK.FormattingEnabled = True
        Me.JalnerelRadioModePSK.Location = New System.Drawing.Point(82, 22)
        Me.JalnerelRadioModePSK.Name = "JalnerelRadioModePSK"
        Me.JalnerelRadioModePSK.Size = New System.Drawing.Size(66, 21)
        Me.JalnerelRadioModePSK.TabIndex = 8
        '
        'JalnerelRadioModeCW
        '
        Me.JalnerelRadioModeCW.FormattingEnabled = True
        Me.JalnerelRadioModeCW.Location = New System.Drawing.Point(151, 22)
        Me.JalnerelRadioModeCW.Name = "JalnerelRadioModeCW"
        Me.JalnerelRadioModeCW.Size = New System.Drawing.Size(66, 21)
        Me.JalnerelRadioModeCW.TabIndex = 9
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(25, 46)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(40, 13)
        Me.Label8.TabIndex = 10
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(82, 46)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(66, 13)
        Me.Label9.TabIndex = 11
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(168, 46)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(27, 13)
        Me.Label10.TabIndex = 12
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label16.Location = New System.Drawing.Point(24, 46)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(40, 13)
        Me.Label16.TabIndex = 12
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label15.Location = New System.Drawing.Point(70, 46)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(66, 13)
        Me.Label15.TabIndex = 13
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label17.Location = New System.Drawing.Point(151, 46)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(27, 13)
        Me.Label17.TabIndex = 14
        '
        'JALNERELAudioFreqRTTY
        '
        Me.JALNERELAudioFreqRTTY.Location = New System.Drawing.Point(19, 23)
        Me.JALNERELAudioFreqRTTY.Name = "JALNERELAudioFreqRTTY"
        Me.JALNERELAudioFreqRTTY.Size = New System.Drawing.Size(45, 20)
        Me.JALNERELAudioFreqRTTY.TabIndex = 15
        '
        'JALNERELAudioFreqPSK
        '
        Me.JALNERELAudioFreqPSK.Location = New System.Drawing.Point(84, 23)
        Me.JALNERELAudioFreqPSK.Name = "JALNERELAudioFreqPSK"
        Me.JALNERELAudioFreqPSK.Size = New System.Drawing.Size(45, 20)
        Me.JALNERELAudioFreqPSK.TabIndex = 16
        '
        'JALNERELAudioFreqCW
        '
        Me.JALNERELAudioFreqCW.Location = New System.Drawing.Point(144, 23)
        Me.JALNERELAudioFreqCW.Name = "JALNERELAudioFreqCW"
        Me.JALNERELAudioFreqCW.Size = New System.Drawing.Size(45, 20)
        Me.JALNERELAudioFreqCW.TabIndex = 17
        '
        'IZ4DataClusterDataSet
        '
        Me.IZ4DataClusterDataSet.DataSetName = "IZ4DataClusterDataSet"
        Me.IZ4DataClusterDataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'IZ4DataClusterDataSetBindingSource
        '
        Me.IZ4DataClusterDataSetBindingSource.DataSource = Me.IZ4DataClusterDataSet
        Me.IZ4DataClusterDataSetBindingSource.Position = 0
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ClientSize = New System.Drawing.Size(680, 509)
        Me.Controls.Add(Me.txtrcv)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.StatusBar)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(100, 100)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "Form1"
        Me.Text = "DX Cluster for NewLog by IZ4JALNEREL"
        Me.StatusBar.ResumeLayout(False)
        Me.StatusBar.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.TelnetJALNERELCluster.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Spots.ResumeLayout(False)
        Me.Spots.PerformLayout()
        CType(Me.SpotsGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        CType(Me.IZ4DataClusterDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IZ4DataClusterDataSetBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
