' Builds the three current-month charts on Form17ThisMonthactivity (QSOs per band, per continent
' and per day) and fills the grid on Form18Informationalentries with filtered rows from DT. Each
' Chart_2x method gets a two-column DataSet from its paired GetData2x function, which turns
' class-level counters into one row per category. It then creates one column series per value
' column, styles the axes, sets the data labels and binds. The counters must hold their values
' before a Chart_2x call, because the GetData functions only read them. The two menu handlers scan
' DT, copy matching rows into the grid, append a blank row, then recolour it through
' InformationalEntryBackcolor before showing the form.
Imports System.Data.SQLite
Imports MMVARILib
Imports System.Windows.Forms
Imports ChilkatDotNet48
Imports CSAudioRecorder
Imports System.Security.Cryptography
Imports System.Runtime.InteropServices
Imports System.Data.OleDb
Imports System.Data.Odbc
Imports GMap.NET
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.Markers

Partial Public Class Form1SummaryMAIN
    Inherits System.Windows.Forms.Form

    'Del mese in corso. Informazioni 3 grafici relativi a QSO eseguiti raggruppati per: banda, continente, giorno
    Dim num160month, num80month, num40month, num30month, num20month, num17month, num15month, num12month, num10month, num6month, numOthermonth, _
        AFmonth, ASmonth, EUmonth, NAmonth, OCmonth, SAmonth, _
        numInformationalEntry, numUnknownDXCC As Integer
    ''' <summary>
    ''' Draws the per-band chart on Chart2. Old series are cleared first, so calling this again
    ''' rebuilds the chart instead of stacking duplicate series.
    ''' </summary>
    Private Sub Chart_21()
        Form17ThisMonthactivity.Chart2.Series.Clear()
        ' GetData21 builds a new DataSet on each call, so counter changes made since the last call
        ' appear once the chart is rebound.
        Dim data As DataSet = GetData21()
        Form17ThisMonthactivity.Chart2.DataSource = data
        Dim i As Integer
        ' Starting at 1 skips column 0, which holds the category labels. With the two columns
        ' GetData21 creates, the loop runs once and makes a single series named "QSO". The
        ' Series(0) references below depend on that one series existing.
        For i = 1 To data.Tables(0).Columns.Count - 1
            Dim seriesName As String = data.Tables(0).Columns(i).ColumnName
            Form17ThisMonthactivity.Chart2.Series.Add(seriesName)
            Form17ThisMonthactivity.Chart2.Series(seriesName).ChartType = DataVisualization.Charting.SeriesChartType.Column
            Form17ThisMonthactivity.Chart2.ChartAreas(0).AxisX.Title = "QSO by Band"
            ' X values are bound by name to column 0 ("Cont") and Y values to the series' own
            ' column. These names must match the DataTable column names for DataBind to find the
            ' data.
            Form17ThisMonthactivity.Chart2.Series(seriesName).XValueMember = data.Tables(0).Columns(0).ColumnName.ToString()
            Form17ThisMonthactivity.Chart2.ChartAreas(0).AxisY.MajorGrid.Enabled = True
            Form17ThisMonthactivity.Chart2.Series(seriesName).YValueMembers = seriesName
            Form17ThisMonthactivity.Chart2.ChartAreas(0).AxisX.MajorGrid.Enabled = False
        Next i
        ' Both colour assignments target the same series, so the later Orange one is the colour in
        ' effect when the chart draws.
        Form17ThisMonthactivity.Chart2.Series(0).Color = Color.CornflowerBlue
        ' "DrawingStyle" is a custom property that column series read; "Cylinder" draws each bar
        ' as a cylinder.
        Form17ThisMonthactivity.Chart2.Series(0)("DrawingStyle") = "Cylinder"
        Form17ThisMonthactivity.Chart2.Series(0).Color = Color.Orange

        With Form17ThisMonthactivity.Chart2.ChartAreas(0).AxisX
            ' An interval of 1 forces a label under each of the eleven band categories instead of
            ' letting the axis skip some.
            .Interval = 1.0
            .IsLabelAutoFit = True
            ' The two flags are ORed so auto-fit may both enlarge and shrink the label font,
            ' within the 8 to 10 pt bounds set next.
            .LabelAutoFitStyle = DataVisualization.Charting.LabelAutoFitStyles.IncreaseFont Or _
                    DataVisualization.Charting.LabelAutoFitStyles.DecreaseFont
            .LabelAutoFitMaxFontSize = 10
            .LabelAutoFitMinFontSize = 8
            .TitleFont = New Font("Arial", 9, FontStyle.Regular)
        End With
        With Form17ThisMonthactivity.Chart2.ChartAreas(0).AxisY
            .IsLabelAutoFit = True
            .LabelAutoFitStyle = DataVisualization.Charting.LabelAutoFitStyles.IncreaseFont Or _
                    DataVisualization.Charting.LabelAutoFitStyles.DecreaseFont
            .LabelAutoFitMaxFontSize = 10
            .LabelAutoFitMinFontSize = 8
            .TitleFont = New Font("Arial", 10, FontStyle.Regular)
        End With
        GrayBackcolor_Chart()
        ' The "#VALY" keyword prints each point's Y value above its bar; an empty string removes
        ' the labels.
        If ShowDataLabelToolStripMenuItem3.Checked = True Then
            Form17ThisMonthactivity.Chart2.Series(0).Label = "#VALY"
        Else
            Form17ThisMonthactivity.Chart2.Series(0).Label = ""
        End If
        ' This check runs after the one above and writes the same property, so this form's own
        ' menu item decides the final label whatever state ShowDataLabelToolStripMenuItem3 is in.
        If Form17ThisMonthactivity.ShowDataLabelToolStripMenuItem.Checked = True Then
            Form17ThisMonthactivity.Chart2.Series(0).Label = "#VALY"
        Else
            Form17ThisMonthactivity.Chart2.Series(0).Label = ""
        End If
        ' DataBind reads DataSource at this point. The series members set above must already be in
        ' place so the values land in the right series.
        Form17ThisMonthactivity.Chart2.DataBind()
    End Sub
    ''' <summary>
    ''' Returns a table with a String "Cont" column and an Int32 "QSO" column, holding eleven rows
    ''' in fixed order from 160M down to 6M, then Other. Row order becomes left-to-right bar order.
    ''' Unset Integer fields are 0, so a band with no assignment shows a zero bar. For example,
    ''' num20month = 37 gives row ("20M", 37), drawn as the fifth bar with height 37.
    ''' </summary>
    Private Function GetData21() As DataSet
        Dim data As New DataSet()
        Dim table As New DataTable

        Dim column As DataColumn
        Dim row As DataRow

        column = New DataColumn()
        column.ColumnName = "Cont"
        ' Type.GetType with the full type name returns the runtime type. Making the QSO column
        ' Int32 lets the chart bind it as a numeric Y value.
        column.DataType = System.Type.GetType("System.String")
        table.Columns.Add(column)

        column = New DataColumn()
        column.ColumnName = "QSO"
        column.DataType = System.Type.GetType("System.Int32")
        table.Columns.Add(column)
        ' The table is added to the DataSet before any rows, so data.Tables(0) below refers to
        ' this same table.
        data.Tables.Add(table)

        ' NewRow only creates a row with the table's schema. It is not part of the table until
        ' Rows.Add, and the order of those Add calls fixes the category order.
        row = data.Tables(0).NewRow
        row(0) = "160M"
        row(1) = num160month
        data.Tables(0).Rows.Add(row)

        row = data.Tables(0).NewRow
        row(0) = "80M"
        row(1) = num80month
        data.Tables(0).Rows.Add(row)

        row = data.Tables(0).NewRow
        row(0) = "40M"
        row(1) = num40month
        data.Tables(0).Rows.Add(row)

        row = data.Tables(0).NewRow
        row(0) = "30M"
        row(1) = num30month
        data.Tables(0).Rows.Add(row)

        row = data.Tables(0).NewRow
        row(0) = "20M"
        row(1) = num20month
        data.Tables(0).Rows.Add(row)

        row = data.Tables(0).NewRow
        row(0) = "17M"
        row(1) = num17month
        data.Tables(0).Rows.Add(row)

        row = data.Tables(0).NewRow
        row(0) = "15M"
        row(1) = num15month
        data.Tables(0).Rows.Add(row)

        row = data.Tables(0).NewRow
        row(0) = "12M"
        row(1) = num12month
        data.Tables(0).Rows.Add(row)

        row = data.Tables(0).NewRow
        row(0) = "10M"
        row(1) = num10month
        data.Tables(0).Rows.Add(row)

        row = data.Tables(0).NewRow
        row(0) = "6M"
        row(1) = num6month
        data.Tables(0).Rows.Add(row)

        row = data.Tables(0).NewRow
        ' Counts not assigned to any of the ten named bands appear under "Other" through
        ' numOthermonth.
        row(0) = "Other"
        row(1) = numOthermonth
        data.Tables(0).Rows.Add(row)

        Return data
    End Function
    ' Chart 2 continente
    Private Sub Chart_22()
        ' Draws the per-continent chart on Chart3. It follows the same steps as Chart_21, with
        ' continent rows and its own axis sizes.
        Form17ThisMonthactivity.Chart3.Series.Clear()
        Dim data As DataSet = GetData22()
        Form17ThisMonthactivity.Chart3.DataSource = data
        Dim i As Integer
        For i = 1 To data.Tables(0).Columns.Count - 1
            Dim seriesName As String = data.Tables(0).Columns(i).ColumnName
            Form17ThisMonthactivity.Chart3.Series.Add(seriesName)
            Form17ThisMonthactivity.Chart3.Series(seriesName).ChartType = DataVisualization.Charting.SeriesChartType.Column
            ' The title is set on every pass of the loop. With the single series, it is
            ' effectively set once.
            Form17ThisMonthactivity.Chart3.ChartAreas(0).AxisX.Title = "QSO by Continent"
            Form17ThisMonthactivity.Chart3.Series(seriesName).XValueMember = data.Tables(0).Columns(0).ColumnName.ToString()
            Form17ThisMonthactivity.Chart3.ChartAreas(0).AxisY.MajorGrid.Enabled = True
            Form17ThisMonthactivity.Chart3.Series(seriesName).YValueMembers = seriesName
            Form17ThisMonthactivity.Chart3.ChartAreas(0).AxisX.MajorGrid.Enabled = False
        Next i
        Form17ThisMonthactivity.Chart3.Series(0).Color = Color.CornflowerBlue
        Form17ThisMonthactivity.Chart3.Series(0)("DrawingStyle") = "Cylinder"
        Form17ThisMonthactivity.Chart3.Series(0).Color = Color.Orange

        With Form17ThisMonthactivity.Chart3.ChartAreas(0).AxisX
            .Interval = 1.0
            .IsLabelAutoFit = True
            .LabelAutoFitStyle = DataVisualization.Charting.LabelAutoFitStyles.IncreaseFont Or _
                    DataVisualization.Charting.LabelAutoFitStyles.DecreaseFont
            ' Equal maximum and minimum sizes fix continent labels at 9 pt, so auto-fit cannot
            ' change their size.
            .LabelAutoFitMaxFontSize = 9
            .LabelAutoFitMinFontSize = 9
            .TitleFont = New Font("Arial", 9, FontStyle.Regular)
        End With
        With Form17ThisMonthactivity.Chart3.ChartAreas(0).AxisY
            .IsLabelAutoFit = True
            .LabelAutoFitStyle = DataVisualization.Charting.LabelAutoFitStyles.IncreaseFont Or _
                    DataVisualization.Charting.LabelAutoFitStyles.DecreaseFont
            .LabelAutoFitMaxFontSize = 10
            .LabelAutoFitMinFontSize = 8
            .TitleFont = New Font("Arial", 10, FontStyle.Regular)
        End With
        GrayBackcolor_Chart()
        ' As in Chart_21, the second check overrides this one, so Form17ThisMonthactivity's menu
        ' item decides the label.
        If ShowDataLabelToolStripMenuItem3.Checked = True Then
            Form17ThisMonthactivity.Chart3.Series(0).Label = "#VALY"
        Else
            Form17ThisMonthactivity.Chart3.Series(0).Label = ""
        End If
        If Form17ThisMonthactivity.ShowDataLabelToolStripMenuItem.Checked = True Then
            Form17ThisMonthactivity.Chart3.Series(0).Label = "#VALY"
        Else
            Form17ThisMonthactivity.Chart3.Series(0).Label = ""
        End If
        Form17ThisMonthactivity.Chart3.DataBind()
    End Sub
    ''' <summary>
    ''' Returns six rows in the order AF, AS, EU, NA, OC, SA from the continent counters. The
    ''' category column keeps the name "Cont", which Chart_22 binds as the X member.
    ''' </summary>
    Private Function GetData22() As DataSet
        Dim data As New DataSet()
        Dim table As New DataTable

        Dim column As DataColumn
        Dim row As DataRow

        column = New DataColumn()
        column.ColumnName = "Cont"
        column.DataType = System.Type.GetType("System.String")
        table.Columns.Add(column)

        column = New DataColumn()
        column.ColumnName = "QSO"
        column.DataType = System.Type.GetType("System.Int32")
        table.Columns.Add(column)
        data.Tables.Add(table)

        row = data.Tables(0).NewRow
        row(0) = "AF"
        row(1) = AFmonth
        data.Tables(0).Rows.Add(row)

        row = data.Tables(0).NewRow
        row(0) = "AS"
        row(1) = ASmonth
        data.Tables(0).Rows.Add(row)

        row = data.Tables(0).NewRow
        row(0) = "EU"
        row(1) = EUmonth
        data.Tables(0).Rows.Add(row)

        row = data.Tables(0).NewRow
        row(0) = "NA"
        row(1) = NAmonth
        data.Tables(0).Rows.Add(row)

        row = data.Tables(0).NewRow
        row(0) = "OC"
        row(1) = OCmonth
        data.Tables(0).Rows.Add(row)

        row = data.Tables(0).NewRow
        row(0) = "SA"
        row(1) = SAmonth
        data.Tables(0).Rows.Add(row)

        Return data
    End Function
    ''' <summary>
    ''' One counter for each calendar day, 1 to 31, read by GetData23. As Integer fields they start
    ''' at 0 until assigned.
    ''' </summary>
    Dim num01Day, num02Day, num03Day, num04Day, num05Day, num06Day, num07Day, num08Day, num09Day, num10Day, _
        num11Day, num12Day, num13Day, num14Day, num15Day, num16Day, num17Day, num18Day, num19Day, num20Day, _
        num21Day, num22Day, num23Day, num24Day, num25Day, num26Day, num27Day, num28Day, num29Day, num30Day, num31Day As Integer
    ''' <summary>
    ''' Draws the per-day chart on Chart4. It uses the same build, style and bind sequence as the
    ''' band and continent charts.
    ''' </summary>
    Private Sub Chart_23()
        Form17ThisMonthactivity.Chart4.Series.Clear()
        Dim data As DataSet = GetData23()
        Form17ThisMonthactivity.Chart4.DataSource = data
        Dim i As Integer
        For i = 1 To data.Tables(0).Columns.Count - 1
            Dim seriesName As String = data.Tables(0).Columns(i).ColumnName
            Form17ThisMonthactivity.Chart4.Series.Add(seriesName)
            Form17ThisMonthactivity.Chart4.Series(seriesName).ChartType = DataVisualization.Charting.SeriesChartType.Column
            Form17ThisMonthactivity.Chart4.ChartAreas(0).AxisX.Title = "QSO by Day"
            Form17ThisMonthactivity.Chart4.Series(seriesName).XValueMember = data.Tables(0).Columns(0).ColumnName.ToString()
            Form17ThisMonthactivity.Chart4.ChartAreas(0).AxisY.MajorGrid.Enabled = True
            Form17ThisMonthactivity.Chart4.Series(seriesName).YValueMembers = seriesName
            Form17ThisMonthactivity.Chart4.ChartAreas(0).AxisX.MajorGrid.Enabled = False
        Next i
        Form17ThisMonthactivity.Chart4.Series(0).Color = Color.CornflowerBlue
        Form17ThisMonthactivity.Chart4.Series(0)("DrawingStyle") = "Cylinder"
        Form17ThisMonthactivity.Chart4.Series(0).Color = Color.Orange

        With Form17ThisMonthactivity.Chart4.ChartAreas(0).AxisX
            ' With 31 day categories, an interval of 5 labels only every fifth position on the
            ' axis. Bars are still drawn for every day.
            .Interval = 5.0
            .IsLabelAutoFit = True
            .LabelAutoFitStyle = DataVisualization.Charting.LabelAutoFitStyles.IncreaseFont Or _
                    DataVisualization.Charting.LabelAutoFitStyles.DecreaseFont
            .LabelAutoFitMaxFontSize = 10
            .LabelAutoFitMinFontSize = 7
            .TitleFont = New Font("Arial", 9, FontStyle.Regular)
        End With
        With Form17ThisMonthactivity.Chart4.ChartAreas(0).AxisY
            .IsLabelAutoFit = True
            .LabelAutoFitStyle = DataVisualization.Charting.LabelAutoFitStyles.IncreaseFont Or _
                    DataVisualization.Charting.LabelAutoFitStyles.DecreaseFont
            ' The Y-axis label size is pinned at 9 pt here, unlike the 8 to 10 pt range used on
            ' the other two charts.
            .LabelAutoFitMaxFontSize = 9
            .LabelAutoFitMinFontSize = 9
            .TitleFont = New Font("Arial", 9, FontStyle.Regular)
        End With
        GrayBackcolor_Chart()
        If ShowDataLabelToolStripMenuItem3.Checked = True Then
            Form17ThisMonthactivity.Chart4.Series(0).Label = "#VALY"
        Else
            Form17ThisMonthactivity.Chart4.Series(0).Label = ""
        End If

        ' Overrides the check above, as in the other two chart methods.
        If Form17ThisMonthactivity.ShowDataLabelToolStripMenuItem.Checked = True Then
            Form17ThisMonthactivity.Chart4.Series(0).Label = "#VALY"
        Else
            Form17ThisMonthactivity.Chart4.Series(0).Label = ""
        End If
        Form17ThisMonthactivity.Chart4.DataBind()
    End Sub
    ''' <summary>
    ''' Returns 31 rows whatever the month's length. In a 30-day month, row "31" still appears with
    ''' whatever num31Day holds. The "Day" column is a String, so "1" to "31" act as categorical
    ''' labels in row order, not as numeric X values.
    ''' </summary>
    Private Function GetData23() As DataSet
        Dim data As New DataSet()
        Dim table As New DataTable

        Dim column As DataColumn
        Dim row As DataRow

        column = New DataColumn()
        column.ColumnName = "Day"
        column.DataType = System.Type.GetType("System.String")
        table.Columns.Add(column)

        column = New DataColumn()
        column.ColumnName = "QSO"
        column.DataType = System.Type.GetType("System.Int32")
        table.Columns.Add(column)
        data.Tables.Add(table)

        row = data.Tables(0).NewRow
        row(0) = "1"
        row(1) = num01Day
        data.Tables(0).Rows.Add(row)

        row = data.Tables(0).NewRow
        row(0) = "2"
        row(1) = num02Day
        data.Tables(0).Rows.Add(row)

        row = data.Tables(0).NewRow
        row(0) = "3"
        row(1) = num03Day
        data.Tables(0).Rows.Add(row)

        row = data.Tables(0).NewRow
        row(0) = "4"
        row(1) = num04Day
        data.Tables(0).Rows.Add(row)

        row = data.Tables(0).NewRow
        row(0) = "5"
        row(1) = num05Day
        data.Tables(0).Rows.Add(row)

        row = data.Tables(0).NewRow
        row(0) = "6"
        row(1) = num06Day
        data.Tables(0).Rows.Add(row)

        row = data.Tables(0).NewRow
        row(0) = "7"
        row(1) = num07Day
        data.Tables(0).Rows.Add(row)

        row = data.Tables(0).NewRow
        row(0) = "8"
        row(1) = num08Day
        data.Tables(0).Rows.Add(row)

        row = data.Tables(0).NewRow
        row(0) = "9"
        row(1) = num09Day
        data.Tables(0).Rows.Add(row)

        row = data.Tables(0).NewRow
        row(0) = "10"
        row(1) = num10Day
        data.Tables(0).Rows.Add(row)

        row = data.Tables(0).NewRow
        row(0) = "11"
        row(1) = num11Day
        data.Tables(0).Rows.Add(row)

        row = data.Tables(0).NewRow
        row(0) = "12"
        row(1) = num12Day
        data.Tables(0).Rows.Add(row)

        row = data.Tables(0).NewRow
        row(0) = "13"
        row(1) = num13Day
        data.Tables(0).Rows.Add(row)

        row = data.Tables(0).NewRow
        row(0) = "14"
        row(1) = num14Day
        data.Tables(0).Rows.Add(row)

        row = data.Tables(0).NewRow
        row(0) = "15"
        row(1) = num15Day
        data.Tables(0).Rows.Add(row)

        row = data.Tables(0).NewRow
        row(0) = "16"
        row(1) = num16Day
        data.Tables(0).Rows.Add(row)

        row = data.Tables(0).NewRow
        row(0) = "17"
        row(1) = num17Day
        data.Tables(0).Rows.Add(row)

        row = data.Tables(0).NewRow
        row(0) = "18"
        row(1) = num18Day
        data.Tables(0).Rows.Add(row)

        row = data.Tables(0).NewRow
        row(0) = "19"
        row(1) = num19Day
        data.Tables(0).Rows.Add(row)

        row = data.Tables(0).NewRow
        row(0) = "20"
        row(1) = num20Day
        data.Tables(0).Rows.Add(row)

        row = data.Tables(0).NewRow
        row(0) = "21"
        row(1) = num21Day
        data.Tables(0).Rows.Add(row)

        row = data.Tables(0).NewRow
        row(0) = "22"
        row(1) = num22Day
        data.Tables(0).Rows.Add(row)

        row = data.Tables(0).NewRow
        row(0) = "23"
        row(1) = num23Day
        data.Tables(0).Rows.Add(row)

        row = data.Tables(0).NewRow
        row(0) = "24"
        row(1) = num24Day
        data.Tables(0).Rows.Add(row)

        row = data.Tables(0).NewRow
        row(0) = "25"
        row(1) = num25Day
        data.Tables(0).Rows.Add(row)

        row = data.Tables(0).NewRow
        row(0) = "26"
        row(1) = num26Day
        data.Tables(0).Rows.Add(row)

        row = data.Tables(0).NewRow
        row(0) = "27"
        row(1) = num27Day
        data.Tables(0).Rows.Add(row)

        row = data.Tables(0).NewRow
        row(0) = "28"
        row(1) = num28Day
        data.Tables(0).Rows.Add(row)

        row = data.Tables(0).NewRow
        row(0) = "29"
        row(1) = num29Day
        data.Tables(0).Rows.Add(row)

        row = data.Tables(0).NewRow
        row(0) = "30"
        row(1) = num30Day
        data.Tables(0).Rows.Add(row)

        row = data.Tables(0).NewRow
        row(0) = "31"
        row(1) = num31Day
        data.Tables(0).Rows.Add(row)

        Return data
    End Function
    Private Sub ShowInformationalEntriesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowInformationalEntriesToolStripMenuItem.Click
        Dim a As Integer
        ' a is the index of the next grid row. Because the grid is cleared first, each Rows.Add
        ' appends at index a, so a and the new row stay in step.
        With Form18Informationalentries.DataGridView1
            .Rows.Clear()
            For counter As Integer = 0 To DT.Rows.Count - 1
                ' InStr returns the 1-based position of "=" or 0 when it is absent, so an "="
                ' anywhere in column 2 selects the row. For example, "AB=CD" gives 3 and the row
                ' is listed.
                If InStr(DT.Rows(counter).Item(2), "=") <> 0 Then
                    .Rows.Add()
                    ' Cell 0 joins DT columns 0 and 1 with "-". Cells 2, 3 and 4 take DT columns
                    ' 4, 5 and 3, so the grid order differs from DT's column order.
                    .Rows(a).Cells(0).Value = DT.Rows(counter).Item(0) + "-" + DT.Rows(counter).Item(1)
                    .Rows(a).Cells(1).Value = DT.Rows(counter).Item(2)
                    .Rows(a).Cells(2).Value = DT.Rows(counter).Item(4)
                    .Rows(a).Cells(3).Value = DT.Rows(counter).Item(5)
                    .Rows(a).Cells(4).Value = DT.Rows(counter).Item(3)
                    a += 1
                End If
            Next
            ' Runs after the loop, so the grid always ends with one extra empty row, even when no
            ' DT row matched.
            .Rows.Add()
        End With
        ' Str puts a leading space before non-negative numbers, e.g. Str(12) gives " 12". The
        ' count shown comes from numInformationalEntry, not from the rows counted by a.
        Form18Informationalentries.Text = Str(numInformationalEntry) + " Informational entries"
        InformationalEntryBackcolor()
        Form18Informationalentries.Show()
        ' Clearing the selection after Show keeps the first row from appearing highlighted when
        ' the form opens.
        Form18Informationalentries.DataGridView1.ClearSelection()
    End Sub
    ''' <summary>
    ''' Fills the same grid with the same cell layout as the informational-entries handler,
    ''' selecting DT rows whose column 3 equals "000" instead.
    ''' </summary>
    Private Sub ShowQSOsWithUnknownDXCCToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ShowQSOsWithUnknownDXCCToolStripMenuItem.Click
        Dim a As Integer
        With Form18Informationalentries.DataGridView1
            .Rows.Clear()
            For counter As Integer = 0 To DT.Rows.Count - 1
                ' Only rows whose column 3 is exactly "000" are listed, and they are shown with
                ' that same value in cell 4.
                If DT.Rows(counter).Item(3) = "000" Then
                    .Rows.Add()
                    .Rows(a).Cells(0).Value = DT.Rows(counter).Item(0) + "-" + DT.Rows(counter).Item(1)
                    .Rows(a).Cells(1).Value = DT.Rows(counter).Item(2)
                    .Rows(a).Cells(2).Value = DT.Rows(counter).Item(4)
                    .Rows(a).Cells(3).Value = DT.Rows(counter).Item(5)
                    .Rows(a).Cells(4).Value = DT.Rows(counter).Item(3)
                    a += 1
                End If
            Next
            .Rows.Add()
        End With
        ' The title count comes from numUnknownDXCC and carries the same leading space from Str as
        ' the informational title.
        Form18Informationalentries.Text = Str(numUnknownDXCC) + " QSOs with unknown DXCC"
        InformationalEntryBackcolor()
        Form18Informationalentries.Show()
        Form18Informationalentries.DataGridView1.ClearSelection()
    End Sub
    ''' <summary>
    ''' Applies one colour pair to every row, including the trailing blank row, according to
    ''' GrayBackcolorToolStripMenuItem.
    ''' </summary>
    Private Sub InformationalEntryBackcolor()
        With Form18Informationalentries.DataGridView1
            Dim rowNum As Integer
            Dim cellNum As Integer
            For rowNum = 0 To .Rows.Count - 1
                ' The fixed range 0 to 4 covers the five cells the handlers fill, so the grid
                ' needs at least five columns or indexing fails.
                For cellNum = 0 To 4
                    ' The gray menu item selects white text on DimGray; otherwise black on white.
                    ' It is read again for each cell, so both handlers reflect its current state.
                    If GrayBackcolorToolStripMenuItem.Checked = True Then
                        .Rows(rowNum).Cells(cellNum).Style.ForeColor = Color.White
                        .Rows(rowNum).Cells(cellNum).Style.BackColor = Color.DimGray
                    Else
                        .Rows(rowNum).Cells(cellNum).Style.ForeColor = Color.Black
                        .Rows(rowNum).Cells(cellNum).Style.BackColor = Color.White
                    End If
                Next
            Next
            ' Clearing the selection and the current cell removes the default highlight, which
            ' would otherwise cover the colours just set on one cell.
            .ClearSelection()
            .CurrentCell = Nothing
        End With
    End Sub
    ''' <summary>
    ''' Opens Form16's default instance with Show, which is modeless, so this form stays usable
    ''' while Form16 is open.
    ''' </summary>
    Private Sub DXCCChallengePointToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DXCCChallengePointToolStripMenuItem.Click
        Form16.Show()
    End Sub
End Class
