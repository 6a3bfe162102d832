' Builds per-year stacked-column charts from the QSO table DT for several menu items: QSOs by
' band, QSOs by continent and the number of distinct DXCC codes, plus a mode chart drawn from DT2.
' Each Check_ routine walks DT once, expects rows of the same year (column 0) to sit next to each
' other, and accumulates counts in form-level fields. At each change of year it writes one summary
' row into DT3, DT4 or DT6, then calls the matching Chart_ routine. For the band and continent
' charts, Chart_ gets a fresh DataSet copy from GetData_, adds one series per non-year column,
' binds, and sets the axes. The counters and tempYear2 are shared by all Check_ routines, so each
' one resets them before its loop.
Imports System.Data.OleDb
Imports system.IO
Imports System.Data.SQLite
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.Window
Imports System.Runtime.InteropServices

Partial Public Class Form1SummaryMAIN
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Draws the mode-by-year table DT2 on Form3QSObymodeyear. Series.Clear comes first because
    ''' Series.Add with a name that already exists throws, so a second call would fail without it.
    ''' The loop starts at column 1 because column 0 (Year) is the X value member of every series,
    ''' and each remaining column becomes one stacked layer named after the column.
    ''' </summary>
    Private Sub Chart_6()
        Form3QSObymodeyear.Chart1.Series.Clear()

        Dim ds As DataSet = GetData_6()
        Form3QSObymodeyear.Chart1.DataSource = ds

        Dim i As Integer
        For i = 1 To ds.Tables(0).Columns.Count - 1
            Dim seriesName As String = ds.Tables(0).Columns(i).ColumnName
            Form3QSObymodeyear.Chart1.Series.Add(seriesName)
            Form3QSObymodeyear.Chart1.Series(seriesName).ChartType = DataVisualization.Charting.SeriesChartType.StackedColumn
            Form3QSObymodeyear.Chart1.Series(seriesName).Label = ""
            Form3QSObymodeyear.Chart1.Series(seriesName).Font = New Font("Arial", 8, FontStyle.Bold)
            Form3QSObymodeyear.Chart1.Series(seriesName).XValueMember = ds.Tables(0).Columns(0).ColumnName.ToString()
            Form3QSObymodeyear.Chart1.ChartAreas(0).AxisX.MajorGrid.Enabled = False
            Form3QSObymodeyear.Chart1.ChartAreas(0).AxisX.MinorGrid.Enabled = False
            Form3QSObymodeyear.Chart1.Series(seriesName).YValueMembers = seriesName
        Next

        ' Binding happens after all series have their X and Y members set, so each series pulls
        ' its column from the DataSource in one pass.
        Form3QSObymodeyear.Chart1.DataBind()

        With Form3QSObymodeyear.Chart1.ChartAreas(0).AxisX
            ' Label spacing depends on the number of years. With 3 rows, every year gets a label.
            ' With 12 rows, a label appears every 5th category. DT2's count equals the bound
            ' table's row count because GetData_6 copies every row.
            If DT2.Rows.Count < 5 Then
                .Interval = 1
            Else
                .Interval = 5
            End If
            .IsLabelAutoFit = True 'se attivo chart non visualizza tutte le label...
            .LabelAutoFitStyle = DataVisualization.Charting.LabelAutoFitStyles.IncreaseFont _
  Or DataVisualization.Charting.LabelAutoFitStyles.DecreaseFont
            .LabelAutoFitMaxFontSize = 9
            .LabelAutoFitMinFontSize = 5
            .TitleFont = New Font("Arial", 10, FontStyle.Bold)
            .TitleForeColor = Color.Black
        End With

        With Form3QSObymodeyear.Chart1.ChartAreas(0).AxisY
            ' The Y step is fixed at 1000 QSOs whatever the totals are, so a chart whose tallest
            ' column is under 1000 shows only the zero line.
            .Interval = 1000
            .LabelAutoFitMaxFontSize = 8
            .LabelAutoFitMinFontSize = 5
        End With

        With Form3QSObymodeyear.Chart1.ChartAreas(0).AxisY2
            .Interval = 1000
            .LabelAutoFitMaxFontSize = 8
            .LabelAutoFitMinFontSize = 5
        End With

        GrayBackcolor_Chart()
    End Sub

    ''' <summary>
    ''' Copies the first eight columns of DT2 by position into a new table that has named, typed
    ''' columns. Year stays text and the seven mode counts are Int32, so a DT2 value that can't
    ''' convert to Int32 throws on assignment. An empty DT2 gives a table with columns but no rows.
    ''' DT2 itself is never modified.
    ''' </summary>
    Private Function GetData_6() As DataSet
        ' Create a DataSet to store the combined data
        Dim resultDataSet As New DataSet()

        ' Create a DataTable for the combined data
        Dim CombinedDataTable As New DataTable()

        ' Define columns for the combined DataTable
        CombinedDataTable.Columns.Add("Year", Type.GetType("System.String"))
        CombinedDataTable.Columns.Add("CW", Type.GetType("System.Int32"))
        CombinedDataTable.Columns.Add("FT4", Type.GetType("System.Int32"))
        CombinedDataTable.Columns.Add("FT8", Type.GetType("System.Int32"))
        CombinedDataTable.Columns.Add("PSK", Type.GetType("System.Int32"))
        CombinedDataTable.Columns.Add("RTTY", Type.GetType("System.Int32"))
        CombinedDataTable.Columns.Add("SSB", Type.GetType("System.Int32"))
        CombinedDataTable.Columns.Add("Other", Type.GetType("System.Int32"))

        ' Add the combined DataTable to the DataSet
        resultDataSet.Tables.Add(CombinedDataTable)

        ' Combine data from DT2
        Dim combinedRow As DataRow
        ' The copy is positional, so DT2's column order must match Year, CW, FT4, FT8, PSK, RTTY,
        ' SSB, Other, or the counts land under the wrong series.
        For i As Integer = 0 To DT2.Rows.Count - 1
            combinedRow = resultDataSet.Tables(0).NewRow()
            combinedRow(0) = DT2.Rows(i)(0)
            combinedRow(1) = DT2.Rows(i)(1)
            combinedRow(2) = DT2.Rows(i)(2)
            combinedRow(3) = DT2.Rows(i)(3)
            combinedRow(4) = DT2.Rows(i)(4)
            combinedRow(5) = DT2.Rows(i)(5)
            combinedRow(6) = DT2.Rows(i)(6)
            combinedRow(7) = DT2.Rows(i)(7)
            resultDataSet.Tables(0).Rows.Add(combinedRow)
        Next


        ' Return the final DataSet
        Return resultDataSet
    End Function

    ''' <summary>
    ''' Check_4 runs before Show so that DT3 is rebuilt and the chart is bound by the time the form
    ''' appears.
    ''' </summary>
    Private Sub QSOsByBandyearToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles QSOsByBandyearToolStripMenuItem.Click
        Check_4()
        Form4QSObybandyear.Show()
    End Sub

    ''' <summary>
    ''' Counts QSOs per band for each year in DT. Only one group is open at a time, so a year that
    ''' appears again after a different year produces a second DT3 row for it.
    ''' </summary>
    Private Sub Check_4()

        ' Clearing DT3 keeps repeated menu clicks from appending a second copy of every year's
        ' row.
        DT3.Clear()

        tempYear2 = ""
        totalByYear = 0
        m160Year = 0
        m80Year = 0
        m40Year = 0
        m30Year = 0
        m20Year = 0
        m17Year = 0
        m15Year = 0
        m12Year = 0
        m10Year = 0
        m6Year = 0
        mOtherYear = 0

        For i As Integer = 0 To DT.Rows.Count - 1 ' riga per riga verifica profili


            ' Seeds the current year from the first row, so that row isn't treated as a year
            ' change.
            If tempYear2 = "" Then tempYear2 = DT.Rows(i)(0)

            ' A change of year closes the group. For years 2020, 2020, 2021, the third row writes
            ' the 2020 row with the two counts gathered so far, zeroes the counters, and then
            ' counts itself under 2021 below.
            If DT.Rows(i)(0) <> tempYear2 Then

                ' write result for this job ...
                DT3.Rows.Add(tempYear2, m160Year, m80Year, m40Year, m30Year, m20Year, m17Year, m15Year, m12Year, m10Year, m6Year, mOtherYear)


                m160Year = 0
                m80Year = 0
                m40Year = 0
                m30Year = 0
                m20Year = 0
                m17Year = 0
                m15Year = 0
                m12Year = 0
                m10Year = 0
                m6Year = 0
                mOtherYear = 0
                tempYear2 = DT.Rows(i)(0)
            End If

            ' Column 5 holds the band text and is compared to exact values. Any band not listed,
            ' such as a blank value or "2M", goes into Other, so each DT row counts exactly once.
            Select Case DT.Rows(i)(5)
                Case "160M"
                    m160Year = m160Year + 1
                Case "80M"
                    m80Year = m80Year + 1
                Case "40M"
                    m40Year = m40Year + 1
                Case "30M"
                    m30Year = m30Year + 1
                Case "20M"
                    m20Year = m20Year + 1
                Case "17M"
                    m17Year = m17Year + 1
                Case "15M"
                    m15Year = m15Year + 1
                Case "12M"
                    m12Year = m12Year + 1
                Case "10M"
                    m10Year = m10Year + 1
                Case "6M"
                    m6Year = m6Year + 1
                Case Else
                    mOtherYear = mOtherYear + 1
            End Select

        Next

        '  Write last result
        DT3.Rows.Add(tempYear2, m160Year, m80Year, m40Year, m30Year, m20Year, m17Year, m15Year, m12Year, m10Year, m6Year, mOtherYear)

        ' DT3 now holds one row per year group, including the last group written after the loop.
        ' If DT is empty, that final write still adds one row with an empty year and all counts
        ' zero.
        Chart_7()

    End Sub

    ''' <summary>
    ''' Same procedure as Chart_6, applied to the band table DT3 on Form4QSObybandyear, giving
    ''' eleven series: ten bands plus Other.
    ''' </summary>
    Private Sub Chart_7()
        Form4QSObybandyear.Chart1.Series.Clear()

        Dim ds As DataSet = GetData_7()
        Form4QSObybandyear.Chart1.DataSource = ds

        Dim i As Integer
        For i = 1 To ds.Tables(0).Columns.Count - 1
            Dim seriesName As String = ds.Tables(0).Columns(i).ColumnName
            Form4QSObybandyear.Chart1.Series.Add(seriesName)
            Form4QSObybandyear.Chart1.Series(seriesName).ChartType = DataVisualization.Charting.SeriesChartType.StackedColumn
            Form4QSObybandyear.Chart1.Series(seriesName).Label = ""
            Form4QSObybandyear.Chart1.Series(seriesName).Font = New Font("Arial", 8, FontStyle.Bold)
            Form4QSObybandyear.Chart1.Series(seriesName).XValueMember = ds.Tables(0).Columns(0).ColumnName.ToString()
            Form4QSObybandyear.Chart1.ChartAreas(0).AxisX.MajorGrid.Enabled = False
            Form4QSObybandyear.Chart1.ChartAreas(0).AxisX.MinorGrid.Enabled = False
            Form4QSObybandyear.Chart1.Series(seriesName).YValueMembers = seriesName
        Next

        Form4QSObybandyear.Chart1.DataBind()

        With Form4QSObybandyear.Chart1.ChartAreas(0).AxisX
            ' Uses DT3's row count, which matches the copied table row for row.
            If DT3.Rows.Count < 5 Then
                .Interval = 1
            Else
                .Interval = 5
            End If
            .IsLabelAutoFit = True 'se attivo chart non visualizza tutte le label...
            .LabelAutoFitStyle = DataVisualization.Charting.LabelAutoFitStyles.IncreaseFont _
  Or DataVisualization.Charting.LabelAutoFitStyles.DecreaseFont
            .LabelAutoFitMaxFontSize = 9
            .LabelAutoFitMinFontSize = 5
            .TitleFont = New Font("Arial", 10, FontStyle.Bold)
            .TitleForeColor = Color.Black
        End With

        With Form4QSObybandyear.Chart1.ChartAreas(0).AxisY
            .Interval = 1000
            .LabelAutoFitMaxFontSize = 8
            .LabelAutoFitMinFontSize = 5
        End With

        With Form4QSObybandyear.Chart1.ChartAreas(0).AxisY2
            .Interval = 1000
            .LabelAutoFitMaxFontSize = 8
            .LabelAutoFitMinFontSize = 5
        End With

        GrayBackcolor_Chart()
    End Sub

    ''' <summary>
    ''' Copies all twelve DT3 columns by position. Every column here is String, so the counts are
    ''' stored as text. The order must match the argument order of DT3.Rows.Add in Check_4: year,
    ''' 160M down to 6M, then Other.
    ''' </summary>
    Private Function GetData_7() As DataSet
        ' Create a DataSet to store the combined data
        Dim resultDataSet As New DataSet()

        ' Create a DataTable for the combined data
        Dim CombinedDataTable As New DataTable()

        ' Define columns for the combined DataTable
        CombinedDataTable.Columns.Add("Year", Type.GetType("System.String"))
        CombinedDataTable.Columns.Add("160M", Type.GetType("System.String"))
        CombinedDataTable.Columns.Add("80M", Type.GetType("System.String"))
        CombinedDataTable.Columns.Add("40M", Type.GetType("System.String"))
        CombinedDataTable.Columns.Add("30M", Type.GetType("System.String"))
        CombinedDataTable.Columns.Add("20M", Type.GetType("System.String"))
        CombinedDataTable.Columns.Add("17M", Type.GetType("System.String"))
        CombinedDataTable.Columns.Add("15M", Type.GetType("System.String"))
        CombinedDataTable.Columns.Add("12M", Type.GetType("System.String"))
        CombinedDataTable.Columns.Add("10M", Type.GetType("System.String"))
        CombinedDataTable.Columns.Add("6M", Type.GetType("System.String"))
        CombinedDataTable.Columns.Add("Other", Type.GetType("System.String"))


        ' Add the combined DataTable to the DataSet
        resultDataSet.Tables.Add(CombinedDataTable)

        ' Combine data from DT3
        Dim combinedRow As DataRow
        ' Each summary row is copied column by column into a new row of the result table.
        For i As Integer = 0 To DT3.Rows.Count - 1
            combinedRow = resultDataSet.Tables(0).NewRow()
            combinedRow(0) = DT3.Rows(i)(0)
            combinedRow(1) = DT3.Rows(i)(1)
            combinedRow(2) = DT3.Rows(i)(2)
            combinedRow(3) = DT3.Rows(i)(3)
            combinedRow(4) = DT3.Rows(i)(4)
            combinedRow(5) = DT3.Rows(i)(5)
            combinedRow(6) = DT3.Rows(i)(6)
            combinedRow(7) = DT3.Rows(i)(7)
            combinedRow(8) = DT3.Rows(i)(8)
            combinedRow(9) = DT3.Rows(i)(9)
            combinedRow(10) = DT3.Rows(i)(10)
            combinedRow(11) = DT3.Rows(i)(11)
            resultDataSet.Tables(0).Rows.Add(combinedRow)
        Next

        ' Return the final DataSet
        Return resultDataSet
    End Function

    ''' <summary>
    ''' Applies the current checked state of the menu item to the window size.
    ''' </summary>
    Private Sub ShowAwardChartToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ShowAwardChartToolStripMenuItem.Click
        ShowAwardChart()
    End Sub

    ''' <summary>
    ''' Reads Checked without changing it: checked gives a height of 750 and unchecked gives 485,
    ''' which makes room for the award chart in the taller layout.
    ''' </summary>
    Private Sub ShowAwardChart()

        If ShowAwardChartToolStripMenuItem.Checked = True Then
            Me.Height = 750
        Else
            Me.Height = 485
        End If
    End Sub

    ''' <summary>
    ''' Builds the continent totals in DT4 and binds the chart before the form is shown.
    ''' </summary>
    Private Sub QSOsByContinentyearToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles QSOsByContinentyearToolStripMenuItem.Click
        Check_5()
        Form5QSObycontinestyear.Show()
    End Sub

    ''' <summary>
    ''' Counts QSOs per continent for each year, using the same grouping on column 0 as Check_4.
    ''' </summary>
    Private Sub Check_5()

        DT4.Clear()

        tempYear2 = ""
        ' All six continent counters start at zero for the first year.
        mAF = 0 : mAS = 0 : mEU = 0 : mNA = 0 : mOC = 0 : mSA = 0

        For i As Integer = 0 To DT.Rows.Count - 1

            If tempYear2 = "" Then tempYear2 = DT.Rows(i)(0)

            ' Year change: writes the finished year's six counts to DT4, then resets the counters
            ' and adopts the new year.
            If DT.Rows(i)(0) <> tempYear2 Then
                ' write result for this job ...
                DT4.Rows.Add(tempYear2, mAF, mAS, mEU, mNA, mOC, mSA)


                mAF = 0 : mAS = 0 : mEU = 0 : mNA = 0 : mOC = 0 : mSA = 0
                tempYear2 = DT.Rows(i)(0)
            End If


            ' Column 8 holds the continent code. There is no Case Else, so rows with any other
            ' code or a blank are not counted, and a year's continent total can be lower than its
            ' number of QSOs.
            Select Case DT.Rows(i)(8)
                Case "AF"
                    mAF = mAF + 1
                Case "AS"
                    mAS = mAS + 1
                Case "EU"
                    mEU = mEU + 1
                Case "NA"
                    mNA = mNA + 1
                Case "OC"
                    mOC = mOC + 1
                Case "SA"
                    mSA = mSA + 1
            End Select

        Next

        '  Write last result
        DT4.Rows.Add(tempYear2, mAF, mAS, mEU, mNA, mOC, mSA)

        ' The last year is written before charting, so Chart_8 sees every year.
        Chart_8()

    End Sub

    ''' <summary>
    ''' Same procedure as Chart_6, applied to the continent table DT4 on Form5QSObycontinestyear,
    ''' giving six series from AF to SA.
    ''' </summary>
    Private Sub Chart_8()
        Form5QSObycontinestyear.Chart1.Series.Clear()

        Dim ds As DataSet = GetData_8()
        Form5QSObycontinestyear.Chart1.DataSource = ds

        Dim i As Integer
        For i = 1 To ds.Tables(0).Columns.Count - 1
            Dim seriesName As String = ds.Tables(0).Columns(i).ColumnName
            Form5QSObycontinestyear.Chart1.Series.Add(seriesName)
            Form5QSObycontinestyear.Chart1.Series(seriesName).ChartType = DataVisualization.Charting.SeriesChartType.StackedColumn
            Form5QSObycontinestyear.Chart1.Series(seriesName).Label = ""
            Form5QSObycontinestyear.Chart1.Series(seriesName).Font = New Font("Arial", 8, FontStyle.Bold)
            Form5QSObycontinestyear.Chart1.Series(seriesName).XValueMember = ds.Tables(0).Columns(0).ColumnName.ToString()
            Form5QSObycontinestyear.Chart1.ChartAreas(0).AxisX.MajorGrid.Enabled = False
            Form5QSObycontinestyear.Chart1.ChartAreas(0).AxisX.MinorGrid.Enabled = False
            Form5QSObycontinestyear.Chart1.Series(seriesName).YValueMembers = seriesName
        Next

        Form5QSObycontinestyear.Chart1.DataBind()

        With Form5QSObycontinestyear.Chart1.ChartAreas(0).AxisX
            ' With fewer than 5 years every year is labelled, otherwise every 5th.
            If DT4.Rows.Count < 5 Then
                .Interval = 1
            Else
                .Interval = 5
            End If
            .IsLabelAutoFit = True 'se attivo chart non visualizza tutte le label...
            .LabelAutoFitStyle = DataVisualization.Charting.LabelAutoFitStyles.IncreaseFont _
  Or DataVisualization.Charting.LabelAutoFitStyles.DecreaseFont
            .LabelAutoFitMaxFontSize = 9
            .LabelAutoFitMinFontSize = 5
            .TitleFont = New Font("Arial", 10, FontStyle.Bold)
            .TitleForeColor = Color.Black
        End With

        With Form5QSObycontinestyear.Chart1.ChartAreas(0).AxisY
            .Interval = 1000
            .LabelAutoFitMaxFontSize = 8
            .LabelAutoFitMinFontSize = 5
        End With

        With Form5QSObycontinestyear.Chart1.ChartAreas(0).AxisY2
            .Interval = 1000
            .LabelAutoFitMaxFontSize = 8
            .LabelAutoFitMinFontSize = 5
        End With

        GrayBackcolor_Chart()
    End Sub

    ''' <summary>
    ''' Copies DT4's seven columns by position into a String-typed table. The order must follow
    ''' DT4.Rows.Add in Check_5: year, then AF, AS, EU, NA, OC, SA.
    ''' </summary>
    Private Function GetData_8() As DataSet
        ' Create a DataSet to store the combined data
        Dim resultDataSet As New DataSet()

        ' Create a DataTable for the combined data
        Dim CombinedDataTable As New DataTable()

        ' Define columns for the combined DataTable
        CombinedDataTable.Columns.Add("Year", Type.GetType("System.String"))
        CombinedDataTable.Columns.Add("AF", Type.GetType("System.String"))
        CombinedDataTable.Columns.Add("AS", Type.GetType("System.String"))
        CombinedDataTable.Columns.Add("EU", Type.GetType("System.String"))
        CombinedDataTable.Columns.Add("NA", Type.GetType("System.String"))
        CombinedDataTable.Columns.Add("OC", Type.GetType("System.String"))
        CombinedDataTable.Columns.Add("SA", Type.GetType("System.String"))


        ' Add the combined DataTable to the DataSet
        resultDataSet.Tables.Add(CombinedDataTable)

        ' Combine data from DT4
        Dim combinedRow As DataRow
        ' Every DT4 row is carried over, including a zero row written when DT was empty.
        For i As Integer = 0 To DT4.Rows.Count - 1
            combinedRow = resultDataSet.Tables(0).NewRow()
            combinedRow(0) = DT4.Rows(i)(0)
            combinedRow(1) = DT4.Rows(i)(1)
            combinedRow(2) = DT4.Rows(i)(2)
            combinedRow(3) = DT4.Rows(i)(3)
            combinedRow(4) = DT4.Rows(i)(4)
            combinedRow(5) = DT4.Rows(i)(5)
            combinedRow(6) = DT4.Rows(i)(6)
            resultDataSet.Tables(0).Rows.Add(combinedRow)
        Next

        ' Return the final DataSet
        Return resultDataSet
    End Function

    ''' <summary>
    ''' DT6 is rebuilt first, then the DXCC-by-year form is shown.
    ''' </summary>
    Private Sub DXCCByYearToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DXCCByYearToolStripMenuItem.Click
        Check_6()
        Form6DXCCbyyearallmix.Show()
    End Sub

    ''' <summary>
    ''' Counts distinct DXCC codes (column 3) per year into DT6 as pairs of year and count. The
    ''' codes seen so far in the current year are kept in tempDXCC as one string, each code followed
    ''' by vbCrLf.
    ''' </summary>
    Private Sub Check_6()

        DT6.Clear()

        tempYear2 = ""
        tempDXCC = ""
        mDXCC = 0

        For i As Integer = 0 To DT.Rows.Count - 1

            ' Rows with code "000" are skipped before any year handling, so they neither add to a
            ' count nor open or close a year group.
            If DT.Rows(i)(3) = "000" Then Continue For

            If tempYear2 = "" Then tempYear2 = DT.Rows(i)(0)

            If DT.Rows(i)(0) <> tempYear2 Then
                ' write result for this job ...
                DT6.Rows.Add(tempYear2, mDXCC)

                mDXCC = 0
                ' The seen-code list is emptied at each year change, so an entity worked in both
                ' 2020 and 2021 counts once in each year.
                tempDXCC = ""
                tempYear2 = DT.Rows(i)(0)
            End If


            ' InStr returns 0 when the code is not yet in the list. For codes 291, 291, 230 within
            ' one year, the second 291 is found and skipped, which leaves mDXCC at 2.
            If InStr(tempDXCC, DT.Rows(i)(3)) = 0 Then
                mDXCC = mDXCC + 1
                tempDXCC = tempDXCC + DT.Rows(i)(3) + vbCrLf
            End If

        Next

        '  Write last result
        DT6.Rows.Add(tempYear2, mDXCC)

        ' Chart_9 runs after the last year's pair is written to DT6.
        Chart_9()

    End Sub


End Class
