Imports System.Drawing
Imports System.Windows.Forms

' Statistics windows: the year summary (Form1Summary) and the all-time summary
' (Form1SummaryMAIN) read an ADIF file the test writes.
<Collection("WinForms")>
Public Class StatisticsTests

    Private Shared ReadOnly ThisYear As String = DateTime.UtcNow.Year.ToString
    Private Shared ReadOnly LastYear As String = (DateTime.UtcNow.Year - 1).ToString

    Private Shared Function Rec(call_ As String, dat As String, dxcc As String, cqz As String, state As String, cont As String, band As String, mode As String, Optional submode As String = "", Optional qslR As String = "N") As String
        Dim s = "<CALL:" & call_.Length & ">" & call_ & " <QSO_DATE:8:D>" & dat & " <DXCC:" & dxcc.Length & ">" & dxcc &
                " <CQZ:" & cqz.Length & ">" & cqz & " <CONT:2>" & cont & " <BAND:" & band.Length & ">" & band &
                " <MODE:" & mode.Length & ">" & mode & " <GRIDSQUARE:4>" & If(cont = "EU", "JO31", "FN20")
        If state <> "" Then s &= " <STATE:2>" & state
        If submode <> "" Then s &= " <SUBMODE:" & submode.Length & ">" & submode
        s &= " <QSL_RCVD:1>" & qslR & " <EOR>"
        Return s
    End Function

    ''' <summary>Five QSOs this year (one on 160M) and one last year, bands upper-case as the log exports them.</summary>
    Private Shared Function WriteLog(ParamArray extra() As String) As String
        Dim path = IO.Path.Combine(IO.Path.GetTempPath(), "dnx-stat-" & Guid.NewGuid.ToString("N") & ".adi")
        IO.File.WriteAllLines(path, {
            "Test log <ADIF_VER:5>3.1.0 <EOH>",
            Rec("G4OLD", LastYear & "1231", "223", "14", "", "EU", "20M", "CW", qslR:="Y"),
            Rec("K1ABC", ThisYear & "0105", "291", "5", "NY", "NA", "20M", "CW", qslR:="Y"),
            Rec("W6XYZ", ThisYear & "0110", "291", "3", "CA", "NA", "20M", "SSB"),
            Rec("DL1AA", ThisYear & "0201", "230", "14", "", "EU", "40M", "FT8", qslR:="Y"),
            Rec("DL2BB", ThisYear & "0202", "230", "14", "", "EU", "20M", "MFSK", "FT4"),
            Rec("JA1CC", ThisYear & "0303", "339", "25", "", "AS", "160M", "CW")}.Concat(extra))
        Return path
    End Function

    Private Shared Sub CallPrivate(target As Object, name As String)
        target.GetType().GetMethod(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(target, {target, EventArgs.Empty})
    End Sub

    Private Shared Function YOf(chart As DataVisualization.Charting.Chart, series As String, label As String) As Double
        Return chart.Series(series).Points.First(Function(p) p.AxisLabel = label).YValues(0)
    End Function

    Private Shared Function OpenYearSummary(ParamArray extra() As String) As DraveNix.Form1Summary
        Dim f As New DraveNix.Form1Summary
        f.TextBox1.Text = WriteLog(extra)
        f.TextBox2.Text = "log.adi"
        f.Show()
        Return f
    End Function

    <Fact>
    Public Sub YearSummary_CountsThisYearByMonthModeAwardContinent()
        Dim f = OpenYearSummary()
        Try
            ' Rows are months, columns CW FT4 FT8 PSK31 RTTY SSB Others Total.
            Assert.Equal(1, CInt(f.DataGridTotal.Rows(0).Cells(0).Value))   ' January CW
            Assert.Equal(1, CInt(f.DataGridTotal.Rows(0).Cells(5).Value))   ' January SSB
            Assert.Equal(1, CInt(f.DataGridTotal.Rows(1).Cells(1).Value))   ' February FT4 (MFSK)
            Assert.Equal(1, CInt(f.DataGridTotal.Rows(1).Cells(2).Value))   ' February FT8
            Assert.Equal(5, CInt(f.DataGridTotal.Rows(12).Cells(7).Value))  ' year total, last year left out
            ' Award rows DXCC WAZ WAS WAC, distinct per mode; column 7 all modes.
            Assert.Equal(3, CInt(f.DataGridMode.Rows(0).Cells(7).Value))
            Assert.Equal(2, CInt(f.DataGridMode.Rows(0).Cells(0).Value))
            Assert.Equal(4, CInt(f.DataGridMode.Rows(1).Cells(7).Value))
            Assert.Equal(2, CInt(f.DataGridMode.Rows(2).Cells(7).Value))
            Assert.Equal(3, CInt(f.DataGridMode.Rows(3).Cells(7).Value))
            ' QSOs per continent AF AS EU NA OC SA AN.
            Assert.Equal({"0", "1", "2", "2"}, Enumerable.Range(1, 4).Select(Function(i) CStr(f.DataGridView3.Rows(0).Cells(i).Value)))
            ' QSOs per band: 160 40 20.
            Assert.Equal({1.0, 1.0, 3.0}, {"160", "40", "20"}.Select(Function(b) YOf(f.Chart4, "QSOs", b)))
            ' Worked states and zones leave the WAZ/WAS checklists; the month chart holds the counts.
            Assert.False(DraveNix.My.Forms.Form6WazWas.LblWAS.Items.Contains("NY"))
            Assert.True(DraveNix.My.Forms.Form6WazWas.LblWAS.Items.Contains("TX"))
            Assert.False(DraveNix.My.Forms.Form6WazWas.LblWAZ.Items.Contains("14"))
            Assert.Equal(1.0, YOf(f.Chart1, "CW", "01"))
            Assert.Equal(2.0, YOf(f.Chart2, "CW", ThisYear))
        Finally
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub YearSummary_RecordWithoutSubmodeContinentOrDxccTakesNoneFromTheOneBefore()
        ' An MFSK QSO with no submode, continent or DXCC tag, after the FT4 QSO and the AS one.
        Dim f = OpenYearSummary("<CQZ:2>25 <CALL:5>OH1AA <QSO_DATE:8:D>" & ThisYear & "0304 <BAND:3>20M <MODE:4>MFSK <EOR>")
        Try
            Assert.Equal({0, 1}, {1, 6}.Select(Function(c) CInt(f.DataGridTotal.Rows(2).Cells(c).Value)))   ' March FT4, Others
            Assert.Equal({1, 1}, {1, 6}.Select(Function(c) CInt(f.DataGridTotal.Rows(12).Cells(c).Value)))  ' year FT4, Others
            Assert.Equal({0, 3}, {6, 7}.Select(Function(c) CInt(f.DataGridMode.Rows(0).Cells(c).Value)))  ' DXCC Others, all
            Assert.Equal({"0", "1", "2", "2"}, Enumerable.Range(1, 4).Select(Function(i) CStr(f.DataGridView3.Rows(0).Cells(i).Value)))
        Finally
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub YearSummary_ChangeOfYearRecounts()
        Dim f = OpenYearSummary()
        Try
            f.CmbSelectyear.Text = LastYear
            CallPrivate(f, "ComboBox1_Selectonchangecommitted")
            ' The grids keep their 13 and 4 rows: no blank rows are added.
            Assert.Equal(13, f.DataGridTotal.Rows.Count)
            Assert.Equal(4, f.DataGridMode.Rows.Count)
            Assert.Equal(1, CInt(f.DataGridTotal.Rows(12).Cells(7).Value))
            Assert.Equal(1, CInt(f.DataGridTotal.Rows(11).Cells(0).Value))
        Finally
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub YearSummary_AllTimeMenusFillTheirWindows()
        Dim f = OpenYearSummary()
        Try
            f.QSOYearToolStripMenuItem.PerformClick()
            Assert.Equal(2.0, YOf(DraveNix.My.Forms.Form4QSoyear.ChartQSOyear, "CW", ThisYear))
            f.CumulativeQSOToolStripMenuItem.PerformClick()
            Assert.Equal(6, CInt(DraveNix.My.Forms.Form7Cumulative.DataGridCumulative.Rows(1).Cells(1).Value))
            f.CumulativeDXCCToolStripMenuItem.PerformClick()
            Assert.Equal(4, CInt(DraveNix.My.Forms.Form5QSoDxcc.DataGridViewDxcc.Rows(1).Cells(1).Value))
            f.QSLRcvdSendRaioToolStripMenuItem.PerformClick()
            Assert.Equal(3, CInt(DraveNix.My.Forms.Form8AllTime.DataGridViewRCVDSENT.Rows(0).Cells(1).Value))
        Finally
            f.Dispose()
        End Try
    End Sub

    Private Shared Function OpenAllTime() As DraveNix.Form1SummaryMAIN
        DraveNix.My.Settings.FileName = WriteLog()
        DraveNix.My.Settings.FileTitle = "log.adi"
        Dim f As New DraveNix.Form1SummaryMAIN
        f.Show()
        ' The first Timer1 tick reads the file.
        Dim until = DateTime.Now.AddSeconds(10)
        While f.ComboBox1.Items.Count = 0 And DateTime.Now < until
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While
        f.ComboBox1.SelectedItem = ThisYear
        f.ComboBox2.SelectedItem = "Mix"
        Return f
    End Function

    <Fact>
    Public Sub AllTime_YearAndModeFillBandTableAndCharts()
        Dim f = OpenAllTime()
        Try
            ' Rows QSO DXCC WAZ WAS WAC CQDXFIELD; columns 160M..6M, Other, All.
            Dim g = f.DataGridView3
            Assert.Equal(1, CInt(g.Rows(0).Cells(1).Value))    ' 160m is read (BAND:4)
            Assert.Equal(3, CInt(g.Rows(0).Cells(5).Value))    ' 20M
            Assert.Equal(5, CInt(g.Rows(0).Cells(12).Value))
            Assert.Equal(2, CInt(g.Rows(1).Cells(5).Value))    ' DXCC on 20M: 291 230
            Assert.Equal(3, CInt(g.Rows(1).Cells(12).Value))
            Assert.Equal(2, CInt(g.Rows(3).Cells(12).Value))   ' WAS NY CA
            Assert.Equal(2, CInt(g.Rows(5).Cells(12).Value))   ' grid fields FN JO
            Assert.Equal(3.0, YOf(f.Chart1, "QSOs", "20m"))
            ' Data-label and colour options.
            Dim labelled = f.ShowDataLabelToolStripMenuItem.Checked
            f.ShowDataLabelToolStripMenuItem.PerformClick()
            Assert.Equal(If(labelled, "", "#VALY"), f.Chart1.Series(0).Label)
            Assert.Equal(Not labelled, DraveNix.My.Settings.ShowDatalabelQSO)
            If f.GrayBackcolorToolStripMenuItem.Checked Then f.GrayBackcolorToolStripMenuItem.PerformClick()
            f.GrayBackcolorToolStripMenuItem.PerformClick()
            Assert.Equal(Color.DimGray, DraveNix.My.Forms.Form7.Chart1.BackColor)
            f.ComboBox2.SelectedItem = "CW"
            Assert.Equal(2, CInt(g.Rows(0).Cells(12).Value))
            Assert.Equal(1, CInt(g.Rows(0).Cells(1).Value))
        Finally
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub AllTime_LogWithoutQsosAndSavedModeBeyondItsModesLoad()
        Dim path = IO.Path.Combine(IO.Path.GetTempPath(), "dnx-stat-" & Guid.NewGuid.ToString("N") & ".adi")
        IO.File.WriteAllLines(path, {"New log <ADIF_VER:5>3.1.0 <EOH>"})
        Dim savedIndex = DraveNix.My.Settings.ModeIndex
        DraveNix.My.Settings.FileName = path
        DraveNix.My.Settings.ModeIndex = 3
        Dim f As New DraveNix.Form1SummaryMAIN
        Try
            f.Show()
            f.Timer1.Enabled = False
            CallPrivate(f, "Timer1_Tick")
            Assert.Equal("Mix", f.ComboBox2.SelectedItem)
            Assert.StartsWith("Total  0 QSOs", f.Text)
        Finally
            f.Dispose()
            DraveNix.My.Settings.ModeIndex = savedIndex
        End Try
    End Sub

    <Fact>
    Public Sub AllTime_TimeChartsAndAwardSummary()
        Dim f = OpenAllTime()
        Try
            f.DXCCByYearToolStripMenuItem.PerformClick()
            Assert.Equal(3.0, YOf(DraveNix.My.Forms.Form6DXCCbyyearallmix.Chart1, "DXCC", ThisYear))
            f.WAZByYearAllBandMixModeToolStripMenuItem.PerformClick()
            Assert.Equal(4.0, YOf(DraveNix.My.Forms.Form7.Chart1, "WAZ", ThisYear))
            ' Last year's only QSO is not in the US: no state.
            f.WASByYearAllBandMixModeToolStripMenuItem.PerformClick()
            Assert.Equal({0.0, 2.0}, {LastYear, ThisYear}.Select(Function(y) YOf(DraveNix.My.Forms.Form8.Chart1, "WAS", y)))
            f.ToolStripMenuItem1.PerformClick()
            Assert.Equal(6.0, DraveNix.My.Forms.Form10CUMULATIVEQSO.Chart1.Series.Sum(Function(s) s.Points.Last.YValues(0)))
            ' This month activity for January of this year: modes of the month.
            Dim month = DraveNix.My.Forms.Form17ThisMonthactivity
            month.ComboBox1.Text = ThisYear
            month.ComboBox2.Text = "01"
            f.ShowThisMonthActivity()
            Assert.Equal(1.0, YOf(month.Chart1, "QSO", "CW"))
            Assert.Equal(1.0, YOf(month.Chart1, "QSO", "SSB"))
            f.ToolStripMenuItem7.PerformClick()
            ' DXCC all time, Mix: worked 4 (223 291 230 339), confirmed 3 (QSL received).
            Assert.Equal(4, CInt(DraveNix.My.Forms.Form13AWARDSummary.DataGridView1.Rows(0).Cells(1).Value))
            Assert.Equal(3, CInt(DraveNix.My.Forms.Form13AWARDSummary.DataGridView1.Rows(0).Cells(2).Value))
        Finally
            f.Dispose()
        End Try
    End Sub

End Class
