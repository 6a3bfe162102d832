<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EQSL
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EQSL))
        Me.Button1 = New System.Windows.Forms.Button()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.UploadProgressBar = New System.Windows.Forms.ToolStripProgressBar()
        Me.UploadProgressbartext = New System.Windows.Forms.ToolStripStatusLabel()
        Me.eQslStatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnDownloadfromeQsl = New System.Windows.Forms.Button()
        Me.DateofLastDownload = New System.Windows.Forms.DateTimePicker()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.btnUploadADIFtoeQSL = New System.Windows.Forms.Button()
        Me.btnExportandUploadtoEqsl = New System.Windows.Forms.Button()
        Me.btnBrowseforADIFtoUpload = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtUploadADIFtoeQSL = New System.Windows.Forms.TextBox()
        Me.chkAlwaysSendtoeQSL = New System.Windows.Forms.CheckBox()
        Me.cmbQTHNickName = New System.Windows.Forms.ComboBox()
        Me.lstNickNames = New System.Windows.Forms.ListBox()
        Me.MtabControl1 = New DraveNix.MTABControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.eQslStationCallsignText = New System.Windows.Forms.TextBox()
        Me.cmdSeteQSLReportPath = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtPathtoeQSLDownloadReports = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnRemoveNickname = New System.Windows.Forms.Button()
        Me.btnAddNickname = New System.Windows.Forms.Button()
        Me.StatusStrip1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.MtabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(740, 530)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(85, 20)
        Me.Button1.TabIndex = 12
        Me.Button1.Text = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Visible = False
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UploadProgressBar, Me.UploadProgressbartext, Me.eQslStatus})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 284)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(355, 22)
        Me.StatusStrip1.TabIndex = 9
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
        'eQslStatus
        '
        Me.eQslStatus.BackColor = System.Drawing.SystemColors.HotTrack
        Me.eQslStatus.ForeColor = System.Drawing.Color.White
        Me.eQslStatus.Name = "eQslStatus"
        Me.eQslStatus.Size = New System.Drawing.Size(10, 17)
        Me.eQslStatus.Text = "."
        '
        'btnDownloadfromeQsl
        '
        Me.btnDownloadfromeQsl.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.btnDownloadfromeQsl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDownloadfromeQsl.ForeColor = System.Drawing.Color.Gold
        Me.btnDownloadfromeQsl.Image = CType(resources.GetObject("btnDownloadfromeQsl.Image"), System.Drawing.Image)
        Me.btnDownloadfromeQsl.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDownloadfromeQsl.Location = New System.Drawing.Point(171, 18)
        Me.btnDownloadfromeQsl.Name = "btnDownloadfromeQsl"
        Me.btnDownloadfromeQsl.Size = New System.Drawing.Size(151, 40)
        Me.btnDownloadfromeQsl.TabIndex = 9
        Me.btnDownloadfromeQsl.Text = "Download from eQsl and sync in log."
        Me.ToolTip.SetToolTip(Me.btnDownloadfromeQsl, "Pressing the Alt key when clicking this " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "button will download all qso's available from eQSL." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Do not use this often as it taxes the server.")
        Me.btnDownloadfromeQsl.UseVisualStyleBackColor = False
        '
        'DateofLastDownload
        '
        Me.DateofLastDownload.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateofLastDownload.Location = New System.Drawing.Point(29, 37)
        Me.DateofLastDownload.Name = "DateofLastDownload"
        Me.DateofLastDownload.Size = New System.Drawing.Size(114, 21)
        Me.DateofLastDownload.TabIndex = 7
        Me.DateofLastDownload.TabStop = False
        Me.ToolTip.SetToolTip(Me.DateofLastDownload, "This will indicate the last date you downloaded from eQsl." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "You can select an earlier date if wanted.")
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.btnUploadADIFtoeQSL)
        Me.GroupBox3.Controls.Add(Me.btnExportandUploadtoEqsl)
        Me.GroupBox3.Controls.Add(Me.btnBrowseforADIFtoUpload)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Controls.Add(Me.txtUploadADIFtoeQSL)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.Color.Chartreuse
        Me.GroupBox3.Location = New System.Drawing.Point(6, 4)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(332, 139)
        Me.GroupBox3.TabIndex = 11
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "eQSL Upload"
        Me.ToolTip.SetToolTip(Me.GroupBox3, resources.GetString("GroupBox3.ToolTip"))
        '
        'btnUploadADIFtoeQSL
        '
        Me.btnUploadADIFtoeQSL.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.btnUploadADIFtoeQSL.ForeColor = System.Drawing.Color.Gold
        Me.btnUploadADIFtoeQSL.Image = CType(resources.GetObject("btnUploadADIFtoeQSL.Image"), System.Drawing.Image)
        Me.btnUploadADIFtoeQSL.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnUploadADIFtoeQSL.Location = New System.Drawing.Point(251, 15)
        Me.btnUploadADIFtoeQSL.Margin = New System.Windows.Forms.Padding(0)
        Me.btnUploadADIFtoeQSL.Name = "btnUploadADIFtoeQSL"
        Me.btnUploadADIFtoeQSL.Size = New System.Drawing.Size(78, 40)
        Me.btnUploadADIFtoeQSL.TabIndex = 7
        Me.btnUploadADIFtoeQSL.Text = "Upload"
        Me.btnUploadADIFtoeQSL.UseVisualStyleBackColor = False
        '
        'btnExportandUploadtoEqsl
        '
        Me.btnExportandUploadtoEqsl.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.btnExportandUploadtoEqsl.ForeColor = System.Drawing.Color.Gold
        Me.btnExportandUploadtoEqsl.Location = New System.Drawing.Point(70, 88)
        Me.btnExportandUploadtoEqsl.Name = "btnExportandUploadtoEqsl"
        Me.btnExportandUploadtoEqsl.Size = New System.Drawing.Size(148, 45)
        Me.btnExportandUploadtoEqsl.TabIndex = 3
        Me.btnExportandUploadtoEqsl.Text = "Create eQSL export and Upload to eQSL"
        Me.btnExportandUploadtoEqsl.UseVisualStyleBackColor = False
        '
        'btnBrowseforADIFtoUpload
        '
        Me.btnBrowseforADIFtoUpload.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.btnBrowseforADIFtoUpload.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBrowseforADIFtoUpload.Image = CType(resources.GetObject("btnBrowseforADIFtoUpload.Image"), System.Drawing.Image)
        Me.btnBrowseforADIFtoUpload.Location = New System.Drawing.Point(221, 58)
        Me.btnBrowseforADIFtoUpload.Margin = New System.Windows.Forms.Padding(0)
        Me.btnBrowseforADIFtoUpload.Name = "btnBrowseforADIFtoUpload"
        Me.btnBrowseforADIFtoUpload.Size = New System.Drawing.Size(36, 28)
        Me.btnBrowseforADIFtoUpload.TabIndex = 6
        Me.btnBrowseforADIFtoUpload.Text = ". . ."
        Me.btnBrowseforADIFtoUpload.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.btnBrowseforADIFtoUpload.UseVisualStyleBackColor = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label6.Location = New System.Drawing.Point(8, 43)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(125, 15)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "ADIF file to upload"
        '
        'txtUploadADIFtoeQSL
        '
        Me.txtUploadADIFtoeQSL.Location = New System.Drawing.Point(6, 61)
        Me.txtUploadADIFtoeQSL.Name = "txtUploadADIFtoeQSL"
        Me.txtUploadADIFtoeQSL.Size = New System.Drawing.Size(212, 21)
        Me.txtUploadADIFtoeQSL.TabIndex = 4
        '
        'chkAlwaysSendtoeQSL
        '
        Me.chkAlwaysSendtoeQSL.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.chkAlwaysSendtoeQSL.Location = New System.Drawing.Point(8, 179)
        Me.chkAlwaysSendtoeQSL.Name = "chkAlwaysSendtoeQSL"
        Me.chkAlwaysSendtoeQSL.Size = New System.Drawing.Size(265, 31)
        Me.chkAlwaysSendtoeQSL.TabIndex = 9
        Me.chkAlwaysSendtoeQSL.Text = "Mark all qso's to be upload to eQSL"
        Me.chkAlwaysSendtoeQSL.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip.SetToolTip(Me.chkAlwaysSendtoeQSL, "By clicking this checkbox when you enter new qso's " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "i" & _
                "n the main logger they will be flagged to be sent to eQsl.")
        Me.chkAlwaysSendtoeQSL.UseVisualStyleBackColor = True
        '
        'cmbQTHNickName
        '
        Me.cmbQTHNickName.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbQTHNickName.FormattingEnabled = True
        Me.cmbQTHNickName.Location = New System.Drawing.Point(138, 39)
        Me.cmbQTHNickName.Name = "cmbQTHNickName"
        Me.cmbQTHNickName.Size = New System.Drawing.Size(188, 24)
        Me.cmbQTHNickName.TabIndex = 3
        Me.ToolTip.SetToolTip(Me.cmbQTHNickName, "Select the QTH Nickname that will be associated with the current Upload or Downloa" & _
                "d." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "If you do not use one leave this set to None Set." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        '
        'lstNickNames
        '
        Me.lstNickNames.FormattingEnabled = True
        Me.lstNickNames.ItemHeight = 16
        Me.lstNickNames.Location = New System.Drawing.Point(8, 3)
        Me.lstNickNames.Name = "lstNickNames"
        Me.lstNickNames.Size = New System.Drawing.Size(145, 148)
        Me.lstNickNames.TabIndex = 0
        Me.ToolTip.SetToolTip(Me.lstNickNames, "Enter all QTH Nicknames used on eQsl with this callsign." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "After entering them they wi" & _
                "ll be able to be chosen in the" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "dro" & _
                "p down selector on the left. Nicknames are Case Sensitive.")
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
        Me.MtabControl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MtabControl1.HideButton = False
        Me.MtabControl1.ItemSize = New System.Drawing.Size(130, 30)
        Me.MtabControl1.LineBackColor = System.Drawing.SystemColors.ActiveCaption
        Me.MtabControl1.LineForeColor = System.Drawing.Color.BlueViolet
        Me.MtabControl1.Location = New System.Drawing.Point(1, 2)
        Me.MtabControl1.Name = "MtabControl1"
        Me.MtabControl1.SelectedIndex = 0
        Me.MtabControl1.Size = New System.Drawing.Size(352, 281)
        Me.MtabControl1.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.MtabControl1.TabIndex = 14
        Me.MtabControl1.TabStyle = DraveNix.MTABControl.Style.Line
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.Controls.Add(Me.PictureBox1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 34)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(344, 243)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Download"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.btnDownloadfromeQsl)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.DateofLastDownload)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.Chartreuse
        Me.GroupBox2.Location = New System.Drawing.Point(6, 24)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(332, 69)
        Me.GroupBox2.TabIndex = 10
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "eQSL Download"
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
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(6, 135)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(332, 60)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 13
        Me.PictureBox1.TabStop = False
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.TabPage2.Controls.Add(Me.PictureBox2)
        Me.TabPage2.Controls.Add(Me.GroupBox3)
        Me.TabPage2.Location = New System.Drawing.Point(4, 34)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(344, 243)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Upload"
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(6, 149)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(332, 88)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 12
        Me.PictureBox2.TabStop = False
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.TabPage3.Controls.Add(Me.Label3)
        Me.TabPage3.Controls.Add(Me.chkAlwaysSendtoeQSL)
        Me.TabPage3.Controls.Add(Me.eQslStationCallsignText)
        Me.TabPage3.Controls.Add(Me.cmdSeteQSLReportPath)
        Me.TabPage3.Controls.Add(Me.Label4)
        Me.TabPage3.Controls.Add(Me.txtPathtoeQSLDownloadReports)
        Me.TabPage3.Controls.Add(Me.Label1)
        Me.TabPage3.Controls.Add(Me.cmbQTHNickName)
        Me.TabPage3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPage3.Location = New System.Drawing.Point(4, 34)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(344, 243)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Setup"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label3.Location = New System.Drawing.Point(8, 14)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(162, 16)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "eQSL Station Callsign:"
        '
        'eQslStationCallsignText
        '
        Me.eQslStationCallsignText.Location = New System.Drawing.Point(176, 11)
        Me.eQslStationCallsignText.Name = "eQslStationCallsignText"
        Me.eQslStationCallsignText.Size = New System.Drawing.Size(150, 22)
        Me.eQslStationCallsignText.TabIndex = 8
        '
        'cmdSeteQSLReportPath
        '
        Me.cmdSeteQSLReportPath.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.cmdSeteQSLReportPath.ForeColor = System.Drawing.Color.Gold
        Me.cmdSeteQSLReportPath.Image = CType(resources.GetObject("cmdSeteQSLReportPath.Image"), System.Drawing.Image)
        Me.cmdSeteQSLReportPath.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdSeteQSLReportPath.Location = New System.Drawing.Point(238, 123)
        Me.cmdSeteQSLReportPath.Name = "cmdSeteQSLReportPath"
        Me.cmdSeteQSLReportPath.Size = New System.Drawing.Size(65, 34)
        Me.cmdSeteQSLReportPath.TabIndex = 7
        Me.cmdSeteQSLReportPath.Text = "Open"
        Me.cmdSeteQSLReportPath.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdSeteQSLReportPath.UseVisualStyleBackColor = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label4.Location = New System.Drawing.Point(8, 42)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(124, 16)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "QTH Nick Name:"
        '
        'txtPathtoeQSLDownloadReports
        '
        Me.txtPathtoeQSLDownloadReports.Location = New System.Drawing.Point(41, 132)
        Me.txtPathtoeQSLDownloadReports.Name = "txtPathtoeQSLDownloadReports"
        Me.txtPathtoeQSLDownloadReports.Size = New System.Drawing.Size(191, 22)
        Me.txtPathtoeQSLDownloadReports.TabIndex = 5
        '
        'Label1
        '
        Me.Label1.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label1.Location = New System.Drawing.Point(100, 65)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(145, 56)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Directory to save downloaded eQSL Reports"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TabPage4
        '
        Me.TabPage4.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.TabPage4.Controls.Add(Me.Label2)
        Me.TabPage4.Controls.Add(Me.lstNickNames)
        Me.TabPage4.Controls.Add(Me.btnRemoveNickname)
        Me.TabPage4.Controls.Add(Me.btnAddNickname)
        Me.TabPage4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPage4.Location = New System.Drawing.Point(4, 34)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(344, 243)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "QTH NickName"
        '
        'Label2
        '
        Me.Label2.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label2.Location = New System.Drawing.Point(159, 3)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(182, 148)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Enter all of the QTH Nicknames that you use with " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "this account on eQSL" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(+) To add name" & _
            "s" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(-) To remove names" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'btnRemoveNickname
        '
        Me.btnRemoveNickname.Image = CType(resources.GetObject("btnRemoveNickname.Image"), System.Drawing.Image)
        Me.btnRemoveNickname.Location = New System.Drawing.Point(125, 157)
        Me.btnRemoveNickname.Name = "btnRemoveNickname"
        Me.btnRemoveNickname.Size = New System.Drawing.Size(28, 23)
        Me.btnRemoveNickname.TabIndex = 2
        Me.btnRemoveNickname.Tag = "1"
        Me.btnRemoveNickname.UseVisualStyleBackColor = True
        '
        'btnAddNickname
        '
        Me.btnAddNickname.Image = CType(resources.GetObject("btnAddNickname.Image"), System.Drawing.Image)
        Me.btnAddNickname.Location = New System.Drawing.Point(8, 157)
        Me.btnAddNickname.Name = "btnAddNickname"
        Me.btnAddNickname.Size = New System.Drawing.Size(28, 23)
        Me.btnAddNickname.TabIndex = 1
        Me.btnAddNickname.Tag = "0"
        Me.btnAddNickname.UseVisualStyleBackColor = True
        '
        'EQSL
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.ClientSize = New System.Drawing.Size(355, 306)
        Me.Controls.Add(Me.MtabControl1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "EQSL"
        Me.Text = "EQSL Upload/Download"
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.MtabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmbQTHNickName As System.Windows.Forms.ComboBox
    Friend WithEvents cmdSeteQSLReportPath As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtPathtoeQSLDownloadReports As System.Windows.Forms.TextBox
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents eQslStationCallsignText As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents btnDownloadfromeQsl As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents DateofLastDownload As System.Windows.Forms.DateTimePicker
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtUploadADIFtoeQSL As System.Windows.Forms.TextBox
    Friend WithEvents btnExportandUploadtoEqsl As System.Windows.Forms.Button
    Friend WithEvents btnBrowseforADIFtoUpload As System.Windows.Forms.Button
    Friend WithEvents chkAlwaysSendtoeQSL As System.Windows.Forms.CheckBox
    Friend WithEvents btnUploadADIFtoeQSL As System.Windows.Forms.Button
    Friend WithEvents btnRemoveNickname As System.Windows.Forms.Button
    Friend WithEvents btnAddNickname As System.Windows.Forms.Button
    Friend WithEvents lstNickNames As System.Windows.Forms.ListBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents UploadProgressBar As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents UploadProgressbartext As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents eQslStatus As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents MtabControl1 As DraveNix.MTABControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
End Class
