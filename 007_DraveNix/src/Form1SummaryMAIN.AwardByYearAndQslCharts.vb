' Turns the log table DT into per-year award charts and a QSL received/sent chart on separate
' forms, and handles the main form's data-label and tooltip menu options. A menu click calls a
' Check_ routine, which reduces DT into a summary table (DT7, DT8) or into class-level counters.
' That routine then calls a Chart_ routine, which clears the target chart and gets a fresh DataSet
' from the matching GetData_ function. The chart is bound, its axes are styled and
' GrayBackcolor_Chart runs, all before the handler shows the form. Chart_9 follows the same
' pattern but reads DT6, which is filled outside this file. The menu toggles store their checked
' state in My.Settings.
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Data.SQLite

Partial Public Class Form1SummaryMAIN
    Inherits System.Windows.Forms.Form


#Region "Chart Form6  DXCC"
    ''' <summary>
    ''' Draws the DXCC-per-year column chart on Form6DXCCbyyearallmix from the rows currently in
    ''' DT6, so DT6 must be filled before this runs.
    ''' </summary>
    Private Sub Chart_9()
        Form6DXCCbyyearallmix.Chart1.Series.Clear()
        Dim ds9 As DataSet = GetData_9()
        Form6DXCCbyyearallmix.Chart1.DataSource = ds9
        ' Makes one series for each column after the first; GetData_9 returns two columns, so this
        ' yields a single series named "DXCC".
        For i = 1 To ds9.Tables(0).Columns.Count - 1
            'define numeric column as a series

            Dim seriesName = ds9.Tables(0).Columns(i).ColumnName
            Form6DXCCbyyearallmix.Chart1.Series.Add(seriesName)
            Form6DXCCbyyearallmix.Chart1.Series(seriesName).ChartType = DataVisualization.Charting.SeriesChartType.Column
            ' Each series starts without data labels, whatever the main form's label setting is.
            Form6DXCCbyyearallmix.Chart1.Series(seriesName).Label = ""
            Form6DXCCbyyearallmix.Chart1.Series(seriesName).Font = New Font("Arial", 8, FontStyle.Bold)
            ' Every series takes its X values from column 0, the year.
            Form6DXCCbyyearallmix.Chart1.Series(seriesName).XValueMember = ds9.Tables(0).Columns(0).ColumnName.ToString()
            Form6DXCCbyyearallmix.Chart1.ChartAreas(0).AxisX.MajorGrid.Enabled = False
            Form6DXCCbyyearallmix.Chart1.ChartAreas(0).AxisX.MinorGrid.Enabled = False
            Form6DXCCbyyearallmix.Chart1.Series(seriesName).YValueMembers = seriesName
        Next
        With Form6DXCCbyyearallmix
            ' Only Series(0) gets the saved colour and cylinder style, which is enough here
            ' because the loop creates just one series.
            .Chart1.Series(0).Color = My.Settings.chartColor
            .Chart1.Series(0)("DrawingStyle") = "Cylinder"
        End With

        ' DataBind runs after every series has its X and Y members, so the points are built from
        ' the DataSet assigned above.
        Form6DXCCbyyearallmix.Chart1.DataBind()

        With Form6DXCCbyyearallmix.Chart1.ChartAreas(0).AxisX

            ' Fewer than 5 years labels every year; 5 or more labels only every fifth year, for
            ' example 12 years gives labels at intervals of 5.
            If DT6.Rows.Count < 5 Then
                .Interval = 1
            Else
                .Interval = 5
            End If
            .IsLabelAutoFit = True
            ' Label fonts may shrink or grow between 5 and 9 points to fit the years along the
            ' axis.
            .LabelAutoFitStyle = LabelAutoFitStyles.DecreaseFont Or LabelAutoFitStyles.IncreaseFont
            .LabelAutoFitMaxFontSize = 9
            .LabelAutoFitMinFontSize = 5
            .TitleFont = New System.Drawing.Font("Arial", 10, FontStyle.Bold)
            .TitleForeColor = Color.Black
        End With

        With Form6DXCCbyyearallmix.Chart1.ChartAreas(0).AxisY
            .LabelAutoFitMaxFontSize = 8
            .LabelAutoFitMinFontSize = 5
        End With
        With Form6DXCCbyyearallmix.Chart1.ChartAreas(0).AxisY2
            .LabelAutoFitMaxFontSize = 8
            .LabelAutoFitMinFontSize = 5
        End With

        ' Applies the common gray background styling after binding, the same last step every chart
        ' routine here takes.
        Call GrayBackcolor_Chart()

    End Sub

    ''' <summary>
    ''' Copies the first two columns of each DT6 row, year and count, into a new string-typed table
    ''' for binding. DT6 is left untouched.
    ''' </summary>
    Private Function GetData_9() As DataSet
        Dim ds9 As New DataSet
        Dim dt9 As New DataTable
        Dim row As DataRow

        dt9.Columns.Add("Year", Type.GetType("System.String"))
        dt9.Columns.Add("DXCC", Type.GetType("System.String"))
        ds9.Tables.Add(dt9)

        ' With an empty DT6 the DataSet holds an empty table, and the chart binds with no points.
        For i = 0 To DT6.Rows.Count - 1
            row = ds9.Tables(0).NewRow
            row(0) = DT6.Rows(i).Item(0)
            row(1) = DT6.Rows(i).Item(1)
            ds9.Tables(0).Rows.Add(row)
        Next
        Return ds9
    End Function
