' Builds cumulative, year-by-year charts from the log table DT, where column 0 holds the year,
' column 3 a DXCC code and column 4 the mode. Each chart follows the same order: a Check_ routine
' walks DT and fills a summary table (DT2 or DT6), a GetData_ function copies that table into a
' new DataSet, and a Chart_ routine binds it to the target form's Chart1. Running counters are
' never reset between years, so every bar shows totals up to and including that year. DT, DT2,
' DT6, tempYear2 and the counters are shared form fields, so a Check_ routine must run before its
' chart routine.
Imports System.Windows.Forms.DataVisualization.Charting

Partial Public Class Form1SummaryMAIN
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills DT2 with one row per year: the year, then running CW, FT4, FT8, PSK, RTTY, SSB and
    ''' Other counts. DT must be grouped by year. If one year's rows are split apart, that year
    ''' appears in DT2 more than once.
    ''' </summary>
    Private Sub Check_10()
        DT2.Clear()
        tempYear2 = ""
        totalByYear = 0
        cwYear = 0
        ft4Year = 0
        ft8Year = 0
        pskYear = 0
        rttyyear = 0
        ssbYear = 0
        otherYear = 0
        For x = 0 To DT.Rows.Count - 1

            ' The first row seeds the current year, so the first comparison does not write an
            ' empty-year row.
            If tempYear2 = "" Then tempYear2 = DT.Rows(x)(0)

            ' The finished year is written before the current row is counted, and the counters
            ' keep going. For 2019 CW, 2019 FT8, 2020 SSB this gives (2019,1,0,1,0,0,0,0) and then
            ' (2020,1,0,1,0,0,1,0).
            If DT.Rows(x)(0) <> tempYear2 Then
                DT2.Rows.Add(tempYear2, cwYear, ft4Year, ft8Year, pskYear, rttyyear, ssbYear, otherYear)
                tempYear2 = DT.Rows(x)(0)
            End If

            ' The mode must match one of the six literals exactly. Any other value, including a
            ' blank, is counted as Other.
            Select Case DT.Rows(x)(4)
                Case "CW"
                    cwYear = cwYear + 1
                Case "FT4"
                    ft4Year = ft4Year + 1
                Case "FT8"
                    ft8Year = ft8Year + 1
                Case "PSK"
                    pskYear = pskYear + 1
                Case "RTTY"
                    rttyyear = rttyyear + 1
                Case "SSB"
                    ssbYear = ssbYear + 1
                Case Else
                    otherYear = otherYear + 1
            End Select

        Next
        ' The loop only writes a year when the next year starts, so the last year is written here.
        ' With an empty DT this still adds one row with a blank year and all zeros.
        DT2.Rows.Add(tempYear2, cwYear, ft4Year, ft8Year, pskYear, rttyyear, ssbYear, otherYear)

        ' Drawn only after DT2 is complete, because the chart reads DT2 through GetData_13.
        Chart_13()
    End Sub


    ''' <summary>
    ''' Draws DT2 on Form10CUMULATIVEQSO as stacked columns, one series per mode, with the year on
    ''' the X axis.
    ''' </summary>
    Private Sub Chart_13()  'multiseries

        ' Old series are removed so that running this again does not add new series next to
        ' existing ones with the same names.
        Form10CUMULATIVEQSO.Chart1.Series.Clear()

        Dim dataset As DataSet = GetData_13()
        Form10CUMULATIVEQSO.Chart1.DataSource = dataset

        ' Data arrays.
        Dim j As Integer
        ' Starts at column 1 because column 0 is the Year X value, so each of the seven mode
        ' columns becomes its own series.
        For j = 1 To dataset.Tables(0).Columns.Count - 1

            Dim seriesName As String = dataset.Tables(0).Columns(j).ColumnName
            Form10CUMULATIVEQSO.Chart1.Series.Add(seriesName)
            ' Stacking makes each column's full height the running total of all modes for that
            ' year.
            Form10CUMULATIVEQSO.Chart1.Series(seriesName).ChartType = DataVisualization.Charting.SeriesChartType.StackedColumn

            Form10CUMULATIVEQSO.Chart1.Series(seriesName).Label = ""
            Form10CUMULATIVEQSO.Chart1.Series(seriesName).Font = New Font("Arial", 8, FontStyle.Bold)

            ' Series data.
            Form10CUMULATIVEQSO.Chart1.Series(seriesName).XValueMember = dataset.Tables(0).Columns(0).ColumnName.ToString()
            Form10CUMULATIVEQSO.Chart1.ChartAreas(0).AxisX.MajorGrid.Enabled = False
            Form10CUMULATIVEQSO.Chart1.ChartAreas(0).AxisX.MinorGrid.Enabled = False

            ' Each series takes its Y values from the column with the same name as the series.
            Form10CUMULATIVEQSO.Chart1.Series(seriesName).YValueMembers = seriesName

        Next

        ' Binding happens after every series has its X and Y members set. If it ran earlier, the
        ' series would have no points.
        Form10CUMULATIVEQSO.Chart1.DataBind()

        ' X axis.
        With Form10CUMULATIVEQSO.Chart1.ChartAreas(0).AxisX
            ' With fewer than five years every year is labelled. For example, 12 years are
            ' labelled every fifth year.
            If DT2.Rows.Count < 5 Then
                .Interval = 1
            Else
                .Interval = 5
            End If
            .IsLabelAutoFit = True
            .LabelAutoFitStyle = LabelAutoFitStyles.IncreaseFont Or LabelAutoFitStyles.DecreaseFont
            .LabelAutoFitMaxFontSize = 9
            .LabelAutoFitMinFontSize = 5

            .TitleFont = New Font("Arial", 10, FontStyle.Bold)
            .TitleForeColor = System.Drawing.Color.Black
        End With

        ' Y axis.
        With Form10CUMULATIVEQSO.Chart1.ChartAreas(0).AxisY
            ' Fixed gridline step of 10000 contacts on the primary Y axis.
            .Interval = 10000
            .LabelAutoFitMaxFontSize = 8
            .LabelAutoFitMinFontSize = 5
        End With

        ' Y axis2.
        With Form10CUMULATIVEQSO.Chart1.ChartAreas(0).AxisY2
            .Interval = 10000
            .LabelAutoFitMaxFontSize = 8
            .LabelAutoFitMinFontSize = 5
        End With


        GrayBackcolor_Chart()


    End Sub


    ''' <summary>
    ''' Copies DT2 row by row into a new DataSet with one table. The column names become the series
    ''' names, and so the legend text.
    ''' </summary>
    Private Function GetData_13() As DataSet


        Dim dataset As DataSet = New DataSet


        ' Add tables to dataset.
        Dim table0 As New DataTable()
        ' All columns are typed String, so the counts are stored as text. The column order must
        ' match DT2's positions: year, then the six modes, then Other.
        table0.Columns.Add("Year", Type.GetType("System.String"))
        table0.Columns.Add("CW", Type.GetType("System.String"))
        table0.Columns.Add("FT4", Type.GetType("System.String"))
        table0.Columns.Add("FT8", Type.GetType("System.String"))
        table0.Columns.Add("PSK", Type.GetType("System.String"))
        table0.Columns.Add("RTTY", Type.GetType("System.String"))
        table0.Columns.Add("SSB", Type.GetType("System.String"))
        table0.Columns.Add("Other", Type.GetType("System.String"))

        dataset.Tables.Add(table0)

        'load data

        Dim lastDR As DataRow
        Dim i As Integer
        ' Copies by position only. An empty DT2 produces an empty table and a chart with no
        ' points.
        For i = 0 To DT2.Rows.Count - 1
            lastDR = dataset.Tables(0).NewRow
            lastDR(0) = DT2.Rows(i)(0) 'add year to dataset
            lastDR(1) = DT2.Rows(i)(1)
            lastDR(2) = DT2.Rows(i)(2)
            lastDR(3) = DT2.Rows(i)(3)
            lastDR(4) = DT2.Rows(i)(4)
            lastDR(5) = DT2.Rows(i)(5)
            lastDR(6) = DT2.Rows(i)(6)
            lastDR(7) = DT2.Rows(i)(7)

            dataset.Tables(0).Rows.Add(lastDR)
        Next


        Return dataset


    End Function

    ''' <summary>
    ''' Check_11 must run first, because it leaves mDXCC holding the final running total used in the
    ''' title.
    ''' </summary>
    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        Check_11()
        ' Str puts a leading space before a positive number, so the title has two spaces before
        ' the count.
        Form11CUMULATIVEDxccALLBandMIX.Text = "DXCC (All band Mix mode)  All time " & Str(mDXCC) & " worked"

        Form11CUMULATIVEDxccALLBandMIX.Show()

    End Sub

    ''' <summary>
    ''' Fills DT6 with (year, running count of distinct DXCC codes seen so far). Like Check_10, it
    ''' needs DT grouped by year.
    ''' </summary>
    Private Sub Check_11()
        DT6.Clear()
        tempYear2 = ""
        tempDXCC = ""
        mDXCC = 0
        mDXCCdel = 0
        tempDXCCdel = ""
        For x = 0 To DT.Rows.Count - 1

            ' Seeding happens before the "000" test. A leading "000" row can therefore set the
            ' first year, which is then written with whatever count it has.
            If tempYear2 = "" Then tempYear2 = DT.Rows(x)(0)
            ' Rows with code "000" are skipped completely. They are not counted and cannot trigger
            ' a year change, so a year containing only such rows gets no DT6 row.
            If DT.Rows(x)(3) = "000" Then GoTo nextR
            ' The finished year's running total is written first, then the current row is tested
            ' against the new year.
            If DT.Rows(x)(0) <> tempYear2 Then
                DT6.Rows.Add(tempYear2, mDXCC)
                tempYear2 = DT.Rows(x)(0)

                ' tempDXCC is a vbCrLf-separated list of codes already counted. InStr returns 0
                ' only when the code does not appear in it, and only then does the total grow. For
                ' 2019 rows 291, 291, 339 and 2020 rows 291, 230, DT6 gets (2019,2) and then
                ' (2020,3).
                If InStr(tempDXCC, DT.Rows(x)(3)) = 0 Then
                    mDXCC = mDXCC + 1
                    tempDXCC = tempDXCC + DT.Rows(x)(3) + vbCrLf

                    If InStr(tempDXCCdel, DT.Rows(x)(3)) = 0 And DT.Rows(x)(17) = "N" Then
                        mDXCCdel = mDXCCdel + 1
                        tempDXCC = tempDXCC + DT.Rows(x)(3) + vbCrLf
                    End If
                End If


            Else
                ' Same test for a row in the current year. Codes already counted in an earlier
                ' year are not counted again, which keeps the total cumulative.
                If InStr(tempDXCC, DT.Rows(x)(3)) = 0 Then
                    mDXCC = mDXCC + 1
                    tempDXCC = tempDXCC + DT.Rows(x)(3) + vbCrLf
                    If InStr(tempDXCCdel, DT.Rows(x)(3)) = 0 And DT.Rows(x)(17) = "N" Then
                        mDXCCdel = mDXCCdel + 1
                        tempDXCC = tempDXCC + DT.Rows(x)(3) + vbCrLf
                    End If
                End If

            End If


nextR:

        Next
        ' Writes the last year. An empty DT gives one row ("", 0), and mDXCC is left as the
        ' all-time distinct count.
        DT6.Rows.Add(tempYear2, mDXCC)

        Chart_14()


    End Sub


    ''' <summary>
    ''' Draws DT6 on Form11CUMULATIVEDxccALLBandMIX as plain columns of the running distinct DXCC
    ''' count.
    ''' </summary>
    Private Sub Chart_14()  'multiseries 14 Dxcc

        Form11CUMULATIVEDxccALLBandMIX.Chart1.Series.Clear()

        Dim dataset As DataSet = GetData_14()
        Form11CUMULATIVEDxccALLBandMIX.Chart1.DataSource = dataset

        ' Data arrays.
        Dim j As Integer
        ' GetData_14 has only Year and Mix, so this loop creates the single series "Mix".
        For j = 1 To dataset.Tables(0).Columns.Count - 1

            Dim seriesName As String = dataset.Tables(0).Columns(j).ColumnName
            Form11CUMULATIVEDxccALLBandMIX.Chart1.Series.Add(seriesName)
            Form11CUMULATIVEDxccALLBandMIX.Chart1.Series(seriesName).ChartType = DataVisualization.Charting.SeriesChartType.Column

            Form11CUMULATIVEDxccALLBandMIX.Chart1.Series(seriesName).Label = ""
            Form11CUMULATIVEDxccALLBandMIX.Chart1.Series(seriesName).Font = New Font("Arial", 8, FontStyle.Bold)

            ' Series data.
            Form11CUMULATIVEDxccALLBandMIX.Chart1.Series(seriesName).XValueMember = dataset.Tables(0).Columns(0).ColumnName.ToString()
            Form11CUMULATIVEDxccALLBandMIX.Chart1.ChartAreas(0).AxisX.MajorGrid.Enabled = False
            Form11CUMULATIVEDxccALLBandMIX.Chart1.ChartAreas(0).AxisX.MinorGrid.Enabled = False

            Form11CUMULATIVEDxccALLBandMIX.Chart1.Series(seriesName).YValueMembers = seriesName

        Next

        With Form11CUMULATIVEDxccALLBandMIX
            ' Series(0) is the only series. It takes its colour from the user setting and uses the
            ' column chart's Cylinder drawing style.
            .Chart1.Series(0).Color = My.Settings.chartColor
            .Chart1.Series(0)("DrawingStyle") = "Cylinder"
        End With

        Form11CUMULATIVEDxccALLBandMIX.Chart1.DataBind()

        ' X axis.
        With Form11CUMULATIVEDxccALLBandMIX.Chart1.ChartAreas(0).AxisX
            ' The label spacing depends on DT6's row count, with the same rule as the QSO chart:
            ' every year below five rows, otherwise every fifth.
            If DT6.Rows.Count < 5 Then
                .Interval = 1
            Else
                .Interval = 5
            End If
            .IsLabelAutoFit = True
            .LabelAutoFitStyle = LabelAutoFitStyles.IncreaseFont Or LabelAutoFitStyles.DecreaseFont
            .LabelAutoFitMaxFontSize = 9
            .LabelAutoFitMinFontSize = 5

            .TitleFont = New Font("Arial", 10, FontStyle.Bold)
            .TitleForeColor = System.Drawing.Color.Black
        End With

        ' Y axis.
        With Form11CUMULATIVEDxccALLBandMIX.Chart1.ChartAreas(0).AxisY
            ' The primary Y axis steps by 100 entities.
            .Interval = 100
            .LabelAutoFitMaxFontSize = 8
            .LabelAutoFitMinFontSize = 5
        End With

        ' Y axis2.
        With Form11CUMULATIVEDxccALLBandMIX.Chart1.ChartAreas(0).AxisY2
            .LabelAutoFitMaxFontSize = 8
            .LabelAutoFitMinFontSize = 5
        End With

        GrayBackcolor_Chart()


    End Sub


    ''' <summary>
    ''' Copies DT6's year and count into a two-column string table. The "Mix" column name becomes
    ''' the series name.
    ''' </summary>
    Private Function GetData_14() As DataSet


        Dim dataset As DataSet = New DataSet


        ' Add tables to dataset.
        Dim table0 As New DataTable()
        table0.Columns.Add("Year", Type.GetType("System.String"))
        table0.Columns.Add("Mix", Type.GetType("System.String"))


        dataset.Tables.Add(table0)

        'load data

        Dim lastDR As DataRow
        Dim i As Integer
        For i = 0 To DT6.Rows.Count - 1
            lastDR = dataset.Tables(0).NewRow
            lastDR(0) = DT6.Rows(i)(0) 'add year to dataset
            lastDR(1) = DT6.Rows(i)(1)


            dataset.Tables(0).Rows.Add(lastDR)
        Next


        Return dataset


    End Function

    ''' <summary>
    ''' Draws DT6 on Form11aCumulativeDXCCAllbandCW. It charts whatever DT6 holds when called, so
    ''' DT6 must already contain the per-year running counts to be shown for CW.
    ''' </summary>
    Private Sub Chart_14a()  'cw
        'Dxcc cw summary
        Form11aCumulativeDXCCAllbandCW.Chart1.Series.Clear()

        Dim dataset As DataSet = GetData_14a()
        Form11aCumulativeDXCCAllbandCW.Chart1.DataSource = dataset

        ' Data arrays.
        Dim j As Integer
        For j = 1 To dataset.Tables(0).Columns.Count - 1

            Dim seriesName As String = dataset.Tables(0).Columns(j).ColumnName
            Form11aCumulativeDXCCAllbandCW.Chart1.Series.Add(seriesName)
            Form11aCumulativeDXCCAllbandCW.Chart1.Series(seriesName).ChartType = DataVisualization.Charting.SeriesChartType.Column

            Form11aCumulativeDXCCAllbandCW.Chart1.Series(seriesName).Label = ""
            Form11aCumulativeDXCCAllbandCW.Chart1.Series(seriesName).Font = New Font("Arial", 8, FontStyle.Bold)

            ' Series data.
            Form11aCumulativeDXCCAllbandCW.Chart1.Series(seriesName).XValueMember = dataset.Tables(0).Columns(0).ColumnName.ToString()
            Form11aCumulativeDXCCAllbandCW.Chart1.ChartAreas(0).AxisX.MajorGrid.Enabled = False
            Form11aCumulativeDXCCAllbandCW.Chart1.ChartAreas(0).AxisX.MinorGrid.Enabled = False

            Form11aCumulativeDXCCAllbandCW.Chart1.Series(seriesName).YValueMembers = seriesName

        Next

        ' The "CW" series from GetData_14a is the only series, and it is styled like the Mix
        ' chart.
        With Form11aCumulativeDXCCAllbandCW
            .Chart1.Series(0).Color = My.Settings.chartColor
            .Chart1.Series(0)("DrawingStyle") = "Cylinder"
        End With

        Form11aCumulativeDXCCAllbandCW.Chart1.DataBind()

        ' X axis.
        With Form11aCumulativeDXCCAllbandCW.Chart1.ChartAreas(0).AxisX
            ' Label spacing is based on DT6's row count, which is the same table that feeds this
            ' chart.
            If DT6.Rows.Count < 5 Then
                .Interval = 1
            Else
                .Interval = 5
            End If
            .IsLabelAutoFit = True
            .LabelAutoFitStyle = LabelAutoFitStyles.IncreaseFont Or LabelAutoFitStyles.DecreaseFont
            .LabelAutoFitMaxFontSize = 9
            .LabelAutoFitMinFontSize = 5

            .TitleFont = New Font("Arial", 10, FontStyle.Bold)
            .TitleForeColor = System.Drawing.Color.Black
        End With

        ' Y axis.
        With Form11aCumulativeDXCCAllbandCW.Chart1.ChartAreas(0).AxisY
            .Interval = 100
            .LabelAutoFitMaxFontSize = 8
            .LabelAutoFitMinFontSize = 5
        End With

        ' Y axis2.
        With Form11aCumulativeDXCCAllbandCW.Chart1.ChartAreas(0).AxisY2
            .LabelAutoFitMaxFontSize = 8
            .LabelAutoFitMinFontSize = 5
        End With


        GrayBackcolor_Chart()


    End Sub


    ''' <summary>
    ''' Two-column copy of DT6. The "CW" column name becomes the single series name.
    ''' </summary>
    Private Function GetData_14a() As DataSet

        Dim dataset As DataSet = New DataSet


        ' Add tables to dataset.
        Dim table0 As New DataTable()
        table0.Columns.Add("Year", Type.GetType("System.String"))
        table0.Columns.Add("CW", Type.GetType("System.String"))


        dataset.Tables.Add(table0)

        'load data

        Dim lastDR As DataRow
        Dim i As Integer
        For i = 0 To DT6.Rows.Count - 1
            lastDR = dataset.Tables(0).NewRow
            lastDR(0) = DT6.Rows(i)(0) 'add year to dataset
            lastDR(1) = DT6.Rows(i)(1)
            dataset.Tables(0).Rows.Add(lastDR)
        Next


        Return dataset


    End Function

    ''' <summary>
    ''' Draws DT6 on Form11bCumulativeDXCCALLBandDIGI in the same way as the CW chart. DT6 must
    ''' already hold the counts to be shown as Digital.
    ''' </summary>
    Private Sub Chart_14b()  'data
        Form11bCumulativeDXCCALLBandDIGI.Chart1.Series.Clear()

        Dim dataset As DataSet = GetData_14b()
        Form11bCumulativeDXCCALLBandDIGI.Chart1.DataSource = dataset

        ' Data arrays.
        Dim j As Integer
        For j = 1 To dataset.Tables(0).Columns.Count - 1

            Dim seriesName As String = dataset.Tables(0).Columns(j).ColumnName
            Form11bCumulativeDXCCALLBandDIGI.Chart1.Series.Add(seriesName)
            Form11bCumulativeDXCCALLBandDIGI.Chart1.Series(seriesName).ChartType = DataVisualization.Charting.SeriesChartType.Column

            Form11bCumulativeDXCCALLBandDIGI.Chart1.Series(seriesName).Label = ""
            Form11bCumulativeDXCCALLBandDIGI.Chart1.Series(seriesName).Font = New Font("Arial", 8, FontStyle.Bold)

            ' Series data.
            Form11bCumulativeDXCCALLBandDIGI.Chart1.Series(seriesName).XValueMember = dataset.Tables(0).Columns(0).ColumnName.ToString()
            Form11bCumulativeDXCCALLBandDIGI.Chart1.ChartAreas(0).AxisX.MajorGrid.Enabled = False
            Form11bCumulativeDXCCALLBandDIGI.Chart1.ChartAreas(0).AxisX.MinorGrid.Enabled = False

            Form11bCumulativeDXCCALLBandDIGI.Chart1.Series(seriesName).YValueMembers = seriesName

        Next

        With Form11bCumulativeDXCCALLBandDIGI
            .Chart1.Series(0).Color = My.Settings.chartColor
            .Chart1.Series(0)("DrawingStyle") = "Cylinder"
        End With

        Form11bCumulativeDXCCALLBandDIGI.Chart1.DataBind()

        ' X axis.
        With Form11bCumulativeDXCCALLBandDIGI.Chart1.ChartAreas(0).AxisX
            If DT6.Rows.Count < 5 Then
                .Interval = 1
            Else
                .Interval = 5
            End If
            .IsLabelAutoFit = True
            .LabelAutoFitStyle = LabelAutoFitStyles.IncreaseFont Or LabelAutoFitStyles.DecreaseFont
            .LabelAutoFitMaxFontSize = 9
            .LabelAutoFitMinFontSize = 5

            .TitleFont = New Font("Arial", 10, FontStyle.Bold)
            .TitleForeColor = System.Drawing.Color.Black
        End With

        ' Y axis.
        With Form11bCumulativeDXCCALLBandDIGI.Chart1.ChartAreas(0).AxisY
            .Interval = 100
            .LabelAutoFitMaxFontSize = 8
            .LabelAutoFitMinFontSize = 5
        End With

        ' Y axis2.
        With Form11bCumulativeDXCCALLBandDIGI.Chart1.ChartAreas(0).AxisY2
            .LabelAutoFitMaxFontSize = 8
            .LabelAutoFitMinFontSize = 5
        End With


        GrayBackcolor_Chart()


    End Sub


    ''' <summary>
    ''' Two-column copy of DT6. The "Digital" column name becomes the single series name, and an
    ''' empty DT6 gives an empty table.
    ''' </summary>
    Private Function GetData_14b() As DataSet


        Dim dataset As DataSet = New DataSet


        ' Add tables to dataset.
        Dim table0 As New DataTable()
        table0.Columns.Add("Year", Type.GetType("System.String"))
        table0.Columns.Add("Digital", Type.GetType("System.String"))


        dataset.Tables.Add(table0)

        'load data

        Dim lastDR As DataRow
        Dim i As Integer
        For i = 0 To DT6.Rows.Count - 1
            lastDR = dataset.Tables(0).NewRow
            lastDR(0) = DT6.Rows(i)(0) 'add year to dataset
            lastDR(1) = DT6.Rows(i)(1)


            dataset.Tables(0).Rows.Add(lastDR)
        Next


        Return dataset


    End Function
End Class
