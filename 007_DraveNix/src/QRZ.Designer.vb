Partial Class QRZ
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim ToolStripButton6 As System.Windows.Forms.ToolStripButton
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(QRZ))
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.QRZManualLookup = New System.Windows.Forms.TabPage()
        Me.Imagepb = New System.Windows.Forms.PictureBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.QRZLogBook = New System.Windows.Forms.TabPage()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.QRZWebSite = New System.Windows.Forms.TabPage()
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser()
        Me.WebSource = New System.Windows.Forms.TextBox()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.QRZSetup = New System.Windows.Forms.TabPage()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Lmqsl = New System.Windows.Forms.Label()
        Me.Leqsl = New System.Windows.Forms.Label()
        Me.Llotw = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.NickName = New System.Windows.Forms.Label()
        Me.Lcountry = New System.Windows.Forms.Label()
        Me.Laddr2 = New System.Windows.Forms.Label()
        Me.Laddr1 = New System.Windows.Forms.Label()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.LXMLError = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.LSubExp = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.LXMLMessage = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.LSessionkey = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.Lexpdate = New System.Windows.Forms.Label()
        Me.Lclass = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Lemail = New System.Windows.Forms.Label()
        Me.label11 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.label8 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Lefdate = New System.Windows.Forms.Label()
        Me.label14 = New System.Windows.Forms.Label()
        Me.Lcodes = New System.Windows.Forms.Label()
        Me.label18 = New System.Windows.Forms.Label()
        Me.Lu_views = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Lp_call = New System.Windows.Forms.Label()
        Me.Lqslmgr = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Ltrustee = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Laliases = New System.Windows.Forms.Label()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.Lblbering = New System.Windows.Forms.Label()
        Me.Lcounty = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Lgrid = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Llon = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Llat = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.LTimeZone = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.LGMTOffset = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.LDST = New System.Windows.Forms.Label()
        Me.Lcqzone = New System.Windows.Forms.Label()
        Me.Lituzone = New System.Windows.Forms.Label()
        Me.Liota = New System.Windows.Forms.Label()
        Me.label28 = New System.Windows.Forms.Label()
        Me.label31 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.LAreaCode = New System.Windows.Forms.Label()
        Me.Lfullname = New System.Windows.Forms.Label()
        Me.Lcall = New System.Windows.Forms.Label()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.BtnViewUploadResults = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.ResultStatus = New System.Windows.Forms.Label()
        Me.btnQRZLogStatus = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.QRZAdifRecords = New System.Windows.Forms.Label()
        Me.cmbProcessandUpload = New System.Windows.Forms.Button()
        Me.cmbBrowseforUploadADIF = New System.Windows.Forms.Button()
        Me.txtUploadADIFPathQRZ = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.cmbActiveLogbook = New System.Windows.Forms.ComboBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.chkUseQRZLookup = New System.Windows.Forms.CheckBox()
        Me.chkAlwaysSendtoQRZ = New System.Windows.Forms.CheckBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.chkEnableQRZLogbook = New System.Windows.Forms.CheckBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.BtnAdd = New System.Windows.Forms.Button()
        Me.txtLBKey = New System.Windows.Forms.TextBox()
        Me.txtLBID = New System.Windows.Forms.TextBox()
        Me.txtLBName = New System.Windows.Forms.TextBox()
        Me.LogbookInfo = New System.Windows.Forms.ListView()
        Me.LBName = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.LBId = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.LBKey = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtQRZPassword = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtQRZUsername = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.MtabControl1 = New DraveNix.MTABControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton()
        Me.URL = New System.Windows.Forms.ToolStripTextBox()
        ToolStripButton6 = New System.Windows.Forms.ToolStripButton()
        Me.TabControl1.SuspendLayout()
        Me.QRZManualLookup.SuspendLayout()
        CType(Me.Imagepb, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.QRZLogBook.SuspendLayout()
        Me.QRZWebSite.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.MtabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStripButton6
        '
        ToolStripButton6.AutoSize = False
        ToolStripButton6.BackColor = System.Drawing.Color.LightGray
        ToolStripButton6.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        ToolStripButton6.ForeColor = System.Drawing.Color.Blue
        ToolStripButton6.ImageTransparentColor = System.Drawing.Color.Magenta
        ToolStripButton6.Margin = New System.Windows.Forms.Padding(10, 1, 0, 2)
        ToolStripButton6.Name = "ToolStripButton6"
        ToolStripButton6.Size = New System.Drawing.Size(23, 22)
        ToolStripButton6.Text = "Go"
        ToolStripButton6.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        AddHandler ToolStripButton6.Click, AddressOf ToolStripButton6_Click
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.QRZManualLookup)
        Me.TabControl1.Controls.Add(Me.QRZLogBook)
        Me.TabControl1.Controls.Add(Me.QRZWebSite)
        Me.TabControl1.Controls.Add(Me.QRZSetup)
        Me.TabControl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(1440, 308)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(106, 94)
        Me.TabControl1.TabIndex = 0
        '
        'QRZManualLookup
        '
        Me.QRZManualLookup.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.QRZManualLookup.Controls.Add(Me.Imagepb)
        Me.QRZManualLookup.Controls.Add(Me.GroupBox5)
        Me.QRZManualLookup.Location = New System.Drawing.Point(4, 22)
        Me.QRZManualLookup.Name = "QRZManualLookup"
        Me.QRZManualLookup.Padding = New System.Windows.Forms.Padding(3)
        Me.QRZManualLookup.Size = New System.Drawing.Size(98, 68)
        Me.QRZManualLookup.TabIndex = 0
        Me.QRZManualLookup.Text = "QRZ Manual XML Lookup"
        '
        'Imagepb
        '
        Me.Imagepb.Location = New System.Drawing.Point(771, 430)
        Me.Imagepb.Name = "Imagepb"
        Me.Imagepb.Size = New System.Drawing.Size(13, 16)
        Me.Imagepb.TabIndex = 178
        Me.Imagepb.TabStop = False
        '
        'GroupBox5
        '
        Me.GroupBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.GroupBox5.Location = New System.Drawing.Point(14, 60)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(757, 386)
        Me.GroupBox5.TabIndex = 3
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Call Info"
        '
        'QRZLogBook
        '
        Me.QRZLogBook.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.QRZLogBook.Controls.Add(Me.Label35)
        Me.QRZLogBook.Controls.Add(Me.Label4)
        Me.QRZLogBook.Location = New System.Drawing.Point(4, 22)
        Me.QRZLogBook.Name = "QRZLogBook"
        Me.QRZLogBook.Padding = New System.Windows.Forms.Padding(3)
        Me.QRZLogBook.Size = New System.Drawing.Size(98, 68)
        Me.QRZLogBook.TabIndex = 1
        Me.QRZLogBook.Text = "QRZ Logbook"
        '
        'Label35
        '
        Me.Label35.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label35.Location = New System.Drawing.Point(299, 222)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(281, 215)
        Me.Label35.TabIndex = 41
        Me.Label35.Text = resources.GetString("Label35.Text")
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label4.Location = New System.Drawing.Point(6, 222)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(281, 215)
        Me.Label4.TabIndex = 33
        Me.Label4.Text = resources.GetString("Label4.Text")
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'QRZWebSite
        '
        Me.QRZWebSite.Controls.Add(Me.WebBrowser1)
        Me.QRZWebSite.Controls.Add(Me.WebSource)
        Me.QRZWebSite.Controls.Add(Me.ToolStrip1)
        Me.QRZWebSite.Location = New System.Drawing.Point(4, 22)
        Me.QRZWebSite.Name = "QRZWebSite"
        Me.QRZWebSite.Size = New System.Drawing.Size(98, 68)
        Me.QRZWebSite.TabIndex = 2
        Me.QRZWebSite.Text = "QRZ WebSite"
        Me.QRZWebSite.UseVisualStyleBackColor = True
        '
        'WebBrowser1
        '
        Me.WebBrowser1.Location = New System.Drawing.Point(78, 28)
        Me.WebBrowser1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.Size = New System.Drawing.Size(250, 148)
        Me.WebBrowser1.TabIndex = 0
        '
        'WebSource
        '
        Me.WebSource.Location = New System.Drawing.Point(48, 356)
        Me.WebSource.Multiline = True
        Me.WebSource.Name = "WebSource"
        Me.WebSource.Size = New System.Drawing.Size(509, 84)
        Me.WebSource.TabIndex = 2
        Me.WebSource.Visible = False
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(98, 25)
        Me.ToolStrip1.TabIndex = 1
        '
        'QRZSetup
        '
        Me.QRZSetup.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.QRZSetup.Location = New System.Drawing.Point(4, 22)
        Me.QRZSetup.Name = "QRZSetup"
        Me.QRZSetup.Size = New System.Drawing.Size(98, 68)
        Me.QRZSetup.TabIndex = 3
        Me.QRZSetup.Text = "QRZ Setup"
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.Label41)
        Me.GroupBox9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox9.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.GroupBox9.Location = New System.Drawing.Point(6, 308)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(223, 39)
        Me.GroupBox9.TabIndex = 7
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Program version "
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label41.Location = New System.Drawing.Point(6, 16)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(0, 13)
        Me.Label41.TabIndex = 6
        '
        'Lmqsl
        '
        Me.Lmqsl.AutoSize = True
        Me.Lmqsl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lmqsl.ForeColor = System.Drawing.Color.MediumBlue
        Me.Lmqsl.Location = New System.Drawing.Point(364, 341)
        Me.Lmqsl.Name = "Lmqsl"
        Me.Lmqsl.Size = New System.Drawing.Size(11, 13)
        Me.Lmqsl.TabIndex = 177
        Me.Lmqsl.Tag = "x"
        Me.Lmqsl.Text = "."
        '
        'Leqsl
        '
        Me.Leqsl.AutoSize = True
        Me.Leqsl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Leqsl.ForeColor = System.Drawing.Color.MediumBlue
        Me.Leqsl.Location = New System.Drawing.Point(364, 325)
        Me.Leqsl.Name = "Leqsl"
        Me.Leqsl.Size = New System.Drawing.Size(11, 13)
        Me.Leqsl.TabIndex = 176
        Me.Leqsl.Tag = "x"
        Me.Leqsl.Text = "."
        '
        'Llotw
        '
        Me.Llotw.AutoSize = True
        Me.Llotw.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Llotw.ForeColor = System.Drawing.Color.MediumBlue
        Me.Llotw.Location = New System.Drawing.Point(364, 308)
        Me.Llotw.Name = "Llotw"
        Me.Llotw.Size = New System.Drawing.Size(11, 13)
        Me.Llotw.TabIndex = 175
        Me.Llotw.Tag = "x"
        Me.Llotw.Text = "."
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label37.Location = New System.Drawing.Point(311, 341)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(34, 13)
        Me.Label37.TabIndex = 173
        Me.Label37.Tag = "a"
        Me.Label37.Text = "Mail:"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label38.Location = New System.Drawing.Point(311, 325)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(42, 13)
        Me.Label38.TabIndex = 172
        Me.Label38.Tag = "a"
        Me.Label38.Text = "eQSL:"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label39.Location = New System.Drawing.Point(311, 308)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(47, 13)
        Me.Label39.TabIndex = 174
        Me.Label39.Tag = "a"
        Me.Label39.Text = "LOTW:"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'NickName
        '
        Me.NickName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NickName.ForeColor = System.Drawing.Color.Blue
        Me.NickName.Location = New System.Drawing.Point(94, 60)
        Me.NickName.Name = "NickName"
        Me.NickName.Size = New System.Drawing.Size(100, 32)
        Me.NickName.TabIndex = 171
        Me.NickName.Tag = "x"
        Me.NickName.Text = "."
        '
        'Lcountry
        '
        Me.Lcountry.AutoSize = True
        Me.Lcountry.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lcountry.ForeColor = System.Drawing.Color.Blue
        Me.Lcountry.Location = New System.Drawing.Point(15, 141)
        Me.Lcountry.Name = "Lcountry"
        Me.Lcountry.Size = New System.Drawing.Size(12, 16)
        Me.Lcountry.TabIndex = 170
        Me.Lcountry.Tag = "x"
        Me.Lcountry.Text = "."
        '
        'Laddr2
        '
        Me.Laddr2.AutoSize = True
        Me.Laddr2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Laddr2.ForeColor = System.Drawing.Color.Blue
        Me.Laddr2.Location = New System.Drawing.Point(15, 125)
        Me.Laddr2.Name = "Laddr2"
        Me.Laddr2.Size = New System.Drawing.Size(12, 16)
        Me.Laddr2.TabIndex = 169
        Me.Laddr2.Tag = "x"
        Me.Laddr2.Text = "."
        '
        'Laddr1
        '
        Me.Laddr1.AutoSize = True
        Me.Laddr1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Laddr1.ForeColor = System.Drawing.Color.Blue
        Me.Laddr1.Location = New System.Drawing.Point(15, 101)
        Me.Laddr1.Name = "Laddr1"
        Me.Laddr1.Size = New System.Drawing.Size(12, 16)
        Me.Laddr1.TabIndex = 168
        Me.Laddr1.Tag = "x"
        Me.Laddr1.Text = "."
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.LXMLError)
        Me.GroupBox8.Controls.Add(Me.Label36)
        Me.GroupBox8.Controls.Add(Me.LSubExp)
        Me.GroupBox8.Controls.Add(Me.Label34)
        Me.GroupBox8.Controls.Add(Me.LXMLMessage)
        Me.GroupBox8.Controls.Add(Me.Label33)
        Me.GroupBox8.Controls.Add(Me.LSessionkey)
        Me.GroupBox8.Controls.Add(Me.Label32)
        Me.GroupBox8.Location = New System.Drawing.Point(3, 313)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(747, 104)
        Me.GroupBox8.TabIndex = 167
        Me.GroupBox8.TabStop = False
        '
        'LXMLError
        '
        Me.LXMLError.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LXMLError.ForeColor = System.Drawing.Color.Red
        Me.LXMLError.Location = New System.Drawing.Point(81, 60)
        Me.LXMLError.Name = "LXMLError"
        Me.LXMLError.Size = New System.Drawing.Size(356, 19)
        Me.LXMLError.TabIndex = 9
        Me.LXMLError.Tag = "z"
        Me.LXMLError.Text = "."
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label36.Location = New System.Drawing.Point(8, 60)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(67, 13)
        Me.Label36.TabIndex = 8
        Me.Label36.Tag = "a"
        Me.Label36.Text = "XML Error:"
        '
        'LSubExp
        '
        Me.LSubExp.AutoSize = True
        Me.LSubExp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LSubExp.ForeColor = System.Drawing.Color.Yellow
        Me.LSubExp.Location = New System.Drawing.Point(109, 42)
        Me.LSubExp.Name = "LSubExp"
        Me.LSubExp.Size = New System.Drawing.Size(11, 13)
        Me.LSubExp.TabIndex = 5
        Me.LSubExp.Tag = "z"
        Me.LSubExp.Text = "."
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label34.Location = New System.Drawing.Point(6, 42)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(97, 13)
        Me.Label34.TabIndex = 4
        Me.Label34.Tag = "a"
        Me.Label34.Text = "Sub Experation:"
        '
        'LXMLMessage
        '
        Me.LXMLMessage.AutoSize = True
        Me.LXMLMessage.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LXMLMessage.ForeColor = System.Drawing.Color.Yellow
        Me.LXMLMessage.Location = New System.Drawing.Point(102, 83)
        Me.LXMLMessage.Name = "LXMLMessage"
        Me.LXMLMessage.Size = New System.Drawing.Size(11, 13)
        Me.LXMLMessage.TabIndex = 3
        Me.LXMLMessage.Tag = "z"
        Me.LXMLMessage.Text = "."
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label33.Location = New System.Drawing.Point(6, 83)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(90, 13)
        Me.Label33.TabIndex = 2
        Me.Label33.Tag = "a"
        Me.Label33.Text = "XML Message:"
        '
        'LSessionkey
        '
        Me.LSessionkey.AutoSize = True
        Me.LSessionkey.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LSessionkey.ForeColor = System.Drawing.Color.Yellow
        Me.LSessionkey.Location = New System.Drawing.Point(92, 21)
        Me.LSessionkey.Name = "LSessionkey"
        Me.LSessionkey.Size = New System.Drawing.Size(11, 13)
        Me.LSessionkey.TabIndex = 1
        Me.LSessionkey.Tag = "z"
        Me.LSessionkey.Text = "."
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label32.Location = New System.Drawing.Point(6, 21)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(80, 13)
        Me.Label32.TabIndex = 0
        Me.Label32.Tag = "a"
        Me.Label32.Text = "Session Key:"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.Lexpdate)
        Me.GroupBox6.Controls.Add(Me.Lclass)
        Me.GroupBox6.Controls.Add(Me.Label6)
        Me.GroupBox6.Controls.Add(Me.Lemail)
        Me.GroupBox6.Controls.Add(Me.label11)
        Me.GroupBox6.Controls.Add(Me.Label7)
        Me.GroupBox6.Controls.Add(Me.label8)
        Me.GroupBox6.Controls.Add(Me.Label12)
        Me.GroupBox6.Controls.Add(Me.Lefdate)
        Me.GroupBox6.Controls.Add(Me.label14)
        Me.GroupBox6.Controls.Add(Me.Lcodes)
        Me.GroupBox6.Controls.Add(Me.label18)
        Me.GroupBox6.Controls.Add(Me.Lu_views)
        Me.GroupBox6.Controls.Add(Me.Label17)
        Me.GroupBox6.Controls.Add(Me.Lp_call)
        Me.GroupBox6.Controls.Add(Me.Lqslmgr)
        Me.GroupBox6.Controls.Add(Me.Label19)
        Me.GroupBox6.Controls.Add(Me.Ltrustee)
        Me.GroupBox6.Controls.Add(Me.Label20)
        Me.GroupBox6.Controls.Add(Me.Laliases)
        Me.GroupBox6.Location = New System.Drawing.Point(3, 15)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(451, 292)
        Me.GroupBox6.TabIndex = 166
        Me.GroupBox6.TabStop = False
        '
        'Lexpdate
        '
        Me.Lexpdate.AutoSize = True
        Me.Lexpdate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lexpdate.ForeColor = System.Drawing.Color.MediumBlue
        Me.Lexpdate.Location = New System.Drawing.Point(64, 49)
        Me.Lexpdate.Name = "Lexpdate"
        Me.Lexpdate.Size = New System.Drawing.Size(11, 13)
        Me.Lexpdate.TabIndex = 125
        Me.Lexpdate.Tag = "x"
        Me.Lexpdate.Text = "."
        '
        'Lclass
        '
        Me.Lclass.AutoSize = True
        Me.Lclass.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lclass.ForeColor = System.Drawing.Color.MediumBlue
        Me.Lclass.Location = New System.Drawing.Point(263, 16)
        Me.Lclass.Name = "Lclass"
        Me.Lclass.Size = New System.Drawing.Size(11, 13)
        Me.Lclass.TabIndex = 129
        Me.Lclass.Tag = "x"
        Me.Lclass.Text = "."
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label6.Location = New System.Drawing.Point(6, 16)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(41, 13)
        Me.Label6.TabIndex = 119
        Me.Label6.Tag = "a"
        Me.Label6.Text = "Email:"
        '
        'Lemail
        '
        Me.Lemail.AutoSize = True
        Me.Lemail.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lemail.ForeColor = System.Drawing.Color.MediumBlue
        Me.Lemail.Location = New System.Drawing.Point(64, 16)
        Me.Lemail.Name = "Lemail"
        Me.Lemail.Size = New System.Drawing.Size(11, 13)
        Me.Lemail.TabIndex = 120
        Me.Lemail.Tag = "x"
        Me.Lemail.Text = "."
        '
        'label11
        '
        Me.label11.AutoSize = True
        Me.label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label11.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.label11.Location = New System.Drawing.Point(216, 16)
        Me.label11.Name = "label11"
        Me.label11.Size = New System.Drawing.Size(41, 13)
        Me.label11.TabIndex = 128
        Me.label11.Tag = "a"
        Me.label11.Text = "Class:"
        Me.label11.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label7.Location = New System.Drawing.Point(6, 49)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(52, 13)
        Me.Label7.TabIndex = 124
        Me.Label7.Tag = "a"
        Me.Label7.Text = "Expires:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'label8
        '
        Me.label8.AutoSize = True
        Me.label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label8.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.label8.Location = New System.Drawing.Point(6, 33)
        Me.label8.Name = "label8"
        Me.label8.Size = New System.Drawing.Size(48, 13)
        Me.label8.TabIndex = 122
        Me.label8.Tag = "a"
        Me.label8.Text = "Issued:"
        Me.label8.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label12.Location = New System.Drawing.Point(15, 199)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(51, 13)
        Me.Label12.TabIndex = 121
        Me.Label12.Tag = "a"
        Me.Label12.Text = "Aliases:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'Lefdate
        '
        Me.Lefdate.AutoSize = True
        Me.Lefdate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lefdate.ForeColor = System.Drawing.Color.MediumBlue
        Me.Lefdate.Location = New System.Drawing.Point(64, 33)
        Me.Lefdate.Name = "Lefdate"
        Me.Lefdate.Size = New System.Drawing.Size(11, 13)
        Me.Lefdate.TabIndex = 123
        Me.Lefdate.Tag = "x"
        Me.Lefdate.Text = "."
        '
        'label14
        '
        Me.label14.AutoSize = True
        Me.label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label14.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.label14.Location = New System.Drawing.Point(215, 33)
        Me.label14.Name = "label14"
        Me.label14.Size = New System.Drawing.Size(46, 13)
        Me.label14.TabIndex = 115
        Me.label14.Tag = "a"
        Me.label14.Text = "Codes:"
        Me.label14.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'Lcodes
        '
        Me.Lcodes.AutoSize = True
        Me.Lcodes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lcodes.ForeColor = System.Drawing.Color.MediumBlue
        Me.Lcodes.Location = New System.Drawing.Point(263, 33)
        Me.Lcodes.Name = "Lcodes"
        Me.Lcodes.Size = New System.Drawing.Size(11, 13)
        Me.Lcodes.TabIndex = 116
        Me.Lcodes.Tag = "x"
        Me.Lcodes.Text = "."
        '
        'label18
        '
        Me.label18.AutoSize = True
        Me.label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label18.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.label18.Location = New System.Drawing.Point(216, 46)
        Me.label18.Name = "label18"
        Me.label18.Size = New System.Drawing.Size(59, 13)
        Me.label18.TabIndex = 123
        Me.label18.Tag = "a"
        Me.label18.Text = "Lookups:"
        Me.label18.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'Lu_views
        '
        Me.Lu_views.AutoSize = True
        Me.Lu_views.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lu_views.ForeColor = System.Drawing.Color.MediumBlue
        Me.Lu_views.Location = New System.Drawing.Point(281, 46)
        Me.Lu_views.Name = "Lu_views"
        Me.Lu_views.Size = New System.Drawing.Size(11, 13)
        Me.Lu_views.TabIndex = 124
        Me.Lu_views.Tag = "x"
        Me.Lu_views.Text = "."
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label17.Location = New System.Drawing.Point(6, 64)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(54, 13)
        Me.Label17.TabIndex = 113
        Me.Label17.Tag = "a"
        Me.Label17.Text = "Trustee:"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'Lp_call
        '
        Me.Lp_call.AutoSize = True
        Me.Lp_call.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lp_call.ForeColor = System.Drawing.Color.MediumBlue
        Me.Lp_call.Location = New System.Drawing.Point(106, 168)
        Me.Lp_call.Name = "Lp_call"
        Me.Lp_call.Size = New System.Drawing.Size(11, 13)
        Me.Lp_call.TabIndex = 112
        Me.Lp_call.Tag = "x"
        Me.Lp_call.Text = "."
        '
        'Lqslmgr
        '
        Me.Lqslmgr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lqslmgr.ForeColor = System.Drawing.Color.MediumBlue
        Me.Lqslmgr.Location = New System.Drawing.Point(81, 121)
        Me.Lqslmgr.Name = "Lqslmgr"
        Me.Lqslmgr.Size = New System.Drawing.Size(190, 32)
        Me.Lqslmgr.TabIndex = 118
        Me.Lqslmgr.Tag = "x"
        Me.Lqslmgr.Text = "."
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label19.Location = New System.Drawing.Point(15, 168)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(85, 13)
        Me.Label19.TabIndex = 111
        Me.Label19.Tag = "a"
        Me.Label19.Text = "Previous Call:"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'Ltrustee
        '
        Me.Ltrustee.BackColor = System.Drawing.Color.Transparent
        Me.Ltrustee.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ltrustee.ForeColor = System.Drawing.Color.MediumBlue
        Me.Ltrustee.Location = New System.Drawing.Point(66, 64)
        Me.Ltrustee.Name = "Ltrustee"
        Me.Ltrustee.Size = New System.Drawing.Size(127, 32)
        Me.Ltrustee.TabIndex = 114
        Me.Ltrustee.Tag = "x"
        Me.Ltrustee.Text = "."
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label20.Location = New System.Drawing.Point(15, 121)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(60, 13)
        Me.Label20.TabIndex = 117
        Me.Label20.Tag = "a"
        Me.Label20.Text = "QSL Mgr:"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'Laliases
        '
        Me.Laliases.AutoSize = True
        Me.Laliases.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Laliases.ForeColor = System.Drawing.Color.MediumBlue
        Me.Laliases.Location = New System.Drawing.Point(91, 199)
        Me.Laliases.Name = "Laliases"
        Me.Laliases.Size = New System.Drawing.Size(11, 13)
        Me.Laliases.TabIndex = 102
        Me.Laliases.Tag = "x"
        Me.Laliases.Text = "."
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.Lblbering)
        Me.GroupBox7.Controls.Add(Me.Lcounty)
        Me.GroupBox7.Controls.Add(Me.Label21)
        Me.GroupBox7.Controls.Add(Me.Lgrid)
        Me.GroupBox7.Controls.Add(Me.Label22)
        Me.GroupBox7.Controls.Add(Me.Llon)
        Me.GroupBox7.Controls.Add(Me.Label23)
        Me.GroupBox7.Controls.Add(Me.Llat)
        Me.GroupBox7.Controls.Add(Me.Label24)
        Me.GroupBox7.Controls.Add(Me.Label25)
        Me.GroupBox7.Controls.Add(Me.LTimeZone)
        Me.GroupBox7.Controls.Add(Me.Label26)
        Me.GroupBox7.Controls.Add(Me.LGMTOffset)
        Me.GroupBox7.Controls.Add(Me.Label27)
        Me.GroupBox7.Controls.Add(Me.LDST)
        Me.GroupBox7.Controls.Add(Me.Lcqzone)
        Me.GroupBox7.Controls.Add(Me.Lituzone)
        Me.GroupBox7.Controls.Add(Me.Liota)
        Me.GroupBox7.Controls.Add(Me.label28)
        Me.GroupBox7.Controls.Add(Me.label31)
        Me.GroupBox7.Controls.Add(Me.Label29)
        Me.GroupBox7.Controls.Add(Me.Label30)
        Me.GroupBox7.Controls.Add(Me.LAreaCode)
        Me.GroupBox7.Location = New System.Drawing.Point(3, 162)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(448, 140)
        Me.GroupBox7.TabIndex = 165
        Me.GroupBox7.TabStop = False
        '
        'Lblbering
        '
        Me.Lblbering.AutoSize = True
        Me.Lblbering.ForeColor = System.Drawing.Color.MediumBlue
        Me.Lblbering.Location = New System.Drawing.Point(12, 110)
        Me.Lblbering.Name = "Lblbering"
        Me.Lblbering.Size = New System.Drawing.Size(16, 15)
        Me.Lblbering.TabIndex = 151
        Me.Lblbering.Text = "B"
        '
        'Lcounty
        '
        Me.Lcounty.AutoSize = True
        Me.Lcounty.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lcounty.ForeColor = System.Drawing.Color.MediumBlue
        Me.Lcounty.Location = New System.Drawing.Point(81, 56)
        Me.Lcounty.Name = "Lcounty"
        Me.Lcounty.Size = New System.Drawing.Size(11, 13)
        Me.Lcounty.TabIndex = 118
        Me.Lcounty.Tag = "x"
        Me.Lcounty.Text = "."
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label21.Location = New System.Drawing.Point(4, 56)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(50, 13)
        Me.Label21.TabIndex = 117
        Me.Label21.Tag = "a"
        Me.Label21.Text = "County:"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'Lgrid
        '
        Me.Lgrid.AutoSize = True
        Me.Lgrid.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lgrid.ForeColor = System.Drawing.Color.MediumBlue
        Me.Lgrid.Location = New System.Drawing.Point(81, 41)
        Me.Lgrid.Name = "Lgrid"
        Me.Lgrid.Size = New System.Drawing.Size(11, 13)
        Me.Lgrid.TabIndex = 116
        Me.Lgrid.Tag = "x"
        Me.Lgrid.Text = "."
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label22.Location = New System.Drawing.Point(4, 41)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(78, 13)
        Me.Label22.TabIndex = 115
        Me.Label22.Tag = "a"
        Me.Label22.Text = "Grid Square:"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'Llon
        '
        Me.Llon.AutoSize = True
        Me.Llon.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Llon.ForeColor = System.Drawing.Color.MediumBlue
        Me.Llon.Location = New System.Drawing.Point(81, 26)
        Me.Llon.Name = "Llon"
        Me.Llon.Size = New System.Drawing.Size(11, 13)
        Me.Llon.TabIndex = 114
        Me.Llon.Tag = "x"
        Me.Llon.Text = "."
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label23.Location = New System.Drawing.Point(4, 26)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(67, 13)
        Me.Label23.TabIndex = 113
        Me.Label23.Tag = "a"
        Me.Label23.Text = "Longitude:"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'Llat
        '
        Me.Llat.AutoSize = True
        Me.Llat.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Llat.ForeColor = System.Drawing.Color.MediumBlue
        Me.Llat.Location = New System.Drawing.Point(81, 11)
        Me.Llat.Name = "Llat"
        Me.Llat.Size = New System.Drawing.Size(11, 13)
        Me.Llat.TabIndex = 112
        Me.Llat.Tag = "x"
        Me.Llat.Text = "."
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label24.Location = New System.Drawing.Point(4, 11)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(57, 13)
        Me.Label24.TabIndex = 111
        Me.Label24.Tag = "a"
        Me.Label24.Text = "Latitude:"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label25.Location = New System.Drawing.Point(177, 11)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(67, 13)
        Me.Label25.TabIndex = 133
        Me.Label25.Tag = "a"
        Me.Label25.Text = "TimeZone:"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'LTimeZone
        '
        Me.LTimeZone.AutoSize = True
        Me.LTimeZone.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LTimeZone.ForeColor = System.Drawing.Color.MediumBlue
        Me.LTimeZone.Location = New System.Drawing.Point(250, 11)
        Me.LTimeZone.Name = "LTimeZone"
        Me.LTimeZone.Size = New System.Drawing.Size(11, 13)
        Me.LTimeZone.TabIndex = 134
        Me.LTimeZone.Tag = "x"
        Me.LTimeZone.Text = "."
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label26.Location = New System.Drawing.Point(177, 26)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(72, 13)
        Me.Label26.TabIndex = 135
        Me.Label26.Tag = "a"
        Me.Label26.Text = "GMTOffset:"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'LGMTOffset
        '
        Me.LGMTOffset.AutoSize = True
        Me.LGMTOffset.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LGMTOffset.ForeColor = System.Drawing.Color.MediumBlue
        Me.LGMTOffset.Location = New System.Drawing.Point(250, 26)
        Me.LGMTOffset.Name = "LGMTOffset"
        Me.LGMTOffset.Size = New System.Drawing.Size(11, 13)
        Me.LGMTOffset.TabIndex = 136
        Me.LGMTOffset.Tag = "x"
        Me.LGMTOffset.Text = "."
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label27.Location = New System.Drawing.Point(177, 41)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(36, 13)
        Me.Label27.TabIndex = 137
        Me.Label27.Tag = "a"
        Me.Label27.Text = "DST:"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'LDST
        '
        Me.LDST.AutoSize = True
        Me.LDST.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LDST.ForeColor = System.Drawing.Color.MediumBlue
        Me.LDST.Location = New System.Drawing.Point(248, 41)
        Me.LDST.Name = "LDST"
        Me.LDST.Size = New System.Drawing.Size(11, 13)
        Me.LDST.TabIndex = 138
        Me.LDST.Tag = "x"
        Me.LDST.Text = "."
        '
        'Lcqzone
        '
        Me.Lcqzone.AutoSize = True
        Me.Lcqzone.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lcqzone.ForeColor = System.Drawing.Color.MediumBlue
        Me.Lcqzone.Location = New System.Drawing.Point(81, 87)
        Me.Lcqzone.Name = "Lcqzone"
        Me.Lcqzone.Size = New System.Drawing.Size(11, 13)
        Me.Lcqzone.TabIndex = 144
        Me.Lcqzone.Tag = "x"
        Me.Lcqzone.Text = "."
        '
        'Lituzone
        '
        Me.Lituzone.AutoSize = True
        Me.Lituzone.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lituzone.ForeColor = System.Drawing.Color.MediumBlue
        Me.Lituzone.Location = New System.Drawing.Point(248, 71)
        Me.Lituzone.Name = "Lituzone"
        Me.Lituzone.Size = New System.Drawing.Size(11, 13)
        Me.Lituzone.TabIndex = 146
        Me.Lituzone.Tag = "x"
        Me.Lituzone.Text = "."
        '
        'Liota
        '
        Me.Liota.AutoSize = True
        Me.Liota.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Liota.ForeColor = System.Drawing.Color.MediumBlue
        Me.Liota.Location = New System.Drawing.Point(81, 71)
        Me.Liota.Name = "Liota"
        Me.Liota.Size = New System.Drawing.Size(11, 13)
        Me.Liota.TabIndex = 150
        Me.Liota.Tag = "x"
        Me.Liota.Text = "."
        '
        'label28
        '
        Me.label28.AutoSize = True
        Me.label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label28.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.label28.Location = New System.Drawing.Point(4, 87)
        Me.label28.Name = "label28"
        Me.label28.Size = New System.Drawing.Size(61, 13)
        Me.label28.TabIndex = 143
        Me.label28.Tag = "a"
        Me.label28.Text = "CQ Zone:"
        Me.label28.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'label31
        '
        Me.label31.AutoSize = True
        Me.label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label31.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.label31.Location = New System.Drawing.Point(6, 71)
        Me.label31.Name = "label31"
        Me.label31.Size = New System.Drawing.Size(40, 13)
        Me.label31.TabIndex = 149
        Me.label31.Tag = "a"
        Me.label31.Text = "IOTA:"
        Me.label31.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label29.Location = New System.Drawing.Point(177, 56)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(66, 13)
        Me.Label29.TabIndex = 131
        Me.Label29.Tag = "a"
        Me.Label29.Text = "AreaCode:"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label30.Location = New System.Drawing.Point(177, 71)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(65, 13)
        Me.Label30.TabIndex = 145
        Me.Label30.Tag = "a"
        Me.Label30.Text = "ITU Zone:"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'LAreaCode
        '
        Me.LAreaCode.AutoSize = True
        Me.LAreaCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LAreaCode.ForeColor = System.Drawing.Color.MediumBlue
        Me.LAreaCode.Location = New System.Drawing.Point(248, 56)
        Me.LAreaCode.Name = "LAreaCode"
        Me.LAreaCode.Size = New System.Drawing.Size(11, 13)
        Me.LAreaCode.TabIndex = 132
        Me.LAreaCode.Tag = "x"
        Me.LAreaCode.Text = "."
        '
        'Lfullname
        '
        Me.Lfullname.BackColor = System.Drawing.Color.Transparent
        Me.Lfullname.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lfullname.ForeColor = System.Drawing.Color.Blue
        Me.Lfullname.Location = New System.Drawing.Point(251, 60)
        Me.Lfullname.Name = "Lfullname"
        Me.Lfullname.Size = New System.Drawing.Size(160, 32)
        Me.Lfullname.TabIndex = 164
        Me.Lfullname.Tag = "x"
        Me.Lfullname.Text = "."
        '
        'Lcall
        '
        Me.Lcall.AutoSize = True
        Me.Lcall.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lcall.ForeColor = System.Drawing.Color.Red
        Me.Lcall.Location = New System.Drawing.Point(6, 60)
        Me.Lcall.Name = "Lcall"
        Me.Lcall.Size = New System.Drawing.Size(60, 24)
        Me.Lcall.TabIndex = 163
        Me.Lcall.Tag = "x"
        Me.Lcall.Text = "CALL"
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.Orange
        Me.Button3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Button3.Image = CType(resources.GetObject("Button3.Image"), System.Drawing.Image)
        Me.Button3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button3.Location = New System.Drawing.Point(163, 16)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(94, 32)
        Me.Button3.TabIndex = 2
        Me.Button3.Text = "Lookup"
        Me.Button3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button3.UseVisualStyleBackColor = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Yellow
        Me.Label5.Location = New System.Drawing.Point(13, 10)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(122, 15)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "Callsign to lookup"
        '
        'TextBox1
        '
        Me.TextBox1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox1.Location = New System.Drawing.Point(6, 28)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(151, 21)
        Me.TextBox1.TabIndex = 0
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(6, 274)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(235, 140)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 42
        Me.PictureBox1.TabStop = False
        '
        'BtnViewUploadResults
        '
        Me.BtnViewUploadResults.BackColor = System.Drawing.Color.Black
        Me.BtnViewUploadResults.ForeColor = System.Drawing.Color.Gold
        Me.BtnViewUploadResults.Location = New System.Drawing.Point(247, 229)
        Me.BtnViewUploadResults.Name = "BtnViewUploadResults"
        Me.BtnViewUploadResults.Size = New System.Drawing.Size(109, 39)
        Me.BtnViewUploadResults.TabIndex = 40
        Me.BtnViewUploadResults.Text = "View Results"
        Me.BtnViewUploadResults.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.Black
        Me.Button1.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.Gold
        Me.Button1.Location = New System.Drawing.Point(304, 6)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(139, 36)
        Me.Button1.TabIndex = 39
        Me.Button1.Text = "Open Logbook Online"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Button2)
        Me.GroupBox4.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.GroupBox4.Location = New System.Drawing.Point(6, 188)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(235, 80)
        Me.GroupBox4.TabIndex = 38
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Export and Upload to QRZ Logbook"
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.Black
        Me.Button2.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ForeColor = System.Drawing.Color.Gold
        Me.Button2.Location = New System.Drawing.Point(30, 19)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(176, 55)
        Me.Button2.TabIndex = 0
        Me.Button2.Text = "Create QRZ Export File in NewLogOSH And Upload to QRZ Logbook" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.ToolTip1.SetToolTip(Me.Button2, "Export Qso's marked for upload to QRZ Logbook" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "and upload them to the Active Logbook Selected above." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.Button2.UseVisualStyleBackColor = False
        '
        'ResultStatus
        '
        Me.ResultStatus.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ResultStatus.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.ResultStatus.Location = New System.Drawing.Point(6, 155)
        Me.ResultStatus.Name = "ResultStatus"
        Me.ResultStatus.Size = New System.Drawing.Size(437, 19)
        Me.ResultStatus.TabIndex = 36
        Me.ResultStatus.Text = "Status:"
        Me.ResultStatus.Visible = False
        '
        'btnQRZLogStatus
        '
        Me.btnQRZLogStatus.BackColor = System.Drawing.Color.Black
        Me.btnQRZLogStatus.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnQRZLogStatus.ForeColor = System.Drawing.Color.Gold
        Me.btnQRZLogStatus.Location = New System.Drawing.Point(164, 6)
        Me.btnQRZLogStatus.Name = "btnQRZLogStatus"
        Me.btnQRZLogStatus.Size = New System.Drawing.Size(134, 36)
        Me.btnQRZLogStatus.TabIndex = 35
        Me.btnQRZLogStatus.Text = "View Logbook Status"
        Me.btnQRZLogStatus.UseVisualStyleBackColor = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.QRZAdifRecords)
        Me.GroupBox3.Controls.Add(Me.cmbProcessandUpload)
        Me.GroupBox3.Controls.Add(Me.cmbBrowseforUploadADIF)
        Me.GroupBox3.Controls.Add(Me.txtUploadADIFPathQRZ)
        Me.GroupBox3.Controls.Add(Me.Label15)
        Me.GroupBox3.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.GroupBox3.Location = New System.Drawing.Point(6, 49)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(437, 103)
        Me.GroupBox3.TabIndex = 34
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Manual Upload of ADIF File to QRZ Logbook"
        '
        'QRZAdifRecords
        '
        Me.QRZAdifRecords.ForeColor = System.Drawing.Color.Red
        Me.QRZAdifRecords.Location = New System.Drawing.Point(573, 34)
        Me.QRZAdifRecords.Name = "QRZAdifRecords"
        Me.QRZAdifRecords.Size = New System.Drawing.Size(97, 21)
        Me.QRZAdifRecords.TabIndex = 30
        Me.QRZAdifRecords.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmbProcessandUpload
        '
        Me.cmbProcessandUpload.BackColor = System.Drawing.Color.Black
        Me.cmbProcessandUpload.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbProcessandUpload.ForeColor = System.Drawing.Color.Gold
        Me.cmbProcessandUpload.Location = New System.Drawing.Point(122, 58)
        Me.cmbProcessandUpload.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbProcessandUpload.Name = "cmbProcessandUpload"
        Me.cmbProcessandUpload.Size = New System.Drawing.Size(144, 35)
        Me.cmbProcessandUpload.TabIndex = 29
        Me.cmbProcessandUpload.Tag = "3"
        Me.cmbProcessandUpload.Text = "Upload to QRZ Logbook"
        Me.cmbProcessandUpload.UseVisualStyleBackColor = False
        '
        'cmbBrowseforUploadADIF
        '
        Me.cmbBrowseforUploadADIF.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.cmbBrowseforUploadADIF.Image = CType(resources.GetObject("cmbBrowseforUploadADIF.Image"), System.Drawing.Image)
        Me.cmbBrowseforUploadADIF.Location = New System.Drawing.Point(367, 26)
        Me.cmbBrowseforUploadADIF.Name = "cmbBrowseforUploadADIF"
        Me.cmbBrowseforUploadADIF.Size = New System.Drawing.Size(56, 35)
        Me.cmbBrowseforUploadADIF.TabIndex = 28
        Me.cmbBrowseforUploadADIF.Tag = "4"
        Me.cmbBrowseforUploadADIF.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmbBrowseforUploadADIF.UseVisualStyleBackColor = False
        '
        'txtUploadADIFPathQRZ
        '
        Me.txtUploadADIFPathQRZ.Location = New System.Drawing.Point(6, 35)
        Me.txtUploadADIFPathQRZ.Name = "txtUploadADIFPathQRZ"
        Me.txtUploadADIFPathQRZ.Size = New System.Drawing.Size(355, 21)
        Me.txtUploadADIFPathQRZ.TabIndex = 27
        Me.txtUploadADIFPathQRZ.Tag = "0"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Yellow
        Me.Label15.Location = New System.Drawing.Point(119, 16)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(101, 15)
        Me.Label15.TabIndex = 26
        Me.Label15.Text = "File to Upload:"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.ForeColor = System.Drawing.Color.Yellow
        Me.Label16.Location = New System.Drawing.Point(39, 6)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(103, 15)
        Me.Label16.TabIndex = 32
        Me.Label16.Text = "Active Logbook"
        '
        'cmbActiveLogbook
        '
        Me.cmbActiveLogbook.FormattingEnabled = True
        Me.cmbActiveLogbook.Location = New System.Drawing.Point(10, 22)
        Me.cmbActiveLogbook.Name = "cmbActiveLogbook"
        Me.cmbActiveLogbook.Size = New System.Drawing.Size(148, 23)
        Me.cmbActiveLogbook.TabIndex = 31
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(275, 262)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(180, 72)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 21
        Me.PictureBox2.TabStop = False
        '
        'chkUseQRZLookup
        '
        Me.chkUseQRZLookup.AutoSize = True
        Me.chkUseQRZLookup.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkUseQRZLookup.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.chkUseQRZLookup.Location = New System.Drawing.Point(6, 207)
        Me.chkUseQRZLookup.Name = "chkUseQRZLookup"
        Me.chkUseQRZLookup.Size = New System.Drawing.Size(298, 19)
        Me.chkUseQRZLookup.TabIndex = 4
        Me.chkUseQRZLookup.Text = "Use QRZ XML Real Time Lookup instead of Hamlog"
        Me.ToolTip1.SetToolTip(Me.chkUseQRZLookup, "To use the Real Time lookup requires you have at " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "least an XML Subscription on QRZ.com")
        Me.chkUseQRZLookup.UseVisualStyleBackColor = True
        '
        'chkAlwaysSendtoQRZ
        '
        Me.chkAlwaysSendtoQRZ.AutoSize = True
        Me.chkAlwaysSendtoQRZ.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAlwaysSendtoQRZ.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.chkAlwaysSendtoQRZ.Location = New System.Drawing.Point(6, 232)
        Me.chkAlwaysSendtoQRZ.Name = "chkAlwaysSendtoQRZ"
        Me.chkAlwaysSendtoQRZ.Size = New System.Drawing.Size(233, 19)
        Me.chkAlwaysSendtoQRZ.TabIndex = 3
        Me.chkAlwaysSendtoQRZ.Text = "Always send qso to QRZ upon Logging."
        Me.chkAlwaysSendtoQRZ.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label40)
        Me.GroupBox2.Controls.Add(Me.chkEnableQRZLogbook)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.btnDelete)
        Me.GroupBox2.Controls.Add(Me.BtnAdd)
        Me.GroupBox2.Controls.Add(Me.txtLBKey)
        Me.GroupBox2.Controls.Add(Me.txtLBID)
        Me.GroupBox2.Controls.Add(Me.txtLBName)
        Me.GroupBox2.Controls.Add(Me.LogbookInfo)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.Yellow
        Me.GroupBox2.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(452, 197)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "QRZ LogBook Setup"
        '
        'Label40
        '
        Me.Label40.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label40.Location = New System.Drawing.Point(480, 20)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(290, 139)
        Me.Label40.TabIndex = 31
        Me.Label40.Text = resources.GetString("Label40.Text")
        '
        'chkEnableQRZLogbook
        '
        Me.chkEnableQRZLogbook.AutoSize = True
        Me.chkEnableQRZLogbook.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkEnableQRZLogbook.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.chkEnableQRZLogbook.Location = New System.Drawing.Point(9, 165)
        Me.chkEnableQRZLogbook.Name = "chkEnableQRZLogbook"
        Me.chkEnableQRZLogbook.Size = New System.Drawing.Size(170, 19)
        Me.chkEnableQRZLogbook.TabIndex = 30
        Me.chkEnableQRZLogbook.Text = "Enable QRZ Logbook usage"
        Me.chkEnableQRZLogbook.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label13.Location = New System.Drawing.Point(288, 24)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(81, 13)
        Me.Label13.TabIndex = 29
        Me.Label13.Text = "Logbook Key"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label10.Location = New System.Drawing.Point(149, 24)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(101, 13)
        Me.Label10.TabIndex = 28
        Me.Label10.Text = "Logbook Book #"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label9.Location = New System.Drawing.Point(24, 24)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(92, 13)
        Me.Label9.TabIndex = 27
        Me.Label9.Text = "Logbook Name"
        '
        'btnDelete
        '
        Me.btnDelete.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnDelete.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDelete.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.btnDelete.Image = CType(resources.GetObject("btnDelete.Image"), System.Drawing.Image)
        Me.btnDelete.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDelete.Location = New System.Drawing.Point(345, 166)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(54, 24)
        Me.btnDelete.TabIndex = 26
        Me.btnDelete.Text = "Del"
        Me.btnDelete.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'BtnAdd
        '
        Me.BtnAdd.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.BtnAdd.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnAdd.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.BtnAdd.Image = CType(resources.GetObject("BtnAdd.Image"), System.Drawing.Image)
        Me.BtnAdd.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.BtnAdd.Location = New System.Drawing.Point(285, 166)
        Me.BtnAdd.Name = "BtnAdd"
        Me.BtnAdd.Size = New System.Drawing.Size(54, 24)
        Me.BtnAdd.TabIndex = 25
        Me.BtnAdd.Text = "Add"
        Me.BtnAdd.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnAdd.UseVisualStyleBackColor = True
        '
        'txtLBKey
        '
        Me.txtLBKey.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLBKey.Location = New System.Drawing.Point(255, 40)
        Me.txtLBKey.Name = "txtLBKey"
        Me.txtLBKey.Size = New System.Drawing.Size(144, 20)
        Me.txtLBKey.TabIndex = 24
        '
        'txtLBID
        '
        Me.txtLBID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLBID.Location = New System.Drawing.Point(132, 40)
        Me.txtLBID.Name = "txtLBID"
        Me.txtLBID.Size = New System.Drawing.Size(117, 20)
        Me.txtLBID.TabIndex = 23
        '
        'txtLBName
        '
        Me.txtLBName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLBName.Location = New System.Drawing.Point(9, 40)
        Me.txtLBName.Name = "txtLBName"
        Me.txtLBName.Size = New System.Drawing.Size(117, 20)
        Me.txtLBName.TabIndex = 22
        '
        'LogbookInfo
        '
        Me.LogbookInfo.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.LBName, Me.LBId, Me.LBKey})
        Me.LogbookInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LogbookInfo.FullRowSelect = True
        Me.LogbookInfo.GridLines = True
        Me.LogbookInfo.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.LogbookInfo.HideSelection = False
        Me.LogbookInfo.LabelWrap = False
        Me.LogbookInfo.Location = New System.Drawing.Point(9, 67)
        Me.LogbookInfo.MultiSelect = False
        Me.LogbookInfo.Name = "LogbookInfo"
        Me.LogbookInfo.OwnerDraw = True
        Me.LogbookInfo.Size = New System.Drawing.Size(437, 93)
        Me.LogbookInfo.TabIndex = 21
        Me.LogbookInfo.UseCompatibleStateImageBehavior = False
        Me.LogbookInfo.View = System.Windows.Forms.View.Details
        '
        'LBName
        '
        Me.LBName.Text = "Logbook Name"
        Me.LBName.Width = 131
        '
        'LBId
        '
        Me.LBId.Text = "Logbook ID"
        Me.LBId.Width = 125
        '
        'LBKey
        '
        Me.LBKey.Text = "Logbook Key"
        Me.LBKey.Width = 95
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtQRZPassword)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txtQRZUsername)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.Yellow
        Me.GroupBox1.Location = New System.Drawing.Point(3, 253)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(266, 81)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "QRZ Login Information"
        '
        'txtQRZPassword
        '
        Me.txtQRZPassword.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtQRZPassword.Location = New System.Drawing.Point(79, 50)
        Me.txtQRZPassword.Name = "txtQRZPassword"
        Me.txtQRZPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(35)
        Me.txtQRZPassword.Size = New System.Drawing.Size(172, 20)
        Me.txtQRZPassword.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label2.Location = New System.Drawing.Point(8, 53)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(65, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Password:"
        '
        'txtQRZUsername
        '
        Me.txtQRZUsername.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtQRZUsername.Location = New System.Drawing.Point(81, 23)
        Me.txtQRZUsername.Name = "txtQRZUsername"
        Me.txtQRZUsername.Size = New System.Drawing.Size(170, 20)
        Me.txtQRZUsername.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label1.Location = New System.Drawing.Point(8, 27)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(67, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Username:"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label3.Location = New System.Drawing.Point(3, 337)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(452, 79)
        Me.Label3.TabIndex = 20
        Me.Label3.Text = resources.GetString("Label3.Text")
        '
        'Button5
        '
        Me.Button5.AutoSize = True
        Me.Button5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Button5.Location = New System.Drawing.Point(309, 492)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(61, 23)
        Me.Button5.TabIndex = 2
        Me.Button5.Tag = "2"
        Me.Button5.Text = "Button2"
        Me.ToolTip1.SetToolTip(Me.Button5, "Left click to send URL / Right Click to edit")
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.AutoSize = True
        Me.Button6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button6.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Button6.Location = New System.Drawing.Point(441, 492)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(61, 23)
        Me.Button6.TabIndex = 3
        Me.Button6.Tag = "3"
        Me.Button6.Text = "Button3"
        Me.ToolTip1.SetToolTip(Me.Button6, "Left click to send URL / Right Click to edit")
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.AutoSize = True
        Me.Button7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button7.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Button7.Location = New System.Drawing.Point(552, 492)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(88, 23)
        Me.Button7.TabIndex = 4
        Me.Button7.Tag = "4"
        Me.Button7.Text = "Edit Browser"
        Me.ToolTip1.SetToolTip(Me.Button7, "Left click to send URL / Right Click to edit")
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.AutoSize = True
        Me.Button4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Button4.Location = New System.Drawing.Point(178, 492)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(75, 23)
        Me.Button4.TabIndex = 5
        Me.Button4.Tag = "1"
        Me.Button4.Text = "Button1"
        Me.ToolTip1.SetToolTip(Me.Button4, "Left click to send URL / Right Click to edit")
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Timer1
        '
        Me.Timer1.Interval = 5000
        '
        'MtabControl1
        '
        Me.MtabControl1.BackgroundColor = System.Drawing.SystemColors.ActiveCaption
        Me.MtabControl1.ButtonBackColor = System.Drawing.Color.White
        Me.MtabControl1.ButtonForeColor = System.Drawing.SystemColors.GrayText
        Me.MtabControl1.ButtonSelectedForeColor = System.Drawing.SystemColors.HotTrack
        Me.MtabControl1.Controls.Add(Me.TabPage1)
        Me.MtabControl1.Controls.Add(Me.TabPage5)
        Me.MtabControl1.Controls.Add(Me.TabPage2)
        Me.MtabControl1.Controls.Add(Me.TabPage4)
        Me.MtabControl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MtabControl1.HideButton = False
        Me.MtabControl1.ItemSize = New System.Drawing.Size(130, 30)
        Me.MtabControl1.LineBackColor = System.Drawing.SystemColors.ActiveCaption
        Me.MtabControl1.LineForeColor = System.Drawing.Color.BlueViolet
        Me.MtabControl1.Location = New System.Drawing.Point(1, 2)
        Me.MtabControl1.Name = "MtabControl1"
        Me.MtabControl1.SelectedIndex = 0
        Me.MtabControl1.Size = New System.Drawing.Size(466, 458)
        Me.MtabControl1.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.MtabControl1.TabIndex = 6
        Me.MtabControl1.TabStyle = DraveNix.MTABControl.Style.Line
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.TabPage1.Controls.Add(Me.Lmqsl)
        Me.TabPage1.Controls.Add(Me.GroupBox9)
        Me.TabPage1.Controls.Add(Me.Button3)
        Me.TabPage1.Controls.Add(Me.Leqsl)
        Me.TabPage1.Controls.Add(Me.TextBox1)
        Me.TabPage1.Controls.Add(Me.Llotw)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.Label37)
        Me.TabPage1.Controls.Add(Me.GroupBox7)
        Me.TabPage1.Controls.Add(Me.Label38)
        Me.TabPage1.Controls.Add(Me.Lcall)
        Me.TabPage1.Controls.Add(Me.Label39)
        Me.TabPage1.Controls.Add(Me.NickName)
        Me.TabPage1.Controls.Add(Me.Lcountry)
        Me.TabPage1.Controls.Add(Me.Lfullname)
        Me.TabPage1.Controls.Add(Me.Laddr2)
        Me.TabPage1.Controls.Add(Me.Laddr1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 34)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(458, 420)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Manual XML Lookup"
        '
        'TabPage5
        '
        Me.TabPage5.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.TabPage5.Controls.Add(Me.GroupBox8)
        Me.TabPage5.Controls.Add(Me.GroupBox6)
        Me.TabPage5.Location = New System.Drawing.Point(4, 34)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(458, 420)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Email And Class"
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.TabPage2.Controls.Add(Me.PictureBox1)
        Me.TabPage2.Controls.Add(Me.Button1)
        Me.TabPage2.Controls.Add(Me.cmbActiveLogbook)
        Me.TabPage2.Controls.Add(Me.BtnViewUploadResults)
        Me.TabPage2.Controls.Add(Me.Label16)
        Me.TabPage2.Controls.Add(Me.GroupBox4)
        Me.TabPage2.Controls.Add(Me.btnQRZLogStatus)
        Me.TabPage2.Controls.Add(Me.ResultStatus)
        Me.TabPage2.Controls.Add(Me.GroupBox3)
        Me.TabPage2.Location = New System.Drawing.Point(4, 34)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(458, 420)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Qrz Lookup"
        '
        'TabPage4
        '
        Me.TabPage4.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.TabPage4.Controls.Add(Me.Label3)
        Me.TabPage4.Controls.Add(Me.PictureBox2)
        Me.TabPage4.Controls.Add(Me.GroupBox2)
        Me.TabPage4.Controls.Add(Me.GroupBox1)
        Me.TabPage4.Controls.Add(Me.chkUseQRZLookup)
        Me.TabPage4.Controls.Add(Me.chkAlwaysSendtoQRZ)
        Me.TabPage4.Location = New System.Drawing.Point(4, 34)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(458, 420)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "SETUP"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton1.Text = "Back"
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton2.Image = CType(resources.GetObject("ToolStripButton2.Image"), System.Drawing.Image)
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton2.Text = "Forward"
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton3.Image = CType(resources.GetObject("ToolStripButton3.Image"), System.Drawing.Image)
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton3.Text = "Refresh"
        '
        'ToolStripButton4
        '
        Me.ToolStripButton4.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton4.Image = CType(resources.GetObject("ToolStripButton4.Image"), System.Drawing.Image)
        Me.ToolStripButton4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton4.Text = "Home"
        '
        'ToolStripButton5
        '
        Me.ToolStripButton5.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton5.Image = CType(resources.GetObject("ToolStripButton5.Image"), System.Drawing.Image)
        Me.ToolStripButton5.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton5.Name = "ToolStripButton5"
        Me.ToolStripButton5.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton5.Text = "Stop"
        '
        'URL
        '
        Me.URL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.URL.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.URL.Name = "URL"
        Me.URL.Size = New System.Drawing.Size(500, 23)
        '
        'QRZ
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.ClientSize = New System.Drawing.Size(467, 457)
        Me.Controls.Add(Me.MtabControl1)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.TabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "QRZ"
        Me.Text = "QRZ For NewLogOSH"
        Me.TabControl1.ResumeLayout(False)
        Me.QRZManualLookup.ResumeLayout(False)
        CType(Me.Imagepb, System.ComponentModel.ISupportInitialize).EndInit()
        Me.QRZLogBook.ResumeLayout(False)
        Me.QRZWebSite.ResumeLayout(False)
        Me.QRZWebSite.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.MtabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents QRZManualLookup As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents QRZSetup As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Lexpdate As System.Windows.Forms.Label
    Friend WithEvents Lclass As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Lemail As System.Windows.Forms.Label
    Friend WithEvents label11 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents label8 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Lefdate As System.Windows.Forms.Label
    Friend WithEvents label14 As System.Windows.Forms.Label
    Friend WithEvents Lcodes As System.Windows.Forms.Label
    Friend WithEvents label18 As System.Windows.Forms.Label
    Friend WithEvents Lu_views As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Lp_call As System.Windows.Forms.Label
    Friend WithEvents Lqslmgr As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Ltrustee As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Laliases As System.Windows.Forms.Label
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents Lcounty As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Lgrid As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents btnQRZLogStatus As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbProcessandUpload As System.Windows.Forms.Button
    Friend WithEvents cmbBrowseforUploadADIF As System.Windows.Forms.Button
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents BtnAdd As System.Windows.Forms.Button
    Friend WithEvents LBName As System.Windows.Forms.ColumnHeader
    Friend WithEvents LBId As System.Windows.Forms.ColumnHeader
    Friend WithEvents LBKey As System.Windows.Forms.ColumnHeader
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