#End Region


#Region "Chart Form9  WAZ"


    ''' <summary>
    ''' Check_7 fills DT7 and draws Form7's chart before the form is shown, so the window opens with
    ''' current data.
    ''' </summary>
    Private Sub WAZByYearAllBandMixModeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles WAZByYearAllBandMixModeToolStripMenuItem.Click
        Call Check_7()
        Form7.Show()

    End Sub

    ''' <summary>
    ''' Counts the distinct values of column 6 for each year in DT and writes one (year, count) row
    ''' per year into DT7, then charts it. Years are grouped only while equal years sit next to each
    ''' other, so DT is expected in year order.
    ''' </summary>
    Private Sub Check_7()
        DT7.Clear()
        ' These fields are class-level and shared with Check_8, so they are reset before every
        ' pass.
        tempYear2 = ""
        tempWAZ = ""
        mWAZ = 0
        For i = 0 To DT.Rows.Count - 1
            ' The first row sets the current year, so the first comparison below does not trigger
            ' a flush.
            If tempYear2 = "" Then
                tempYear2 = DT.Rows(i).Item(0)
            End If
            ' A change of year writes the finished year's count and starts a new empty list. For
            ' example, years 2020, 2020, 2021 with column 6 values 3, 3, 5 give rows (2020, 1) and
            ' (2021, 1).
            If DT.Rows(i).Item(0) <> tempYear2 Then
                DT7.Rows.Add(tempYear2, mWAZ)
                mWAZ = 0
                tempWAZ = ""
                tempYear2 = DT.Rows(i).Item(0)
            End If
            ' A value counts as new only if InStr finds it nowhere in the text built so far.
            ' Accepted values are appended one per line.
            If InStr(tempWAZ, DT.Rows(i).Item(6)) = 0 Then
                mWAZ += 1
                tempWAZ = tempWAZ + DT.Rows(i).Item(6) + vbCrLf
            End If
        Next
        ' Writes the last year, which the loop never flushes. If DT has no rows, this adds a
        ' single ("", 0) row.
        DT7.Rows.Add(tempYear2, mWAZ)
        Call Chart_10()

    End Sub
    ''' <summary>
    ''' Draws Form7's chart from DT7 in the same way Chart_9 does, with one difference in the Y
    ''' axis.
    ''' </summary>
    Private Sub Chart_10()
        Form7.Chart1.Series.Clear()
        Dim ds10 As DataSet = GetData_10()
        Form7.Chart1.DataSource = ds10
        For i = 1 To ds10.Tables(0).Columns.Count - 1
            'define numeric column as a series

            Dim seriesName = ds10.Tables(0).Columns(i).ColumnName
            Form7.Chart1.Series.Add(seriesName)
            Form7.Chart1.Series(seriesName).ChartType = DataVisualization.Charting.SeriesChartType.Column
            Form7.Chart1.Series(seriesName).Label = ""
            Form7.Chart1.Series(seriesName).Font = New Font("Arial", 8, FontStyle.Bold)
            Form7.Chart1.Series(seriesName).XValueMember = ds10.Tables(0).Columns(0).ColumnName.ToString()
            Form7.Chart1.ChartAreas(0).AxisX.MajorGrid.Enabled = False
            Form7.Chart1.ChartAreas(0).AxisX.MinorGrid.Enabled = False
            Form7.Chart1.Series(seriesName).YValueMembers = seriesName
        Next
        With Form7
            .Chart1.Series(0).Color = My.Settings.chartColor
            .Chart1.Series(0)("DrawingStyle") = "Cylinder"
        End With

        Form7.Chart1.DataBind()

        With Form7.Chart1.ChartAreas(0).AxisX

            If DT7.Rows.Count < 5 Then
                .Interval = 1
            Else
                .Interval = 5
            End If
            .IsLabelAutoFit = True
            .LabelAutoFitStyle = LabelAutoFitStyles.DecreaseFont Or LabelAutoFitStyles.IncreaseFont
            .LabelAutoFitMaxFontSize = 9
            .LabelAutoFitMinFontSize = 5
            .TitleFont = New System.Drawing.Font("Arial", 10, FontStyle.Bold)
            .TitleForeColor = Color.Black
        End With

        With Form7.Chart1.ChartAreas(0).AxisY

            ' Fixes the top of the Y scale at 40 instead of letting the chart pick it from the
            ' data.
            .Maximum = 40

            .LabelAutoFitMaxFontSize = 8
            .LabelAutoFitMinFontSize = 5
        End With
        With Form7.Chart1.ChartAreas(0).AxisY2
            .LabelAutoFitMaxFontSize = 8
            .LabelAutoFitMinFontSize = 5
        End With

        Call GrayBackcolor_Chart()

    End Sub

    ''' <summary>
    ''' Copies DT7's year and count pairs into a new string-typed table for binding.
    ''' </summary>
    Private Function GetData_10() As DataSet
        Dim ds10 As New DataSet
        Dim dt10 As New DataTable
        Dim row As DataRow

        dt10.Columns.Add("Year", Type.GetType("System.String"))
        dt10.Columns.Add("WAZ", Type.GetType("System.String"))
        ds10.Tables.Add(dt10)

        For i = 0 To DT7.Rows.Count - 1
            row = ds10.Tables(0).NewRow
            row(0) = DT7.Rows(i).Item(0)
            row(1) = DT7.Rows(i).Item(1)
            ds10.Tables(0).Rows.Add(row)
        Next
        Return ds10
    End Function

