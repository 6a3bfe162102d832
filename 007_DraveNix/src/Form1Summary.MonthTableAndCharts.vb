' Fills the summary form's grids from per-month, per-mode, per-award and per-continent totals held
' in fields of the class, then redraws the charts from them. ShowTable writes twelve month rows
' plus a total row into DataGridTotal, the award counts per mode into DataGridMode with green
' highlights, and continent counts into DataGridView3, then calls the four chart routines in turn.
' Chart never reads the total fields itself: GetData copies rows 0 to 11 of DataGridTotal into a
' DataSet, so the grid has to be filled before Chart runs. Chart_2 builds a second stacked-bar
' chart the same way from GetData2, and ChartColor applies the palette chosen in CmbPelletsMode.
Partial Public Class Form1Summary
    Inherits System.Windows.Forms.Form

#Region "Show Table"

    ''' <summary>
    ''' Each grid has its own Try block, and a failure in one shows a message and leaves the sub at
    ''' once. The later grids, labels and all four charts are then skipped, and the charts keep
    ''' whatever they last drew.
    ''' </summary>
    Private Sub ShowTable()

        ' Show the datagridview values here.

        ' Monthly totals.
        Try
            ' The grid rows are indexed directly, so DataGridTotal must already hold at least
            ' thirteen rows. Rows 0 to 11 are months 01 to 12, and row 12 is the total. A missing
            ' row raises an exception that the Catch below turns into a message box.
            With DataGridTotal
                .Rows(0).HeaderCell.Value = "01"
                .Rows(0).Cells(0).Value = total01CW
                .Rows(0).Cells(1).Value = total01FT4
                .Rows(0).Cells(2).Value = total01FT8
                .Rows(0).Cells(3).Value = total01PSK31
                .Rows(0).Cells(4).Value = total01RTTY
                .Rows(0).Cells(5).Value = total01SSB
                .Rows(0).Cells(6).Value = total01Others
                ' Column 7 is the row total, summed here from the seven mode fields. For example,
                ' CW 10, FT8 25 and every other mode 0 gives 35.
                .Rows(0).Cells(7).Value = total01CW + total01FT4 + total01FT8 + total01PSK31 + total01RTTY + total01SSB + total01Others

                .TopLeftHeaderCell.Style.BackColor = Color.Red

                .Rows(1).HeaderCell.Value = "02"
                .Rows(1).Cells(0).Value = total02CW
                .Rows(1).Cells(1).Value = total02FT4
                .Rows(1).Cells(2).Value = total02FT8
                .Rows(1).Cells(3).Value = total02PSK31
                .Rows(1).Cells(4).Value = total02RTTY
                .Rows(1).Cells(5).Value = total02SSB
                .Rows(1).Cells(6).Value = total02Others
                .Rows(1).Cells(7).Value = total02CW + total02FT4 + total02FT8 + total02PSK31 + total02RTTY + total02SSB + total02Others
                .Rows(2).HeaderCell.Value = "03"
                .Rows(2).Cells(0).Value = total03CW
                .Rows(2).Cells(1).Value = total03FT4
                .Rows(2).Cells(2).Value = total03FT8
                .Rows(2).Cells(3).Value = total03PSK31
                .Rows(2).Cells(4).Value = total03RTTY
                .Rows(2).Cells(5).Value = total03SSB
                .Rows(2).Cells(6).Value = total03Others
                .Rows(2).Cells(7).Value = total03CW + total03FT4 + total03FT8 + total03PSK31 + total03RTTY + total03SSB + total03Others
                .Rows(3).HeaderCell.Value = "04"
                .Rows(3).Cells(0).Value = total04CW
                .Rows(3).Cells(1).Value = total04FT4
                .Rows(3).Cells(2).Value = total04FT8
                .Rows(3).Cells(3).Value = total04PSK31
                .Rows(3).Cells(4).Value = total04RTTY
                .Rows(3).Cells(5).Value = total04SSB
                .Rows(3).Cells(6).Value = total04Others
                .Rows(3).Cells(7).Value = total04CW + total04FT4 + total04FT8 + total04PSK31 + total04RTTY + total04SSB + total04Others
                .Rows(4).HeaderCell.Value = "05"
                .Rows(4).Cells(0).Value = total05CW
                .Rows(4).Cells(1).Value = total05FT4
                .Rows(4).Cells(2).Value = total05FT8
                .Rows(4).Cells(3).Value = total05PSK31
                .Rows(4).Cells(4).Value = total05RTTY
                .Rows(4).Cells(5).Value = total05SSB
                .Rows(4).Cells(6).Value = total05Others
                .Rows(4).Cells(7).Value = total05CW + total05FT4 + total05FT8 + total05PSK31 + total05RTTY + total05SSB + total05Others
                .Rows(5).HeaderCell.Value = "06"
                .Rows(5).Cells(0).Value = total06CW
                .Rows(5).Cells(1).Value = total06FT4
                .Rows(5).Cells(2).Value = total06FT8
                .Rows(5).Cells(3).Value = total06PSK31
                .Rows(5).Cells(4).Value = total06RTTY
                .Rows(5).Cells(5).Value = total06SSB
                .Rows(5).Cells(6).Value = total06Others
                .Rows(5).Cells(7).Value = total06CW + total06FT4 + total06FT8 + total06PSK31 + total06RTTY + total06SSB + total06Others
                .Rows(6).HeaderCell.Value = "07"
                .Rows(6).Cells(0).Value = total07CW
                .Rows(6).Cells(1).Value = total07FT4
                .Rows(6).Cells(2).Value = total07FT8
                .Rows(6).Cells(3).Value = total07PSK31
                .Rows(6).Cells(4).Value = total07RTTY
                .Rows(6).Cells(5).Value = total07SSB
                .Rows(6).Cells(6).Value = total07Others
                .Rows(6).Cells(7).Value = total07CW + total07FT4 + total07FT8 + total07PSK31 + total07RTTY + total07SSB + total07Others
                .Rows(7).HeaderCell.Value = "08"
                .Rows(7).Cells(0).Value = total08CW
                .Rows(7).Cells(1).Value = total08FT4
                .Rows(7).Cells(2).Value = total08FT8
                .Rows(7).Cells(3).Value = total08PSK31
                .Rows(7).Cells(4).Value = total08RTTY
                .Rows(7).Cells(5).Value = total08SSB
                .Rows(7).Cells(6).Value = total08Others
                .Rows(7).Cells(7).Value = total08CW + total08FT4 + total08FT8 + total08PSK31 + total08RTTY + total08SSB + total08Others
                .Rows(8).HeaderCell.Value = "09"
                .Rows(8).Cells(0).Value = total09CW
                .Rows(8).Cells(1).Value = total09FT4
                .Rows(8).Cells(2).Value = total09FT8
                .Rows(8).Cells(3).Value = total09PSK31
                .Rows(8).Cells(4).Value = total09RTTY
                .Rows(8).Cells(5).Value = total09SSB
                .Rows(8).Cells(6).Value = total09Others
                .Rows(8).Cells(7).Value = total09CW + total09FT4 + total09FT8 + total09PSK31 + total09RTTY + total09SSB + total09Others
                .Rows(9).HeaderCell.Value = "10"
                .Rows(9).Cells(0).Value = total10CW
                .Rows(9).Cells(1).Value = total10FT4
                .Rows(9).Cells(2).Value = total10FT8
                .Rows(9).Cells(3).Value = total10PSK31
                .Rows(9).Cells(4).Value = total10RTTY
                .Rows(9).Cells(5).Value = total10SSB
                .Rows(9).Cells(6).Value = total10Others
                .Rows(9).Cells(7).Value = total10CW + total10FT4 + total10FT8 + total10PSK31 + total10RTTY + total10SSB + total10Others
                .Rows(10).HeaderCell.Value = "11"
                .Rows(10).Cells(0).Value = total11CW
                .Rows(10).Cells(1).Value = total11FT4
                .Rows(10).Cells(2).Value = total11FT8
                .Rows(10).Cells(3).Value = total11PSK31
                .Rows(10).Cells(4).Value = total11RTTY
                .Rows(10).Cells(5).Value = total11SSB
                .Rows(10).Cells(6).Value = total11Others
                .Rows(10).Cells(7).Value = total11CW + total11FT4 + total11FT8 + total11PSK31 + total11RTTY + total11SSB + total11Others
                .Rows(11).HeaderCell.Value = "12"
                .Rows(11).Cells(0).Value = total12CW
                .Rows(11).Cells(1).Value = total12FT4
                .Rows(11).Cells(2).Value = total12FT8
                .Rows(11).Cells(3).Value = total12PSK31
                .Rows(11).Cells(4).Value = total12RTTY
                .Rows(11).Cells(5).Value = total12SSB
                .Rows(11).Cells(6).Value = total12Others
                .Rows(11).Cells(7).Value = total12CW + total12FT4 + total12FT8 + total12PSK31 + total12RTTY + total12SSB + total12Others

                ' Total
                .Rows(12).HeaderCell.Value = "Total"
                ' The total row takes the year-wide fields as they are instead of adding up rows 0
                ' to 11. It matches the column sums only if the code that fills those fields keeps
                ' them in step.
                .Rows(12).Cells(0).Value = totalAllCW
                .Rows(12).Cells(1).Value = totalAllFT4
                .Rows(12).Cells(2).Value = totalAllFT8
                .Rows(12).Cells(3).Value = totalAllPSK31
                .Rows(12).Cells(4).Value = totalAllRTTY
                .Rows(12).Cells(5).Value = totalAllSSB
                .Rows(12).Cells(6).Value = totalAllOthers
                ' totalYear goes in the grand-total cell, not a sum of this row's seven cells.
                .Rows(12).Cells(7).Value = totalYear

                ' Shading the eight cells of row 12 sets the total row apart from the alternating
                ' LightYellow month rows.
                For i As Integer = 0 To 7
                    .Rows(12).Cells(i).Style.BackColor = Color.LightGray
                Next

                ' The corner header ends up Yellow and shows the year, which labels the whole
                ' table.
                .TopLeftHeaderCell.Style.BackColor = Color.Yellow
                .TopLeftHeaderCell.Value = strThisYear

                .AlternatingRowsDefaultCellStyle.BackColor = Color.LightYellow

                ' Clearing the selection stops the grid from opening with a highlighted cell.
                .ClearSelection()

            End With
        Catch ex As Exception
            ' Exit Sub here means DataGridMode, DataGridView3, the labels and the charts are not
            ' refreshed either.
            MsgBox("Something wrong in Datagridview1.")
            Exit Sub
        End Try

        ' DXCC, WAZ, WAS and WAC by mode.
        Try
            ' Row 0 is DXCC, row 1 WAZ, row 2 WAS and row 3 WAC. Columns 0 to 6 follow the same
            ' mode order as DataGridTotal, and column 7 holds the award total.
            With DataGridMode

                .Rows(0).HeaderCell.Value = "DXCC"
                .Rows(0).Cells(0).Value = totalDXCCCW
                .Rows(0).Cells(1).Value = totalDXCCFT4
                .Rows(0).Cells(2).Value = totalDXCCFT8
                .Rows(0).Cells(3).Value = totalDXCCPSK31
                .Rows(0).Cells(4).Value = totalDXCCRTTY
                .Rows(0).Cells(5).Value = totalDXCCSSB
                .Rows(0).Cells(6).Value = totalDXCCOthers
                .Rows(0).Cells(7).Value = totalDXCCTotal

                ' Color here
                For i As Integer = 0 To 7
                    ' Green marks a DXCC total of 100 entities or more. Any other value resets the cell
                    ' to white, so colours from an earlier year don't carry over.
                    If .Rows(0).Cells(i).Value >= 100 Then
                        .Rows(0).Cells(i).Style.BackColor = Color.LightGreen
                    Else
                        .Rows(0).Cells(i).Style.BackColor = Color.White
                    End If

                Next

                .ClearSelection()

                ' ClearTable has made the four rows DXCC, WAZ, WAS and WAC filled here.
                .Rows(1).HeaderCell.Value = "WAZ"
                .Rows(1).Cells(0).Value = totalWAZCW
                .Rows(1).Cells(1).Value = totalWAZFT4
                .Rows(1).Cells(2).Value = totalWAZFT8
                .Rows(1).Cells(3).Value = totalWAZPSK31
                .Rows(1).Cells(4).Value = totalWAZRTTY
                .Rows(1).Cells(5).Value = totalWAZSSB
                .Rows(1).Cells(6).Value = totalWAZOthers
                .Rows(1).Cells(7).Value = totalWAZTotal

                ' Color here
                For i As Integer = 0 To 7
                    ' Unlike the DXCC threshold, the WAZ test is an exact match: only a value
                    ' equal to 40 turns green. For example, 39 stays white, and so would anything
                    ' above 40.
                    If .Rows(1).Cells(i).Value = 40 Then
                        .Rows(1).Cells(i).Style.BackColor = Color.LightGreen
                    Else
                        .Rows(1).Cells(i).Style.BackColor = Color.White
                    End If

                Next

                .ClearSelection()

                .Rows(2).HeaderCell.Value = "WAS"
                .Rows(2).Cells(0).Value = totalWASCW
                .Rows(2).Cells(1).Value = totalWASFT4
                .Rows(2).Cells(2).Value = totalWASFT8
                .Rows(2).Cells(3).Value = totalWASPSK31
                .Rows(2).Cells(4).Value = totalWASRTTY
                .Rows(2).Cells(5).Value = totalWASSSB
                .Rows(2).Cells(6).Value = totalWASOthers
                .Rows(2).Cells(7).Value = totalWASTotal

                ' Color here
                For i As Integer = 0 To 7
                    ' The WAS test is also an exact match, with only 50 coloured green. Every
                    ' other cell is reset to white.
                    If .Rows(2).Cells(i).Value = 50 Then
                        .Rows(2).Cells(i).Style.BackColor = Color.LightGreen
                    Else
                        .Rows(2).Cells(i).Style.BackColor = Color.White
                    End If

                Next

                .ClearSelection()

                .Rows(3).HeaderCell.Value = "WAC"
                .Rows(3).Cells(0).Value = totalWACCW
                .Rows(3).Cells(1).Value = totalWACFT4
                .Rows(3).Cells(2).Value = totalWACFT8
                .Rows(3).Cells(3).Value = totalWACPSK31
                .Rows(3).Cells(4).Value = totalWACRTTY
                .Rows(3).Cells(5).Value = totalWACSSB
                .Rows(3).Cells(6).Value = totalWACOthers
                .Rows(3).Cells(7).Value = totalWACTotal

                ' Color here
                For i As Integer = 0 To 7
                    ' The WAC test is exact as well, so only 6 turns green.
                    If .Rows(3).Cells(i).Value = 6 Then
                        .Rows(3).Cells(i).Style.BackColor = Color.LightGreen
                    Else
                        .Rows(3).Cells(i).Style.BackColor = Color.White
                    End If

                Next

                .ClearSelection()


                ' The corner header of DataGridMode gets the same yellow year label as
                ' DataGridTotal.
                .TopLeftHeaderCell.Style.BackColor = Color.Yellow
                .TopLeftHeaderCell.Value = strThisYear

            End With

        Catch ex As Exception
            MsgBox("Something wrong in DataGridView2")
            Exit Sub
        End Try

        ' Datagridview3, QSOs per continent.
        Try
            ' This grid has no row headers in use, so the year goes in the first column's header
            ' and column 0 of the row holds the "QSOs" caption. The seven continent counts fill
            ' columns 1 to 7.
            With DataGridView3

                .Columns(0).HeaderText = strThisYear

                .Rows(0).Cells(0).Value = "QSOs"
                .Rows(0).Cells(1).Value = totalAF
                .Rows(0).Cells(2).Value = totalAS
                .Rows(0).Cells(3).Value = totalEU
                .Rows(0).Cells(4).Value = totalNA
                .Rows(0).Cells(5).Value = totalOC
                .Rows(0).Cells(6).Value = totalSA
                .Rows(0).Cells(7).Value = totalAN

                .ClearSelection()

            End With


        Catch ex As Exception
            MsgBox("Something wrong in DataGridView3")
            Exit Sub
        End Try

        ' Show here.
        Label1.Text = "PSK31: " & tempPSK31 & "  Others: " & tempOthers

        ' LblChart shows the year being charted.
        LblChart.Text = strThisYear


        ' tempWASTotal is converted to text implicitly when it is assigned.
        TextBox3.Text = tempWASTotal


        ' The charts come last because Chart reads its data back out of DataGridTotal through
        ' GetData. Calling them before the grid is filled would chart stale or empty cells.
        Chart()
        Chart_2()
        Chart_3()
        Chart_4()


    End Sub

#End Region

#Region "Chart"

    ''' <summary>
    ''' Rebuilds Chart1 from nothing on each call, with one stacked-bar series per mode and one
    ''' category per month.
    ''' </summary>
    Private Sub Chart()

        ' Clearing the series first stops a repeat call from hitting duplicate series names in
        ' Series.Add.
        Chart1.Series.Clear()


        ' GetData gives one string column holding the month label, named after the year, followed
        ' by seven Int32 mode columns. The loop skips column 0, so exactly seven series are
        ' created.
        Dim ds As DataSet = GetData() ' Call make Dataset
        Chart1.DataSource = ds
        ' Write series label here

        For index As Integer = 1 To ds.Tables(0).Columns.Count - 1
            Dim seriesName As String = ds.Tables(0).Columns(index).ColumnName
            Chart1.Series.Add(seriesName)
            ' StackedBar draws horizontal bars, so each month's mode counts are stacked end to end
            ' into one bar whose length is that month's total.
            Chart1.Series(seriesName).ChartType = DataVisualization.Charting.SeriesChartType.StackedBar
            ' Every series uses column 0, the month label, as its X value. That lines the seven
            ' stacked parts of each bar up on the same month.
            Chart1.Series(seriesName).XValueMember = ds.Tables(0).Columns(0).ColumnName.ToString

            ' These axis settings do not depend on the series, so they are simply reapplied on
            ' each pass of the loop.
            Chart1.ChartAreas(0).AxisX.MajorGrid.Enabled = False

            ' Write Axis title here.
            Chart1.ChartAreas(0).AxisX.Title = "Year: " & strThisYear


            ' Each series takes its Y values from the column whose name matches the series. This
            ' is why the series are named after the DataTable columns.
            Chart1.Series(seriesName).YValueMembers = seriesName


            Chart1.ChartAreas(0).AxisY.MajorGrid.Enabled = True

        Next index

        ' DataBind is called once after every series has its members set, and it pulls the rows
        ' from the DataSet into points.
        Chart1.DataBind()

        ' Font set

        With Chart1.ChartAreas(0).AxisX
            ' An interval of 1 labels every month on the category axis instead of letting the
            ' chart thin out the labels.
            .Interval = 1
            .IsLabelAutoFit = True
            ' Auto-fit may both grow and shrink the label font, but only between 8 and 10 points.
            .LabelAutoFitStyle = DataVisualization.Charting.LabelAutoFitStyles.IncreaseFont Or DataVisualization.Charting.LabelAutoFitStyles.DecreaseFont
            .LabelAutoFitMaxFontSize = 10
            .LabelAutoFitMinFontSize = 8
            .TitleFont = New Font("Arial", 10, FontStyle.Regular)
            .TitleForeColor = Color.Blue
        End With

        ' Draw style.
        With Chart1
            ' The seven fixed indices match the seven series made in the loop above. Any change to
            ' GetData's column count must keep these lines in step, or an index will be out of
            ' range.
            .Series(0)("DrawingStyle") = "Cylinder"
            .Series(1)("DrawingStyle") = "Cylinder"
            .Series(2)("DrawingStyle") = "Cylinder"
            .Series(3)("DrawingStyle") = "Cylinder"
            .Series(4)("DrawingStyle") = "Cylinder"
            .Series(5)("DrawingStyle") = "Cylinder"
            .Series(6)("DrawingStyle") = "Cylinder"
        End With

        ' Color here
        ChartColor()

    End Sub

    ''' <summary>
    ''' Turns the palette name chosen in CmbPelletsMode into the matching chart palette. Text that
    ''' matches no Case leaves Chart1's current palette as it is.
    ''' </summary>
    Private Sub ChartColor()

        ' The comparison is exact and case-sensitive, so each Case string has to match the combo
        ' box item text exactly.
        Select Case CmbPelletsMode.Text
            Case "Berry"
                Chart1.Palette = DataVisualization.Charting.ChartColorPalette.Berry
            Case "Bright"
                Chart1.Palette = DataVisualization.Charting.ChartColorPalette.Bright
            Case "BrightPastel"
                Chart1.Palette = DataVisualization.Charting.ChartColorPalette.BrightPastel
            Case "Chocolate"
                Chart1.Palette = DataVisualization.Charting.ChartColorPalette.Chocolate
            Case "EarthTones"
                Chart1.Palette = DataVisualization.Charting.ChartColorPalette.EarthTones
            Case "Excel"
                Chart1.Palette = DataVisualization.Charting.ChartColorPalette.Excel
            Case "Fire"
                Chart1.Palette = DataVisualization.Charting.ChartColorPalette.Fire
            Case "Grayscale"
                Chart1.Palette = DataVisualization.Charting.ChartColorPalette.Grayscale
            Case "Light"
                Chart1.Palette = DataVisualization.Charting.ChartColorPalette.Light
            Case "Pastel"
                Chart1.Palette = DataVisualization.Charting.ChartColorPalette.Pastel
            Case "SeaGreen"
                Chart1.Palette = DataVisualization.Charting.ChartColorPalette.SeaGreen
            Case "SemiTransparent"
                Chart1.Palette = DataVisualization.Charting.ChartColorPalette.SemiTransparent
        End Select

        ' ApplyPaletteColors copies the palette colours onto the series right away, so they hold a
        ' colour once the call returns.
        Chart1.ApplyPaletteColors()
    End Sub

    ''' <summary>
    ''' Copies the twelve month rows of DataGridTotal into a new one-table DataSet for Chart1. The
    ''' total row 12 and the row-total column 7 are left out, so stacking the seven parts rebuilds
    ''' each month's total.
    ''' </summary>
    Private Function GetData() As DataSet
        Dim finalData As New DataSet
        Dim dtTest2 As DataTable

        dtTest2 = New DataTable
        ' Column 0 is named after the year. Chart uses that name as the X value member, and the
        ' axis title also shows the year.
        dtTest2.Columns.Add(strThisYear, Type.GetType("System.String"))
        dtTest2.Columns.Add("CW", Type.GetType("System.Int32"))
        dtTest2.Columns.Add("FT4", Type.GetType("System.Int32"))
        dtTest2.Columns.Add("FT8", Type.GetType("System.Int32"))
        dtTest2.Columns.Add("PSK31", Type.GetType("System.Int32"))
        dtTest2.Columns.Add("RTTY", Type.GetType("System.Int32"))
        dtTest2.Columns.Add("SSB", Type.GetType("System.Int32"))
        dtTest2.Columns.Add("Others", Type.GetType("System.Int32"))

        finalData.Tables.Add(dtTest2)


        ' The rows are read backwards, so the table starts with month 12 and ends with month 01,
        ' which sets the order in which the bars appear on the category axis.
        For i = 11 To 0 Step -1
            Dim Test2Row As DataRow = finalData.Tables(0).NewRow
            ' The header cell's text, "12" down to "01", becomes the category label for the bar.
            Test2Row(0) = DataGridTotal.Rows(i).HeaderCell.Value
            ' Grid cells hold Object values, and each is converted to the Int32 type of its
            ' DataTable column when it is stored.
            Test2Row(1) = DataGridTotal.Rows(i).Cells(0).Value
            Test2Row(2) = DataGridTotal.Rows(i).Cells(1).Value
            Test2Row(3) = DataGridTotal.Rows(i).Cells(2).Value
            Test2Row(4) = DataGridTotal.Rows(i).Cells(3).Value
            Test2Row(5) = DataGridTotal.Rows(i).Cells(4).Value
            Test2Row(6) = DataGridTotal.Rows(i).Cells(5).Value
            Test2Row(7) = DataGridTotal.Rows(i).Cells(6).Value
            finalData.Tables(0).Rows.Add(Test2Row)
        Next

        ' The DataSet is returned through the function name instead of a Return statement.
        GetData = finalData

    End Function

