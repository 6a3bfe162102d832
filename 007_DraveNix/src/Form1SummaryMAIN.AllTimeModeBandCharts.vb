' Builds the all-time QSO-by-mode and QSO-by-band column charts and applies the gray or white
' theme to the award summary windows. The menu handlers call a Check routine and then show the
' chart form. Each Check routine zeroes a set of counter fields and tallies the rows of DT by mode
' (column 4) or by band (column 5). It then calls a Chart routine, which reads those counters
' through a GetData function into a two-column DataSet and binds that DataSet to the form's chart.
' Because the counters are shared fields, counting must finish before GetData runs, and every
' Check call starts again from zero.
Imports System.Windows.Forms.DataVisualization.Charting

Partial Public Class Form1SummaryMAIN
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads GrayBackcolorToolStripMenuItem.Checked and applies one of two looks to
    ''' Form13AWARDSummary and Form16. Checked gives a dim gray background, yellow title labels and
    ''' white cell text. Unchecked gives a white background, red titles and black text. Cell indices
    ''' are fixed, so each grid must already hold at least the rows and columns looped over, or the
    ''' Rows/Cells indexer throws.
    ''' </summary>
    Private Sub AwardSummaryBackcolor()
        ' Color of title label

        With Form13AWARDSummary
            If GrayBackcolorToolStripMenuItem.Checked = True Then
                .BackColor = Color.DimGray
                .Label1.ForeColor = Color.Yellow
                .Label2.ForeColor = Color.Yellow
                .Label3.ForeColor = Color.Yellow
                .Label4.ForeColor = Color.Yellow
                .Label5.ForeColor = Color.Yellow
            Else
                .BackColor = Color.White
                .Label1.ForeColor = Color.Red
                .Label2.ForeColor = Color.Red
                .Label3.ForeColor = Color.Red
                .Label4.ForeColor = Color.Red
                .Label5.ForeColor = Color.Red
            End If
        End With

        ' Color of table

        With Form13AWARDSummary.DataGridView1
            ' DataGridView1 and DataGridView4 are styled over rows 0–3 and columns 0–2, which is
            ' twelve cells each.
            For rw As Int32 = 0 To 3
                For col As Int32 = 0 To 2
                    If GrayBackcolorToolStripMenuItem.Checked = True Then
                        .Rows(rw).Cells(col).Style.ForeColor = Color.White
                        .Rows(rw).Cells(col).Style.BackColor = Color.DimGray
                    Else
                        .Rows(rw).Cells(col).Style.ForeColor = Color.Black
                        .Rows(rw).Cells(col).Style.BackColor = Color.White
                    End If
                Next
            Next
            ' A selected cell is painted in the selection colors instead of its own style, so
            ' clearing the selection and the current cell lets the new colors show on every cell.
            .ClearSelection()
            .CurrentCell = Nothing
        End With
        With Form13AWARDSummary.DataGridView4
            For rw As Int32 = 0 To 3
                For col As Int32 = 0 To 2
                    If GrayBackcolorToolStripMenuItem.Checked = True Then
                        .Rows(rw).Cells(col).Style.ForeColor = Color.White
                        .Rows(rw).Cells(col).Style.BackColor = Color.DimGray
                    Else
                        .Rows(rw).Cells(col).Style.ForeColor = Color.Black
                        .Rows(rw).Cells(col).Style.BackColor = Color.White
                    End If
                Next
            Next
            .ClearSelection()
            .CurrentCell = Nothing
        End With
        ' DataGridView2, 3, 5 and 8 are styled on row 0 only, columns 0–2.
        With Form13AWARDSummary.DataGridView2
            For col As Int32 = 0 To 2
                If GrayBackcolorToolStripMenuItem.Checked = True Then
                    .Rows(0).Cells(col).Style.ForeColor = Color.White
                    .Rows(0).Cells(col).Style.BackColor = Color.DimGray
                Else
                    .Rows(0).Cells(col).Style.ForeColor = Color.Black
                    .Rows(0).Cells(col).Style.BackColor = Color.White
                End If
            Next
            .ClearSelection()
            .CurrentCell = Nothing
        End With
        With Form13AWARDSummary.DataGridView3
            For col As Int32 = 0 To 2
                If GrayBackcolorToolStripMenuItem.Checked = True Then
                    .Rows(0).Cells(col).Style.ForeColor = Color.White
                    .Rows(0).Cells(col).Style.BackColor = Color.DimGray
                Else
                    .Rows(0).Cells(col).Style.ForeColor = Color.Black
                    .Rows(0).Cells(col).Style.BackColor = Color.White
                End If
            Next
            .ClearSelection()
            .CurrentCell = Nothing
        End With
        With Form13AWARDSummary.DataGridView5
            For col As Int32 = 0 To 2
                If GrayBackcolorToolStripMenuItem.Checked = True Then
                    .Rows(0).Cells(col).Style.ForeColor = Color.White
                    .Rows(0).Cells(col).Style.BackColor = Color.DimGray
                Else
                    .Rows(0).Cells(col).Style.ForeColor = Color.Black
                    .Rows(0).Cells(col).Style.BackColor = Color.White
                End If
            Next
            .ClearSelection()
            .CurrentCell = Nothing
        End With
        With Form13AWARDSummary.DataGridView6
            ' DataGridView6 and DataGridView7 are styled over five rows (0–4) and three columns.
            For rw As Int32 = 0 To 4
                For col As Int32 = 0 To 2
                    If GrayBackcolorToolStripMenuItem.Checked = True Then
                        .Rows(rw).Cells(col).Style.ForeColor = Color.White
                        .Rows(rw).Cells(col).Style.BackColor = Color.DimGray
                    Else
                        .Rows(rw).Cells(col).Style.ForeColor = Color.Black
                        .Rows(rw).Cells(col).Style.BackColor = Color.White
                    End If
                Next
            Next
            .ClearSelection()
            .CurrentCell = Nothing
        End With
        With Form13AWARDSummary.DataGridView7
            For rw As Int32 = 0 To 4
                For col As Int32 = 0 To 2
                    If GrayBackcolorToolStripMenuItem.Checked = True Then
                        .Rows(rw).Cells(col).Style.ForeColor = Color.White
                        .Rows(rw).Cells(col).Style.BackColor = Color.DimGray
                    Else
                        .Rows(rw).Cells(col).Style.ForeColor = Color.Black
                        .Rows(rw).Cells(col).Style.BackColor = Color.White
                    End If
                Next
            Next
            .ClearSelection()
            .CurrentCell = Nothing
        End With
        With Form13AWARDSummary.DataGridView8
            For col As Int32 = 0 To 2
                If GrayBackcolorToolStripMenuItem.Checked = True Then
                    .Rows(0).Cells(col).Style.ForeColor = Color.White
                    .Rows(0).Cells(col).Style.BackColor = Color.DimGray
                Else
                    .Rows(0).Cells(col).Style.ForeColor = Color.Black
                    .Rows(0).Cells(col).Style.BackColor = Color.White
                End If
            Next
            .ClearSelection()
            .CurrentCell = Nothing
        End With

        ' Form16's grid is styled over two rows and eleven columns (0–10), so it needs at least 2
        ' × 11 cells.
        With Form16.DataGridView1
            For rw As Int32 = 0 To 1
                For col As Int32 = 0 To 10
                    If GrayBackcolorToolStripMenuItem.Checked = True Then
                        .Rows(rw).Cells(col).Style.ForeColor = Color.White
                        .Rows(rw).Cells(col).Style.BackColor = Color.DimGray
                    Else
                        .Rows(rw).Cells(col).Style.ForeColor = Color.Black
                        .Rows(rw).Cells(col).Style.BackColor = Color.White
                    End If
                Next
            Next
            .ClearSelection()
            .CurrentCell = Nothing
        End With

        ' Form16 only gets its background changed here; its grid colors are set just above.
        With Form16
            If GrayBackcolorToolStripMenuItem.Checked = True Then
                .BackColor = Color.DimGray
            Else
                .BackColor = Color.White
            End If
        End With
    End Sub

    ''' <summary>
    ''' "#VALY" is a Chart keyword that prints each point's Y value above it, and an empty label
    ''' removes the labels. The checked state is saved to My.Settings.ShowDatalabelCont so the
    ''' choice is kept between runs.
    ''' </summary>
    Private Sub ShowDataLabelToolStripMenuItem3_Click(sender As Object, e As EventArgs) Handles ShowDataLabelToolStripMenuItem3.Click
        If ShowDataLabelToolStripMenuItem3.Checked = True Then
            Chart6.Series(0).Label = "#VALY"
        Else
            Chart6.Series(0).Label = ""
        End If
        My.Settings.ShowDatalabelCont = ShowDataLabelToolStripMenuItem3.Checked
    End Sub

    ''' <summary>
    ''' Counting and chart building run before Show, so the form opens with current totals. Each
    ''' click rebuilds the chart from DT.
    ''' </summary>
    Private Sub ToolStripMenuItem8_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem8.Click
        Check_15()
        Form14QSObyModeAllTime.Show()
    End Sub

    ''' <summary>
    ''' The counters are zeroed first so that repeated clicks do not add onto the previous totals.
    ''' Each row of DT is matched on column 4 against six mode names, and any other value goes to
    ''' mOther. Example: rows with modes CW, FT8, FT8 and JT65 give mCW=1, mFT8=2, mOther=1, and
    ''' every other counter is 0.
    ''' </summary>
    Private Sub Check_15()
        mCW = 0
        mFT4 = 0
        mFT8 = 0
        mPSK = 0
        mRTTY = 0
        mSSB = 0
        mOther = 0

        For x As Integer = 0 To DT.Rows.Count - 1
            Select Case DT.Rows(x).Item(4)
                Case "CW"
                    mCW += 1
                Case "FT4"
                    mFT4 += 1
                Case "FT8"
                    mFT8 += 1
                Case "PSK"
                    mPSK += 1
                Case "RTTY"
                    mRTTY += 1
                Case "SSB"
                    mSSB += 1
                Case Else
                    mOther += 1
            End Select
        Next
        ' Chart_17 reads the counters through GetData17, so it must run after the loop completes.
        Chart_17()
    End Sub

    ''' <summary>
    ''' Rebuilds Form14QSObyModeAllTime.Chart1 from scratch. Old series are cleared first because
    ''' Series.Add rejects a name that already exists, so a second click would otherwise fail on
    ''' "QSO". One series is made per column after the first. GetData17 returns two columns, so the
    ''' loop runs once and creates the series "QSO", whose X values come from the "Mode" column.
    ''' </summary>
    Private Sub Chart_17()
        Form14QSObyModeAllTime.Chart1.Series.Clear()
        Dim ds As DataSet = GetData17()
        Form14QSObyModeAllTime.Chart1.DataSource = ds
        ' use the chart to create series for each column 
        For i As Integer = 1 To ds.Tables(0).Columns.Count - 1
            Dim series As [String] = ds.Tables(0).Columns(i).ColumnName

            Form14QSObyModeAllTime.Chart1.Series.Add(series)
            Form14QSObyModeAllTime.Chart1.Series(series).ChartType = DataVisualization.Charting.SeriesChartType.Column
            Form14QSObyModeAllTime.Chart1.Series(series).XValueMember = ds.Tables(0).Columns(0).ColumnName.ToString()
            ' These grid settings are set to the same values on every pass of the loop, so the
            ' number of series does not change them.
            Form14QSObyModeAllTime.Chart1.ChartAreas(0).AxisY.MajorGrid.Enabled = True

            Form14QSObyModeAllTime.Chart1.Series(series).YValueMembers = series
            Form14QSObyModeAllTime.Chart1.ChartAreas(0).AxisX.MajorGrid.Enabled = False

        Next

        ' Of the two color assignments, the later one is in effect, so the columns draw orange.
        Form14QSObyModeAllTime.Chart1.Series(0).Color = Color.CornflowerBlue
        ' "DrawingStyle" is a custom series attribute; "Cylinder" draws each column with a
        ' rounded, cylindrical shading.
        Form14QSObyModeAllTime.Chart1.Series(0)("DrawingStyle") = "Cylinder"
        Form14QSObyModeAllTime.Chart1.Series(0).Color = Color.Orange

        With Form14QSObyModeAllTime.Chart1.ChartAreas(0).AxisX
            ' An interval of 1 gives every category its own label, so all seven mode names stay
            ' visible instead of the chart skipping alternate ones.
            .Interval = 1

            .IsLabelAutoFit = True
            ' Combining the two flags lets the chart grow or shrink label fonts, kept between 8
            ' and 10 points by the next two lines.
            .LabelAutoFitStyle = DataVisualization.Charting.LabelAutoFitStyles.IncreaseFont Or DataVisualization.Charting.LabelAutoFitStyles.DecreaseFont
            .LabelAutoFitMaxFontSize = 10
            .LabelAutoFitMinFontSize = 8
            .TitleFont = New Font("Arial", 10, FontStyle.Regular)
        End With

        With Form14QSObyModeAllTime.Chart1.ChartAreas(0).AxisY
            .IsLabelAutoFit = True
            .LabelAutoFitStyle = DataVisualization.Charting.LabelAutoFitStyles.IncreaseFont Or DataVisualization.Charting.LabelAutoFitStyles.DecreaseFont
            .LabelAutoFitMaxFontSize = 10
            .LabelAutoFitMinFontSize = 8
            .TitleFont = New Font("Arial", 10, FontStyle.Regular)
        End With

        GrayBackcolor_Chart()

        If ShowDataLabelToolStripMenuItem3.Checked = True Then
        Else
        End If

        ' DataBind turns the bound table's rows into points. The seven rows from GetData17 become
        ' seven columns in row order, from CW to Other.
        Form14QSObyModeAllTime.Chart1.DataBind()

    End Sub

    ''' <summary>
    ''' Returns a fresh DataSet holding one table with a string "Mode" column and an Int32 "QSO"
    ''' column. It has seven rows in a fixed order, each taken from the current counter values. The
    ''' row order is the left-to-right order of the bars, and a mode with zero contacts still gets a
    ''' row, so it appears as an empty slot.
    ''' </summary>
    Private Function GetData17() As System.Data.DataSet
        Dim adoDataSet As New DataSet
        Dim adoDataTable As New DataTable 'oggetto DataTable
        'definisco due colonne per la tabella
        adoDataTable.Columns.Add("Mode", Type.GetType("System.String"))
        adoDataTable.Columns.Add("QSO", Type.GetType("System.Int32"))

        'Aggiungo la tabella al dataset
        adoDataSet.Tables.Add(adoDataTable)

        'riempio il data table 
        Dim adoDataRow As DataRow
        '*** PRIMA RIGA
        adoDataRow = adoDataSet.Tables(0).NewRow()
        adoDataRow(0) = "CW"
        adoDataRow(1) = mCW
        adoDataSet.Tables(0).Rows.Add(adoDataRow)

        adoDataRow = adoDataSet.Tables(0).NewRow()
        adoDataRow(0) = "FT4"
        adoDataRow(1) = mFT4
        adoDataSet.Tables(0).Rows.Add(adoDataRow)

        adoDataRow = adoDataSet.Tables(0).NewRow()
        adoDataRow(0) = "FT8"
        adoDataRow(1) = mFT8
        adoDataSet.Tables(0).Rows.Add(adoDataRow)

        adoDataRow = adoDataSet.Tables(0).NewRow()
        adoDataRow(0) = "PSK"
        adoDataRow(1) = mPSK
        adoDataSet.Tables(0).Rows.Add(adoDataRow)

        adoDataRow = adoDataSet.Tables(0).NewRow()
        adoDataRow(0) = "RTTY"
        adoDataRow(1) = mRTTY
        adoDataSet.Tables(0).Rows.Add(adoDataRow)

        adoDataRow = adoDataSet.Tables(0).NewRow()
        adoDataRow(0) = "SSB"
        adoDataRow(1) = mSSB
        adoDataSet.Tables(0).Rows.Add(adoDataRow)

        adoDataRow = adoDataSet.Tables(0).NewRow()
        adoDataRow(0) = "Other"
        adoDataRow(1) = mOther
        adoDataSet.Tables(0).Rows.Add(adoDataRow)

        Return adoDataSet
    End Function


    ''' <summary>
    ''' Same pattern as the mode menu item: band totals are counted and charted before
    ''' Form15QSobyBandAllTime is shown.
    ''' </summary>
    Private Sub ToolStripMenuItem9_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem9.Click
        Check_16()
        Form15QSobyBandAllTime.Show()
    End Sub

    ''' <summary>
    ''' Zeroes the ten band counters and mOtherB, then tallies DT column 5 against ten band names;
    ''' anything else goes to mOtherB. Example: rows with bands 20M, 20M, 40M and 60M give m20B=2,
    ''' m40B=1, mOtherB=1.
    ''' </summary>
    Private Sub Check_16()
        m160B = 0
        m80B = 0
        m40B = 0
        m30B = 0
        m20B = 0
        m17B = 0
        m15B = 0
        m12B = 0
        m10B = 0
        m6B = 0

        mOtherB = 0

        For x As Integer = 0 To DT.Rows.Count - 1
            Select Case DT.Rows(x).Item(5)
                Case "160M"
                    m160B += 1
                Case "80M"
                    m80B += 1
                Case "40M"
                    m40B += 1
                Case "30M"
                    m30B += 1
                Case "20M"
                    m20B += 1
                Case "17M"
                    m17B += 1
                Case "15M"
                    m15B += 1
                Case "12M"
                    m12B += 1
                Case "10M"
                    m10B += 1
                Case "6M"
                    m6B += 1
                Case Else
                    mOtherB += 1
            End Select

        Next

        ' GetData18 reads these counters, so the chart is built only after every row has been
        ' counted.
        Chart_18()
    End Sub

    ''' <summary>
    ''' Mirrors Chart_17 for Form15QSobyBandAllTime.Chart1. Series are cleared so that re-adding
    ''' "QSO" does not clash with an existing name, and the single series takes its X values from
    ''' the "Band" column.
    ''' </summary>
    Private Sub Chart_18()
        Form15QSobyBandAllTime.Chart1.Series.Clear()
        Dim ds As DataSet = GetData18()
        Form15QSobyBandAllTime.Chart1.DataSource = ds
        ' use the chart to create series for each column 
        For i As Integer = 1 To ds.Tables(0).Columns.Count - 1
            Dim series As [String] = ds.Tables(0).Columns(i).ColumnName

            Form15QSobyBandAllTime.Chart1.Series.Add(series)
            Form15QSobyBandAllTime.Chart1.Series(series).ChartType = DataVisualization.Charting.SeriesChartType.Column
            Form15QSobyBandAllTime.Chart1.Series(series).XValueMember = ds.Tables(0).Columns(0).ColumnName.ToString()
            Form15QSobyBandAllTime.Chart1.ChartAreas(0).AxisY.MajorGrid.Enabled = True

            Form15QSobyBandAllTime.Chart1.Series(series).YValueMembers = series
            Form15QSobyBandAllTime.Chart1.ChartAreas(0).AxisX.MajorGrid.Enabled = False
        Next

        ' The later color assignment wins, so the band columns are orange.
        Form15QSobyBandAllTime.Chart1.Series(0).Color = Color.CornflowerBlue
        Form15QSobyBandAllTime.Chart1.Series(0)("DrawingStyle") = "Cylinder"
        Form15QSobyBandAllTime.Chart1.Series(0).Color = Color.Orange

        With Form15QSobyBandAllTime.Chart1.ChartAreas(0).AxisX
            ' Interval 1 keeps all eleven band labels on the X axis.
            .Interval = 1

            .IsLabelAutoFit = True
            .LabelAutoFitStyle = DataVisualization.Charting.LabelAutoFitStyles.IncreaseFont Or DataVisualization.Charting.LabelAutoFitStyles.DecreaseFont
            .LabelAutoFitMaxFontSize = 10
            .LabelAutoFitMinFontSize = 8
            .TitleFont = New Font("Arial", 10, FontStyle.Regular)
        End With

        With Form15QSobyBandAllTime.Chart1.ChartAreas(0).AxisY
            .IsLabelAutoFit = True
            .LabelAutoFitStyle = DataVisualization.Charting.LabelAutoFitStyles.IncreaseFont Or DataVisualization.Charting.LabelAutoFitStyles.DecreaseFont
            .LabelAutoFitMaxFontSize = 10
            .LabelAutoFitMinFontSize = 8
            .TitleFont = New Font("Arial", 10, FontStyle.Regular)
        End With

        GrayBackcolor_Chart()

        If ShowDataLabelToolStripMenuItem3.Checked = True Then
        Else
        End If

        ' Binding produces eleven columns in row order, from 160M down to 6M and then Other.
        Form15QSobyBandAllTime.Chart1.DataBind()

    End Sub

    ''' <summary>
    ''' Builds a one-table DataSet with a string "Band" column and an Int32 "QSO" column. It has
    ''' eleven rows: ten bands ordered from 160M to 6M, then Other. Bands with a zero count are
    ''' still listed, so the axis always shows the same eleven categories.
    ''' </summary>
    Private Function GetData18() As System.Data.DataSet
        Dim adoDataSet As New DataSet
        Dim adoDataTable As New DataTable 'oggetto DataTable
        'definisco due colonne per la tabella
        adoDataTable.Columns.Add("Band", Type.GetType("System.String"))
        adoDataTable.Columns.Add("QSO", Type.GetType("System.Int32"))

        'Aggiungo la tabella al dataset
        adoDataSet.Tables.Add(adoDataTable)

        'riempio il data table 
        Dim adoDataRow As DataRow
        '*** PRIMA RIGA
        adoDataRow = adoDataSet.Tables(0).NewRow()
        adoDataRow(0) = "160M"
        adoDataRow(1) = m160B
        adoDataSet.Tables(0).Rows.Add(adoDataRow)


        adoDataRow = adoDataSet.Tables(0).NewRow()
        adoDataRow(0) = "80M"
        adoDataRow(1) = m80B
        adoDataSet.Tables(0).Rows.Add(adoDataRow)

        adoDataRow = adoDataSet.Tables(0).NewRow()
        adoDataRow(0) = "40M"
        adoDataRow(1) = m40B
        adoDataSet.Tables(0).Rows.Add(adoDataRow)

        adoDataRow = adoDataSet.Tables(0).NewRow()
        adoDataRow(0) = "30M"
        adoDataRow(1) = m30B
        adoDataSet.Tables(0).Rows.Add(adoDataRow)

        adoDataRow = adoDataSet.Tables(0).NewRow()
        adoDataRow(0) = "20M"
        adoDataRow(1) = m20B
        adoDataSet.Tables(0).Rows.Add(adoDataRow)

        adoDataRow = adoDataSet.Tables(0).NewRow()
        adoDataRow(0) = "17M"
        adoDataRow(1) = m17B
        adoDataSet.Tables(0).Rows.Add(adoDataRow)

        adoDataRow = adoDataSet.Tables(0).NewRow()
        adoDataRow(0) = "15M"
        adoDataRow(1) = m15B
        adoDataSet.Tables(0).Rows.Add(adoDataRow)

        adoDataRow = adoDataSet.Tables(0).NewRow()
        adoDataRow(0) = "12M"
        adoDataRow(1) = m12B
        adoDataSet.Tables(0).Rows.Add(adoDataRow)

        adoDataRow = adoDataSet.Tables(0).NewRow()
        adoDataRow(0) = "10M"
        adoDataRow(1) = m10B
        adoDataSet.Tables(0).Rows.Add(adoDataRow)

        adoDataRow = adoDataSet.Tables(0).NewRow()
        adoDataRow(0) = "6M"
        adoDataRow(1) = m6B
        adoDataSet.Tables(0).Rows.Add(adoDataRow)


        adoDataRow = adoDataSet.Tables(0).NewRow()
        adoDataRow(0) = "Other"
        adoDataRow(1) = mOtherB
        adoDataSet.Tables(0).Rows.Add(adoDataRow)

        Return adoDataSet
    End Function

    ''' <summary>
    ''' Same mode tally as Check_15, but restricted to the rows whose column 0 equals selectYear;
    ''' rows from other years are skipped with Continue For. Example: selectYear 2021 with rows
    ''' (2020, CW), (2021, CW) and (2021, SSB) gives mCW=1, mSSB=1, and every other counter is 0.
    ''' </summary>
    Private Sub Check_17()
        mCW = 0
        mFT4 = 0
        mFT8 = 0
        mPSK = 0
        mRTTY = 0
        mSSB = 0
        mOther = 0

        For x As Integer = 0 To DT.Rows.Count - 1
            If DT.Rows(x).Item(0) <> selectYear Then
                Continue For
            Else
                Select Case DT.Rows(x).Item(4)
                    Case "CW"
                        mCW += 1
                    Case "FT4"
                        mFT4 += 1
                    Case "FT8"
                        mFT8 += 1
                    Case "PSK"
                        mPSK += 1
                    Case "RTTY"
                        mRTTY += 1
                    Case "SSB"
                        mSSB += 1
                    Case Else
                        mOther += 1
                End Select
            End If
        Next
        ' Called only after the filtered counts are complete, since the same shared counters feed
        ' the next chart.
        Chart_19()
    End Sub

End Class
