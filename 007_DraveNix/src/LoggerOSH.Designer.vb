Partial Class LoggerOSH
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(LoggerOSH))
        Me.DataGridView2 = New System.Windows.Forms.DataGridView()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.LogOptionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuExportSelectedQso = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuExportAllQsos = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuImportADIFFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDeleteAllRecords = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOpenEditor = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintLabelQSLToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SommaryQSOToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SummaryByModelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.BtnSearch = New System.Windows.Forms.Button()
        Me.txtKeyword = New System.Windows.Forms.TextBox()
        Me.btnRefresh2 = New System.Windows.Forms.Button()
        Me.BtnMovePrevius2 = New System.Windows.Forms.Button()
        Me.btnMoveNext2 = New System.Windows.Forms.Button()
        Me.BtnMoveFirst2 = New System.Windows.Forms.Button()
        Me.BtnMoveLast2 = New System.Windows.Forms.Button()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.PositionLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripProgressBar = New System.Windows.Forms.ToolStripProgressBar()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Lblzone = New System.Windows.Forms.Label()
        Me.LblMese = New System.Windows.Forms.Label()
        Me.LblOra = New System.Windows.Forms.Label()
        Me.Lbldata = New System.Windows.Forms.Label()
        Me.Lblgiorno = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Label70 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.btncloseEditor = New System.Windows.Forms.Button()
        Me.BtnMovePrevius = New System.Windows.Forms.Button()
        Me.btnMoveNext = New System.Windows.Forms.Button()
        Me.BtnMoveFirst = New System.Windows.Forms.Button()
        Me.BtnMoveLast = New System.Windows.Forms.Button()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.AddNewButton = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnRefresh = New System.Windows.Forms.Button()
        Me.MtabControl1 = New DraveNix.MTABControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtSTXString = New System.Windows.Forms.TextBox()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.BtnCallLookup = New System.Windows.Forms.Button()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.TxtSUBMODE = New System.Windows.Forms.TextBox()
        Me.TxtMODE = New System.Windows.Forms.TextBox()
        Me.TxtNote = New System.Windows.Forms.TextBox()
        Me.TxtQTH = New System.Windows.Forms.TextBox()
        Me.TxtIota = New System.Windows.Forms.TextBox()
        Me.TxtState = New System.Windows.Forms.TextBox()
        Me.TxtTimeOFF = New System.Windows.Forms.TextBox()
        Me.TxtQSOdataOFF = New System.Windows.Forms.TextBox()
        Me.TxtTimeON = New System.Windows.Forms.TextBox()
        Me.TxtMyCalsign = New System.Windows.Forms.TextBox()
        Me.TxtSATname = New System.Windows.Forms.TextBox()
        Me.TxtSatMode = New System.Windows.Forms.TextBox()
        Me.TxtPropMode = New System.Windows.Forms.TextBox()
        Me.TxtOperator = New System.Windows.Forms.TextBox()
        Me.TxtClubLogData = New System.Windows.Forms.TextBox()
        Me.TxtVE_PROV = New System.Windows.Forms.TextBox()
        Me.TxtRX_PWR = New System.Windows.Forms.TextBox()
        Me.TxtQSL_VIA = New System.Windows.Forms.TextBox()
        Me.TxtQSLMSG = New System.Windows.Forms.TextBox()
        Me.TxtSTX = New System.Windows.Forms.TextBox()
        Me.TxtADDRESS = New System.Windows.Forms.TextBox()
        Me.TxtQSO_DATE = New System.Windows.Forms.TextBox()
        Me.TxtContestID = New System.Windows.Forms.TextBox()
        Me.TxtTEN_TEN = New System.Windows.Forms.TextBox()
        Me.TxtARRL_SECT = New System.Windows.Forms.TextBox()
        Me.TxtAGE = New System.Windows.Forms.TextBox()
        Me.TxtDXCC = New System.Windows.Forms.TextBox()
        Me.TxtPFX = New System.Windows.Forms.TextBox()
        Me.TxtCONT = New System.Windows.Forms.TextBox()
        Me.TxtSRXString = New System.Windows.Forms.TextBox()
        Me.TxtMyITUZone = New System.Windows.Forms.TextBox()
        Me.TxtMyCounty = New System.Windows.Forms.TextBox()
        Me.TxtMyState = New System.Windows.Forms.TextBox()
        Me.TxtMYIota = New System.Windows.Forms.TextBox()
        Me.TxtComment = New System.Windows.Forms.TextBox()
        Me.TxtCNTY = New System.Windows.Forms.TextBox()
        Me.TxtTX_PWR = New System.Windows.Forms.TextBox()
        Me.TxtMyCQ_Zone = New System.Windows.Forms.TextBox()
        Me.TxtMy_Name = New System.Windows.Forms.TextBox()
        Me.TxtSRX = New System.Windows.Forms.TextBox()
        Me.TxtMyGridSquare = New System.Windows.Forms.TextBox()
        Me.TxtGRIDSQUARE = New System.Windows.Forms.TextBox()
        Me.TxtBAND = New System.Windows.Forms.TextBox()
        Me.TxtFreqID = New System.Windows.Forms.TextBox()
        Me.TxtRSTRCVD = New System.Windows.Forms.TextBox()
        Me.TxtRSTSENT = New System.Windows.Forms.TextBox()
        Me.TxtITUZONE = New System.Windows.Forms.TextBox()
        Me.TextID = New System.Windows.Forms.TextBox()
        Me.TxtCQZONE = New System.Windows.Forms.TextBox()
        Me.TxtNotes = New System.Windows.Forms.TextBox()
        Me.TxtOPNAME = New System.Windows.Forms.TextBox()
        Me.TxtOPCALL = New System.Windows.Forms.TextBox()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.cmbClubLogRcvd = New System.Windows.Forms.ComboBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.cmbClubLogsent = New System.Windows.Forms.ComboBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.cmbClubLogSend = New System.Windows.Forms.ComboBox()
        Me.DateTimePicker10 = New System.Windows.Forms.DateTimePicker()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.ClubLogSentDate = New System.Windows.Forms.TextBox()
        Me.cmbQRZRcvd = New System.Windows.Forms.ComboBox()
        Me.cmbQRZsent = New System.Windows.Forms.ComboBox()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.cmbQRZSend = New System.Windows.Forms.ComboBox()
        Me.DateTimePicker5 = New System.Windows.Forms.DateTimePicker()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.DateTimePicker6 = New System.Windows.Forms.DateTimePicker()
        Me.cmbeQslRcvd = New System.Windows.Forms.ComboBox()
        Me.eQSLRcvdDate = New System.Windows.Forms.TextBox()
        Me.cmbeQslSent = New System.Windows.Forms.ComboBox()
        Me.eQSLSentDate = New System.Windows.Forms.TextBox()
        Me.cmbeQslSend = New System.Windows.Forms.ComboBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.cmbLOTWRcvd = New System.Windows.Forms.ComboBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.cmbLOTWSent = New System.Windows.Forms.ComboBox()
        Me.DateTimePicker4 = New System.Windows.Forms.DateTimePicker()
        Me.cmbLOTWSend = New System.Windows.Forms.ComboBox()
        Me.DateTimePicker3 = New System.Windows.Forms.DateTimePicker()
        Me.cmbQSLCRcvd = New System.Windows.Forms.ComboBox()
        Me.DateTimePicker2 = New System.Windows.Forms.DateTimePicker()
        Me.cmbQSLCSent = New System.Windows.Forms.ComboBox()
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker()
        Me.cmbQSLCSend = New System.Windows.Forms.ComboBox()
        Me.LOTWRcvdDate = New System.Windows.Forms.TextBox()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.LOTWSentDate = New System.Windows.Forms.TextBox()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.QSLCRcvdDate = New System.Windows.Forms.TextBox()
        Me.QSLCSentDate = New System.Windows.Forms.TextBox()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.TxtAPP_Lotw_QSO_Timestamp = New System.Windows.Forms.TextBox()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.TxtAPP_LotwRXQSO = New System.Windows.Forms.TextBox()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.TxtAPP_LotwMODEGROUP = New System.Windows.Forms.TextBox()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.DateTimePicker9 = New System.Windows.Forms.DateTimePicker()
        Me.ClubLogRcvdDate = New System.Windows.Forms.TextBox()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.DateTimePicker7 = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePicker8 = New System.Windows.Forms.DateTimePicker()
        Me.QRZRcvdDate = New System.Windows.Forms.TextBox()
        Me.QRZSentDate = New System.Windows.Forms.TextBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.CurrentDXCCToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.MtabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'DataGridView2
        '
        Me.DataGridView2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridView2.BackgroundColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Yellow
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.HotTrack
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.ButtonFace
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView2.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridView2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.ActiveCaption
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Yellow
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Yellow
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView2.DefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridView2.EnableHeadersVisualStyles = False
        Me.DataGridView2.GridColor = System.Drawing.SystemColors.ActiveCaption
        Me.DataGridView2.Location = New System.Drawing.Point(7, 94)
        Me.DataGridView2.Name = "DataGridView2"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.ButtonFace
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView2.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.ActiveCaption
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.HotTrack
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.Sienna
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.Yellow
        Me.DataGridView2.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.DataGridView2.Size = New System.Drawing.Size(1143, 163)
        Me.DataGridView2.TabIndex = 1
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LogOptionsToolStripMenuItem, Me.mnuOpenEditor, Me.PrintLabelQSLToolStripMenuItem, Me.SommaryQSOToolStripMenuItem, Me.SummaryByModelToolStripMenuItem, Me.ToolStripMenuItem1, Me.CurrentDXCCToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1158, 24)
        Me.MenuStrip1.TabIndex = 2
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'LogOptionsToolStripMenuItem
        '
        Me.LogOptionsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuExportSelectedQso, Me.mnuExportAllQsos, Me.mnuImportADIFFile, Me.mnuDeleteAllRecords})
        Me.LogOptionsToolStripMenuItem.ForeColor = System.Drawing.Color.RoyalBlue
        Me.LogOptionsToolStripMenuItem.Image = CType(resources.GetObject("LogOptionsToolStripMenuItem.Image"), System.Drawing.Image)
        Me.LogOptionsToolStripMenuItem.Name = "LogOptionsToolStripMenuItem"
        Me.LogOptionsToolStripMenuItem.Size = New System.Drawing.Size(100, 20)
        Me.LogOptionsToolStripMenuItem.Text = "Log Options"
        '
        'mnuExportSelectedQso
        '
        Me.mnuExportSelectedQso.Image = CType(resources.GetObject("mnuExportSelectedQso.Image"), System.Drawing.Image)
        Me.mnuExportSelectedQso.Name = "mnuExportSelectedQso"
        Me.mnuExportSelectedQso.Size = New System.Drawing.Size(184, 22)
        Me.mnuExportSelectedQso.Text = "Export Selected Qsos"
        '
        'mnuExportAllQsos
        '
        Me.mnuExportAllQsos.Image = CType(resources.GetObject("mnuExportAllQsos.Image"), System.Drawing.Image)
        Me.mnuExportAllQsos.Name = "mnuExportAllQsos"
        Me.mnuExportAllQsos.Size = New System.Drawing.Size(184, 22)
        Me.mnuExportAllQsos.Text = "Export All Qsos"
        '
        'mnuImportADIFFile
        '
        Me.mnuImportADIFFile.Image = CType(resources.GetObject("mnuImportADIFFile.Image"), System.Drawing.Image)
        Me.mnuImportADIFFile.Name = "mnuImportADIFFile"
        Me.mnuImportADIFFile.Size = New System.Drawing.Size(184, 22)
        Me.mnuImportADIFFile.Text = "Import ADIF File"
        '
        'mnuDeleteAllRecords
        '
        Me.mnuDeleteAllRecords.Image = CType(resources.GetObject("mnuDeleteAllRecords.Image"), System.Drawing.Image)
        Me.mnuDeleteAllRecords.Name = "mnuDeleteAllRecords"
        Me.mnuDeleteAllRecords.Size = New System.Drawing.Size(184, 22)
        Me.mnuDeleteAllRecords.Text = "Delete All Records"
        '
        'mnuOpenEditor
        '
        Me.mnuOpenEditor.ForeColor = System.Drawing.Color.RoyalBlue
        Me.mnuOpenEditor.Image = CType(resources.GetObject("mnuOpenEditor.Image"), System.Drawing.Image)
        Me.mnuOpenEditor.Name = "mnuOpenEditor"
        Me.mnuOpenEditor.Size = New System.Drawing.Size(98, 20)
        Me.mnuOpenEditor.Text = "Open Editor"
        '
        'PrintLabelQSLToolStripMenuItem
        '
        Me.PrintLabelQSLToolStripMenuItem.ForeColor = System.Drawing.Color.RoyalBlue
        Me.PrintLabelQSLToolStripMenuItem.Image = CType(resources.GetObject("PrintLabelQSLToolStripMenuItem.Image"), System.Drawing.Image)
        Me.PrintLabelQSLToolStripMenuItem.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.PrintLabelQSLToolStripMenuItem.Name = "PrintLabelQSLToolStripMenuItem"
        Me.PrintLabelQSLToolStripMenuItem.Size = New System.Drawing.Size(115, 20)
        Me.PrintLabelQSLToolStripMenuItem.Text = "Print Label QSL"
        '
        'SommaryQSOToolStripMenuItem
        '
        Me.SommaryQSOToolStripMenuItem.ForeColor = System.Drawing.Color.RoyalBlue
        Me.SommaryQSOToolStripMenuItem.Image = CType(resources.GetObject("SommaryQSOToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SommaryQSOToolStripMenuItem.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SommaryQSOToolStripMenuItem.Name = "SommaryQSOToolStripMenuItem"
        Me.SommaryQSOToolStripMenuItem.Size = New System.Drawing.Size(115, 20)
        Me.SommaryQSOToolStripMenuItem.Text = "Summary-QSO"
        '
        'SummaryByModelToolStripMenuItem
        '
        Me.SummaryByModelToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SummaryByModelToolStripMenuItem.ForeColor = System.Drawing.Color.RoyalBlue
        Me.SummaryByModelToolStripMenuItem.Image = CType(resources.GetObject("SummaryByModelToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SummaryByModelToolStripMenuItem.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SummaryByModelToolStripMenuItem.Name = "SummaryByModelToolStripMenuItem"
        Me.SummaryByModelToolStripMenuItem.Size = New System.Drawing.Size(158, 20)
        Me.SummaryByModelToolStripMenuItem.Text = "QSOs Summary details "
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(12, 20)
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.BtnSearch)
        Me.GroupBox2.Controls.Add(Me.txtKeyword)
        Me.GroupBox2.Controls.Add(Me.btnRefresh2)
        Me.GroupBox2.Controls.Add(Me.BtnMovePrevius2)
        Me.GroupBox2.Controls.Add(Me.btnMoveNext2)
        Me.GroupBox2.Controls.Add(Me.BtnMoveFirst2)
        Me.GroupBox2.Controls.Add(Me.BtnMoveLast2)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.GreenYellow
        Me.GroupBox2.Location = New System.Drawing.Point(8, 27)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(578, 61)
        Me.GroupBox2.TabIndex = 3
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Search for QSO, Double CLICK on the Record to Open it "
        '
        'BtnSearch
        '
        Me.BtnSearch.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.BtnSearch.Image = CType(resources.GetObject("BtnSearch.Image"), System.Drawing.Image)
        Me.BtnSearch.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnSearch.Location = New System.Drawing.Point(463, 26)
        Me.BtnSearch.Name = "BtnSearch"
        Me.BtnSearch.Size = New System.Drawing.Size(104, 22)
        Me.BtnSearch.TabIndex = 163
        Me.BtnSearch.Text = "Search-Call"
        Me.BtnSearch.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnSearch.UseVisualStyleBackColor = True
        '
        'txtKeyword
        '
        Me.txtKeyword.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtKeyword.Location = New System.Drawing.Point(327, 26)
        Me.txtKeyword.Name = "txtKeyword"
        Me.txtKeyword.Size = New System.Drawing.Size(130, 22)
        Me.txtKeyword.TabIndex = 162
        '
        'btnRefresh2
        '
        Me.btnRefresh2.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.btnRefresh2.Image = CType(resources.GetObject("btnRefresh2.Image"), System.Drawing.Image)
        Me.btnRefresh2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRefresh2.Location = New System.Drawing.Point(176, 21)
        Me.btnRefresh2.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btnRefresh2.Name = "btnRefresh2"
        Me.btnRefresh2.Size = New System.Drawing.Size(80, 29)
        Me.btnRefresh2.TabIndex = 2
        Me.btnRefresh2.Text = "Refresh"
        Me.btnRefresh2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnRefresh2.UseVisualStyleBackColor = True
        '
        'BtnMovePrevius2
        '
        Me.BtnMovePrevius2.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.BtnMovePrevius2.Image = CType(resources.GetObject("BtnMovePrevius2.Image"), System.Drawing.Image)
        Me.BtnMovePrevius2.Location = New System.Drawing.Point(43, 20)
        Me.BtnMovePrevius2.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.BtnMovePrevius2.Name = "BtnMovePrevius2"
        Me.BtnMovePrevius2.Size = New System.Drawing.Size(30, 30)
        Me.BtnMovePrevius2.TabIndex = 3
        Me.BtnMovePrevius2.UseVisualStyleBackColor = True
        '
        'btnMoveNext2
        '
        Me.btnMoveNext2.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.btnMoveNext2.Image = CType(resources.GetObject("btnMoveNext2.Image"), System.Drawing.Image)
        Me.btnMoveNext2.Location = New System.Drawing.Point(81, 20)
        Me.btnMoveNext2.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btnMoveNext2.Name = "btnMoveNext2"
        Me.btnMoveNext2.Size = New System.Drawing.Size(30, 30)
        Me.btnMoveNext2.TabIndex = 4
        Me.btnMoveNext2.UseVisualStyleBackColor = True
        '
        'BtnMoveFirst2
        '
        Me.BtnMoveFirst2.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.BtnMoveFirst2.Image = CType(resources.GetObject("BtnMoveFirst2.Image"), System.Drawing.Image)
        Me.BtnMoveFirst2.Location = New System.Drawing.Point(5, 20)
        Me.BtnMoveFirst2.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.BtnMoveFirst2.Name = "BtnMoveFirst2"
        Me.BtnMoveFirst2.Size = New System.Drawing.Size(30, 30)
        Me.BtnMoveFirst2.TabIndex = 5
        Me.BtnMoveFirst2.UseVisualStyleBackColor = True
        '
        'BtnMoveLast2
        '
        Me.BtnMoveLast2.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.BtnMoveLast2.Image = CType(resources.GetObject("BtnMoveLast2.Image"), System.Drawing.Image)
        Me.BtnMoveLast2.Location = New System.Drawing.Point(119, 20)
        Me.BtnMoveLast2.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.BtnMoveLast2.Name = "BtnMoveLast2"
        Me.BtnMoveLast2.Size = New System.Drawing.Size(30, 30)
        Me.BtnMoveLast2.TabIndex = 6
        Me.BtnMoveLast2.UseVisualStyleBackColor = True
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PositionLabel, Me.ToolStripProgressBar})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 781)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1158, 22)
        Me.StatusStrip1.TabIndex = 4
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'PositionLabel
        '
        Me.PositionLabel.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.PositionLabel.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.PositionLabel.Name = "PositionLabel"
        Me.PositionLabel.Size = New System.Drawing.Size(24, 17)
        Me.PositionLabel.Text = "0/0"
        '
        'ToolStripProgressBar
        '
        Me.ToolStripProgressBar.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripProgressBar.Name = "ToolStripProgressBar"
        Me.ToolStripProgressBar.Size = New System.Drawing.Size(500, 16)
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Lblzone)
        Me.Panel1.Controls.Add(Me.LblMese)
        Me.Panel1.Controls.Add(Me.LblOra)
        Me.Panel1.Controls.Add(Me.Lbldata)
        Me.Panel1.Controls.Add(Me.Lblgiorno)
        Me.Panel1.Location = New System.Drawing.Point(592, 27)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(553, 61)
        Me.Panel1.TabIndex = 5
        '
        'Lblzone
        '
        Me.Lblzone.AutoSize = True
        Me.Lblzone.BackColor = System.Drawing.Color.Transparent
        Me.Lblzone.Font = New System.Drawing.Font("Sitka Banner", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lblzone.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Lblzone.Location = New System.Drawing.Point(83, 30)
        Me.Lblzone.Name = "Lblzone"
        Me.Lblzone.Size = New System.Drawing.Size(58, 28)
        Me.Lblzone.TabIndex = 148
        Me.Lblzone.Text = "ZONA"
        '
        'LblMese
        '
        Me.LblMese.AutoSize = True
        Me.LblMese.BackColor = System.Drawing.Color.Transparent
        Me.LblMese.Font = New System.Drawing.Font("Sitka Banner", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblMese.ForeColor = System.Drawing.Color.RoyalBlue
        Me.LblMese.Location = New System.Drawing.Point(126, 3)
        Me.LblMese.Name = "LblMese"
        Me.LblMese.Size = New System.Drawing.Size(59, 28)
        Me.LblMese.TabIndex = 149
        Me.LblMese.Text = "MESE"
        '
        'LblOra
        '
        Me.LblOra.AutoSize = True
        Me.LblOra.BackColor = System.Drawing.Color.Transparent
        Me.LblOra.Font = New System.Drawing.Font("Sitka Banner", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblOra.ForeColor = System.Drawing.Color.RoyalBlue
        Me.LblOra.Location = New System.Drawing.Point(5, 30)
        Me.LblOra.Name = "LblOra"
        Me.LblOra.Size = New System.Drawing.Size(46, 28)
        Me.LblOra.TabIndex = 151
        Me.LblOra.Text = "ORA"
        '
        'Lbldata
        '
        Me.Lbldata.AutoSize = True
        Me.Lbldata.BackColor = System.Drawing.Color.Transparent
        Me.Lbldata.Font = New System.Drawing.Font("Sitka Banner", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbldata.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Lbldata.Location = New System.Drawing.Point(89, 3)
        Me.Lbldata.Name = "Lbldata"
        Me.Lbldata.Size = New System.Drawing.Size(55, 28)
        Me.Lbldata.TabIndex = 152
        Me.Lbldata.Text = "DATA"
        '
        'Lblgiorno
        '
        Me.Lblgiorno.AutoSize = True
        Me.Lblgiorno.BackColor = System.Drawing.Color.Transparent
        Me.Lblgiorno.Font = New System.Drawing.Font("Sitka Banner", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lblgiorno.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Lblgiorno.Location = New System.Drawing.Point(5, 3)
        Me.Lblgiorno.Name = "Lblgiorno"
        Me.Lblgiorno.Size = New System.Drawing.Size(78, 28)
        Me.Lblgiorno.TabIndex = 150
        Me.Lblgiorno.Text = "GIORNO"
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.Location = New System.Drawing.Point(1210, 75)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(0, 13)
        Me.Label70.TabIndex = 6
        Me.Label70.Visible = False
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.btncloseEditor)
        Me.GroupBox4.Controls.Add(Me.BtnMovePrevius)
        Me.GroupBox4.Controls.Add(Me.btnMoveNext)
        Me.GroupBox4.Controls.Add(Me.BtnMoveFirst)
        Me.GroupBox4.Controls.Add(Me.BtnMoveLast)
        Me.GroupBox4.Controls.Add(Me.btnDelete)
        Me.GroupBox4.Controls.Add(Me.AddNewButton)
        Me.GroupBox4.Controls.Add(Me.btnSave)
        Me.GroupBox4.Controls.Add(Me.btnRefresh)
        Me.GroupBox4.Location = New System.Drawing.Point(256, 729)
        Me.GroupBox4.Margin = New System.Windows.Forms.Padding(0)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(598, 41)
        Me.GroupBox4.TabIndex = 8
        Me.GroupBox4.TabStop = False
        '
        'btncloseEditor
        '
        Me.btncloseEditor.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.btncloseEditor.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.btncloseEditor.Location = New System.Drawing.Point(511, 9)
        Me.btncloseEditor.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btncloseEditor.Name = "btncloseEditor"
        Me.btncloseEditor.Size = New System.Drawing.Size(80, 29)
        Me.btncloseEditor.TabIndex = 187
        Me.btncloseEditor.Text = "Close Editor"
        Me.btncloseEditor.UseVisualStyleBackColor = True
        '
        'BtnMovePrevius
        '
        Me.BtnMovePrevius.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.BtnMovePrevius.Image = CType(resources.GetObject("BtnMovePrevius.Image"), System.Drawing.Image)
        Me.BtnMovePrevius.Location = New System.Drawing.Point(397, 9)
        Me.BtnMovePrevius.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.BtnMovePrevius.Name = "BtnMovePrevius"
        Me.BtnMovePrevius.Size = New System.Drawing.Size(30, 30)
        Me.BtnMovePrevius.TabIndex = 183
        Me.BtnMovePrevius.UseVisualStyleBackColor = True
        '
        'btnMoveNext
        '
        Me.btnMoveNext.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.btnMoveNext.Image = CType(resources.GetObject("btnMoveNext.Image"), System.Drawing.Image)
        Me.btnMoveNext.Location = New System.Drawing.Point(435, 9)
        Me.btnMoveNext.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btnMoveNext.Name = "btnMoveNext"
        Me.btnMoveNext.Size = New System.Drawing.Size(30, 30)
        Me.btnMoveNext.TabIndex = 184
        Me.btnMoveNext.UseVisualStyleBackColor = True
        '
        'BtnMoveFirst
        '
        Me.BtnMoveFirst.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.BtnMoveFirst.Image = CType(resources.GetObject("BtnMoveFirst.Image"), System.Drawing.Image)
        Me.BtnMoveFirst.Location = New System.Drawing.Point(359, 9)
        Me.BtnMoveFirst.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.BtnMoveFirst.Name = "BtnMoveFirst"
        Me.BtnMoveFirst.Size = New System.Drawing.Size(30, 30)
        Me.BtnMoveFirst.TabIndex = 185
        Me.BtnMoveFirst.UseVisualStyleBackColor = True
        '
        'BtnMoveLast
        '
        Me.BtnMoveLast.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.BtnMoveLast.Image = CType(resources.GetObject("BtnMoveLast.Image"), System.Drawing.Image)
        Me.BtnMoveLast.Location = New System.Drawing.Point(473, 9)
        Me.BtnMoveLast.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.BtnMoveLast.Name = "BtnMoveLast"
        Me.BtnMoveLast.Size = New System.Drawing.Size(30, 30)
        Me.BtnMoveLast.TabIndex = 186
        Me.BtnMoveLast.UseVisualStyleBackColor = True
        '
        'btnDelete
        '
        Me.btnDelete.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.btnDelete.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.btnDelete.Image = CType(resources.GetObject("btnDelete.Image"), System.Drawing.Image)
        Me.btnDelete.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDelete.Location = New System.Drawing.Point(271, 9)
        Me.btnDelete.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(80, 29)
        Me.btnDelete.TabIndex = 182
        Me.btnDelete.Text = "Delete"
        Me.btnDelete.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'AddNewButton
        '
        Me.AddNewButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.AddNewButton.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.AddNewButton.Location = New System.Drawing.Point(183, 9)
        Me.AddNewButton.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.AddNewButton.Name = "AddNewButton"
        Me.AddNewButton.Size = New System.Drawing.Size(80, 29)
        Me.AddNewButton.TabIndex = 181
        Me.AddNewButton.Text = "Add New"
        Me.AddNewButton.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.btnSave.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.btnSave.Image = CType(resources.GetObject("btnSave.Image"), System.Drawing.Image)
        Me.btnSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSave.Location = New System.Drawing.Point(95, 9)
        Me.btnSave.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(80, 29)
        Me.btnSave.TabIndex = 180
        Me.btnSave.Text = "Save"
        Me.btnSave.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnRefresh
        '
        Me.btnRefresh.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.btnRefresh.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.btnRefresh.Image = CType(resources.GetObject("btnRefresh.Image"), System.Drawing.Image)
        Me.btnRefresh.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRefresh.Location = New System.Drawing.Point(7, 9)
        Me.btnRefresh.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(80, 29)
        Me.btnRefresh.TabIndex = 179
        Me.btnRefresh.Text = "Refresh"
        Me.btnRefresh.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnRefresh.UseVisualStyleBackColor = True
        '
        'MtabControl1
        '
        Me.MtabControl1.BackgroundColor = System.Drawing.SystemColors.ActiveCaption
        Me.MtabControl1.ButtonBackColor = System.Drawing.Color.WhiteSmoke
        Me.MtabControl1.ButtonForeColor = System.Drawing.Color.DimGray
        Me.MtabControl1.ButtonSelectedForeColor = System.Drawing.SystemColors.HotTrack
        Me.MtabControl1.Controls.Add(Me.TabPage1)
        Me.MtabControl1.Controls.Add(Me.TabPage2)
        Me.MtabControl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MtabControl1.HideButton = False
        Me.MtabControl1.ItemSize = New System.Drawing.Size(130, 30)
        Me.MtabControl1.LineBackColor = System.Drawing.SystemColors.ActiveCaption
        Me.MtabControl1.LineForeColor = System.Drawing.Color.DarkOrchid
        Me.MtabControl1.Location = New System.Drawing.Point(0, 260)
        Me.MtabControl1.Margin = New System.Windows.Forms.Padding(0)
        Me.MtabControl1.Name = "MtabControl1"
        Me.MtabControl1.Padding = New System.Drawing.Point(2, 3)
        Me.MtabControl1.SelectedIndex = 0
        Me.MtabControl1.Size = New System.Drawing.Size(1158, 473)
        Me.MtabControl1.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.MtabControl1.TabIndex = 7
        Me.MtabControl1.TabStyle = DraveNix.MTABControl.Style.Line
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPage1.Location = New System.Drawing.Point(4, 34)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(1150, 435)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Editor"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.GroupBox1.Controls.Add(Me.txtSTXString)
        Me.GroupBox1.Controls.Add(Me.Label74)
        Me.GroupBox1.Controls.Add(Me.BtnCallLookup)
        Me.GroupBox1.Controls.Add(Me.Label57)
        Me.GroupBox1.Controls.Add(Me.TxtSUBMODE)
        Me.GroupBox1.Controls.Add(Me.TxtMODE)
        Me.GroupBox1.Controls.Add(Me.TxtNote)
        Me.GroupBox1.Controls.Add(Me.TxtQTH)
        Me.GroupBox1.Controls.Add(Me.TxtIota)
        Me.GroupBox1.Controls.Add(Me.TxtState)
        Me.GroupBox1.Controls.Add(Me.TxtTimeOFF)
        Me.GroupBox1.Controls.Add(Me.TxtQSOdataOFF)
        Me.GroupBox1.Controls.Add(Me.TxtTimeON)
        Me.GroupBox1.Controls.Add(Me.TxtMyCalsign)
        Me.GroupBox1.Controls.Add(Me.TxtSATname)
        Me.GroupBox1.Controls.Add(Me.TxtSatMode)
        Me.GroupBox1.Controls.Add(Me.TxtPropMode)
        Me.GroupBox1.Controls.Add(Me.TxtOperator)
        Me.GroupBox1.Controls.Add(Me.TxtClubLogData)
        Me.GroupBox1.Controls.Add(Me.TxtVE_PROV)
        Me.GroupBox1.Controls.Add(Me.TxtRX_PWR)
        Me.GroupBox1.Controls.Add(Me.TxtQSL_VIA)
        Me.GroupBox1.Controls.Add(Me.TxtQSLMSG)
        Me.GroupBox1.Controls.Add(Me.TxtSTX)
        Me.GroupBox1.Controls.Add(Me.TxtADDRESS)
        Me.GroupBox1.Controls.Add(Me.TxtQSO_DATE)
        Me.GroupBox1.Controls.Add(Me.TxtContestID)
        Me.GroupBox1.Controls.Add(Me.TxtTEN_TEN)
        Me.GroupBox1.Controls.Add(Me.TxtARRL_SECT)
        Me.GroupBox1.Controls.Add(Me.TxtAGE)
        Me.GroupBox1.Controls.Add(Me.TxtDXCC)
        Me.GroupBox1.Controls.Add(Me.TxtPFX)
        Me.GroupBox1.Controls.Add(Me.TxtCONT)
        Me.GroupBox1.Controls.Add(Me.TxtSRXString)
        Me.GroupBox1.Controls.Add(Me.TxtMyITUZone)
        Me.GroupBox1.Controls.Add(Me.TxtMyCounty)
        Me.GroupBox1.Controls.Add(Me.TxtMyState)
        Me.GroupBox1.Controls.Add(Me.TxtMYIota)
        Me.GroupBox1.Controls.Add(Me.TxtComment)
        Me.GroupBox1.Controls.Add(Me.TxtCNTY)
        Me.GroupBox1.Controls.Add(Me.TxtTX_PWR)
        Me.GroupBox1.Controls.Add(Me.TxtMyCQ_Zone)
        Me.GroupBox1.Controls.Add(Me.TxtMy_Name)
        Me.GroupBox1.Controls.Add(Me.TxtSRX)
        Me.GroupBox1.Controls.Add(Me.TxtMyGridSquare)
        Me.GroupBox1.Controls.Add(Me.TxtGRIDSQUARE)
        Me.GroupBox1.Controls.Add(Me.TxtBAND)
        Me.GroupBox1.Controls.Add(Me.TxtFreqID)
        Me.GroupBox1.Controls.Add(Me.TxtRSTRCVD)
        Me.GroupBox1.Controls.Add(Me.TxtRSTSENT)
        Me.GroupBox1.Controls.Add(Me.TxtITUZONE)
        Me.GroupBox1.Controls.Add(Me.TextID)
        Me.GroupBox1.Controls.Add(Me.TxtCQZONE)
        Me.GroupBox1.Controls.Add(Me.TxtNotes)
        Me.GroupBox1.Controls.Add(Me.TxtOPNAME)
        Me.GroupBox1.Controls.Add(Me.TxtOPCALL)
        Me.GroupBox1.Controls.Add(Me.Label55)
        Me.GroupBox1.Controls.Add(Me.Label54)
        Me.GroupBox1.Controls.Add(Me.Label53)
        Me.GroupBox1.Controls.Add(Me.Label52)
        Me.GroupBox1.Controls.Add(Me.Label51)
        Me.GroupBox1.Controls.Add(Me.Label50)
        Me.GroupBox1.Controls.Add(Me.Label39)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label30)
        Me.GroupBox1.Controls.Add(Me.Label29)
        Me.GroupBox1.Controls.Add(Me.Label48)
        Me.GroupBox1.Controls.Add(Me.Label20)
        Me.GroupBox1.Controls.Add(Me.Label38)
        Me.GroupBox1.Controls.Add(Me.Label19)
        Me.GroupBox1.Controls.Add(Me.Label28)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.Label37)
        Me.GroupBox1.Controls.Add(Me.Label18)
        Me.GroupBox1.Controls.Add(Me.Label27)
        Me.GroupBox1.Controls.Add(Me.Label46)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.Label36)
        Me.GroupBox1.Controls.Add(Me.Label17)
        Me.GroupBox1.Controls.Add(Me.Label26)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label35)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.Label25)
        Me.GroupBox1.Controls.Add(Me.Label44)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label34)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.Label24)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label33)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.Label23)
        Me.GroupBox1.Controls.Add(Me.Label56)
        Me.GroupBox1.Controls.Add(Me.Label42)
        Me.GroupBox1.Controls.Add(Me.Label32)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.Label22)
        Me.GroupBox1.Controls.Add(Me.Label41)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label31)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.Label21)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.ForeColor = System.Drawing.Color.GreenYellow
        Me.GroupBox1.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1144, 429)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "NewLogOSH"
        '
        'txtSTXString
        '
        Me.txtSTXString.Location = New System.Drawing.Point(772, 258)
        Me.txtSTXString.Name = "txtSTXString"
        Me.txtSTXString.Size = New System.Drawing.Size(117, 21)
        Me.txtSTXString.TabIndex = 214
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label74.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label74.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label74.Location = New System.Drawing.Point(672, 259)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(92, 15)
        Me.Label74.TabIndex = 213
        Me.Label74.Text = "STX_STRING"
        '
        'BtnCallLookup
        '
        Me.BtnCallLookup.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnCallLookup.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.BtnCallLookup.Image = CType(resources.GetObject("BtnCallLookup.Image"), System.Drawing.Image)
        Me.BtnCallLookup.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnCallLookup.Location = New System.Drawing.Point(120, 371)
        Me.BtnCallLookup.Name = "BtnCallLookup"
        Me.BtnCallLookup.Size = New System.Drawing.Size(98, 49)
        Me.BtnCallLookup.TabIndex = 194
        Me.BtnCallLookup.Text = "Lookup"
        Me.BtnCallLookup.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnCallLookup.UseVisualStyleBackColor = True
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label57.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label57.Location = New System.Drawing.Point(69, 29)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(19, 15)
        Me.Label57.TabIndex = 170
        Me.Label57.Text = "ID"
        '
        'TxtSUBMODE
        '
        Me.TxtSUBMODE.Location = New System.Drawing.Point(93, 235)
        Me.TxtSUBMODE.Name = "TxtSUBMODE"
        Me.TxtSUBMODE.Size = New System.Drawing.Size(63, 21)
        Me.TxtSUBMODE.TabIndex = 139
        '
        'TxtMODE
        '
        Me.TxtMODE.Location = New System.Drawing.Point(93, 211)
        Me.TxtMODE.Name = "TxtMODE"
        Me.TxtMODE.Size = New System.Drawing.Size(63, 21)
        Me.TxtMODE.TabIndex = 138
        '
        'TxtNote
        '
        Me.TxtNote.Location = New System.Drawing.Point(222, 307)
        Me.TxtNote.Multiline = True
        Me.TxtNote.Name = "TxtNote"
        Me.TxtNote.Size = New System.Drawing.Size(214, 113)
        Me.TxtNote.TabIndex = 137
        '
        'TxtQTH
        '
        Me.TxtQTH.Location = New System.Drawing.Point(290, 212)
        Me.TxtQTH.Name = "TxtQTH"
        Me.TxtQTH.Size = New System.Drawing.Size(120, 21)
        Me.TxtQTH.TabIndex = 136
        '
        'TxtIota
        '
        Me.TxtIota.Location = New System.Drawing.Point(290, 186)
        Me.TxtIota.Name = "TxtIota"
        Me.TxtIota.Size = New System.Drawing.Size(120, 21)
        Me.TxtIota.TabIndex = 135
        '
        'TxtState
        '
        Me.TxtState.Location = New System.Drawing.Point(290, 158)
        Me.TxtState.Name = "TxtState"
        Me.TxtState.Size = New System.Drawing.Size(120, 21)
        Me.TxtState.TabIndex = 134
        '
        'TxtTimeOFF
        '
        Me.TxtTimeOFF.Location = New System.Drawing.Point(290, 130)
        Me.TxtTimeOFF.Name = "TxtTimeOFF"
        Me.TxtTimeOFF.Size = New System.Drawing.Size(120, 21)
        Me.TxtTimeOFF.TabIndex = 133
        '
        'TxtQSOdataOFF
        '
        Me.TxtQSOdataOFF.Location = New System.Drawing.Point(290, 104)
        Me.TxtQSOdataOFF.Name = "TxtQSOdataOFF"
        Me.TxtQSOdataOFF.Size = New System.Drawing.Size(120, 21)
        Me.TxtQSOdataOFF.TabIndex = 132
        '
        'TxtTimeON
        '
        Me.TxtTimeON.Location = New System.Drawing.Point(290, 78)
        Me.TxtTimeON.Name = "TxtTimeON"
        Me.TxtTimeON.Size = New System.Drawing.Size(120, 21)
        Me.TxtTimeON.TabIndex = 131
        '
        'TxtMyCalsign
        '
        Me.TxtMyCalsign.Location = New System.Drawing.Point(290, 52)
        Me.TxtMyCalsign.Name = "TxtMyCalsign"
        Me.TxtMyCalsign.Size = New System.Drawing.Size(120, 21)
        Me.TxtMyCalsign.TabIndex = 130
        '
        'TxtSATname
        '
        Me.TxtSATname.Location = New System.Drawing.Point(999, 45)
        Me.TxtSATname.Name = "TxtSATname"
        Me.TxtSATname.Size = New System.Drawing.Size(139, 21)
        Me.TxtSATname.TabIndex = 129
        '
        'TxtSatMode
        '
        Me.TxtSatMode.Location = New System.Drawing.Point(999, 69)
        Me.TxtSatMode.Name = "TxtSatMode"
        Me.TxtSatMode.Size = New System.Drawing.Size(139, 21)
        Me.TxtSatMode.TabIndex = 140
        '
        'TxtPropMode
        '
        Me.TxtPropMode.Location = New System.Drawing.Point(999, 95)
        Me.TxtPropMode.Name = "TxtPropMode"
        Me.TxtPropMode.Size = New System.Drawing.Size(139, 21)
        Me.TxtPropMode.TabIndex = 128
        '
        'TxtOperator
        '
        Me.TxtOperator.Location = New System.Drawing.Point(999, 122)
        Me.TxtOperator.Name = "TxtOperator"
        Me.TxtOperator.Size = New System.Drawing.Size(139, 21)
        Me.TxtOperator.TabIndex = 126
        '
        'TxtClubLogData
        '
        Me.TxtClubLogData.Location = New System.Drawing.Point(772, 132)
        Me.TxtClubLogData.Name = "TxtClubLogData"
        Me.TxtClubLogData.Size = New System.Drawing.Size(117, 21)
        Me.TxtClubLogData.TabIndex = 125
        '
        'TxtVE_PROV
        '
        Me.TxtVE_PROV.Location = New System.Drawing.Point(772, 106)
        Me.TxtVE_PROV.Name = "TxtVE_PROV"
        Me.TxtVE_PROV.Size = New System.Drawing.Size(117, 21)
        Me.TxtVE_PROV.TabIndex = 124
        '
        'TxtRX_PWR
        '
        Me.TxtRX_PWR.Location = New System.Drawing.Point(772, 80)
        Me.TxtRX_PWR.Name = "TxtRX_PWR"
        Me.TxtRX_PWR.Size = New System.Drawing.Size(117, 21)
        Me.TxtRX_PWR.TabIndex = 123
        '
        'TxtQSL_VIA
        '
        Me.TxtQSL_VIA.Location = New System.Drawing.Point(772, 54)
        Me.TxtQSL_VIA.Name = "TxtQSL_VIA"
        Me.TxtQSL_VIA.Size = New System.Drawing.Size(117, 21)
        Me.TxtQSL_VIA.TabIndex = 122
        '
        'TxtQSLMSG
        '
        Me.TxtQSLMSG.Location = New System.Drawing.Point(772, 27)
        Me.TxtQSLMSG.Name = "TxtQSLMSG"
        Me.TxtQSLMSG.Size = New System.Drawing.Size(117, 21)
        Me.TxtQSLMSG.TabIndex = 117
        '
        'TxtSTX
        '
        Me.TxtSTX.Location = New System.Drawing.Point(529, 26)
        Me.TxtSTX.Name = "TxtSTX"
        Me.TxtSTX.Size = New System.Drawing.Size(120, 21)
        Me.TxtSTX.TabIndex = 116
        '
        'TxtADDRESS
        '
        Me.TxtADDRESS.Location = New System.Drawing.Point(529, 293)
        Me.TxtADDRESS.Name = "TxtADDRESS"
        Me.TxtADDRESS.Size = New System.Drawing.Size(120, 21)
        Me.TxtADDRESS.TabIndex = 127
        '
        'TxtQSO_DATE
        '
        Me.TxtQSO_DATE.Location = New System.Drawing.Point(529, 267)
        Me.TxtQSO_DATE.Name = "TxtQSO_DATE"
        Me.TxtQSO_DATE.Size = New System.Drawing.Size(120, 21)
        Me.TxtQSO_DATE.TabIndex = 142
        '
        'TxtContestID
        '
        Me.TxtContestID.Location = New System.Drawing.Point(772, 336)
        Me.TxtContestID.Name = "TxtContestID"
        Me.TxtContestID.Size = New System.Drawing.Size(120, 21)
        Me.TxtContestID.TabIndex = 155
        '
        'TxtTEN_TEN
        '
        Me.TxtTEN_TEN.Location = New System.Drawing.Point(772, 310)
        Me.TxtTEN_TEN.Name = "TxtTEN_TEN"
        Me.TxtTEN_TEN.Size = New System.Drawing.Size(120, 21)
        Me.TxtTEN_TEN.TabIndex = 143
        '
        'TxtARRL_SECT
        '
        Me.TxtARRL_SECT.Location = New System.Drawing.Point(772, 284)
        Me.TxtARRL_SECT.Name = "TxtARRL_SECT"
        Me.TxtARRL_SECT.Size = New System.Drawing.Size(120, 21)
        Me.TxtARRL_SECT.TabIndex = 167
        '
        'TxtAGE
        '
        Me.TxtAGE.Location = New System.Drawing.Point(529, 345)
        Me.TxtAGE.Name = "TxtAGE"
        Me.TxtAGE.Size = New System.Drawing.Size(68, 21)
        Me.TxtAGE.TabIndex = 166
        '
        'TxtDXCC
        '
        Me.TxtDXCC.Location = New System.Drawing.Point(529, 319)
        Me.TxtDXCC.Name = "TxtDXCC"
        Me.TxtDXCC.Size = New System.Drawing.Size(68, 21)
        Me.TxtDXCC.TabIndex = 165
        '
        'TxtPFX
        '
        Me.TxtPFX.Location = New System.Drawing.Point(772, 232)
        Me.TxtPFX.Name = "TxtPFX"
        Me.TxtPFX.Size = New System.Drawing.Size(117, 21)
        Me.TxtPFX.TabIndex = 164
        '
        'TxtCONT
        '
        Me.TxtCONT.Location = New System.Drawing.Point(772, 208)
        Me.TxtCONT.Name = "TxtCONT"
        Me.TxtCONT.Size = New System.Drawing.Size(117, 21)
        Me.TxtCONT.TabIndex = 163
        '
        'TxtSRXString
        '
        Me.TxtSRXString.Location = New System.Drawing.Point(529, 240)
        Me.TxtSRXString.Name = "TxtSRXString"
        Me.TxtSRXString.Size = New System.Drawing.Size(68, 21)
        Me.TxtSRXString.TabIndex = 162
        '
        'TxtMyITUZone
        '
        Me.TxtMyITUZone.Location = New System.Drawing.Point(529, 213)
        Me.TxtMyITUZone.Name = "TxtMyITUZone"
        Me.TxtMyITUZone.Size = New System.Drawing.Size(68, 21)
        Me.TxtMyITUZone.TabIndex = 161
        '
        'TxtMyCounty
        '
        Me.TxtMyCounty.Location = New System.Drawing.Point(529, 186)
        Me.TxtMyCounty.Name = "TxtMyCounty"
        Me.TxtMyCounty.Size = New System.Drawing.Size(68, 21)
        Me.TxtMyCounty.TabIndex = 160
        '
        'TxtMyState
        '
        Me.TxtMyState.Location = New System.Drawing.Point(529, 159)
        Me.TxtMyState.Name = "TxtMyState"
        Me.TxtMyState.Size = New System.Drawing.Size(68, 21)
        Me.TxtMyState.TabIndex = 159
        '
        'TxtMYIota
        '
        Me.TxtMYIota.Location = New System.Drawing.Point(529, 132)
        Me.TxtMYIota.Name = "TxtMYIota"
        Me.TxtMYIota.Size = New System.Drawing.Size(68, 21)
        Me.TxtMYIota.TabIndex = 158
        '
        'TxtComment
        '
        Me.TxtComment.Location = New System.Drawing.Point(999, 235)
        Me.TxtComment.Multiline = True
        Me.TxtComment.Name = "TxtComment"
        Me.TxtComment.Size = New System.Drawing.Size(139, 64)
        Me.TxtComment.TabIndex = 157
        '
        'TxtCNTY
        '
        Me.TxtCNTY.Location = New System.Drawing.Point(772, 182)
        Me.TxtCNTY.Name = "TxtCNTY"
        Me.TxtCNTY.Size = New System.Drawing.Size(117, 21)
        Me.TxtCNTY.TabIndex = 168
        '
        'TxtTX_PWR
        '
        Me.TxtTX_PWR.Location = New System.Drawing.Point(772, 158)
        Me.TxtTX_PWR.Name = "TxtTX_PWR"
        Me.TxtTX_PWR.Size = New System.Drawing.Size(117, 21)
        Me.TxtTX_PWR.TabIndex = 156
        '
        'TxtMyCQ_Zone
        '
        Me.TxtMyCQ_Zone.Location = New System.Drawing.Point(529, 105)
        Me.TxtMyCQ_Zone.Name = "TxtMyCQ_Zone"
        Me.TxtMyCQ_Zone.Size = New System.Drawing.Size(68, 21)
        Me.TxtMyCQ_Zone.TabIndex = 154
        '
        'TxtMy_Name
        '
        Me.TxtMy_Name.Location = New System.Drawing.Point(529, 79)
        Me.TxtMy_Name.Name = "TxtMy_Name"
        Me.TxtMy_Name.Size = New System.Drawing.Size(120, 21)
        Me.TxtMy_Name.TabIndex = 153
        '
        'TxtSRX
        '
        Me.TxtSRX.Location = New System.Drawing.Point(529, 53)
        Me.TxtSRX.Name = "TxtSRX"
        Me.TxtSRX.Size = New System.Drawing.Size(120, 21)
        Me.TxtSRX.TabIndex = 152
        '
        'TxtMyGridSquare
        '
        Me.TxtMyGridSquare.Location = New System.Drawing.Point(290, 26)
        Me.TxtMyGridSquare.Name = "TxtMyGridSquare"
        Me.TxtMyGridSquare.Size = New System.Drawing.Size(120, 21)
        Me.TxtMyGridSquare.TabIndex = 151
        '
        'TxtGRIDSQUARE
        '
        Me.TxtGRIDSQUARE.Location = New System.Drawing.Point(93, 287)
        Me.TxtGRIDSQUARE.Name = "TxtGRIDSQUARE"
        Me.TxtGRIDSQUARE.Size = New System.Drawing.Size(120, 21)
        Me.TxtGRIDSQUARE.TabIndex = 150
        '
        'TxtBAND
        '
        Me.TxtBAND.Location = New System.Drawing.Point(290, 236)
        Me.TxtBAND.Name = "TxtBAND"
        Me.TxtBAND.Size = New System.Drawing.Size(63, 21)
        Me.TxtBAND.TabIndex = 149
        '
        'TxtFreqID
        '
        Me.TxtFreqID.Location = New System.Drawing.Point(93, 260)
        Me.TxtFreqID.Name = "TxtFreqID"
        Me.TxtFreqID.Size = New System.Drawing.Size(120, 21)
        Me.TxtFreqID.TabIndex = 148
        '
        'TxtRSTRCVD
        '
        Me.TxtRSTRCVD.Location = New System.Drawing.Point(93, 185)
        Me.TxtRSTRCVD.Name = "TxtRSTRCVD"
        Me.TxtRSTRCVD.Size = New System.Drawing.Size(63, 21)
        Me.TxtRSTRCVD.TabIndex = 147
        '
        'TxtRSTSENT
        '
        Me.TxtRSTSENT.Location = New System.Drawing.Point(93, 158)
        Me.TxtRSTSENT.Name = "TxtRSTSENT"
        Me.TxtRSTSENT.Size = New System.Drawing.Size(63, 21)
        Me.TxtRSTSENT.TabIndex = 146
        '
        'TxtITUZONE
        '
        Me.TxtITUZONE.Location = New System.Drawing.Point(93, 130)
        Me.TxtITUZONE.Name = "TxtITUZONE"
        Me.TxtITUZONE.Size = New System.Drawing.Size(63, 21)
        Me.TxtITUZONE.TabIndex = 145
        '
        'TextID
        '
        Me.TextID.Location = New System.Drawing.Point(93, 26)
        Me.TextID.Name = "TextID"
        Me.TextID.Size = New System.Drawing.Size(63, 21)
        Me.TextID.TabIndex = 144
        '
        'TxtCQZONE
        '
        Me.TxtCQZONE.Location = New System.Drawing.Point(93, 104)
        Me.TxtCQZONE.Name = "TxtCQZONE"
        Me.TxtCQZONE.Size = New System.Drawing.Size(63, 21)
        Me.TxtCQZONE.TabIndex = 144
        '
        'TxtNotes
        '
        Me.TxtNotes.Location = New System.Drawing.Point(999, 149)
        Me.TxtNotes.Multiline = True
        Me.TxtNotes.Name = "TxtNotes"
        Me.TxtNotes.Size = New System.Drawing.Size(139, 73)
        Me.TxtNotes.TabIndex = 115
        '
        'TxtOPNAME
        '
        Me.TxtOPNAME.Location = New System.Drawing.Point(93, 78)
        Me.TxtOPNAME.Name = "TxtOPNAME"
        Me.TxtOPNAME.Size = New System.Drawing.Size(97, 21)
        Me.TxtOPNAME.TabIndex = 141
        '
        'TxtOPCALL
        '
        Me.TxtOPCALL.Location = New System.Drawing.Point(93, 52)
        Me.TxtOPCALL.Name = "TxtOPCALL"
        Me.TxtOPCALL.Size = New System.Drawing.Size(97, 21)
        Me.TxtOPCALL.TabIndex = 114
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label55.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label55.Location = New System.Drawing.Point(665, 132)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(98, 15)
        Me.Label55.TabIndex = 113
        Me.Label55.Text = "ClubLog_Data"
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label54.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label54.Location = New System.Drawing.Point(694, 108)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(69, 15)
        Me.Label54.TabIndex = 112
        Me.Label54.Text = "VE_PROV"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label53.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label53.Location = New System.Drawing.Point(914, 50)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(79, 15)
        Me.Label53.TabIndex = 111
        Me.Label53.Text = "SAT_NAME"
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label52.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label52.Location = New System.Drawing.Point(912, 75)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(81, 15)
        Me.Label52.TabIndex = 110
        Me.Label52.Text = "SAT_MODE"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label51.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label51.Location = New System.Drawing.Point(698, 81)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(65, 15)
        Me.Label51.TabIndex = 109
        Me.Label51.Text = "RX_PWR"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label50.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label50.Location = New System.Drawing.Point(701, 54)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(62, 15)
        Me.Label50.TabIndex = 88
        Me.Label50.Text = "QSL_VIA"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label39.Location = New System.Drawing.Point(722, 209)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(44, 15)
        Me.Label39.TabIndex = 91
        Me.Label39.Text = "CONT"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label7.Location = New System.Drawing.Point(674, 337)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(92, 15)
        Me.Label7.TabIndex = 90
        Me.Label7.Text = "CONTEST_ID"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label30.Location = New System.Drawing.Point(444, 268)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(79, 15)
        Me.Label30.TabIndex = 92
        Me.Label30.Text = "QSO_DATE"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label29.Location = New System.Drawing.Point(429, 242)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(94, 15)
        Me.Label29.TabIndex = 93
        Me.Label29.Text = "SRX_STRING"
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label48.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label48.Location = New System.Drawing.Point(699, 30)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(65, 15)
        Me.Label48.TabIndex = 94
        Me.Label48.Text = "QSLMSG"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label20.Location = New System.Drawing.Point(247, 210)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(35, 15)
        Me.Label20.TabIndex = 98
        Me.Label20.Text = "QTH"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label38.Location = New System.Drawing.Point(489, 346)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(34, 15)
        Me.Label38.TabIndex = 96
        Me.Label38.Text = "AGE"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label19.Location = New System.Drawing.Point(247, 186)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(37, 15)
        Me.Label19.TabIndex = 97
        Me.Label19.Text = "IOTA"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label28.Location = New System.Drawing.Point(458, 133)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(65, 15)
        Me.Label28.TabIndex = 108
        Me.Label28.Text = "MY_IOTA"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label10.Location = New System.Drawing.Point(240, 241)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(44, 15)
        Me.Label10.TabIndex = 100
        Me.Label10.Text = "BAND"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label37.Location = New System.Drawing.Point(916, 228)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(77, 15)
        Me.Label37.TabIndex = 101
        Me.Label37.Text = "COMMENT"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label18.Location = New System.Drawing.Point(225, 83)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(59, 15)
        Me.Label18.TabIndex = 102
        Me.Label18.Text = "TimeON"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label27.Location = New System.Drawing.Point(423, 216)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(102, 15)
        Me.Label27.TabIndex = 103
        Me.Label27.Text = "MY_ITU_ZONE"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label46.Location = New System.Drawing.Point(907, 102)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(86, 15)
        Me.Label46.TabIndex = 104
        Me.Label46.Text = "PROPMODE"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label9.Location = New System.Drawing.Point(37, 264)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(50, 15)
        Me.Label9.TabIndex = 105
        Me.Label9.Text = "FreqID"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label36.Location = New System.Drawing.Point(697, 310)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(69, 15)
        Me.Label36.TabIndex = 106
        Me.Label36.Text = "TEN_TEN"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label17.Location = New System.Drawing.Point(235, 159)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(49, 15)
        Me.Label17.TabIndex = 107
        Me.Label17.Text = "STATE"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label26.Location = New System.Drawing.Point(424, 111)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(99, 15)
        Me.Label26.TabIndex = 87
        Me.Label26.Text = "MY_CQ_ZONE"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label5.Location = New System.Drawing.Point(17, 159)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(70, 15)
        Me.Label5.TabIndex = 59
        Me.Label5.Text = "RSTSENT"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label35.Location = New System.Drawing.Point(724, 185)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(42, 15)
        Me.Label35.TabIndex = 71
        Me.Label35.Text = "CNTY"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label16.Location = New System.Drawing.Point(211, 57)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(73, 15)
        Me.Label16.TabIndex = 60
        Me.Label16.Text = "MyCalsign"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label25.Location = New System.Drawing.Point(435, 189)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(90, 15)
        Me.Label25.TabIndex = 61
        Me.Label25.Text = "MY_COUNTY"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label44.Location = New System.Drawing.Point(730, 233)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(33, 15)
        Me.Label44.TabIndex = 62
        Me.Label44.Text = "PFX"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label8.Location = New System.Drawing.Point(11, 236)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(76, 15)
        Me.Label8.TabIndex = 63
        Me.Label8.Text = "SUBMODE"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label34.Location = New System.Drawing.Point(680, 285)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(86, 15)
        Me.Label34.TabIndex = 64
        Me.Label34.Text = "ARRL_SECT"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label15.Location = New System.Drawing.Point(219, 132)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(65, 15)
        Me.Label15.TabIndex = 65
        Me.Label15.Text = "TimeOFF"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label24.Location = New System.Drawing.Point(449, 84)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(74, 15)
        Me.Label24.TabIndex = 66
        Me.Label24.Text = "MY_NAME"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label4.Location = New System.Drawing.Point(21, 130)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(66, 15)
        Me.Label4.TabIndex = 68
        Me.Label4.Text = "ITUZONE"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label33.Location = New System.Drawing.Point(703, 159)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(63, 15)
        Me.Label33.TabIndex = 69
        Me.Label33.Text = "TX_PWR"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label14.Location = New System.Drawing.Point(186, 27)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(98, 15)
        Me.Label14.TabIndex = 70
        Me.Label14.Text = "MyGridSquare"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label23.Location = New System.Drawing.Point(446, 162)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(77, 15)
        Me.Label23.TabIndex = 72
        Me.Label23.Text = "MY_STATE"
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label56.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label56.Location = New System.Drawing.Point(39, 212)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(48, 15)
        Me.Label56.TabIndex = 73
        Me.Label56.Text = "MODE"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label42.Location = New System.Drawing.Point(909, 125)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(81, 15)
        Me.Label42.TabIndex = 84
        Me.Label42.Text = "OPERATOR"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label32.Location = New System.Drawing.Point(479, 320)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(44, 15)
        Me.Label32.TabIndex = 74
        Me.Label32.Text = "DXCC"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label13.Location = New System.Drawing.Point(196, 104)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(90, 15)
        Me.Label13.TabIndex = 75
        Me.Label13.Text = "QSOdataOFF"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label22.Location = New System.Drawing.Point(490, 53)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(35, 15)
        Me.Label22.TabIndex = 76
        Me.Label22.Text = "SRX"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label41.Location = New System.Drawing.Point(940, 153)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(53, 15)
        Me.Label41.TabIndex = 77
        Me.Label41.Text = "NOTES"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label3.Location = New System.Drawing.Point(24, 109)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(63, 15)
        Me.Label3.TabIndex = 78
        Me.Label3.Text = "CQZONE"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label31.Location = New System.Drawing.Point(451, 294)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(72, 15)
        Me.Label31.TabIndex = 79
        Me.Label31.Text = "ADDRESS"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label12.Location = New System.Drawing.Point(179, 319)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(44, 15)
        Me.Label12.TabIndex = 80
        Me.Label12.Text = "Notes"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label21.Location = New System.Drawing.Point(490, 28)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(33, 15)
        Me.Label21.TabIndex = 81
        Me.Label21.Text = "STX"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label6.Location = New System.Drawing.Point(16, 185)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(71, 15)
        Me.Label6.TabIndex = 82
        Me.Label6.Text = "RSTRCVD"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label11.Location = New System.Drawing.Point(7, 288)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(80, 15)
        Me.Label11.TabIndex = 83
        Me.Label11.Text = "GridSquare"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label2.Location = New System.Drawing.Point(24, 78)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(65, 15)
        Me.Label2.TabIndex = 85
        Me.Label2.Text = "OPNAME"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label1.Location = New System.Drawing.Point(36, 53)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(51, 15)
        Me.Label1.TabIndex = 86
        Me.Label1.Text = "OPCAL"
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.TabPage2.Controls.Add(Me.Label73)
        Me.TabPage2.Controls.Add(Me.Panel4)
        Me.TabPage2.Controls.Add(Me.cmbClubLogRcvd)
        Me.TabPage2.Controls.Add(Me.Panel3)
        Me.TabPage2.Controls.Add(Me.cmbClubLogsent)
        Me.TabPage2.Controls.Add(Me.Panel2)
        Me.TabPage2.Controls.Add(Me.cmbClubLogSend)
        Me.TabPage2.Controls.Add(Me.DateTimePicker10)
        Me.TabPage2.Controls.Add(Me.Label69)
        Me.TabPage2.Controls.Add(Me.ClubLogSentDate)
        Me.TabPage2.Controls.Add(Me.cmbQRZRcvd)
        Me.TabPage2.Controls.Add(Me.cmbQRZsent)
        Me.TabPage2.Controls.Add(Me.Label72)
        Me.TabPage2.Controls.Add(Me.cmbQRZSend)
        Me.TabPage2.Controls.Add(Me.DateTimePicker5)
        Me.TabPage2.Controls.Add(Me.Label43)
        Me.TabPage2.Controls.Add(Me.DateTimePicker6)
        Me.TabPage2.Controls.Add(Me.cmbeQslRcvd)
        Me.TabPage2.Controls.Add(Me.eQSLRcvdDate)
        Me.TabPage2.Controls.Add(Me.cmbeQslSent)
        Me.TabPage2.Controls.Add(Me.eQSLSentDate)
        Me.TabPage2.Controls.Add(Me.cmbeQslSend)
        Me.TabPage2.Controls.Add(Me.Label45)
        Me.TabPage2.Controls.Add(Me.cmbLOTWRcvd)
        Me.TabPage2.Controls.Add(Me.Label47)
        Me.TabPage2.Controls.Add(Me.cmbLOTWSent)
        Me.TabPage2.Controls.Add(Me.DateTimePicker4)
        Me.TabPage2.Controls.Add(Me.cmbLOTWSend)
        Me.TabPage2.Controls.Add(Me.DateTimePicker3)
        Me.TabPage2.Controls.Add(Me.cmbQSLCRcvd)
        Me.TabPage2.Controls.Add(Me.DateTimePicker2)
        Me.TabPage2.Controls.Add(Me.cmbQSLCSent)
        Me.TabPage2.Controls.Add(Me.DateTimePicker1)
        Me.TabPage2.Controls.Add(Me.cmbQSLCSend)
        Me.TabPage2.Controls.Add(Me.LOTWRcvdDate)
        Me.TabPage2.Controls.Add(Me.Label60)
        Me.TabPage2.Controls.Add(Me.LOTWSentDate)
        Me.TabPage2.Controls.Add(Me.Label62)
        Me.TabPage2.Controls.Add(Me.Label67)
        Me.TabPage2.Controls.Add(Me.Label63)
        Me.TabPage2.Controls.Add(Me.Label66)
        Me.TabPage2.Controls.Add(Me.QSLCRcvdDate)
        Me.TabPage2.Controls.Add(Me.QSLCSentDate)
        Me.TabPage2.Controls.Add(Me.Label65)
        Me.TabPage2.Controls.Add(Me.Label64)
        Me.TabPage2.Controls.Add(Me.TxtAPP_Lotw_QSO_Timestamp)
        Me.TabPage2.Controls.Add(Me.Label61)
        Me.TabPage2.Controls.Add(Me.TxtAPP_LotwRXQSO)
        Me.TabPage2.Controls.Add(Me.Label59)
        Me.TabPage2.Controls.Add(Me.TxtAPP_LotwMODEGROUP)
        Me.TabPage2.Controls.Add(Me.Label58)
        Me.TabPage2.Controls.Add(Me.DateTimePicker9)
        Me.TabPage2.Controls.Add(Me.ClubLogRcvdDate)
        Me.TabPage2.Controls.Add(Me.Label71)
        Me.TabPage2.Controls.Add(Me.DateTimePicker7)
        Me.TabPage2.Controls.Add(Me.DateTimePicker8)
        Me.TabPage2.Controls.Add(Me.QRZRcvdDate)
        Me.TabPage2.Controls.Add(Me.QRZSentDate)
        Me.TabPage2.Controls.Add(Me.Label49)
        Me.TabPage2.Controls.Add(Me.Label68)
        Me.TabPage2.Location = New System.Drawing.Point(4, 34)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(1150, 435)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Status QSL"
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label73.Location = New System.Drawing.Point(12, 133)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(64, 15)
        Me.Label73.TabIndex = 23
        Me.Label73.Text = "ClubLog:"
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.Salmon
        Me.Panel4.Controls.Add(Me.Label79)
        Me.Panel4.Controls.Add(Me.Label76)
        Me.Panel4.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel4.Location = New System.Drawing.Point(9, 227)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(224, 28)
        Me.Panel4.TabIndex = 251
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.Location = New System.Drawing.Point(4, 5)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(57, 19)
        Me.Label79.TabIndex = 1
        Me.Label79.Text = "FreqID:"
        '
        'Label76
        '
        Me.Label76.AutoSize = True
        Me.Label76.Location = New System.Drawing.Point(62, 5)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(61, 19)
        Me.Label76.TabIndex = 0
        Me.Label76.Text = "Label76"
        '
        'cmbClubLogRcvd
        '
        Me.cmbClubLogRcvd.FormattingEnabled = True
        Me.cmbClubLogRcvd.Items.AddRange(New Object() {"N", "Y"})
        Me.cmbClubLogRcvd.Location = New System.Drawing.Point(181, 129)
        Me.cmbClubLogRcvd.Name = "cmbClubLogRcvd"
        Me.cmbClubLogRcvd.Size = New System.Drawing.Size(37, 23)
        Me.cmbClubLogRcvd.TabIndex = 22
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Salmon
        Me.Panel3.Controls.Add(Me.Label78)
        Me.Panel3.Controls.Add(Me.Label75)
        Me.Panel3.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel3.Location = New System.Drawing.Point(9, 193)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(224, 28)
        Me.Panel3.TabIndex = 250
        '
        'Label78
        '
        Me.Label78.AutoSize = True
        Me.Label78.Location = New System.Drawing.Point(5, 5)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(56, 19)
        Me.Label78.TabIndex = 1
        Me.Label78.Text = "MODE:"
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.Location = New System.Drawing.Point(61, 5)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(61, 19)
        Me.Label75.TabIndex = 0
        Me.Label75.Text = "Label75"
        '
        'cmbClubLogsent
        '
        Me.cmbClubLogsent.FormattingEnabled = True
        Me.cmbClubLogsent.Items.AddRange(New Object() {"N", "Y"})
        Me.cmbClubLogsent.Location = New System.Drawing.Point(128, 129)
        Me.cmbClubLogsent.Name = "cmbClubLogsent"
        Me.cmbClubLogsent.Size = New System.Drawing.Size(37, 23)
        Me.cmbClubLogsent.TabIndex = 21
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Salmon
        Me.Panel2.Controls.Add(Me.Label77)
        Me.Panel2.Controls.Add(Me.Label40)
        Me.Panel2.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel2.Location = New System.Drawing.Point(9, 159)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(224, 28)
        Me.Panel2.TabIndex = 249
        '
        'Label77
        '
        Me.Label77.AutoSize = True
        Me.Label77.Location = New System.Drawing.Point(5, 5)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(45, 19)
        Me.Label77.TabIndex = 1
        Me.Label77.Text = "CALL:"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(49, 5)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(61, 19)
        Me.Label40.TabIndex = 0
        Me.Label40.Text = "Label40"
        '
        'cmbClubLogSend
        '
        Me.cmbClubLogSend.FormattingEnabled = True
        Me.cmbClubLogSend.Items.AddRange(New Object() {"N", "Y"})
        Me.cmbClubLogSend.Location = New System.Drawing.Point(77, 127)
        Me.cmbClubLogSend.Name = "cmbClubLogSend"
        Me.cmbClubLogSend.Size = New System.Drawing.Size(37, 23)
        Me.cmbClubLogSend.TabIndex = 20
        '
        'DateTimePicker10
        '
        Me.DateTimePicker10.Checked = False
        Me.DateTimePicker10.CustomFormat = ""
        Me.DateTimePicker10.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePicker10.Location = New System.Drawing.Point(525, 212)
        Me.DateTimePicker10.Name = "DateTimePicker10"
        Me.DateTimePicker10.Size = New System.Drawing.Size(97, 21)
        Me.DateTimePicker10.TabIndex = 248
        Me.DateTimePicker10.Value = New Date(2021, 10, 18, 0, 0, 0, 0)
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label69.Location = New System.Drawing.Point(12, 105)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(63, 15)
        Me.Label69.TabIndex = 19
        Me.Label69.Text = "QRZ:___"
        '
        'ClubLogSentDate
        '
        Me.ClubLogSentDate.Location = New System.Drawing.Point(385, 212)
        Me.ClubLogSentDate.Name = "ClubLogSentDate"
        Me.ClubLogSentDate.Size = New System.Drawing.Size(134, 21)
        Me.ClubLogSentDate.TabIndex = 247
        '
        'cmbQRZRcvd
        '
        Me.cmbQRZRcvd.FormattingEnabled = True
        Me.cmbQRZRcvd.Items.AddRange(New Object() {"N", "Y"})
        Me.cmbQRZRcvd.Location = New System.Drawing.Point(181, 103)
        Me.cmbQRZRcvd.Name = "cmbQRZRcvd"
        Me.cmbQRZRcvd.Size = New System.Drawing.Size(37, 23)
        Me.cmbQRZRcvd.TabIndex = 18
        '
        'cmbQRZsent
        '
        Me.cmbQRZsent.FormattingEnabled = True
        Me.cmbQRZsent.Items.AddRange(New Object() {"N", "Y"})
        Me.cmbQRZsent.Location = New System.Drawing.Point(128, 103)
        Me.cmbQRZsent.Name = "cmbQRZsent"
        Me.cmbQRZsent.Size = New System.Drawing.Size(37, 23)
        Me.cmbQRZsent.TabIndex = 17
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label72.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label72.Location = New System.Drawing.Point(265, 215)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(114, 13)
        Me.Label72.TabIndex = 246
        Me.Label72.Text = "ClubLog Sent Date"
        '
        'cmbQRZSend
        '
        Me.cmbQRZSend.FormattingEnabled = True
        Me.cmbQRZSend.Items.AddRange(New Object() {"N", "Y"})
        Me.cmbQRZSend.Location = New System.Drawing.Point(77, 103)
        Me.cmbQRZSend.Name = "cmbQRZSend"
        Me.cmbQRZSend.Size = New System.Drawing.Size(37, 23)
        Me.cmbQRZSend.TabIndex = 16
        '
        'DateTimePicker5
        '
        Me.DateTimePicker5.Checked = False
        Me.DateTimePicker5.CustomFormat = ""
        Me.DateTimePicker5.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePicker5.Location = New System.Drawing.Point(525, 132)
        Me.DateTimePicker5.Name = "DateTimePicker5"
        Me.DateTimePicker5.Size = New System.Drawing.Size(97, 21)
        Me.DateTimePicker5.TabIndex = 245
        Me.DateTimePicker5.Value = New Date(2021, 10, 18, 0, 0, 0, 0)
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label43.Location = New System.Drawing.Point(12, 79)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(64, 15)
        Me.Label43.TabIndex = 15
        Me.Label43.Text = "eQsl:___"
        '
        'DateTimePicker6
        '
        Me.DateTimePicker6.Checked = False
        Me.DateTimePicker6.CustomFormat = ""
        Me.DateTimePicker6.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePicker6.Location = New System.Drawing.Point(525, 106)
        Me.DateTimePicker6.Name = "DateTimePicker6"
        Me.DateTimePicker6.Size = New System.Drawing.Size(97, 21)
        Me.DateTimePicker6.TabIndex = 244
        Me.DateTimePicker6.Value = New Date(2021, 10, 18, 0, 0, 0, 0)
        '
        'cmbeQslRcvd
        '
        Me.cmbeQslRcvd.FormattingEnabled = True
        Me.cmbeQslRcvd.Items.AddRange(New Object() {"N", "Y"})
        Me.cmbeQslRcvd.Location = New System.Drawing.Point(181, 77)
        Me.cmbeQslRcvd.Name = "cmbeQslRcvd"
        Me.cmbeQslRcvd.Size = New System.Drawing.Size(37, 23)
        Me.cmbeQslRcvd.TabIndex = 14
        '
        'eQSLRcvdDate
        '
        Me.eQSLRcvdDate.Location = New System.Drawing.Point(385, 132)
        Me.eQSLRcvdDate.Name = "eQSLRcvdDate"
        Me.eQSLRcvdDate.Size = New System.Drawing.Size(134, 21)
        Me.eQSLRcvdDate.TabIndex = 243
        '
        'cmbeQslSent
        '
        Me.cmbeQslSent.FormattingEnabled = True
        Me.cmbeQslSent.Items.AddRange(New Object() {"N", "Y"})
        Me.cmbeQslSent.Location = New System.Drawing.Point(128, 77)
        Me.cmbeQslSent.Name = "cmbeQslSent"
        Me.cmbeQslSent.Size = New System.Drawing.Size(37, 23)
        Me.cmbeQslSent.TabIndex = 13
        '
        'eQSLSentDate
        '
        Me.eQSLSentDate.Location = New System.Drawing.Point(385, 106)
        Me.eQSLSentDate.Name = "eQSLSentDate"
        Me.eQSLSentDate.Size = New System.Drawing.Size(134, 21)
        Me.eQSLSentDate.TabIndex = 242
        '
        'cmbeQslSend
        '
        Me.cmbeQslSend.FormattingEnabled = True
        Me.cmbeQslSend.Items.AddRange(New Object() {"N", "Y"})
        Me.cmbeQslSend.Location = New System.Drawing.Point(77, 77)
        Me.cmbeQslSend.Name = "cmbeQslSend"
        Me.cmbeQslSend.Size = New System.Drawing.Size(37, 23)
        Me.cmbeQslSend.TabIndex = 12
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label45.Location = New System.Drawing.Point(271, 135)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(103, 13)
        Me.Label45.TabIndex = 241
        Me.Label45.Text = "eQSL Rcvd Date"
        '
        'cmbLOTWRcvd
        '
        Me.cmbLOTWRcvd.FormattingEnabled = True
        Me.cmbLOTWRcvd.Items.AddRange(New Object() {"N", "Y"})
        Me.cmbLOTWRcvd.Location = New System.Drawing.Point(181, 51)
        Me.cmbLOTWRcvd.Name = "cmbLOTWRcvd"
        Me.cmbLOTWRcvd.Size = New System.Drawing.Size(37, 23)
        Me.cmbLOTWRcvd.TabIndex = 11
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label47.Location = New System.Drawing.Point(275, 109)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(93, 13)
        Me.Label47.TabIndex = 240
        Me.Label47.Text = "eQsl Sent Date"
        '
        'cmbLOTWSent
        '
        Me.cmbLOTWSent.FormattingEnabled = True
        Me.cmbLOTWSent.Items.AddRange(New Object() {"N", "Y"})
        Me.cmbLOTWSent.Location = New System.Drawing.Point(128, 51)
        Me.cmbLOTWSent.Name = "cmbLOTWSent"
        Me.cmbLOTWSent.Size = New System.Drawing.Size(37, 23)
        Me.cmbLOTWSent.TabIndex = 10
        '
        'DateTimePicker4
        '
        Me.DateTimePicker4.Checked = False
        Me.DateTimePicker4.CustomFormat = ""
        Me.DateTimePicker4.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePicker4.Location = New System.Drawing.Point(525, 80)
        Me.DateTimePicker4.Name = "DateTimePicker4"
        Me.DateTimePicker4.Size = New System.Drawing.Size(97, 21)
        Me.DateTimePicker4.TabIndex = 239
        Me.DateTimePicker4.Value = New Date(2021, 10, 18, 0, 0, 0, 0)
        '
        'cmbLOTWSend
        '
        Me.cmbLOTWSend.FormattingEnabled = True
        Me.cmbLOTWSend.Items.AddRange(New Object() {"N", "Y"})
        Me.cmbLOTWSend.Location = New System.Drawing.Point(77, 51)
        Me.cmbLOTWSend.Name = "cmbLOTWSend"
        Me.cmbLOTWSend.Size = New System.Drawing.Size(37, 23)
        Me.cmbLOTWSend.TabIndex = 9
        '
        'DateTimePicker3
        '
        Me.DateTimePicker3.Checked = False
        Me.DateTimePicker3.CustomFormat = ""
        Me.DateTimePicker3.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePicker3.Location = New System.Drawing.Point(525, 54)
        Me.DateTimePicker3.Name = "DateTimePicker3"
        Me.DateTimePicker3.Size = New System.Drawing.Size(97, 21)
        Me.DateTimePicker3.TabIndex = 238
        Me.DateTimePicker3.Value = New Date(2021, 10, 18, 0, 0, 0, 0)
        '
        'cmbQSLCRcvd
        '
        Me.cmbQSLCRcvd.FormattingEnabled = True
        Me.cmbQSLCRcvd.Items.AddRange(New Object() {"N", "Y"})
        Me.cmbQSLCRcvd.Location = New System.Drawing.Point(181, 25)
        Me.cmbQSLCRcvd.Name = "cmbQSLCRcvd"
        Me.cmbQSLCRcvd.Size = New System.Drawing.Size(37, 23)
        Me.cmbQSLCRcvd.TabIndex = 8
        '
        'DateTimePicker2
        '
        Me.DateTimePicker2.Checked = False
        Me.DateTimePicker2.CustomFormat = ""
        Me.DateTimePicker2.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePicker2.Location = New System.Drawing.Point(525, 28)
        Me.DateTimePicker2.Name = "DateTimePicker2"
        Me.DateTimePicker2.Size = New System.Drawing.Size(97, 21)
        Me.DateTimePicker2.TabIndex = 237
        Me.DateTimePicker2.Value = New Date(2021, 10, 18, 0, 0, 0, 0)
        '
        'cmbQSLCSent
        '
        Me.cmbQSLCSent.FormattingEnabled = True
        Me.cmbQSLCSent.Items.AddRange(New Object() {"N", "Y"})
        Me.cmbQSLCSent.Location = New System.Drawing.Point(128, 25)
        Me.cmbQSLCSent.Name = "cmbQSLCSent"
        Me.cmbQSLCSent.Size = New System.Drawing.Size(37, 23)
        Me.cmbQSLCSent.TabIndex = 7
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.Checked = False
        Me.DateTimePicker1.CustomFormat = ""
        Me.DateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePicker1.Location = New System.Drawing.Point(524, 3)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(97, 21)
        Me.DateTimePicker1.TabIndex = 236
        Me.DateTimePicker1.Value = New Date(2021, 10, 18, 0, 0, 0, 0)
        '
        'cmbQSLCSend
        '
        Me.cmbQSLCSend.FormattingEnabled = True
        Me.cmbQSLCSend.Items.AddRange(New Object() {"N", "Y"})
        Me.cmbQSLCSend.Location = New System.Drawing.Point(77, 25)
        Me.cmbQSLCSend.Name = "cmbQSLCSend"
        Me.cmbQSLCSend.Size = New System.Drawing.Size(37, 23)
        Me.cmbQSLCSend.TabIndex = 6
        '
        'LOTWRcvdDate
        '
        Me.LOTWRcvdDate.Location = New System.Drawing.Point(385, 80)
        Me.LOTWRcvdDate.Name = "LOTWRcvdDate"
        Me.LOTWRcvdDate.Size = New System.Drawing.Size(134, 21)
        Me.LOTWRcvdDate.TabIndex = 235
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label60.Location = New System.Drawing.Point(72, 10)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(144, 15)
        Me.Label60.TabIndex = 5
        Me.Label60.Text = "  Snd       Snt        Rcv"
        '
        'LOTWSentDate
        '
        Me.LOTWSentDate.Location = New System.Drawing.Point(385, 54)
        Me.LOTWSentDate.Name = "LOTWSentDate"
        Me.LOTWSentDate.Size = New System.Drawing.Size(134, 21)
        Me.LOTWSentDate.TabIndex = 234
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label62.Location = New System.Drawing.Point(12, 56)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(65, 15)
        Me.Label62.TabIndex = 1
        Me.Label62.Text = "Lotw:___"
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label67.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label67.Location = New System.Drawing.Point(271, 83)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(108, 13)
        Me.Label67.TabIndex = 233
        Me.Label67.Text = "LOTW Rcvd Date"
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label63.Location = New System.Drawing.Point(12, 30)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(65, 15)
        Me.Label63.TabIndex = 0
        Me.Label63.Text = "Card:___"
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label66.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label66.Location = New System.Drawing.Point(275, 57)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(104, 13)
        Me.Label66.TabIndex = 232
        Me.Label66.Text = "LOTW Sent Date"
        '
        'QSLCRcvdDate
        '
        Me.QSLCRcvdDate.Location = New System.Drawing.Point(385, 28)
        Me.QSLCRcvdDate.Name = "QSLCRcvdDate"
        Me.QSLCRcvdDate.Size = New System.Drawing.Size(134, 21)
        Me.QSLCRcvdDate.TabIndex = 231
        '
        'QSLCSentDate
        '
        Me.QSLCSentDate.Location = New System.Drawing.Point(385, 2)
        Me.QSLCSentDate.Name = "QSLCSentDate"
        Me.QSLCSentDate.Size = New System.Drawing.Size(134, 21)
        Me.QSLCSentDate.TabIndex = 230
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label65.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label65.Location = New System.Drawing.Point(281, 35)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(98, 13)
        Me.Label65.TabIndex = 229
        Me.Label65.Text = "Card Rcvd Date"
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label64.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label64.Location = New System.Drawing.Point(285, 10)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(94, 13)
        Me.Label64.TabIndex = 228
        Me.Label64.Text = "Card Sent Date"
        '
        'TxtAPP_Lotw_QSO_Timestamp
        '
        Me.TxtAPP_Lotw_QSO_Timestamp.Location = New System.Drawing.Point(943, 71)
        Me.TxtAPP_Lotw_QSO_Timestamp.Name = "TxtAPP_Lotw_QSO_Timestamp"
        Me.TxtAPP_Lotw_QSO_Timestamp.Size = New System.Drawing.Size(198, 21)
        Me.TxtAPP_Lotw_QSO_Timestamp.TabIndex = 225
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label61.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label61.Location = New System.Drawing.Point(736, 71)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(201, 15)
        Me.Label61.TabIndex = 222
        Me.Label61.Text = "APP_LoTW_QSO_TIMESTAMP"
        '
        'TxtAPP_LotwRXQSO
        '
        Me.TxtAPP_LotwRXQSO.Location = New System.Drawing.Point(943, 44)
        Me.TxtAPP_LotwRXQSO.Name = "TxtAPP_LotwRXQSO"
        Me.TxtAPP_LotwRXQSO.Size = New System.Drawing.Size(198, 21)
        Me.TxtAPP_LotwRXQSO.TabIndex = 226
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label59.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label59.Location = New System.Drawing.Point(804, 45)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(133, 15)
        Me.Label59.TabIndex = 223
        Me.Label59.Text = "APP_LoTW_RXQSO"
        '
        'TxtAPP_LotwMODEGROUP
        '
        Me.TxtAPP_LotwMODEGROUP.Location = New System.Drawing.Point(943, 18)
        Me.TxtAPP_LotwMODEGROUP.Name = "TxtAPP_LotwMODEGROUP"
        Me.TxtAPP_LotwMODEGROUP.Size = New System.Drawing.Size(198, 21)
        Me.TxtAPP_LotwMODEGROUP.TabIndex = 227
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label58.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label58.Location = New System.Drawing.Point(762, 23)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(175, 15)
        Me.Label58.TabIndex = 224
        Me.Label58.Text = "APP_LoTW_MODEGROUP"
        '
        'DateTimePicker9
        '
        Me.DateTimePicker9.Checked = False
        Me.DateTimePicker9.CustomFormat = ""
        Me.DateTimePicker9.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePicker9.Location = New System.Drawing.Point(524, 239)
        Me.DateTimePicker9.Name = "DateTimePicker9"
        Me.DateTimePicker9.Size = New System.Drawing.Size(97, 21)
        Me.DateTimePicker9.TabIndex = 221
        Me.DateTimePicker9.Value = New Date(2021, 10, 18, 0, 0, 0, 0)
        '
        'ClubLogRcvdDate
        '
        Me.ClubLogRcvdDate.Location = New System.Drawing.Point(384, 239)
        Me.ClubLogRcvdDate.Name = "ClubLogRcvdDate"
        Me.ClubLogRcvdDate.Size = New System.Drawing.Size(134, 21)
        Me.ClubLogRcvdDate.TabIndex = 220
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label71.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label71.Location = New System.Drawing.Point(260, 242)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(118, 13)
        Me.Label71.TabIndex = 219
        Me.Label71.Text = "ClubLog Rcvd Date"
        '
        'DateTimePicker7
        '
        Me.DateTimePicker7.Checked = False
        Me.DateTimePicker7.CustomFormat = ""
        Me.DateTimePicker7.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePicker7.Location = New System.Drawing.Point(525, 185)
        Me.DateTimePicker7.Name = "DateTimePicker7"
        Me.DateTimePicker7.Size = New System.Drawing.Size(97, 21)
        Me.DateTimePicker7.TabIndex = 218
        Me.DateTimePicker7.Value = New Date(2021, 10, 18, 0, 0, 0, 0)
        '
        'DateTimePicker8
        '
        Me.DateTimePicker8.Checked = False
        Me.DateTimePicker8.CustomFormat = ""
        Me.DateTimePicker8.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePicker8.Location = New System.Drawing.Point(525, 159)
        Me.DateTimePicker8.Name = "DateTimePicker8"
        Me.DateTimePicker8.Size = New System.Drawing.Size(97, 21)
        Me.DateTimePicker8.TabIndex = 217
        Me.DateTimePicker8.Value = New Date(2021, 10, 18, 0, 0, 0, 0)
        '
        'QRZRcvdDate
        '
        Me.QRZRcvdDate.Location = New System.Drawing.Point(385, 185)
        Me.QRZRcvdDate.Name = "QRZRcvdDate"
        Me.QRZRcvdDate.Size = New System.Drawing.Size(134, 21)
        Me.QRZRcvdDate.TabIndex = 216
        '
        'QRZSentDate
        '
        Me.QRZSentDate.Location = New System.Drawing.Point(385, 159)
        Me.QRZSentDate.Name = "QRZSentDate"
        Me.QRZSentDate.Size = New System.Drawing.Size(134, 21)
        Me.QRZSentDate.TabIndex = 215
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label49.Location = New System.Drawing.Point(271, 188)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(98, 13)
        Me.Label49.TabIndex = 214
        Me.Label49.Text = "QRZ Rcvd Date"
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label68.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label68.Location = New System.Drawing.Point(275, 162)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(94, 13)
        Me.Label68.TabIndex = 213
        Me.Label68.Text = "QRZ Sent Date"
        '
        'CurrentDXCCToolStripMenuItem
        '
        Me.CurrentDXCCToolStripMenuItem.ForeColor = System.Drawing.Color.RoyalBlue
        Me.CurrentDXCCToolStripMenuItem.Image = CType(resources.GetObject("CurrentDXCCToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CurrentDXCCToolStripMenuItem.Name = "CurrentDXCCToolStripMenuItem"
        Me.CurrentDXCCToolStripMenuItem.Size = New System.Drawing.Size(109, 20)
        Me.CurrentDXCCToolStripMenuItem.Text = "Current DXCC"
        '
        'LoggerOSH
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.ClientSize = New System.Drawing.Size(1158, 803)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.MtabControl1)
        Me.Controls.Add(Me.Label70)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.DataGridView2)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "LoggerOSH"
        Me.Text = "LoggerOSH"
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.MtabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
