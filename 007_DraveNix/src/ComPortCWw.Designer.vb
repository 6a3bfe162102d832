Partial Class ComPortCWw
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ComPortCWw))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAutoCQ = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEnableAutoCQ = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSetAutoCQTime = New System.Windows.Forms.ToolStripMenuItem()
        Me.RS232ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConnectToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DisconnectToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ClearBufferToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ButtonMacroToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.WaterfallTypeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuWaterfallType0 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuWaterfallType1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.RefreshToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.lblSetting = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblStatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.LBLcontestmode = New System.Windows.Forms.ToolStripStatusLabel()
        Me.slabelBand = New System.Windows.Forms.ToolStripStatusLabel()
        Me.sLabelMode = New System.Windows.Forms.ToolStripStatusLabel()
        Me.sLabelAssisted = New System.Windows.Forms.ToolStripStatusLabel()
        Me.sLabelOPERATOR = New System.Windows.Forms.ToolStripStatusLabel()
        Me.sLabelTime = New System.Windows.Forms.ToolStripStatusLabel()
        Me.sLabelOVERLAY = New System.Windows.Forms.ToolStripStatusLabel()
        Me.sLabelPower = New System.Windows.Forms.ToolStripStatusLabel()
        Me.sLabelStationCategory = New System.Windows.Forms.ToolStripStatusLabel()
        Me.sLabelTrasitter = New System.Windows.Forms.ToolStripStatusLabel()
        Me.PositionLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.SerialPort1 = New System.IO.Ports.SerialPort(Me.components)
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.XMMVView = New AxMMVARILib.AxXMMVView()
        Me.RXWindow = New System.Windows.Forms.RichTextBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.RadioButton4 = New System.Windows.Forms.RadioButton()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.TXWindow = New System.Windows.Forms.TextBox()
        Me.btnSendCW = New System.Windows.Forms.Button()
        Me.TimeGetTime = New System.Windows.Forms.Timer(Me.components)
        Me.Button1 = New System.Windows.Forms.Button()
        Me.CWGetTimer = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtMessages = New System.Windows.Forms.TextBox()
        Me.Btn12 = New System.Windows.Forms.Button()
        Me.MMVARI = New AxMMVARILib.AxMMVARI()
        Me.WaterfallTimer = New System.Windows.Forms.Timer(Me.components)
        Me.TimerContQSO = New System.Windows.Forms.Timer(Me.components)
        Me.Timer4 = New System.Windows.Forms.Timer(Me.components)
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.BtnMacro8CW = New System.Windows.Forms.Button()
        Me.BtnMacro12CW = New System.Windows.Forms.Button()
        Me.BtnMacro1CW = New System.Windows.Forms.Button()
        Me.BtnMacro2CW = New System.Windows.Forms.Button()
        Me.BtnMacro3CW = New System.Windows.Forms.Button()
        Me.BtnMacro4CW = New System.Windows.Forms.Button()
        Me.BtnMacro5CW = New System.Windows.Forms.Button()
        Me.BtnMacro6CW = New System.Windows.Forms.Button()
        Me.BtnMacro7CW = New System.Windows.Forms.Button()
        Me.BtnMacro11CW = New System.Windows.Forms.Button()
        Me.BtnMacro9CW = New System.Windows.Forms.Button()
        Me.BtnMacro10CW = New System.Windows.Forms.Button()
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
        Me.MenuStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.XMMVView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.MMVARI, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.mnuRXWindowRtClick.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.RS232ToolStripMenuItem, Me.ButtonMacroToolStripMenuItem, Me.WaterfallTypeToolStripMenuItem, Me.RefreshToolStripMenuItem, Me.DeleteToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(564, 24)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExitToolStripMenuItem, Me.mnuAutoCQ})
        Me.FileToolStripMenuItem.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.FileToolStripMenuItem.Image = CType(resources.GetObject("FileToolStripMenuItem.Image"), System.Drawing.Image)
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(53, 20)
        Me.FileToolStripMenuItem.Text = "File"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.ExitToolStripMenuItem.Text = "Exit"
        '
        'mnuAutoCQ
        '
        Me.mnuAutoCQ.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuEnableAutoCQ, Me.mnuSetAutoCQTime})
        Me.mnuAutoCQ.Image = CType(resources.GetObject("mnuAutoCQ.Image"), System.Drawing.Image)
        Me.mnuAutoCQ.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.mnuAutoCQ.Name = "mnuAutoCQ"
        Me.mnuAutoCQ.Size = New System.Drawing.Size(180, 22)
        Me.mnuAutoCQ.Text = "Auto CQ"
        '
        'mnuEnableAutoCQ
        '
        Me.mnuEnableAutoCQ.Name = "mnuEnableAutoCQ"
        Me.mnuEnableAutoCQ.Size = New System.Drawing.Size(168, 22)
        Me.mnuEnableAutoCQ.Text = "Enable Auto CQ"
        '
        'mnuSetAutoCQTime
        '
        Me.mnuSetAutoCQTime.Name = "mnuSetAutoCQTime"
        Me.mnuSetAutoCQTime.Size = New System.Drawing.Size(168, 22)
        Me.mnuSetAutoCQTime.Text = "Set Auto CQ Time"
        '
        'RS232ToolStripMenuItem
        '
        Me.RS232ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ConnectToolStripMenuItem, Me.DisconnectToolStripMenuItem, Me.ToolStripSeparator2, Me.ClearBufferToolStripMenuItem})
        Me.RS232ToolStripMenuItem.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.RS232ToolStripMenuItem.Image = CType(resources.GetObject("RS232ToolStripMenuItem.Image"), System.Drawing.Image)
        Me.RS232ToolStripMenuItem.Name = "RS232ToolStripMenuItem"
        Me.RS232ToolStripMenuItem.Size = New System.Drawing.Size(90, 20)
        Me.RS232ToolStripMenuItem.Text = "Port-COM"
        '
        'ConnectToolStripMenuItem
        '
        Me.ConnectToolStripMenuItem.Name = "ConnectToolStripMenuItem"
        Me.ConnectToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.ConnectToolStripMenuItem.Text = "Connect"
        '
        'DisconnectToolStripMenuItem
        '
        Me.DisconnectToolStripMenuItem.Name = "DisconnectToolStripMenuItem"
        Me.DisconnectToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.DisconnectToolStripMenuItem.Text = "Disconnect"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(177, 6)
        '
        'ClearBufferToolStripMenuItem
        '
        Me.ClearBufferToolStripMenuItem.Name = "ClearBufferToolStripMenuItem"
        Me.ClearBufferToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.ClearBufferToolStripMenuItem.Text = "Clear Buffer"
        '
        'ButtonMacroToolStripMenuItem
        '
        Me.ButtonMacroToolStripMenuItem.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.ButtonMacroToolStripMenuItem.Image = CType(resources.GetObject("ButtonMacroToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ButtonMacroToolStripMenuItem.Name = "ButtonMacroToolStripMenuItem"
        Me.ButtonMacroToolStripMenuItem.Size = New System.Drawing.Size(108, 20)
        Me.ButtonMacroToolStripMenuItem.Text = "Button Macro"
        '
        'WaterfallTypeToolStripMenuItem
        '
        Me.WaterfallTypeToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuWaterfallType0, Me.mnuWaterfallType1})
        Me.WaterfallTypeToolStripMenuItem.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.WaterfallTypeToolStripMenuItem.Image = CType(resources.GetObject("WaterfallTypeToolStripMenuItem.Image"), System.Drawing.Image)
        Me.WaterfallTypeToolStripMenuItem.Name = "WaterfallTypeToolStripMenuItem"
        Me.WaterfallTypeToolStripMenuItem.Size = New System.Drawing.Size(109, 20)
        Me.WaterfallTypeToolStripMenuItem.Text = "Waterfall Type"
        '
        'mnuWaterfallType0
        '
        Me.mnuWaterfallType0.Name = "mnuWaterfallType0"
        Me.mnuWaterfallType0.Size = New System.Drawing.Size(180, 22)
        Me.mnuWaterfallType0.Text = "Spectrum"
        '
        'mnuWaterfallType1
        '
        Me.mnuWaterfallType1.Name = "mnuWaterfallType1"
        Me.mnuWaterfallType1.Size = New System.Drawing.Size(180, 22)
        Me.mnuWaterfallType1.Text = "Waterfall"
        '
        'RefreshToolStripMenuItem
        '
        Me.RefreshToolStripMenuItem.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.RefreshToolStripMenuItem.Image = CType(resources.GetObject("RefreshToolStripMenuItem.Image"), System.Drawing.Image)
        Me.RefreshToolStripMenuItem.Name = "RefreshToolStripMenuItem"
        Me.RefreshToolStripMenuItem.Size = New System.Drawing.Size(74, 20)
        Me.RefreshToolStripMenuItem.Text = "Refresh"
        '
        'DeleteToolStripMenuItem
        '
        Me.DeleteToolStripMenuItem.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.DeleteToolStripMenuItem.Image = CType(resources.GetObject("DeleteToolStripMenuItem.Image"), System.Drawing.Image)
        Me.DeleteToolStripMenuItem.Name = "DeleteToolStripMenuItem"
        Me.DeleteToolStripMenuItem.Size = New System.Drawing.Size(68, 20)
        Me.DeleteToolStripMenuItem.Text = "Delete"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblSetting, Me.lblStatus, Me.ToolStripStatusLabel1, Me.LBLcontestmode, Me.slabelBand, Me.sLabelMode, Me.sLabelAssisted, Me.sLabelOPERATOR, Me.sLabelTime, Me.sLabelOVERLAY, Me.sLabelPower, Me.sLabelStationCategory, Me.sLabelTrasitter, Me.PositionLabel})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 354)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(564, 22)
        Me.StatusStrip1.TabIndex = 1
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'lblSetting
        '
        Me.lblSetting.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSetting.ForeColor = System.Drawing.Color.Red
        Me.lblSetting.Name = "lblSetting"
        Me.lblSetting.Size = New System.Drawing.Size(14, 17)
        Me.lblSetting.Text = "1"
        '
        'lblStatus
        '
        Me.lblStatus.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatus.ForeColor = System.Drawing.Color.Gold
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(14, 17)
        Me.lblStatus.Text = "2"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripStatusLabel1.ForeColor = System.Drawing.Color.DarkGoldenrod
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(14, 17)
        Me.ToolStripStatusLabel1.Text = "3"
        '
        'LBLcontestmode
        '
        Me.LBLcontestmode.Name = "LBLcontestmode"
        Me.LBLcontestmode.Size = New System.Drawing.Size(0, 17)
        '
        'slabelBand
        '
        Me.slabelBand.Name = "slabelBand"
        Me.slabelBand.Size = New System.Drawing.Size(0, 17)
        '
        'sLabelMode
        '
        Me.sLabelMode.Name = "sLabelMode"
        Me.sLabelMode.Size = New System.Drawing.Size(0, 17)
        '
        'sLabelAssisted
        '
        Me.sLabelAssisted.Name = "sLabelAssisted"
        Me.sLabelAssisted.Size = New System.Drawing.Size(0, 17)
        '
        'sLabelOPERATOR
        '
        Me.sLabelOPERATOR.Name = "sLabelOPERATOR"
        Me.sLabelOPERATOR.Size = New System.Drawing.Size(0, 17)
        '
        'sLabelTime
        '
        Me.sLabelTime.Name = "sLabelTime"
        Me.sLabelTime.Size = New System.Drawing.Size(0, 17)
        '
        'sLabelOVERLAY
        '
        Me.sLabelOVERLAY.Name = "sLabelOVERLAY"
        Me.sLabelOVERLAY.Size = New System.Drawing.Size(0, 17)
        '
        'sLabelPower
        '
        Me.sLabelPower.Name = "sLabelPower"
        Me.sLabelPower.Size = New System.Drawing.Size(0, 17)
        '
        'sLabelStationCategory
        '
        Me.sLabelStationCategory.Name = "sLabelStationCategory"
        Me.sLabelStationCategory.Size = New System.Drawing.Size(0, 17)
        '
        'sLabelTrasitter
        '
        Me.sLabelTrasitter.Name = "sLabelTrasitter"
        Me.sLabelTrasitter.Size = New System.Drawing.Size(0, 17)
        '
        'PositionLabel
        '
        Me.PositionLabel.Name = "PositionLabel"
        Me.PositionLabel.Size = New System.Drawing.Size(0, 17)
        '
        'SerialPort1
        '
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.XMMVView)
        Me.GroupBox1.Controls.Add(Me.RXWindow)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.GroupBox1.Location = New System.Drawing.Point(4, 29)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(2, 4, 2, 4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(2, 4, 2, 4)
        Me.GroupBox1.Size = New System.Drawing.Size(554, 208)
        Me.GroupBox1.TabIndex = 19
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "RX buffer"
        '
        'XMMVView
        '
        Me.XMMVView.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.XMMVView.Enabled = True
        Me.XMMVView.Location = New System.Drawing.Point(8, 21)
        Me.XMMVView.Name = "XMMVView"
        Me.XMMVView.OcxState = CType(resources.GetObject("XMMVView.OcxState"), System.Windows.Forms.AxHost.State)
        Me.XMMVView.Size = New System.Drawing.Size(537, 60)
        Me.XMMVView.TabIndex = 26
        '
        'RXWindow
        '
        Me.RXWindow.BackColor = System.Drawing.Color.MidnightBlue
        Me.RXWindow.ContextMenuStrip = Me.mnuRXWindowRtClick
        Me.RXWindow.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RXWindow.ForeColor = System.Drawing.Color.White
        Me.RXWindow.Location = New System.Drawing.Point(6, 83)
        Me.RXWindow.Name = "RXWindow"
        Me.RXWindow.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.RXWindow.Size = New System.Drawing.Size(539, 117)
        Me.RXWindow.TabIndex = 25
        Me.RXWindow.Text = ""
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.RadioButton4)
        Me.GroupBox5.Controls.Add(Me.RadioButton3)
        Me.GroupBox5.Controls.Add(Me.RadioButton2)
        Me.GroupBox5.Controls.Add(Me.RadioButton1)
        Me.GroupBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.Location = New System.Drawing.Point(1002, 436)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(147, 114)
        Me.GroupBox5.TabIndex = 22
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Options"
        Me.GroupBox5.Visible = False
        '
        'RadioButton4
        '
        Me.RadioButton4.AutoSize = True
        Me.RadioButton4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton4.Location = New System.Drawing.Point(12, 91)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(115, 18)
        Me.RadioButton4.TabIndex = 3
        Me.RadioButton4.TabStop = True
        Me.RadioButton4.Text = "Convert Int to Char"
        Me.RadioButton4.UseVisualStyleBackColor = True
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton3.Location = New System.Drawing.Point(12, 67)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(115, 18)
        Me.RadioButton3.TabIndex = 2
        Me.RadioButton3.TabStop = True
        Me.RadioButton3.Text = "Convert Char to Int"
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton2.Location = New System.Drawing.Point(12, 43)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(81, 18)
        Me.RadioButton2.TabIndex = 1
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.Text = "Write Bytes"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton1.Location = New System.Drawing.Point(12, 19)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(73, 18)
        Me.RadioButton1.TabIndex = 0
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "Write Text"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.TXWindow)
        Me.GroupBox2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.GroupBox2.Location = New System.Drawing.Point(4, 244)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(398, 49)
        Me.GroupBox2.TabIndex = 23
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "TX Buffer"
        '
        'TXWindow
        '
        Me.TXWindow.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TXWindow.Location = New System.Drawing.Point(6, 18)
        Me.TXWindow.Name = "TXWindow"
        Me.TXWindow.Size = New System.Drawing.Size(385, 22)
        Me.TXWindow.TabIndex = 0
        '
        'btnSendCW
        '
        Me.btnSendCW.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSendCW.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.btnSendCW.Location = New System.Drawing.Point(408, 244)
        Me.btnSendCW.Name = "btnSendCW"
        Me.btnSendCW.Size = New System.Drawing.Size(75, 23)
        Me.btnSendCW.TabIndex = 24
        Me.btnSendCW.Text = "Send Data"
        Me.btnSendCW.UseVisualStyleBackColor = True
        '
        'TimeGetTime
        '
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Button1.Location = New System.Drawing.Point(408, 270)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(92, 23)
        Me.Button1.TabIndex = 26
        Me.Button1.Text = "CLEAER-RX"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'CWGetTimer
        '
        '
        'txtMessages
        '
        Me.txtMessages.Location = New System.Drawing.Point(964, 356)
        Me.txtMessages.Name = "txtMessages"
        Me.txtMessages.Size = New System.Drawing.Size(100, 20)
        Me.txtMessages.TabIndex = 27
        Me.txtMessages.Visible = False
        '
        'Btn12
        '
        Me.Btn12.BackColor = System.Drawing.Color.White
        Me.Btn12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn12.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Btn12.Location = New System.Drawing.Point(1070, 356)
        Me.Btn12.Name = "Btn12"
        Me.Btn12.Size = New System.Drawing.Size(83, 22)
        Me.Btn12.TabIndex = 28
        Me.Btn12.Tag = "12"
        Me.Btn12.Text = "Button1"
        Me.Btn12.UseVisualStyleBackColor = False
        Me.Btn12.Visible = False
        '
        'MMVARI
        '
        Me.MMVARI.Enabled = True
        Me.MMVARI.Location = New System.Drawing.Point(964, 382)
        Me.MMVARI.Name = "MMVARI"
        Me.MMVARI.OcxState = CType(resources.GetObject("MMVARI.OcxState"), System.Windows.Forms.AxHost.State)
        Me.MMVARI.Size = New System.Drawing.Size(37, 25)
        Me.MMVARI.TabIndex = 29
        '
        'WaterfallTimer
        '
        Me.WaterfallTimer.Interval = 1000
        '
        'TimerContQSO
        '
        Me.TimerContQSO.Interval = 5000
        '
        'Timer4
        '
        Me.Timer4.Interval = 15000
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 6
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel1.Controls.Add(Me.BtnMacro8CW, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.BtnMacro12CW, 5, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.BtnMacro1CW, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.BtnMacro2CW, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.BtnMacro3CW, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.BtnMacro4CW, 3, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.BtnMacro5CW, 4, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.BtnMacro6CW, 5, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.BtnMacro7CW, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.BtnMacro11CW, 4, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.BtnMacro9CW, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.BtnMacro10CW, 3, 1)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 297)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(560, 49)
        Me.TableLayoutPanel1.TabIndex = 76
        '
        'BtnMacro8CW
        '
        Me.BtnMacro8CW.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.BtnMacro8CW.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnMacro8CW.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnMacro8CW.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.BtnMacro8CW.Location = New System.Drawing.Point(93, 24)
        Me.BtnMacro8CW.Margin = New System.Windows.Forms.Padding(0)
        Me.BtnMacro8CW.Name = "BtnMacro8CW"
        Me.BtnMacro8CW.Size = New System.Drawing.Size(93, 25)
        Me.BtnMacro8CW.TabIndex = 75
        Me.BtnMacro8CW.Tag = "8"
        Me.BtnMacro8CW.UseVisualStyleBackColor = False
        '
        'BtnMacro12CW
        '
        Me.BtnMacro12CW.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.BtnMacro12CW.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnMacro12CW.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnMacro12CW.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.BtnMacro12CW.Location = New System.Drawing.Point(465, 24)
        Me.BtnMacro12CW.Margin = New System.Windows.Forms.Padding(0)
        Me.BtnMacro12CW.Name = "BtnMacro12CW"
        Me.BtnMacro12CW.Size = New System.Drawing.Size(95, 25)
        Me.BtnMacro12CW.TabIndex = 72
        Me.BtnMacro12CW.Tag = "12"
        Me.BtnMacro12CW.UseVisualStyleBackColor = False
        '
        'BtnMacro1CW
        '
        Me.BtnMacro1CW.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.BtnMacro1CW.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnMacro1CW.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnMacro1CW.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.BtnMacro1CW.Location = New System.Drawing.Point(0, 1)
        Me.BtnMacro1CW.Margin = New System.Windows.Forms.Padding(0, 1, 0, 0)
        Me.BtnMacro1CW.Name = "BtnMacro1CW"
        Me.BtnMacro1CW.Size = New System.Drawing.Size(93, 23)
        Me.BtnMacro1CW.TabIndex = 68
        Me.BtnMacro1CW.Tag = "1"
        Me.BtnMacro1CW.UseVisualStyleBackColor = False
        '
        'BtnMacro2CW
        '
        Me.BtnMacro2CW.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.BtnMacro2CW.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnMacro2CW.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnMacro2CW.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.BtnMacro2CW.Location = New System.Drawing.Point(93, 0)
        Me.BtnMacro2CW.Margin = New System.Windows.Forms.Padding(0)
        Me.BtnMacro2CW.Name = "BtnMacro2CW"
        Me.BtnMacro2CW.Size = New System.Drawing.Size(93, 24)
        Me.BtnMacro2CW.TabIndex = 69
        Me.BtnMacro2CW.Tag = "2"
        Me.BtnMacro2CW.UseVisualStyleBackColor = False
        '
        'BtnMacro3CW
        '
        Me.BtnMacro3CW.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.BtnMacro3CW.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnMacro3CW.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnMacro3CW.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.BtnMacro3CW.Location = New System.Drawing.Point(186, 0)
        Me.BtnMacro3CW.Margin = New System.Windows.Forms.Padding(0)
        Me.BtnMacro3CW.Name = "BtnMacro3CW"
        Me.BtnMacro3CW.Size = New System.Drawing.Size(93, 24)
        Me.BtnMacro3CW.TabIndex = 70
        Me.BtnMacro3CW.Tag = "3"
        Me.BtnMacro3CW.UseVisualStyleBackColor = False
        '
        'BtnMacro4CW
        '
        Me.BtnMacro4CW.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.BtnMacro4CW.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnMacro4CW.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnMacro4CW.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.BtnMacro4CW.Location = New System.Drawing.Point(279, 0)
        Me.BtnMacro4CW.Margin = New System.Windows.Forms.Padding(0)
        Me.BtnMacro4CW.Name = "BtnMacro4CW"
        Me.BtnMacro4CW.Size = New System.Drawing.Size(93, 24)
        Me.BtnMacro4CW.TabIndex = 71
        Me.BtnMacro4CW.Tag = "4"
        Me.BtnMacro4CW.UseVisualStyleBackColor = False
        '
        'BtnMacro5CW
        '
        Me.BtnMacro5CW.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.BtnMacro5CW.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnMacro5CW.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnMacro5CW.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.BtnMacro5CW.Location = New System.Drawing.Point(372, 0)
        Me.BtnMacro5CW.Margin = New System.Windows.Forms.Padding(0)
        Me.BtnMacro5CW.Name = "BtnMacro5CW"
        Me.BtnMacro5CW.Size = New System.Drawing.Size(93, 24)
        Me.BtnMacro5CW.TabIndex = 72
        Me.BtnMacro5CW.Tag = "5"
        Me.BtnMacro5CW.UseVisualStyleBackColor = False
        '
        'BtnMacro6CW
        '
        Me.BtnMacro6CW.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.BtnMacro6CW.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnMacro6CW.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnMacro6CW.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.BtnMacro6CW.Location = New System.Drawing.Point(465, 0)
        Me.BtnMacro6CW.Margin = New System.Windows.Forms.Padding(0)
        Me.BtnMacro6CW.Name = "BtnMacro6CW"
        Me.BtnMacro6CW.Size = New System.Drawing.Size(95, 24)
        Me.BtnMacro6CW.TabIndex = 73
        Me.BtnMacro6CW.Tag = "6"
        Me.BtnMacro6CW.UseVisualStyleBackColor = False
        '
        'BtnMacro7CW
        '
        Me.BtnMacro7CW.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.BtnMacro7CW.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnMacro7CW.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnMacro7CW.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.BtnMacro7CW.Location = New System.Drawing.Point(0, 24)
        Me.BtnMacro7CW.Margin = New System.Windows.Forms.Padding(0)
        Me.BtnMacro7CW.Name = "BtnMacro7CW"
        Me.BtnMacro7CW.Size = New System.Drawing.Size(93, 25)
        Me.BtnMacro7CW.TabIndex = 74
        Me.BtnMacro7CW.Tag = "7"
        Me.BtnMacro7CW.UseVisualStyleBackColor = False
        '
        'BtnMacro11CW
        '
        Me.BtnMacro11CW.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.BtnMacro11CW.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnMacro11CW.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnMacro11CW.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.BtnMacro11CW.Location = New System.Drawing.Point(372, 24)
        Me.BtnMacro11CW.Margin = New System.Windows.Forms.Padding(0)
        Me.BtnMacro11CW.Name = "BtnMacro11CW"
        Me.BtnMacro11CW.Size = New System.Drawing.Size(93, 25)
        Me.BtnMacro11CW.TabIndex = 78
        Me.BtnMacro11CW.Tag = "11"
        Me.BtnMacro11CW.UseVisualStyleBackColor = False
        '
        'BtnMacro9CW
        '
        Me.BtnMacro9CW.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.BtnMacro9CW.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnMacro9CW.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnMacro9CW.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.BtnMacro9CW.Location = New System.Drawing.Point(186, 24)
        Me.BtnMacro9CW.Margin = New System.Windows.Forms.Padding(0)
        Me.BtnMacro9CW.Name = "BtnMacro9CW"
        Me.BtnMacro9CW.Size = New System.Drawing.Size(93, 25)
        Me.BtnMacro9CW.TabIndex = 76
        Me.BtnMacro9CW.Tag = "9"
        Me.BtnMacro9CW.UseVisualStyleBackColor = False
        '
        'BtnMacro10CW
        '
        Me.BtnMacro10CW.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.BtnMacro10CW.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnMacro10CW.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnMacro10CW.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.BtnMacro10CW.Location = New System.Drawing.Point(279, 24)
        Me.BtnMacro10CW.Margin = New System.Windows.Forms.Padding(0)
        Me.BtnMacro10CW.Name = "BtnMacro10CW"
        Me.BtnMacro10CW.Size = New System.Drawing.Size(93, 25)
        Me.BtnMacro10CW.TabIndex = 77
        Me.BtnMacro10CW.Tag = "10"
        Me.BtnMacro10CW.UseVisualStyleBackColor = False
        '
        'mnuRXWindowRtClick
        '
        Me.mnuRXWindowRtClick.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuCMCall, Me.mnuCMName, Me.mnuCMRSTRcvd, Me.mnuCMCQZone, Me.mnuCMITUZone, Me.mnuCMGridSquare, Me.mnuCMState_Prov, Me.mnuCMRcvdNr})
        Me.mnuRXWindowRtClick.Name = "mnuRXWindowRtClick"
        Me.mnuRXWindowRtClick.Size = New System.Drawing.Size(136, 180)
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
        'ComPortCWw
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.ClientSize = New System.Drawing.Size(564, 376)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.MMVARI)
        Me.Controls.Add(Me.Btn12)
        Me.Controls.Add(Me.txtMessages)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.btnSendCW)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.Name = "ComPortCWw"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Send Message CW"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.XMMVView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.MMVARI, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.mnuRXWindowRtClick.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
