' Draws a chart whose first series can show each point's Y value as a label. A menu item switches
' this, and its state is kept in My.Settings.ShowDatalabelDXCCCumulative. Load copies the setting
' into the menu item and applies it. The click handler applies the item's state again and writes
' it back to the same setting. Resizing keeps the chart fitted to the form.
Imports System.Windows.Forms.DataVisualization.Charting

Public Class Form11CUMULATIVEDxccALLBandMIX

    Private Sub Form11_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ShowDataLabelToolStripMenuItem.Checked = My.Settings.ShowDatalabelDXCCCumulative


        If ShowDataLabelToolStripMenuItem.Checked = True Then
            Chart1.Series(0).Label = "#VALY"
        Else
            Chart1.Series(0).Label = ""
        End If
    End Sub
    Private Sub Form11_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' The chart is 10 px narrower and 35 px shorter than the form, so an 800x600 form gives a
        ' 790x565 chart.
        Chart1.Width = Me.Width - 10
        Chart1.Height = Me.Height - 35
    End Sub


    Private Sub Chart1_GetToolTipText(ByVal sender As Object, ByVal e As System.Windows.Forms.DataVisualization.Charting.ToolTipEventArgs) Handles Chart1.GetToolTipText

        ' Tooltips appear only when the pointer is over a data point and frgToolTip also holds.
        If e.HitTestResult.ChartElementType = ChartElementType.DataPoint And frgToolTip Then

            'recuperamos el punto
            Dim pointIndex As Integer = e.HitTestResult.PointIndex
            Dim dp As DataPoint = e.HitTestResult.Series.Points(pointIndex)

            'añadimos el año correspondiente al punto de la serie
            e.Text = String.Format("{0}({1}) : {2}", e.HitTestResult.Series.Name, dp.AxisLabel, dp.YValues(0))

        End If
    End Sub

  Private Sub ShowDataLabelToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ShowDataLabelToolStripMenuItem.Click
        If ShowDataLabelToolStripMenuItem.Checked = True Then
            Chart1.Series(0).Label = "#VALY"

        Else
            Chart1.Series(0).Label = ""
        End If
        ' The setting is written after the label is applied, so the next Load restores the same
        ' choice.
        My.Settings.ShowDatalabelDXCCCumulative = ShowDataLabelToolStripMenuItem.Checked


    End Sub
End Class
