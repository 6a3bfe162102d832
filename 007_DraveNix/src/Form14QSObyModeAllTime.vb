''' <summary>
''' Shows a chart whose first series can show each point's Y value as a label, with the choice kept
''' in the ShowDatalabelModeAlltime setting. Load applies the stored choice, and the menu item's
''' Click handler applies and stores a new one, so both paths set the label the same way. Resize
''' keeps the chart sized to the form, and hovering a point shows a tooltip.
''' </summary>
Public Class Form14QSObyModeAllTime
    Private Sub Form14_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ShowDataLabelToolStripMenuItem.Checked = My.Settings.ShowDatalabelModeAlltime
        If ShowDataLabelToolStripMenuItem.Checked Then
            Chart1.Series(0).Label = "#VALY"
        Else
            Chart1.Series(0).Label = ""
        End If

    End Sub

    Private Sub Form14_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        ' This leaves a 10-pixel width and 35-pixel height margin, so an 800x600 form gives a
        ' 790x565 chart.
        Chart1.Width = Me.Width - 10
        Chart1.Height = Me.Height - 35
    End Sub
    Private Sub Chart1_GetToolTipText(sender As Object, e As DataVisualization.Charting.ToolTipEventArgs) Handles Chart1.GetToolTipText
        If e.HitTestResult.ChartElementType = DataVisualization.Charting.ChartElementType.DataPoint And frgToolTip = True Then
            ' visualizza il tooltip
            Dim i As Integer = e.HitTestResult.PointIndex
            Dim dp As DataVisualization.Charting.DataPoint = e.HitTestResult.Series.Points(i)
            ' The text reads "series name(axis label) : Y value", using only the first Y value of
            ' the point.
            e.Text = String.Format("{0}({1}) : {2}", e.HitTestResult.Series.Name, dp.AxisLabel, dp.YValues(0))

        End If

    End Sub
    Private Sub ShowDataLabelToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ShowDataLabelToolStripMenuItem.Click
        If ShowDataLabelToolStripMenuItem.Checked Then
            Chart1.Series(0).Label = "#VALY"
        Else
            Chart1.Series(0).Label = ""
        End If
        ' The setting is stored after the label is set, so the next Load shows the same state.
        My.Settings.ShowDatalabelModeAlltime = ShowDataLabelToolStripMenuItem.Checked
    End Sub
End Class