#End Region

#Region "Chart Form10  WAS"

    ''' <summary>
    ''' Check_8 fills DT8 and draws Form8's chart before the form is shown.
    ''' </summary>
    Private Sub WASByYearAllBandMixModeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles WASByYearAllBandMixModeToolStripMenuItem.Click
        Call Check_8()
        Form8.Show()
    End Sub

    ''' <summary>
    ''' Counts distinct column 7 values per year into DT8. It uses the same year-grouping and
    ''' text-list scheme as Check_7, with its own counter and list.
    ''' </summary>
    Private Sub Check_8()
        DT8.Clear()
        tempYear2 = ""
        tempWAS = ""
        mWAS = 0
        For i = 0 To DT.Rows.Count - 1
            If tempYear2 = "" Then
                tempYear2 = DT.Rows(i).Item(0)
            End If
            If DT.Rows(i).Item(0) <> tempYear2 Then
                DT8.Rows.Add(tempYear2, mWAS)
                mWAS = 0
                tempWAS = ""
                tempYear2 = DT.Rows(i).Item(0)
            End If
            ' Rows with an empty column 7 are not counted, so a year with only empty values gets
            ' 0. Both conditions are always evaluated because And does not short-circuit.
            If DT.Rows(i).Item(7) <> "" And InStr(tempWAS, DT.Rows(i).Item(7)) = 0 Then
                mWAS += 1
                tempWAS = tempWAS + DT.Rows(i).Item(7) + vbCrLf
            End If
        Next
        ' Writes the final year, which the loop leaves unwritten.
        DT8.Rows.Add(tempYear2, mWAS)
        Call Chart_11()

    End Sub


    ''' <summary>
    ''' Draws Form8's chart from DT8 using the same steps as Chart_10.
    ''' </summary>
    Private Sub Chart_11()
        Form8.Chart1.Series.Clear()
        Dim ds11 As DataSet = GetData_11()
        Form8.Chart1.DataSource = ds11
        For i = 1 To ds11.Tables(0).Columns.Count - 1
            'define numeric column as a series

            Dim seriesName = ds11.Tables(0).Columns(i).ColumnName
            Form8.Chart1.Series.Add(seriesName)
            Form8.Chart1.Series(seriesName).ChartType = DataVisualization.Charting.SeriesChartType.Column
            Form8.Chart1.Series(seriesName).Label = ""
            Form8.Chart1.Series(seriesName).Font = New Font("Arial", 8, FontStyle.Bold)
            Form8.Chart1.Series(seriesName).XValueMember = ds11.Tables(0).Columns(0).ColumnName.ToString()
            Form8.Chart1.ChartAreas(0).AxisX.MajorGrid.Enabled = False
            Form8.Chart1.ChartAreas(0).AxisX.MinorGrid.Enabled = False
            Form8.Chart1.Series(seriesName).YValueMembers = seriesName
        Next
        With Form8
            .Chart1.Series(0).Color = My.Settings.chartColor
            .Chart1.Series(0)("DrawingStyle") = "Cylinder"
        End With
        Form8.Chart1.DataBind()

        With Form8.Chart1.ChartAreas(0).AxisX

            If DT8.Rows.Count < 5 Then
                .Interval = 1
            Else
                .Interval = 5
            End If
            .IsLabelAutoFit = True
            .LabelAutoFitStyle = LabelAutoFitStyles.DecreaseFont Or LabelAutoFitStyles.IncreaseFont
            .LabelAutoFitMaxFontSize = 9
            .LabelAutoFitMinFontSize = 5
            .TitleFont = New System.Drawing.Font("Arial", 10, FontStyle.Bold)
            .TitleForeColor = Color.Black
        End With

        With Form8.Chart1.ChartAreas(0).AxisY

            ' Fixes the top of the Y scale at 50.
            .Maximum = 50

            .LabelAutoFitMaxFontSize = 8
            .LabelAutoFitMinFontSize = 5
        End With
        With Form8.Chart1.ChartAreas(0).AxisY2
            .LabelAutoFitMaxFontSize = 8
            .LabelAutoFitMinFontSize = 5
        End With

        Call GrayBackcolor_Chart()

    End Sub

    ''' <summary>
    ''' Copies DT8's year and count pairs into a new string-typed table for binding.
    ''' </summary>
    Private Function GetData_11() As DataSet
        Dim ds11 As New DataSet
        Dim dt11 As New DataTable
        Dim row As DataRow

        dt11.Columns.Add("Year", Type.GetType("System.String"))
        dt11.Columns.Add("WAS", Type.GetType("System.String"))
        ds11.Tables.Add(dt11)

        For i = 0 To DT8.Rows.Count - 1
            row = ds11.Tables(0).NewRow
            row(0) = DT8.Rows(i).Item(0)
            row(1) = DT8.Rows(i).Item(1)
            ds11.Tables(0).Rows.Add(row)
        Next
        Return ds11
    End Function

#End Region


#Region "Showlabel, tooltip trigger"
    ''' <summary>
    ''' The chart keyword "#VALY" prints each point's Y value above its column; an empty label
    ''' removes it.
    ''' </summary>
    Private Sub ShowDataLabelToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ShowDataLabelToolStripMenuItem.Click
        If ShowDataLabelToolStripMenuItem.Checked = True Then
            Chart1.Series(0).Label = "#VALY"
        Else
            Chart1.Series(0).Label = ""

        End If
        ' Saves the choice so it can be restored at the next start.
        My.Settings.ShowDatalabelQSO = ShowDataLabelToolStripMenuItem.Checked
    End Sub

    ''' <summary>
    ''' A single menu item switches labels on all three of Chart2, Chart3 and Chart4 together and
    ''' saves one shared setting for them.
    ''' </summary>
    Private Sub ShowDataLabelToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ShowDataLabelToolStripMenuItem1.Click
        If ShowDataLabelToolStripMenuItem1.Checked = True Then
            Chart2.Series(0).Label = "#VALY"
            Chart3.Series(0).Label = "#VALY"
            Chart4.Series(0).Label = "#VALY"
        Else
            Chart2.Series(0).Label = ""
            Chart3.Series(0).Label = ""
            Chart4.Series(0).Label = ""
        End If
        My.Settings.ShowDatalabelDXCC_Main = ShowDataLabelToolStripMenuItem1.Checked
    End Sub


    ''' <summary>
    ''' When Module1.frgToolTip is on and the pointer is over a data point, shows "series(axis
    ''' label) : value". For example, series DXCC at 2021 with value 120 shows "DXCC(2021) : 120".
    ''' </summary>
    Private Sub Chart1_GetToolTipText(sender As Object, e As ToolTipEventArgs) Handles Chart1.GetToolTipText
        If e.HitTestResult.ChartElementType = ChartElementType.DataPoint And Module1.frgToolTip Then
            Dim pointIndex As Integer = e.HitTestResult.PointIndex
            Dim point As DataPoint = e.HitTestResult.Series.Points(pointIndex)
            e.Text = String.Format("{0}({1}) : {2}", e.HitTestResult.Series.Name, point.AxisLabel, point.YValues(0))
        End If
    End Sub
    ''' <summary>
    ''' Uses the same text format as Chart1's tooltip. All six handlers depend on the one shared
    ''' flag.
    ''' </summary>
    Private Sub Chart2_GetToolTipText(sender As Object, e As ToolTipEventArgs) Handles Chart2.GetToolTipText
        If e.HitTestResult.ChartElementType = ChartElementType.DataPoint And Module1.frgToolTip Then
            Dim pointIndex As Integer = e.HitTestResult.PointIndex
            Dim point As DataPoint = e.HitTestResult.Series.Points(pointIndex)
            e.Text = String.Format("{0}({1}) : {2}", e.HitTestResult.Series.Name, point.AxisLabel, point.YValues(0))
        End If
    End Sub
    Private Sub Chart3_GetToolTipText(sender As Object, e As ToolTipEventArgs) Handles Chart3.GetToolTipText
        If e.HitTestResult.ChartElementType = ChartElementType.DataPoint And Module1.frgToolTip Then
            Dim pointIndex As Integer = e.HitTestResult.PointIndex
            Dim point As DataPoint = e.HitTestResult.Series.Points(pointIndex)
            e.Text = String.Format("{0}({1}) : {2}", e.HitTestResult.Series.Name, point.AxisLabel, point.YValues(0))
        End If
    End Sub
    Private Sub Chart4_GetToolTipText(sender As Object, e As ToolTipEventArgs) Handles Chart4.GetToolTipText
        If e.HitTestResult.ChartElementType = ChartElementType.DataPoint And Module1.frgToolTip Then
            Dim pointIndex As Integer = e.HitTestResult.PointIndex
            Dim point As DataPoint = e.HitTestResult.Series.Points(pointIndex)
            e.Text = String.Format("{0}({1}) : {2}", e.HitTestResult.Series.Name, point.AxisLabel, point.YValues(0))
        End If
    End Sub

    Private Sub Chart5_GetToolTipText(sender As Object, e As ToolTipEventArgs) Handles Chart5.GetToolTipText
        If e.HitTestResult.ChartElementType = ChartElementType.DataPoint And Module1.frgToolTip Then
            Dim pointIndex As Integer = e.HitTestResult.PointIndex
            Dim point As DataPoint = e.HitTestResult.Series.Points(pointIndex)
            e.Text = String.Format("{0}({1}) : {2}", e.HitTestResult.Series.Name, point.AxisLabel, point.YValues(0))
        End If
    End Sub
    Private Sub Chart6_GetToolTipText(sender As Object, e As ToolTipEventArgs) Handles Chart6.GetToolTipText
        If e.HitTestResult.ChartElementType = ChartElementType.DataPoint And Module1.frgToolTip Then
            Dim pointIndex As Integer = e.HitTestResult.PointIndex
            Dim point As DataPoint = e.HitTestResult.Series.Points(pointIndex)
            e.Text = String.Format("{0}({1}) : {2}", e.HitTestResult.Series.Name, point.AxisLabel, point.YValues(0))
        End If
    End Sub
    ''' <summary>
    ''' Sets the flag that every Chart*_GetToolTipText handler checks, and saves it as a setting.
    ''' </summary>
    Private Sub ShowTooltipForNotStackedChartToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ShowTooltipForNotStackedChartToolStripMenuItem.Click
        If ShowTooltipForNotStackedChartToolStripMenuItem.Checked = True Then
            Module1.frgToolTip = True
        Else
            Module1.frgToolTip = False
        End If
        My.Settings.ShowToolTip = ShowTooltipForNotStackedChartToolStripMenuItem.Checked
    End Sub
