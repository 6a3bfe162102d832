''' <summary>
''' Shows a cumulative grid and chart side by side, with the grid fixed at 160 wide and pinned
''' top-left. Load places the chart at the grid's right edge. Each resize clamps the form to 300–800
''' by 200–500, then refits both controls.
''' </summary>
Public Class Form7Cumulative

    Private Sub Form7_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed

    End Sub

    Private Sub Form7_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.DataGridCumulative.Left = 1
        Me.DataGridCumulative.Top = 1
        Me.DataGridCumulative.Height = Me.Height - 50
        Me.DataGridCumulative.Width = 160

        Me.ChartCumulative.Left = Me.DataGridCumulative.Width
        Me.ChartCumulative.Height = Me.Height - 50
        Me.ChartCumulative.Top = 1

    End Sub

    Private Sub Form7_Resize(sender As Object, e As EventArgs) Handles Me.Resize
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
        ' At the 300 minimum width the chart is left 300 - 160 - 10 = 130 wide.
        Me.ChartCumulative.Width = Me.Width - Me.DataGridCumulative.Width - 10
        Me.ChartCumulative.Height = Me.Height - 50
        Me.DataGridCumulative.Height = Me.Height - 50
    End Sub

End Class
