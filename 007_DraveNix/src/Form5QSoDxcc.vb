''' <summary>
''' Shows a DXCC grid and chart side by side in a window of limited size. On load the grid is pinned
''' top-left at a fixed 120 wide, and the chart starts at the grid's right edge. Each resize clamps
''' the form, then refits both controls.
''' </summary>
Public Class Form5QSoDxcc

    Private Sub Form5_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed

    End Sub

    Private Sub Form5_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.DataGridViewDxcc.Left = 1
        Me.DataGridViewDxcc.Top = 1
        Me.DataGridViewDxcc.Height = Me.Height - 50
        Me.DataGridViewDxcc.Width = 120


        Me.ChartSeries.Left = Me.DataGridViewDxcc.Width
        Me.ChartSeries.Height = Me.Height - 50
        Me.ChartSeries.Top = 1
        Me.Text = "Cumulative DXCC worked  (All Time/Mixl Mode/ All Band)"
    End Sub

    Private Sub Form5_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        If Me.Width < 300 Then
            Me.Width = 300
        ElseIf Me.Width > 800 Then
            Me.Width = 800
        End If
        If Me.Height < 200 Then
            Me.Height = 200
        ElseIf Me.Height > 500 Then
            Me.Height = 500
        End If
        ' At the 800 maximum width the chart gets 800 - 120 - 10 = 670, and both heights follow
        ' the form height less 50.
        Me.ChartSeries.Width = Me.Width - Me.DataGridViewDxcc.Width - 10
        Me.ChartSeries.Height = Me.Height - 50
        Me.DataGridViewDxcc.Height = Me.Height - 50
    End Sub

End Class
