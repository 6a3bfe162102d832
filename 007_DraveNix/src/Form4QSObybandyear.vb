''' <summary>
''' Keeps its chart sized to the form on resize. When frgToolTip is set, it builds data-point
''' tooltips from the series name, axis label and first Y value.
''' </summary>
Public Class Form4QSObybandyear
    Private Sub Form4_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    End Sub

    Private Sub Form4_Resize(sender As Object, e As EventArgs) Handles MyBase.Resize
        ' Resize dynamic
        Chart1.Width = Me.Width - 10
        Chart1.Height = Me.Height - 35
    End Sub

    ' Tooltip
    Private Sub Chart1_GetToolTipText(ByVal sender As Object, ByVal e As System.Windows.Forms.DataVisualization.Charting.ToolTipEventArgs) Handles Chart1.GetToolTipText
        ' Other chart elements, or a false flag, leave e.Text unchanged, so no custom text
        ' appears.
        If (e.HitTestResult.ChartElementType = DataVisualization.Charting.ChartElementType.DataPoint And frgToolTip) Then
            Dim i As Int32 = e.HitTestResult.PointIndex
            Dim dp As DataVisualization.Charting.DataPoint = e.HitTestResult.Series.Points(i)

            e.Text = String.Format("{0}({1}) : {2}", e.HitTestResult.Series.Name, dp.AxisLabel, dp.YValues(0))
        End If
    End Sub

End Class
