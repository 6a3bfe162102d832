Imports System.Data.SQLite
Imports System.Windows.Forms

' Contest mode: setup, contest log window, rules classes, score, exports, digital
' contest windows. Each test works on a fresh newlog.db built from src/Data/contest.sql and its own
' Settings.ini.
<Collection("WinForms")>
Public Class ContestTests
    Implements IDisposable

    Private ReadOnly dir As String = ContestDigitalFixture.NewWorkDir()

    Public Sub New()
        ContestDigitalFixture.UseDatabase(dir)
        ContestDigitalFixture.Answer("OK")
        DraveNix.Module1.MyCountryPrefix = "I"

        DraveNix.Module1.MyContinent = "EU"
        DraveNix.Module1.MyCQZone = "15"
        DraveNix.Module1.SentExchange = "#"
        DraveNix.Module1.ContestMode = ""
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ContestDigitalFixture.CloseForms()
    End Sub

    ''' <summary>A contact as the contest window's lookup would fill it.</summary>
    Private Shared Function Contact(callsign As String, prefix As String, continent As String, zone As String, Optional state As String = "", Optional mode As String = "RTTY", Optional freq As String = "14080000") As DraveNix.ContestContact
        Dim ct As New DraveNix.ContestContact With {.OPCALL = callsign}
        ct.CountryPrefix = prefix
        ct.CountryContinent = continent
        ct.CQZONE = zone
        ct.State_Prov = state
        ct.MODE = mode
        ct.FreqID = freq
        Return ct
    End Function

    Private Shared Sub Insert(callsign As String, band As String, mode As String, points As Integer, zone As String, prefix As String, Optional state As String = "", Optional wpx As String = "", Optional qsoDate As String = "20261128")
        Using cmd As New SQLiteCommand("INSERT INTO TBLcontest (OPCALL, BAND, MODE, Points, CQZONE, CountryPrefix, State_Prov, WPXPrefix, QsoDate, TimeON) VALUES (@c, @b, @m, @p, @z, @x, @s, @w, @d, '120000')", DraveNix.DbModule.connection)
            If DraveNix.DbModule.connection.State = ConnectionState.Closed Then DraveNix.DbModule.connection.Open()
            cmd.Parameters.AddWithValue("@c", callsign) : cmd.Parameters.AddWithValue("@b", band)
            cmd.Parameters.AddWithValue("@m", mode) : cmd.Parameters.AddWithValue("@p", points)
            cmd.Parameters.AddWithValue("@z", zone) : cmd.Parameters.AddWithValue("@x", prefix)
            cmd.Parameters.AddWithValue("@s", state) : cmd.Parameters.AddWithValue("@w", wpx)
            cmd.Parameters.AddWithValue("@d", qsoDate)
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>The contest log window on the CQ WW RTTY rules, with the timers the main window feeds stopped.</summary>
    Private Shared Function OpenContestWindow(contest As String) As DraveNix.ContestmodeRTTY
        DraveNix.Module1.ContestName = contest
        Dim f = DraveNix.My.Forms.ContestmodeRTTY
        f.Show()
        f.TimerContQSO.Stop()
        f.Timer4.Stop()
        Return f
    End Function

    ''' <summary>Types a call and the serials as the operator (and the 5 s sync timer) would, then saves.</summary>
    Private Shared Sub EnterContact(f As DraveNix.ContestmodeRTTY, callsign As String, prefix As String, continent As String, zone As String)
        f.TXTFreqID.Text = "14080000"
        f.TXTBAND.Text = "20M"
        f.TXTMODE.Text = "RTTY"
        f.textID.Text = CStr(ContestDigitalFixture.Count("SELECT COUNT(*) FROM TBLcontest") + 1)
        f.TXTnSent.Text = f.textID.Text
        f.txtOPCALL.Text = callsign
        f.ct.CountryPrefix = prefix
        f.ct.CountryContinent = continent
        f.TXTCQZONE.Text = zone
        f.TXTRSTSENT.Text = "599" : f.TXTRSTRCVD.Text = "599"

        f.btnSave.PerformClick()
    End Sub

    <Fact>
    Public Sub Setup_ListsContestsAndSavesStationAndCategory()
        Dim f As New DraveNix.ContestSetup2
        f.Show()
        Dim combo = ContestDigitalFixture.Ctl(Of ComboBox)(f, "ComboContest")
        Dim names = CType(combo.DataSource, DataTable).Rows.Cast(Of DataRow).Select(Function(r) CStr(r("Name"))).ToList
        Assert.Contains("JARTSWWRTY", names)
        combo.SelectedValue = "CQWPXRTTY"
        Assert.Equal("RTTY", ContestDigitalFixture.Ctl(Of TextBox)(f, "txtContestMode").Text)
        f.TextBoxcallsignContest.Text = "IZ4XYZ"
        ContestDigitalFixture.Ctl(Of ComboBox)(f, "cmbContestBand").Text = "ALL"
        Assert.Equal("IZ4XYZ", DraveNix.Module1.GetSettings("ContestMyStationCallsign", ""))
        Assert.StartsWith("CQWPXRTTY--ALL--", DraveNix.Module1.GetSettings("ContestConfig", ""))

        f.Close()
    End Sub

    <Fact>
    Public Sub ContactEntered_IsSavedWithPoints_DupeMarked_ScoreUpdated()
        Dim f = OpenContestWindow("CQWWRTTY")
        Assert.IsType(Of DraveNix.clsCQWWRTTY)(f.CClass)
        f.CClass.Mode = "RTTY"
        EnterContact(f, "DL1ABC", "DL", "EU", "14")
        EnterContact(f, "W1AW", "K", "NA", "5")
        Assert.Equal(2, ContestDigitalFixture.Count("SELECT COUNT(*) FROM TBLcontest"))
        Assert.Equal(2, ContestDigitalFixture.Count("SELECT Points FROM TBLcontest WHERE OPCALL='DL1ABC'"))
        Assert.Equal(3, ContestDigitalFixture.Count("SELECT Points FROM TBLcontest WHERE OPCALL='W1AW'"))
        ' 5 points x (2 zones + 2 countries)
        Assert.Equal(20, f.CClass.TotalScore)
        Assert.Equal("20", DraveNix.Module1.GetSettings("ContestTotalScore", ""))
        f.TXTFreqID.Text = "14080000" : f.TXTMODE.Text = "RTTY"
        f.txtOPCALL.Text = "DL1ABC"
        Assert.True(f.DupeStatus)
        f.txtOPCALL.Text = "DL1ABD"
        Assert.False(f.DupeStatus)
    End Sub

    <Fact>
    Public Sub StartNewContest_ClearsTheContestLogAndOpensIt()
        Insert("DL1ABC", "20M", "RTTY", 2, "14", "DL")
        Dim f As New DraveNix.ContestSetup2
        f.Show()
        ContestDigitalFixture.Ctl(Of TextBox)(f, "txtSentExchange").Text = "#"
        ContestDigitalFixture.Answer("No")
        ContestDigitalFixture.Ctl(Of Button)(f, "btnStartNewContest").PerformClick()
        Assert.Equal(0, ContestDigitalFixture.Count("SELECT COUNT(*) FROM TBLcontest"))
        Assert.True(DraveNix.My.Forms.ContestmodeRTTY.Visible)
        ' ADIF and Cabrillo exports asked for; a save dialog that is cancelled writes no file.
        Dim file = IO.Path.Combine(dir, "before.adi")
        For Each saves In {({"Save", "Cancel"}), ({"Cancel", "Cancel"})}
            Insert("DL1ABC", "20M", "RTTY", 2, "14", "DL")
            Dim queue As New Queue(Of String)(saves), shown As Form = Nothing
            Using t As New Timer With {.Interval = 20}
                AddHandler t.Tick, Sub()
                                       Dim d = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(x) x.Visible AndAlso (x.Modal OrElse x.GetType.Name.Contains("MessageBox")))
                                       If d Is Nothing OrElse d Is shown Then Return
                                       shown = d
                                       ContestDigitalFixture.Answer(If(d.Text.StartsWith("Create"), "Yes", If(d.Text = "Save As", queue.Dequeue(), If(d.Text.StartsWith("Save Qso"), "No", "OK"))), file)
                                   End Sub
                ContestDigitalFixture.Answer("-")
                t.Start()
                ContestDigitalFixture.Ctl(Of Button)(f, "btnStartNewContest").PerformClick()
            End Using
            Assert.Contains("<CALL:6>DL1ABC", IO.File.ReadAllText(file))
        Next
    End Sub

    <Fact>
    Public Sub StartNewContest_OnAnEmptyLogOpensTheContestWindow()
        Dim f As New DraveNix.ContestSetup2
        f.Show()
        ContestDigitalFixture.Ctl(Of TextBox)(f, "txtSentExchange").Text = "#"
        ContestDigitalFixture.Ctl(Of Button)(f, "btnStartNewContest").PerformClick()
        Assert.True(DraveNix.My.Forms.ContestmodeRTTY.Visible)
    End Sub

    <Fact>
    Public Sub Delete_RemovesOnlyTheSelectedRecord()
        Dim f = OpenContestWindow("CQWWRTTY")
        EnterContact(f, "DL1ABC", "DL", "EU", "14")
        EnterContact(f, "W1AW", "K", "NA", "5")
        EnterContact(f, "JA1ABC", "JA", "AS", "25")
        f.textID.Text = "4"
        f.DataGridContest.CurrentCell = f.DataGridContest.Rows(1).Cells(0)
        ContestDigitalFixture.Answer("Yes")
        f.DeleteToolStripMenuItem.PerformClick()
        Assert.Equal(2, ContestDigitalFixture.Count("SELECT COUNT(*) FROM TBLcontest"))
        Assert.Equal(0, ContestDigitalFixture.Count("SELECT COUNT(*) FROM TBLcontest WHERE OPCALL='W1AW'"))
        ' The ID the sync timer offers after a Delete is free, so the next contact is stored.
        ContestDigitalFixture.Invoke(f, "TimerContQSO_Tick", f, EventArgs.Empty)
        f.txtOPCALL.Text = "I2XYZ"
        f.btnSave.PerformClick()
        Assert.Equal(3, ContestDigitalFixture.Count("SELECT COUNT(*) FROM TBLcontest"))
    End Sub

    <Fact>
    Public Sub AdifExportThenImport_RestoresTheContacts()
        Insert("DL1ABC", "20M", "RTTY", 2, "14", "DL")
        Insert("W1AW", "20M", "RTTY", 3, "5", "K", "CT")
        Dim f = OpenContestWindow("CQWWRTTY")
        Dim file = IO.Path.Combine(dir, "contest.adi")
        ContestDigitalFixture.Answer("Save", file)
        f.ExportALLQSOsToolStripMenuItem.PerformClick()
        Dim adif = IO.File.ReadAllText(file)
        Assert.Contains("<CALL:6>DL1ABC", adif)
        Assert.Contains("<EOH>", adif)
        ' A file that can't be created ends the export at its error box.
        ContestDigitalFixture.Answer("Save", IO.Path.Combine(dir, New String("x"c, 300) & ".adi"))
        f.ExportALLQSOsToolStripMenuItem.PerformClick()
        ContestDigitalFixture.Answer("Yes")
        f.DeleteALLRecordToolStripMenuItem.PerformClick()
        f.ProcessADIFString(adif)
        Assert.Equal(2, ContestDigitalFixture.Count("SELECT COUNT(*) FROM TBLcontest"))
        f.ProcessADIFString(adif)
        Assert.Equal(2, ContestDigitalFixture.Count("SELECT COUNT(*) FROM TBLcontest"))
        Dim usb = "<CALL:4>K1AB <MODE:3>USB <QSO_DATE:8>20261128 <TIME_ON:4>1300 <EOR>"   ' stored as SSB
        f.ProcessADIFString(usb)
        f.ProcessADIFString(usb)
        Assert.Equal(3, ContestDigitalFixture.Count("SELECT COUNT(*) FROM TBLcontest"))
    End Sub

    <Fact>
    Public Sub DeleteAll_EmptiesTheContestLog()
        Insert("DL1ABC", "20M", "RTTY", 2, "14", "DL")
        Dim f = OpenContestWindow("CQWWRTTY")
        ContestDigitalFixture.Answer("Yes")
        f.DeleteALLRecordToolStripMenuItem.PerformClick()
        Assert.Equal(0, ContestDigitalFixture.Count("SELECT COUNT(*) FROM TBLcontest"))
    End Sub

    <Fact>
    Public Sub Cabrillo_HasHeaderAndOneFixedColumnLinePerQso()
        DraveNix.Module1.SaveSettings("ContestConfig", "CQWWRTTY--ALL--RTTY--NON-ASSISTED--SINGLE-OP--24-HOURS--CLASSIC--HIGH--FIXED--ONE--#")
        DraveNix.Module1.SaveSettings("CabrilloName", "CQ-WW-RTTY")
        DraveNix.Module1.SaveSettings("ContestTotalScore", "20")
        DraveNix.Module1.MyCall = "IZ4XYZ"
        Using cmd As New SQLiteCommand("INSERT INTO TBLcontest (OPCALL, RSTSENT, RSTRCVD, N_Sent, MODE, BAND, FreqID, TimeOFF, QsoDate, SentExchange, RcvdExchange) VALUES ('DL1ABC','599','599','001','RTTY','20M','14.080.000','1203','20261128','15 DX','14 DX')", DraveNix.DbModule.connection)
            DraveNix.DbModule.connection.Open()
            cmd.ExecuteNonQuery()
        End Using
        Dim file = IO.Path.Combine(dir, "log.log")
        ContestDigitalFixture.Answer("OK")
        DraveNix.Cabrillo2.CreateCabrilloFile(file)
        Dim lines = IO.File.ReadAllLines(file)
        Assert.Equal("START-OF-LOG: 3.0", lines(0))
        Assert.Contains("CONTEST: CQ-WW-RTTY", lines)
        Assert.Contains("CLAIMED-SCORE: 20", lines)
        Assert.Equal("QSO: 14080 RY 20261128   1203 IZ4XYZ        599 15 DX  DL1ABC        599 14 DX    ", lines(lines.Length - 2))
        Assert.Equal("END-OF-LOG", lines(lines.Length - 1))
    End Sub

    <Fact>
    Public Sub CabrilloBand_NamedFrom50MHzUp()
        DraveNix.Cabrillo2.strFreq = "144300"
        DraveNix.Cabrillo2.strMode = "CW"
        Assert.StartsWith("QSO:   144 CW", DraveNix.Cabrillo2.CabrilloString1())
        DraveNix.Cabrillo2.strFreq = "1296200"
        Assert.StartsWith("QSO:  1.2G", DraveNix.Cabrillo2.CabrilloString1())
    End Sub

    <Fact>
    Public Sub ScoreWindow_ShowsBandsMultipliersAndTotal()
        Insert("DL1ABC", "20M", "RTTY", 2, "14", "DL")
        Insert("W1AW", "40M", "RTTY", 3, "5", "K", "CT")
        DraveNix.Module1.ContestName = "CQWWRTTY"
        Dim rules As New DraveNix.clsCQWWRTTY
        rules.CalculatePoints_Multipliers()
        Dim s = DraveNix.My.Forms.Score
        s.Show()
        ' 5 points x (2 zones + 2 countries + 1 state), one row per band plus the totals
        Assert.Equal("25", s.lblTotalScore.Text.Trim)
        Assert.True(s.lvScore.Items.Count >= 3)
    End Sub

    <Fact>
    Public Sub DigitalContestMode_BandButtonStoresFrequencyAndTunesTheActiveRig()
        Dim engine As New OmniRig.OmniRigX
        DraveNix.Module1.Rig1 = engine.Rig1
        Dim f = DraveNix.My.Forms.DigitalContestMode
        f.Show()
        f.RadioButton1.Checked = True
        ContestDigitalFixture.Answer("OK", "14080000")
        ContestDigitalFixture.Invoke(f, "BtnBand_MouseDownrtx1", f.btn20m, New MouseEventArgs(MouseButtons.Right, 1, 0, 0, 0))
        Assert.Equal("14080000", DraveNix.Module1.GetSettings("BandButtonrtx1" & CStr(f.btn20m.Tag), ""))
        ContestDigitalFixture.Invoke(f, "BtnBand_MouseDownrtx1", f.btn20m, New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
        Assert.Equal(14080000, DraveNix.Module1.Rig1.FreqA)
        ContestDigitalFixture.Answer("OK", "14080 kHz")
        ContestDigitalFixture.Invoke(f, "BtnBand_MouseDownrtx1", f.btn20m, New MouseEventArgs(MouseButtons.Right, 1, 0, 0, 0))
        ContestDigitalFixture.Invoke(f, "BtnBand_MouseDownrtx1", f.btn20m, New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
        Assert.Equal(14080000, DraveNix.Module1.Rig1.FreqA)
    End Sub

    <Fact>
    Public Sub DigitalContestMode_DecoderWindowGone_AsksOnceToClose()
        Dim f = DraveNix.My.Forms.DigitalContestMode
        f.Show()
        Dim decoder As New Form
        decoder.Show()
        DraveNix.CW.ModuleCW.cwGhw = decoder.Handle.ToInt32
        decoder.Dispose()
        Dim asked As Integer
        AddHandler f.FormClosing, Sub()
                                      asked += 1
                                      If asked > 3 Then f.CWGetTimer.Stop()
                                  End Sub
        ContestDigitalFixture.Answer("No")
        f.CWGetTimer.Interval = 50
        f.CWGetTimer.Start()
        Dim sw = Stopwatch.StartNew
        While sw.ElapsedMilliseconds < 2000
            Application.DoEvents()
        End While
        DraveNix.CW.ModuleCW.cwGhw = 0
        Assert.Equal(1, asked)
        Assert.True(f.Visible)
    End Sub

    <Fact>
    Public Sub DigitalContestSettings_ChannelIsStoredAndShownAgain()
        Dim s As New DraveNix.DigitalContestSET
        s.Show()
        ContestDigitalFixture.Ctl(Of RadioButton)(s, "rbIC3").Checked = True
        ContestDigitalFixture.Ctl(Of RadioButton)(s, "rbIC3").PerformClick()
        Assert.Equal("2", DraveNix.Module1.GetSettings("WaterfallwSoundCH", ""))
        s.Close()
        Dim again As New DraveNix.DigitalContestSET
        again.Show()
        Assert.True(ContestDigitalFixture.Ctl(Of RadioButton)(again, "rbIC3").Checked)
    End Sub

    <Fact>
    Public Sub DigitalContestSettings_LevelMarkerMovesOnlyWhenPressedNearIt()
        Dim s As New DraveNix.DigitalContestSET
        s.Show()
        Dim bar = ContestDigitalFixture.Ctl(Of PictureBox)(s, "pictlevel")
        bar.Refresh()
        ' Markers at 10, 60, 134, 192, 220, 240: a press at 100 is near none, one at 62 takes the one at 60
        For Each x In {100, 62}
            ContestDigitalFixture.Invoke(s, "pictlevel_MouseDown", bar, New MouseEventArgs(MouseButtons.Left, 1, x, 5, 0))
            ContestDigitalFixture.Invoke(s, "pictlevel_MouseMove", bar, New MouseEventArgs(MouseButtons.Left, 1, 80, 5, 0))
            ContestDigitalFixture.Invoke(s, "pictlevel_MouseUp", bar, New MouseEventArgs(MouseButtons.Left, 1, 80, 5, 0))
        Next
        Assert.Equal("A 10A 80A 134A 192A 220A 240", DraveNix.Module1.GetSettings("WaterfallWaterLevelSettings", ""))
    End Sub

    <Fact>
    Public Sub DigitalExpress_StartsTheProgramAtItsPath()
        Dim marker = IO.Path.Combine(dir, "started")
        Dim script = IO.Path.Combine(dir, "digex.sh")
        IO.File.WriteAllText(script, "#!/bin/sh" & vbLf & "touch '" & marker & "'" & vbLf)
        Process.Start("chmod", "+x " & script).WaitForExit()
        DraveNix.Module1.SaveSettings("DigitalExpressPath", script)
        Dim f As New DraveNix.DigitalExpress
        f.Show()
        For i = 1 To 50
            If IO.File.Exists(marker) Then Exit For
            Threading.Thread.Sleep(100)
        Next
        Assert.True(IO.File.Exists(marker))
    End Sub

    ' ---- rules of each contest, on contacts entered here ----


    <Fact>
    Public Sub CQWWRTTY_PointsByCountryAndContinent_ExchangeWithStateOrDX()
        Dim r As New DraveNix.clsCQWWRTTY
        Assert.Equal(1, r.Points(Contact("I2ABC", "I", "EU", "15")))
        Assert.Equal(2, r.Points(Contact("DL1ABC", "DL", "EU", "14")))
        Assert.Equal(3, r.Points(Contact("W1AW", "K", "NA", "5")))
        Assert.Equal("05 CT", r.RcvdExch(Contact("W1AW", "K", "NA", "5", "CT")))
        Assert.Equal("14 DX", r.RcvdExch(Contact("DL1ABC", "DL", "EU", "14")))
        Assert.Equal("14", r.RcvdExch(Contact("DL1ABC", "DL", "EU", "14", mode:="CW")))
        Assert.Equal("15 DX", r.SentExch(Nothing))
    End Sub

    <Fact>
    Public Sub CQWWCW_NoPointsInOwnCountry_NorthAmericaCountsTwo()
        Dim r As New DraveNix.clsCQWWCW
        Assert.Equal(0, r.Points(Contact("I2ABC", "I", "EU", "15", mode:="CW")))
        Assert.Equal(1, r.Points(Contact("DL1ABC", "DL", "EU", "14", mode:="CW")))
        Assert.Equal(3, r.Points(Contact("W1AW", "K", "NA", "5", mode:="CW")))
        DraveNix.Module1.MyCountryPrefix = "K" : DraveNix.Module1.MyContinent = "NA"
        Assert.Equal(2, r.Points(Contact("VE3AB", "VE", "NA", "4", mode:="CW")))
    End Sub

    <Fact>
    Public Sub CQWPX_PointsDoubleBelow20m_PrefixCountsOnFirstBandOnly()
        Dim r As New DraveNix.clsCQWPXRTTY
        Assert.Equal(6, r.Points(Contact("W1AW", "K", "NA", "5", freq:="7080000")))
        Assert.Equal(3, r.Points(Contact("W1AW", "K", "NA", "5", freq:="14080000")))
        Assert.Equal(4, r.Points(Contact("DL1ABC", "DL", "EU", "14", freq:="3580000")))
        Assert.Equal(1, r.Points(Contact("I2ABC", "I", "EU", "15", freq:="21080000")))
        Insert("W1AW", "40M", "RTTY", 6, "5", "K", wpx:="W1", qsoDate:="20261128")
        Insert("W1XX", "20M", "RTTY", 3, "5", "K", wpx:="W1", qsoDate:="20261129")
        Insert("DL1ABC", "20M", "RTTY", 2, "14", "DL", wpx:="DL1", qsoDate:="20261129")
        r.CalculatePoints_Multipliers()
        ' W1 counts on 40M only, DL1 on 20M: 11 points x 2 prefixes
        Assert.Equal("22--11--2--0--0--3", DraveNix.Module1.ScoreSummary)
    End Sub

    <Fact>
    Public Sub CQWPX_PerBandRule_PrefixCountsOnEachBand()
        Dim r As New DraveNix.clsCQWPXRTTY With {.MultsPer = 2}
        Insert("W1AW", "40M", "RTTY", 6, "5", "K", wpx:="W1")
        Insert("W1XX", "20M", "RTTY", 3, "5", "K", wpx:="W1")
        Insert("DL1ABC", "20M", "RTTY", 2, "14", "DL", wpx:="DL1")
        r.CalculatePoints_Multipliers()
        ' W1 on 40M, W1 and DL1 on 20M: 11 points x 3 prefixes
        Assert.Equal("33--11--3--0--0--3", DraveNix.Module1.ScoreSummary)
    End Sub

    <Fact>
    Public Sub JARTS_ChosenByItsContestName_ScoresZonesCountriesStates()
        Dim f = OpenContestWindow("JARTSWWRTY")
        Assert.IsType(Of DraveNix.clsJARTSRTTY)(f.CClass)
        Insert("JA1ABC", "20M", "RTTY", 3, "25", "JA")
        Insert("W1AW", "20M", "RTTY", 3, "5", "K", "CT")
        f.CClass.CalculatePoints_Multipliers()
        ' 6 points x (2 zones + 2 countries + 1 state)
        Assert.Equal(30, f.CClass.TotalScore)
    End Sub

    <Fact>
    Public Sub Dupe_SameCallBandAndMode_OtherBandOrModeIsNew()
        Insert("DL1ABC", "20M", "RTTY", 2, "14", "DL")
        Dim r As New DraveNix.clsCQWWRTTY
        Assert.True(DraveNix.DbModule.IsContestDuplicate(r.DupeString(Contact("DL1ABC", "DL", "EU", "14"))))
        Assert.False(DraveNix.DbModule.IsContestDuplicate(r.DupeString(Contact("DL1ABC", "DL", "EU", "14", freq:="7080000"))))
        Assert.False(DraveNix.DbModule.IsContestDuplicate(r.DupeString(Contact("DL1ABC", "DL", "EU", "14", mode:="CW"))))
        Assert.False(DraveNix.DbModule.IsContestDuplicate(r.DupeString(Contact("O'NEIL", "DL", "EU", "14"))))
    End Sub

    <Fact>
    Public Sub DXRules_ScoreStaysZero()
        Insert("DL1ABC", "20M", "RTTY", 2, "14", "DL")
        Dim r As New DraveNix.clsDX1
        r.CalculatePoints_Multipliers()
        Assert.Equal(0, r.TotalScore)
        Assert.Equal("14", r.RcvdExch(Contact("DL1ABC", "DL", "EU", "14")))
    End Sub

End Class

''' <summary>Shared set-up of the contest and digital tests: a work folder, the database and ini there, and an answerer for message boxes.</summary>
Friend Module ContestDigitalFixture

    Private WithEvents answerTimer As Timer
    Private answerText As String = "OK"
    Private answerFile As String = ""

    ''' <summary>A control the form keeps private (WithEvents fields are properties).</summary>
    Function Ctl(Of T)(o As Object, name As String) As T
        Dim flags = Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public
        Dim p = o.GetType.GetProperty(name, flags)
        If p IsNot Nothing Then Return CType(p.GetValue(o), T)
        Return CType(o.GetType.GetField(name, flags).GetValue(o), T)
    End Function

    ''' <summary>Calls a private handler of a form as its event would.</summary>
    Sub Invoke(o As Object, name As String, ParamArray args() As Object)
        o.GetType.GetMethod(name, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public).Invoke(o, args)
    End Sub

    Sub SetMember(o As Object, name As String, value As Object)
        o.GetType.GetField(name, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public).SetValue(o, value)
    End Sub

    Function NewWorkDir() As String


        Dim d = IO.Path.Combine(IO.Path.GetTempPath(), "dnx-contest-" & Guid.NewGuid.ToString("N"))
        IO.Directory.CreateDirectory(d)
        Return d
    End Function

    ''' <summary>newlog.db from the program's schema (src/Database/newlog.sql, src/Data/contest.sql) and Settings.ini, both in dir.</summary>
    ''' <summary>Default instances the code reaches without showing them keep the database they were made with.</summary>
    Sub ResetDefaultForms()
        With DraveNix.My.Forms
            .ContestmodeRTTY = Nothing : .MainMMV = Nothing : .Score = Nothing : .DigitalContestMode = Nothing
            .MMVARITEST = Nothing : .MultiTred = Nothing : .config = Nothing : .WSJTCode = Nothing
        End With
    End Sub

    Private savedConString, savedIni As String
    Private savedConnection As SQLiteConnection
    Private savedCommand As SQLiteCommand

    Sub UseDatabase(dir As String)
        ResetDefaultForms()

        savedConString = DraveNix.DbModule.conString
        savedConnection = DraveNix.DbModule.connection
        savedCommand = DraveNix.DbModule.command

        savedIni = DraveNix.Module1.iniFileName
        Dim sql = IO.File.ReadAllText(SourceFile("Database", "newlog.sql")) & vbLf & IO.File.ReadAllText(SourceFile("Data", "contest.sql"))
        Dim db = IO.Path.Combine(dir, "newlog.db")
        DraveNix.DbModule.connection.Close()
        DraveNix.DbModule.conString = "Data Source=" & db & ";Version=3;"
        DraveNix.DbModule.connection = New SQLiteConnection(DraveNix.DbModule.conString)
        DraveNix.DbModule.command = New SQLiteCommand("", DraveNix.DbModule.connection)

        DraveNix.DbModule.connection.Open()
        Using cmd As New SQLiteCommand(sql, DraveNix.DbModule.connection)

            cmd.ExecuteNonQuery()
        End Using
        DraveNix.DbModule.connection.Close()
        DraveNix.Module1.iniFileName = IO.Path.Combine(dir, "Settings.ini")
        DraveNix.CW.ModuleCW.inifilename = DraveNix.Module1.iniFileName

    End Sub

    ''' <summary>A file of 007_DraveNix/src, found from where this test file was compiled.</summary>
    Function SourceFile(ParamArray parts() As String) As String
        Return IO.Path.Combine({IO.Path.GetDirectoryName(ThisFile()), "..", "src"}.Concat(parts).ToArray)
    End Function

    Private Function ThisFile(<Runtime.CompilerServices.CallerFilePath> Optional path As String = "") As String
        Return path
    End Function


    Function Count(sql As String) As Integer
        Using c As New SQLiteConnection(DraveNix.DbModule.conString)
            c.Open()
            Using cmd As New SQLiteCommand(sql, c)
                Dim v = cmd.ExecuteScalar()
                Return If(v Is Nothing OrElse IsDBNull(v), 0, CInt(v))
            End Using
        End Using
    End Function

    ''' <summary>From now on, every message box or dialog that opens is answered with the button of this caption.</summary>
    Sub Answer(caption As String, Optional fileName As String = "")
        answerText = caption
        answerFile = fileName
        If answerTimer Is Nothing Then answerTimer = New Timer With {.Interval = 200}
        answerTimer.Start()
    End Sub

    Private Sub answerTimer_Tick(sender As Object, e As EventArgs) Handles answerTimer.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
            If Not (f.Modal OrElse f.GetType.Name.Contains("MessageBox") OrElse f.GetType.Name.Contains("Dialog")) Then Continue For

            If answerFile <> "" Then
                For Each t In AllControls(f).Where(Function(x) TypeOf x Is ComboBox OrElse TypeOf x Is TextBox)
                    If t.Enabled AndAlso t.Visible Then t.Text = answerFile
                Next
            End If
            Dim buttons = AllControls(f).OfType(Of Button).ToList

            Dim b = buttons.FirstOrDefault(Function(x) x.Text.Replace("&", "") = answerText)
            If b Is Nothing Then b = buttons.FirstOrDefault(Function(x) x.Text.Replace("&", "") = "OK")
            If b IsNot Nothing Then b.PerformClick()
        Next
    End Sub

    Function AllControls(c As Control) As IEnumerable(Of Control)
        Return c.Controls.Cast(Of Control).SelectMany(Function(x) {x}.Concat(AllControls(x)))
    End Function

    Sub CloseForms()
        If answerTimer IsNot Nothing Then answerTimer.Stop()
        ' The program's own database and settings file again, for the tests that follow.
        If savedConnection IsNot Nothing Then
            DraveNix.DbModule.connection.Close()
            DraveNix.DbModule.conString = savedConString
            DraveNix.DbModule.connection = savedConnection
            DraveNix.DbModule.command = savedCommand
            DraveNix.Module1.iniFileName = savedIni
            DraveNix.CW.ModuleCW.inifilename = savedIni
        End If
        ResetDefaultForms()
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
            Try
                f.Dispose()
            Catch
            End Try
        Next
    End Sub
End Module
