Imports System.Windows.Forms.DataVisualization.Charting

Partial Public Class Form1Summary
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Clearing first lets this run again, because Series.Add throws when a series with the same
    ''' name already exists.
    ''' </summary>
    Private Sub Chart_8()
        Form8AllTime.ChartQSLRCVDSENT.Series.Clear()
        'Call the GetData method.
        Dim ds As DataSet = GetData_8()
        'Set the datasource to the DataSet returned 
        'from the method.
        Form8AllTime.ChartQSLRCVDSENT.DataSource = ds
        'Loop and add series values
        Dim colIndex As Integer
        ' Column 0 holds the bar labels and serves as the X member. Each later column (Sent, Rcvd)
        ' becomes its own series.
        For colIndex = 1 To ds.Tables(0).Columns.Count - 1
            Dim series As String = ds.Tables(0).Columns(colIndex).ColumnName
            'Create a new series.
            Form8AllTime.ChartQSLRCVDSENT.Series.Add(series)
            'Set the chart type to Bar.
            Form8AllTime.ChartQSLRCVDSENT.Series(series).ChartType = SeriesChartType.Bar
            'Set the member column for the label text.
            Form8AllTime.ChartQSLRCVDSENT.Series(series).XValueMember = ds.Tables(0).Columns(0).ColumnName.ToString()
            Form8AllTime.ChartQSLRCVDSENT.ChartAreas(0).AxisX.MajorGrid.Enabled = False
            Form8AllTime.ChartQSLRCVDSENT.ChartAreas(0).AxisX.MinorGrid.Enabled = False
            'Set the member column for the drawing of the Bar.
            Form8AllTime.ChartQSLRCVDSENT.Series(series).YValueMembers = series
        Next
        ' Y axis labels and gridlines step in an interval chosen by the chart from the counts.
        Form8AllTime.ChartQSLRCVDSENT.ChartAreas(0).AxisY.Interval = 0
        'Set custom property DrawingStyle.
        Form8AllTime.ChartQSLRCVDSENT.Series.Item(0)("DrawingStyle") = "Cylinder"
        ' Series 0 and 1 exist because GetData_8 always adds exactly two numeric columns.
        Form8AllTime.ChartQSLRCVDSENT.Series.Item(1)("DrawingStyle") = "Cylinder"

        'Tell the chart to perform databinding. 
        Form8AllTime.ChartQSLRCVDSENT.DataBind()

    End Sub

    ''' <summary>
    ''' Returns one table with three rows (QSL, LoTW, eQSL) and the columns label, Sent, Rcvd.
    ''' </summary>
    Private Function GetData_8() As DataSet
        Dim dsDataSet As New DataSet
        'Create a new DataTable.
        Dim dt As New Data.DataTable()

        dt.Columns.Add("eQsl", Type.GetType("System.String"))
        dt.Columns.Add("Sent", Type.GetType("System.Int32"))
        dt.Columns.Add("Rcvd", Type.GetType("System.Int32"))

        'Add DataTable To DataSet.
        dsDataSet.Tables.Add(dt)

        'Add rows values to the Table.  
        Dim dtRow As DataRow = dsDataSet.Tables(0).NewRow
        dtRow(0) = "QSL"
        ' Grid row 1 feeds Sent and row 0 feeds Rcvd. Cells 1 to 3 map to QSL, LoTW and eQSL, and
        ' their values must convert to Int32.
        dtRow(1) = Form8AllTime.DataGridViewRCVDSENT.Rows(1).Cells(1).Value
        dtRow(2) = Form8AllTime.DataGridViewRCVDSENT.Rows(0).Cells(1).Value

        dsDataSet.Tables(0).Rows.Add(dtRow)

        dtRow = dsDataSet.Tables(0).NewRow
        dtRow(0) = "LoTW"
        dtRow(1) = Form8AllTime.DataGridViewRCVDSENT.Rows(1).Cells(2).Value
        dtRow(2) = Form8AllTime.DataGridViewRCVDSENT.Rows(0).Cells(2).Value
        dsDataSet.Tables(0).Rows.Add(dtRow)

        dtRow = dsDataSet.Tables(0).NewRow
        dtRow(0) = "eQSL"
        dtRow(1) = Form8AllTime.DataGridViewRCVDSENT.Rows(1).Cells(3).Value
        dtRow(2) = Form8AllTime.DataGridViewRCVDSENT.Rows(0).Cells(3).Value
        dsDataSet.Tables(0).Rows.Add(dtRow)


        Return dsDataSet
    End Function
    Private Sub QSOYearToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles QSOYearToolStripMenuItem.Click
        QSOYearChart()
    End Sub

    Private Sub CumulativeQSOToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CumulativeQSOToolStripMenuItem.Click
        CummulativeQSO()
    End Sub

    Private Sub CumulativeDXCCToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CumulativeDXCCToolStripMenuItem.Click
        CummulativeDXCC()
    End Sub

    Private Sub QSLRcvdSendRaioToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles QSLRcvdSendRaioToolStripMenuItem.Click
        QSL()
    End Sub


    Private Sub QSOContinentToolStripMenuItem_Click(sender As Object, e As EventArgs)

    End Sub


    ''' <summary>
    ''' Val turns a non-numeric stored setting into 0.
    ''' </summary>
    Sub RestoreWindowPosition()
        ' restoring window position and size:
        Me.Top = Val(GetSettings("SummaryTop", 195))
        Me.Left = Val(GetSettings("SummaryLeft", 105))
        Me.Height = Val(GetSettings("SummaryHeight", 719))
        Me.Width = Val(GetSettings("SummaryWidth", 555))
    End Sub
    Sub SaveWindowPosition()
        ' saving window position and size:
        If Not Me.Visible Then
            Exit Sub
        End If
        ' A minimized window reports off-screen coordinates, so saving them would restore the form
        ' out of view.
        If WindowState = FormWindowState.Minimized Then Exit Sub
        ' A Top or Left of zero or less is not saved, so the last stored value stays.
        If Me.Top > 0 Then
            SaveSettings("SummaryTop", CStr(Me.Top))
        End If
        If Me.Left > 0 Then
            SaveSettings("SummaryLeft", CStr(Me.Left))
        End If
        SaveSettings("SummaryHeight", CStr(Me.Height))
        SaveSettings("SummaryWidth", CStr(Me.Width))
    End Sub

    Private Sub Form1summary_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Dim Message = MessageBox.Show("Are you sure of want close The Summary application?", "Close",
               MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If Message = DialogResult.Yes Then


        Else
            e.Cancel = True
        End If
        ' This runs even when closing is cancelled.
        SaveWindowPosition()
    End Sub

End Class
