''' <summary>
''' Fits the chart to the form on load and on each resize, and builds point tooltips when frgToolTip
''' is true. Load and Resize use the same margins, so keep them in step.
''' </summary>
Public Class Form2QSObymodemonthyear
    Private Sub Form2_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Resize dynamic
        Chart1.Width = Me.Width - 10
        Chart1.Height = Me.Height - 35
    End Sub

    Private Sub Form2_Resize(sender As Object, e As EventArgs) Handles MyBase.Resize
        ' Resize dynamic
        Chart1.Width = Me.Width - 10
        Chart1.Height = Me.Height - 35
    End Sub

    ' Tooltip
    Private Sub Chart1_GetToolTipText(ByVal sender As Object, ByVal e As System.Windows.Forms.DataVisualization.Charting.ToolTipEventArgs) Handles Chart1.GetToolTipText
        If (e.HitTestResult.ChartElementType = DataVisualization.Charting.ChartElementType.DataPoint And frgToolTip) Then
            Dim i As Int32 = e.HitTestResult.PointIndex
            Dim dp As DataVisualization.Charting.DataPoint = e.HitTestResult.Series.Points(i)

            ' Only the first Y value is shown: series CW, label 2020 and value 15 give "CW(2020) :
            ' 15".
            e.Text = String.Format("{0}({1}) : {2}", e.HitTestResult.Series.Name, dp.AxisLabel, dp.YValues(0))
        End If
    End Sub
End Class
