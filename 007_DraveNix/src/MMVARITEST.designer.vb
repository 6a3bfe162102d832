Partial Class MMVARITEST
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  Non modificarla all'interno dell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MMVARITEST))
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.edrstsnt = New System.Windows.Forms.TextBox()
        Me.edrstrcvd = New System.Windows.Forms.TextBox()
        Me.scalebox = New System.Windows.Forms.PictureBox()
        Me.waterfall = New System.Windows.Forms.PictureBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.smeter9 = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.btnMacro0 = New System.Windows.Forms.Button()
        Me.btnMacro1 = New System.Windows.Forms.Button()
        Me.btnMacro2 = New System.Windows.Forms.Button()
        Me.btnMacro3 = New System.Windows.Forms.Button()
        Me.btnMacro4 = New System.Windows.Forms.Button()
        Me.btnMacro5 = New System.Windows.Forms.Button()
        Me.btnMacro6 = New System.Windows.Forms.Button()
        Me.btnMacro7 = New System.Windows.Forms.Button()
        Me.btnMacro8 = New System.Windows.Forms.Button()
        Me.btnMacro9 = New System.Windows.Forms.Button()
        Me.lblMode = New System.Windows.Forms.Label()
        Me.lblfreq = New System.Windows.Forms.Label()
        Me.cbCatEnable = New System.Windows.Forms.CheckBox()
        Me.btnQSO = New System.Windows.Forms.Button()
        Me.MenuStrip2 = New System.Windows.Forms.MenuStrip()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.QuickSetupToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ChangeBackgroudnColorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOptionsHideWaterFall = New System.Windows.Forms.ToolStripMenuItem()
        Me.ShowLevelMetersToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClearLogFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem14 = New System.Windows.Forms.ToolStripMenuItem()
        Me.LurkerModeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TXIdleTonesTuneToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SendCWIDToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLockTX = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClearAllBuffersToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem28 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImputAudioToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OtputAudioToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ModeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PSK31ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.QPSK31USBToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.QPSK31LSBToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PSK63ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.QPSK63USBToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.QPSK63LSBToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tmrFirstRun = New System.Windows.Forms.Timer(Me.components)
        Me.TimerTrasmit = New System.Windows.Forms.Timer(Me.components)
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.Timer_SigLvel = New System.Windows.Forms.Timer(Me.components)
        Me.TimerUTC = New System.Windows.Forms.Timer(Me.components)
        Me.wftimer = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.ContextMenuStrip3 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem9 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.lblcrc = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnLog = New System.Windows.Forms.Button()
        Me.btnClear = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.edqth = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.cboBand = New System.Windows.Forms.ComboBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.rtfText = New System.Windows.Forms.RichTextBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.TableLayoutPanel5 = New System.Windows.Forms.TableLayoutPanel()
        Me.pnlDisplay = New System.Windows.Forms.Panel()
        Me.BtnCliarRX = New System.Windows.Forms.Button()
        Me.BtnCliaer = New System.Windows.Forms.Button()
        Me.BtnStopTX = New System.Windows.Forms.Button()
        Me.BtntxRTX = New System.Windows.Forms.Button()
        Me.BtnrxRTX = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.TextBoxEx2 = New DraveNix.TextBoxLines.TextBoxEx()
        Me.ContextMenuStrip2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.TimerRIGControl = New System.Windows.Forms.Timer(Me.components)
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.lblfreq2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ContextMenuStrip4 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.BandRTX1 = New System.Windows.Forms.GroupBox()
        Me.RadioButton5 = New System.Windows.Forms.RadioButton()
        Me.RadioButton4 = New System.Windows.Forms.RadioButton()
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
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.scalebox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.waterfall, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip2.SuspendLayout()
        Me.ContextMenuStrip3.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.TableLayoutPanel5.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.BandRTX1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(6, 36)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(42, 13)
        Me.Label5.TabIndex = 18
        Me.Label5.Text = "Rst Snt"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(2, 62)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(46, 13)
        Me.Label6.TabIndex = 19
        Me.Label6.Text = "Rst Rcv"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'edrstsnt
        '
        Me.edrstsnt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.edrstsnt.Location = New System.Drawing.Point(54, 29)
        Me.edrstsnt.Name = "edrstsnt"
        Me.edrstsnt.Size = New System.Drawing.Size(88, 20)
        Me.edrstsnt.TabIndex = 20
        Me.edrstsnt.Text = "599"
        '
        'edrstrcvd
        '
        Me.edrstrcvd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.edrstrcvd.Location = New System.Drawing.Point(54, 55)
        Me.edrstrcvd.Name = "edrstrcvd"
        Me.edrstrcvd.Size = New System.Drawing.Size(91, 20)
        Me.edrstrcvd.TabIndex = 21
        Me.edrstrcvd.Text = "599"
        '
        'scalebox
        '
        Me.scalebox.Location = New System.Drawing.Point(0, 0)
        Me.scalebox.Margin = New System.Windows.Forms.Padding(0)
        Me.scalebox.Name = "scalebox"
        Me.scalebox.Size = New System.Drawing.Size(622, 34)
        Me.scalebox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.scalebox.TabIndex = 0
        Me.scalebox.TabStop = False
        '
        'waterfall
        '
        Me.waterfall.Location = New System.Drawing.Point(0, 34)
        Me.waterfall.Margin = New System.Windows.Forms.Padding(0)
        Me.waterfall.Name = "waterfall"
        Me.waterfall.Size = New System.Drawing.Size(622, 61)
        Me.waterfall.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.waterfall.TabIndex = 1
        Me.waterfall.TabStop = False
        Me.ToolTip1.SetToolTip(Me.waterfall, "Right click to toggle between waterfall and spectrum" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Shift-left click" &
        " for notch")
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Black
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Controls.Add(Me.smeter9)
        Me.Panel2.Controls.Add(Me.PictureBox1)
        Me.Panel2.Controls.Add(Me.RadioButton3)
        Me.Panel2.Controls.Add(Me.RadioButton2)
        Me.Panel2.Controls.Add(Me.RadioButton1)
        Me.Panel2.Controls.Add(Me.btnMacro0)
        Me.Panel2.Controls.Add(Me.btnMacro1)
        Me.Panel2.Controls.Add(Me.btnMacro2)
        Me.Panel2.Controls.Add(Me.btnMacro3)
        Me.Panel2.Controls.Add(Me.btnMacro4)
        Me.Panel2.Controls.Add(Me.btnMacro5)
        Me.Panel2.Controls.Add(Me.btnMacro6)
        Me.Panel2.Controls.Add(Me.btnMacro7)
        Me.Panel2.Controls.Add(Me.btnMacro8)
        Me.Panel2.Controls.Add(Me.btnMacro9)
        Me.Panel2.Location = New System.Drawing.Point(4, 416)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(622, 76)
        Me.Panel2.TabIndex = 35
        '
        'smeter9
        '
        Me.smeter9.BackColor = System.Drawing.Color.Black
        Me.smeter9.Dock = System.Windows.Forms.DockStyle.Left
        Me.smeter9.Location = New System.Drawing.Point(0, 0)
        Me.smeter9.Name = "smeter9"
        Me.smeter9.Size = New System.Drawing.Size(20, 72)
        Me.smeter9.TabIndex = 50
        Me.smeter9.Tag = "0"
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(528, 11)
        Me.PictureBox1.Margin = New System.Windows.Forms.Padding(0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(51, 51)
        Me.PictureBox1.TabIndex = 49
        Me.PictureBox1.TabStop = False
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.BackColor = System.Drawing.Color.Black
        Me.RadioButton3.ForeColor = System.Drawing.Color.Gold
        Me.RadioButton3.Location = New System.Drawing.Point(418, 43)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(31, 17)
        Me.RadioButton3.TabIndex = 47
        Me.RadioButton3.Text = "3"
        Me.RadioButton3.UseVisualStyleBackColor = False
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.BackColor = System.Drawing.Color.Black
        Me.RadioButton2.ForeColor = System.Drawing.Color.Gold
        Me.RadioButton2.Location = New System.Drawing.Point(418, 27)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(31, 17)
        Me.RadioButton2.TabIndex = 46
        Me.RadioButton2.Text = "2"
        Me.RadioButton2.UseVisualStyleBackColor = False
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.BackColor = System.Drawing.Color.Black
        Me.RadioButton1.Checked = True
        Me.RadioButton1.ForeColor = System.Drawing.Color.Gold
        Me.RadioButton1.Location = New System.Drawing.Point(418, 10)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(31, 17)
        Me.RadioButton1.TabIndex = 45
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "1"
        Me.RadioButton1.UseVisualStyleBackColor = False
        '
        'btnMacro0
        '
        Me.btnMacro0.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.btnMacro0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMacro0.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.btnMacro0.Location = New System.Drawing.Point(29, 3)
        Me.btnMacro0.Margin = New System.Windows.Forms.Padding(1)
        Me.btnMacro0.Name = "btnMacro0"
        Me.btnMacro0.Size = New System.Drawing.Size(74, 24)
        Me.btnMacro0.TabIndex = 36
        Me.btnMacro0.TabStop = False
        Me.btnMacro0.Tag = "0"
        Me.btnMacro0.Text = "Button1"
        Me.btnMacro0.UseVisualStyleBackColor = False
        '
        'btnMacro1
        '
        Me.btnMacro1.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.btnMacro1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMacro1.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.btnMacro1.Location = New System.Drawing.Point(104, 3)
        Me.btnMacro1.Margin = New System.Windows.Forms.Padding(1)
        Me.btnMacro1.Name = "btnMacro1"
        Me.btnMacro1.Size = New System.Drawing.Size(74, 24)
        Me.btnMacro1.TabIndex = 37
        Me.btnMacro1.TabStop = False
        Me.btnMacro1.Tag = "1"
        Me.btnMacro1.Text = "Button2"
        Me.btnMacro1.UseVisualStyleBackColor = False
        '
        'btnMacro2
        '
        Me.btnMacro2.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.btnMacro2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMacro2.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.btnMacro2.Location = New System.Drawing.Point(179, 3)
        Me.btnMacro2.Margin = New System.Windows.Forms.Padding(1)
        Me.btnMacro2.Name = "btnMacro2"
        Me.btnMacro2.Size = New System.Drawing.Size(74, 24)
        Me.btnMacro2.TabIndex = 38
        Me.btnMacro2.TabStop = False
        Me.btnMacro2.Tag = "2"
        Me.btnMacro2.Text = "Button3"
        Me.btnMacro2.UseVisualStyleBackColor = False
        '
        'btnMacro3
        '
        Me.btnMacro3.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.btnMacro3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMacro3.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.btnMacro3.Location = New System.Drawing.Point(254, 3)
        Me.btnMacro3.Margin = New System.Windows.Forms.Padding(1)
        Me.btnMacro3.Name = "btnMacro3"
        Me.btnMacro3.Size = New System.Drawing.Size(74, 24)
        Me.btnMacro3.TabIndex = 35
        Me.btnMacro3.TabStop = False
        Me.btnMacro3.Tag = "3"
        Me.btnMacro3.Text = "Button4"
        Me.btnMacro3.UseVisualStyleBackColor = False
        '
        'btnMacro4
        '
        Me.btnMacro4.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.btnMacro4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMacro4.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.btnMacro4.Location = New System.Drawing.Point(329, 3)
        Me.btnMacro4.Margin = New System.Windows.Forms.Padding(1)
        Me.btnMacro4.Name = "btnMacro4"
        Me.btnMacro4.Size = New System.Drawing.Size(74, 24)
        Me.btnMacro4.TabIndex = 39
        Me.btnMacro4.TabStop = False
        Me.btnMacro4.Tag = "4"
        Me.btnMacro4.Text = "Button5"
        Me.btnMacro4.UseVisualStyleBackColor = False
        '
        'btnMacro5
        '
        Me.btnMacro5.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.btnMacro5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMacro5.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.btnMacro5.Location = New System.Drawing.Point(27, 39)
        Me.btnMacro5.Margin = New System.Windows.Forms.Padding(1)
        Me.btnMacro5.Name = "btnMacro5"
        Me.btnMacro5.Size = New System.Drawing.Size(74, 24)
        Me.btnMacro5.TabIndex = 40
        Me.btnMacro5.TabStop = False
        Me.btnMacro5.Tag = "5"
        Me.btnMacro5.Text = "Button6"
        Me.btnMacro5.UseVisualStyleBackColor = False
        '
        'btnMacro6
        '
        Me.btnMacro6.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.btnMacro6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMacro6.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.btnMacro6.Location = New System.Drawing.Point(103, 39)
        Me.btnMacro6.Margin = New System.Windows.Forms.Padding(1)
        Me.btnMacro6.Name = "btnMacro6"
        Me.btnMacro6.Size = New System.Drawing.Size(74, 24)
        Me.btnMacro6.TabIndex = 41
        Me.btnMacro6.TabStop = False
        Me.btnMacro6.Tag = "6"
        Me.btnMacro6.Text = "Button7"
        Me.btnMacro6.UseVisualStyleBackColor = False
        '
        'btnMacro7
        '
        Me.btnMacro7.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.btnMacro7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMacro7.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.btnMacro7.Location = New System.Drawing.Point(179, 39)
        Me.btnMacro7.Margin = New System.Windows.Forms.Padding(1)
        Me.btnMacro7.Name = "btnMacro7"
        Me.btnMacro7.Size = New System.Drawing.Size(74, 24)
        Me.btnMacro7.TabIndex = 42
        Me.btnMacro7.TabStop = False
        Me.btnMacro7.Tag = "7"
        Me.btnMacro7.Text = "Button8"
        Me.btnMacro7.UseVisualStyleBackColor = False
        '
        'btnMacro8
        '
        Me.btnMacro8.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.btnMacro8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMacro8.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.btnMacro8.Location = New System.Drawing.Point(255, 39)
        Me.btnMacro8.Margin = New System.Windows.Forms.Padding(1)
        Me.btnMacro8.Name = "btnMacro8"
        Me.btnMacro8.Size = New System.Drawing.Size(74, 24)
        Me.btnMacro8.TabIndex = 43
        Me.btnMacro8.TabStop = False
        Me.btnMacro8.Tag = "8"
        Me.btnMacro8.Text = "Button9"
        Me.btnMacro8.UseVisualStyleBackColor = False
        '
        'btnMacro9
        '
        Me.btnMacro9.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.btnMacro9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMacro9.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.btnMacro9.Location = New System.Drawing.Point(331, 39)
        Me.btnMacro9.Margin = New System.Windows.Forms.Padding(1)
        Me.btnMacro9.Name = "btnMacro9"
        Me.btnMacro9.Size = New System.Drawing.Size(74, 24)
        Me.btnMacro9.TabIndex = 44
        Me.btnMacro9.TabStop = False
        Me.btnMacro9.Tag = "9"
        Me.btnMacro9.Text = "Button10"
        Me.btnMacro9.UseVisualStyleBackColor = False
        '
        'lblMode
        '
        Me.lblMode.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblMode.AutoSize = True
        Me.lblMode.BackColor = System.Drawing.Color.Transparent
        Me.lblMode.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMode.ForeColor = System.Drawing.Color.Blue
        Me.lblMode.Location = New System.Drawing.Point(558, 3)
        Me.lblMode.Name = "lblMode"
        Me.lblMode.Size = New System.Drawing.Size(48, 19)
        Me.lblMode.TabIndex = 16
        Me.lblMode.Text = "mode"
        Me.lblMode.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblfreq
        '
        Me.lblfreq.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblfreq.AutoSize = True
        Me.lblfreq.BackColor = System.Drawing.Color.Transparent
        Me.lblfreq.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblfreq.ForeColor = System.Drawing.Color.Red
        Me.lblfreq.Location = New System.Drawing.Point(75, 3)
        Me.lblfreq.Name = "lblfreq"
        Me.lblfreq.Size = New System.Drawing.Size(39, 19)
        Me.lblfreq.TabIndex = 14
        Me.lblfreq.Text = "Freq"
        Me.lblfreq.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cbCatEnable
        '
        Me.cbCatEnable.AutoCheck = False
        Me.cbCatEnable.AutoSize = True
        Me.cbCatEnable.BackColor = System.Drawing.Color.Transparent
        Me.cbCatEnable.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbCatEnable.ForeColor = System.Drawing.Color.Blue
        Me.cbCatEnable.Location = New System.Drawing.Point(428, 504)
        Me.cbCatEnable.Name = "cbCatEnable"
        Me.cbCatEnable.Size = New System.Drawing.Size(85, 19)
        Me.cbCatEnable.TabIndex = 10
        Me.cbCatEnable.Text = "Option Cat"
        Me.cbCatEnable.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.cbCatEnable.UseVisualStyleBackColor = False
        '
        'btnQSO
        '
        Me.btnQSO.AutoSize = True
        Me.btnQSO.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnQSO.BackColor = System.Drawing.Color.Gold
        Me.btnQSO.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnQSO.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.btnQSO.Location = New System.Drawing.Point(538, 496)
        Me.btnQSO.Name = "btnQSO"
        Me.btnQSO.Size = New System.Drawing.Size(88, 28)
        Me.btnQSO.TabIndex = 28
        Me.btnQSO.Text = "QSO Mode "
        Me.btnQSO.UseVisualStyleBackColor = False
        '
        'MenuStrip2
        '
        Me.MenuStrip2.AllowMerge = False
        Me.MenuStrip2.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.MenuStrip2.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem6, Me.ToolStripMenuItem1, Me.ToolStripMenuItem14, Me.ToolStripMenuItem28, Me.ModeToolStripMenuItem})
        Me.MenuStrip2.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip2.Name = "MenuStrip2"
        Me.MenuStrip2.Size = New System.Drawing.Size(630, 26)
        Me.MenuStrip2.TabIndex = 39
        Me.MenuStrip2.Text = "MenuStrip2"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.QuickSetupToolStripMenuItem, Me.ChangeBackgroudnColorToolStripMenuItem, Me.mnuOptionsHideWaterFall, Me.ShowLevelMetersToolStripMenuItem})
        Me.ToolStripMenuItem6.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripMenuItem6.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(69, 22)
        Me.ToolStripMenuItem6.Text = "&Options"
        '
        'QuickSetupToolStripMenuItem
        '
        Me.QuickSetupToolStripMenuItem.Image = CType(resources.GetObject("QuickSetupToolStripMenuItem.Image"), System.Drawing.Image)
        Me.QuickSetupToolStripMenuItem.Name = "QuickSetupToolStripMenuItem"
        Me.QuickSetupToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F2
        Me.QuickSetupToolStripMenuItem.Size = New System.Drawing.Size(233, 22)
        Me.QuickSetupToolStripMenuItem.Text = "&Setup"
        '
        'ChangeBackgroudnColorToolStripMenuItem
        '
        Me.ChangeBackgroudnColorToolStripMenuItem.Image = CType(resources.GetObject("ChangeBackgroudnColorToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ChangeBackgroudnColorToolStripMenuItem.Name = "ChangeBackgroudnColorToolStripMenuItem"
        Me.ChangeBackgroudnColorToolStripMenuItem.Size = New System.Drawing.Size(233, 22)
        Me.ChangeBackgroudnColorToolStripMenuItem.Text = "Change Background Color"
        '
        'mnuOptionsHideWaterFall
        '
        Me.mnuOptionsHideWaterFall.Image = CType(resources.GetObject("mnuOptionsHideWaterFall.Image"), System.Drawing.Image)
        Me.mnuOptionsHideWaterFall.Name = "mnuOptionsHideWaterFall"
        Me.mnuOptionsHideWaterFall.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.H), System.Windows.Forms.Keys)
        Me.mnuOptionsHideWaterFall.Size = New System.Drawing.Size(233, 22)
        Me.mnuOptionsHideWaterFall.Text = "Hide Waterfall"
        '
        'ShowLevelMetersToolStripMenuItem
        '
        Me.ShowLevelMetersToolStripMenuItem.Checked = True
        Me.ShowLevelMetersToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ShowLevelMetersToolStripMenuItem.Name = "ShowLevelMetersToolStripMenuItem"
        Me.ShowLevelMetersToolStripMenuItem.Size = New System.Drawing.Size(233, 22)
        Me.ShowLevelMetersToolStripMenuItem.Text = "Show Level Meters"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ClearLogFileToolStripMenuItem, Me.ExitToolStripMenuItem})
        Me.ToolStripMenuItem1.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripMenuItem1.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(43, 22)
        Me.ToolStripMenuItem1.Text = "&File"
        '
        'ClearLogFileToolStripMenuItem
        '
        Me.ClearLogFileToolStripMenuItem.Image = CType(resources.GetObject("ClearLogFileToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ClearLogFileToolStripMenuItem.Name = "ClearLogFileToolStripMenuItem"
        Me.ClearLogFileToolStripMenuItem.Size = New System.Drawing.Size(158, 22)
        Me.ClearLogFileToolStripMenuItem.Text = "Clear Log File"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Image = CType(resources.GetObject("ExitToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.E), System.Windows.Forms.Keys)
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(158, 22)
        Me.ExitToolStripMenuItem.Text = "&Exit"
        '
        'ToolStripMenuItem14
        '
        Me.ToolStripMenuItem14.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LurkerModeToolStripMenuItem, Me.TXIdleTonesTuneToolStripMenuItem, Me.SendCWIDToolStripMenuItem, Me.mnuLockTX, Me.ClearAllBuffersToolStripMenuItem})
        Me.ToolStripMenuItem14.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripMenuItem14.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.ToolStripMenuItem14.Name = "ToolStripMenuItem14"
        Me.ToolStripMenuItem14.Size = New System.Drawing.Size(66, 22)
        Me.ToolStripMenuItem14.Text = "&Actions"
        '
        'LurkerModeToolStripMenuItem
        '
        Me.LurkerModeToolStripMenuItem.CheckOnClick = True
        Me.LurkerModeToolStripMenuItem.Image = CType(resources.GetObject("LurkerModeToolStripMenuItem.Image"), System.Drawing.Image)
        Me.LurkerModeToolStripMenuItem.Name = "LurkerModeToolStripMenuItem"
        Me.LurkerModeToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F2), System.Windows.Forms.Keys)
        Me.LurkerModeToolStripMenuItem.Size = New System.Drawing.Size(197, 22)
        Me.LurkerModeToolStripMenuItem.Text = "RX Mode"
        '
        'TXIdleTonesTuneToolStripMenuItem
        '
        Me.TXIdleTonesTuneToolStripMenuItem.Image = CType(resources.GetObject("TXIdleTonesTuneToolStripMenuItem.Image"), System.Drawing.Image)
        Me.TXIdleTonesTuneToolStripMenuItem.Name = "TXIdleTonesTuneToolStripMenuItem"
        Me.TXIdleTonesTuneToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F8), System.Windows.Forms.Keys)
        Me.TXIdleTonesTuneToolStripMenuItem.Size = New System.Drawing.Size(197, 22)
        Me.TXIdleTonesTuneToolStripMenuItem.Text = "TX Tones"
        '
        'SendCWIDToolStripMenuItem
        '
        Me.SendCWIDToolStripMenuItem.Image = CType(resources.GetObject("SendCWIDToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SendCWIDToolStripMenuItem.Name = "SendCWIDToolStripMenuItem"
        Me.SendCWIDToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F6), System.Windows.Forms.Keys)
        Me.SendCWIDToolStripMenuItem.Size = New System.Drawing.Size(197, 22)
        Me.SendCWIDToolStripMenuItem.Text = "CW ID"
        '
        'mnuLockTX
        '
        Me.mnuLockTX.Checked = True
        Me.mnuLockTX.CheckState = System.Windows.Forms.CheckState.Checked
        Me.mnuLockTX.Image = CType(resources.GetObject("mnuLockTX.Image"), System.Drawing.Image)
        Me.mnuLockTX.Name = "mnuLockTX"
        Me.mnuLockTX.Size = New System.Drawing.Size(197, 22)
        Me.mnuLockTX.Text = "&Lock TX/RX "
        Me.mnuLockTX.Visible = False
        '
        'ClearAllBuffersToolStripMenuItem
        '
        Me.ClearAllBuffersToolStripMenuItem.Image = CType(resources.GetObject("ClearAllBuffersToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ClearAllBuffersToolStripMenuItem.Name = "ClearAllBuffersToolStripMenuItem"
        Me.ClearAllBuffersToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F8
        Me.ClearAllBuffersToolStripMenuItem.Size = New System.Drawing.Size(197, 22)
        Me.ClearAllBuffersToolStripMenuItem.Text = "Clear All &Buffers"
        '
        'ToolStripMenuItem28
        '
        Me.ToolStripMenuItem28.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ImputAudioToolStripMenuItem, Me.OtputAudioToolStripMenuItem})
        Me.ToolStripMenuItem28.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.ToolStripMenuItem28.Name = "ToolStripMenuItem28"
        Me.ToolStripMenuItem28.Size = New System.Drawing.Size(52, 22)
        Me.ToolStripMenuItem28.Text = "Utility"
        '
        'ImputAudioToolStripMenuItem
        '
        Me.ImputAudioToolStripMenuItem.Name = "ImputAudioToolStripMenuItem"
        Me.ImputAudioToolStripMenuItem.Size = New System.Drawing.Size(142, 22)
        Me.ImputAudioToolStripMenuItem.Text = "Imput Audio"
        '
        'OtputAudioToolStripMenuItem
        '
        Me.OtputAudioToolStripMenuItem.Name = "OtputAudioToolStripMenuItem"
        Me.OtputAudioToolStripMenuItem.Size = New System.Drawing.Size(142, 22)
        Me.OtputAudioToolStripMenuItem.Text = "Otput Audio"
        '
        'ModeToolStripMenuItem
        '
        Me.ModeToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PSK31ToolStripMenuItem, Me.QPSK31USBToolStripMenuItem, Me.QPSK31LSBToolStripMenuItem, Me.PSK63ToolStripMenuItem, Me.QPSK63USBToolStripMenuItem, Me.QPSK63LSBToolStripMenuItem})
        Me.ModeToolStripMenuItem.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.ModeToolStripMenuItem.Name = "ModeToolStripMenuItem"
        Me.ModeToolStripMenuItem.Size = New System.Drawing.Size(51, 22)
        Me.ModeToolStripMenuItem.Text = "&Mode"
        Me.ModeToolStripMenuItem.Visible = False
        '
        'PSK31ToolStripMenuItem
        '
        Me.PSK31ToolStripMenuItem.Checked = True
        Me.PSK31ToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.PSK31ToolStripMenuItem.Name = "PSK31ToolStripMenuItem"
        Me.PSK31ToolStripMenuItem.Size = New System.Drawing.Size(141, 22)
        Me.PSK31ToolStripMenuItem.Tag = "0"
        Me.PSK31ToolStripMenuItem.Text = "PSK&31"
        '
        'QPSK31USBToolStripMenuItem
        '
        Me.QPSK31USBToolStripMenuItem.Name = "QPSK31USBToolStripMenuItem"
        Me.QPSK31USBToolStripMenuItem.Size = New System.Drawing.Size(141, 22)
        Me.QPSK31USBToolStripMenuItem.Tag = "1"
        Me.QPSK31USBToolStripMenuItem.Text = "&QPSK31 USB"
        '
        'QPSK31LSBToolStripMenuItem
        '
        Me.QPSK31LSBToolStripMenuItem.Name = "QPSK31LSBToolStripMenuItem"
        Me.QPSK31LSBToolStripMenuItem.Size = New System.Drawing.Size(141, 22)
        Me.QPSK31LSBToolStripMenuItem.Tag = "2"
        Me.QPSK31LSBToolStripMenuItem.Text = "QPSK31 &LSB"
        '
        'PSK63ToolStripMenuItem
        '
        Me.PSK63ToolStripMenuItem.Name = "PSK63ToolStripMenuItem"
        Me.PSK63ToolStripMenuItem.Size = New System.Drawing.Size(141, 22)
        Me.PSK63ToolStripMenuItem.Tag = "8"
        Me.PSK63ToolStripMenuItem.Text = "PSK&63"
        '
        'QPSK63USBToolStripMenuItem
        '
        Me.QPSK63USBToolStripMenuItem.Name = "QPSK63USBToolStripMenuItem"
        Me.QPSK63USBToolStripMenuItem.Size = New System.Drawing.Size(141, 22)
        Me.QPSK63USBToolStripMenuItem.Tag = "9"
        Me.QPSK63USBToolStripMenuItem.Text = "QPSK63 &USB"
        '
        'QPSK63LSBToolStripMenuItem
        '
        Me.QPSK63LSBToolStripMenuItem.Name = "QPSK63LSBToolStripMenuItem"
        Me.QPSK63LSBToolStripMenuItem.Size = New System.Drawing.Size(141, 22)
        Me.QPSK63LSBToolStripMenuItem.Tag = "10"
        Me.QPSK63LSBToolStripMenuItem.Text = "Q&PSK63 LSB"
        '
        'tmrFirstRun
        '
        Me.tmrFirstRun.Interval = 30000
        '
        'TimerTrasmit
        '
        Me.TimerTrasmit.Enabled = True
        Me.TimerTrasmit.Interval = 128
        '
        'Timer_SigLvel
        '
        Me.Timer_SigLvel.Interval = 389
        '
        'TimerUTC
        '
        Me.TimerUTC.Enabled = True
        Me.TimerUTC.Interval = 1000
        '
        'wftimer
        '
        Me.wftimer.Interval = 256
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.Text = "NotifyIcon1"
        Me.NotifyIcon1.Visible = True
        '
        'ContextMenuStrip3
        '
        Me.ContextMenuStrip3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem8, Me.ToolStripMenuItem9})
        Me.ContextMenuStrip3.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip3.Size = New System.Drawing.Size(114, 48)
        '
        'ToolStripMenuItem8
        '
        Me.ToolStripMenuItem8.Image = CType(resources.GetObject("ToolStripMenuItem8.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
        Me.ToolStripMenuItem8.Size = New System.Drawing.Size(113, 22)
        Me.ToolStripMenuItem8.Text = "Restore"
        '
        'ToolStripMenuItem9
        '
        Me.ToolStripMenuItem9.Image = CType(resources.GetObject("ToolStripMenuItem9.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem9.Name = "ToolStripMenuItem9"
        Me.ToolStripMenuItem9.Size = New System.Drawing.Size(113, 22)
        Me.ToolStripMenuItem9.Text = "Close"
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem5, Me.ToolStripMenuItem2})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(114, 48)
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Image = CType(resources.GetObject("ToolStripMenuItem5.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(113, 22)
        Me.ToolStripMenuItem5.Text = "Restore"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Image = CType(resources.GetObject("ToolStripMenuItem2.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(113, 22)
        Me.ToolStripMenuItem2.Text = "Close"
        '
        'lblcrc
        '
        Me.lblcrc.AutoSize = True
        Me.lblcrc.Location = New System.Drawing.Point(865, 284)
        Me.lblcrc.Name = "lblcrc"
        Me.lblcrc.Size = New System.Drawing.Size(0, 13)
        Me.lblcrc.TabIndex = 53
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.btnLog)
        Me.GroupBox1.Controls.Add(Me.btnClear)
        Me.GroupBox1.Controls.Add(Me.edrstsnt)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.edrstrcvd)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.edqth)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.cboBand)
        Me.GroupBox1.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(700, 37)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(198, 174)
        Me.GroupBox1.TabIndex = 54
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Text System"
        Me.GroupBox1.Visible = False
        '
        'btnLog
        '
        Me.btnLog.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLog.Location = New System.Drawing.Point(96, 141)
        Me.btnLog.Name = "btnLog"
        Me.btnLog.Size = New System.Drawing.Size(91, 22)
        Me.btnLog.TabIndex = 52
        Me.btnLog.Text = "Log QSO"
        Me.btnLog.UseVisualStyleBackColor = True
        '
        'btnClear
        '
        Me.btnClear.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClear.Location = New System.Drawing.Point(13, 141)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(75, 22)
        Me.btnClear.TabIndex = 50
        Me.btnClear.Text = "Clear"
        Me.btnClear.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(18, 88)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(30, 13)
        Me.Label7.TabIndex = 26
        Me.Label7.Text = "QTH"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'edqth
        '
        Me.edqth.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.edqth.Location = New System.Drawing.Point(54, 81)
        Me.edqth.Name = "edqth"
        Me.edqth.Size = New System.Drawing.Size(130, 20)
        Me.edqth.TabIndex = 23
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(18, 113)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(32, 13)
        Me.Label9.TabIndex = 28
        Me.Label9.Text = "Band"
        '
        'cboBand
        '
        Me.cboBand.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboBand.FormattingEnabled = True
        Me.cboBand.Items.AddRange(New Object() {"160M", "80M", "40M", "30M", "20M", "17M", "15M", "12M", "10M", "6M", "2M", "70cm", "23cm"})
        Me.cboBand.Location = New System.Drawing.Point(56, 110)
        Me.cboBand.Name = "cboBand"
        Me.cboBand.Size = New System.Drawing.Size(104, 21)
        Me.cboBand.TabIndex = 29
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.rtfText)
        Me.GroupBox2.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(6, 47)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(622, 153)
        Me.GroupBox2.TabIndex = 56
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "RX"
        '
        'rtfText
        '
        Me.rtfText.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rtfText.BackColor = System.Drawing.Color.Black
        Me.rtfText.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtfText.ForeColor = System.Drawing.Color.White
        Me.rtfText.Location = New System.Drawing.Point(6, 19)
        Me.rtfText.Name = "rtfText"
        Me.rtfText.Size = New System.Drawing.Size(610, 128)
        Me.rtfText.TabIndex = 8
        Me.rtfText.Text = ""
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Panel1)
        Me.GroupBox4.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(4, 288)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(622, 125)
        Me.GroupBox4.TabIndex = 58
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Waterfall"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.TableLayoutPanel5)
        Me.Panel1.Controls.Add(Me.pnlDisplay)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(3, 23)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(616, 99)
        Me.Panel1.TabIndex = 34
        '
        'TableLayoutPanel5
        '
        Me.TableLayoutPanel5.AutoSize = True
        Me.TableLayoutPanel5.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel5.BackColor = System.Drawing.Color.Black
        Me.TableLayoutPanel5.ColumnCount = 1
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel5.Controls.Add(Me.scalebox, 0, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.waterfall, 0, 1)
        Me.TableLayoutPanel5.Location = New System.Drawing.Point(2, 0)
        Me.TableLayoutPanel5.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel5.Name = "TableLayoutPanel5"
        Me.TableLayoutPanel5.RowCount = 2
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 34.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 61.0!))
        Me.TableLayoutPanel5.Size = New System.Drawing.Size(622, 95)
        Me.TableLayoutPanel5.TabIndex = 4
        '
        'pnlDisplay
        '
        Me.pnlDisplay.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.pnlDisplay.BackColor = System.Drawing.Color.Transparent
        Me.pnlDisplay.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlDisplay.Location = New System.Drawing.Point(2, 83)
        Me.pnlDisplay.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlDisplay.Name = "pnlDisplay"
        Me.pnlDisplay.Size = New System.Drawing.Size(834, 12)
        Me.pnlDisplay.TabIndex = 49
        '
        'BtnCliarRX
        '
        Me.BtnCliarRX.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BtnCliarRX.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnCliarRX.ForeColor = System.Drawing.Color.Black
        Me.BtnCliarRX.Location = New System.Drawing.Point(89, 498)
        Me.BtnCliarRX.Name = "BtnCliarRX"
        Me.BtnCliarRX.Size = New System.Drawing.Size(75, 26)
        Me.BtnCliarRX.TabIndex = 59
        Me.BtnCliarRX.Text = "Clear RX "
        Me.BtnCliarRX.UseVisualStyleBackColor = False
        '
        'BtnCliaer
        '
        Me.BtnCliaer.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BtnCliaer.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnCliaer.ForeColor = System.Drawing.Color.Black
        Me.BtnCliaer.Location = New System.Drawing.Point(8, 498)
        Me.BtnCliaer.Name = "BtnCliaer"
        Me.BtnCliaer.Size = New System.Drawing.Size(75, 26)
        Me.BtnCliaer.TabIndex = 60
        Me.BtnCliaer.Text = "Clear TX "
        Me.BtnCliaer.UseVisualStyleBackColor = False
        '
        'BtnStopTX
        '
        Me.BtnStopTX.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BtnStopTX.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnStopTX.ForeColor = System.Drawing.Color.White
        Me.BtnStopTX.Location = New System.Drawing.Point(341, 499)
        Me.BtnStopTX.Name = "BtnStopTX"
        Me.BtnStopTX.Size = New System.Drawing.Size(75, 26)
        Me.BtnStopTX.TabIndex = 61
        Me.BtnStopTX.Text = "STOP TX"
        Me.BtnStopTX.UseVisualStyleBackColor = False
        '
        'BtntxRTX
        '
        Me.BtntxRTX.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BtntxRTX.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtntxRTX.ForeColor = System.Drawing.Color.Black
        Me.BtntxRTX.Location = New System.Drawing.Point(170, 498)
        Me.BtntxRTX.Name = "BtntxRTX"
        Me.BtntxRTX.Size = New System.Drawing.Size(75, 26)
        Me.BtntxRTX.TabIndex = 62
        Me.BtntxRTX.Text = " TX-RTX"
        Me.BtntxRTX.UseVisualStyleBackColor = False
        '
        'BtnrxRTX
        '
        Me.BtnrxRTX.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BtnrxRTX.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnrxRTX.ForeColor = System.Drawing.Color.Black
        Me.BtnrxRTX.Location = New System.Drawing.Point(251, 498)
        Me.BtnrxRTX.Name = "BtnrxRTX"
        Me.BtnrxRTX.Size = New System.Drawing.Size(75, 26)
        Me.BtnrxRTX.TabIndex = 63
        Me.BtnrxRTX.Text = " RX-RTX"
        Me.BtnrxRTX.UseVisualStyleBackColor = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.TextBoxEx2)
        Me.GroupBox3.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(4, 200)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(622, 89)
        Me.GroupBox3.TabIndex = 57
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "TX"
        '
        'TextBoxEx2
        '
        Me.TextBoxEx2.BackColor = System.Drawing.Color.Black
        Me.TextBoxEx2.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxEx2.ForeColor = System.Drawing.Color.White
        Me.TextBoxEx2.Location = New System.Drawing.Point(5, 18)
        Me.TextBoxEx2.Multiline = True
        Me.TextBoxEx2.Name = "TextBoxEx2"
        Me.TextBoxEx2.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBoxEx2.Size = New System.Drawing.Size(612, 66)
        Me.TextBoxEx2.TabIndex = 0
        '
        'ContextMenuStrip2
        '
        Me.ContextMenuStrip2.Name = "ContextMenuStrip2"
        Me.ContextMenuStrip2.Size = New System.Drawing.Size(61, 4)
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label1.Location = New System.Drawing.Point(1, 3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(78, 19)
        Me.Label1.TabIndex = 15
        Me.Label1.Text = "Freq-Rtx1:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label2.Location = New System.Drawing.Point(499, 3)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(53, 19)
        Me.Label2.TabIndex = 17
        Me.Label2.Text = "Mode:"
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.lblfreq2)
        Me.Panel3.Controls.Add(Me.Label3)
        Me.Panel3.Controls.Add(Me.Label1)
        Me.Panel3.Controls.Add(Me.lblfreq)
        Me.Panel3.Controls.Add(Me.Label2)
        Me.Panel3.Controls.Add(Me.lblMode)
        Me.Panel3.Location = New System.Drawing.Point(12, 25)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(613, 25)
        Me.Panel3.TabIndex = 64
        '
        'lblfreq2
        '
        Me.lblfreq2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblfreq2.AutoSize = True
        Me.lblfreq2.BackColor = System.Drawing.Color.Transparent
        Me.lblfreq2.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblfreq2.ForeColor = System.Drawing.Color.Red
        Me.lblfreq2.Location = New System.Drawing.Point(251, 3)
        Me.lblfreq2.Name = "lblfreq2"
        Me.lblfreq2.Size = New System.Drawing.Size(39, 19)
        Me.lblfreq2.TabIndex = 19
        Me.lblfreq2.Text = "Freq"
        Me.lblfreq2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label3.Location = New System.Drawing.Point(177, 3)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(78, 19)
        Me.Label3.TabIndex = 18
        Me.Label3.Text = "Freq-Rtx2:"
        '
        '
        'ContextMenuStrip4
        '
        Me.ContextMenuStrip4.Name = "ContextMenuStrip4"
        Me.ContextMenuStrip4.Size = New System.Drawing.Size(61, 4)
        '
        'BandRTX1
        '
        Me.BandRTX1.Controls.Add(Me.RadioButton5)
        Me.BandRTX1.Controls.Add(Me.RadioButton4)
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
        Me.BandRTX1.Location = New System.Drawing.Point(6, 523)
        Me.BandRTX1.Name = "BandRTX1"
        Me.BandRTX1.Size = New System.Drawing.Size(620, 54)
        Me.BandRTX1.TabIndex = 168
        Me.BandRTX1.TabStop = False
        Me.BandRTX1.Text = "BAND "
        '
        'RadioButton5
        '
        Me.RadioButton5.AutoSize = True
        Me.RadioButton5.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.RadioButton5.Location = New System.Drawing.Point(573, 23)
        Me.RadioButton5.Name = "RadioButton5"
        Me.RadioButton5.Size = New System.Drawing.Size(39, 17)
        Me.RadioButton5.TabIndex = 172
        Me.RadioButton5.TabStop = True
        Me.RadioButton5.Text = "R2"
        Me.RadioButton5.UseVisualStyleBackColor = True
        '
        'RadioButton4
        '
        Me.RadioButton4.AutoSize = True
        Me.RadioButton4.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.RadioButton4.Location = New System.Drawing.Point(528, 24)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(39, 17)
        Me.RadioButton4.TabIndex = 171
        Me.RadioButton4.TabStop = True
        Me.RadioButton4.Text = "R1"
        Me.RadioButton4.UseVisualStyleBackColor = True
        '
        'Btnuhf
        '
        Me.Btnuhf.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btnuhf.Location = New System.Drawing.Point(482, 20)
        Me.Btnuhf.Name = "Btnuhf"
        Me.Btnuhf.Size = New System.Drawing.Size(38, 25)
        Me.Btnuhf.TabIndex = 0
        Me.Btnuhf.Tag = "12"
        Me.Btnuhf.Text = "430"
        Me.Btnuhf.UseVisualStyleBackColor = True
        '
        'Btn10m
        '
        Me.Btn10m.Location = New System.Drawing.Point(350, 19)
        Me.Btn10m.Name = "Btn10m"
        Me.Btn10m.Size = New System.Drawing.Size(38, 25)
        Me.Btn10m.TabIndex = 0
        Me.Btn10m.Tag = "9"
        Me.Btn10m.Text = "28"
        Me.Btn10m.UseVisualStyleBackColor = True
        '
        'Btn17m
        '
        Me.Btn17m.Location = New System.Drawing.Point(218, 20)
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
        Me.Btn2m.Location = New System.Drawing.Point(438, 20)
        Me.Btn2m.Name = "Btn2m"
        Me.Btn2m.Size = New System.Drawing.Size(38, 25)
        Me.Btn2m.TabIndex = 0
        Me.Btn2m.Tag = "11"
        Me.Btn2m.Text = "144"
        Me.Btn2m.UseVisualStyleBackColor = True
        '
        'Btn6m
        '
        Me.Btn6m.Location = New System.Drawing.Point(394, 20)
        Me.Btn6m.Name = "Btn6m"
        Me.Btn6m.Size = New System.Drawing.Size(38, 25)
        Me.Btn6m.TabIndex = 0
        Me.Btn6m.Tag = "10"
        Me.Btn6m.Text = "50"
        Me.Btn6m.UseVisualStyleBackColor = True
        '
        'Btn12m
        '
        Me.Btn12m.Location = New System.Drawing.Point(306, 20)
        Me.Btn12m.Name = "Btn12m"
        Me.Btn12m.Size = New System.Drawing.Size(38, 25)
        Me.Btn12m.TabIndex = 0
        Me.Btn12m.Tag = "8"
        Me.Btn12m.Text = "24"
        Me.Btn12m.UseVisualStyleBackColor = True
        '
        'Btn15m
        '
        Me.Btn15m.Location = New System.Drawing.Point(262, 20)
        Me.Btn15m.Name = "Btn15m"
        Me.Btn15m.Size = New System.Drawing.Size(38, 25)
        Me.Btn15m.TabIndex = 0
        Me.Btn15m.Tag = "7"
        Me.Btn15m.Text = "21"
        Me.Btn15m.UseVisualStyleBackColor = True
        '
        'btn20m
        '
        Me.btn20m.Location = New System.Drawing.Point(174, 20)
        Me.btn20m.Name = "btn20m"
        Me.btn20m.Size = New System.Drawing.Size(38, 25)
        Me.btn20m.TabIndex = 0
        Me.btn20m.Tag = "5"
        Me.btn20m.Text = "14"
        Me.btn20m.UseVisualStyleBackColor = True
        '
        'Btn30m
        '
        Me.Btn30m.Location = New System.Drawing.Point(130, 20)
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
        'MMVARITEST
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.ClientSize = New System.Drawing.Size(630, 576)
        Me.Controls.Add(Me.BandRTX1)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.btnQSO)
        Me.Controls.Add(Me.BtnStopTX)
        Me.Controls.Add(Me.cbCatEnable)
        Me.Controls.Add(Me.BtnCliarRX)
        Me.Controls.Add(Me.BtnrxRTX)
        Me.Controls.Add(Me.BtnCliaer)
        Me.Controls.Add(Me.BtntxRTX)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.lblcrc)
        Me.Controls.Add(Me.MenuStrip2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "MMVARITEST"
        Me.Text = "Form1"
        CType(Me.scalebox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.waterfall, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip2.ResumeLayout(False)
        Me.MenuStrip2.PerformLayout()
        Me.ContextMenuStrip3.ResumeLayout(False)
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.TableLayoutPanel5.ResumeLayout(False)
        Me.TableLayoutPanel5.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.BandRTX1.ResumeLayout(False)
        Me.BandRTX1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
