' Builds summary charts from the log table DT. Check_12, Check_13 and Check_11a scan DT's rows and
' fill shared fields: the continent counters, or the per-year helper tables DT5 and DT6. Each of
' these then calls a Chart_ routine. A Chart_ routine gets a fresh DataSet from its GetData
' function, adds one series per data column and binds it. The combo-box handlers store the chosen
' year or mode in selectYear and selectMode and rerun the checks. The menu items run a cumulative
' scan and then show a separate chart form, so tables and counters must be filled before their
' chart is drawn.
Imports System.ComponentModel

Partial Public Class Form1SummaryMAIN
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds Chart1 on the phone form from whatever DT6 holds when this runs, so DT6 must
    ''' already be filled. Column 0 (year) is the X value and every later column becomes one Column
    ''' series.
    ''' </summary>
    Private Sub Chart_14c()
        Form11cCUMULATIVEDXCCallBandPhone.Chart1.Series.Clear()

        Dim dataSet As System.Data.DataSet = GetData_14c()
        Form11cCUMULATIVEDXCCallBandPhone.Chart1.DataSource = dataSet
        Dim num As Integer
        ' Starts at 1 because column 0 supplies the X labels; GetData_14c returns two columns, so
        ' exactly one series, "Phone", is created.
        For num = 1 To dataSet.Tables(0).Columns.Count - 1
            Dim seriesName As String = dataSet.Tables(0).Columns(num).ColumnName
            Form11cCUMULATIVEDXCCallBandPhone.Chart1.Series.Add(seriesName)
            Form11cCUMULATIVEDXCCallBandPhone.Chart1.Series(seriesName).ChartType = DataVisualization.Charting.SeriesChartType.Column
            Form11cCUMULATIVEDXCCallBandPhone.Chart1.Series(seriesName).Label = ""
            Form11cCUMULATIVEDXCCallBandPhone.Chart1.Series(seriesName).Font = New System.Drawing.Font("Arial", 8, System.Drawing.FontStyle.Bold)
            Form11cCUMULATIVEDXCCallBandPhone.Chart1.Series(seriesName).XValueMember = dataSet.Tables(0).Columns(0).ColumnName.ToString()

            Form11cCUMULATIVEDXCCallBandPhone.Chart1.ChartAreas(0).AxisX.MajorGrid.Enabled = False
            Form11cCUMULATIVEDXCCallBandPhone.Chart1.ChartAreas(0).AxisX.MinorGrid.Enabled = False
            Form11cCUMULATIVEDXCCallBandPhone.Chart1.Series(seriesName).YValueMembers = seriesName
        Next

        With Form11cCUMULATIVEDXCCallBandPhone
            ' Series(0) exists because GetData_14c always has a second column; its colour comes
            ' from the user's saved chartColor setting.
            .Chart1.Series(0).Color = My.Settings.chartColor
            .Chart1.Series(0)("DrawingStyle") = "Cylinder"
        End With

        ' Binding comes after the X and Y member names are set on every series, since DataBind
        ' reads those names to pull values from the DataSet.
        Form11cCUMULATIVEDXCCallBandPhone.Chart1.DataBind()
        'Left Axis
        With Form11cCUMULATIVEDXCCallBandPhone.Chart1.ChartAreas(0).AxisX
            ' With 4 years in DT6 every year gets a label; with 12 years the interval of 5 labels
            ' only every fifth point, keeping long histories readable.
            If DT6.Rows.Count < 5 Then
                .Interval = 1.0
            Else
                .Interval = 5.0
            End If
            .IsLabelAutoFit = True
            .LabelAutoFitStyle = DataVisualization.Charting.LabelAutoFitStyles.IncreaseFont Or DataVisualization.Charting.LabelAutoFitStyles.DecreaseFont
            .LabelAutoFitMaxFontSize = 9
            .LabelAutoFitMinFontSize = 5
            .TitleFont = New System.Drawing.Font("Arial", 10, System.Drawing.FontStyle.Bold)
            .TitleForeColor = Color.Black
        End With

        'Right Axis
        With Form11cCUMULATIVEDXCCallBandPhone.Chart1.ChartAreas(0).AxisY
            .Interval = 100
            .LabelAutoFitMaxFontSize = 8
            .LabelAutoFitMinFontSize = 5
        End With

        'Right Axis
        With Form11cCUMULATIVEDXCCallBandPhone.Chart1.ChartAreas(0).AxisY2
            .LabelAutoFitMaxFontSize = 8
            .LabelAutoFitMinFontSize = 5
        End With
        GrayBackcolor_Chart()
    End Sub
    ''' <summary>
    ''' Copies the first two cells of each DT6 row into a new table whose Year and Phone columns are
    ''' both String, so counts are stored as text; an empty DT6 yields an empty table and a chart
    ''' with no points.
    ''' </summary>
    Private Function GetData_14c() As DataSet

        Dim dataSet As New DataSet
        Dim dtbl As New DataTable

        dtbl.Columns.Add("Year", Type.GetType("System.String"))
        dtbl.Columns.Add("Phone", Type.GetType("System.String"))

        dataSet.Tables.Add(dtbl)
        Dim dtRow As DataRow

        For r = 0 To DT6.Rows.Count - 1
            dtRow = dataSet.Tables(0).NewRow
            dtRow(0) = DT6.Rows(r)(0)
            dtRow(1) = DT6.Rows(r)(1)
            dataSet.Tables(0).Rows.Add(dtRow)
        Next

        Return dataSet

    End Function

    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs)

    End Sub
    ''' <summary>
    ''' A new year invalidates every per-year chart, so the selection is stored in selectYear before
    ''' the checks that read it are rerun.
    ''' </summary>
    Private Sub combobox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        selectYear = ComboBox1.SelectedItem
        Check_1()
        Check_2()
        Check_12()
        Check_17()
    End Sub
    ''' <summary>
    ''' Same as the year handler, but it stores selectMode and does not rerun Check_17.
    ''' </summary>
    Private Sub combobox2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox2.SelectedIndexChanged
        selectMode = ComboBox2.SelectedItem
        Check_1()
        Check_2()
        Check_12()

    End Sub
    Private Sub ContextMenuStrip2_Opening(sender As Object, e As CancelEventArgs) Handles ContextMenuStrip2.Opening

    End Sub
    ''' <summary>
    ''' "#VALY" makes the chart print each point's Y value; the checked state is saved to
    ''' ShowDatalabelMonth so the choice persists.
    ''' </summary>
    Private Sub ShowDataLabelToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles ShowDataLabelToolStripMenuItem2.Click
        If ShowDataLabelToolStripMenuItem2.Checked = True Then
            Chart5.Series(0).Label = "#VALY"
        Else
            Chart5.Series(0).Label = ""
        End If
        My.Settings.ShowDatalabelMonth = ShowDataLabelToolStripMenuItem2.Checked
    End Sub

    ''' <summary>
    ''' Counts DT rows per continent for selectYear and selectMode. Column 0 is compared with the
    ''' year, column 4 with the mode and column 8 holds the continent code; codes other than the six
    ''' listed are ignored. The counters are zeroed first so that repeated calls do not add to
    ''' earlier totals.
    ''' </summary>
    Private Sub Check_12() 'Loop for chart Countinent worked

        mAFm = 0
        mASm = 0
        mEUm = 0
        mNAm = 0
        mOCm = 0
        mSAm = 0
        For r = 0 To DT.Rows.Count - 1  'round log loop thru
            Dim DTr = DT.Rows(r)(0)

            ' Example: with selectYear "2020" and selectMode "CW", a 2020 SSB row is skipped at
            ' the next test, but a 2020 CW row with "EU" raises mEUm by 1. With "Mix" the SSB row
            ' is counted too.
            If DTr <> selectYear Then GoTo LOOPx1
            If DT.Rows(r)(4) <> selectMode And selectMode <> "Mix" Then GoTo LOOPx1

            Select Case DT.Rows(r)(8)
                Case Is = "AF" : mAFm = mAFm + 1
                Case Is = "AS" : mASm = mASm + 1
                Case Is = "EU" : mEUm = mEUm + 1
                Case Is = "NA" : mNAm = mNAm + 1
                Case Is = "OC" : mOCm = mOCm + 1
                Case Is = "SA" : mSAm = mSAm + 1
            End Select
LOOPx1:
        Next
        Chart_15()
    End Sub

    ''' <summary>
    ''' Redraws Chart6 from the six continent counters that Check_12 must have set; the axis title
    ''' repeats the year and mode being shown.
    ''' </summary>
    Private Sub Chart_15()

        Me.Chart6.Series.Clear()

        Dim dataSet = GetData15()

        Me.Chart6.DataSource = dataSet
        For counter As Integer = 1 To (dataSet.Tables(0).Columns.Count - 1)
            Dim seriesName As String = dataSet.Tables(0).Columns(counter).ColumnName
            Me.Chart6.Series.Add(seriesName)
            Me.Chart6.Series(seriesName).ChartType = DataVisualization.Charting.SeriesChartType.Column

            Me.Chart6.ChartAreas(0).AxisX.Title = "QSO by Cont  " & selectYear & " " & selectMode

            Me.Chart6.Series(seriesName).XValueMember = dataSet.Tables(0).Columns(0).ColumnName.ToString
            Me.Chart6.ChartAreas(0).AxisY.MajorGrid.Enabled = True
            Me.Chart6.Series(seriesName).YValueMembers = seriesName

            Me.Chart6.ChartAreas(0).AxisX.MajorGrid.Enabled = False
        Next

        ' Both colour assignments apply to the same series, so the later Orange is the one drawn.
        Me.Chart6.Series(0).Color = Color.CornflowerBlue
        Me.Chart6.Series(0)("DrawingStyle") = "Cylinder"
        Me.Chart6.Series(0).Color = Color.Orange

        With Me.Chart6.ChartAreas(0).AxisX
            .Interval = 1
            .IsLabelAutoFit = True
            .LabelAutoFitStyle = DataVisualization.Charting.LabelAutoFitStyles.IncreaseFont Or DataVisualization.Charting.LabelAutoFitStyles.DecreaseFont
            .LabelAutoFitMaxFontSize = 10
            .LabelAutoFitMinFontSize = 7
            .TitleFont = New Font("Arial", 9, FontStyle.Regular)
        End With

        'Right Axis
        With Me.Chart6.ChartAreas(0).AxisY
            .IsLabelAutoFit = True
            .LabelAutoFitStyle = DataVisualization.Charting.LabelAutoFitStyles.IncreaseFont Or DataVisualization.Charting.LabelAutoFitStyles.DecreaseFont
            .LabelAutoFitMaxFontSize = 10
            .LabelAutoFitMinFontSize = 8
            .TitleFont = New Font("Arial", 10, FontStyle.Regular)
        End With

        GrayBackcolor_Chart()

        ' Applies the current check state of ShowDataLabelToolStripMenuItem3 on every redraw, so a
        ' combo change keeps labels on or off as chosen.
        If ShowDataLabelToolStripMenuItem3.Checked = True Then
            Chart6.Series(0).Label = "#VALY"
        Else
            Chart6.Series(0).Label = ""
        End If

        Me.Chart6.DataBind()

    End Sub
    ''' <summary>
    ''' Always returns six rows in the fixed order AF, AS, EU, NA, OC, SA with Int32 counts, so a
    ''' continent with no contacts still shows as a zero bar.
    ''' </summary>
    Private Function GetData15() As DataSet

        Dim dataSet As New DataSet
        Dim dtbl As New DataTable

        dtbl.Columns.Add("Cont", Type.GetType("System.String"))
        dtbl.Columns.Add("QSO", Type.GetType("System.Int32"))

        dataSet.Tables.Add(dtbl)

        Dim dtRow As DataRow = dataSet.Tables(0).NewRow
        dtRow(0) = "AF"
        dtRow(1) = mAFm
        dataSet.Tables(0).Rows.Add(dtRow)

        dtRow = dataSet.Tables(0).NewRow
        dtRow(0) = "AS"
        dtRow(1) = mASm
        dataSet.Tables(0).Rows.Add(dtRow)

        dtRow = dataSet.Tables(0).NewRow
        dtRow(0) = "EU"
        dtRow(1) = mEUm
        dataSet.Tables(0).Rows.Add(dtRow)

        dtRow = dataSet.Tables(0).NewRow
        dtRow(0) = "NA"
        dtRow(1) = mNAm
        dataSet.Tables(0).Rows.Add(dtRow)

        dtRow = dataSet.Tables(0).NewRow
        dtRow(0) = "OC"
        dtRow(1) = mOCm
        dataSet.Tables(0).Rows.Add(dtRow)

        dtRow = dataSet.Tables(0).NewRow
        dtRow(0) = "SA"
        dtRow(1) = mSAm
        dataSet.Tables(0).Rows.Add(dtRow)

        Return dataSet

    End Function

    ''' <summary>
    ''' The scan must run first so that DT5 is filled before the form shows its chart.
    ''' </summary>
    Private Sub ToolStripMenuItem3_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem3.Click
        Check_13()
        Form12CumulativeCQDXFIELDallBand.Show()


    End Sub
    ''' <summary>
    ''' Builds a cumulative count of distinct column-9 values per year into DT5. Blank values and
    ''' years before 1980 are skipped. The count is never reset between years. A row is written only
    ''' when the year changes, so the result relies on DT being grouped by year; a year that
    ''' reappears later adds another row.
    ''' </summary>
    Private Sub Check_13()

        DT5.Clear()
        tempYear2 = ""
        tempCQDXFIELD = ""
        mCQDXFIELD = 0

        For r = 0 To DT.Rows.Count - 1  'round log loop thru
            If DT.Rows(r)(9) = "" Then GoTo LOOPx1
            If DT.Rows(r)(0) < 1980 Then GoTo LOOPx1

            If tempYear2 = "" Then
                tempYear2 = DT.Rows(r)(0)
            End If

            ' Example: rows (2001,A), (2001,B), (2002,A), (2002,C). The third row adds (2001, 2)
            ' to DT5; A is already listed so the count stays 2, then C makes it 3.
            If DT.Rows(r)(0) <> tempYear2 Then
                DT5.Rows.Add(tempYear2, mCQDXFIELD)
                tempYear2 = DT.Rows(r)(0)

                ' Seen values are kept in one text block separated by CR LF, and InStr matches
                ' substrings, so a value found inside any stored text counts as already seen.
                If InStr(tempCQDXFIELD, DT.Rows(r)(9)) = 0 Then
                    mCQDXFIELD = mCQDXFIELD + 1
                    tempCQDXFIELD = tempCQDXFIELD + DT.Rows(r)(9) + vbCrLf
                End If
            Else
                If InStr(tempCQDXFIELD, DT.Rows(r)(9)) = 0 Then
                    mCQDXFIELD = mCQDXFIELD + 1
                    tempCQDXFIELD = tempCQDXFIELD + DT.Rows(r)(9) + vbCrLf
                End If
            End If

