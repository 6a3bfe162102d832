' Builds the per-mode QSO column charts and tallies one month's log rows into counters. Chart_19
' turns the counters mCW through mOther into a one-table DataSet through GetData19 and binds it to
' Chart7. ShowThisMonthActivity scans the log table DT for rows matching the two selections on
' Form17ThisMonthactivity, then fills per-mode, per-band, per-continent and per-day counters. It
' then calls the chart builders for that window, starting with Chart_20, which reads the month
' mode counters through GetData20. The counters are shared form fields, so they must be reset and
' filled before those charts are built, and the data-label menu items switch the #VALY point
' labels on the first series.
Partial Public Class Form1SummaryMAIN
    Inherits System.Windows.Forms.Form




    Private Sub Chart_19()

        ' Clearing first lets this method run again: Series.Add below would otherwise hit an
        ' existing series with the same name, which the chart control rejects.
        Chart7.Series.Clear()


        Dim DS As DataSet = GetData19() ' データの取得はとりあえずメソッドで
        ' データセットをチャートの DataSource に設定
        Chart7.DataSource = DS
        ' データセット（今回は 1 テーブル）の２列目以降を回す
        For i = 1 To DS.Tables(0).Columns.Count - 1
            ' With the two-column table from GetData19 this body runs only once, for the QSO
            ' column, so exactly one series exists afterward and Series(0) below refers to it.
            Dim ColumnName = DS.Tables(0).Columns(i).ColumnName
            ' 列名のシリーズを追加し、グラフの種類を指定
            Chart7.Series.Add(ColumnName)
            Chart7.Series(ColumnName).ChartType = DataVisualization.Charting.SeriesChartType.Column
            ' データセットの１列目をシリーズの X データに設定
            Chart7.Series(ColumnName).XValueMember = DS.Tables(0).Columns(0).ColumnName.ToString
            '　Ｙ軸の設定（補助線）

            Chart7.ChartAreas(0).AxisY.MajorGrid.Enabled = True

            ' The title takes selectYear as it is at call time, so the axis title only changes
            ' when Chart_19 is run again.
            Chart7.ChartAreas(0).AxisX.Title = "QSO by Mode " & selectYear

            ' 各列をシリーズの Y データに設定
            Chart7.Series(ColumnName).YValueMembers = ColumnName
            'X軸補助線
            Chart7.ChartAreas(0).AxisX.MajorGrid.Enabled = False
        Next
        Chart7.Series(0).Color = Color.CornflowerBlue

        ' DrawingStyle is a custom property that the chart control reads for column series, and
        ' Cylinder draws each bar as a cylinder.
        Chart7.Series(0)("DrawingStyle") = "Cylinder"

        Chart7.Series(0).Color = Color.Orange


        ' Interval 1 asks for a label on every category, so all seven mode names are shown instead
        ' of autofit skipping some.
        With Chart7.ChartAreas(0).AxisX
            .Interval = 1
            .IsLabelAutoFit = True
            ' Autofit may grow or shrink the X labels, but only within the 7 to 10 point limits
            ' set below.
            .LabelAutoFitStyle =
                DataVisualization.Charting.LabelAutoFitStyles.IncreaseFont Or
                DataVisualization.Charting.LabelAutoFitStyles.DecreaseFont

            .LabelAutoFitMaxFontSize = 10
            .LabelAutoFitMinFontSize = 7
            .TitleFont = New System.Drawing.Font("Arial", 9, FontStyle.Regular)
        End With
        With Chart7.ChartAreas(0).AxisY
            .IsLabelAutoFit = True
            .LabelAutoFitStyle =
               DataVisualization.Charting.LabelAutoFitStyles.IncreaseFont Or
               DataVisualization.Charting.LabelAutoFitStyles.DecreaseFont

            .LabelAutoFitMaxFontSize = 10
            .LabelAutoFitMinFontSize = 5
            .TitleFont = New System.Drawing.Font("Arial", 10, FontStyle.Regular)
        End With
        GrayBackcolor_Chart()

        ' Series.Clear discarded any label set earlier, so the menu's current state is reapplied
        ' to the new series here.
        If ShowDataLabellToolStripMenuItem5.Checked = True Then
            Chart7.Series(0).Label = "#VALY"
        Else
            Chart7.Series(0).Label = ""
        End If


        ' DataBind must come after XValueMember and YValueMembers are set: it turns each table row
        ' into one point, in table order, so the seven modes appear left to right as GetData19
        ' adds them.
        Chart7.DataBind()

    End Sub

    ''' <summary>
    ''' Builds a table of a text label column and an Int32 count column with seven rows in fixed
    ''' order: CW, FT4, FT8, PSK, RTTY, SSB, Other. The column named Band holds these mode labels.
    ''' </summary>
    Private Function GetData19() As DataSet
        Dim DS As New DataSet                                                          '　この場合はデータセット
        Dim DT As New DataTable                                                     ' この場合はテーブル
        DT.Columns.Add("Band", Type.GetType("System.String"))       ' 列を作ります
        DT.Columns.Add("QSO", Type.GetType("System.Int32"))   ' 〃
        DS.Tables.Add(DT)                                                          '　データテーブルをデータセットに追加


        ' NewRow only creates a row with the table's schema; the row joins the table when Rows.Add
        ' is called, so every block below must end with Add or that mode is missing from the
        ' chart.
        Dim DR As DataRow = DS.Tables(0).NewRow    ' この場合はレコード
        DR(0) = "CW"
        DR(1) = mCW
        DS.Tables(0).Rows.Add(DR)                  'レコードをテーブルに追加
        DR = DS.Tables(0).NewRow
        DR(0) = "FT4"
        DR(1) = mFT4
        DS.Tables(0).Rows.Add(DR)                  'レコードをテーブルに追加
        DR = DS.Tables(0).NewRow
        DR(0) = "FT8"
        DR(1) = mFT8
        DS.Tables(0).Rows.Add(DR)                  'レコードをテーブルに追加
        DR = DS.Tables(0).NewRow
        DR(0) = "PSK"
        DR(1) = mPSK
        DS.Tables(0).Rows.Add(DR)                  'レコードをテーブルに追加
        DR = DS.Tables(0).NewRow
        DR(0) = "RTTY"
        DR(1) = mRTTY
        DS.Tables(0).Rows.Add(DR)                  'レコードをテーブルに追加
        DR = DS.Tables(0).NewRow
        DR(0) = "SSB"
        DR(1) = mSSB
        DS.Tables(0).Rows.Add(DR)                  'レコードをテーブルに追加

        DR = DS.Tables(0).NewRow
        DR(0) = "Other"
        DR(1) = mOther
        DS.Tables(0).Rows.Add(DR)                  'レコードをテーブルに追加
        Return DS
    End Function
    Private Sub Chart7_GetToolTipText(sender As Object, e As DataVisualization.Charting.ToolTipEventArgs) Handles Chart7.GetToolTipText
        ' And evaluates both operands. The text is replaced only for data points while frgToolTip
        ' is True, and other chart elements keep their default tooltip. Example: hovering the CW
        ' bar of series QSO with value 12 gives "QSO(CW) : 12".
        If e.HitTestResult.ChartElementType = DataVisualization.Charting.ChartElementType.DataPoint And frgToolTip Then
            ' ポイントのインデックス
            Dim i As Integer = e.HitTestResult.PointIndex
            ' データポイント
            Dim dp As DataVisualization.Charting.DataPoint = e.HitTestResult.Series.Points(i)
            ' ポイントの X 軸ラベルと Y 軸値をツールチップに
            e.Text = String.Format("{0}({1}) : {2}", e.HitTestResult.Series.Name, dp.AxisLabel, dp.YValues(0))
        End If
    End Sub

    Private Sub CurrentCountriesOnlyToolStripMenuItem_Click(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Needs Chart7 to already hold a series, which Chart_19 creates; with no series, Series(0)
    ''' cannot be indexed.
    ''' </summary>
    Private Sub ShowDataLabellToolStripMenuItem5_Click(sender As Object, e As EventArgs) Handles ShowDataLabellToolStripMenuItem5.Click
        If ShowDataLabellToolStripMenuItem5.Checked = True Then
            Chart7.Series(0).Label = "#VALY"
        Else
            Chart7.Series(0).Label = ""
        End If
        ' The checked state is stored in My.Settings under ShowDatalabelQSObyMode, so the choice
        ' can be read back later.
        My.Settings.ShowDatalabelQSObyMode = ShowDataLabellToolStripMenuItem5.Checked

    End Sub
    ''' <summary>
    ''' Writes every ListBox1 item as its own line to a file the user picks.
    ''' </summary>
    Private Sub TestToolStripMenuItem_Click(sender As Object, e As EventArgs)

        ' Any dialog result other than OK, such as Cancel, leaves without creating or touching a
        ' file.
        If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub

        Dim sf As String
        sf = SaveFileDialog1.FileName

        Dim enc As System.Text.Encoding 'Shift-JIS
        ' Output bytes are written in the Shift_JIS encoding.
        enc = System.Text.Encoding.GetEncoding("Shift_JIS")
        Dim FLNM As String = sf

        ' Append is False, so an existing file is overwritten; the Using block closes the writer
        ' even if a write throws.
        Using sw As New IO.StreamWriter(sf, False, enc)
            For i As Integer = 0 To ListBox1.Items.Count - 1

                sw.WriteLine(ListBox1.Items(i))
            Next

        End Using
    End Sub


    ''' <summary>
    ''' Recounts everything from scratch on each call, then rebuilds the month charts and shows the
    ''' window.
    ''' </summary>
    Public Sub ShowThisMonthActivity()
        ' The counters are form fields that keep their values between calls. Without this reset, a
        ' second run would add onto the previous totals.
        CWmonth = 0
        FT4month = 0
        FT8month = 0

        PSKmonth = 0
        RTTYmonth = 0
        SSBmonth = 0
        Othermonth = 0
        num160month = 0
        num80month = 0
        num40month = 0
        num30month = 0
        num20month = 0
        num17month = 0
        num15month = 0
        num12month = 0
        num10month = 0
        num6month = 0
        numOthermonth = 0
        TotalThisMonth = 0

        AFmonth = 0
        ASmonth = 0
        EUmonth = 0
        NAmonth = 0
        OCmonth = 0
        SAmonth = 0

        num01Day = 0
        num02Day = 0
        num03Day = 0
        num04Day = 0
        num05Day = 0
        num06Day = 0
        num07Day = 0
        num08Day = 0
        num09Day = 0
        num10Day = 0
        num11Day = 0

        num12Day = 0
        num13Day = 0
        num14Day = 0
        num15Day = 0
        num16Day = 0
        num17Day = 0
        num18Day = 0
        num19Day = 0
        num20Day = 0

        num21Day = 0
        num22Day = 0
        num23Day = 0
        num24Day = 0
        num25Day = 0
        num26Day = 0
        num27Day = 0
        num28Day = 0
        num29Day = 0

        num30Day = 0
        num31Day = 0

        ' A row counts only when column 0 and column 1 both equal the texts of ComboBox1 and
        ' ComboBox2 on Form17ThisMonthactivity. Changing those selections and calling again
        ' therefore counts a different set of rows.
        For k = 0 To DT.Rows.Count - 1
            If DT.Rows(k).Item(0) = Form17ThisMonthactivity.ComboBox1.Text And DT.Rows(k).Item(1) = Form17ThisMonthactivity.ComboBox2.Text Then

                ' The mode is in column 4, and Case Else sends any unlisted mode to Othermonth. As
                ' a result, each matched row lands in exactly one mode counter.
                Select Case DT.Rows(k).Item(4)
                    Case "CW"
                        CWmonth = CWmonth + 1
                    Case "FT4"
                        FT4month = FT4month + 1
                    Case "FT8"
                        FT8month = FT8month + 1

                    Case "PSK"
                        PSKmonth = PSKmonth + 1
                    Case "RTTY"
                        RTTYmonth = RTTYmonth + 1
                    Case "SSB"
                        SSBmonth = SSBmonth + 1
                    Case Else
                        Othermonth = Othermonth + 1

                End Select

                ' The band is in column 5 and also has a Case Else, so the band counters add up to
                ' the same number of matched rows as the mode counters.
                Select Case DT.Rows(k).Item(5)
                    Case "160M"
                        num160month = num160month + 1
                    Case "80M"
                        num80month = num80month + 1
                    Case "40M"
                        num40month = num40month + 1
                    Case "30M"
                        num30month = num30month + 1
                    Case "20M"
                        num20month = num20month + 1
                    Case "17M"
                        num17month = num17month + 1
                    Case "15M"
                        num15month = num15month + 1
                    Case "12M"
                        num12month = num12month + 1
                    Case "10M"
                        num10month = num10month + 1
                    Case "6M"
                        num6month = num6month + 1
                    Case Else
                        numOthermonth = numOthermonth + 1
                End Select

                ' The continent is in column 8, and there is no Case Else. A row with any other
                ' value lands in no continent counter, so the six continent counts can add up to
                ' less than TotalThisMonth.
                Select Case DT.Rows(k).Item(8)
                    Case "AF"

                        AFmonth = AFmonth + 1

                    Case "AS"

                        ASmonth = ASmonth + 1

                    Case "EU"

                        EUmonth = EUmonth + 1

                    Case "NA"

                        NAmonth = NAmonth + 1

                    Case "OC"

                        OCmonth = OCmonth + 1

                    Case "SA"

                        SAmonth = SAmonth + 1
                End Select

                ' The day in column 19 must match a two-character text from 01 to 31. A value such
                ' as 5 without the leading zero matches no case and is counted in no day.
                Select Case DT.Rows(k).Item(19)
                    Case "01"
                        num01Day = num01Day + 1
                    Case "02"
                        num02Day = num02Day + 1
                    Case "03"
                        num03Day = num03Day + 1
                    Case "04"
                        num04Day = num04Day + 1
                    Case "05"
                        num05Day = num05Day + 1
                    Case "06"
                        num06Day = num06Day + 1
                    Case "07"
                        num07Day = num07Day + 1
                    Case "08"
                        num08Day = num08Day + 1
                    Case "09"
                        num09Day = num09Day + 1
                    Case "10"
                        num10Day = num10Day + 1
                    Case "11"
                        num11Day = num11Day + 1

                    Case "12"
                        num12Day = num12Day + 1
                    Case "13"
                        num13Day = num13Day + 1
                    Case "14"
                        num14Day = num14Day + 1
                    Case "15"
                        num15Day = num15Day + 1
                    Case "16"
                        num16Day = num16Day + 1
                    Case "17"
                        num17Day = num17Day + 1
                    Case "18"
                        num18Day = num18Day + 1
                    Case "19"
                        num19Day = num19Day + 1
                    Case "20"
                        num20Day = num20Day + 1

                    Case "21"
                        num21Day = num21Day + 1
                    Case "22"
                        num22Day = num22Day + 1
                    Case "23"
                        num23Day = num23Day + 1
                    Case "24"
                        num24Day = num24Day + 1
                    Case "25"
                        num25Day = num25Day + 1
                    Case "26"
                        num26Day = num26Day + 1
                    Case "27"
                        num27Day = num27Day + 1
                    Case "28"
                        num28Day = num28Day + 1
                    Case "29"
                        num29Day = num29Day + 1

                    Case "30"
                        num30Day = num30Day + 1
                    Case "31"
                        num31Day = num31Day + 1
                End Select
            End If
        Next k



        ' The total is summed from the mode counters alone; that is enough because of the Case
        ' Else above. Example: three matched rows with modes FT8, FT8 and an unlisted mode give
        ' FT8month 2, Othermonth 1 and a total of 3.
        TotalThisMonth = CWmonth + FT4month + FT8month + PSKmonth + RTTYmonth + SSBmonth + Othermonth


        ' The charts are built only after every counter is final, since Chart_20 reads the mode
        ' counters through GetData20.
        Chart_20()
        Chart_21()
        Chart_22()
        Chart_23()


        ' Str puts a leading space before a non-negative number, so a total of 3 shows as " 3"
        ' after "Total QSOs:".
        Form17ThisMonthactivity.Text = "This month activity." & "    Total QSOs: " & Str(TotalThisMonth) & " in " & Form17ThisMonthactivity.ComboBox1.Text & " / " & Form17ThisMonthactivity.ComboBox2.Text
        Form17ThisMonthactivity.Show()


    End Sub
    ''' <summary>
    ''' Each click reruns the whole count and redraws the month charts from the current combo
    ''' selections.
    ''' </summary>
    Sub ToolStripMenuItem10_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem10.Click

        ShowThisMonthActivity()

    End Sub

    ''' <summary>
    ''' This builds the mode chart on the monthly window from the month counters that
    ''' ShowThisMonthActivity has just filled. It follows the same column-to-series steps as Chart_19.
    ''' </summary>
    Private Sub Chart_20()

        ' Clearing lets the chart be rebuilt on every call without adding a second series with the
        ' same name.
        Form17ThisMonthactivity.Chart1.Series.Clear()
        Dim DS As DataSet = GetData20() ' データの取得はとりあえずメソッドで

        ' データセットをチャートの DataSource に設定
        Form17ThisMonthactivity.Chart1.DataSource = DS

        ' データセット（今回は 1 テーブル）の２列目以降を回す
        For i = 1 To DS.Tables(0).Columns.Count - 1

            ' GetData20 also returns two columns, so this body runs once and creates the single
            ' QSO series used as Series(0) below.
            Dim ColumnName = DS.Tables(0).Columns(i).ColumnName
            ' 列名のシリーズを追加し、グラフの種類を指定
            Form17ThisMonthactivity.Chart1.Series.Add(ColumnName)

            ' Column type gives one vertical bar per mode row.
            Form17ThisMonthactivity.Chart1.Series(ColumnName).ChartType = DataVisualization.Charting.SeriesChartType.Column
            ' グラフ設定で「Chartタイトル」を設定すると、表側項目が変更できません。
            Form17ThisMonthactivity.Chart1.ChartAreas(0).AxisX.Title = "QSO by Mode"

            ' グラフ設定でシリーズの XValueMember を設定すると、データバインド時に表側項目を変更した場合、シリーズ追加でエラーになります。
            Form17ThisMonthactivity.Chart1.Series(ColumnName).XValueMember = DS.Tables(0).Columns(0).ColumnName.ToString


            '　Ｙ軸の設定（補助線）

            Form17ThisMonthactivity.Chart1.ChartAreas(0).AxisY.MajorGrid.Enabled = True
            ' 各列をシリーズの Y データに設定
            Form17ThisMonthactivity.Chart1.Series(ColumnName).YValueMembers = ColumnName
            'X軸補助線
            Form17ThisMonthactivity.Chart1.ChartAreas(0).AxisX.MajorGrid.Enabled = False
        Next
        Form17ThisMonthactivity.Chart1.Series(0).Color = Color.CornflowerBlue

        Form17ThisMonthactivity.Chart1.Series(0)("DrawingStyle") = "Cylinder"

        Form17ThisMonthactivity.Chart1.Series(0).Color = Color.Orange


        ' Interval 1 asks for a label under every bar, so each mode name is shown.
        With Form17ThisMonthactivity.Chart1.ChartAreas(0).AxisX
            .Interval = 1
            .IsLabelAutoFit = True
            .LabelAutoFitStyle =
                DataVisualization.Charting.LabelAutoFitStyles.IncreaseFont Or
                DataVisualization.Charting.LabelAutoFitStyles.DecreaseFont

            ' With the maximum and minimum both at 9, autofit cannot change the X label size, so
            ' the mode names stay at 9 points.
            .LabelAutoFitMaxFontSize = 9
            .LabelAutoFitMinFontSize = 9
            .TitleFont = New System.Drawing.Font("Arial", 9, FontStyle.Regular)
        End With
        With Form17ThisMonthactivity.Chart1.ChartAreas(0).AxisY
            .IsLabelAutoFit = True
            .LabelAutoFitStyle =
               DataVisualization.Charting.LabelAutoFitStyles.IncreaseFont Or
               DataVisualization.Charting.LabelAutoFitStyles.DecreaseFont
            ' The Y axis labels may still vary between 8 and 10 points.
            .LabelAutoFitMaxFontSize = 10
            .LabelAutoFitMinFontSize = 8
            .TitleFont = New System.Drawing.Font("Arial", 10, FontStyle.Regular)
        End With
        GrayBackcolor_Chart()
        ' This check runs first, so its result is replaced by the next check, which sets the same
        ' Label property.
        If ShowDataLabelToolStripMenuItem3.Checked = True Then
            Form17ThisMonthactivity.Chart1.Series(0).Label = "#VALY"
        Else
            Form17ThisMonthactivity.Chart1.Series(0).Label = ""
        End If
        ' Applied last, the data-label menu item on Form17ThisMonthactivity decides whether #VALY
        ' value labels are shown on the bars.
        If Form17ThisMonthactivity.ShowDataLabelToolStripMenuItem.Checked = True Then
            Form17ThisMonthactivity.Chart1.Series(0).Label = "#VALY"
        Else
            Form17ThisMonthactivity.Chart1.Series(0).Label = ""
        End If

        ' Binding after the series setup turns the seven table rows into seven points in the order
        ' GetData20 adds them.
        Form17ThisMonthactivity.Chart1.DataBind()

    End Sub

    ''' <summary>
    ''' Same shape and row order as GetData19, but filled from the month counters, so the monthly
    ''' bars follow the same mode order as Chart7. The column named Cont holds the mode labels.
    ''' </summary>
    Private Function GetData20() As DataSet
        Dim DS As New DataSet                                                          '　この場合はデータセット
        Dim DT As New DataTable                                                     ' この場合はテーブル
        DT.Columns.Add("Cont", Type.GetType("System.String"))       ' 列を作ります
        DT.Columns.Add("QSO", Type.GetType("System.Int32"))   ' 〃
        DS.Tables.Add(DT)                                                          '　データテーブルをデータセットに追加


        ' Each row pairs a mode label with its month count, and Othermonth carries every mode the
        ' tally in ShowThisMonthActivity did not list.
        Dim DR As DataRow = DS.Tables(0).NewRow    ' この場合はレコード
        DR(0) = "CW"
        DR(1) = CWmonth
        DS.Tables(0).Rows.Add(DR)                  'レコードをテーブルに追加
        DR = DS.Tables(0).NewRow
        DR(0) = "FT4"
        DR(1) = FT4month
        DS.Tables(0).Rows.Add(DR)                  'レコードをテーブルに追加
        DR = DS.Tables(0).NewRow
        DR(0) = "FT8"
        DR(1) = FT8month
        DS.Tables(0).Rows.Add(DR)                  'レコードをテーブルに追加
        DR = DS.Tables(0).NewRow
        DR(0) = "PSK"
        DR(1) = PSKmonth
        DS.Tables(0).Rows.Add(DR)                  'レコードをテーブルに追加
        DR = DS.Tables(0).NewRow
        DR(0) = "RTTY"
        DR(1) = RTTYmonth
        DS.Tables(0).Rows.Add(DR)                  'レコードをテーブルに追加
        DR = DS.Tables(0).NewRow
        DR(0) = "SSB"
        DR(1) = SSBmonth
        DS.Tables(0).Rows.Add(DR)                  'レコードをテーブルに追加
        DR = DS.Tables(0).NewRow
        DR(0) = "Other"
        DR(1) = Othermonth
        DS.Tables(0).Rows.Add(DR)                  'レコードをテーブルに追加
        Return DS
    End Function

End Class
