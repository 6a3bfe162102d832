' Builds the summary charts and their data tables for the selected year, and handles the grid,
' chart, combo and radio-button events around them. Each chart method clears its series and asks a
' matching GetData method for a one-table DataSet. It makes column 0 the X value and each later
' column one series, then binds and styles the axes; ChartColor2 and ChartColor5 apply the palette
' named in CmbPelletsMode to Chart2 and ChartQSOyear. The tables are copied from form state:
' DataGridTotal row 12, DataGridView3 row 0, every DataGridView4 row and the per-band total
' fields. strThisYear is shared state: it is set when a year is committed and read for the axis
' titles and the single row of GetData2. The four radio handlers leave one of Chart1 to Chart4
' visible.
Option Explicit On
Option Infer Off
Imports System
Imports System.Data
Imports System.Data.OleDb
Imports System.EventArgs
Imports System.Windows.Forms
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Linq
Imports System.Drawing
Imports System.Net.WebRequestMethods
Imports Chilkat
Imports System.Data.SQLite
Imports GMap.NET.WindowsForms.Markers
Imports GMap.NET

Partial Public Class Form1Summary
    Inherits System.Windows.Forms.Form

    Private Sub ChartColor2()
        ' Matches the combo text exactly, case included; any other text matches no Case, so the
        ' palette stays as it was but ApplyPaletteColors still runs below.
        Select Case CmbPelletsMode.Text
            Case "Berry"
                Chart2.Palette = DataVisualization.Charting.ChartColorPalette.Berry
            Case "Bright"
                Chart2.Palette = DataVisualization.Charting.ChartColorPalette.Bright
            Case "BrightPastel"
                Chart2.Palette = DataVisualization.Charting.ChartColorPalette.BrightPastel
            Case "Chocolate"
                Chart2.Palette = DataVisualization.Charting.ChartColorPalette.Chocolate
            Case "EarthTones"
                Chart2.Palette = DataVisualization.Charting.ChartColorPalette.EarthTones
            Case "Excel"
                Chart2.Palette = DataVisualization.Charting.ChartColorPalette.Excel
            Case "Fire"
                Chart2.Palette = DataVisualization.Charting.ChartColorPalette.Fire
            Case "Grayscale"
                Chart2.Palette = DataVisualization.Charting.ChartColorPalette.Grayscale
            Case "Light"
                Chart2.Palette = DataVisualization.Charting.ChartColorPalette.Light
            Case "Pastel"
                Chart2.Palette = DataVisualization.Charting.ChartColorPalette.Pastel
            Case "SeaGreen"
                Chart2.Palette = DataVisualization.Charting.ChartColorPalette.SeaGreen
            Case "SemiTransparent"
                Chart2.Palette = DataVisualization.Charting.ChartColorPalette.SemiTransparent
        End Select
        ' Pushes the palette colours onto the existing series and points now, so a palette change
        ' shows up without rebinding the data.
        Chart2.ApplyPaletteColors()
    End Sub
    ''' <summary>
    ''' Returns a one-row table: the year as text, followed by seven Int32 counts taken from the row
    ''' at index 12 of DataGridTotal, the same row CellClick refuses to select.
    ''' </summary>
    Private Function GetData2() As DataSet
        ' Create new DataSet.
        Dim dataSet As New System.Data.DataSet()

        ' Create new DataTable.
        Dim table As New System.Data.DataTable()

        ' Column order must match the cell order below: Cells(0) goes to CW, Cells(1) to FT4, and
        ' so on up to Cells(6) going to Others.
        Dim col1, col2, col3, col4, col5, col6, col7, col8 As DataColumn
        ' Create first column and add to the DataTable.
        col1 = New DataColumn()
        col1.DataType = System.Type.GetType("System.String")
        col1.ColumnName = "Year"
        table.Columns.Add(col1)

        col2 = New DataColumn()
        col2.DataType = System.Type.GetType("System.Int32")
        col2.ColumnName = "CW"
        table.Columns.Add(col2)

        col3 = New DataColumn()
        col3.DataType = System.Type.GetType("System.Int32")
        col3.ColumnName = "FT4"
        table.Columns.Add(col3)

        col4 = New DataColumn()
        col4.DataType = System.Type.GetType("System.Int32")
        col4.ColumnName = "FT8"
        table.Columns.Add(col4)

        col5 = New DataColumn()
        col5.DataType = System.Type.GetType("System.Int32")
        col5.ColumnName = "PSK31"
        table.Columns.Add(col5)

        col6 = New DataColumn()
        col6.DataType = System.Type.GetType("System.Int32")
        col6.ColumnName = "RTTY"
        table.Columns.Add(col6)

        col7 = New DataColumn()
        col7.DataType = System.Type.GetType("System.Int32")
        col7.ColumnName = "SSB"
        table.Columns.Add(col7)

        col8 = New DataColumn()
        col8.DataType = System.Type.GetType("System.Int32")
        col8.ColumnName = "Others"
        table.Columns.Add(col8)

        ' Add table to DataSet.
        dataSet.Tables.Add(table)

        ' Create first row.
        Dim row As System.Data.DataRow
        ' The new row is only detached until Rows.Add, so every field is filled first; a cell
        ' value that cannot convert to Int32 makes the assignment throw.
        row = dataSet.Tables(0).NewRow()
        row(0) = strThisYear
        ' Reads cells 0 to 6 of grid row 12 and shifts each one column right, since column 0 of
        ' this table holds the year.
        row(1) = DataGridTotal.Rows(12).Cells(0).Value
        row(2) = DataGridTotal.Rows(12).Cells(1).Value
        row(3) = DataGridTotal.Rows(12).Cells(2).Value
        row(4) = DataGridTotal.Rows(12).Cells(3).Value
        row(5) = DataGridTotal.Rows(12).Cells(4).Value
        row(6) = DataGridTotal.Rows(12).Cells(5).Value
        row(7) = DataGridTotal.Rows(12).Cells(6).Value

        ' Add the row to the DataSet.
        dataSet.Tables(0).Rows.Add(row)

        Return dataSet
    End Function

    ''' <summary>
    ''' Keeps the selection only on rows that hold data: header clicks, row 12 and rows past the end
    ''' of DT1 are deselected.
    ''' </summary>
    Private Sub DataGridView1_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridTotal.CellClick
        ' A RowIndex of -1 means the column header was clicked, so there is no data row to keep
        ' selected.
        If e.RowIndex < 0 Then
            DataGridTotal.ClearSelection()
            Exit Sub
        End If
        If e.RowIndex = 12 Then
            DataGridTotal.ClearSelection()
            Exit Sub
        End If

        ' Stores the clicked row in the shared posMonth field; this value is taken from
        ' CurrentCell rather than from e.RowIndex.
        posMonth = DataGridTotal.CurrentCell.RowIndex
        ' Example: if DT1 has 5 rows, clicking row 7 gives 7 > 4 and 7 < 12, so the selection is
        ' cleared; clicking row 3 keeps it, with posMonth left at 3.
        If posMonth > DT1.Rows.Count - 1 And posMonth < 12 Then
            DataGridTotal.ClearSelection()
            Exit Sub
        End If
    End Sub

    Private Sub Chart1_GetToolTipText(sender As Object, e As ToolTipEventArgs) Handles Chart1.GetToolTipText
        ' Only data points get a custom tooltip; axes, legend and other elements keep the default
        ' text.
        If e.HitTestResult.ChartElementType = ChartElementType.DataPoint Then
            Dim i As Integer = e.HitTestResult.PointIndex
            Dim dp As DataVisualization.Charting.DataPoint = e.HitTestResult.Series.Points(i)
            ' Example: series "QSOs", point label "EU" and Y value 42 give "QSOs(EU) : 42".
            e.Text = String.Format("{0}({1}) : {2}", e.HitTestResult.Series.Name, dp.AxisLabel, dp.YValues(0))
        End If
    End Sub

    Private Sub Chart2_GetToolTipText(sender As Object, e As ToolTipEventArgs) Handles Chart2.GetToolTipText
        If e.HitTestResult.ChartElementType = ChartElementType.DataPoint Then
            Dim i As Integer = e.HitTestResult.PointIndex
            Dim dp As DataVisualization.Charting.DataPoint = e.HitTestResult.Series.Points(i)
            ' Same format as the Chart1 tooltip, so both charts read alike on hover.
            e.Text = String.Format("{0}({1}) : {2}", e.HitTestResult.Series.Name, dp.AxisLabel, dp.YValues(0))
        End If
    End Sub

    Private Sub OpenADIFFileToolStripMenuItem_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub ComboBox1_TextChanged(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Runs only when the user commits a new year in CmbSelectyear, not on every text change.
    ''' </summary>
    Private Sub ComboBox1_Selectonchangecommitted(sender As Object, e As EventArgs) Handles CmbSelectyear.SelectionChangeCommitted
        ' The old results are cleared before anything is read, so the new year's data is not added
        ' on top of the previous year's.
        ClearTable()

        ' strThisYear must be set before ReadADIF, because the chart titles and GetData2 read it
        ' afterwards.
        strThisYear = CmbSelectyear.Text
        ReadADIF()

        ' Takes focus away from the year combo box once the new data is loaded.
        Me.ActiveControl = Nothing
    End Sub

    Private Sub DataGridView2_CellMouseUp(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DataGridMode.CellMouseUp
        ' Clears the selection on mouse-up, so no selection highlight stays on this grid after a
        ' click.
        DataGridMode.ClearSelection()
    End Sub

    Private Sub DataGridView3_CellMouseUp(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DataGridView3.CellMouseUp
        DataGridView3.ClearSelection()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Chart_3 runs before Show, so Chart3 is filled before the continent form appears.
        Form2QSocontinent.Text = "QSOs by continent"
        Chart_3()
        Form2QSocontinent.Show()
        ' Stays disabled after one click; nothing in these handlers turns it back on.
        Button1.Enabled = False
    End Sub

    '''''''''''''  Qso by continent '''''''''''
    Private Sub Chart_3()
        ' Clearing first is needed because Series.Add with a name that already exists throws;
        ' without it, a second call would fail on "QSOs".
        Chart3.Series.Clear()
        Dim ds As DataSet = GetData3()

        Chart3.DataSource = ds

        Dim num As Integer
        Dim s As String
        ' Column 0 holds the X labels, so the series loop starts at 1; GetData3 has two columns,
        ' which gives exactly one series named "QSOs".
        Dim q As Integer = ds.Tables(0).Columns.Count - 1
        For num = 1 To q
            s = ds.Tables.Item(0).Columns(num).ColumnName
            Chart3.Series.Add(s)
            Chart3.Series(s).ChartType = DataVisualization.Charting.SeriesChartType.Bar
            ' Every series uses column 0 ("Continent") for X and the column of its own name for Y.
            Chart3.Series(s).XValueMember = ds.Tables.Item(0).Columns(0).ColumnName.ToString
            Chart3.ChartAreas(0).AxisY.MajorGrid.Enabled = True
            Chart3.ChartAreas(0).AxisX.Title = "Year: " & strThisYear
            Chart3.Series(s).YValueMembers = s
            Chart3.ChartAreas(0).AxisX.MajorGrid.Enabled = False
        Next

        ' Only the first series gets value labels and the cylinder look; with a single series that
        ' covers the whole chart.
        Chart3.Series(0).Label = "#VALY"
        Chart3.Series(0)("DrawingStyle") = "Cylinder"
        ' Get a reference for the Labels for X Axis.
        With Chart3.ChartAreas(0).AxisX
            ' Set tick verticals visibility and interval.
            .Interval = 1 ' One tick vertical for Each point.

            ' Allow labels to fit.
            .IsLabelAutoFit = True
            ' Lets the label font grow or shrink between the 6 and 10 point limits set below, so
            ' all seven continent names fit.
            .LabelAutoFitStyle = LabelAutoFitStyles.IncreaseFont Or LabelAutoFitStyles.DecreaseFont

            ' Specify maximum and minimum font size.
            .LabelAutoFitMaxFontSize = 10
            .LabelAutoFitMinFontSize = 6

            ' Specify Font for Axis Title.
            .TitleFont = New Font("Arial", 10.0!, FontStyle.Regular)
            .TitleForeColor = Color.Blue
        End With

        ' Data bind to the selected data source.
        Chart3.DataBind()
    End Sub
    ''' <summary>
    ''' Builds seven rows in a fixed order: the first label is read from the grid header, the other
    ''' six are literal codes, and each count comes from row 0 of DataGridView3.
    ''' </summary>
    Private Function GetData3() As DataSet

        ' Create new DataSet.
        Dim dataSet As New System.Data.DataSet()

        ' Create new DataTable.
        Dim table As New System.Data.DataTable()

        Dim col1, col2 As DataColumn
        ' Create first column and add to the DataTable.
        col1 = New DataColumn()
        col1.DataType = System.Type.GetType("System.String")
        col1.ColumnName = "Continent"
        table.Columns.Add(col1)

        col2 = New DataColumn()
        col2.DataType = System.Type.GetType("System.Int32")
        col2.ColumnName = "QSOs"
        table.Columns.Add(col2)

        ' Add table to DataSet.
        dataSet.Tables.Add(table)

        ' Create first row.
        Dim row As System.Data.DataRow
        row = dataSet.Tables(0).NewRow()
        ' The first continent name is read from the header of grid column 1 instead of being
        ' hard-coded; the later labels assume grid columns 2 to 7 follow the order AS, EU, NA, OC,
        ' SA, AN.
        row(0) = DataGridView3.Columns(1).HeaderText
        row(1) = DataGridView3.Rows(0).Cells(1).Value
        ' Add the row to the DataSet.
        dataSet.Tables(0).Rows.Add(row)
        ' Create next row and add to DataSet.
        row = dataSet.Tables(0).NewRow()
        row(0) = "AS"
        ' Example: Cells(2) gives the AS count, and each later row moves one cell right, up to
        ' Cells(7) for AN.
        row(1) = DataGridView3.Rows(0).Cells(2).Value
        dataSet.Tables(0).Rows.Add(row)
        row = dataSet.Tables(0).NewRow()
        row(0) = "EU"
        row(1) = DataGridView3.Rows(0).Cells(3).Value
        dataSet.Tables(0).Rows.Add(row)
        row = dataSet.Tables(0).NewRow()
        row(0) = "NA"
        row(1) = DataGridView3.Rows(0).Cells(4).Value
        dataSet.Tables(0).Rows.Add(row)
        row = dataSet.Tables(0).NewRow()
        row(0) = "OC"
        row(1) = DataGridView3.Rows(0).Cells(5).Value
        dataSet.Tables(0).Rows.Add(row)
        row = dataSet.Tables(0).NewRow()
        row(0) = "SA"
        row(1) = DataGridView3.Rows(0).Cells(6).Value
        dataSet.Tables(0).Rows.Add(row)
        row = dataSet.Tables(0).NewRow()
        row(0) = "AN"
        row(1) = DataGridView3.Rows(0).Cells(7).Value
        dataSet.Tables(0).Rows.Add(row)

        Return dataSet
    End Function

    ''' <summary>
    ''' Same construction as Chart_3, but with vertical Column bars over GetData4's eleven band rows
    ''' and a 8 to 10 point label range.
    ''' </summary>
    Private Sub Chart_4()
        Chart4.Series.Clear()
        Dim ds As DataSet = GetData4()

        Chart4.DataSource = ds

        Dim num As Integer
        Dim s As String
        ' GetData4 has two columns, so this loop also creates a single series named "QSOs".
        Dim q As Integer = ds.Tables(0).Columns.Count - 1
        For num = 1 To q
            s = ds.Tables.Item(0).Columns(num).ColumnName
            Chart4.Series.Add(s)
            Chart4.Series(s).ChartType = DataVisualization.Charting.SeriesChartType.Column
            Chart4.Series(s).XValueMember = ds.Tables.Item(0).Columns(0).ColumnName.ToString
            Chart4.ChartAreas(0).AxisY.MajorGrid.Enabled = True
            Chart4.ChartAreas(0).AxisX.Title = "Year: " & strThisYear
            Chart4.Series(s).YValueMembers = s
            Chart4.ChartAreas(0).AxisX.MajorGrid.Enabled = False
        Next

        Chart4.Series(0).Label = "#VALY"
        Chart4.Series(0)("DrawingStyle") = "Cylinder"
        ' Get a reference for the Labels for X Axis.
        With Chart4.ChartAreas(0).AxisX
            ' Set tick verticals visibility and interval.
            .Interval = 1 ' One tick vertical for Each point.

            ' Allow labels to fit.
            .IsLabelAutoFit = True
            .LabelAutoFitStyle = LabelAutoFitStyles.IncreaseFont Or LabelAutoFitStyles.DecreaseFont

            ' Specify maximum and minimum font size.
            .LabelAutoFitMaxFontSize = 10
            ' The minimum label size is 8 here, not 6 as in Chart_3.
            .LabelAutoFitMinFontSize = 8

            ' Specify Font for Axis Title.
            .TitleFont = New Font("Arial", 10.0!, FontStyle.Regular)
            .TitleForeColor = Color.Blue
        End With

        ' Data bind to the selected data source.
        Chart4.DataBind()
    End Sub
    ''' <summary>
    ''' Returns eleven rows in the order the bars appear from left to right; the band names are
    ''' fixed text, and each count is the current value of the matching total field.
    ''' </summary>
    Private Function GetData4() As DataSet

        ' Create new DataSet.
        Dim dataSet As New System.Data.DataSet()

        ' Create new DataTable.
        Dim table As New System.Data.DataTable()

        Dim col1, col2 As DataColumn
        ' Create first column and add to the DataTable.
        col1 = New DataColumn()
        col1.DataType = System.Type.GetType("System.String")
        col1.ColumnName = "Band"
        table.Columns.Add(col1)

        col2 = New DataColumn()
        col2.DataType = System.Type.GetType("System.Int32")
        col2.ColumnName = "QSOs"
        table.Columns.Add(col2)

        ' Add table to DataSet.
        dataSet.Tables.Add(table)

        ' Create first row.
        Dim row As System.Data.DataRow
        row = dataSet.Tables(0).NewRow()
        row(0) = "160"
        row(1) = total160
        ' Add the row to the DataSet.
        dataSet.Tables(0).Rows.Add(row)
        ' Create next row and add to DataSet.
        row = dataSet.Tables(0).NewRow()
        row(0) = "80"
        row(1) = total80
        dataSet.Tables(0).Rows.Add(row)
        row = dataSet.Tables(0).NewRow()
        row(0) = "40"
        row(1) = total40
        dataSet.Tables(0).Rows.Add(row)
        row = dataSet.Tables(0).NewRow()
        row(0) = "30"
        row(1) = total30
        dataSet.Tables(0).Rows.Add(row)
        row = dataSet.Tables(0).NewRow()
        row(0) = "20"
        row(1) = total20
        dataSet.Tables(0).Rows.Add(row)
        row = dataSet.Tables(0).NewRow()
        row(0) = "17"
        row(1) = total17
        dataSet.Tables(0).Rows.Add(row)
        row = dataSet.Tables(0).NewRow()
        row(0) = "15"
        row(1) = total15
        dataSet.Tables(0).Rows.Add(row)
        row = dataSet.Tables(0).NewRow()
        row(0) = "12"
        row(1) = total12
        dataSet.Tables(0).Rows.Add(row)
        row = dataSet.Tables(0).NewRow()
        row(0) = "10"
        row(1) = total10
        dataSet.Tables(0).Rows.Add(row)
        row = dataSet.Tables(0).NewRow()
        row(0) = "6"
        row(1) = total6
        dataSet.Tables(0).Rows.Add(row)
        row = dataSet.Tables(0).NewRow()
        ' The "+" row takes totalOther, so it is drawn last, after the "6" row.
        row(0) = "+"
        row(1) = totalOther
        dataSet.Tables(0).Rows.Add(row)

        Return dataSet
    End Function

    ''' <summary>
    ''' Closes each of the six secondary forms when this form closes, so none of them is left open.
    ''' </summary>
    Private Sub Form1_Closed(sender As Object, e As EventArgs) Handles Me.Closed
        Form2QSocontinent.Close()
        Form4QSoyear.Close()
        Form5QSoDxcc.Close()
        Form6WazWas.Close()
        Form7Cumulative.Close()
        Form8AllTime.Close()
    End Sub

    ''' <summary>
    ''' CheckedChanged fires for the button being unchecked as well as for the one being checked,
    ''' and no handler tests Checked, so the chart left visible is the one whose handler runs last.
    ''' </summary>
    Private Sub RadioButtonContYear_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButtonContYear.CheckedChanged
        Chart3.Visible = True
        Chart1.Visible = False
        Chart2.Visible = False
        Chart4.Visible = False
    End Sub

    Private Sub RadioButton1_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton1.CheckedChanged
        Chart1.Visible = True
        Chart2.Visible = False
        Chart3.Visible = False
        Chart4.Visible = False
    End Sub

    Private Sub RadioButton3_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton3.CheckedChanged
        Chart2.Visible = True
        Chart1.Visible = False
        Chart3.Visible = False
        Chart4.Visible = False
    End Sub

    Private Sub RadioButton4_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton4.CheckedChanged
        Chart4.Visible = True
        Chart1.Visible = False
        Chart2.Visible = False
        Chart3.Visible = False
    End Sub

    ''' <summary>
    ''' Fills ChartQSOyear on Form4QSoyear with one stacked-column series per mode column, taking
    ''' one X point from each DataGridView4 row.
    ''' </summary>
    Private Sub Chart_5()
        Form4QSoyear.ChartQSOyear.Series.Clear()
        Dim ds As DataSet = GetData_5()

        Form4QSoyear.ChartQSOyear.DataSource = ds

        Dim num As Integer

        Dim s As String
        ' Columns 1 to 7 of GetData_5 become seven series stacked on each Year value.
        Dim q As Integer = ds.Tables(0).Columns.Count - 1
        For num = 1 To q
            s = ds.Tables.Item(0).Columns(num).ColumnName

            Form4QSoyear.ChartQSOyear.Series.Add(s)
            Form4QSoyear.ChartQSOyear.Series(s).ChartType = DataVisualization.Charting.SeriesChartType.StackedColumn
            ' An empty Label turns off the per-point value labels, which would crowd the stacked
            ' segments.
            Form4QSoyear.ChartQSOyear.Series(s).Label = ""
            Form4QSoyear.ChartQSOyear.Series(s).Font = New Font("Arial", 8.0!, FontStyle.Bold)
            Form4QSoyear.ChartQSOyear.Series(s).XValueMember = ds.Tables.Item(0).Columns(0).ColumnName.ToString
            Form4QSoyear.ChartQSOyear.ChartAreas(0).AxisX.MajorGrid.Enabled = False
            Form4QSoyear.ChartQSOyear.ChartAreas(0).AxisX.MinorGrid.Enabled = False
            Form4QSoyear.ChartQSOyear.Series(s).YValueMembers = s
        Next


        ' Data bind to the selected data source.
        Form4QSoyear.ChartQSOyear.DataBind()

        ' Get a reference for the Labels for X Axis.
        With Form4QSoyear.ChartQSOyear.ChartAreas(0).AxisX

            ' An interval of 5 puts a tick and label only at every fifth X position.
            .Interval = 5
            .IsLabelAutoFit = True
            .LabelAutoFitStyle = LabelAutoFitStyles.IncreaseFont Or LabelAutoFitStyles.DecreaseFont

            .LabelAutoFitMaxFontSize = 9
            .LabelAutoFitMinFontSize = 5

            ' Specify Font for Axis Title.
            .TitleFont = New Font("Arial", 10.0!, FontStyle.Bold)
            .TitleForeColor = Color.Black
        End With

        With Form4QSoyear.ChartQSOyear.ChartAreas(0).AxisY

            ' The primary and secondary Y axes both step by 1000, so their gridlines and labels
            ' line up.
            .Interval = 1000

            .LabelAutoFitMaxFontSize = 8
            .LabelAutoFitMinFontSize = 5

        End With

        With Form4QSoyear.ChartQSOyear.ChartAreas(0).AxisY2

            .Interval = 1000

            .LabelAutoFitMaxFontSize = 8
            .LabelAutoFitMinFontSize = 5

        End With

        ' The palette is applied last, after the series exist, so ApplyPaletteColors has series to
        ' colour.
        ChartColor5()

    End Sub

    ''' <summary>
    ''' Same palette mapping as ChartColor2, with the same combo box, but applied to ChartQSOyear on
    ''' Form4QSoyear.
    ''' </summary>
    Private Sub ChartColor5()
        Select Case CmbPelletsMode.Text
            Case "Berry"
                Form4QSoyear.ChartQSOyear.Palette = DataVisualization.Charting.ChartColorPalette.Berry
            Case "Bright"
                Form4QSoyear.ChartQSOyear.Palette = DataVisualization.Charting.ChartColorPalette.Bright
            Case "BrightPastel"
                Form4QSoyear.ChartQSOyear.Palette = DataVisualization.Charting.ChartColorPalette.BrightPastel
            Case "Chocolate"
                Form4QSoyear.ChartQSOyear.Palette = DataVisualization.Charting.ChartColorPalette.Chocolate
            Case "EarthTones"
                Form4QSoyear.ChartQSOyear.Palette = DataVisualization.Charting.ChartColorPalette.EarthTones
            Case "Excel"
                Form4QSoyear.ChartQSOyear.Palette = DataVisualization.Charting.ChartColorPalette.Excel
            Case "Fire"
                Form4QSoyear.ChartQSOyear.Palette = DataVisualization.Charting.ChartColorPalette.Fire
            Case "Grayscale"
                Form4QSoyear.ChartQSOyear.Palette = DataVisualization.Charting.ChartColorPalette.Grayscale
            Case "Light"
                Form4QSoyear.ChartQSOyear.Palette = DataVisualization.Charting.ChartColorPalette.Light
            Case "Pastel"
                Form4QSoyear.ChartQSOyear.Palette = DataVisualization.Charting.ChartColorPalette.Pastel
            Case "SeaGreen"
                Form4QSoyear.ChartQSOyear.Palette = DataVisualization.Charting.ChartColorPalette.SeaGreen
            Case "SemiTransparent"
                Form4QSoyear.ChartQSOyear.Palette = DataVisualization.Charting.ChartColorPalette.SemiTransparent
        End Select
        Form4QSoyear.ChartQSOyear.ApplyPaletteColors()
    End Sub
    ''' <summary>
    ''' Copies DataGridView4 one row at a time into an eight-column table; all columns, counts
    ''' included, are typed as String.
    ''' </summary>
    Private Function GetData_5() As DataSet

        ' Create new DataSet.
        Dim dataSet As New System.Data.DataSet()

        ' Create new DataTable.
        Dim table As New System.Data.DataTable()

        Dim col0, col1, col2, col3, col4, col5, col6, col7 As DataColumn
        ' Create first column and add to the DataTable.
        col0 = New DataColumn()
        col0.DataType = System.Type.GetType("System.String")
        col0.ColumnName = "Year"
        table.Columns.Add(col0)
        col1 = New DataColumn()
        col1.DataType = System.Type.GetType("System.String")
        col1.ColumnName = "CW"
        table.Columns.Add(col1)

        col2 = New DataColumn()
        col2.DataType = System.Type.GetType("System.String")
        col2.ColumnName = "FT4"
        table.Columns.Add(col2)

        col3 = New DataColumn()
        col3.DataType = System.Type.GetType("System.String")
        col3.ColumnName = "FT8"
        table.Columns.Add(col3)

        col4 = New DataColumn()
        col4.DataType = System.Type.GetType("System.String")
        col4.ColumnName = "PSK31"
        table.Columns.Add(col4)

        col5 = New DataColumn()
        col5.DataType = System.Type.GetType("System.String")
        col5.ColumnName = "RTTY"
        table.Columns.Add(col5)

        col6 = New DataColumn()
        col6.DataType = System.Type.GetType("System.String")
        col6.ColumnName = "SSB"
        table.Columns.Add(col6)

        col7 = New DataColumn()
        col7.DataType = System.Type.GetType("System.String")
        col7.ColumnName = "Others"
        table.Columns.Add(col7)

        ' Add table to DataSet.
        dataSet.Tables.Add(table)

        Dim row As System.Data.DataRow
        ' One table row per grid row; an empty grid gives an empty table and so a chart with no
        ' points.
        For i = 0 To DataGridView4.Rows.Count - 1
            row = dataSet.Tables(0).NewRow()
            ' Cells 0 to 7 are copied in place with no shift, so the grid's column order must
            ' match Year, CW, FT4, FT8, PSK31, RTTY, SSB, Others.
            row(0) = DataGridView4.Rows(CInt(i)).Cells(0).Value
            row(1) = DataGridView4.Rows(CInt(i)).Cells(1).Value
            row(2) = DataGridView4.Rows(CInt(i)).Cells(2).Value
            row(3) = DataGridView4.Rows(CInt(i)).Cells(3).Value
            row(4) = DataGridView4.Rows(CInt(i)).Cells(4).Value
            row(5) = DataGridView4.Rows(CInt(i)).Cells(5).Value
            row(6) = DataGridView4.Rows(CInt(i)).Cells(6).Value
            row(7) = DataGridView4.Rows(CInt(i)).Cells(7).Value
            ' Add the row to the DataSet.
            dataSet.Tables(0).Rows.Add(row)
        Next i

        Return dataSet
    End Function

End Class