LOOPx1:
        Next
        ' Flushes the last year, which the loop never writes. If no row passed the filters, this
        ' adds ("", 0).
        DT5.Rows.Add(tempYear2, mCQDXFIELD)
        Chart_16()

    End Sub
    ''' <summary>
    ''' Same layout as Chart_14c but drawn on Form12 from DT5. Data labels follow
    ''' ShowDataLabelToolStripMenuItem3 and are set after binding.
    ''' </summary>
    Private Sub Chart_16()

        Form12CumulativeCQDXFIELDallBand.Chart1.Series.Clear()
        Dim dataSet As System.Data.DataSet = GetData_16()
        Form12CumulativeCQDXFIELDallBand.Chart1.DataSource = dataSet
        Dim num As Integer
        For num = 1 To dataSet.Tables(0).Columns.Count - 1
            Dim seriesName As String = dataSet.Tables(0).Columns(num).ColumnName
            Form12CumulativeCQDXFIELDallBand.Chart1.Series.Add(seriesName)
            Form12CumulativeCQDXFIELDallBand.Chart1.Series(seriesName).ChartType = DataVisualization.Charting.SeriesChartType.Column
            Form12CumulativeCQDXFIELDallBand.Chart1.Series(seriesName).Label = ""
            Form12CumulativeCQDXFIELDallBand.Chart1.Series(seriesName).Font = New System.Drawing.Font("Arial", 8, System.Drawing.FontStyle.Bold)
            Form12CumulativeCQDXFIELDallBand.Chart1.Series(seriesName).XValueMember = dataSet.Tables(0).Columns(0).ColumnName.ToString()

            Form12CumulativeCQDXFIELDallBand.Chart1.ChartAreas(0).AxisX.MajorGrid.Enabled = False
            Form12CumulativeCQDXFIELDallBand.Chart1.ChartAreas(0).AxisX.MinorGrid.Enabled = False
            Form12CumulativeCQDXFIELDallBand.Chart1.Series(seriesName).YValueMembers = seriesName
        Next

        With Form12CumulativeCQDXFIELDallBand
            .Chart1.Series(0).Color = My.Settings.chartColor
            .Chart1.Series(0)("DrawingStyle") = "Cylinder"
        End With

        Form12CumulativeCQDXFIELDallBand.Chart1.DataBind()


        'Left Axis
        With Form12CumulativeCQDXFIELDallBand.Chart1.ChartAreas(0).AxisX
            ' Uses DT5's row count to choose between labelling every year and labelling every
            ' fifth year, as Chart_14c does for DT6.
            If DT5.Rows.Count < 5 Then
                .Interval = 1.0
            Else
                .Interval = 5.0
            End If
            .IsLabelAutoFit = True
            .LabelAutoFitStyle = DataVisualization.Charting.LabelAutoFitStyles.IncreaseFont Or DataVisualization.Charting.LabelAutoFitStyles.DecreaseFont
            .LabelAutoFitMaxFontSize = 9
            .LabelAutoFitMinFontSize = 5
            .TitleFont = New System.Drawing.Font("Arial", 10, System.Drawing.FontStyle.Bold)
            .TitleForeColor = Color.Black
        End With

        'Right Axis
        With Form12CumulativeCQDXFIELDallBand.Chart1.ChartAreas(0).AxisY
            .Interval = 100
            .LabelAutoFitMaxFontSize = 8
            .LabelAutoFitMinFontSize = 5
        End With

        'Right Axis
        With Form12CumulativeCQDXFIELDallBand.Chart1.ChartAreas(0).AxisY2
            .LabelAutoFitMaxFontSize = 8
            .LabelAutoFitMinFontSize = 5
        End With
        GrayBackcolor_Chart()

        If ShowDataLabelToolStripMenuItem3.Checked = True Then
            Form12CumulativeCQDXFIELDallBand.Chart1.Series(0).Label = "#VALY"
        Else
            Form12CumulativeCQDXFIELDallBand.Chart1.Series(0).Label = ""
        End If

    End Sub
    ''' <summary>
    ''' Copies DT5 into a two-column string table in the same way GetData_14c copies DT6.
    ''' </summary>
    Private Function GetData_16() As DataSet

        Dim dataSet As New DataSet
        Dim dtbl As New DataTable

        dtbl.Columns.Add("Year", Type.GetType("System.String"))
        dtbl.Columns.Add("CQDXFIELD", Type.GetType("System.String"))


        dataSet.Tables.Add(dtbl)
        Dim dtRow As DataRow

        For r = 0 To DT5.Rows.Count - 1
            dtRow = dataSet.Tables(0).NewRow
            dtRow(0) = DT5.Rows(r)(0)
            dtRow(1) = DT5.Rows(r)(1)


            dataSet.Tables(0).Rows.Add(dtRow)
        Next

        Return dataSet

    End Function

    ''' <summary>
    ''' mDXCC is read after Check_11a returns, so the title shows the all-time CW total; Str puts a
    ''' leading space before positive numbers.
    ''' </summary>
    Private Sub ToolStripMenuItem4_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem4.Click
        Check_11a()
        Form11aCumulativeDXCCAllbandCW.Text = "DXCC (All band CW mode)   All time " & Str(mDXCC) & " worked"
        Form11aCumulativeDXCCAllbandCW.Show()
    End Sub
    ''' <summary>
    ''' Cumulative per-year count of distinct column-3 codes for CW rows from 1975 on, with "000"
    ''' rows skipped. It writes into DT6, the same table Chart_14c reads, so running it replaces
    ''' whatever DT6 held before.
    ''' </summary>
    Private Sub Check_11a()

        DT6.Clear()
        tempYear2 = ""
        tempDXCC = ""
        mDXCC = 0
        mDXCCdel = 0
        tempDXCCdel = ""

        For r = 0 To DT.Rows.Count - 1  'round log loop thru
            ' Val turns a non-numeric year into 0, so such rows fall below 1975 and are skipped.
            If Val(DT.Rows(r)(0)) < 1975 Then GoTo LOOPx1
            If DT.Rows(r)(3) = "000" Then GoTo LOOPx1
            If DT.Rows(r)(4) <> "CW" Then GoTo LOOPx1

            If tempYear2 = "" Then
                tempYear2 = DT.Rows(r)(0)
            End If

            If DT.Rows(r)(0) <> tempYear2 Then
                DT6.Rows.Add(tempYear2, mDXCC)
                tempYear2 = DT.Rows(r)(0)

                If InStr(tempDXCC, DT.Rows(r)(3)) = 0 Then
                    mDXCC = mDXCC + 1
                    tempDXCC = tempDXCC + DT.Rows(r)(3) + vbCrLf
                    ' Check if it is Deleted DXCC
                    If InStr(tempDXCCdel, DT.Rows(r)(3)) = 0 And DT.Rows(r)(17) = "N" Then
                        mDXCCdel = mDXCCdel + 1
                        tempDXCC = tempDXCC + DT.Rows(r)(3) + vbCrLf
                    End If

                End If
            Else
                If InStr(tempDXCC, DT.Rows(r)(3)) = 0 Then
                    mDXCC = mDXCC + 1
                    tempDXCC = tempDXCC + DT.Rows(r)(3) + vbCrLf
                    ' Check if it is Deleted DXCC
                    If InStr(tempDXCCdel, DT.Rows(r)(3)) = 0 And DT.Rows(r)(17) = "N" Then
                        mDXCCdel = mDXCCdel + 1
                        tempDXCC = tempDXCC + DT.Rows(r)(3) + vbCrLf
                    End If
                End If
            End If

LOOPx1:
        Next
        ' Flushes the final year as in Check_13, then draws the CW chart from DT6.
        DT6.Rows.Add(tempYear2, mDXCC)
        Chart_14a()

    End Sub
    ''' <summary>
    ''' Check_11b must set mDXCC before it is read for the title, just as Check_11a does for the CW
    ''' form.
    ''' </summary>
    Private Sub ToolStripMenuItem5_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem5.Click
        Check_11b()
        Form11bCumulativeDXCCALLBandDIGI.Text = "DXCC (All band Digital mode)   All time " & Str(mDXCC) & " worked"
        Form11bCumulativeDXCCALLBandDIGI.Show()
    End Sub

End Class
