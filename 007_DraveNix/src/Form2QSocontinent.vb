''' <summary>
''' Shows a continent chart in a window whose size stays between 450 and 510 wide and 130 and 170
''' tall, with the chart filling all but the bottom 30 pixels. Load and every resize set that chart
''' size. Data-point tooltips show the series, the point's label and its first Y value. Closing the
''' window enables Button1 on Form1Summary again.
''' </summary>
Public Class Form2QSocontinent
    Dim strTemp As String
    Dim strLine
    Dim strTemp2

    Public Property CONT As Integer
    Public Property FileADIF As String

    Private Sub Form2_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ChartContinent.Width = Me.Width
        ChartContinent.Height = Me.Height - 30

    End Sub

    Private Sub Form2_Resize(sender As Object, e As EventArgs) Handles MyBase.Resize

        ' A width of 600 becomes 510 and 400 becomes 450; setting Width raises Resize again, and
        ' that pass finds it in range.
        If Me.Width > 510 Then Me.Width = 510 _
            Else If Me.Width < 450 Then Me.Width = 450
        If Me.Height > 170 Then Me.Height = 170 _
            Else If Me.Height < 130 Then Me.Height = 130

        ChartContinent.Width = Me.Width
        ChartContinent.Height = Me.Height - 30

    End Sub
    Private Sub Form2_Closed(sender As Object, e As EventArgs) Handles Me.Closed
        Form1Summary.Button1.Enabled = True
    End Sub

    Private Sub Chart1_GetToolTipText(sender As Object, e As DataVisualization.Charting.ToolTipEventArgs) _
        Handles ChartContinent.GetToolTipText
        If e.HitTestResult.ChartElementType = DataVisualization.Charting.ChartElementType.DataPoint Then

            Dim i = e.HitTestResult.PointIndex
            Dim dp = e.HitTestResult.Series.Points(i)
            ' With series "QSO", label "EU" and value 12, the tooltip reads "QSO(EU) : 12".
            e.Text = String.Format("{0}({1}) : {2}", e.HitTestResult.Series.Name, dp.AxisLabel, dp.YValues(0))

        End If
    End Sub
    Private Sub Qsoscontinent()


    End Sub

End Class
