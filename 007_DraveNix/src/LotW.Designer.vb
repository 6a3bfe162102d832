<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LotW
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(LotW))
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.Panel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TimerAnimate = New System.Windows.Forms.Timer(Me.components)
        Me.MtabControl1 = New DraveNix.MTABControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.cmdCreateExportFile0 = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cmbTQSLStationName = New System.Windows.Forms.ComboBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtUploadADIFPath0 = New System.Windows.Forms.TextBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.cmbProcessandUpload0 = New System.Windows.Forms.Button()
        Me.cmbBrowseforUploadADIF0 = New System.Windows.Forms.Button()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TQSLV = New System.Windows.Forms.Label()
        Me.chkLOTWAutoImport = New System.Windows.Forms.CheckBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TxtAnimate = New System.Windows.Forms.TextBox()
        Me.chkLOTWManualImport = New System.Windows.Forms.CheckBox()
        Me.Multicallcombo = New System.Windows.Forms.ComboBox()
        Me.cmbDownloadfromService0 = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.DateofLastDownload0 = New System.Windows.Forms.DateTimePicker()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.chkAlwaysSendtoLOTW = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.chkTurnOffDupeChecking = New System.Windows.Forms.CheckBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtPathtoDownloadReports0 = New System.Windows.Forms.TextBox()
        Me.cmdSetReportPath0 = New System.Windows.Forms.Button()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtTqslPath = New System.Windows.Forms.TextBox()
        Me.txtLOTWPrivateKey = New System.Windows.Forms.TextBox()
        Me.cmdSetTQSLPath = New System.Windows.Forms.Button()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.LOTWMultipleCallsList = New System.Windows.Forms.ListBox()
        Me.btnaddcalls1 = New System.Windows.Forms.Button()
        Me.btnaddcalls0 = New System.Windows.Forms.Button()
        Me.StatusStrip1.SuspendLayout()
        Me.MtabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.SuspendLayout()
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Panel1})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 345)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(394, 23)
        Me.StatusStrip1.TabIndex = 7
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.HotTrack
        Me.Panel1.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel1.ForeColor = System.Drawing.Color.White
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(12, 18)
        Me.Panel1.Text = "."
        '
        'TimerAnimate
        '
        '
        'MtabControl1
        '
        Me.MtabControl1.BackgroundColor = System.Drawing.SystemColors.ActiveCaption
        Me.MtabControl1.ButtonBackColor = System.Drawing.Color.WhiteSmoke
        Me.MtabControl1.ButtonForeColor = System.Drawing.Color.Gray
        Me.MtabControl1.ButtonSelectedForeColor = System.Drawing.SystemColors.HotTrack
        Me.MtabControl1.Controls.Add(Me.TabPage1)
        Me.MtabControl1.Controls.Add(Me.TabPage2)
        Me.MtabControl1.Controls.Add(Me.TabPage3)
        Me.MtabControl1.Controls.Add(Me.TabPage4)
        Me.MtabControl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MtabControl1.HideButton = False
        Me.MtabControl1.ItemSize = New System.Drawing.Size(130, 30)
        Me.MtabControl1.LineBackColor = System.Drawing.SystemColors.ActiveCaption
        Me.MtabControl1.LineForeColor = System.Drawing.Color.BlueViolet
        Me.MtabControl1.Location = New System.Drawing.Point(3, 2)
        Me.MtabControl1.Name = "MtabControl1"
        Me.MtabControl1.SelectedIndex = 0
        Me.MtabControl1.Size = New System.Drawing.Size(391, 344)
        Me.MtabControl1.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.MtabControl1.TabIndex = 11
        Me.MtabControl1.TabStyle = DraveNix.MTABControl.Style.Line
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.TabPage1.Controls.Add(Me.GroupBox4)
        Me.TabPage1.Controls.Add(Me.PictureBox1)
        Me.TabPage1.Controls.Add(Me.GroupBox5)
        Me.TabPage1.Location = New System.Drawing.Point(4, 34)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(383, 306)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Upload"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.cmdCreateExportFile0)
        Me.GroupBox4.Controls.Add(Me.Label8)
        Me.GroupBox4.Controls.Add(Me.cmbTQSLStationName)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.GroupBox4.Location = New System.Drawing.Point(6, 3)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(371, 79)
        Me.GroupBox4.TabIndex = 4
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Lotw Upload"
        '
        'cmdCreateExportFile0
        '
        Me.cmdCreateExportFile0.BackColor = System.Drawing.Color.Black
        Me.cmdCreateExportFile0.ForeColor = System.Drawing.Color.Gold
        Me.cmdCreateExportFile0.Image = CType(resources.GetObject("cmdCreateExportFile0.Image"), System.Drawing.Image)
        Me.cmdCreateExportFile0.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.cmdCreateExportFile0.Location = New System.Drawing.Point(231, 31)
        Me.cmdCreateExportFile0.Name = "cmdCreateExportFile0"
        Me.cmdCreateExportFile0.Size = New System.Drawing.Size(116, 34)
        Me.cmdCreateExportFile0.TabIndex = 2
        Me.cmdCreateExportFile0.Text = "Lotw Export"
        Me.cmdCreateExportFile0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdCreateExportFile0.UseVisualStyleBackColor = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label8.Location = New System.Drawing.Point(54, 20)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(150, 15)
        Me.Label8.TabIndex = 1
        Me.Label8.Text = "TQSL Station Location"
        '
        'cmbTQSLStationName
        '
        Me.cmbTQSLStationName.FormattingEnabled = True
        Me.cmbTQSLStationName.Location = New System.Drawing.Point(4, 38)
        Me.cmbTQSLStationName.Name = "cmbTQSLStationName"
        Me.cmbTQSLStationName.Size = New System.Drawing.Size(221, 23)
        Me.cmbTQSLStationName.TabIndex = 0
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(6, 205)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(371, 95)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 8
        Me.PictureBox1.TabStop = False
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Label7)
        Me.GroupBox5.Controls.Add(Me.txtUploadADIFPath0)
        Me.GroupBox5.Controls.Add(Me.GroupBox6)
        Me.GroupBox5.Controls.Add(Me.cmbProcessandUpload0)
        Me.GroupBox5.Controls.Add(Me.cmbBrowseforUploadADIF0)
        Me.GroupBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.GroupBox5.Location = New System.Drawing.Point(6, 88)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(371, 111)
        Me.GroupBox5.TabIndex = 5
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Upload ADIF file to LOTW"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label7.Location = New System.Drawing.Point(79, 17)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(146, 15)
        Me.Label7.TabIndex = 9
        Me.Label7.Text = "ADIF File TO UPLOAD"
        '
        'txtUploadADIFPath0
        '
        Me.txtUploadADIFPath0.Location = New System.Drawing.Point(6, 35)
        Me.txtUploadADIFPath0.Name = "txtUploadADIFPath0"
        Me.txtUploadADIFPath0.Size = New System.Drawing.Size(262, 21)
        Me.txtUploadADIFPath0.TabIndex = 6
        '
        'GroupBox6
        '
        Me.GroupBox6.Location = New System.Drawing.Point(-97, 229)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(659, 70)
        Me.GroupBox6.TabIndex = 10
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "GroupBox6"
        '
        'cmbProcessandUpload0
        '
        Me.cmbProcessandUpload0.BackColor = System.Drawing.Color.Black
        Me.cmbProcessandUpload0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbProcessandUpload0.ForeColor = System.Drawing.Color.Gold
        Me.cmbProcessandUpload0.Image = CType(resources.GetObject("cmbProcessandUpload0.Image"), System.Drawing.Image)
        Me.cmbProcessandUpload0.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.cmbProcessandUpload0.Location = New System.Drawing.Point(4, 62)
        Me.cmbProcessandUpload0.Name = "cmbProcessandUpload0"
        Me.cmbProcessandUpload0.Size = New System.Drawing.Size(264, 43)
        Me.cmbProcessandUpload0.TabIndex = 8
        Me.cmbProcessandUpload0.Text = "Process And Upload LOTW"
        Me.cmbProcessandUpload0.UseVisualStyleBackColor = False
        '
        'cmbBrowseforUploadADIF0
        '
        Me.cmbBrowseforUploadADIF0.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.cmbBrowseforUploadADIF0.Image = CType(resources.GetObject("cmbBrowseforUploadADIF0.Image"), System.Drawing.Image)
        Me.cmbBrowseforUploadADIF0.Location = New System.Drawing.Point(274, 24)
        Me.cmbBrowseforUploadADIF0.Name = "cmbBrowseforUploadADIF0"
        Me.cmbBrowseforUploadADIF0.Size = New System.Drawing.Size(41, 39)
        Me.cmbBrowseforUploadADIF0.TabIndex = 7
        Me.cmbBrowseforUploadADIF0.Text = "..."
        Me.cmbBrowseforUploadADIF0.UseVisualStyleBackColor = False
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.TabPage2.Controls.Add(Me.TQSLV)
        Me.TabPage2.Controls.Add(Me.chkLOTWAutoImport)
        Me.TabPage2.Controls.Add(Me.Label6)
        Me.TabPage2.Controls.Add(Me.TxtAnimate)
        Me.TabPage2.Controls.Add(Me.chkLOTWManualImport)
        Me.TabPage2.Controls.Add(Me.Multicallcombo)
        Me.TabPage2.Controls.Add(Me.cmbDownloadfromService0)
        Me.TabPage2.Controls.Add(Me.Label5)
        Me.TabPage2.Controls.Add(Me.DateofLastDownload0)
        Me.TabPage2.Location = New System.Drawing.Point(4, 34)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(383, 306)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Download"
        '
        'TQSLV
        '
        Me.TQSLV.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TQSLV.ForeColor = System.Drawing.Color.Gold
        Me.TQSLV.Location = New System.Drawing.Point(10, 237)
        Me.TQSLV.Name = "TQSLV"
        Me.TQSLV.Size = New System.Drawing.Size(45, 20)
        Me.TQSLV.TabIndex = 33
        Me.TQSLV.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chkLOTWAutoImport
        '
        Me.chkLOTWAutoImport.AutoSize = True
        Me.chkLOTWAutoImport.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.chkLOTWAutoImport.Location = New System.Drawing.Point(9, 164)
        Me.chkLOTWAutoImport.Name = "chkLOTWAutoImport"
        Me.chkLOTWAutoImport.Size = New System.Drawing.Size(361, 34)
        Me.chkLOTWAutoImport.TabIndex = 6
        Me.chkLOTWAutoImport.Text = "Automatic update of logbook records to match LOTW" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " sync record" & _
    "s"
        Me.chkLOTWAutoImport.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label6.Location = New System.Drawing.Point(9, 40)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(148, 15)
        Me.Label6.TabIndex = 3
        Me.Label6.Text = "Calsign For Download"
        '
        'TxtAnimate
        '
        Me.TxtAnimate.BackColor = System.Drawing.Color.Black
        Me.TxtAnimate.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtAnimate.Font = New System.Drawing.Font("Microsoft Sans Serif", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtAnimate.ForeColor = System.Drawing.Color.Gold
        Me.TxtAnimate.Location = New System.Drawing.Point(6, 260)
        Me.TxtAnimate.Name = "TxtAnimate"
        Me.TxtAnimate.Size = New System.Drawing.Size(371, 40)
        Me.TxtAnimate.TabIndex = 10
        '
        'chkLOTWManualImport
        '
        Me.chkLOTWManualImport.AutoSize = True
        Me.chkLOTWManualImport.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.chkLOTWManualImport.Location = New System.Drawing.Point(9, 115)
        Me.chkLOTWManualImport.Name = "chkLOTWManualImport"
        Me.chkLOTWManualImport.Size = New System.Drawing.Size(346, 34)
        Me.chkLOTWManualImport.TabIndex = 5
        Me.chkLOTWManualImport.Text = "Manual update of logbook records to match LOTW" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " sync records."
        Me.chkLOTWManualImport.UseVisualStyleBackColor = True
        '
        'Multicallcombo
        '
        Me.Multicallcombo.FormattingEnabled = True
        Me.Multicallcombo.Location = New System.Drawing.Point(161, 36)
        Me.Multicallcombo.Name = "Multicallcombo"
        Me.Multicallcombo.Size = New System.Drawing.Size(99, 23)
        Me.Multicallcombo.TabIndex = 0
        '
        'cmbDownloadfromService0
        '
        Me.cmbDownloadfromService0.BackColor = System.Drawing.Color.Black
        Me.cmbDownloadfromService0.ForeColor = System.Drawing.Color.Gold
        Me.cmbDownloadfromService0.Image = CType(resources.GetObject("cmbDownloadfromService0.Image"), System.Drawing.Image)
        Me.cmbDownloadfromService0.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.cmbDownloadfromService0.Location = New System.Drawing.Point(13, 62)
        Me.cmbDownloadfromService0.Name = "cmbDownloadfromService0"
        Me.cmbDownloadfromService0.Size = New System.Drawing.Size(324, 47)
        Me.cmbDownloadfromService0.TabIndex = 2
        Me.cmbDownloadfromService0.Text = "Download LOTW QSL Information And Sync "
        Me.cmbDownloadfromService0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmbDownloadfromService0.UseVisualStyleBackColor = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label5.Location = New System.Drawing.Point(6, 13)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(123, 15)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Date Of Download"
        '
        'DateofLastDownload0
        '
        Me.DateofLastDownload0.Location = New System.Drawing.Point(135, 10)
        Me.DateofLastDownload0.Name = "DateofLastDownload0"
        Me.DateofLastDownload0.Size = New System.Drawing.Size(223, 21)
        Me.DateofLastDownload0.TabIndex = 1
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.TabPage3.Controls.Add(Me.chkAlwaysSendtoLOTW)
        Me.TabPage3.Controls.Add(Me.Label3)
        Me.TabPage3.Controls.Add(Me.chkTurnOffDupeChecking)
        Me.TabPage3.Controls.Add(Me.Label12)
        Me.TabPage3.Controls.Add(Me.txtPathtoDownloadReports0)
        Me.TabPage3.Controls.Add(Me.cmdSetReportPath0)
        Me.TabPage3.Controls.Add(Me.Label13)
        Me.TabPage3.Controls.Add(Me.txtTqslPath)
        Me.TabPage3.Controls.Add(Me.txtLOTWPrivateKey)
        Me.TabPage3.Controls.Add(Me.cmdSetTQSLPath)
        Me.TabPage3.Controls.Add(Me.Label11)
        Me.TabPage3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPage3.Location = New System.Drawing.Point(4, 34)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(383, 306)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Setup"
        '
        'chkAlwaysSendtoLOTW
        '
        Me.chkAlwaysSendtoLOTW.AutoSize = True
        Me.chkAlwaysSendtoLOTW.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAlwaysSendtoLOTW.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.chkAlwaysSendtoLOTW.Location = New System.Drawing.Point(194, 166)
        Me.chkAlwaysSendtoLOTW.Name = "chkAlwaysSendtoLOTW"
        Me.chkAlwaysSendtoLOTW.Size = New System.Drawing.Size(168, 94)
        Me.chkAlwaysSendtoLOTW.TabIndex = 35
        Me.chkAlwaysSendtoLOTW.TabStop = False
        Me.chkAlwaysSendtoLOTW.Text = "Contrassegna (Snd-Y) a " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "tutti i nuovi qso registrati " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "in " & _
    "WSJT/JTDX da inviare a" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " LOTW ." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Mark all new lo" & _
    "gged qso's " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "to send to LOTW."
        Me.chkAlwaysSendtoLOTW.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.Gold
        Me.Label3.Location = New System.Drawing.Point(3, 279)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(43, 15)
        Me.Label3.TabIndex = 36
        Me.Label3.Text = "Tqsl -"
        '
        'chkTurnOffDupeChecking
        '
        Me.chkTurnOffDupeChecking.AutoSize = True
        Me.chkTurnOffDupeChecking.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkTurnOffDupeChecking.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.chkTurnOffDupeChecking.Location = New System.Drawing.Point(6, 166)
        Me.chkTurnOffDupeChecking.Name = "chkTurnOffDupeChecking"
        Me.chkTurnOffDupeChecking.Size = New System.Drawing.Size(183, 79)
        Me.chkTurnOffDupeChecking.TabIndex = 34
        Me.chkTurnOffDupeChecking.Text = "Disattiva il controllo dei QSO " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Doppi per il prossimo" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "caricamen" & _
    "to su LOTW " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Turn off dupe checking for " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "next u" & _
    "pload to LOTW"
        Me.chkTurnOffDupeChecking.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkTurnOffDupeChecking.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label12.Location = New System.Drawing.Point(3, 11)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(270, 15)
        Me.Label12.TabIndex = 4
        Me.Label12.Text = "Directory to save Download LOTW Report"
        '
        'txtPathtoDownloadReports0
        '
        Me.txtPathtoDownloadReports0.Location = New System.Drawing.Point(6, 27)
        Me.txtPathtoDownloadReports0.Name = "txtPathtoDownloadReports0"
        Me.txtPathtoDownloadReports0.Size = New System.Drawing.Size(312, 21)
        Me.txtPathtoDownloadReports0.TabIndex = 3
        '
        'cmdSetReportPath0
        '
        Me.cmdSetReportPath0.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.cmdSetReportPath0.Image = CType(resources.GetObject("cmdSetReportPath0.Image"), System.Drawing.Image)
        Me.cmdSetReportPath0.Location = New System.Drawing.Point(324, 19)
        Me.cmdSetReportPath0.Name = "cmdSetReportPath0"
        Me.cmdSetReportPath0.Size = New System.Drawing.Size(39, 32)
        Me.cmdSetReportPath0.TabIndex = 5
        Me.cmdSetReportPath0.Text = "..."
        Me.cmdSetReportPath0.UseVisualStyleBackColor = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label13.Location = New System.Drawing.Point(3, 60)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(122, 15)
        Me.Label13.TabIndex = 4
        Me.Label13.Text = "Path to TQSL.EXE"
        '
        'txtTqslPath
        '
        Me.txtTqslPath.Location = New System.Drawing.Point(6, 78)
        Me.txtTqslPath.Name = "txtTqslPath"
        Me.txtTqslPath.Size = New System.Drawing.Size(312, 21)
        Me.txtTqslPath.TabIndex = 3
        '
        'txtLOTWPrivateKey
        '
        Me.txtLOTWPrivateKey.Location = New System.Drawing.Point(169, 105)
        Me.txtLOTWPrivateKey.Name = "txtLOTWPrivateKey"
        Me.txtLOTWPrivateKey.Size = New System.Drawing.Size(125, 21)
        Me.txtLOTWPrivateKey.TabIndex = 3
        '
        'cmdSetTQSLPath
        '
        Me.cmdSetTQSLPath.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.cmdSetTQSLPath.Image = CType(resources.GetObject("cmdSetTQSLPath.Image"), System.Drawing.Image)
        Me.cmdSetTQSLPath.Location = New System.Drawing.Point(324, 73)
        Me.cmdSetTQSLPath.Name = "cmdSetTQSLPath"
        Me.cmdSetTQSLPath.Size = New System.Drawing.Size(38, 31)
        Me.cmdSetTQSLPath.TabIndex = 5
        Me.cmdSetTQSLPath.Text = "..."
        Me.cmdSetTQSLPath.UseVisualStyleBackColor = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label11.Location = New System.Drawing.Point(2, 108)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(161, 15)
        Me.Label11.TabIndex = 4
        Me.Label11.Text = "PRIVATE KEY (IF USED)"
        '
        'TabPage4
        '
        Me.TabPage4.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.TabPage4.Controls.Add(Me.Label15)
        Me.TabPage4.Controls.Add(Me.LOTWMultipleCallsList)
        Me.TabPage4.Controls.Add(Me.btnaddcalls1)
        Me.TabPage4.Controls.Add(Me.btnaddcalls0)
        Me.TabPage4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPage4.Location = New System.Drawing.Point(4, 34)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(383, 306)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Callsigns Setup"
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label15.Location = New System.Drawing.Point(149, 3)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(211, 154)
        Me.Label15.TabIndex = 2
        Me.Label15.Text = "Enter all of the callsigns that you use with " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "this account on LOTW" &
    Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(+) To add cells" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(-) " & _
    "To remove cells"
        '
        'LOTWMultipleCallsList
        '
        Me.LOTWMultipleCallsList.FormattingEnabled = True
        Me.LOTWMultipleCallsList.ItemHeight = 15
        Me.LOTWMultipleCallsList.Location = New System.Drawing.Point(3, 3)
        Me.LOTWMultipleCallsList.Name = "LOTWMultipleCallsList"
        Me.LOTWMultipleCallsList.Size = New System.Drawing.Size(140, 154)
        Me.LOTWMultipleCallsList.TabIndex = 3
        '
        'btnaddcalls1
        '
        Me.btnaddcalls1.Image = CType(resources.GetObject("btnaddcalls1.Image"), System.Drawing.Image)
        Me.btnaddcalls1.Location = New System.Drawing.Point(113, 169)
        Me.btnaddcalls1.Name = "btnaddcalls1"
        Me.btnaddcalls1.Size = New System.Drawing.Size(30, 23)
        Me.btnaddcalls1.TabIndex = 1
        Me.btnaddcalls1.Tag = "1"
        Me.btnaddcalls1.UseVisualStyleBackColor = True
        '
        'btnaddcalls0
        '
        Me.btnaddcalls0.Image = CType(resources.GetObject("btnaddcalls0.Image"), System.Drawing.Image)
        Me.btnaddcalls0.Location = New System.Drawing.Point(3, 169)
        Me.btnaddcalls0.Name = "btnaddcalls0"
        Me.btnaddcalls0.Size = New System.Drawing.Size(30, 23)
        Me.btnaddcalls0.TabIndex = 1
        Me.btnaddcalls0.Tag = "0"
        Me.btnaddcalls0.UseVisualStyleBackColor = True
        '
        'LotW
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.ClientSize = New System.Drawing.Size(394, 368)
        Me.Controls.Add(Me.MtabControl1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "LotW"
        Me.Text = "LOTW Upload/Download"
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.MtabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents btnaddcalls1 As System.Windows.Forms.Button
    Friend WithEvents btnaddcalls0 As System.Windows.Forms.Button
    Friend WithEvents cmdSetTQSLPath As System.Windows.Forms.Button
    Friend WithEvents cmdSetReportPath0 As System.Windows.Forms.Button
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtLOTWPrivateKey As System.Windows.Forms.TextBox
    Friend WithEvents txtTqslPath As System.Windows.Forms.TextBox
    Friend WithEvents txtPathtoDownloadReports0 As System.Windows.Forms.TextBox
    Friend WithEvents LOTWMultipleCallsList As System.Windows.Forms.ListBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cmbDownloadfromService0 As System.Windows.Forms.Button
    Friend WithEvents DateofLastDownload0 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Multicallcombo As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdCreateExportFile0 As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cmbTQSLStationName As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtUploadADIFPath0 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbProcessandUpload0 As System.Windows.Forms.Button
    Friend WithEvents cmbBrowseforUploadADIF0 As System.Windows.Forms.Button
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents Panel1 As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents chkTurnOffDupeChecking As System.Windows.Forms.CheckBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents chkLOTWAutoImport As System.Windows.Forms.CheckBox
    Friend WithEvents chkLOTWManualImport As System.Windows.Forms.CheckBox
    Friend WithEvents chkAlwaysSendtoLOTW As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtAnimate As System.Windows.Forms.TextBox
    Friend WithEvents TimerAnimate As System.Windows.Forms.Timer
    Friend WithEvents MtabControl1 As DraveNix.MTABControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents TQSLV As System.Windows.Forms.Label

End Class
