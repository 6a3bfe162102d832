' Counts logged QSOs per month for one year and mode, shows the counts in a grid and a column
' chart, and handles menu actions for chart color, choosing a log file and a per-year mode table.
' Check_2 walks the shared table DT, writes twelve monthly totals into column 1 of DataGridView1
' and then calls Chart_5. Chart_5 rebuilds Chart5 from a DataSet that GetData5 copies out of that
' grid, so the grid must be filled before the chart is drawn. Check_3 walks DT again without
' filters and appends year rows with per-mode counts to DT2 before Form3QSObymodeyear is shown.
' Fields such as selectYear, selectMode, the m01 to m12 counters and tempMonth2 are form state
' shared between these methods.
Imports System.Data.SqlClient
Imports System.Data.SQLite
Imports System.Math
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.Rebar
Imports Microsoft.VisualBasic.Logging
Imports Telerik.WinControls.UI

Partial Public Class Form1SummaryMAIN
    Inherits System.Windows.Forms.Form

    '== 5th QSO by monmth
    Private Sub Check_2()

        ' Every counter and grid cell starts at zero, so months with no matching rows show 0
        ' instead of keeping an earlier value.
        tempMonth = ""

        ' m01 to m12 hold running totals for month keys "01" to "12". They are never reset inside
        ' the loop, so a month whose rows appear in separate runs keeps adding to the same total.
        m01 = 0
        m02 = 0
        m03 = 0
        m04 = 0
        m05 = 0
        m06 = 0
        m07 = 0
        m08 = 0
        m09 = 0
        m10 = 0
        m11 = 0
        m12 = 0

        ' Grid rows 0 to 11 map to months "01" to "12". The grid needs at least twelve rows or
        ' these assignments throw.
        With DataGridView1
            .Rows(0).Cells(1).Value = m01
            .Rows(1).Cells(1).Value = m02
            .Rows(2).Cells(1).Value = m03
            .Rows(3).Cells(1).Value = m04
            .Rows(4).Cells(1).Value = m05
            .Rows(5).Cells(1).Value = m06
            .Rows(6).Cells(1).Value = m07
            .Rows(7).Cells(1).Value = m08
            .Rows(8).Cells(1).Value = m09
            .Rows(9).Cells(1).Value = m10
            .Rows(10).Cells(1).Value = m11
            .Rows(11).Cells(1).Value = m12
        End With

        ' DT column 0 is compared with the year, column 1 holds the two-digit month and column 4
        ' is compared with the mode.
        For X As Integer = 0 To DT.Rows.Count - 1

            If DT.Rows(X)(0) <> selectYear Then Continue For 'only for selected year

            ' When selectMode is "Mix" the mode test is skipped and every mode of the year is
            ' counted.
            If DT.Rows(X)(4) <> selectMode And selectMode <> "Mix" Then Continue For 'only for selected mode (not valif for MIX)

            ' If tempMonth2 is empty, it takes the first matching row's month, so that row falls
            ' into the Else branch and is counted there.
            If tempMonth2 = "" Then tempMonth2 = DT.Rows(X)(1)

            ' A change of month writes the finished month's total into its grid row, then switches
            ' tempMonth2 and counts the current row for the new month. For example, with months
            ' 01, 01, 02 the first two rows bring m01 to 2, and the third writes 2 to row 0, sets
            ' tempMonth2 to "02" and makes m02 1. A month value outside "01" to "12" matches no
            ' Case and is not counted.
            If DT.Rows(X)(1) <> tempMonth2 Then
                Select Case tempMonth2
                    Case "01"
                        DataGridView1.Rows(0).Cells(1).Value = m01
                    Case "02"
                        DataGridView1.Rows(1).Cells(1).Value = m02
                    Case "03"
                        DataGridView1.Rows(2).Cells(1).Value = m03
                    Case "04"
                        DataGridView1.Rows(3).Cells(1).Value = m04
                    Case "05"
                        DataGridView1.Rows(4).Cells(1).Value = m05
                    Case "06"
                        DataGridView1.Rows(5).Cells(1).Value = m06
                    Case "07"
                        DataGridView1.Rows(6).Cells(1).Value = m07
                    Case "08"
                        DataGridView1.Rows(7).Cells(1).Value = m08
                    Case "09"
                        DataGridView1.Rows(8).Cells(1).Value = m09
                    Case "10"
                        DataGridView1.Rows(9).Cells(1).Value = m10
                    Case "11"
                        DataGridView1.Rows(10).Cells(1).Value = m11
                    Case "12"
                        DataGridView1.Rows(11).Cells(1).Value = m12
                End Select

                tempMonth2 = DT.Rows(X)(1)
                Select Case tempMonth2
                    Case "01"
                        m01 += 1
                    Case "02"
                        m02 += 1
                    Case "03"
                        m03 += 1
                    Case "04"
                        m04 += 1
                    Case "05"
                        m05 += 1
                    Case "06"
                        m06 += 1
                    Case "07"
                        m07 += 1
                    Case "08"
                        m08 += 1
                    Case "09"
                        m09 += 1
                    Case "10"
                        m10 += 1
                    Case "11"
                        m11 += 1
                    Case "12"
                        m12 += 1
                End Select
            Else

                ' The row has the same month as the previous matching row, so only that month's
                ' counter grows.
                Select Case tempMonth2
                    Case "01"
                        m01 += 1
                    Case "02"
                        m02 += 1
                    Case "03"
                        m03 += 1
                    Case "04"
                        m04 += 1
                    Case "05"
                        m05 += 1
                    Case "06"
                        m06 += 1
                    Case "07"
                        m07 += 1
                    Case "08"
                        m08 += 1
                    Case "09"
                        m09 += 1
                    Case "10"
                        m10 += 1
                    Case "11"
                        m11 += 1
                    Case "12"
                        m12 += 1
                End Select
            End If

        Next

        ' No month change follows the last month seen, so its total is written here. In the
        ' example above this puts 1 into row 1.
        Select Case tempMonth2
            Case "01"
                DataGridView1.Rows(0).Cells(1).Value = m01
            Case "02"
                DataGridView1.Rows(1).Cells(1).Value = m02
            Case "03"
                DataGridView1.Rows(2).Cells(1).Value = m03
            Case "04"
                DataGridView1.Rows(3).Cells(1).Value = m04
            Case "05"
                DataGridView1.Rows(4).Cells(1).Value = m05
            Case "06"
                DataGridView1.Rows(5).Cells(1).Value = m06
            Case "07"
                DataGridView1.Rows(6).Cells(1).Value = m07
            Case "08"
                DataGridView1.Rows(7).Cells(1).Value = m08
            Case "09"
                DataGridView1.Rows(8).Cells(1).Value = m09
            Case "10"
                DataGridView1.Rows(9).Cells(1).Value = m10
            Case "11"
                DataGridView1.Rows(10).Cells(1).Value = m11
            Case "12"
                DataGridView1.Rows(11).Cells(1).Value = m12
        End Select

        ' Chart_5 reads the grid, so it has to run after all twelve cells are written.
        Chart_5()

    End Sub

    ''' <summary>
    ''' Chart5 is rebuilt from scratch on each call. Old series are cleared, then one column series
    ''' is added for each data column after the first, with the first column ("Month") as the X
    ''' values. With GetData5's two columns this yields a single series named "QSO".
    ''' </summary>
    Private Sub Chart_5()

        Chart5.Series.Clear()

        Dim myDataSet As DataSet
        myDataSet = GetData5()

        Dim ColumnsName As String

        Chart5.DataSource = myDataSet
        For X As Integer = 1 To myDataSet.Tables(0).Columns.Count - 1
            ColumnsName = myDataSet.Tables(0).Columns(X).ColumnName
            Chart5.Series.Add(ColumnsName)
            Chart5.Series(ColumnsName).ChartType = DataVisualization.Charting.SeriesChartType.Column
            Chart5.Series(ColumnsName).XValueMember = myDataSet.Tables(0).Columns(0).ColumnName.ToString
            Chart5.ChartAreas(0).AxisY.MajorGrid.Enabled = True
            ' The axis title and grid settings are reapplied on every pass of the loop; with one
            ' series they are set once.
            Chart5.ChartAreas(0).AxisX.Title = "QSO by Month  " & selectYear & " " & selectMode
            Chart5.Series(ColumnsName).YValueMembers = ColumnsName
            Chart5.ChartAreas(0).AxisX.MajorGrid.Enabled = False
        Next
        ' Series(0) exists because GetData5 supplies one value column after the month column.
        Chart5.Series(0).Color = Color.Orange
        Chart5.Series(0)("DrawingStyle") = "Cylinder"

        With Chart5.ChartAreas(0).AxisX
            ' An interval of 1 keeps a label under every month instead of letting the chart skip
            ' some.
            .Interval = 1 'steb
            .IsLabelAutoFit = True
            ' Label fonts may grow or shrink, but only within 8 to 10 points.
            .LabelAutoFitStyle =
                DataVisualization.Charting.LabelAutoFitStyles.IncreaseFont Or DataVisualization.Charting.LabelAutoFitStyles.DecreaseFont
            .LabelAutoFitMaxFontSize = 10
            .LabelAutoFitMinFontSize = 8
            .TitleFont = New Font("Arial", 9, FontStyle.Regular)
        End With

        With Chart5.ChartAreas(0).AxisY
            .IsLabelAutoFit = True
            .LabelAutoFitStyle =
            DataVisualization.Charting.LabelAutoFitStyles.IncreaseFont Or DataVisualization.Charting.LabelAutoFitStyles.DecreaseFont
            .LabelAutoFitMaxFontSize = 10
            .LabelAutoFitMinFontSize = 8
            .TitleFont = New Font("Arial", 10, FontStyle.Regular)
        End With

        GrayBackcolor_Chart()

        ' "#VALY" is the chart keyword that prints each point's Y value, here the QSO count, on
        ' its column; an empty string removes the labels.
        If ShowDataLabelToolStripMenuItem2.Checked Then
            Chart5.Series(0).Label = "#VALY"
        Else
            Chart5.Series(0).Label = ""
        End If

        ' DataBind copies the table rows into the series points; without it the series defined
        ' above stay empty.
        Chart5.DataBind()

    End Sub
    ''' <summary>
    ''' Returns a one-table DataSet with a Month string column and a QSO Int32 column, one row for
    ''' each grid row 0 to 11, so its content mirrors the grid as Check_2 left it. Each QSO cell is
    ''' converted to Int32 when assigned, so a grid cell holding a non-numeric value makes this
    ''' throw.
    ''' </summary>
    Private Function GetData5() As System.Data.DataSet
        Dim ds As DataSet = New DataSet()

        ' Create new DataTable instance.
        Dim Data As DataTable = New DataTable

        Dim myXrow As DataRow

        'defining Table structure 
        Data.Columns.Add("Month", System.Type.GetType("System.String"))
        Data.Columns.Add("QSO", System.Type.GetType("System.Int32"))
        ds.Tables.Add(Data)

        ' Column 0 of the grid supplies the month label and column 1 the count written by Check_2.
        myXrow = ds.Tables(0).NewRow
        myXrow(0) = DataGridView1.Rows(0).Cells(0).Value 'month
        myXrow(1) = DataGridView1.Rows(0).Cells(1).Value 'number of qso
        ds.Tables(0).Rows.Add(myXrow)

        myXrow = ds.Tables(0).NewRow
        myXrow(0) = DataGridView1.Rows(1).Cells(0).Value 'month
        myXrow(1) = DataGridView1.Rows(1).Cells(1).Value 'number of qso
        ds.Tables(0).Rows.Add(myXrow)

        myXrow = ds.Tables(0).NewRow
        myXrow(0) = DataGridView1.Rows(2).Cells(0).Value 'month
        myXrow(1) = DataGridView1.Rows(2).Cells(1).Value 'number of qso
        ds.Tables(0).Rows.Add(myXrow)

        myXrow = ds.Tables(0).NewRow
        myXrow(0) = DataGridView1.Rows(3).Cells(0).Value 'month
        myXrow(1) = DataGridView1.Rows(3).Cells(1).Value 'number of qso
        ds.Tables(0).Rows.Add(myXrow)

        myXrow = ds.Tables(0).NewRow
        myXrow(0) = DataGridView1.Rows(4).Cells(0).Value 'month
        myXrow(1) = DataGridView1.Rows(4).Cells(1).Value 'number of qso
        ds.Tables(0).Rows.Add(myXrow)

        myXrow = ds.Tables(0).NewRow
        myXrow(0) = DataGridView1.Rows(5).Cells(0).Value 'month
        myXrow(1) = DataGridView1.Rows(5).Cells(1).Value 'number of qso
        ds.Tables(0).Rows.Add(myXrow)

        myXrow = ds.Tables(0).NewRow
        myXrow(0) = DataGridView1.Rows(6).Cells(0).Value 'month
        myXrow(1) = DataGridView1.Rows(6).Cells(1).Value 'number of qso
        ds.Tables(0).Rows.Add(myXrow)

        myXrow = ds.Tables(0).NewRow
        myXrow(0) = DataGridView1.Rows(7).Cells(0).Value 'month
        myXrow(1) = DataGridView1.Rows(7).Cells(1).Value 'number of qso
        ds.Tables(0).Rows.Add(myXrow)

        myXrow = ds.Tables(0).NewRow
        myXrow(0) = DataGridView1.Rows(8).Cells(0).Value 'month
        myXrow(1) = DataGridView1.Rows(8).Cells(1).Value 'number of qso
        ds.Tables(0).Rows.Add(myXrow)

        myXrow = ds.Tables(0).NewRow
        myXrow(0) = DataGridView1.Rows(9).Cells(0).Value 'month
        myXrow(1) = DataGridView1.Rows(9).Cells(1).Value 'number of qso
        ds.Tables(0).Rows.Add(myXrow)

        myXrow = ds.Tables(0).NewRow
        myXrow(0) = DataGridView1.Rows(10).Cells(0).Value 'month
        myXrow(1) = DataGridView1.Rows(10).Cells(1).Value 'number of qso
        ds.Tables(0).Rows.Add(myXrow)

        myXrow = ds.Tables(0).NewRow
        myXrow(0) = DataGridView1.Rows(11).Cells(0).Value 'month
        myXrow(1) = DataGridView1.Rows(11).Cells(1).Value 'number of qso
        ds.Tables(0).Rows.Add(myXrow)

        Return ds

    End Function

    'Color for Chart
    Private Sub ColorForAwardChartToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ColorForAwardChartToolStripMenuItem.Click
        ' AnyColor lets the dialog offer every available color, not only the basic set.
        ColorDialog1.AnyColor = True
        If ColorDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' The chosen color is kept in chartColor, applied to the first series of Chart2,
            ' Chart3, Chart4 and of Chart1 on three other forms, and stored in My.Settings; Chart5
            ' keeps its orange series.
            chartColor = ColorDialog1.Color

            Chart2.Series(0).Color = chartColor 'color for new award by year chart 
            Chart3.Series(0).Color = chartColor 'color for new award by mode chart
            Chart4.Series(0).Color = chartColor 'color for new award by band chart
            Form6DXCCbyyearallmix.Chart1.Series(0).Color = chartColor 'color for country by year chart
            Form7.Chart1.Series(0).Color = chartColor 'color for country by mode chart
            Form8.Chart1.Series(0).Color = chartColor 'color for country by band chart

            My.Settings.chartColor = chartColor
        End If
    End Sub

    'Open New File
    Private Sub OpenADIFileToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OpenADIFileToolStripMenuItem.Click
        ' Any exception raised while showing the dialog or storing the settings is caught and
        ' nothing further happens, so the form stays open.
        Try

            ' Preselecting the current FileName opens the dialog on the log file already in use.
            OpenFileDialog1.FileName = FileName

            If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then

                ' Only the stored path and title change here. The form does not reload the data
                ' itself; it asks the user to restart Summary and closes.
                FileName = OpenFileDialog1.FileName
                FileTitle = System.IO.Path.GetFileName(FileName)
                My.Settings.FileName = FileName 'save file name 
                My.Settings.FileTitle = FileTitle 'save file name without path

                MsgBox("Click OK to close Summary. Please restart Summary")
                Me.Close()
            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub QSOsByYearToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles QSOsByYearToolStripMenuItem.Click

        ' Check_3 runs before the form is shown, so DT2 is complete and Chart_6 has run by then.
        Check_3()
        Form3QSObymodeyear.Show()

    End Sub
    ''' <summary>
    ''' Builds DT2 from all of DT, ignoring selectYear and selectMode. Each contiguous run of rows
    ''' with the same year in column 0 becomes one DT2 row holding that year and seven counts, so a
    ''' year split across separate runs yields several DT2 rows.
    ''' </summary>
    Private Sub Check_3()
        ' Clearing removes earlier rows, so repeated clicks do not append the same years again.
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

        For X As Integer = 0 To DT.Rows.Count - 1

            ' If tempYear2 is empty, it takes the first row's year, so the first row never closes
            ' a year.
            If tempYear2 = "" Then tempYear2 = DT.Rows(X)(0)

            ' A new year closes the previous one: its counts go into DT2, every counter is reset,
            ' and the current row then counts toward the new year below.
            If DT.Rows(X)(0) <> tempYear2 Then

                DT2.Rows.Add(tempYear2, cwYear, ft4Year, ft8Year, pskYear, rttyyear, ssbYear, otherYear)
                cwYear = 0
                ft4Year = 0
                ft8Year = 0
                pskYear = 0
                rttyyear = 0
                ssbYear = 0
                otherYear = 0
                tempYear2 = DT.Rows(X)(0)

            End If

            ' Modes are matched as exact strings; anything other than the six listed lands in
            ' otherYear. For example, rows (2020, CW), (2020, FT8), (2021, SSB) give DT2 rows 2020
            ' with CW 1 and FT8 1, and 2021 with SSB 1.
            Select Case DT.Rows(X)(4) 'count QSOs for any MODE
                Case "CW" : cwYear += 1
                Case "FT4" : ft4Year += 1
                Case "FT8" : ft8Year += 1
                Case "PSK" : pskYear += 1
                Case "RTTY" : rttyyear += 1
                Case "SSB" : ssbYear += 1
                Case Else : otherYear += 1
            End Select

        Next

        ' The final year has no following change, so it is added here. With DT empty this still
        ' adds one row with an empty year and all zero counts.
        DT2.Rows.Add(tempYear2, cwYear, ft4Year, ft8Year, pskYear, rttyyear, ssbYear, otherYear)

        Chart_6()

    End Sub
End Class
