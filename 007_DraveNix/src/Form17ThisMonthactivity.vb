''' <summary>
''' Shows four charts whose first series can each display or hide per-point value labels, with
''' tooltips and a year/month refresh. Each chart's label state comes from its own context-menu item
''' and is saved to a My.Settings flag: Chart1 to ShowDatalabelThismonthMode, Chart2 to
''' ShowDatalabelThisMonthBand, Chart3 to ShowDatalabelThismonthCont and Chart4 to
''' ShowDatalabelThisDay. Changing either combo box while the form is visible calls
''' Form1SummaryMAIN.ShowThisMonthActivity and then reapplies all four label states.
''' </summary>
Public Class Form17ThisMonthactivity


    ''' <summary>
    ''' Copies each saved flag into its menu item's Checked state first, then sets the series label
    ''' from that state, so the menu and chart agree when the form opens.
    ''' </summary>
    Private Sub Form17_Load(sender As Object, e As EventArgs) Handles Me.Load
        ShowDataLabelToolStripMenuItem.Checked = My.Settings.ShowDatalabelThismonthMode
        If ShowDataLabelToolStripMenuItem.Checked Then
            ' "#VALY" is the chart keyword that prints each point's Y value; an empty label string
            ' removes the labels.
            Chart1.Series(0).Label = "#VALY"
        Else
            Chart1.Series(0).Label = ""
        End If
        ShowDataLabelToolStripMenuItem1.Checked = My.Settings.ShowDatalabelThisMonthBand
        If ShowDataLabelToolStripMenuItem1.Checked Then
            Chart2.Series(0).Label = "#VALY"
        Else
            Chart2.Series(0).Label = ""
        End If
        ShowDataLabelToolStripMenuItem2.Checked = My.Settings.ShowDatalabelThismonthCont
        If ShowDataLabelToolStripMenuItem2.Checked Then
            Chart3.Series(0).Label = "#VALY"
        Else
            Chart3.Series(0).Label = ""
        End If
        ShowDataLabelToolStripMenuItem3.Checked = My.Settings.ShowDatalabelThisDay
        If ShowDataLabelToolStripMenuItem3.Checked Then
            Chart4.Series(0).Label = "#VALY"
        Else
            Chart4.Series(0).Label = ""
        End If
    End Sub

    ''' <summary>
    ''' Sets Chart1's labels from the item's current Checked value and stores the same value in the
    ''' setting, so the next Load restores it; the handlers for Chart2 to Chart4 follow the same
    ''' pattern with their own settings.
    ''' </summary>
    Private Sub ShowDataLabelToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ShowDataLabelToolStripMenuItem.Click
        If ShowDataLabelToolStripMenuItem.Checked Then
            Chart1.Series(0).Label = "#VALY"
        Else
            Chart1.Series(0).Label = ""
        End If
        My.Settings.ShowDatalabelThismonthMode = ShowDataLabelToolStripMenuItem.Checked
    End Sub

    Private Sub ShowDataLabelToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ShowDataLabelToolStripMenuItem1.Click
        If ShowDataLabelToolStripMenuItem1.Checked Then
            Chart2.Series(0).Label = "#VALY"
        Else
            Chart2.Series(0).Label = ""
        End If
        My.Settings.ShowDatalabelThisMonthBand = ShowDataLabelToolStripMenuItem1.Checked
    End Sub

    Private Sub ShowDataLabelToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles ShowDataLabelToolStripMenuItem2.Click
        If ShowDataLabelToolStripMenuItem2.Checked Then
            Chart3.Series(0).Label = "#VALY"
        Else
            Chart3.Series(0).Label = ""
        End If
        My.Settings.ShowDatalabelThismonthCont = ShowDataLabelToolStripMenuItem2.Checked
    End Sub

    Private Sub Chart1_GetToolTipText(sender As Object, e As DataVisualization.Charting.ToolTipEventArgs) Handles Chart1.GetToolTipText
        ' Text is set only when the pointer is over a data point and the shared frgToolTip flag is
        ' True; otherwise the chart's default tooltip text is left unchanged.
        If e.HitTestResult.ChartElementType = DataVisualization.Charting.ChartElementType.DataPoint And frgToolTip = True Then

            ' PointIndex locates the hovered point inside the series that the hit test returned,
            ' which need not be Series(0).
            Dim i As Integer = e.HitTestResult.PointIndex
            Dim dp As DataVisualization.Charting.DataPoint = e.HitTestResult.Series.Points(i)

            ' For a series named "A" whose point has axis label "Mon" and Y value 12, the tooltip
            ' reads "A(Mon) : 12"; only the first Y value is shown.
            e.Text = String.Format("{0}({1}) : {2}", e.HitTestResult.Series.Name, dp.AxisLabel, dp.YValues(0))
        End If
    End Sub

    Private Sub Chart2_GetToolTipText(sender As Object, e As DataVisualization.Charting.ToolTipEventArgs) Handles Chart2.GetToolTipText
        If e.HitTestResult.ChartElementType = DataVisualization.Charting.ChartElementType.DataPoint And frgToolTip = True Then

            Dim i As Integer = e.HitTestResult.PointIndex
            Dim dp As DataVisualization.Charting.DataPoint = e.HitTestResult.Series.Points(i)

            e.Text = String.Format("{0}({1}) : {2}", e.HitTestResult.Series.Name, dp.AxisLabel, dp.YValues(0))
        End If
    End Sub

    Private Sub Chart3_GetToolTipText(sender As Object, e As DataVisualization.Charting.ToolTipEventArgs) Handles Chart3.GetToolTipText
        If e.HitTestResult.ChartElementType = DataVisualization.Charting.ChartElementType.DataPoint And frgToolTip = True Then

            Dim i As Integer = e.HitTestResult.PointIndex
            Dim dp As DataVisualization.Charting.DataPoint = e.HitTestResult.Series.Points(i)

            e.Text = String.Format("{0}({1}) : {2}", e.HitTestResult.Series.Name, dp.AxisLabel, dp.YValues(0))
        End If
    End Sub

    Private Sub Chart4_GetToolTipText(sender As Object, e As DataVisualization.Charting.ToolTipEventArgs) Handles Chart4.GetToolTipText
        If e.HitTestResult.ChartElementType = DataVisualization.Charting.ChartElementType.DataPoint And frgToolTip = True Then

            Dim i As Integer = e.HitTestResult.PointIndex
            Dim dp As DataVisualization.Charting.DataPoint = e.HitTestResult.Series.Points(i)

            e.Text = String.Format("{0}({1}) : {2}", e.HitTestResult.Series.Name, dp.AxisLabel, dp.YValues(0))
        End If
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' Hides the form rather than closing it, so the instance and its chart contents remain
        ' available to be shown again.
        Me.Hide()
    End Sub

    Private Sub ShowDataLabelToolStripMenuItem3_Click(sender As Object, e As EventArgs) Handles ShowDataLabelToolStripMenuItem3.Click
        If ShowDataLabelToolStripMenuItem3.Checked Then
            Chart4.Series(0).Label = "#VALY"
        Else
            Chart4.Series(0).Label = ""
        End If
        My.Settings.ShowDatalabelThisDay = ShowDataLabelToolStripMenuItem3.Checked
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        ' Selection changes made while the form is hidden do not trigger a refresh.
        If Me.Visible Then
            ChangeYear_Month()
        End If
    End Sub

    Private Sub ComboBox2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox2.SelectedIndexChanged
        If Me.Visible Then
            ChangeYear_Month()
        End If
    End Sub

    ''' <summary>
    ''' Refreshes the charts for the selected year and month, then re-derives every label from its
    ''' menu item.
    ''' </summary>
    Private Sub ChangeYear_Month()
        Form1SummaryMAIN.ShowThisMonthActivity
        ' Reapplying the labels after the refresh makes each Series(0) label follow its menu item
        ' again, whatever state the refresh call left on the series.
        If ShowDataLabelToolStripMenuItem.Checked Then
            Chart1.Series(0).Label = "#VALY"
        Else
            Chart1.Series(0).Label = ""
        End If

        If ShowDataLabelToolStripMenuItem1.Checked Then
            Chart2.Series(0).Label = "#VALY"
        Else
            Chart2.Series(0).Label = ""
        End If

        If ShowDataLabelToolStripMenuItem2.Checked Then
            Chart3.Series(0).Label = "#VALY"
        Else
            Chart3.Series(0).Label = ""
        End If

        ' Chart4 is handled last in the same way; its state is tied to
        ' ShowDataLabelToolStripMenuItem3 and ShowDatalabelThisDay.
        If ShowDataLabelToolStripMenuItem3.Checked Then
            Chart4.Series(0).Label = "#VALY"
        Else
            Chart4.Series(0).Label = ""
        End If
    End Sub

End Class
