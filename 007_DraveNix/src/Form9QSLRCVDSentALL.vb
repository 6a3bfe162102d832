' Chart window opened from the Time Chart menu of Form1SummaryMAIN, which fills Chart1.
' Written on the pattern of Form6DXCCbyyearallmix (the file was not in the repository).
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Public Class Form9QSLRCVDSentALL
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer
    Friend WithEvents Chart1 As System.Windows.Forms.DataVisualization.Charting.Chart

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
        Me.Controls.Add(Me.Chart1)
        Me.ClientSize = My.MySettings.Default.Size9
        Me.DataBindings.Add(New System.Windows.Forms.Binding("Location", My.MySettings.Default, "Location9", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.DataBindings.Add(New System.Windows.Forms.Binding("ClientSize", My.MySettings.Default, "Size9", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Location = My.MySettings.Default.Location9
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form9QSLRCVDSentALL"
        Me.Text = "QSL Rcvd/Sent (All time)"
        Me.TopMost = True
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).EndInit()
    End Sub

    Private Sub Chart1_GetToolTipText(sender As Object, e As System.Windows.Forms.DataVisualization.Charting.ToolTipEventArgs) Handles Chart1.GetToolTipText
        If e.HitTestResult.ChartElementType = DataVisualization.Charting.ChartElementType.DataPoint And frgToolTip Then
            Dim dp As DataVisualization.Charting.DataPoint = e.HitTestResult.Series.Points(e.HitTestResult.PointIndex)
            e.Text = String.Format("{0}({1}) : {2}", e.HitTestResult.Series.Name, dp.AxisLabel, dp.YValues(0))
        End If
    End Sub

End Class
