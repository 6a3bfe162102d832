<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DigitalContestMode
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DigitalContestMode))
        Me.BandRTX1 = New System.Windows.Forms.GroupBox()
        Me.Btnuhf = New System.Windows.Forms.Button()
        Me.Btn10m = New System.Windows.Forms.Button()
        Me.Btn17m = New System.Windows.Forms.Button()
        Me.btn40m = New System.Windows.Forms.Button()
        Me.Btn2m = New System.Windows.Forms.Button()
        Me.Btn6m = New System.Windows.Forms.Button()
        Me.Btn12m = New System.Windows.Forms.Button()
        Me.Btn15m = New System.Windows.Forms.Button()
        Me.btn20m = New System.Windows.Forms.Button()
        Me.Btn30m = New System.Windows.Forms.Button()
        Me.Btn80m = New System.Windows.Forms.Button()
        Me.btn160m = New System.Windows.Forms.Button()
        Me.BANDRTX2 = New System.Windows.Forms.GroupBox()
        Me.BtnUhfrtx2 = New System.Windows.Forms.Button()
        Me.Btn10rtx2 = New System.Windows.Forms.Button()
        Me.Btn17rtx2 = New System.Windows.Forms.Button()
        Me.Btn40rtx2 = New System.Windows.Forms.Button()
        Me.BtnVhfrtx2 = New System.Windows.Forms.Button()
        Me.Btn6rtx2 = New System.Windows.Forms.Button()
        Me.Btn12rtx2 = New System.Windows.Forms.Button()
        Me.Btn15rtx2 = New System.Windows.Forms.Button()
        Me.Btn20rtx2 = New System.Windows.Forms.Button()
        Me.Btn30rtx2 = New System.Windows.Forms.Button()
        Me.Btn80rtx2 = New System.Windows.Forms.Button()
        Me.Btn160rtx2 = New System.Windows.Forms.Button()
        Me.Lblfreqrtx1 = New System.Windows.Forms.Label()
        Me.Lblfreqrtx2 = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panelrtx2 = New System.Windows.Forms.Panel()
        Me.Panelrtx1 = New System.Windows.Forms.Panel()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.WaterfallTimer = New System.Windows.Forms.Timer(Me.components)
        Me.MMVARI = New AxMMVARILib.AxMMVARI()
        Me.CWGetTimer = New System.Windows.Forms.Timer(Me.components)
        Me.mnuWaterfallType1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuWaterfallType0 = New System.Windows.Forms.ToolStripMenuItem()
        Me.WaterfallTypeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CancelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SetDigitalModeGetToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SettingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuBar = New System.Windows.Forms.MenuStrip()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.XMMVView = New AxMMVARILib.AxXMMVView()
        Me.txtMessages = New System.Windows.Forms.TextBox()
        Me.StatusDigitalStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.BandRTX1.SuspendLayout()
        Me.BANDRTX2.SuspendLayout()
        Me.Panelrtx2.SuspendLayout()
        Me.Panelrtx1.SuspendLayout()
        CType(Me.MMVARI, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuBar.SuspendLayout()
        CType(Me.XMMVView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusDigitalStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'BandRTX1
        '
        Me.BandRTX1.Controls.Add(Me.Btnuhf)
        Me.BandRTX1.Controls.Add(Me.Btn10m)
        Me.BandRTX1.Controls.Add(Me.Btn17m)
        Me.BandRTX1.Controls.Add(Me.btn40m)
        Me.BandRTX1.Controls.Add(Me.Btn2m)
        Me.BandRTX1.Controls.Add(Me.Btn6m)
        Me.BandRTX1.Controls.Add(Me.Btn12m)
        Me.BandRTX1.Controls.Add(Me.Btn15m)
        Me.BandRTX1.Controls.Add(Me.btn20m)
        Me.BandRTX1.Controls.Add(Me.Btn30m)
        Me.BandRTX1.Controls.Add(Me.Btn80m)
        Me.BandRTX1.Controls.Add(Me.btn160m)
        Me.BandRTX1.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.BandRTX1.Location = New System.Drawing.Point(3, 3)
        Me.BandRTX1.Name = "BandRTX1"
        Me.BandRTX1.Size = New System.Drawing.Size(129, 146)
        Me.BandRTX1.TabIndex = 167
        Me.BandRTX1.TabStop = False
        Me.BandRTX1.Text = "BAND RTX1"
        '
        'Btnuhf
        '
        Me.Btnuhf.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btnuhf.Location = New System.Drawing.Point(86, 111)
        Me.Btnuhf.Name = "Btnuhf"
        Me.Btnuhf.Size = New System.Drawing.Size(38, 25)
        Me.Btnuhf.TabIndex = 0
        Me.Btnuhf.Tag = "12"
        Me.Btnuhf.Text = "430"
        Me.Btnuhf.UseVisualStyleBackColor = True
        '
        'Btn10m
        '
        Me.Btn10m.Location = New System.Drawing.Point(86, 82)
        Me.Btn10m.Name = "Btn10m"
        Me.Btn10m.Size = New System.Drawing.Size(38, 25)
        Me.Btn10m.TabIndex = 0
        Me.Btn10m.Tag = "9"
        Me.Btn10m.Text = "28"
        Me.Btn10m.UseVisualStyleBackColor = True
        '
        'Btn17m
        '
        Me.Btn17m.Location = New System.Drawing.Point(86, 51)
        Me.Btn17m.Name = "Btn17m"
        Me.Btn17m.Size = New System.Drawing.Size(38, 25)
        Me.Btn17m.TabIndex = 0
        Me.Btn17m.Tag = "6"
        Me.Btn17m.Text = "18"
        Me.Btn17m.UseVisualStyleBackColor = True
        '
        'btn40m
        '
        Me.btn40m.Location = New System.Drawing.Point(86, 20)
        Me.btn40m.Name = "btn40m"
        Me.btn40m.Size = New System.Drawing.Size(38, 25)
        Me.btn40m.TabIndex = 0
        Me.btn40m.Tag = "3"
        Me.btn40m.Text = "7"
        Me.btn40m.UseVisualStyleBackColor = True
        '
        'Btn2m
        '
        Me.Btn2m.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn2m.Location = New System.Drawing.Point(45, 111)
        Me.Btn2m.Name = "Btn2m"
        Me.Btn2m.Size = New System.Drawing.Size(38, 25)
        Me.Btn2m.TabIndex = 0
        Me.Btn2m.Tag = "11"
        Me.Btn2m.Text = "144"
        Me.Btn2m.UseVisualStyleBackColor = True
        '
        'Btn6m
        '
        Me.Btn6m.Location = New System.Drawing.Point(4, 111)
        Me.Btn6m.Name = "Btn6m"
        Me.Btn6m.Size = New System.Drawing.Size(38, 25)
        Me.Btn6m.TabIndex = 0
        Me.Btn6m.Tag = "10"
        Me.Btn6m.Text = "50"
        Me.Btn6m.UseVisualStyleBackColor = True
        '
        'Btn12m
        '
        Me.Btn12m.Location = New System.Drawing.Point(45, 82)
        Me.Btn12m.Name = "Btn12m"
        Me.Btn12m.Size = New System.Drawing.Size(38, 25)
        Me.Btn12m.TabIndex = 0
        Me.Btn12m.Tag = "8"
        Me.Btn12m.Text = "24"
        Me.Btn12m.UseVisualStyleBackColor = True
        '
        'Btn15m
        '
        Me.Btn15m.Location = New System.Drawing.Point(4, 82)
        Me.Btn15m.Name = "Btn15m"
        Me.Btn15m.Size = New System.Drawing.Size(38, 25)
        Me.Btn15m.TabIndex = 0
        Me.Btn15m.Tag = "7"
        Me.Btn15m.Text = "21"
        Me.Btn15m.UseVisualStyleBackColor = True
        '
        'btn20m
        '
        Me.btn20m.Location = New System.Drawing.Point(45, 51)
        Me.btn20m.Name = "btn20m"
        Me.btn20m.Size = New System.Drawing.Size(38, 25)
        Me.btn20m.TabIndex = 0
        Me.btn20m.Tag = "5"
        Me.btn20m.Text = "14"
        Me.btn20m.UseVisualStyleBackColor = True
        '
        'Btn30m
        '
        Me.Btn30m.Location = New System.Drawing.Point(4, 51)
        Me.Btn30m.Name = "Btn30m"
        Me.Btn30m.Size = New System.Drawing.Size(38, 25)
        Me.Btn30m.TabIndex = 0
        Me.Btn30m.Tag = "4"
        Me.Btn30m.Text = "10"
        Me.Btn30m.UseVisualStyleBackColor = True
        '
        'Btn80m
        '
        Me.Btn80m.Location = New System.Drawing.Point(45, 20)
        Me.Btn80m.Name = "Btn80m"
        Me.Btn80m.Size = New System.Drawing.Size(38, 25)
        Me.Btn80m.TabIndex = 0
        Me.Btn80m.Tag = "2"
        Me.Btn80m.Text = "3.5"
        Me.Btn80m.UseVisualStyleBackColor = True
        '
        'btn160m
        '
        Me.btn160m.Location = New System.Drawing.Point(4, 20)
        Me.btn160m.Name = "btn160m"
        Me.btn160m.Size = New System.Drawing.Size(38, 25)
        Me.btn160m.TabIndex = 0
        Me.btn160m.Tag = "1"
        Me.btn160m.Text = "1.8"
        Me.btn160m.UseVisualStyleBackColor = True
        '
        'BANDRTX2
        '
        Me.BANDRTX2.Controls.Add(Me.BtnUhfrtx2)
        Me.BANDRTX2.Controls.Add(Me.Btn10rtx2)
        Me.BANDRTX2.Controls.Add(Me.Btn17rtx2)
        Me.BANDRTX2.Controls.Add(Me.Btn40rtx2)
        Me.BANDRTX2.Controls.Add(Me.BtnVhfrtx2)
        Me.BANDRTX2.Controls.Add(Me.Btn6rtx2)
        Me.BANDRTX2.Controls.Add(Me.Btn12rtx2)
        Me.BANDRTX2.Controls.Add(Me.Btn15rtx2)
        Me.BANDRTX2.Controls.Add(Me.Btn20rtx2)
        Me.BANDRTX2.Controls.Add(Me.Btn30rtx2)
        Me.BANDRTX2.Controls.Add(Me.Btn80rtx2)
        Me.BANDRTX2.Controls.Add(Me.Btn160rtx2)
        Me.BANDRTX2.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.BANDRTX2.Location = New System.Drawing.Point(3, 3)
        Me.BANDRTX2.Name = "BANDRTX2"
        Me.BANDRTX2.Size = New System.Drawing.Size(129, 146)
        Me.BANDRTX2.TabIndex = 167
        Me.BANDRTX2.TabStop = False
        Me.BANDRTX2.Text = "BAND RTX2"
        '
        'BtnUhfrtx2
        '
        Me.BtnUhfrtx2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnUhfrtx2.Location = New System.Drawing.Point(86, 111)
        Me.BtnUhfrtx2.Name = "BtnUhfrtx2"
        Me.BtnUhfrtx2.Size = New System.Drawing.Size(38, 25)
        Me.BtnUhfrtx2.TabIndex = 0
        Me.BtnUhfrtx2.Tag = "12"
        Me.BtnUhfrtx2.Text = "430"
        Me.BtnUhfrtx2.UseVisualStyleBackColor = True
        '
        'Btn10rtx2
        '
        Me.Btn10rtx2.Location = New System.Drawing.Point(86, 82)
        Me.Btn10rtx2.Name = "Btn10rtx2"
        Me.Btn10rtx2.Size = New System.Drawing.Size(38, 25)
        Me.Btn10rtx2.TabIndex = 0
        Me.Btn10rtx2.Tag = "9"
        Me.Btn10rtx2.Text = "28"
        Me.Btn10rtx2.UseVisualStyleBackColor = True
        '
        'Btn17rtx2
        '
        Me.Btn17rtx2.Location = New System.Drawing.Point(86, 51)
        Me.Btn17rtx2.Name = "Btn17rtx2"
        Me.Btn17rtx2.Size = New System.Drawing.Size(38, 25)
        Me.Btn17rtx2.TabIndex = 0
        Me.Btn17rtx2.Tag = "6"
        Me.Btn17rtx2.Text = "18"
        Me.Btn17rtx2.UseVisualStyleBackColor = True
        '
        'Btn40rtx2
        '
        Me.Btn40rtx2.Location = New System.Drawing.Point(86, 20)
        Me.Btn40rtx2.Name = "Btn40rtx2"
        Me.Btn40rtx2.Size = New System.Drawing.Size(38, 25)
        Me.Btn40rtx2.TabIndex = 0
        Me.Btn40rtx2.Tag = "3"
        Me.Btn40rtx2.Text = "7"
        Me.Btn40rtx2.UseVisualStyleBackColor = True
        '
        'BtnVhfrtx2
        '
        Me.BtnVhfrtx2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnVhfrtx2.Location = New System.Drawing.Point(45, 111)
        Me.BtnVhfrtx2.Name = "BtnVhfrtx2"
        Me.BtnVhfrtx2.Size = New System.Drawing.Size(38, 25)
        Me.BtnVhfrtx2.TabIndex = 0
        Me.BtnVhfrtx2.Tag = "11"
        Me.BtnVhfrtx2.Text = "144"
        Me.BtnVhfrtx2.UseVisualStyleBackColor = True
        '
        'Btn6rtx2
        '
        Me.Btn6rtx2.Location = New System.Drawing.Point(4, 111)
        Me.Btn6rtx2.Name = "Btn6rtx2"
        Me.Btn6rtx2.Size = New System.Drawing.Size(38, 25)
        Me.Btn6rtx2.TabIndex = 0
        Me.Btn6rtx2.Tag = "10"
        Me.Btn6rtx2.Text = "50"
        Me.Btn6rtx2.UseVisualStyleBackColor = True
        '
        'Btn12rtx2
        '
        Me.Btn12rtx2.Location = New System.Drawing.Point(45, 82)
        Me.Btn12rtx2.Name = "Btn12rtx2"
        Me.Btn12rtx2.Size = New System.Drawing.Size(38, 25)
        Me.Btn12rtx2.TabIndex = 0
        Me.Btn12rtx2.Tag = "8"
        Me.Btn12rtx2.Text = "24"
        Me.Btn12rtx2.UseVisualStyleBackColor = True
        '
        'Btn15rtx2
        '
        Me.Btn15rtx2.Location = New System.Drawing.Point(4, 82)
        Me.Btn15rtx2.Name = "Btn15rtx2"
        Me.Btn15rtx2.Size = New System.Drawing.Size(38, 25)
        Me.Btn15rtx2.TabIndex = 0
        Me.Btn15rtx2.Tag = "7"
        Me.Btn15rtx2.Text = "21"
        Me.Btn15rtx2.UseVisualStyleBackColor = True
        '
        'Btn20rtx2
        '
        Me.Btn20rtx2.Location = New System.Drawing.Point(45, 51)
        Me.Btn20rtx2.Name = "Btn20rtx2"
        Me.Btn20rtx2.Size = New System.Drawing.Size(38, 25)
        Me.Btn20rtx2.TabIndex = 0
        Me.Btn20rtx2.Tag = "5"
        Me.Btn20rtx2.Text = "14"
        Me.Btn20rtx2.UseVisualStyleBackColor = True
        '
        'Btn30rtx2
        '
        Me.Btn30rtx2.Location = New System.Drawing.Point(4, 51)
        Me.Btn30rtx2.Name = "Btn30rtx2"
        Me.Btn30rtx2.Size = New System.Drawing.Size(38, 25)
        Me.Btn30rtx2.TabIndex = 0
        Me.Btn30rtx2.Tag = "4"
        Me.Btn30rtx2.Text = "10"
        Me.Btn30rtx2.UseVisualStyleBackColor = True
        '
        'Btn80rtx2
        '
        Me.Btn80rtx2.Location = New System.Drawing.Point(45, 20)
        Me.Btn80rtx2.Name = "Btn80rtx2"
        Me.Btn80rtx2.Size = New System.Drawing.Size(38, 25)
        Me.Btn80rtx2.TabIndex = 0
        Me.Btn80rtx2.Tag = "2"
        Me.Btn80rtx2.Text = "3.5"
        Me.Btn80rtx2.UseVisualStyleBackColor = True
        '
        'Btn160rtx2
        '
        Me.Btn160rtx2.Location = New System.Drawing.Point(4, 20)
        Me.Btn160rtx2.Name = "Btn160rtx2"
        Me.Btn160rtx2.Size = New System.Drawing.Size(38, 25)
        Me.Btn160rtx2.TabIndex = 0
        Me.Btn160rtx2.Tag = "1"
        Me.Btn160rtx2.Text = "1.8"
        Me.Btn160rtx2.UseVisualStyleBackColor = True
        '
        'Lblfreqrtx1
        '
        Me.Lblfreqrtx1.AutoSize = True
        Me.Lblfreqrtx1.ForeColor = System.Drawing.Color.Red
        Me.Lblfreqrtx1.Location = New System.Drawing.Point(63, 152)
        Me.Lblfreqrtx1.Name = "Lblfreqrtx1"
        Me.Lblfreqrtx1.Size = New System.Drawing.Size(22, 13)
        Me.Lblfreqrtx1.TabIndex = 2
        Me.Lblfreqrtx1.Text = "0.0"
        '
        'Lblfreqrtx2
        '
        Me.Lblfreqrtx2.AutoSize = True
        Me.Lblfreqrtx2.ForeColor = System.Drawing.Color.Red
        Me.Lblfreqrtx2.Location = New System.Drawing.Point(63, 152)
        Me.Lblfreqrtx2.Name = "Lblfreqrtx2"
        Me.Lblfreqrtx2.Size = New System.Drawing.Size(22, 13)
        Me.Lblfreqrtx2.TabIndex = 3
        Me.Lblfreqrtx2.Text = "0.0"
        '
        'Timer1
        '
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Gold
        Me.Label1.Location = New System.Drawing.Point(4, 152)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(53, 13)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "VFO-Rtx1"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Gold
        Me.Label2.Location = New System.Drawing.Point(4, 152)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(53, 13)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "VFO-Rtx2"
        '
        'Panelrtx2
        '
        Me.Panelrtx2.Controls.Add(Me.BANDRTX2)
        Me.Panelrtx2.Controls.Add(Me.Label2)
        Me.Panelrtx2.Controls.Add(Me.Lblfreqrtx2)
        Me.Panelrtx2.Location = New System.Drawing.Point(150, 50)
        Me.Panelrtx2.Name = "Panelrtx2"
        Me.Panelrtx2.Size = New System.Drawing.Size(139, 171)
        Me.Panelrtx2.TabIndex = 168
        '
        'Panelrtx1
        '
        Me.Panelrtx1.Controls.Add(Me.BandRTX1)
        Me.Panelrtx1.Controls.Add(Me.Label1)
        Me.Panelrtx1.Controls.Add(Me.Lblfreqrtx1)
        Me.Panelrtx1.Location = New System.Drawing.Point(8, 50)
        Me.Panelrtx1.Name = "Panelrtx1"
        Me.Panelrtx1.Size = New System.Drawing.Size(135, 171)
        Me.Panelrtx1.TabIndex = 169
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.RadioButton1.Location = New System.Drawing.Point(8, 27)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(86, 17)
        Me.RadioButton1.TabIndex = 170
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "Active-RTX1"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.RadioButton2.Location = New System.Drawing.Point(203, 27)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(86, 17)
        Me.RadioButton2.TabIndex = 171
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.Text = "Active-RTX2"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'WaterfallTimer
        '
        Me.WaterfallTimer.Interval = 1000
        '
        'MMVARI
        '
        Me.MMVARI.Enabled = True
        Me.MMVARI.Location = New System.Drawing.Point(19, 703)
        Me.MMVARI.Name = "MMVARI"
        Me.MMVARI.OcxState = CType(resources.GetObject("MMVARI.OcxState"), System.Windows.Forms.AxHost.State)
        Me.MMVARI.Size = New System.Drawing.Size(37, 25)
        Me.MMVARI.TabIndex = 188
        '
        'CWGetTimer
        '
        '
        'mnuWaterfallType1
        '
        Me.mnuWaterfallType1.Name = "mnuWaterfallType1"
        Me.mnuWaterfallType1.Size = New System.Drawing.Size(125, 22)
        Me.mnuWaterfallType1.Text = "Waterfall"
        '
        'mnuWaterfallType0
        '
        Me.mnuWaterfallType0.Name = "mnuWaterfallType0"
        Me.mnuWaterfallType0.Size = New System.Drawing.Size(125, 22)
        Me.mnuWaterfallType0.Text = "Spectrum"
        '
        'WaterfallTypeToolStripMenuItem
        '
        Me.WaterfallTypeToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuWaterfallType0, Me.mnuWaterfallType1})
        Me.WaterfallTypeToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.WaterfallTypeToolStripMenuItem.Image = CType(resources.GetObject("WaterfallTypeToolStripMenuItem.Image"), System.Drawing.Image)
        Me.WaterfallTypeToolStripMenuItem.Name = "WaterfallTypeToolStripMenuItem"
        Me.WaterfallTypeToolStripMenuItem.Size = New System.Drawing.Size(109, 20)
        Me.WaterfallTypeToolStripMenuItem.Text = "Waterfall Type"
        '
        'CancelToolStripMenuItem
        '
        Me.CancelToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.CancelToolStripMenuItem.Image = CType(resources.GetObject("CancelToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CancelToolStripMenuItem.Name = "CancelToolStripMenuItem"
        Me.CancelToolStripMenuItem.Size = New System.Drawing.Size(71, 20)
        Me.CancelToolStripMenuItem.Text = "Cancel"
        '
        'SetDigitalModeGetToolStripMenuItem
        '
        Me.SetDigitalModeGetToolStripMenuItem.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.SetDigitalModeGetToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SettingToolStripMenuItem})
        Me.SetDigitalModeGetToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.SetDigitalModeGetToolStripMenuItem.Image = CType(resources.GetObject("SetDigitalModeGetToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SetDigitalModeGetToolStripMenuItem.Name = "SetDigitalModeGetToolStripMenuItem"
        Me.SetDigitalModeGetToolStripMenuItem.Size = New System.Drawing.Size(77, 20)
        Me.SetDigitalModeGetToolStripMenuItem.Text = "Settings"
        '
        'SettingToolStripMenuItem
        '
        Me.SettingToolStripMenuItem.Name = "SettingToolStripMenuItem"
        Me.SettingToolStripMenuItem.Size = New System.Drawing.Size(111, 22)
        Me.SettingToolStripMenuItem.Text = "Setting"
        '
        'MenuBar
        '
        Me.MenuBar.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.MenuBar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SetDigitalModeGetToolStripMenuItem, Me.CancelToolStripMenuItem, Me.WaterfallTypeToolStripMenuItem})
        Me.MenuBar.Location = New System.Drawing.Point(0, 0)
        Me.MenuBar.Name = "MenuBar"
        Me.MenuBar.Size = New System.Drawing.Size(296, 24)
        Me.MenuBar.TabIndex = 185
        Me.MenuBar.Text = "Waterfall Type"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'XMMVView
        '
        Me.XMMVView.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.XMMVView.Enabled = True
        Me.XMMVView.Location = New System.Drawing.Point(8, 227)
        Me.XMMVView.Name = "XMMVView"
        Me.XMMVView.OcxState = CType(resources.GetObject("XMMVView.OcxState"), System.Windows.Forms.AxHost.State)
        Me.XMMVView.Size = New System.Drawing.Size(280, 136)
        Me.XMMVView.TabIndex = 187
        '
        'txtMessages
        '
        Me.txtMessages.Location = New System.Drawing.Point(19, 619)
        Me.txtMessages.Name = "txtMessages"
        Me.txtMessages.Size = New System.Drawing.Size(100, 20)
        Me.txtMessages.TabIndex = 172
        Me.txtMessages.Visible = False
        '
        'StatusDigitalStrip1
        '
        Me.StatusDigitalStrip1.BackColor = System.Drawing.Color.Lime
        Me.StatusDigitalStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.ToolStripStatusLabel2})
        Me.StatusDigitalStrip1.Location = New System.Drawing.Point(0, 366)
        Me.StatusDigitalStrip1.Name = "StatusDigitalStrip1"
        Me.StatusDigitalStrip1.Size = New System.Drawing.Size(296, 22)
        Me.StatusDigitalStrip1.TabIndex = 189
        Me.StatusDigitalStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.BackColor = System.Drawing.Color.Lime
        Me.ToolStripStatusLabel1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripStatusLabel1.ForeColor = System.Drawing.Color.Lime
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(0, 17)
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(0, 17)
        '
        'DigitalContestMode
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.ClientSize = New System.Drawing.Size(296, 388)
        Me.Controls.Add(Me.StatusDigitalStrip1)
        Me.Controls.Add(Me.MMVARI)
        Me.Controls.Add(Me.MenuBar)
        Me.Controls.Add(Me.XMMVView)
        Me.Controls.Add(Me.txtMessages)
        Me.Controls.Add(Me.RadioButton2)
        Me.Controls.Add(Me.RadioButton1)
        Me.Controls.Add(Me.Panelrtx1)
        Me.Controls.Add(Me.Panelrtx2)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "DigitalContestMode"
        Me.Text = "DigitalContestMode"
        Me.BandRTX1.ResumeLayout(False)
        Me.BANDRTX2.ResumeLayout(False)
        Me.Panelrtx2.ResumeLayout(False)
        Me.Panelrtx2.PerformLayout()
        Me.Panelrtx1.ResumeLayout(False)
        Me.Panelrtx1.PerformLayout()
        CType(Me.MMVARI, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuBar.ResumeLayout(False)
        Me.MenuBar.PerformLayout()
        CType(Me.XMMVView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusDigitalStrip1.ResumeLayout(False)
        Me.StatusDigitalStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents BandRTX1 As GroupBox
    Friend WithEvents Btnuhf As Button
    Friend WithEvents Btn10m As Button
    Friend WithEvents Btn17m As Button
    Friend WithEvents btn40m As Button
    Friend WithEvents Btn2m As Button
    Friend WithEvents Btn6m As Button
    Friend WithEvents Btn12m As Button
    Friend WithEvents Btn15m As Button
    Friend WithEvents btn20m As Button
    Friend WithEvents Btn30m As Button
    Friend WithEvents Btn80m As Button
    Friend WithEvents btn160m As Button
    Friend WithEvents BANDRTX2 As GroupBox
    Friend WithEvents BtnUhfrtx2 As Button
    Friend WithEvents Btn10rtx2 As Button
    Friend WithEvents Btn17rtx2 As Button
    Friend WithEvents Btn40rtx2 As Button
    Friend WithEvents BtnVhfrtx2 As Button
    Friend WithEvents Btn6rtx2 As Button
    Friend WithEvents Btn12rtx2 As Button
    Friend WithEvents Btn15rtx2 As Button
    Friend WithEvents Btn20rtx2 As Button
    Friend WithEvents Btn30rtx2 As Button
    Friend WithEvents Btn80rtx2 As Button
    Friend WithEvents Btn160rtx2 As Button
    Friend WithEvents Lblfreqrtx1 As Label
    Friend WithEvents Lblfreqrtx2 As Label
    Friend WithEvents Timer1 As Timer
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Panelrtx2 As Panel
    Friend WithEvents Panelrtx1 As Panel
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents RadioButton1 As RadioButton
    Friend WithEvents RadioButton2 As RadioButton
    Friend WithEvents WaterfallTimer As Timer
    Friend WithEvents MMVARI As AxMMVARILib.AxMMVARI
    Friend WithEvents CWGetTimer As Timer
    Friend WithEvents mnuWaterfallType1 As ToolStripMenuItem
    Friend WithEvents mnuWaterfallType0 As ToolStripMenuItem
    Friend WithEvents WaterfallTypeToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents CancelToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SetDigitalModeGetToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MenuBar As MenuStrip
    Friend WithEvents OpenFileDialog1 As OpenFileDialog
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents XMMVView As AxMMVARILib.AxXMMVView
    Friend WithEvents txtMessages As TextBox
    Friend WithEvents SettingToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents StatusDigitalStrip1 As StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel2 As ToolStripStatusLabel
End Class