#End Region

#Region "Chart2--DXCC"

    ''' <summary>
    ''' Builds Chart2 in the same way as Chart1, except that the data comes from GetData2 and the
    ''' colours from ChartColor2, and the axis font and title are not set.
    ''' </summary>
    Private Sub Chart_2()

        Chart2.Series.Clear()

        ' The loop makes one series for every column after column 0 of GetData2's first table.
        Dim ds As DataSet = GetData2()
        Chart2.DataSource = ds

        ' Write series label here.
        For index As Integer = 1 To ds.Tables(0).Columns.Count - 1
            Dim seriesName As String = ds.Tables(0).Columns(index).ColumnName
            Chart2.Series.Add(seriesName)
            Chart2.Series(seriesName).ChartType = DataVisualization.Charting.SeriesChartType.StackedBar
            ' As in Chart, column 0 supplies the category label for every series.
            Chart2.Series(seriesName).XValueMember = ds.Tables(0).Columns(0).ColumnName.ToString

            Chart2.ChartAreas(0).AxisX.MajorGrid.Enabled = False

            ' The Y member is again the column with the same name as the series.
            Chart2.Series(seriesName).YValueMembers = seriesName

            Chart2.ChartAreas(0).AxisY.MajorGrid.Enabled = True

        Next index

        ' Draw style
        With Chart2
            ' These indexed lines assume the loop made at least seven series, so GetData2 has to
            ' return at least eight columns.
            .Series(0)("DrawingStyle") = "Cylinder"
            .Series(1)("DrawingStyle") = "Cylinder"
            .Series(2)("DrawingStyle") = "Cylinder"
            .Series(3)("DrawingStyle") = "Cylinder"
            .Series(4)("DrawingStyle") = "Cylinder"
            .Series(5)("DrawingStyle") = "Cylinder"
            .Series(6)("DrawingStyle") = "Cylinder"
        End With

        ' Here the colours are applied before DataBind, while Chart binds first and colours
        ' afterwards.
        ChartColor2()


        ' Final
        Chart2.DataBind()

    End Sub


#End Region
End Class
