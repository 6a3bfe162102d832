<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ClubLog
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ClubLog))
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.UploadProgressBar = New System.Windows.Forms.ToolStripProgressBar()
        Me.UploadProgressbartext = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ClublogStatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnExportandUploadtoClublog = New System.Windows.Forms.Button()
        Me.cmbClublogCallsigns = New System.Windows.Forms.ComboBox()
        Me.MtabControl1 = New DraveNix.MTABControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.btnDownloadfromClublog = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.DateofLastClublogDownload = New System.Windows.Forms.DateTimePicker()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.btnUploadADIFtoClublog = New System.Windows.Forms.Button()
        Me.btnBrowseforADIFtoUpload = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtUploadADIFtoClublog = New System.Windows.Forms.TextBox()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.chkAlwaysSendtoClublog = New System.Windows.Forms.CheckBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.txtClublogEmailaddress = New System.Windows.Forms.TextBox()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.txtClublogDownloadReportPath = New System.Windows.Forms.TextBox()
        Me.cmdSelectClublogDownloadPath = New System.Windows.Forms.Button()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.txtClublogPassword = New System.Windows.Forms.TextBox()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lstClublogCalls = New System.Windows.Forms.ListBox()
        Me.btnRemoveCallsign = New System.Windows.Forms.Button()
        Me.btnAddCallsign = New System.Windows.Forms.Button()
        Me.StatusStrip1.SuspendLayout()
        Me.MtabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.SuspendLayout()
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UploadProgressBar, Me.UploadProgressbartext, Me.ClublogStatus})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 282)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(375, 22)
        Me.StatusStrip1.TabIndex = 15
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'UploadProgressBar
        '
        Me.UploadProgressBar.Name = "UploadProgressBar"
        Me.UploadProgressBar.Size = New System.Drawing.Size(200, 16)
        '
        'UploadProgressbartext
        '
        Me.UploadProgressbartext.Name = "UploadProgressbartext"
        Me.UploadProgressbartext.Size = New System.Drawing.Size(0, 17)
        '
        'ClublogStatus
        '
        Me.ClublogStatus.BackColor = System.Drawing.SystemColors.HotTrack
        Me.ClublogStatus.ForeColor = System.Drawing.Color.White
        Me.ClublogStatus.Name = "ClublogStatus"
        Me.ClublogStatus.Size = New System.Drawing.Size(10, 17)
        Me.ClublogStatus.Text = "."
        '
        'btnExportandUploadtoClublog
        '
        Me.btnExportandUploadtoClublog.BackColor = System.Drawing.Color.Black
        Me.btnExportandUploadtoClublog.ForeColor = System.Drawing.Color.Gold
        Me.btnExportandUploadtoClublog.Location = New System.Drawing.Point(39, 28)
        Me.btnExportandUploadtoClublog.Name = "btnExportandUploadtoClublog"
        Me.btnExportandUploadtoClublog.Size = New System.Drawing.Size(165, 45)
        Me.btnExportandUploadtoClublog.TabIndex = 3
        Me.btnExportandUploadtoClublog.Text = "Create Clublog export and Upload to Clublog"
        Me.ToolTip1.SetToolTip(Me.btnExportandUploadtoClublog, resources.GetString("btnExportandUploadtoClublog.ToolTip"))
        Me.btnExportandUploadtoClublog.UseVisualStyleBackColor = False
        '
        'cmbClublogCallsigns
        '
        Me.cmbClublogCallsigns.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbClublogCallsigns.FormattingEnabled = True
        Me.cmbClublogCallsigns.Location = New System.Drawing.Point(4, 16)
        Me.cmbClublogCallsigns.Name = "cmbClublogCallsigns"
        Me.cmbClublogCallsigns.Size = New System.Drawing.Size(127, 24)
        Me.cmbClublogCallsigns.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.cmbClublogCallsigns, "Enter callsigns to use with Clublog in box to the right then select them with thi" & _
        "s dropdown.")
        '
        'MtabControl1
        '
        Me.MtabControl1.BackgroundColor = System.Drawing.SystemColors.ActiveCaption
        Me.MtabControl1.ButtonBackColor = System.Drawing.Color.White
        Me.MtabControl1.ButtonForeColor = System.Drawing.Color.Gray
        Me.MtabControl1.ButtonSelectedForeColor = System.Drawing.SystemColors.HotTrack
        Me.MtabControl1.Controls.Add(Me.TabPage1)
        Me.MtabControl1.Controls.Add(Me.TabPage2)
        Me.MtabControl1.Controls.Add(Me.TabPage3)
        Me.MtabControl1.Controls.Add(Me.TabPage4)
        Me.MtabControl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MtabControl1.HideButton = False
        Me.MtabControl1.ItemSize = New System.Drawing.Size(130, 30)
        Me.MtabControl1.LineBackColor = System.Drawing.SystemColors.ActiveCaption
        Me.MtabControl1.LineForeColor = System.Drawing.Color.BlueViolet
        Me.MtabControl1.Location = New System.Drawing.Point(2, 2)
        Me.MtabControl1.Name = "MtabControl1"
        Me.MtabControl1.SelectedIndex = 0
        Me.MtabControl1.Size = New System.Drawing.Size(371, 281)
        Me.MtabControl1.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.MtabControl1.TabIndex = 17
        Me.MtabControl1.TabStyle = DraveNix.MTABControl.Style.Line
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.Controls.Add(Me.PictureBox1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 34)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(363, 243)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Download"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.btnDownloadfromClublog)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.DateofLastClublogDownload)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.GroupBox2.Location = New System.Drawing.Point(7, 6)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(350, 109)
        Me.GroupBox2.TabIndex = 13
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Clublog Download"
        '
        'btnDownloadfromClublog
        '
        Me.btnDownloadfromClublog.BackColor = System.Drawing.Color.Black
        Me.btnDownloadfromClublog.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDownloadfromClublog.ForeColor = System.Drawing.Color.Gold
        Me.btnDownloadfromClublog.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDownloadfromClublog.Location = New System.Drawing.Point(165, 17)
        Me.btnDownloadfromClublog.Name = "btnDownloadfromClublog"
        Me.btnDownloadfromClublog.Size = New System.Drawing.Size(148, 67)
        Me.btnDownloadfromClublog.TabIndex = 9
        Me.btnDownloadfromClublog.Text = "Download from ClubLog and sync in log."
        Me.btnDownloadfromClublog.UseVisualStyleBackColor = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label5.Location = New System.Drawing.Point(7, 18)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(152, 15)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Date of Last Download"
        '
        'DateofLastClublogDownload
        '
        Me.DateofLastClublogDownload.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateofLastClublogDownload.Location = New System.Drawing.Point(29, 37)
        Me.DateofLastClublogDownload.Name = "DateofLastClublogDownload"
        Me.DateofLastClublogDownload.Size = New System.Drawing.Size(114, 21)
        Me.DateofLastClublogDownload.TabIndex = 7
        Me.DateofLastClublogDownload.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(6, 131)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(351, 96)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 16
        Me.PictureBox1.TabStop = False
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.TabPage2.Controls.Add(Me.PictureBox2)
        Me.TabPage2.Controls.Add(Me.GroupBox3)
        Me.TabPage2.Location = New System.Drawing.Point(4, 34)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(363, 243)
        Me.TabPage2.TabIndex = 0
        Me.TabPage2.Text = "Upload"
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(6, 131)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(351, 96)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 15
        Me.PictureBox2.TabStop = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.btnUploadADIFtoClublog)
        Me.GroupBox3.Controls.Add(Me.btnBrowseforADIFtoUpload)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Controls.Add(Me.txtUploadADIFtoClublog)
        Me.GroupBox3.Controls.Add(Me.btnExportandUploadtoClublog)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.GroupBox3.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(351, 119)
        Me.GroupBox3.TabIndex = 14
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Clublog Upload"
        '
        'btnUploadADIFtoClublog
        '
        Me.btnUploadADIFtoClublog.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.btnUploadADIFtoClublog.ForeColor = System.Drawing.Color.Gold
        Me.btnUploadADIFtoClublog.Image = CType(resources.GetObject("btnUploadADIFtoClublog.Image"), System.Drawing.Image)
        Me.btnUploadADIFtoClublog.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnUploadADIFtoClublog.Location = New System.Drawing.Point(263, 74)
        Me.btnUploadADIFtoClublog.Margin = New System.Windows.Forms.Padding(0)
        Me.btnUploadADIFtoClublog.Name = "btnUploadADIFtoClublog"
        Me.btnUploadADIFtoClublog.Size = New System.Drawing.Size(85, 40)
        Me.btnUploadADIFtoClublog.TabIndex = 7
        Me.btnUploadADIFtoClublog.Text = "Upload"
        Me.btnUploadADIFtoClublog.UseVisualStyleBackColor = False
        '
        'btnBrowseforADIFtoUpload
        '
        Me.btnBrowseforADIFtoUpload.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.btnBrowseforADIFtoUpload.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBrowseforADIFtoUpload.Image = CType(resources.GetObject("btnBrowseforADIFtoUpload.Image"), System.Drawing.Image)
        Me.btnBrowseforADIFtoUpload.Location = New System.Drawing.Point(226, 74)
        Me.btnBrowseforADIFtoUpload.Margin = New System.Windows.Forms.Padding(0)
        Me.btnBrowseforADIFtoUpload.Name = "btnBrowseforADIFtoUpload"
        Me.btnBrowseforADIFtoUpload.Size = New System.Drawing.Size(36, 40)
        Me.btnBrowseforADIFtoUpload.TabIndex = 6
        Me.btnBrowseforADIFtoUpload.Text = ". . ."
        Me.btnBrowseforADIFtoUpload.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.btnBrowseforADIFtoUpload.UseVisualStyleBackColor = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label6.Location = New System.Drawing.Point(36, 76)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(163, 15)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "Manual ADIF file Upload"
        '
        'txtUploadADIFtoClublog
        '
        Me.txtUploadADIFtoClublog.Location = New System.Drawing.Point(11, 92)
        Me.txtUploadADIFtoClublog.Name = "txtUploadADIFtoClublog"
        Me.txtUploadADIFtoClublog.Size = New System.Drawing.Size(212, 21)
        Me.txtUploadADIFtoClublog.TabIndex = 4
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.TabPage3.Controls.Add(Me.chkAlwaysSendtoClublog)
        Me.TabPage3.Controls.Add(Me.GroupBox5)
        Me.TabPage3.Controls.Add(Me.GroupBox8)
        Me.TabPage3.Controls.Add(Me.GroupBox6)
        Me.TabPage3.Controls.Add(Me.GroupBox7)
        Me.TabPage3.Location = New System.Drawing.Point(4, 34)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(363, 243)
        Me.TabPage3.TabIndex = 0
        Me.TabPage3.Text = "Setup"
        '
        'chkAlwaysSendtoClublog
        '
        Me.chkAlwaysSendtoClublog.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAlwaysSendtoClublog.ForeColor = System.Drawing.Color.Fuchsia
        Me.chkAlwaysSendtoClublog.Location = New System.Drawing.Point(150, 129)
        Me.chkAlwaysSendtoClublog.Name = "chkAlwaysSendtoClublog"
        Me.chkAlwaysSendtoClublog.Size = New System.Drawing.Size(210, 36)
        Me.chkAlwaysSendtoClublog.TabIndex = 9
        Me.chkAlwaysSendtoClublog.Text = "Mark all qso's to be upload to Clublog"
        Me.chkAlwaysSendtoClublog.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkAlwaysSendtoClublog.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.GroupBox5.Controls.Add(Me.txtClublogEmailaddress)
        Me.GroupBox5.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.GroupBox5.Location = New System.Drawing.Point(4, 13)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(258, 48)
        Me.GroupBox5.TabIndex = 17
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Email"
        '
        'txtClublogEmailaddress
        '
        Me.txtClublogEmailaddress.Location = New System.Drawing.Point(3, 16)
        Me.txtClublogEmailaddress.Name = "txtClublogEmailaddress"
        Me.txtClublogEmailaddress.Size = New System.Drawing.Size(249, 22)
        Me.txtClublogEmailaddress.TabIndex = 8
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.txtClublogDownloadReportPath)
        Me.GroupBox8.Controls.Add(Me.cmdSelectClublogDownloadPath)
        Me.GroupBox8.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.GroupBox8.Location = New System.Drawing.Point(7, 173)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(264, 62)
        Me.GroupBox8.TabIndex = 17
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Directory to save downloaded Clublog "
        '
        'txtClublogDownloadReportPath
        '
        Me.txtClublogDownloadReportPath.Location = New System.Drawing.Point(6, 30)
        Me.txtClublogDownloadReportPath.Name = "txtClublogDownloadReportPath"
        Me.txtClublogDownloadReportPath.Size = New System.Drawing.Size(209, 22)
        Me.txtClublogDownloadReportPath.TabIndex = 5
        '
        'cmdSelectClublogDownloadPath
        '
        Me.cmdSelectClublogDownloadPath.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.cmdSelectClublogDownloadPath.ForeColor = System.Drawing.Color.Gold
        Me.cmdSelectClublogDownloadPath.Image = CType(resources.GetObject("cmdSelectClublogDownloadPath.Image"), System.Drawing.Image)
        Me.cmdSelectClublogDownloadPath.Location = New System.Drawing.Point(221, 22)
        Me.cmdSelectClublogDownloadPath.Name = "cmdSelectClublogDownloadPath"
        Me.cmdSelectClublogDownloadPath.Size = New System.Drawing.Size(28, 34)
        Me.cmdSelectClublogDownloadPath.TabIndex = 7
        Me.cmdSelectClublogDownloadPath.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdSelectClublogDownloadPath.UseVisualStyleBackColor = False
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.cmbClublogCallsigns)
        Me.GroupBox6.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.GroupBox6.Location = New System.Drawing.Point(7, 122)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(137, 45)
        Me.GroupBox6.TabIndex = 17
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Select Callsign "
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.txtClublogPassword)
        Me.GroupBox7.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.GroupBox7.Location = New System.Drawing.Point(7, 67)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(255, 49)
        Me.GroupBox7.TabIndex = 17
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Clublog Password"
        '
        'txtClublogPassword
        '
        Me.txtClublogPassword.Location = New System.Drawing.Point(6, 19)
        Me.txtClublogPassword.Name = "txtClublogPassword"
        Me.txtClublogPassword.Size = New System.Drawing.Size(243, 22)
        Me.txtClublogPassword.TabIndex = 12
        Me.txtClublogPassword.UseSystemPasswordChar = True
        '
        'TabPage4
        '
        Me.TabPage4.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.TabPage4.Controls.Add(Me.Label2)
        Me.TabPage4.Controls.Add(Me.lstClublogCalls)
        Me.TabPage4.Controls.Add(Me.btnRemoveCallsign)
        Me.TabPage4.Controls.Add(Me.btnAddCallsign)
        Me.TabPage4.Location = New System.Drawing.Point(4, 34)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(363, 243)
        Me.TabPage4.TabIndex = 0
        Me.TabPage4.Text = "Callsign Setup"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label2.Location = New System.Drawing.Point(112, 62)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(166, 123)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Enter all of the Callsigns that you use with " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "this account" & _
    " on Clublog" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(+) To add calls" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(-) To remove calls" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'lstClublogCalls
        '
        Me.lstClublogCalls.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstClublogCalls.FormattingEnabled = True
        Me.lstClublogCalls.ItemHeight = 15
        Me.lstClublogCalls.Location = New System.Drawing.Point(3, 7)
        Me.lstClublogCalls.Name = "lstClublogCalls"
        Me.lstClublogCalls.Size = New System.Drawing.Size(103, 169)
        Me.lstClublogCalls.TabIndex = 0
        '
        'btnRemoveCallsign
        '
        Me.btnRemoveCallsign.Image = CType(resources.GetObject("btnRemoveCallsign.Image"), System.Drawing.Image)
        Me.btnRemoveCallsign.Location = New System.Drawing.Point(112, 36)
        Me.btnRemoveCallsign.Name = "btnRemoveCallsign"
        Me.btnRemoveCallsign.Size = New System.Drawing.Size(28, 23)
        Me.btnRemoveCallsign.TabIndex = 2
        Me.btnRemoveCallsign.Tag = "1"
        Me.btnRemoveCallsign.UseVisualStyleBackColor = True
        '
        'btnAddCallsign
        '
        Me.btnAddCallsign.Image = CType(resources.GetObject("btnAddCallsign.Image"), System.Drawing.Image)
        Me.btnAddCallsign.Location = New System.Drawing.Point(112, 7)
        Me.btnAddCallsign.Name = "btnAddCallsign"
        Me.btnAddCallsign.Size = New System.Drawing.Size(28, 23)
        Me.btnAddCallsign.TabIndex = 1
        Me.btnAddCallsign.Tag = "0"
        Me.btnAddCallsign.UseVisualStyleBackColor = True
        '
        'ClubLog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.ClientSize = New System.Drawing.Size(375, 304)
        Me.Controls.Add(Me.MtabControl1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "ClubLog"
        Me.Text = "ClubLog"
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.MtabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents btnUploadADIFtoClublog As System.Windows.Forms.Button
    Friend WithEvents btnBrowseforADIFtoUpload As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtUploadADIFtoClublog As System.Windows.Forms.TextBox
    Friend WithEvents btnExportandUploadtoClublog As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents btnDownloadfromClublog As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents DateofLastClublogDownload As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnRemoveCallsign As System.Windows.Forms.Button
    Friend WithEvents btnAddCallsign As System.Windows.Forms.Button
    Friend WithEvents lstClublogCalls As System.Windows.Forms.ListBox
    Friend WithEvents chkAlwaysSendtoClublog As System.Windows.Forms.CheckBox
    Friend WithEvents txtClublogEmailaddress As System.Windows.Forms.TextBox
    Friend WithEvents cmdSelectClublogDownloadPath As System.Windows.Forms.Button
    Friend WithEvents txtClublogDownloadReportPath As System.Windows.Forms.TextBox
    Friend WithEvents cmbClublogCallsigns As System.Windows.Forms.ComboBox
    Friend WithEvents txtClublogPassword As System.Windows.Forms.TextBox
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents UploadProgressBar As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents UploadProgressbartext As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents ClublogStatus As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents MtabControl1 As DraveNix.MTABControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
End Class
