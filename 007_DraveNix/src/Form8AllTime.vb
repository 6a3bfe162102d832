' Keeps the chart's width tied to the form's width on resize, and clears the grid's selection
' after any cell content click.
Imports System.Windows.Forms.DataVisualization.Charting

Public Class Form8AllTime


    Private Sub Form8_Load(sender As Object, e As EventArgs) Handles Me.Load

    End Sub

    Private Sub ShowTable()

    End Sub

    Private Sub DataGridViewRCVDSENT_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridViewRCVDSENT.CellContentClick

        ' Clearing here leaves no cell or row highlighted after a content click.
        DataGridViewRCVDSENT.ClearSelection()
    End Sub

    Private Sub Form8_Resize(sender As Object, e As EventArgs) Handles Me.Resize

        ' The 30-pixel allowance keeps the chart narrower than the form, so an 800-pixel-wide form
        ' gives a 770-pixel chart.
        ChartQSLRCVDSENT.Width = Me.Width - 30

    End Sub

    Private Sub ChartQSLRCVDSENT_Click(sender As Object, e As EventArgs) Handles ChartQSLRCVDSENT.Click

    End Sub

End Class
