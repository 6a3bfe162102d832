' The chart windows the Time Chart menus of Form1SummaryMAIN open and fill (Chart1). Each keeps its place and size in My.Settings Location<n>/Size<n>; a window given a
' data-label setting also gets the "Show data label" menu, saved under that setting.
Public MustInherit Class ChartWindow
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer
    Friend WithEvents Chart1 As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ShowDataLabelToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private ReadOnly DataLabelSetting As String

    Protected Sub New(settingsNumber As String, formName As String, title As String, Optional dataLabelSetting As String = Nothing)
        Me.DataLabelSetting = dataLabelSetting
        InitializeComponent(settingsNumber, formName, title)
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then components.Dispose()
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent(settingsNumber As String, formName As String, title As String)
        Me.components = New System.ComponentModel.Container()
        Me.Chart1 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Chart1.ChartAreas.Add(New System.Windows.Forms.DataVisualization.Charting.ChartArea("ChartArea1"))
        Me.Chart1.Legends.Add(New System.Windows.Forms.DataVisualization.Charting.Legend("Legend1"))
        Me.Chart1.Series.Add(New System.Windows.Forms.DataVisualization.Charting.Series("Series1") With {.ChartArea = "ChartArea1", .Legend = "Legend1"})
        Me.Chart1.Name = "Chart1"
        Me.Chart1.Dock = System.Windows.Forms.DockStyle.Fill
        If DataLabelSetting IsNot Nothing Then
            Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
            Me.ShowDataLabelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem() With {.CheckOnClick = True, .Name = "ShowDataLabelToolStripMenuItem", .Text = "Show data label"}
            Me.ContextMenuStrip1.Items.Add(Me.ShowDataLabelToolStripMenuItem)
            Me.Chart1.ContextMenuStrip = Me.ContextMenuStrip1
        End If
        Me.Controls.Add(Me.Chart1)
        Me.ClientSize = CType(My.MySettings.Default("Size" & settingsNumber), System.Drawing.Size)
        Me.DataBindings.Add(New System.Windows.Forms.Binding("Location", My.MySettings.Default, "Location" & settingsNumber, True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.DataBindings.Add(New System.Windows.Forms.Binding("ClientSize", My.MySettings.Default, "Size" & settingsNumber, True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Location = CType(My.MySettings.Default("Location" & settingsNumber), System.Drawing.Point)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = formName
        Me.Text = title
        Me.TopMost = True
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).EndInit()
    End Sub

    Private Sub ChartWindow_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If DataLabelSetting Is Nothing Then Return
        ShowDataLabelToolStripMenuItem.Checked = CBool(My.Settings(DataLabelSetting))
        If Chart1.Series.Count > 0 Then Chart1.Series(0).Label = If(ShowDataLabelToolStripMenuItem.Checked, "#VALY", "")
    End Sub

    Private Sub ShowDataLabelToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ShowDataLabelToolStripMenuItem.Click
        If Chart1.Series.Count > 0 Then Chart1.Series(0).Label = If(ShowDataLabelToolStripMenuItem.Checked, "#VALY", "")
        My.Settings(DataLabelSetting) = ShowDataLabelToolStripMenuItem.Checked
    End Sub

    Private Sub Chart1_GetToolTipText(sender As Object, e As System.Windows.Forms.DataVisualization.Charting.ToolTipEventArgs) Handles Chart1.GetToolTipText
        If e.HitTestResult.ChartElementType = DataVisualization.Charting.ChartElementType.DataPoint And frgToolTip Then
            Dim dp As DataVisualization.Charting.DataPoint = e.HitTestResult.Series.Points(e.HitTestResult.PointIndex)
            e.Text = String.Format("{0}({1}) : {2}", e.HitTestResult.Series.Name, dp.AxisLabel, dp.YValues(0))
        End If
    End Sub

End Class
