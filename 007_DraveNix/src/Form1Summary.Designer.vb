Partial Class Form1Summary
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    ' The year grids on the left, the four charts (one visible at a time, picked by the option
    ' buttons) on the right.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.MenuSummary = New MenuStrip()
        Me.OpenADIFFileToolStripMenuItem = New ToolStripMenuItem("Open ADIF file")
        Me.AllTimeChartToolStripMenuItem = New ToolStripMenuItem("All time chart")
        Me.QSOYearToolStripMenuItem = New ToolStripMenuItem("QSO by year")
        Me.CumulativeQSOToolStripMenuItem = New ToolStripMenuItem("Cumulative QSO")
        Me.CumulativeDXCCToolStripMenuItem = New ToolStripMenuItem("Cumulative DXCC")
        Me.QSLRcvdSendRaioToolStripMenuItem = New ToolStripMenuItem("QSL Rcvd/Sent ratio")
        Me.AllTimeChartToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {Me.QSOYearToolStripMenuItem, Me.CumulativeQSOToolStripMenuItem, Me.CumulativeDXCCToolStripMenuItem, Me.QSLRcvdSendRaioToolStripMenuItem})
        Me.MenuSummary.Items.AddRange(New ToolStripItem() {Me.OpenADIFFileToolStripMenuItem, Me.AllTimeChartToolStripMenuItem})
        Me.MenuSummary.Name = "MenuSummary"
        Me.OpenFileDialog1 = New OpenFileDialog() With {.Filter = "ADIF file (*.adi)|*.adi|All files (*.*)|*.*"}
        Me.TextBox1 = New TextBox() With {.Name = "TextBox1", .Location = New Point(8, 30), .Size = New Size(330, 20)}
        Me.TextBox2 = New TextBox() With {.Name = "TextBox2", .Location = New Point(344, 30), .Size = New Size(164, 20), .ReadOnly = True}
        Me.LblSelectyear = New Label() With {.Name = "LblSelectyear", .Text = "Year", .Location = New Point(516, 33), .AutoSize = True}
        Me.CmbSelectyear = New ComboBox() With {.Name = "CmbSelectyear", .Location = New Point(550, 30), .Size = New Size(70, 21), .DropDownStyle = ComboBoxStyle.DropDownList}
        Me.LblPallets = New Label() With {.Name = "LblPallets", .Text = "Palette", .Location = New Point(630, 33), .AutoSize = True}
        Me.CmbPelletsMode = New ComboBox() With {.Name = "CmbPelletsMode", .Location = New Point(676, 30), .Size = New Size(110, 21), .DropDownStyle = ComboBoxStyle.DropDownList}
        Me.CmbPelletsMode.Items.AddRange(New Object() {"Berry", "Bright", "BrightPastel", "Chocolate", "EarthTones", "Excel", "Fire", "Grayscale", "Light", "Pastel", "SeaGreen", "SemiTransparent"})

        Me.DataGridTotal = New DataGridView() With {.Name = "DataGridTotal", .Location = New Point(8, 64), .Size = New Size(500, 330), .AllowUserToAddRows = False, .RowHeadersWidth = 56, .ColumnHeadersHeight = 22, .ReadOnly = True}
        Me.Column2 = New DataGridViewTextBoxColumn() With {.HeaderText = "CW", .Name = "Column2", .Width = 52}
        Me.Column3 = New DataGridViewTextBoxColumn() With {.HeaderText = "FT4", .Name = "Column3", .Width = 52}
        Me.Column4 = New DataGridViewTextBoxColumn() With {.HeaderText = "FT8", .Name = "Column4", .Width = 52}
        Me.Column5 = New DataGridViewTextBoxColumn() With {.HeaderText = "PSK31", .Name = "Column5", .Width = 52}
        Me.Column6 = New DataGridViewTextBoxColumn() With {.HeaderText = "RTTY", .Name = "Column6", .Width = 52}
        Me.Column17 = New DataGridViewTextBoxColumn() With {.HeaderText = "SSB", .Name = "Column17", .Width = 52}
        Me.Column7 = New DataGridViewTextBoxColumn() With {.HeaderText = "Others", .Name = "Column7", .Width = 52}
        Me.Column8 = New DataGridViewTextBoxColumn() With {.HeaderText = "Total", .Name = "Column8", .Width = 52}
        Me.DataGridTotal.Columns.AddRange(New DataGridViewColumn() {Me.Column2, Me.Column3, Me.Column4, Me.Column5, Me.Column6, Me.Column17, Me.Column7, Me.Column8})
        Me.DataGridMode = New DataGridView() With {.Name = "DataGridMode", .Location = New Point(8, 398), .Size = New Size(500, 118), .AllowUserToAddRows = False, .RowHeadersWidth = 56, .ColumnHeadersHeight = 22, .ReadOnly = True}
        Me.Column10 = New DataGridViewTextBoxColumn() With {.HeaderText = "CW", .Name = "Column10", .Width = 52}
        Me.Column11 = New DataGridViewTextBoxColumn() With {.HeaderText = "FT4", .Name = "Column11", .Width = 52}
        Me.Column12 = New DataGridViewTextBoxColumn() With {.HeaderText = "FT8", .Name = "Column12", .Width = 52}
        Me.Column13 = New DataGridViewTextBoxColumn() With {.HeaderText = "PSK31", .Name = "Column13", .Width = 52}
        Me.Column14 = New DataGridViewTextBoxColumn() With {.HeaderText = "RTTY", .Name = "Column14", .Width = 52}
        Me.Column15 = New DataGridViewTextBoxColumn() With {.HeaderText = "SSB", .Name = "Column15", .Width = 52}
        Me.Column18 = New DataGridViewTextBoxColumn() With {.HeaderText = "Others", .Name = "Column18", .Width = 52}
        Me.Column16 = New DataGridViewTextBoxColumn() With {.HeaderText = "Total", .Name = "Column16", .Width = 52}
        Me.DataGridMode.Columns.AddRange(New DataGridViewColumn() {Me.Column10, Me.Column11, Me.Column12, Me.Column13, Me.Column14, Me.Column15, Me.Column18, Me.Column16})
        Me.DataGridView3 = New DataGridView() With {.Name = "DataGridView3", .Location = New Point(8, 520), .Size = New Size(500, 50), .AllowUserToAddRows = False, .RowHeadersWidth = 56, .ColumnHeadersHeight = 22, .ReadOnly = True}
        Me.Column19 = New DataGridViewTextBoxColumn() With {.HeaderText = "Year", .Name = "Column19", .Width = 52}
        Me.Column20 = New DataGridViewTextBoxColumn() With {.HeaderText = "AF", .Name = "Column20", .Width = 52}
        Me.Column21 = New DataGridViewTextBoxColumn() With {.HeaderText = "AS", .Name = "Column21", .Width = 52}
        Me.Column22 = New DataGridViewTextBoxColumn() With {.HeaderText = "EU", .Name = "Column22", .Width = 52}
        Me.Column23 = New DataGridViewTextBoxColumn() With {.HeaderText = "NA", .Name = "Column23", .Width = 52}
        Me.Column24 = New DataGridViewTextBoxColumn() With {.HeaderText = "OC", .Name = "Column24", .Width = 52}
        Me.Column25 = New DataGridViewTextBoxColumn() With {.HeaderText = "SA", .Name = "Column25", .Width = 52}
        Me.Column26 = New DataGridViewTextBoxColumn() With {.HeaderText = "AN", .Name = "Column26", .Width = 52}
        Me.DataGridView3.Columns.AddRange(New DataGridViewColumn() {Me.Column19, Me.Column20, Me.Column21, Me.Column22, Me.Column23, Me.Column24, Me.Column25, Me.Column26})
        Me.DataGridView3.Rows.Add()
        Me.DataGridView4 = New DataGridView() With {.Name = "DataGridView4", .Location = New Point(8, 576), .Size = New Size(500, 60), .AllowUserToAddRows = False, .RowHeadersWidth = 56, .ColumnHeadersHeight = 22, .ReadOnly = True}
        Me.Column27 = New DataGridViewTextBoxColumn() With {.HeaderText = "Year", .Name = "Column27", .Width = 52}
        Me.Column29 = New DataGridViewTextBoxColumn() With {.HeaderText = "CW", .Name = "Column29", .Width = 52}
        Me.Column30 = New DataGridViewTextBoxColumn() With {.HeaderText = "FT4", .Name = "Column30", .Width = 52}
        Me.Column31 = New DataGridViewTextBoxColumn() With {.HeaderText = "FT8", .Name = "Column31", .Width = 52}
        Me.Column32 = New DataGridViewTextBoxColumn() With {.HeaderText = "PSK31", .Name = "Column32", .Width = 52}
        Me.Column33 = New DataGridViewTextBoxColumn() With {.HeaderText = "RTTY", .Name = "Column33", .Width = 52}
        Me.Column34 = New DataGridViewTextBoxColumn() With {.HeaderText = "SSB", .Name = "Column34", .Width = 52}
        Me.Column28 = New DataGridViewTextBoxColumn() With {.HeaderText = "Others", .Name = "Column28", .Width = 52}
        Me.DataGridView4.Columns.AddRange(New DataGridViewColumn() {Me.Column27, Me.Column29, Me.Column30, Me.Column31, Me.Column32, Me.Column33, Me.Column34, Me.Column28})
        Me.Label1 = New Label() With {.Name = "Label1", .Location = New Point(8, 640), .Size = New Size(500, 16)}
        Me.Label6 = New Label() With {.Name = "Label6", .Text = "States worked:", .Location = New Point(516, 520), .AutoSize = True}
        Me.TextBox3 = New TextBox() With {.Name = "TextBox3", .Location = New Point(516, 538), .Size = New Size(400, 98), .Multiline = True, .ScrollBars = ScrollBars.Vertical, .ReadOnly = True}
        Me.Label7 = New Label() With {.Name = "Label7", .Location = New Point(8, 660), .Size = New Size(500, 16)}
        Me.LblChart = New Label() With {.Name = "LblChart", .Location = New Point(516, 60), .AutoSize = True}
        Me.RadioButton1 = New RadioButton() With {.Name = "RadioButton1", .Text = "Month", .Location = New Point(580, 58), .AutoSize = True, .Checked = True}
        Me.RadioButton3 = New RadioButton() With {.Name = "RadioButton3", .Text = "Award", .Location = New Point(650, 58), .AutoSize = True}
        Me.RadioButtonContYear = New RadioButton() With {.Name = "RadioButtonContYear", .Text = "Continent", .Location = New Point(720, 58), .AutoSize = True}
        Me.RadioButton4 = New RadioButton() With {.Name = "RadioButton4", .Text = "Band", .Location = New Point(806, 58), .AutoSize = True}
        Me.Button1 = New Button() With {.Name = "Button1", .Text = "Continent", .Location = New Point(516, 642), .Size = New Size(90, 24)}
        Me.Btnwazwas = New Button() With {.Name = "Btnwazwas", .Text = "WAZ/WAS", .Location = New Point(612, 642), .Size = New Size(90, 24)}
        Me.Chart1 = New DataVisualization.Charting.Chart()
        Me.Chart2 = New DataVisualization.Charting.Chart()
        Me.Chart3 = New DataVisualization.Charting.Chart()
        Me.Chart4 = New DataVisualization.Charting.Chart()
        Dim chartNo As Integer = 1
        For Each oneChart As DataVisualization.Charting.Chart In New DataVisualization.Charting.Chart() {Me.Chart1, Me.Chart2, Me.Chart3, Me.Chart4}
            CType(oneChart, System.ComponentModel.ISupportInitialize).BeginInit()
            oneChart.Name = "Chart" & chartNo
            oneChart.ChartAreas.Add(New DataVisualization.Charting.ChartArea("ChartArea1"))
            oneChart.Legends.Add(New DataVisualization.Charting.Legend("Legend1"))
            oneChart.Location = New Point(516, 82)
            oneChart.Size = New Size(400, 430)
            CType(oneChart, System.ComponentModel.ISupportInitialize).EndInit()
            chartNo += 1
        Next
        Me.SuspendLayout()
        Me.Controls.AddRange(New Control() {Me.TextBox1, Me.TextBox2, Me.LblSelectyear, Me.CmbSelectyear, Me.LblPallets, Me.CmbPelletsMode, Me.DataGridTotal, Me.DataGridMode, Me.DataGridView3, Me.DataGridView4, Me.Label1, Me.Label6, Me.TextBox3, Me.Label7, Me.LblChart, Me.RadioButton1, Me.RadioButton3, Me.RadioButtonContYear, Me.RadioButton4, Me.Button1, Me.Btnwazwas, Me.Chart1, Me.Chart2, Me.Chart3, Me.Chart4, Me.MenuSummary})
        Me.MainMenuStrip = Me.MenuSummary
        Me.ClientSize = New Size(930, 690)
        Me.Name = "Form1Summary"
        Me.Text = "Summary QSO"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub


    Friend WithEvents DataGridTotal As DataGridView
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents OpenFileDialog1 As OpenFileDialog
    Friend WithEvents TextBox2 As TextBox
    Friend WithEvents DataGridMode As DataGridView
    Friend WithEvents Label1 As Label
    Friend WithEvents Chart1 As DataVisualization.Charting.Chart
    Friend WithEvents LblSelectyear As Label
    Friend WithEvents CmbSelectyear As ComboBox
    Friend WithEvents Chart2 As DataVisualization.Charting.Chart
    Friend WithEvents DataGridView3 As DataGridView
    Friend WithEvents Column19 As DataGridViewTextBoxColumn
    Friend WithEvents Column20 As DataGridViewTextBoxColumn
    Friend WithEvents Column21 As DataGridViewTextBoxColumn
    Friend WithEvents Column22 As DataGridViewTextBoxColumn
    Friend WithEvents Column23 As DataGridViewTextBoxColumn
    Friend WithEvents Column24 As DataGridViewTextBoxColumn
    Friend WithEvents Column25 As DataGridViewTextBoxColumn
    Friend WithEvents Column26 As DataGridViewTextBoxColumn
    Friend WithEvents Button1 As Button
    Friend WithEvents Chart3 As DataVisualization.Charting.Chart
    Friend WithEvents RadioButton1 As RadioButton
    Friend WithEvents RadioButtonContYear As RadioButton
    Friend WithEvents RadioButton3 As RadioButton
    Friend WithEvents RadioButton4 As RadioButton
    Friend WithEvents Chart4 As DataVisualization.Charting.Chart
    Friend WithEvents DataGridView4 As DataGridView
    Friend WithEvents Column27 As DataGridViewTextBoxColumn
    Friend WithEvents Column29 As DataGridViewTextBoxColumn
    Friend WithEvents Column30 As DataGridViewTextBoxColumn
    Friend WithEvents Column31 As DataGridViewTextBoxColumn
    Friend WithEvents Column32 As DataGridViewTextBoxColumn
    Friend WithEvents Column33 As DataGridViewTextBoxColumn
    Friend WithEvents Column34 As DataGridViewTextBoxColumn
    Friend WithEvents Column28 As DataGridViewTextBoxColumn
    Friend WithEvents MenuSummary As MenuStrip
    Friend WithEvents OpenADIFFileToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Column2 As DataGridViewTextBoxColumn
    Friend WithEvents Column3 As DataGridViewTextBoxColumn
    Friend WithEvents Column4 As DataGridViewTextBoxColumn
    Friend WithEvents Column5 As DataGridViewTextBoxColumn
    Friend WithEvents Column6 As DataGridViewTextBoxColumn
    Friend WithEvents Column17 As DataGridViewTextBoxColumn
    Friend WithEvents Column7 As DataGridViewTextBoxColumn
    Friend WithEvents Column8 As DataGridViewTextBoxColumn
    Friend WithEvents LblChart As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Column10 As DataGridViewTextBoxColumn
    Friend WithEvents Column11 As DataGridViewTextBoxColumn
    Friend WithEvents Column12 As DataGridViewTextBoxColumn
    Friend WithEvents Column13 As DataGridViewTextBoxColumn
    Friend WithEvents Column14 As DataGridViewTextBoxColumn
    Friend WithEvents Column15 As DataGridViewTextBoxColumn
    Friend WithEvents Column18 As DataGridViewTextBoxColumn
    Friend WithEvents Column16 As DataGridViewTextBoxColumn
    Friend WithEvents Label7 As Label
    Friend WithEvents Btnwazwas As Button
    Friend WithEvents CmbPelletsMode As ComboBox
    Friend WithEvents LblPallets As Label
    Friend WithEvents AllTimeChartToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents QSOYearToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents CumulativeQSOToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents CumulativeDXCCToolStripMenuItem As ToolStripMenuItem
End Class
