''' <summary>
''' Stretches its chart over the form on every resize. When frgToolTip is true, it formats
''' data-point tooltips with the same pattern as the other chart forms.
''' </summary>
Public Class Form5QSObycontinestyear
    Private Sub Form5_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub Form5_Resize(sender As Object, e As EventArgs) Handles MyBase.Resize
        ' Resize dynamic
        Chart1.Width = Me.Width - 10
        ' The height margin is 30 here rather than 35, so a 600-pixel-high form yields a 570-pixel
        ' chart.
        Chart1.Height = Me.Height - 30
    End Sub

    ' Tooltip
    Private Sub Chart1_GetToolTipText(ByVal sender As Object, ByVal e As System.Windows.Forms.DataVisualization.Charting.ToolTipEventArgs) Handles Chart1.GetToolTipText
        If (e.HitTestResult.ChartElementType = DataVisualization.Charting.ChartElementType.DataPoint And frgToolTip) Then
            Dim i As Int32 = e.HitTestResult.PointIndex
            Dim dp As DataVisualization.Charting.DataPoint = e.HitTestResult.Series.Points(i)

            e.Text = String.Format("{0}({1}) : {2}", e.HitTestResult.Series.Name, dp.AxisLabel, dp.YValues(0))
        End If
    End Sub

End Class