#End Region


#Region "Chart Form9  QSL Rcvd Sent"

    ''' <summary>
    ''' Check_9 computes the totals and draws Form9QSLRCVDSentALL's chart before the form is shown.
    ''' </summary>
    Private Sub QSLRcvdSentToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles QSLRcvdSentToolStripMenuItem.Click
        Call Check_9()
        Form9QSLRCVDSentALL.Show()

    End Sub
    ''' <summary>
    ''' Counts "Y" flags across the whole of DT, not per year. The six counters are reset first
    ''' because they are class-level fields.
    ''' </summary>
    Private Sub Check_9()

        mQSLS = 0 : mLOTWS = 0 : mEQSLS = 0
        mQSLR = 0 : mLOTWR = 0 : mEQSLR = 0

        For i = 0 To DT.Rows.Count - 1

            '不用 item(11) 當分類，
            ' DT.Rows(i).Item(11), DT.Rows(i).Item(12) = "Y" 會誤判為 LoTW 有， QSL卡片 是另外寄出

            If DT.Rows(i).Item(13) = "Y" Then mQSLS += 1
            If DT.Rows(i).Item(14) = "Y" Then mLOTWS += 1
            If DT.Rows(i).Item(15) = "Y" Then mEQSLS += 1

            ' Columns 10 to 12 are the received flags and columns 13 to 15 the sent flags, in QSL,
            ' LoTW, eQSL order.
            If DT.Rows(i).Item(10) = "Y" Then mQSLR += 1
            If DT.Rows(i).Item(11) = "Y" Then mLOTWR += 1
            If DT.Rows(i).Item(12) = "Y" Then mEQSLR += 1

        Next

        ' Draws the chart from the counters that were just set.
        Call Chart_12()

    End Sub
    ''' <summary>
    ''' Draws one horizontal stacked bar per QSL method, with a received segment followed by the
    ''' remaining sent segment.
    ''' </summary>
    Private Sub Chart_12()

        Form9QSLRCVDSentALL.Chart1.Series.Clear()

        Dim ds12 As DataSet = GetData_12()
        Form9QSLRCVDSentALL.Chart1.DataSource = ds12
        For i = 1 To ds12.Tables(0).Columns.Count - 1

            'define numeric column as a series
            Dim seriesName = ds12.Tables(0).Columns(i).ColumnName
            Form9QSLRCVDSentALL.Chart1.Series.Add(seriesName)
            ' The stacked style places the Sent value on the end of Rcvd, so the whole bar reads
            ' as the sent total.
            Form9QSLRCVDSentALL.Chart1.Series(seriesName).ChartType = DataVisualization.Charting.SeriesChartType.StackedBar
            Form9QSLRCVDSentALL.Chart1.Series(seriesName).XValueMember = ds12.Tables(0).Columns(0).ColumnName.ToString()
            Form9QSLRCVDSentALL.Chart1.ChartAreas(0).AxisX.MajorGrid.Enabled = False
            Form9QSLRCVDSentALL.Chart1.ChartAreas(0).AxisX.MinorGrid.Enabled = False
            Form9QSLRCVDSentALL.Chart1.Series(seriesName).YValueMembers = seriesName

        Next
        ' Y axis labels and gridlines step in an interval chosen by the chart from the counts.
        Form9QSLRCVDSentALL.Chart1.ChartAreas(0).AxisY.Interval = 0
        ' Series(1) exists because GetData_12 returns two value columns, Rcvd and Sent.
        Form9QSLRCVDSentALL.Chart1.Series(0)("DrawingStyle") = "Cylinder"
        Form9QSLRCVDSentALL.Chart1.Series(1)("DrawingStyle") = "Cylinder"

        Form9QSLRCVDSentALL.Chart1.DataBind()
        Call GrayBackcolor_Chart()
    End Sub

    ''' <summary>
    ''' Builds three rows, QSL, LoTW and eQSL, from the counters set by Check_9. The first column
    ''' holds each row's label.
    ''' </summary>
    Private Function GetData_12() As DataSet
        Dim ds12 As New DataSet
        Dim dt12 As New DataTable
        Dim row As DataRow
        dt12.Columns.Add("月", Type.GetType("System.String"))
        dt12.Columns.Add("Rcvd", Type.GetType("System.Int32"))
        dt12.Columns.Add("Sent", Type.GetType("System.Int32"))
        ds12.Tables.Add(dt12)

        row = ds12.Tables(0).NewRow
        row(0) = "QSL"
        row(1) = mQSLR
        ' Stores sent minus received so the stacked total equals the sent count. For example, 100
        ' sent and 60 received gives segments 60 and 40, for a bar of 100. If more were received
        ' than sent, this value is negative.
        row(2) = mQSLS - mQSLR
        ds12.Tables(0).Rows.Add(row)
        row = ds12.Tables(0).NewRow
        row(0) = "LoTW"
        row(1) = mLOTWR
        row(2) = mLOTWS - mLOTWR
        ds12.Tables(0).Rows.Add(row)
        row = ds12.Tables(0).NewRow
        row(0) = "eQSL"
        row(1) = mEQSLR
        row(2) = mEQSLS - mEQSLR
        ds12.Tables(0).Rows.Add(row)


        Return ds12

    End Function

#End Region

    ''' <summary>
    ''' Calls Check_10 before showing Form10CUMULATIVEQSO, in the same order the other menu handlers
    ''' use.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem1.Click
        Call Check_10()
        Form10CUMULATIVEQSO.Show()
    End Sub

End Class
