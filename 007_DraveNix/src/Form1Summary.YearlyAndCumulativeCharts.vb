' Builds the yearly and cumulative statistics windows from the ADIF logbook whose path is held in
' FileADIF. Each reader opens the file as file number 1, joins physical lines into one record
' string, and pulls tag values out by fixed character offsets. The yearly readers write one grid
' row whenever the four-digit year changes and add the last year after the loop. The filled grids
' are then either copied into a DataSet by GetData_6 or GetData_7 and bound to a column chart by
' Chart_6 or Chart_7, or handed to Chart_5 or Chart_8, before the matching form is shown. The
' record text, the year being grouped and the year range live in class-level fields that all the
' readers share.
Imports System.Data.OleDb
Imports System.IO
Imports GMap.NET
Imports GMap.NET.MapProviders
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.Markers
Imports System.Data.SQLite
Imports CSAudioRecorder
Imports NDde.Client
Imports System.Security.Cryptography
Imports chilkat

Partial Public Class Form1Summary
    Inherits System.Windows.Forms.Form



    Private Sub Label7_Click(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Rebuilds the DXCC chart from the grid filled by CummulativeDXCC. Every DataSet column after
    ''' the first becomes one column series named after that column, with the first column (Year) as
    ''' its X member; with GetData_6's two columns this gives one series named DXCC. The series are
    ''' cleared first so a repeated call starts from an empty collection.
    ''' </summary>
    Private Sub Chart_6()
        Form5QSoDxcc.ChartSeries.Series.Clear()
        Dim sChartData As DataSet = GetData_6()
        'Binding
        Form5QSoDxcc.ChartSeries.DataSource = sChartData
        For v = 1 To sChartData.Tables(0).Columns.Count - 1
            Dim vChartYBind = sChartData.Tables(0).Columns(v).ColumnName
            Form5QSoDxcc.ChartSeries.Series.Add(vChartYBind)
            'Với mỗi giá trị, mặc định kiểu chart là Column
            Form5QSoDxcc.ChartSeries.Series(vChartYBind).ChartType = DataVisualization.Charting.SeriesChartType.Column
            Form5QSoDxcc.ChartSeries.Series(vChartYBind).Label = ""
            Form5QSoDxcc.ChartSeries.Series(vChartYBind).Font = New Font("Arial", 8, FontStyle.Bold)
            Form5QSoDxcc.ChartSeries.Series(vChartYBind).XValueMember = sChartData.Tables(0).Columns(0).ColumnName.ToString
            Form5QSoDxcc.ChartSeries.ChartAreas(0).AxisX.MajorGrid.Enabled = False
            Form5QSoDxcc.ChartSeries.ChartAreas(0).AxisX.MinorGrid.Enabled = False



            Form5QSoDxcc.ChartSeries.Series(vChartYBind).YValueMembers = vChartYBind
        Next
        ' DataBind runs only after every series has its X and Y members, because it reads the
        ' DataSource through those member names.
        Form5QSoDxcc.ChartSeries.DataBind()

        With Form5QSoDxcc.ChartSeries.ChartAreas(0).AxisX
            .Interval = 5
            .IsLabelAutoFit = True
            .LabelAutoFitStyle = DataVisualization.Charting.LabelAutoFitStyles.IncreaseFont Or DataVisualization.Charting.LabelAutoFitStyles.DecreaseFont
            .LabelAutoFitMaxFontSize = 9
            .LabelAutoFitMinFontSize = 5
            .TitleFont = New Font("Arial", 10, FontStyle.Bold)
            .TitleForeColor = Color.Black
        End With

        With Form5QSoDxcc.ChartSeries.ChartAreas(0).AxisY
            .Interval = 50
            .LabelAutoFitMaxFontSize = 8
            .LabelAutoFitMinFontSize = 5

        End With

        With Form5QSoDxcc.ChartSeries.ChartAreas(0).AxisY2

            .Interval = 50
            .LabelAutoFitMaxFontSize = 8
            .LabelAutoFitMinFontSize = 5
        End With


    End Sub

    'Get dữ liệu
    Private Function GetData_6() As DataSet
        ' Copies the first two cells of each DataGridViewDxcc row, in grid order, into a one-table
        ' DataSet with the columns Year and DXCC. Both columns are typed String, so the counts
        ' bound as Y values are stored as text.
        Dim ds As New DataSet
        Dim dt As New DataTable
        With dt
            .Columns.Add("Year", System.Type.GetType("System.String"))
            .Columns.Add("DXCC", System.Type.GetType("System.String"))
        End With
        ds.Tables.Add(dt)
        'Tạo vòng lặp để thêm dữ liệu vào dt

        Dim dr As DataRow
        For i = 0 To Form5QSoDxcc.DataGridViewDxcc.Rows.Count - 1
            dr = ds.Tables(0).NewRow
            dr(0) = Form5QSoDxcc.DataGridViewDxcc.Rows(i).Cells(0).Value()
            dr(1) = Form5QSoDxcc.DataGridViewDxcc.Rows(i).Cells(1).Value()
            ds.Tables(0).Rows.Add(dr)
        Next
        Return ds
    End Function

    ''' <summary>
    ''' Uses the same binding as Chart_6, but for the cumulative QSO grid: the single series is
    ''' named Cumulative QSOs and takes Year as X. Only the X axis is styled here, so the Y axes
    ''' keep whatever settings they already have.
    ''' </summary>
    Private Sub Chart_7()
        Form7Cumulative.ChartCumulative.Series.Clear()
        Dim sChartData As DataSet = GetData_7()
        'Binding
        Form7Cumulative.ChartCumulative.DataSource = sChartData
        For v = 1 To sChartData.Tables(0).Columns.Count - 1
            Dim vChartYBind = sChartData.Tables(0).Columns(v).ColumnName
            Form7Cumulative.ChartCumulative.Series.Add(vChartYBind)
            'Với mỗi giá trị, mặc định kiểu chart là Column
            Form7Cumulative.ChartCumulative.Series(vChartYBind).ChartType = DataVisualization.Charting.SeriesChartType.Column
            Form7Cumulative.ChartCumulative.Series(vChartYBind).Label = ""
            Form7Cumulative.ChartCumulative.Series(vChartYBind).Font = New Font("Arial", 8, FontStyle.Bold)
            Form7Cumulative.ChartCumulative.Series(vChartYBind).XValueMember = sChartData.Tables(0).Columns(0).ColumnName.ToString
            Form7Cumulative.ChartCumulative.ChartAreas(0).AxisX.MajorGrid.Enabled = False
            Form7Cumulative.ChartCumulative.ChartAreas(0).AxisX.MinorGrid.Enabled = False
            Form7Cumulative.ChartCumulative.Series(vChartYBind).YValueMembers = vChartYBind
        Next
        Form7Cumulative.ChartCumulative.DataBind()

        With Form7Cumulative.ChartCumulative.ChartAreas(0).AxisX
            .Interval = 5
            .IsLabelAutoFit = True
            .LabelAutoFitStyle = DataVisualization.Charting.LabelAutoFitStyles.IncreaseFont Or DataVisualization.Charting.LabelAutoFitStyles.DecreaseFont
            .LabelAutoFitMaxFontSize = 9
            .LabelAutoFitMinFontSize = 5
            .TitleFont = New Font("Arial", 10, FontStyle.Bold)
            .TitleForeColor = Color.Black
        End With


    End Sub

    'Get dữ liệu
    Private Function GetData_7() As DataSet
        ' Copies the first two cells of each DataGridCumulative row into a Year / Cumulative QSOs
        ' table, both typed String, for Chart_7 to bind.
        Dim ds As New DataSet
        Dim dt As New DataTable
        With dt
            .Columns.Add("Year", System.Type.GetType("System.String"))
            .Columns.Add("Cumulative QSOs", System.Type.GetType("System.String"))
        End With
        ds.Tables.Add(dt)
        'Tạo vòng lặp để thêm dữ liệu vào dt

        Dim dr As DataRow
        For i = 0 To Form7Cumulative.DataGridCumulative.Rows.Count - 1
            dr = ds.Tables(0).NewRow
            dr(0) = Form7Cumulative.DataGridCumulative.Rows(i).Cells(0).Value()
            dr(1) = Form7Cumulative.DataGridCumulative.Rows(i).Cells(1).Value()
            ds.Tables(0).Rows.Add(dr)
        Next

        Return ds
    End Function

    Private Sub MenuStrip1_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles MenuSummary.ItemClicked
    End Sub
    Private Sub OpenADIFFileToolStripMenuItem_Click_1(sender As Object, e As EventArgs) Handles OpenADIFFileToolStripMenuItem.Click


        ' Cancelling leaves FileADIF and both text boxes unchanged. On OK the chosen path goes
        ' into FileADIF, which every reader here opens, before ClearTable and ReadADIF run.
        If OpenFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            FileADIF = OpenFileDialog1.FileName
            FileTitle = Path.GetFileName(FileADIF)
            TextBox1.Text = FileADIF
            TextBox2.Text = FileTitle
            ClearTable()
            ReadADIF()
        Else

        End If

    End Sub

    ''' <summary>
    ''' Counts records per mode for each run of consecutive records that share a year. Each run gets
    ''' one DataGridView4 row holding the year and then CW, FT4, FT8, PSK31, RTTY, SSB and Others,
    ''' and Chart_5 draws the result. A row is cut only when a record's year differs from the one
    ''' before it, so each year gets exactly one row only if the file is in date order.
    ''' </summary>
    Private Sub QSOYearChart()

        ' Index of the next grid row. It stays in step with Rows.Add because the grid was cleared
        ' first.
        Dim f As Integer

        DataGridView4.Rows.Clear()
        Try
            ' The other readers here also use file number 1 and close it after their read loop, so
            ' they must run one at a time.
            FileOpen(1, FileADIF, OpenMode.Input)
        Catch ex As Exception
            MsgBox("Logbook ADIF Not found. Open correct Logbook ADIF.")
            Exit Sub
        End Try
        tempYear2 = ""

        pCW = 0
        pFT4 = 0
        pFT8 = 0
        pPSK31 = 0
        pRTTY = 0
        pSSB = 0
        pOthers = 0

        Do Until EOF(1)
            strTemp = LineInput(1)
            If strTemp = "" Then
                GoTo nextLoop
            End If
            ' A record may span several lines. Lines are appended to strTemp2 until one containing
            ' <EOR> arrives, and that line completes strLine; blank lines are skipped.
            If InStr(strTemp, "<EOR>") = 0 Then
                strTemp2 = strTemp2 + strTemp
                GoTo nextLoop
            Else
                strLine = strTemp2 + strTemp
                strTemp2 = ""
            End If

            'Modes
            posMode = InStr(strLine, "<MODE:")
            ' The tag length is read from the single digit after <MODE:, and the value starts two
            ' characters later, past the closing >. For <MODE:2>CW the digit is 2 and strMode is
            ' CW, so this relies on a one-digit length.
            lenMode = Val(Mid(strLine, posMode + 6, 1))
            strMode = Mid(strLine, posMode + 8, lenMode)

            strSubMode = ""
            posSubMode = InStr(strLine, "<SUBMODE:")
            If posSubMode <> 0 Then
                ' SUBMODE uses the same layout, shifted by its nine-character prefix:
                ' <SUBMODE:3>FT4 gives length 3 and the value FT4.
                lenSubMode = Val(Mid(strLine, posSubMode + 9, 1))
                strSubMode = Mid(strLine, posSubMode + 11, lenSubMode)
            End If

            totalYear += 1

            'Year
            posDate = InStr(strLine, "<QSO_DATE:8:D>")
            ' The date tag is 14 characters long, so the eight-digit date starts right after it
            ' and its first four characters are the year: <QSO_DATE:8:D>20190315 gives 2019.
            strDate = Mid(strLine, posDate + 14, 8)
            strYear = Mid(strDate, 1, 4)

            ' The first record sets both the year being counted and fromYear, which goes into the
            ' window title.
            If tempYear2 = "" Then
                tempYear2 = strYear
                fromYear = tempYear2
            End If

            ' A new year closes the previous one: its totals go into row f and the counters
            ' restart at zero. Only then is the current record counted below, so it lands in the
            ' new year.
            If strYear <> tempYear2 Then

                DataGridView4.Rows.Add()

                DataGridView4.Rows(f).Cells(0).Value = tempYear2
                DataGridView4.Rows(f).Cells(1).Value = pCW
                DataGridView4.Rows(f).Cells(2).Value = pFT4
                DataGridView4.Rows(f).Cells(3).Value = pFT8
                DataGridView4.Rows(f).Cells(4).Value = pPSK31
                DataGridView4.Rows(f).Cells(5).Value = pRTTY
                DataGridView4.Rows(f).Cells(6).Value = pSSB
                DataGridView4.Rows(f).Cells(7).Value = pOthers
                pCW = 0
                pFT4 = 0
                pFT8 = 0
                pPSK31 = 0
                pRTTY = 0
                pSSB = 0
                pOthers = 0

                tempYear2 = strYear
                f = f + 1
            End If

                ' Modes are matched exactly, and any mode not listed here, including an empty one,
                ' counts as Others.
                Select Case strMode
                    Case "CW"
                        pCW = pCW + 1
                    ' An MFSK record counts as FT4 only when its submode reads "FT4". Any other
                    ' MFSK submode, or none, counts as Others.
                    Case "MFSK"
                        If strSubMode = "FT4" Then
                            pFT4 = pFT4 + 1
                        Else
                            pOthers = pOthers + 1
                        End If
                    Case "FT8"
                        pFT8 = pFT8 + 1
                    Case "PSK31"
                        pPSK31 = pPSK31 + 1
                    Case "RTTY"
                        pRTTY = pRTTY + 1
                    Case "SSB"
                        pSSB = pSSB + 1
                    Case Else
                        pOthers = pOthers + 1
                End Select

nextLoop:
        Loop
        ' The last year never meets a year change, so its row is written after the loop. If no
        ' record was read, tempYear2 stays empty and this writes one row with an empty year and
        ' zero counts.
        toYear = tempYear2


        DataGridView4.Rows.Add()
        DataGridView4.Rows(f).Cells(0).Value = tempYear2
        DataGridView4.Rows(f).Cells(1).Value = pCW
        DataGridView4.Rows(f).Cells(2).Value = pFT4
        DataGridView4.Rows(f).Cells(3).Value = pFT8
        DataGridView4.Rows(f).Cells(4).Value = pPSK31
        DataGridView4.Rows(f).Cells(5).Value = pRTTY
        DataGridView4.Rows(f).Cells(6).Value = pSSB
        DataGridView4.Rows(f).Cells(7).Value = pOthers

        FileClose(1)

        Chart_5()
        Form4QSoyear.Show()
        Form4QSoyear.Text = "QSO by Year    from " & fromYear & " to " & toYear

    End Sub
    ''' <summary>
    ''' Builds the running count of distinct DXCC codes per year into DataGridViewDxcc and charts it
    ''' with Chart_6. Rows are grouped as in QSOYearChart, so records are expected in date order.
    ''' </summary>
    Private Sub CummulativeDXCC()

        Dim f As Integer

        Form5QSoDxcc.DataGridViewDxcc.Rows.Clear()
        Try
            FileOpen(1, FileADIF, OpenMode.Input)
        Catch ex As Exception
            MsgBox("Logbook ADIF Not found. Open correct Logbook ADIF.")
            Exit Sub
        End Try
        tempYear2 = ""

        cumulativeDXCC = 0
        tempDXCC = 0
        strCumulativeDXCC = ""
        strTempDXCC = ""

        Do Until EOF(1)
            strTemp = LineInput(1)
            If strTemp = "" Then
                GoTo nextLoop
            End If
            If InStr(strTemp, "<EOR>") = 0 Then
                strTemp2 = strTemp2 + strTemp
                GoTo nextLoop
            Else
                strLine = strTemp2 + strTemp
                strTemp2 = ""
            End If

            'DXCC
            posDXCC = InStr(strLine, "<DXCC:")
            lenDXCC = Val(Mid(strLine, posDXCC + 6, 1))
            strDXCC = Mid(strLine, posDXCC + 8, lenDXCC)
            ' Codes are padded to three digits, so each stored entry is exactly three digits
            ' followed by CRLF. A three-digit search can then only match a whole entry: 1 becomes
            ' 001 and can't be found inside 291. A single 0 is left unpadded.
            If ((lenDXCC = 1) And strDXCC <> "0") Then
                strDXCC = "00" + strDXCC
            ElseIf lenDXCC = 2 Then
                strDXCC = "0" + strDXCC
            End If
            totalYear += 1

            'Year
            posDate = InStr(strLine, "<QSO_DATE:8:D>")
            strDate = Mid(strLine, posDate + 14, 8)
            strYear = Mid(strDate, 1, 4)

            If tempYear2 = "" Then
                tempYear2 = strYear
                fromYear = tempYear2
            End If

            ' The finished year's row is written before the current record's code is added below,
            ' so it holds the count up to the end of that year.
            If strYear <> tempYear2 Then
                Form5QSoDxcc.DataGridViewDxcc.Rows.Add()
                Form5QSoDxcc.DataGridViewDxcc.Rows(f).Cells(0).Value = tempYear2
                Form5QSoDxcc.DataGridViewDxcc.Rows(f).Cells(1).Value = cumulativeDXCC

                tempYear2 = strYear
                f = f + 1
            End If
                ' strCumulativeDXCC holds every code seen so far, one per line. cumulativeDXCC is
                ' never reset between years, so each row holds the running count of distinct codes
                ' up to that year, not the count of new codes in that year. A record without a
                ' DXCC tag adds no code.
                If posDXCC <> 0 And InStr(strCumulativeDXCC, strDXCC) = 0 Then
                    cumulativeDXCC = cumulativeDXCC + 1
                    strCumulativeDXCC = strCumulativeDXCC + strDXCC + vbCrLf
                End If

nextLoop:
        Loop
        toYear = tempYear2

        Form5QSoDxcc.DataGridViewDxcc.Rows.Add()
        Form5QSoDxcc.DataGridViewDxcc.Rows(f).Cells(0).Value = tempYear2
        Form5QSoDxcc.DataGridViewDxcc.Rows(f).Cells(1).Value = cumulativeDXCC
        Form5QSoDxcc.DataGridViewDxcc.ClearSelection()

        FileClose(1)
        Chart_6()
        Form5QSoDxcc.Show()

    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbSelectyear.SelectedIndexChanged

    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Btnwazwas.Click
        Form6WazWas.Show()
    End Sub

    Private Sub ComboBox2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbPelletsMode.SelectedIndexChanged

        ' A change of the selected mode reapplies ChartColor, ChartColor2 and ChartColor5, in that
        ' order.
        ChartColor()
        ChartColor2()
        ChartColor5()
    End Sub


    ''' <summary>
    ''' Writes, for each year, the number of records from the start of the file up to the end of
    ''' that year, then charts it with Chart_7. totalYear is reset here because it is the running
    ''' total written to each row.
    ''' </summary>
    Private Sub CummulativeQSO()

        Dim f As Integer

        Form7Cumulative.DataGridCumulative.Rows.Clear()
        Try
            FileOpen(1, FileADIF, OpenMode.Input)
        Catch ex As Exception
            MsgBox("Logbook ADIF Not found. Open correct Logbook ADIF.")
            Exit Sub
        End Try
        tempYear2 = ""
        QSOs = 0
        totalYear = 0

        Do Until EOF(1)
            strTemp = LineInput(1)
            If strTemp = "" Then
                GoTo nextLoop
            End If
            ' Records are cut at the line containing <CALL: instead of <EOR>, so strLine holds the
            ' lines up to and including that one. The date must appear in those lines to be
            ' counted with its own record.
            If InStr(strTemp, "<CALL:") = 0 Then
                strTemp2 = strTemp2 + strTemp
                GoTo nextLoop
            Else
                strLine = strTemp2 + strTemp
                strTemp2 = ""
            End If

            'Year
            posDate = InStr(strLine, "<QSO_DATE:8:D>")
            strDate = Mid(strLine, posDate + 14, 8)
            strYear = Mid(strDate, 1, 4)

            If tempYear2 = "" Then
                tempYear2 = strYear
                fromYear = tempYear2
            End If

            ' The row is written before totalYear counts the current record. With three 2019
            ' records followed by one 2020 record, the 2020 record writes 2019 with 3, and the
            ' final row after the loop gives 2020 with 4.
            If strYear <> tempYear2 Then
                Form7Cumulative.DataGridCumulative.Rows.Add()
                Form7Cumulative.DataGridCumulative.Rows(f).Cells(0).Value = tempYear2
                Form7Cumulative.DataGridCumulative.Rows(f).Cells(1).Value = totalYear

                tempYear2 = strYear
                f = f + 1
            Else
            End If
            totalYear += 1
nextLoop:
        Loop
        toYear = tempYear2

        Form7Cumulative.DataGridCumulative.Rows.Add()
        Form7Cumulative.DataGridCumulative.Rows(f).Cells(0).Value = tempYear2
        Form7Cumulative.DataGridCumulative.Rows(f).Cells(1).Value = totalYear
        Form7Cumulative.DataGridCumulative.ClearSelection()


        FileClose(1)

        Chart_7()
        Form7Cumulative.Show()

    End Sub

    ''' <summary>
    ''' Counts paper QSL, LoTW and eQSL confirmations received and sent over the whole log, shows
    ''' them in Form8AllTime with a return percentage, and then calls Chart_8. As in CummulativeQSO,
    ''' records are split at the &lt;CALL: line.
    ''' </summary>
    Private Sub QSL()

        QSLr = 0
        QSLs = 0
        LoTWr = 0
        LoTWs = 0
        eQSLr = 0
        eQSLs = 0

        Try
            FileOpen(1, FileADIF, OpenMode.Input)
        Catch ex As Exception
            MsgBox("Logbook ADIF Not found. Open correct Logbook ADIF.")
            Exit Sub
        End Try


        Do Until EOF(1)
            strTemp = LineInput(1)
            If strTemp = "" Then
                GoTo nextLoop
            End If
            If InStr(strTemp, "<CALL:") = 0 Then
                strTemp2 = strTemp2 + strTemp
                GoTo nextLoop
            Else
                strLine = strTemp2 + strTemp
                strTemp2 = ""
            End If

            ' Only a length-1 tag whose value is an uppercase Y is counted; any other value or
            ' length is not.
            If InStr(strLine, "<QSL_RCVD:1>Y") <> 0 Then
                QSLr = QSLr + 1
            End If
            If InStr(strLine, "<QSL_SENT:1>Y") <> 0 Then
                QSLs = QSLs + 1
            End If
            If InStr(strLine, "<LOTW_QSL_RCVD:1>Y") <> 0 Then
                LoTWr = LoTWr + 1
            End If
            If InStr(strLine, "<LOTW_QSL_SENT:1>Y") <> 0 Then
                LoTWs = LoTWs + 1
            End If
            If InStr(strLine, "<EQSL_QSL_RCVD:1>Y") <> 0 Then
                eQSLr = eQSLr + 1
            End If
            If InStr(strLine, "<EQSL_QSL_SENT:1>Y") <> 0 Then
                eQSLs = eQSLs + 1
            End If

nextLoop:
        Loop

        FileClose(1)

        With Form8AllTime.DataGridViewRCVDSENT
            ' The three rows hold received counts, sent counts, and received as a percentage of
            ' sent, with one column each for paper QSL, LoTW and eQSL.
            .Rows.Add(3)
            .AllowUserToAddRows = False
            .Height = 80
            .Width = 232
            .Rows(0).Cells(0).Value = "Rcvd"
            .Rows(0).Cells(1).Value = QSLr
            .Rows(0).Cells(2).Value = LoTWr
            .Rows(0).Cells(3).Value = eQSLr

            .Rows(1).Cells(0).Value = "Sent"
            .Rows(1).Cells(1).Value = QSLs
            .Rows(1).Cells(2).Value = LoTWs
            .Rows(1).Cells(3).Value = eQSLs

            .Rows(2).Cells(0).Value = "%"

            ' Str puts a leading space before positive numbers and uses a dot as the decimal
            ' separator: 30 received of 40 sent shows as 75 with a leading space. When nothing was
            ' sent, the cell shows - instead of dividing by zero.
            If QSLs <> 0 Then
                .Rows(2).Cells(1).Value = Str(QSLr / QSLs * 100)
            Else
                .Rows(2).Cells(1).Value = "-"
            End If

            If LoTWs <> 0 Then
                .Rows(2).Cells(2).Value = Str(LoTWr / LoTWs * 100)
            Else
                .Rows(2).Cells(2).Value = "-"
            End If

            If eQSLs <> 0 Then
                .Rows(2).Cells(3).Value = Str(eQSLr / eQSLs * 100)
            Else
                .Rows(2).Cells(3).Value = "-"
            End If

            .ClearSelection()
        End With


        Chart_8()
        Form8AllTime.Show()

    End Sub

End Class
