' Draws a chart whose first series can show each point's Y value as a label, a choice read from
' and saved to a user setting. Data-point tooltips appear only while frgToolTip is True.
Imports System.Windows.Forms.DataVisualization.Charting

Public Class Form12CumulativeCQDXFIELDallBand

    Private Sub Form12_Load(sender As Object, e As EventArgs) Handles Me.Load
        ShowDataLabelToolStripMenuItem.Checked = My.Settings.ShowDatalabelCQDXFIELD
        If (ShowDataLabelToolStripMenuItem.Checked = True) Then
            ' "#VALY" is a chart keyword replaced by each point's Y value; an empty label hides
            ' the values.
            Me.Chart1.Series(0).Label = "#VALY"
        Else
            Me.Chart1.Series(0).Label = ""
        End If
    End Sub

    Private Sub Form12_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        ' A 400x300 form gives a 390x265 chart.
        Chart1.Width = Me.Width - 10
        Chart1.Height = Me.Height - 35
    End Sub

    Private Sub Chart1_GetToolTipText(sender As Object, e As ToolTipEventArgs) Handles Chart1.GetToolTipText
        If ((e.HitTestResult.ChartElementType = ChartElementType.DataPoint) And (frgToolTip = True)) Then
            Dim iVal As Integer = e.HitTestResult.PointIndex
            Dim p As DataPoint = e.HitTestResult.Series.Points(iVal)
            ' Shows series name, axis label and value, e.g. "Total(20m) : 12".
            e.Text = String.Format("{0}({1}) : {2}", e.HitTestResult.Series.Name, p.AxisLabel, p.YValues(0))
        End If
    End Sub

    Private Sub ShowDataLabelToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ShowDataLabelToolStripMenuItem.Click
        If (ShowDataLabelToolStripMenuItem.Checked = True) Then
            Me.Chart1.Series(0).Label = "#VALY"
        Else
            Me.Chart1.Series(0).Label = ""
        End If
        ' Saving here lets Form12_Load restore the choice next time.
        My.Settings.ShowDatalabelCQDXFIELD = ShowDataLabelToolStripMenuItem.Checked
    End Sub

End Class
