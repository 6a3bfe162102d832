''' <summary>
''' Sizes its chart to the form whenever the form is resized. While frgToolTip is true, it replaces
''' each data point's tooltip with the series name, axis label and first Y value. Load does nothing.
''' </summary>
Public Class Form3QSObymodeyear
    Private Sub Form3_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub Form3_Resize(sender As Object, e As EventArgs) Handles MyBase.Resize
        ' Resize dynamic
        Chart1.Width = Me.Width - 10
        ' An 800 by 600 form gives a 790 by 565 chart.
        Chart1.Height = Me.Height - 35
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
