Partial Class Form1SummaryMAIN
    Inherits System.Windows.Forms.Form

    'Note: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1SummaryMAIN))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim ChartArea5 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend5 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series5 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim ChartArea1 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend1 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series1 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Title1 As System.Windows.Forms.DataVisualization.Charting.Title = New System.Windows.Forms.DataVisualization.Charting.Title()
        Dim ChartArea2 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend2 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series2 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Title2 As System.Windows.Forms.DataVisualization.Charting.Title = New System.Windows.Forms.DataVisualization.Charting.Title()
        Dim ChartArea3 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend3 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series3 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Title3 As System.Windows.Forms.DataVisualization.Charting.Title = New System.Windows.Forms.DataVisualization.Charting.Title()
        Dim ChartArea4 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend4 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series4 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim ChartArea9 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend9 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series9 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim ChartArea6 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend6 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series6 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.SElectFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenADIFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OptionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GrayBackcolorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ColorForAwardChartToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ShowAwardChartToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ShowTooltipForNotStackedChartToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ShowInformationalEntriesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ShowQSOsWithUnknownDXCCToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MoreChartToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.QSOsByYearToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem9 = New System.Windows.Forms.ToolStripMenuItem()
        Me.QSOsByBandyearToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.QSOsByContinentyearToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.DXCCByYearToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.WAZByYearAllBandMixModeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.WASByYearAllBandMixModeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.QSLRcvdSentToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DXCCChallengePointToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem10 = New System.Windows.Forms.ToolStripMenuItem()
        Me.DataGridView3 = New System.Windows.Forms.DataGridView()
        Me.Column19 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column21 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column22 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column23 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column24 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column25 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column26 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column27 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column28 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column29 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column31 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column32 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column30 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Chart1 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ShowDataLabelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Chart2 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.ContextMenuStrip2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ShowDataLabelToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Chart3 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.Chart4 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.Chart5 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.ContextMenuStrip3 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ShowDataLabelToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Chart6 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.ContextMenuStrip4 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ShowDataLabelToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.Chart7 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.ContextMenuStrip5 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ShowDataLabellToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.ListBox2 = New System.Windows.Forms.ListBox()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.MenuStrip1.SuspendLayout()
        CType(Me.DataGridView3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.Chart2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip2.SuspendLayout()
        CType(Me.Chart3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Chart4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Chart5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip3.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Chart6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip4.SuspendLayout()
        CType(Me.Chart7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip5.SuspendLayout()
        Me.SuspendLayout()
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.MenuStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SElectFileToolStripMenuItem, Me.OptionToolStripMenuItem, Me.MoreChartToolStripMenuItem, Me.ToolStripMenuItem7, Me.ToolStripMenuItem10})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(688, 28)
        Me.MenuStrip1.TabIndex = 5
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'SElectFileToolStripMenuItem
        '
        Me.SElectFileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpenADIFileToolStripMenuItem, Me.ExitToolStripMenuItem})
        Me.SElectFileToolStripMenuItem.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SElectFileToolStripMenuItem.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.SElectFileToolStripMenuItem.Name = "SElectFileToolStripMenuItem"
        Me.SElectFileToolStripMenuItem.Size = New System.Drawing.Size(43, 24)
        Me.SElectFileToolStripMenuItem.Text = "File"
        '
        'OpenADIFileToolStripMenuItem
        '
        Me.OpenADIFileToolStripMenuItem.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.OpenADIFileToolStripMenuItem.Image = CType(resources.GetObject("OpenADIFileToolStripMenuItem.Image"), System.Drawing.Image)
        Me.OpenADIFileToolStripMenuItem.Name = "OpenADIFileToolStripMenuItem"
        Me.OpenADIFileToolStripMenuItem.Size = New System.Drawing.Size(184, 26)
        Me.OpenADIFileToolStripMenuItem.Text = "Open ADI file"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.ExitToolStripMenuItem.Image = CType(resources.GetObject("ExitToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(184, 26)
        Me.ExitToolStripMenuItem.Text = "Exit"
        '
        'OptionToolStripMenuItem
        '
        Me.OptionToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GrayBackcolorToolStripMenuItem, Me.ColorForAwardChartToolStripMenuItem, Me.ShowAwardChartToolStripMenuItem, Me.ShowTooltipForNotStackedChartToolStripMenuItem, Me.ToolStripSeparator1, Me.ShowInformationalEntriesToolStripMenuItem, Me.ShowQSOsWithUnknownDXCCToolStripMenuItem})
        Me.OptionToolStripMenuItem.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OptionToolStripMenuItem.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.OptionToolStripMenuItem.Image = CType(resources.GetObject("OptionToolStripMenuItem.Image"), System.Drawing.Image)
        Me.OptionToolStripMenuItem.Name = "OptionToolStripMenuItem"
        Me.OptionToolStripMenuItem.Size = New System.Drawing.Size(81, 24)
        Me.OptionToolStripMenuItem.Text = "Option"
        '
        'GrayBackcolorToolStripMenuItem
        '
        Me.GrayBackcolorToolStripMenuItem.Checked = My.MySettings.Default.GrayBackcolor
        Me.GrayBackcolorToolStripMenuItem.CheckOnClick = True
        Me.GrayBackcolorToolStripMenuItem.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.GrayBackcolorToolStripMenuItem.Name = "GrayBackcolorToolStripMenuItem"
        Me.GrayBackcolorToolStripMenuItem.Size = New System.Drawing.Size(281, 22)
        Me.GrayBackcolorToolStripMenuItem.Text = "Gray backcolor"
        '
        'ColorForAwardChartToolStripMenuItem
        '
        Me.ColorForAwardChartToolStripMenuItem.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.ColorForAwardChartToolStripMenuItem.Name = "ColorForAwardChartToolStripMenuItem"
        Me.ColorForAwardChartToolStripMenuItem.Size = New System.Drawing.Size(281, 22)
        Me.ColorForAwardChartToolStripMenuItem.Text = "Chart color"
        '
        'ShowAwardChartToolStripMenuItem
        '
        Me.ShowAwardChartToolStripMenuItem.Checked = My.MySettings.Default.ShowAwardChart
        Me.ShowAwardChartToolStripMenuItem.CheckOnClick = True
        Me.ShowAwardChartToolStripMenuItem.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.ShowAwardChartToolStripMenuItem.Name = "ShowAwardChartToolStripMenuItem"
        Me.ShowAwardChartToolStripMenuItem.Size = New System.Drawing.Size(281, 22)
        Me.ShowAwardChartToolStripMenuItem.Text = "Show DXCC/WAZ/WAS chart"
        '
        'ShowTooltipForNotStackedChartToolStripMenuItem
        '
        Me.ShowTooltipForNotStackedChartToolStripMenuItem.Checked = My.MySettings.Default.ShowToolTip
        Me.ShowTooltipForNotStackedChartToolStripMenuItem.CheckOnClick = True
        Me.ShowTooltipForNotStackedChartToolStripMenuItem.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.ShowTooltipForNotStackedChartToolStripMenuItem.Name = "ShowTooltipForNotStackedChartToolStripMenuItem"
        Me.ShowTooltipForNotStackedChartToolStripMenuItem.Size = New System.Drawing.Size(281, 22)
        Me.ShowTooltipForNotStackedChartToolStripMenuItem.Text = "Show tooltip"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.BackColor = System.Drawing.SystemColors.HotTrack
        Me.ToolStripSeparator1.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(278, 6)
        '
        'ShowInformationalEntriesToolStripMenuItem
        '
        Me.ShowInformationalEntriesToolStripMenuItem.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.ShowInformationalEntriesToolStripMenuItem.Name = "ShowInformationalEntriesToolStripMenuItem"
        Me.ShowInformationalEntriesToolStripMenuItem.Size = New System.Drawing.Size(281, 22)
        Me.ShowInformationalEntriesToolStripMenuItem.Text = "Show informational entries"
        '
        'ShowQSOsWithUnknownDXCCToolStripMenuItem
        '
        Me.ShowQSOsWithUnknownDXCCToolStripMenuItem.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.ShowQSOsWithUnknownDXCCToolStripMenuItem.Name = "ShowQSOsWithUnknownDXCCToolStripMenuItem"
        Me.ShowQSOsWithUnknownDXCCToolStripMenuItem.Size = New System.Drawing.Size(281, 22)
        Me.ShowQSOsWithUnknownDXCCToolStripMenuItem.Text = "Show QSOs with unknown DXCC"
        '
        'MoreChartToolStripMenuItem
        '
        Me.MoreChartToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem8, Me.QSOsByYearToolStripMenuItem, Me.ToolStripMenuItem9, Me.QSOsByBandyearToolStripMenuItem, Me.QSOsByContinentyearToolStripMenuItem, Me.ToolStripSeparator2, Me.ToolStripMenuItem1, Me.ToolStripMenuItem2, Me.ToolStripMenuItem4, Me.ToolStripMenuItem5, Me.ToolStripMenuItem6, Me.ToolStripMenuItem3, Me.ToolStripSeparator3, Me.DXCCByYearToolStripMenuItem, Me.WAZByYearAllBandMixModeToolStripMenuItem, Me.WASByYearAllBandMixModeToolStripMenuItem, Me.ToolStripSeparator4, Me.QSLRcvdSentToolStripMenuItem, Me.DXCCChallengePointToolStripMenuItem})
        Me.MoreChartToolStripMenuItem.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.MoreChartToolStripMenuItem.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.MoreChartToolStripMenuItem.Image = CType(resources.GetObject("MoreChartToolStripMenuItem.Image"), System.Drawing.Image)
        Me.MoreChartToolStripMenuItem.Name = "MoreChartToolStripMenuItem"
        Me.MoreChartToolStripMenuItem.Size = New System.Drawing.Size(109, 24)
        Me.MoreChartToolStripMenuItem.Text = "Time Chart"
        '
        'ToolStripMenuItem8
        '
        Me.ToolStripMenuItem8.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
        Me.ToolStripMenuItem8.Size = New System.Drawing.Size(372, 22)
        Me.ToolStripMenuItem8.Text = "QSOs by mode  All time"
        '
        'QSOsByYearToolStripMenuItem
        '
        Me.QSOsByYearToolStripMenuItem.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.QSOsByYearToolStripMenuItem.Name = "QSOsByYearToolStripMenuItem"
        Me.QSOsByYearToolStripMenuItem.Size = New System.Drawing.Size(372, 22)
        Me.QSOsByYearToolStripMenuItem.Text = "QSOs by mode/yrar"
        '
        'ToolStripMenuItem9
        '
        Me.ToolStripMenuItem9.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.ToolStripMenuItem9.Name = "ToolStripMenuItem9"
        Me.ToolStripMenuItem9.Size = New System.Drawing.Size(372, 22)
        Me.ToolStripMenuItem9.Text = "QSOs by band  All time"
        '
        'QSOsByBandyearToolStripMenuItem
        '
        Me.QSOsByBandyearToolStripMenuItem.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.QSOsByBandyearToolStripMenuItem.Name = "QSOsByBandyearToolStripMenuItem"
        Me.QSOsByBandyearToolStripMenuItem.Size = New System.Drawing.Size(372, 22)
        Me.QSOsByBandyearToolStripMenuItem.Text = "QSOs by band/year"
        '
        'QSOsByContinentyearToolStripMenuItem
        '
        Me.QSOsByContinentyearToolStripMenuItem.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.QSOsByContinentyearToolStripMenuItem.Name = "QSOsByContinentyearToolStripMenuItem"
        Me.QSOsByContinentyearToolStripMenuItem.Size = New System.Drawing.Size(372, 22)
        Me.QSOsByContinentyearToolStripMenuItem.Text = "QSOs by continent/year"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(369, 6)
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(372, 22)
        Me.ToolStripMenuItem1.Text = "Cumulative QSOs (All band)"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(372, 22)
        Me.ToolStripMenuItem2.Text = "Cumulative DXCC (All band && Mix mode)"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(372, 22)
        Me.ToolStripMenuItem4.Text = "Cumulative DXCC (All Band && CW mode)"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(372, 22)
        Me.ToolStripMenuItem5.Text = "Cumulative DXCC (All band && Digital mode)"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(372, 22)
        Me.ToolStripMenuItem6.Text = "Cumulative DXCC (All band && Phone mode)"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(372, 22)
        Me.ToolStripMenuItem3.Text = "Cumulative CQDXFIELD (All band && Mix mode)"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(369, 6)
        '
        'DXCCByYearToolStripMenuItem
        '
        Me.DXCCByYearToolStripMenuItem.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.DXCCByYearToolStripMenuItem.Name = "DXCCByYearToolStripMenuItem"
        Me.DXCCByYearToolStripMenuItem.Size = New System.Drawing.Size(372, 22)
        Me.DXCCByYearToolStripMenuItem.Text = "DXCC by year (All band && Mix mode)"
        '
        'WAZByYearAllBandMixModeToolStripMenuItem
        '
        Me.WAZByYearAllBandMixModeToolStripMenuItem.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.WAZByYearAllBandMixModeToolStripMenuItem.Name = "WAZByYearAllBandMixModeToolStripMenuItem"
        Me.WAZByYearAllBandMixModeToolStripMenuItem.Size = New System.Drawing.Size(372, 22)
        Me.WAZByYearAllBandMixModeToolStripMenuItem.Text = "WAZ by year (All band && Mix mode)"
        '
        'WASByYearAllBandMixModeToolStripMenuItem
        '
        Me.WASByYearAllBandMixModeToolStripMenuItem.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.WASByYearAllBandMixModeToolStripMenuItem.Name = "WASByYearAllBandMixModeToolStripMenuItem"
        Me.WASByYearAllBandMixModeToolStripMenuItem.Size = New System.Drawing.Size(372, 22)
        Me.WASByYearAllBandMixModeToolStripMenuItem.Text = "WAS by year (All band && Mix mode)"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(369, 6)
        '
        'QSLRcvdSentToolStripMenuItem
        '
        Me.QSLRcvdSentToolStripMenuItem.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.QSLRcvdSentToolStripMenuItem.Name = "QSLRcvdSentToolStripMenuItem"
        Me.QSLRcvdSentToolStripMenuItem.Size = New System.Drawing.Size(372, 22)
        Me.QSLRcvdSentToolStripMenuItem.Text = "QSL Rcvd/Sent (All time)"
        '
        'DXCCChallengePointToolStripMenuItem
        '
        Me.DXCCChallengePointToolStripMenuItem.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.DXCCChallengePointToolStripMenuItem.Name = "DXCCChallengePointToolStripMenuItem"
        Me.DXCCChallengePointToolStripMenuItem.Size = New System.Drawing.Size(372, 22)
        Me.DXCCChallengePointToolStripMenuItem.Text = "DXCC (Challenge Point)"
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripMenuItem7.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.ToolStripMenuItem7.Image = CType(resources.GetObject("ToolStripMenuItem7.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(178, 24)
        Me.ToolStripMenuItem7.Text = "Time Award Summary"
        '
        'ToolStripMenuItem10
        '
        Me.ToolStripMenuItem10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ToolStripMenuItem10.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.ToolStripMenuItem10.Image = CType(resources.GetObject("ToolStripMenuItem10.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem10.Name = "ToolStripMenuItem10"
        Me.ToolStripMenuItem10.Size = New System.Drawing.Size(157, 24)
        Me.ToolStripMenuItem10.Text = "This Month Activity"
        '
        'DataGridView3
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView3.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridView3.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView3.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column19, Me.Column21, Me.Column22, Me.Column23, Me.Column24, Me.Column25, Me.Column26, Me.Column27, Me.Column28, Me.Column29, Me.Column31, Me.Column32, Me.Column30})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView3.DefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridView3.Enabled = False
        Me.DataGridView3.EnableHeadersVisualStyles = False
        Me.DataGridView3.Location = New System.Drawing.Point(3, 56)
        Me.DataGridView3.Name = "DataGridView3"
        Me.DataGridView3.AllowUserToAddRows = False
        Me.DataGridView3.RowHeadersVisible = False
        Me.DataGridView3.RowTemplate.Height = 21
        Me.DataGridView3.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.DataGridView3.ShowCellToolTips = False
        Me.DataGridView3.Size = New System.Drawing.Size(681, 77)
        Me.DataGridView3.TabIndex = 9
        '
        'Column19
        '
        Me.Column19.HeaderText = ""
        Me.Column19.Name = "Column19"
        Me.Column19.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column19.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column19.Width = 80
        '
        'Column21
        '
        Me.Column21.HeaderText = "160m"
        Me.Column21.Name = "Column21"
        Me.Column21.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column21.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column21.Width = 50
        '
        'Column22
        '
        Me.Column22.HeaderText = "80m"
        Me.Column22.Name = "Column22"
        Me.Column22.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column22.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column22.Width = 50
        '
        'Column23
        '
        Me.Column23.HeaderText = "40m"
        Me.Column23.Name = "Column23"
        Me.Column23.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column23.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column23.Width = 50
        '
        'Column24
        '
        Me.Column24.HeaderText = "30m"
        Me.Column24.Name = "Column24"
        Me.Column24.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column24.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column24.Width = 50
        '
        'Column25
        '
        Me.Column25.HeaderText = "20m"
        Me.Column25.Name = "Column25"
        Me.Column25.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column25.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column25.Width = 50
        '
        'Column26
        '
        Me.Column26.HeaderText = "17m"
        Me.Column26.Name = "Column26"
        Me.Column26.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column26.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column26.Width = 50
        '
        'Column27
        '
        Me.Column27.HeaderText = "15m"
        Me.Column27.Name = "Column27"
        Me.Column27.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column27.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column27.Width = 50
        '
        'Column28
        '
        Me.Column28.HeaderText = "12m"
        Me.Column28.Name = "Column28"
        Me.Column28.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column28.Width = 50
        '
        'Column29
        '
        Me.Column29.HeaderText = "10m"
        Me.Column29.Name = "Column29"
        Me.Column29.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column29.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column29.Width = 50
        '
        'Column31
        '
        Me.Column31.HeaderText = "6m"
        Me.Column31.Name = "Column31"
        Me.Column31.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column31.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column31.Width = 50
        '
        'Column32
        '
        Me.Column32.HeaderText = "Other"
        Me.Column32.Name = "Column32"
        Me.Column32.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column32.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column32.Width = 50
        '
        'Column30
        '
        Me.Column30.HeaderText = "All"
        Me.Column30.Name = "Column30"
        Me.Column30.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column30.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column30.Width = 50
        '
        'Chart1
        '
        ChartArea5.Name = "ChartArea1"
        Me.Chart1.ChartAreas.Add(ChartArea5)
        Me.Chart1.ContextMenuStrip = Me.ContextMenuStrip1
        Legend5.Enabled = False
        Legend5.Name = "Legend1"
        Legend5.Position.Auto = False
        Legend5.Position.Height = 20.16807!
        Legend5.Position.Width = 13.43511!
        Legend5.Position.X = 83.56489!
        Legend5.Position.Y = 3.0!
        Me.Chart1.Legends.Add(Legend5)
        Me.Chart1.Location = New System.Drawing.Point(6, 302)
        Me.Chart1.Name = "Chart1"
        Series5.ChartArea = "ChartArea1"
        Series5.IsValueShownAsLabel = True
        Series5.LabelToolTip = "#VAL{N0}"
        Series5.Legend = "Legend1"
        Series5.Name = "Series1"
        Me.Chart1.Series.Add(Series5)
        Me.Chart1.Size = New System.Drawing.Size(456, 143)
        Me.Chart1.TabIndex = 18
        Me.Chart1.Text = "Chart1"
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ShowDataLabelToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(158, 26)
        '
        'ShowDataLabelToolStripMenuItem
        '
        Me.ShowDataLabelToolStripMenuItem.Checked = My.MySettings.Default.ShowDatalabelQSO
        Me.ShowDataLabelToolStripMenuItem.CheckOnClick = True
        Me.ShowDataLabelToolStripMenuItem.Name = "ShowDataLabelToolStripMenuItem"
        Me.ShowDataLabelToolStripMenuItem.Size = New System.Drawing.Size(157, 22)
        Me.ShowDataLabelToolStripMenuItem.Text = "Show data label"
        '
        'Chart2
        '
        ChartArea1.Name = "ChartArea1"
        Me.Chart2.ChartAreas.Add(ChartArea1)
        Me.Chart2.ContextMenuStrip = Me.ContextMenuStrip2
        Legend1.Enabled = False
        Legend1.Name = "Legend1"
        Legend1.Position.Auto = False
        Legend1.Position.Height = 30.37975!
        Legend1.Position.Width = 13.39422!
        Legend1.Position.X = 83.60578!
        Legend1.Position.Y = 3.0!
        Me.Chart2.Legends.Add(Legend1)
        Me.Chart2.Location = New System.Drawing.Point(6, 444)
        Me.Chart2.Name = "Chart2"
        Series1.ChartArea = "ChartArea1"
        Series1.Legend = "Legend1"
        Series1.Name = "Series1"
        Me.Chart2.Series.Add(Series1)
        Me.Chart2.Size = New System.Drawing.Size(677, 102)
        Me.Chart2.TabIndex = 19
        Me.Chart2.Text = "Chart2"
        Title1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Title1.Name = "Title1"
        Title1.Text = "-DXCC-"
        Me.Chart2.Titles.Add(Title1)
        '
        'ContextMenuStrip2
        '
        Me.ContextMenuStrip2.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ContextMenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ShowDataLabelToolStripMenuItem1})
        Me.ContextMenuStrip2.Name = "ContextMenuStrip2"
        Me.ContextMenuStrip2.Size = New System.Drawing.Size(158, 26)
        '
        'ShowDataLabelToolStripMenuItem1
        '
        Me.ShowDataLabelToolStripMenuItem1.Checked = My.MySettings.Default.ShowDatalabelDXCC_Main
        Me.ShowDataLabelToolStripMenuItem1.CheckOnClick = True
        Me.ShowDataLabelToolStripMenuItem1.Name = "ShowDataLabelToolStripMenuItem1"
        Me.ShowDataLabelToolStripMenuItem1.Size = New System.Drawing.Size(157, 22)
        Me.ShowDataLabelToolStripMenuItem1.Text = "Show data label"
        '
        'Chart3
        '
        ChartArea2.Name = "ChartArea1"
        Me.Chart3.ChartAreas.Add(ChartArea2)
        Me.Chart3.ContextMenuStrip = Me.ContextMenuStrip2
        Legend2.Enabled = False
        Legend2.Name = "Legend1"
        Legend2.Position.Auto = False
        Legend2.Position.Height = 30.37975!
        Legend2.Position.Width = 13.39422!
        Legend2.Position.X = 83.60578!
        Legend2.Position.Y = 3.0!
        Me.Chart3.Legends.Add(Legend2)
        Me.Chart3.Location = New System.Drawing.Point(6, 548)
        Me.Chart3.Name = "Chart3"
        Series2.ChartArea = "ChartArea1"
        Series2.Legend = "Legend1"
        Series2.Name = "Series1"
        Me.Chart3.Series.Add(Series2)
        Me.Chart3.Size = New System.Drawing.Size(677, 76)
        Me.Chart3.TabIndex = 20
        Me.Chart3.Text = "Chart3"
        Title2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Title2.Name = "Title1"
        Title2.Text = "-WAZ-"
        Me.Chart3.Titles.Add(Title2)
        '
        'Chart4
        '
        ChartArea3.Name = "ChartArea1"
        Me.Chart4.ChartAreas.Add(ChartArea3)
        Me.Chart4.ContextMenuStrip = Me.ContextMenuStrip2
        Legend3.Enabled = False
        Legend3.Name = "Legend1"
        Legend3.Position.Auto = False
        Legend3.Position.Height = 30.37975!
        Legend3.Position.Width = 13.41463!
        Legend3.Position.X = 83.58537!
        Legend3.Position.Y = 3.0!
        Me.Chart4.Legends.Add(Legend3)
        Me.Chart4.Location = New System.Drawing.Point(6, 626)
        Me.Chart4.Name = "Chart4"
        Series3.ChartArea = "ChartArea1"
        Series3.LabelBackColor = System.Drawing.Color.White
        Series3.Legend = "Legend1"
        Series3.Name = "Series1"
        Series3.SmartLabelStyle.AllowOutsidePlotArea = System.Windows.Forms.DataVisualization.Charting.LabelOutsidePlotAreaStyle.Yes
        Me.Chart4.Series.Add(Series3)
        Me.Chart4.Size = New System.Drawing.Size(677, 84)
        Me.Chart4.TabIndex = 21
        Me.Chart4.Text = "Chart4"
        Title3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Title3.Name = "Title1"
        Title3.Text = "-WAS-"
        Me.Chart4.Titles.Add(Title3)
        '
        'Chart5
        '
        ChartArea4.Name = "ChartArea1"
        Me.Chart5.ChartAreas.Add(ChartArea4)
        Me.Chart5.ContextMenuStrip = Me.ContextMenuStrip3
        Legend4.Enabled = False
        Legend4.Name = "Legend1"
        Me.Chart5.Legends.Add(Legend4)
        Me.Chart5.Location = New System.Drawing.Point(6, 163)
        Me.Chart5.Name = "Chart5"
        Series4.ChartArea = "ChartArea1"
        Series4.Legend = "Legend1"
        Series4.Name = "Series1"
        Me.Chart5.Series.Add(Series4)
        Me.Chart5.Size = New System.Drawing.Size(354, 138)
        Me.Chart5.TabIndex = 33
        Me.Chart5.Text = "Chart5"
        '
        'ContextMenuStrip3
        '
        Me.ContextMenuStrip3.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ContextMenuStrip3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ShowDataLabelToolStripMenuItem2})
        Me.ContextMenuStrip3.Name = "ContextMenuStrip3"
        Me.ContextMenuStrip3.Size = New System.Drawing.Size(158, 26)
        '
        'ShowDataLabelToolStripMenuItem2
        '
        Me.ShowDataLabelToolStripMenuItem2.Checked = My.MySettings.Default.ShowDatalabelMonth
        Me.ShowDataLabelToolStripMenuItem2.CheckOnClick = True
        Me.ShowDataLabelToolStripMenuItem2.Name = "ShowDataLabelToolStripMenuItem2"
        Me.ShowDataLabelToolStripMenuItem2.Size = New System.Drawing.Size(157, 22)
        Me.ShowDataLabelToolStripMenuItem2.Text = "Show data label"
        '
        'DataGridView1
        '
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column2, Me.Column1})
        Me.DataGridView1.Location = New System.Drawing.Point(26, 164)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.RowHeadersVisible = False
        Me.DataGridView1.RowTemplate.Height = 21
        Me.DataGridView1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DataGridView1.Size = New System.Drawing.Size(203, 137)
        Me.DataGridView1.TabIndex = 36
        Me.DataGridView1.Visible = False
        '
        'Column2
        '
        Me.Column2.HeaderText = "Month"
        Me.Column2.Name = "Column2"
        '
        'Column1
        '
        Me.Column1.HeaderText = "QSO"
        Me.Column1.Name = "Column1"
        '
        'Chart6
        '
        ChartArea9.Name = "ChartArea1"
        Me.Chart6.ChartAreas.Add(ChartArea9)
        Me.Chart6.ContextMenuStrip = Me.ContextMenuStrip4
        Legend9.Enabled = False
        Legend9.Name = "Legend1"
        Me.Chart6.Legends.Add(Legend9)
        Me.Chart6.Location = New System.Drawing.Point(458, 302)
        Me.Chart6.Name = "Chart6"
        Series9.ChartArea = "ChartArea1"
        Series9.Legend = "Legend1"
        Series9.Name = "Series1"
        Me.Chart6.Series.Add(Series9)
        Me.Chart6.Size = New System.Drawing.Size(225, 143)
        Me.Chart6.TabIndex = 37
        Me.Chart6.Text = "Chart6"
        '
        'ContextMenuStrip4
        '
        Me.ContextMenuStrip4.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ContextMenuStrip4.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ShowDataLabelToolStripMenuItem3})
        Me.ContextMenuStrip4.Name = "ContextMenuStrip4"
        Me.ContextMenuStrip4.Size = New System.Drawing.Size(158, 26)
        '
        'ShowDataLabelToolStripMenuItem3
        '
        Me.ShowDataLabelToolStripMenuItem3.Checked = My.MySettings.Default.ShowDatalabelCont
        Me.ShowDataLabelToolStripMenuItem3.CheckOnClick = True
        Me.ShowDataLabelToolStripMenuItem3.Name = "ShowDataLabelToolStripMenuItem3"
        Me.ShowDataLabelToolStripMenuItem3.Size = New System.Drawing.Size(157, 22)
        Me.ShowDataLabelToolStripMenuItem3.Text = "Show data label"
        '
        'ComboBox1
        '
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(12, 27)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(60, 23)
        Me.ComboBox1.TabIndex = 38
        '
        'ComboBox2
        '
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Location = New System.Drawing.Point(76, 27)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(60, 23)
        Me.ComboBox2.Sorted = True
        Me.ComboBox2.TabIndex = 39
        '
        'Chart7
        '
        ChartArea6.Name = "ChartArea1"
        Me.Chart7.ChartAreas.Add(ChartArea6)
        Me.Chart7.ContextMenuStrip = Me.ContextMenuStrip5
        Legend6.Enabled = False
        Legend6.Name = "Legend1"
        Me.Chart7.Legends.Add(Legend6)
        Me.Chart7.Location = New System.Drawing.Point(361, 163)
        Me.Chart7.Name = "Chart7"
        Series6.ChartArea = "ChartArea1"
        Series6.Legend = "Legend1"
        Series6.Name = "Series1"
        Me.Chart7.Series.Add(Series6)
        Me.Chart7.Size = New System.Drawing.Size(322, 138)
        Me.Chart7.TabIndex = 41
        Me.Chart7.Text = "Chart7"
        '
        'ContextMenuStrip5
        '
        Me.ContextMenuStrip5.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ContextMenuStrip5.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ShowDataLabellToolStripMenuItem5})
        Me.ContextMenuStrip5.Name = "ContextMenuStrip5"
        Me.ContextMenuStrip5.Size = New System.Drawing.Size(161, 26)
        '
        'ShowDataLabellToolStripMenuItem5
        '
        Me.ShowDataLabellToolStripMenuItem5.Checked = My.MySettings.Default.ShowDatalabelQSObyMode
        Me.ShowDataLabellToolStripMenuItem5.CheckOnClick = True
        Me.ShowDataLabellToolStripMenuItem5.Name = "ShowDataLabellToolStripMenuItem5"
        Me.ShowDataLabellToolStripMenuItem5.Size = New System.Drawing.Size(160, 22)
        Me.ShowDataLabellToolStripMenuItem5.Text = "Show data labell"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label2.Location = New System.Drawing.Point(142, 31)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(427, 15)
        Me.Label2.TabIndex = 42
        Me.Label2.Text = "Reading Logbook ADIF file.....QRX....."
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ListBox1
        '
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.ItemHeight = 15
        Me.ListBox1.Location = New System.Drawing.Point(710, 56)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(91, 199)
        Me.ListBox1.Sorted = True
        Me.ListBox1.TabIndex = 43
        '
        'ListBox2
        '
        Me.ListBox2.FormattingEnabled = True
        Me.ListBox2.ItemHeight = 15
        Me.ListBox2.Location = New System.Drawing.Point(711, 292)
        Me.ListBox2.Name = "ListBox2"
        Me.ListBox2.Size = New System.Drawing.Size(90, 199)
        Me.ListBox2.Sorted = True
        Me.ListBox2.TabIndex = 44
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(575, 32)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(108, 17)
        Me.ProgressBar1.TabIndex = 45
        Me.ProgressBar1.Visible = False
        '
        'Form1SummaryMAIN
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.ClientSize = New System.Drawing.Size(688, 769)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.ListBox2)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Chart7)
        Me.Controls.Add(Me.ComboBox2)
        Me.Controls.Add(Me.ComboBox1)
        Me.Controls.Add(Me.Chart6)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.Chart5)
        Me.Controls.Add(Me.Chart4)
        Me.Controls.Add(Me.Chart3)
        Me.Controls.Add(Me.Chart2)
        Me.Controls.Add(Me.Chart1)
        Me.Controls.Add(Me.DataGridView3)
        Me.Controls.Add(Me.MenuStrip1)
        Me.DataBindings.Add(New System.Windows.Forms.Binding("Location", My.MySettings.Default, "Location1", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = My.MySettings.Default.Location1
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form1SummaryMAIN"
        Me.Text = "SummaryJALNEREL"
        Me.TopMost = True
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        CType(Me.DataGridView3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.Chart2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip2.ResumeLayout(False)
        CType(Me.Chart3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Chart4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Chart5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip3.ResumeLayout(False)
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Chart6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip4.ResumeLayout(False)
        CType(Me.Chart7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip5.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
