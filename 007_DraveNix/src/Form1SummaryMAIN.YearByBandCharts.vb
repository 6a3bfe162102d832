' Builds four band-by-band column charts for a chosen year and mode, and holds two small form
' handlers. Each Chart_N method clears its chart, gets a DataSet from the matching GetDataN, adds
' one series per value column, styles the axes and labels, and calls DataBind only at the end so
' the points are read with every setting in place. GetDataN copies one row of DataGridView3 (row 0
' to row 3 for charts 1 to 4) into a two-column Band/count table, so the grid must be filled
' before any chart method runs. The selectYear and selectMode fields feed the chart headings, and
' ShowDataLabelToolStripMenuItem or ShowDataLabelToolStripMenuItem1 decides whether values are
' printed on the columns.
Imports System.Data.OleDb
Imports Microsoft.Win32
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports System.Windows.Forms.DataVisualization.Charting
Partial Public Class Form1SummaryMAIN
    Inherits System.Windows.Forms.Form

    Private chartColor As Object

    ''' <summary>
    ''' Runs the backcolor helpers one after another from the menu item. The award summary helper is
    ''' the only conditional step.
    ''' </summary>
    Private Sub GrayBackcolorToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GrayBackcolorToolStripMenuItem.Click
        GrayBackcolor()
        DatagridColor()
        ' AwardSummaryBackcolor is skipped while Form13AWARDSummary is hidden, so the backcolor of
        ' that form is left as it was.
        If Form13AWARDSummary.Visible = True Then
            AwardSummaryBackcolor()
        End If
        InformationalEntryBackcolor()
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' Disabling the timer before doing the work makes the tick one-shot: readADIF and Check_1
        ' run once each time the timer is enabled, even if they take longer than the interval.
        Timer1.Enabled = False
        readADIF()
        Check_1()
    End Sub

    ''' <summary>
    ''' Rebuilds the first chart from grid row 0. It has eleven columns, 160m through Other, with no
    ''' All column, unlike charts 2 to 4. Its heading goes in the X-axis title instead of Titles(0),
    ''' and series 0 gets a fixed color instead of My.Settings.chartColor.
    ''' </summary>
    Private Sub Chart_1()
        ' Clearing first lets each call rebuild from scratch. Otherwise Series.Add on a second
        ' call would meet the name "QSOs" already in the collection.
        Chart1.Series.Clear()
        Dim ds As DataSet = GetData1()
        Chart1.DataSource = ds
        ' Starts at 1 because column 0 holds the band labels used as X values. GetData1 has
        ' exactly one value column, so the loop runs once and creates series "QSOs", which is the
        ' Series(0) used below.
        For i = 1 To ds.Tables(0).Columns.Count - 1
            Dim seriesname As String
            seriesname = ds.Tables(0).Columns(i).ColumnName
            Chart1.Series.Add(seriesname)
            Chart1.Series(seriesname).ChartType = (DataVisualization.Charting.SeriesChartType.Column)
            Chart1.Series(seriesname).XValueMember = ds.Tables(0).Columns(0).ColumnName.ToString()
            Chart1.ChartAreas(0).AxisY.MajorGrid.Enabled = True
            ' Set inside the loop, so it is rewritten on each pass with the same text.
            Chart1.ChartAreas(0).AxisX.Title = "QSO by Band " + selectYear + " " + selectMode
            Chart1.Series(seriesname).YValueMembers = seriesname
            Chart1.ChartAreas(0).AxisX.MajorGrid.Enabled = False
        Next
        Chart1.Series(0).Color = Color.CornflowerBlue
        ' "Cylinder" is a DrawingStyle custom attribute of column series that draws the bars with
        ' rounded shading.
        Chart1.Series(0)("DrawingStyle") = "Cylinder"
        ' Replaces the CornflowerBlue set two lines above, so series 0 ends up orange.
        Chart1.Series(0).Color = Color.Orange


        With Chart1.ChartAreas(0).AxisX
            ' An interval of 1 forces a label on every category, so all eleven band names show
            ' instead of the axis skipping some.
            .Interval = 1
            .IsLabelAutoFit = True
            ' Combining both flags with Or lets the label font shrink or grow to fit, bounded by
            ' the 8 and 10 point limits below.
            .LabelAutoFitStyle = DataVisualization.Charting.LabelAutoFitStyles.DecreaseFont Or DataVisualization.Charting.LabelAutoFitStyles.IncreaseFont

            .LabelAutoFitMaxFontSize = 10
            .LabelAutoFitMinFontSize = 8

            .TitleFont = New Font("Arial", 9, FontStyle.Regular)

        End With

        With Chart1.ChartAreas(0).AxisY
            .IsLabelAutoFit = True
            .LabelAutoFitStyle = DataVisualization.Charting.LabelAutoFitStyles.DecreaseFont Or DataVisualization.Charting.LabelAutoFitStyles.IncreaseFont

            .LabelAutoFitMaxFontSize = 10
            .LabelAutoFitMinFontSize = 8

            .TitleFont = New Font("Arial", 10, FontStyle.Regular)

        End With

        ' In this chart the backcolor helper runs before the label settings. Charts 2 to 4 call it
        ' after them. In every chart it comes before DataBind.
        GrayBackcolor_Chart()

        If ShowDataLabelToolStripMenuItem.Checked = True Then
            ' The "#VALY" keyword prints each point's Y value on its column. An empty label turns
            ' this off.
            Chart1.Series(0).Label = "#VALY"
            Chart1.Series(0).LabelForeColor = Color.White

        Else
            Chart1.Series(0).Label = ""
            Chart1.Series(0).LabelForeColor = Color.Black

        End If
        ' Reads the DataSource rows into points through the XValueMember and YValueMembers set
        ' above. It must come after the series setup, because Series.Clear removed the earlier
        ' series.
        Chart1.DataBind()

    End Sub

    ''' <summary>
    ''' Returns a new DataSet holding one table of eleven rows. Each row pairs a fixed band label
    ''' with the cell in the same position of grid row 0: cell 1 goes to 160m and cell 11 to Other,
    ''' and cell 0 is never read. Row 0 and cells up to index 11 must exist, or the grid indexer
    ''' throws.
    ''' </summary>
    Private Function GetData1() As DataSet
        Dim dsBar As DataSet = New DataSet()
        Dim dt As DataTable = New DataTable()
        Dim dr As DataRow

        dt.Columns.Add("Band", Type.GetType("System.String"))
        ' The count column is typed Int32, so each cell value has to convert to an integer for the
        ' row assignment to succeed.
        dt.Columns.Add("QSOs", Type.GetType("System.Int32"))


        dsBar.Tables.Add(dt)

        dr = dsBar.Tables(0).NewRow()
        ' NewRow only creates a row with the table's schema. Rows.Add is what puts it in the
        ' table, so the order of these statements fixes the left-to-right band order on the chart.
        dr(0) = "160m" : dr(1) = DataGridView3.Rows(0).Cells(1).Value : dsBar.Tables(0).Rows.Add(dr)
        dr = dsBar.Tables(0).NewRow()
        dr(0) = "80m" : dr(1) = DataGridView3.Rows(0).Cells(2).Value : dsBar.Tables(0).Rows.Add(dr)
        dr = dsBar.Tables(0).NewRow()
        dr(0) = "40m" : dr(1) = DataGridView3.Rows(0).Cells(3).Value : dsBar.Tables(0).Rows.Add(dr)
        dr = dsBar.Tables(0).NewRow()
        dr(0) = "30m" : dr(1) = DataGridView3.Rows(0).Cells(4).Value : dsBar.Tables(0).Rows.Add(dr)
        dr = dsBar.Tables(0).NewRow()
        dr(0) = "20m" : dr(1) = DataGridView3.Rows(0).Cells(5).Value : dsBar.Tables(0).Rows.Add(dr)
        dr = dsBar.Tables(0).NewRow()
        dr(0) = "17m" : dr(1) = DataGridView3.Rows(0).Cells(6).Value : dsBar.Tables(0).Rows.Add(dr)
        dr = dsBar.Tables(0).NewRow()
        dr(0) = "15m" : dr(1) = DataGridView3.Rows(0).Cells(7).Value : dsBar.Tables(0).Rows.Add(dr)
        dr = dsBar.Tables(0).NewRow()
        dr(0) = "12m" : dr(1) = DataGridView3.Rows(0).Cells(8).Value : dsBar.Tables(0).Rows.Add(dr)
        dr = dsBar.Tables(0).NewRow()
        dr(0) = "10m" : dr(1) = DataGridView3.Rows(0).Cells(9).Value : dsBar.Tables(0).Rows.Add(dr)
        dr = dsBar.Tables(0).NewRow()
        dr(0) = "6m" : dr(1) = DataGridView3.Rows(0).Cells(10).Value : dsBar.Tables(0).Rows.Add(dr)
        dr = dsBar.Tables(0).NewRow()
        dr(0) = "Other" : dr(1) = DataGridView3.Rows(0).Cells(11).Value : dsBar.Tables(0).Rows.Add(dr)
        Return dsBar
    End Function
    'chart2

    Private Sub Chart_2()
        ' Rebuilds the second chart from grid row 1 in the same sequence as Chart_1. The
        ' differences are a twelfth "All" column, the shared settings color, a Y interval of 100
        ' and a heading in Titles(0).
        Chart2.Series.Clear()
        Dim ds As DataSet = GetData2()
        Chart2.DataSource = ds
        For i = 1 To ds.Tables(0).Columns.Count - 1
            Dim seriesname As String
            seriesname = ds.Tables(0).Columns(i).ColumnName
            Chart2.Series.Add(seriesname)
            Chart2.Series(seriesname).ChartType = (DataVisualization.Charting.SeriesChartType.Column)
            Chart2.Series(seriesname).XValueMember = ds.Tables(0).Columns(0).ColumnName.ToString()
            Chart2.ChartAreas(0).AxisY.MajorGrid.Enabled = True
            Chart2.Series(seriesname).YValueMembers = seriesname
            Chart2.ChartAreas(0).AxisX.MajorGrid.Enabled = False
        Next
        ' My.Settings.chartColor is shared by charts 2 to 4, so changing that setting recolors all
        ' three on their next rebuild.
        Chart2.Series(0).Color = My.Settings.chartColor
        Chart2.Series(0)("DrawingStyle") = "Cylinder"

        With Chart2.ChartAreas(0).AxisX
            .Interval = 1
            .IsLabelAutoFit = True
            .LabelAutoFitStyle = DataVisualization.Charting.LabelAutoFitStyles.DecreaseFont Or DataVisualization.Charting.LabelAutoFitStyles.IncreaseFont

            .LabelAutoFitMaxFontSize = 10
            .LabelAutoFitMinFontSize = 8

            .TitleFont = New Font("Arial", 10, FontStyle.Regular)

        End With

        With Chart2.ChartAreas(0).AxisY
            ' Labels and gridlines fall every 100 units, and the maximum is left to the chart. A
            ' top value of 250 still shows its labels in steps of 100.
            .Interval = 100
            .IsLabelAutoFit = True
            .LabelAutoFitStyle = DataVisualization.Charting.LabelAutoFitStyles.DecreaseFont Or DataVisualization.Charting.LabelAutoFitStyles.IncreaseFont

            .LabelAutoFitMaxFontSize = 10
            .LabelAutoFitMinFontSize = 8

            .TitleFont = New Font("Arial", 10, FontStyle.Regular)

        End With

        ' Only the text is set here, so Chart2 must already have at least one title in its Titles
        ' collection.
        Chart2.Titles(0).Text = "DXCC worked in this year " & selectYear & "  mode:" & selectMode

        ' ShowDataLabelToolStripMenuItem1 is also checked by Chart_3 and Chart_4, so one menu item
        ' toggles value labels on all three charts.
        If ShowDataLabelToolStripMenuItem1.Checked = True Then
            Chart2.Series(0).Label = "#VALY"
            Chart2.Series(0).LabelForeColor = Color.White

        Else
            Chart2.Series(0).Label = ""
            Chart2.Series(0).LabelForeColor = Color.Black

        End If
        ' Every Chart_N calls this helper, so refreshing all four charts applies it four times.
        GrayBackcolor_Chart()
        Chart2.DataBind()

    End Sub

    ''' <summary>
    ''' Same layout as GetData1, but it reads grid row 1 and adds a twelfth row, "All", from cell
    ''' 12. The grid therefore needs at least 13 columns.
    ''' </summary>
    Private Function GetData2() As DataSet
        Dim dsBar As DataSet = New DataSet()
        Dim dt As DataTable = New DataTable()
        Dim dr As DataRow

        dt.Columns.Add("Band", Type.GetType("System.String"))
        dt.Columns.Add("DXCC", Type.GetType("System.Int32"))
        dsBar.Tables.Add(dt)

        dr = dsBar.Tables(0).NewRow()
        dr(0) = "160M" : dr(1) = DataGridView3.Rows(1).Cells(1).Value : dsBar.Tables(0).Rows.Add(dr)
        dr = dsBar.Tables(0).NewRow()
        dr(0) = "80M" : dr(1) = DataGridView3.Rows(1).Cells(2).Value : dsBar.Tables(0).Rows.Add(dr)
        dr = dsBar.Tables(0).NewRow()
        dr(0) = "40M" : dr(1) = DataGridView3.Rows(1).Cells(3).Value : dsBar.Tables(0).Rows.Add(dr)
        dr = dsBar.Tables(0).NewRow()
        dr(0) = "30M" : dr(1) = DataGridView3.Rows(1).Cells(4).Value : dsBar.Tables(0).Rows.Add(dr)
        dr = dsBar.Tables(0).NewRow()
        dr(0) = "20M" : dr(1) = DataGridView3.Rows(1).Cells(5).Value : dsBar.Tables(0).Rows.Add(dr)
        dr = dsBar.Tables(0).NewRow()
        dr(0) = "17M" : dr(1) = DataGridView3.Rows(1).Cells(6).Value : dsBar.Tables(0).Rows.Add(dr)
        dr = dsBar.Tables(0).NewRow()
        dr(0) = "15M" : dr(1) = DataGridView3.Rows(1).Cells(7).Value : dsBar.Tables(0).Rows.Add(dr)
        dr = dsBar.Tables(0).NewRow()
        dr(0) = "12M" : dr(1) = DataGridView3.Rows(1).Cells(8).Value : dsBar.Tables(0).Rows.Add(dr)
        dr = dsBar.Tables(0).NewRow()
        dr(0) = "10M" : dr(1) = DataGridView3.Rows(1).Cells(9).Value : dsBar.Tables(0).Rows.Add(dr)
        dr = dsBar.Tables(0).NewRow()
        dr(0) = "6M" : dr(1) = DataGridView3.Rows(1).Cells(10).Value : dsBar.Tables(0).Rows.Add(dr)
        dr = dsBar.Tables(0).NewRow()
        dr(0) = "Other" : dr(1) = DataGridView3.Rows(1).Cells(11).Value : dsBar.Tables(0).Rows.Add(dr)
        dr = dsBar.Tables(0).NewRow()
        ' The All total is plotted as one more column beside the bands, on the same Y scale as the
        ' individual bands.
        dr(0) = "All" : dr(1) = DataGridView3.Rows(1).Cells(12).Value : dsBar.Tables(0).Rows.Add(dr)
        Return dsBar
    End Function
    'chart3

    Private Sub Chart_3()
        ' Rebuilds the third chart from grid row 2. It follows the same steps as Chart_2 but uses
        ' a fixed Y scale.
        Chart3.Series.Clear()
        Dim ds As DataSet = GetData3()
        Chart3.DataSource = ds
        For i = 1 To ds.Tables(0).Columns.Count - 1
            Dim seriesname As String
            seriesname = ds.Tables(0).Columns(i).ColumnName
            Chart3.Series.Add(seriesname)
            Chart3.Series(seriesname).ChartType = (DataVisualization.Charting.SeriesChartType.Column)
            Chart3.Series(seriesname).XValueMember = ds.Tables(0).Columns(0).ColumnName.ToString()
            Chart3.ChartAreas(0).AxisY.MajorGrid.Enabled = True
            Chart3.Series(seriesname).YValueMembers = seriesname
            Chart3.ChartAreas(0).AxisX.MajorGrid.Enabled = False
        Next
        Chart3.Series(0).Color = My.Settings.chartColor
        Chart3.Series(0)("DrawingStyle") = "Cylinder"

        With Chart3.ChartAreas(0).AxisX
            .Interval = 1
            .IsLabelAutoFit = True
            .LabelAutoFitStyle = DataVisualization.Charting.LabelAutoFitStyles.DecreaseFont Or DataVisualization.Charting.LabelAutoFitStyles.IncreaseFont

            .LabelAutoFitMaxFontSize = 10
            .LabelAutoFitMinFontSize = 8

            .TitleFont = New Font("Arial", 10, FontStyle.Regular)

        End With

        With Chart3.ChartAreas(0).AxisY
            ' With both Interval and Maximum at 40, the axis runs from 0 to 40 with labels only at
            ' 0 and 40. A value of 32 fills 80% of the plot height. Values above 40 are not
            ' rescaled into view.
            .Interval = 40
            .Maximum = 40
            .IsLabelAutoFit = True
            .LabelAutoFitStyle = DataVisualization.Charting.LabelAutoFitStyles.DecreaseFont Or DataVisualization.Charting.LabelAutoFitStyles.IncreaseFont

            .LabelAutoFitMaxFontSize = 10
            .LabelAutoFitMinFontSize = 8

            .TitleFont = New Font("Arial", 10, FontStyle.Regular)

        End With

        ' Requires an existing Titles(0) on Chart3, as Chart2 does.
        Chart3.Titles(0).Text = "WAZ worked in this year " & selectYear & "  mode:" & selectMode

        If ShowDataLabelToolStripMenuItem1.Checked = True Then
            Chart3.Series(0).Label = "#VALY"
            Chart3.Series(0).LabelForeColor = Color.White

        Else
            Chart3.Series(0).Label = ""
            Chart3.Series(0).LabelForeColor = Color.Black

        End If
        GrayBackcolor_Chart()
        Chart3.DataBind()

    End Sub

    ''' <summary>
    ''' Reads grid row 2, cells 1 to 12, into the same Band/count layout as GetData2, with the count
    ''' column named "WAZ".
    ''' </summary>
    Private Function GetData3() As DataSet
        Dim dsBar As DataSet = New DataSet()
        Dim dt As DataTable = New DataTable()
        Dim dr As DataRow

        dt.Columns.Add("Band", Type.GetType("System.String"))
        dt.Columns.Add("WAZ", Type.GetType("System.Int32"))
        dsBar.Tables.Add(dt)

        dr = dsBar.Tables(0).NewRow()
        dr(0) = "160M" : dr(1) = DataGridView3.Rows(2).Cells(1).Value : dsBar.Tables(0).Rows.Add(dr)
        dr = dsBar.Tables(0).NewRow()
        dr(0) = "80M" : dr(1) = DataGridView3.Rows(2).Cells(2).Value : dsBar.Tables(0).Rows.Add(dr)
        dr = dsBar.Tables(0).NewRow()
        dr(0) = "40M" : dr(1) = DataGridView3.Rows(2).Cells(3).Value : dsBar.Tables(0).Rows.Add(dr)
        dr = dsBar.Tables(0).NewRow()
        dr(0) = "30M" : dr(1) = DataGridView3.Rows(2).Cells(4).Value : dsBar.Tables(0).Rows.Add(dr)
        dr = dsBar.Tables(0).NewRow()
        dr(0) = "20M" : dr(1) = DataGridView3.Rows(2).Cells(5).Value : dsBar.Tables(0).Rows.Add(dr)
        dr = dsBar.Tables(0).NewRow()
        dr(0) = "17M" : dr(1) = DataGridView3.Rows(2).Cells(6).Value : dsBar.Tables(0).Rows.Add(dr)
        dr = dsBar.Tables(0).NewRow()
        dr(0) = "15M" : dr(1) = DataGridView3.Rows(2).Cells(7).Value : dsBar.Tables(0).Rows.Add(dr)
        dr = dsBar.Tables(0).NewRow()
        dr(0) = "12M" : dr(1) = DataGridView3.Rows(2).Cells(8).Value : dsBar.Tables(0).Rows.Add(dr)
        dr = dsBar.Tables(0).NewRow()
        dr(0) = "10M" : dr(1) = DataGridView3.Rows(2).Cells(9).Value : dsBar.Tables(0).Rows.Add(dr)
        dr = dsBar.Tables(0).NewRow()
        dr(0) = "6M" : dr(1) = DataGridView3.Rows(2).Cells(10).Value : dsBar.Tables(0).Rows.Add(dr)
        dr = dsBar.Tables(0).NewRow()
        dr(0) = "Other" : dr(1) = DataGridView3.Rows(2).Cells(11).Value : dsBar.Tables(0).Rows.Add(dr)
        dr = dsBar.Tables(0).NewRow()
        dr(0) = "All" : dr(1) = DataGridView3.Rows(2).Cells(12).Value : dsBar.Tables(0).Rows.Add(dr)
        Return dsBar
    End Function
    'chart4

    Private Sub Chart_4()
        ' Rebuilds the fourth chart from grid row 3. It follows the same steps as Chart_3, with a
        ' fixed scale of 0 to 50.
        Chart4.Series.Clear()
        Dim ds As DataSet = GetData4()
        Chart4.DataSource = ds
        For i = 1 To ds.Tables(0).Columns.Count - 1
            Dim seriesname As String
            seriesname = ds.Tables(0).Columns(i).ColumnName
            Chart4.Series.Add(seriesname)
            Chart4.Series(seriesname).ChartType = (DataVisualization.Charting.SeriesChartType.Column)
            Chart4.Series(seriesname).XValueMember = ds.Tables(0).Columns(0).ColumnName.ToString()
            Chart4.ChartAreas(0).AxisY.MajorGrid.Enabled = True
            Chart4.Series(seriesname).YValueMembers = seriesname
            Chart4.ChartAreas(0).AxisX.MajorGrid.Enabled = False
        Next
        Chart4.Series(0).Color = My.Settings.chartColor
        Chart4.Series(0)("DrawingStyle") = "Cylinder"

        With Chart4.ChartAreas(0).AxisX
            .Interval = 1
            .IsLabelAutoFit = True
            .LabelAutoFitStyle = DataVisualization.Charting.LabelAutoFitStyles.DecreaseFont Or DataVisualization.Charting.LabelAutoFitStyles.IncreaseFont

            .LabelAutoFitMaxFontSize = 10
            .LabelAutoFitMinFontSize = 8

            .TitleFont = New Font("Arial", 10, FontStyle.Regular)

        End With

        With Chart4.ChartAreas(0).AxisY
            ' Interval and Maximum are both 50, so only 0 and 50 are labelled. A value of 25
            ' reaches half the height, and anything above 50 is not rescaled into view.
            .Interval = 50
            .Maximum = 50
            .IsLabelAutoFit = True
            .LabelAutoFitStyle = DataVisualization.Charting.LabelAutoFitStyles.DecreaseFont Or DataVisualization.Charting.LabelAutoFitStyles.IncreaseFont

            .LabelAutoFitMaxFontSize = 10
            .LabelAutoFitMinFontSize = 8

            .TitleFont = New Font("Arial", 10, FontStyle.Regular)

        End With

        ' Requires an existing Titles(0) on Chart4.
        Chart4.Titles(0).Text = "WAS worked in this year " & selectYear & "  mode:" & selectMode

        If ShowDataLabelToolStripMenuItem1.Checked = True Then
            Chart4.Series(0).Label = "#VALY"
            Chart4.Series(0).LabelForeColor = Color.White

        Else
            Chart4.Series(0).Label = ""
            Chart4.Series(0).LabelForeColor = Color.Black

        End If
        GrayBackcolor_Chart()
        Chart4.DataBind()

    End Sub

    ''' <summary>
    ''' Reads grid row 3, cells 1 to 12, into the Band/count layout, with the count column named
    ''' "WAS". Row 3 must exist in DataGridView3.
    ''' </summary>
    Private Function GetData4() As DataSet
        Dim dsBar As DataSet = New DataSet()
        Dim dt As DataTable = New DataTable()
        Dim dr As DataRow

        dt.Columns.Add("Band", Type.GetType("System.String"))
        dt.Columns.Add("WAS", Type.GetType("System.Int32"))
        dsBar.Tables.Add(dt)

        dr = dsBar.Tables(0).NewRow()
        dr(0) = "160M" : dr(1) = DataGridView3.Rows(3).Cells(1).Value : dsBar.Tables(0).Rows.Add(dr)
        dr = dsBar.Tables(0).NewRow()
        dr(0) = "80M" : dr(1) = DataGridView3.Rows(3).Cells(2).Value : dsBar.Tables(0).Rows.Add(dr)
        dr = dsBar.Tables(0).NewRow()
        dr(0) = "40M" : dr(1) = DataGridView3.Rows(3).Cells(3).Value : dsBar.Tables(0).Rows.Add(dr)
        dr = dsBar.Tables(0).NewRow()
        dr(0) = "30M" : dr(1) = DataGridView3.Rows(3).Cells(4).Value : dsBar.Tables(0).Rows.Add(dr)
        dr = dsBar.Tables(0).NewRow()
        dr(0) = "20M" : dr(1) = DataGridView3.Rows(3).Cells(5).Value : dsBar.Tables(0).Rows.Add(dr)
        dr = dsBar.Tables(0).NewRow()
        dr(0) = "17M" : dr(1) = DataGridView3.Rows(3).Cells(6).Value : dsBar.Tables(0).Rows.Add(dr)
        dr = dsBar.Tables(0).NewRow()
        dr(0) = "15M" : dr(1) = DataGridView3.Rows(3).Cells(7).Value : dsBar.Tables(0).Rows.Add(dr)
        dr = dsBar.Tables(0).NewRow()
        dr(0) = "12M" : dr(1) = DataGridView3.Rows(3).Cells(8).Value : dsBar.Tables(0).Rows.Add(dr)
        dr = dsBar.Tables(0).NewRow()
        dr(0) = "10M" : dr(1) = DataGridView3.Rows(3).Cells(9).Value : dsBar.Tables(0).Rows.Add(dr)
        dr = dsBar.Tables(0).NewRow()
        dr(0) = "6M" : dr(1) = DataGridView3.Rows(3).Cells(10).Value : dsBar.Tables(0).Rows.Add(dr)
        dr = dsBar.Tables(0).NewRow()
        dr(0) = "Other" : dr(1) = DataGridView3.Rows(3).Cells(11).Value : dsBar.Tables(0).Rows.Add(dr)
        dr = dsBar.Tables(0).NewRow()
        dr(0) = "All" : dr(1) = DataGridView3.Rows(3).Cells(12).Value : dsBar.Tables(0).Rows.Add(dr)
        Return dsBar
    End Function


End Class
