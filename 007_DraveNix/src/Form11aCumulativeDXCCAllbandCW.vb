' Chart window opened from the Time Chart menu of Form1SummaryMAIN, which fills Chart1.
' Written on the pattern of Form6DXCCbyyearallmix (the file was not in the repository).
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Public Class Form11aCumulativeDXCCAllbandCW
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer
    Friend WithEvents Chart1 As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ShowDataLabelToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    Public Sub New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then components.Dispose()
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Chart1 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Chart1.ChartAreas.Add(New System.Windows.Forms.DataVisualization.Charting.ChartArea("ChartArea1"))
        Me.Chart1.Legends.Add(New System.Windows.Forms.DataVisualization.Charting.Legend("Legend1"))
        Me.Chart1.Series.Add(New System.Windows.Forms.DataVisualization.Charting.Series("Series1") With {.ChartArea = "ChartArea1", .Legend = "Legend1"})
        Me.Chart1.Name = "Chart1"
        Me.Chart1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ShowDataLabelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem() With {.CheckOnClick = True, .Name = "ShowDataLabelToolStripMenuItem", .Text = "Show data label"}
        Me.ContextMenuStrip1.Items.Add(Me.ShowDataLabelToolStripMenuItem)
        Me.Chart1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Controls.Add(Me.Chart1)
        Me.ClientSize = My.MySettings.Default.Size11a
        Me.DataBindings.Add(New System.Windows.Forms.Binding("Location", My.MySettings.Default, "Location11a", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.DataBindings.Add(New System.Windows.Forms.Binding("ClientSize", My.MySettings.Default, "Size11a", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Location = My.MySettings.Default.Location11a
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form11aCumulativeDXCCAllbandCW"
        Me.Text = "Cumulative DXCC (All band & CW)"
        Me.TopMost = True
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).EndInit()
    End Sub

    Private Sub Form11aCumulativeDXCCAllbandCW_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ShowDataLabelToolStripMenuItem.Checked = My.Settings.ShowDatalabelDXCC_CW
        If Chart1.Series.Count > 0 Then Chart1.Series(0).Label = If(ShowDataLabelToolStripMenuItem.Checked, "#VALY", "")
    End Sub

    Private Sub ShowDataLabelToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ShowDataLabelToolStripMenuItem.Click
        If Chart1.Series.Count > 0 Then Chart1.Series(0).Label = If(ShowDataLabelToolStripMenuItem.Checked, "#VALY", "")
        My.Settings.ShowDatalabelDXCC_CW = ShowDataLabelToolStripMenuItem.Checked
    End Sub

    Private Sub Chart1_GetToolTipText(sender As Object, e As System.Windows.Forms.DataVisualization.Charting.ToolTipEventArgs) Handles Chart1.GetToolTipText
        If e.HitTestResult.ChartElementType = DataVisualization.Charting.ChartElementType.DataPoint And frgToolTip Then
            Dim dp As DataVisualization.Charting.DataPoint = e.HitTestResult.Series.Points(e.HitTestResult.PointIndex)
            e.Text = String.Format("{0}({1}) : {2}", e.HitTestResult.Series.Name, dp.AxisLabel, dp.YValues(0))
        End If
    End Sub

End Class
