''' <summary>
''' Shows a chart whose first series can display value labels, toggled from a menu item whose
''' checked state is kept in My.Settings.ShowDatalabelDXCC. Load reads the setting into the menu
''' item and applies it. Each click reapplies it and writes it back, so the choice carries over to
''' the next opening. Tooltips and resizing follow the other chart forms.
''' </summary>
Public Class Form6DXCCbyyearallmix
    Private Sub Form6_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ShowDataLabelToolStripMenuItem.Checked = My.Settings.ShowDatalabelDXCC

        If ShowDataLabelToolStripMenuItem.Checked Then
            ' #VALY is the chart keyword that prints each point's Y value; only series 0 gets
            ' labels.
            Me.Chart1.Series(0).Label = "#VALY"
        Else
            Me.Chart1.Series(0).Label = ""
        End If

    End Sub

    Private Sub Form6_Resize(sender As Object, e As EventArgs) Handles MyBase.Resize
        ' Resize dynamic
        Chart1.Width = Me.Width - 10
        Chart1.Height = Me.Height - 35
    End Sub

    Private Sub ShowDataLabelToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ShowDataLabelToolStripMenuItem.Click
        If ShowDataLabelToolStripMenuItem.Checked Then
            Me.Chart1.Series(0).Label = "#VALY"
        Else
            Me.Chart1.Series(0).Label = ""
        End If
        My.Settings.ShowDatalabelDXCC = ShowDataLabelToolStripMenuItem.Checked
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
