' Draws a chart whose first series shows or hides Y-value labels. The choice is kept in
' My.Settings.ShowDatalabelDXCC_Phone. Load sets the menu item from the setting and labels
' Series(0) to match. Clicking the item reapplies the label from its Checked state and saves it to
' the same setting. Resize keeps the chart sized to the form. Tooltips over a data point give the
' series, the point's axis label and its value.
Imports System.Windows.Forms.DataVisualization.Charting
Public Class Form11cCUMULATIVEDXCCallBandPhone

    Private Sub Form11c_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ShowDataLabelToolStripMenuItem.Checked = My.Settings.ShowDatalabelDXCC_Phone


        If ShowDataLabelToolStripMenuItem.Checked = True Then
            Chart1.Series(0).Label = "#VALY"
        Else
            Chart1.Series(0).Label = ""
        End If
    End Sub
    Private Sub Form11c_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' The chart is 10 px narrower and 35 px shorter than the form, so 800x600 becomes 790x565.
        Chart1.Width = Me.Width - 10
        Chart1.Height = Me.Height - 35
    End Sub


    Private Sub Chart1_GetToolTipText(ByVal sender As Object, ByVal e As System.Windows.Forms.DataVisualization.Charting.ToolTipEventArgs) Handles Chart1.GetToolTipText

        If e.HitTestResult.ChartElementType = ChartElementType.DataPoint And frgToolTip Then

            'recuperamos el punto
            Dim pointIndex As Integer = e.HitTestResult.PointIndex
            Dim dp As DataPoint = e.HitTestResult.Series.Points(pointIndex)

            'añadimos el año correspondiente al punto de la serie
            e.Text = String.Format("{0}({1}) : {2}", e.HitTestResult.Series.Name, dp.AxisLabel, dp.YValues(0))

        End If
    End Sub

    Private Sub ShowDataLabelToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles ShowDataLabelToolStripMenuItem.Click
        If ShowDataLabelToolStripMenuItem.Checked = True Then
            Chart1.Series(0).Label = "#VALY"

        Else
            Chart1.Series(0).Label = ""
        End If
        My.Settings.ShowDatalabelDXCC_Phone = ShowDataLabelToolStripMenuItem.Checked


    End Sub
End Class
