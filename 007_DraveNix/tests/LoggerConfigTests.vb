Imports System.Windows.Forms
Imports System.Data.SQLite
Imports System.Drawing
Imports DraveNix

' Log window (LoggerOSH), configuration window (ConfigurationsOSH), map (MapLogJALNEREL) and the
' DXCC windows. Each test points the program's database and Settings.ini at a fresh
' temporary folder, then drives the forms through their own handlers.
<Collection("WinForms")>
Public Class LoggerConfigTests
    Implements IDisposable

    Private ReadOnly Dir As String = IO.Path.Combine(IO.Path.GetTempPath(), "dnx-logger-" & Guid.NewGuid.ToString("N"))

    Public Sub New()
        IO.Directory.CreateDirectory(Dir)
        ' The program's own databases: the build's first-run log template and the spots/band plan db.
        Dim programDir = IO.Path.GetDirectoryName(GetType(LoggerOSH).Assembly.Location)
        IO.File.Copy(IO.Path.Combine(programDir, "newlogFirstRun.db"), IO.Path.Combine(Dir, "newlog.db"))
        IO.File.Copy(IO.Path.Combine(programDir, "newlogSpots.db"), IO.Path.Combine(Dir, "newlogSpots.db"))
        ' Default instances made by an earlier test still hold that test's connection.
        DraveNix.My.MyProject.Forms.NewLogSQLite = Nothing
        DraveNix.My.MyProject.Forms.LoggerOSH = Nothing
        DbModule.conString = "Data Source=" & IO.Path.Combine(Dir, "newlog.db") & ";Version=3;"
        DbModule.MiscconString = "Data Source=" & IO.Path.Combine(Dir, "newlogSpots.db") & ";Version=3;"
        DbModule.connection = New SQLiteConnection(DbModule.conString)
        DbModule.command = New SQLiteCommand("", DbModule.connection)
        DbModule.Miscconnection = New SQLiteConnection(DbModule.MiscconString)
        DbModule.Misccommand = New SQLiteCommand("", DbModule.Miscconnection)
        Module1.iniFileName = IO.Path.Combine(Dir, "Settings.ini")
        CW.ModuleCW.inifilename = Module1.iniFileName
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each f In Application.OpenForms.Cast(Of Form).ToList()
            f.Close()
        Next
    End Sub

    Private Shared Function Sql(con As String, text As String) As Object
        Using c As New SQLiteConnection(con)
            c.Open()
            Using cmd As New SQLiteCommand(text, c)
                Return cmd.ExecuteScalar()
            End Using
        End Using
    End Function

    Private Sub AddQso(callsign As String, name As String, mode As String, band As String, dat As String, Optional dxcc As String = "291")
        Sql(DbModule.conString, $"INSERT INTO TBLNewLog(OPCALL, OPNAME, MODE, BAND, FreqID, QSO_DATE, TimeON, DXCC, RSTSENT, RSTRCVD) VALUES ('{callsign}','{name}','{mode}','{band}','14.074000','{dat}','1200','{dxcc}','59','59')")
    End Sub

    ''' <summary>
    ''' Answers the modal windows a handler opens, in order: a DialogResult closes a message box or
    ''' colour dialog with that result; a String is typed as the file name of a file dialog, which is
    ''' then accepted with its own Save/Open button. OnDialog runs first (e.g. to pick a colour).
    ''' </summary>
    Private Class Answerer
        Implements IDisposable
        Private ReadOnly T As New Timer With {.Interval = 30}
        Private ReadOnly Answers As Queue(Of Object)
        Public OnDialog As Action
        Sub New(ParamArray a() As Object)
            Answers = New Queue(Of Object)(a)
            AddHandler T.Tick, Sub()
                                   For Each f In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Modal AndAlso x.Visible).ToList()
                                       OnDialog?.Invoke()
                                       Dim ans = If(Answers.Count > 0, Answers.Dequeue(), DialogResult.OK)
                                       If TypeOf ans Is String Then
                                           Find(Of ComboBox)(f, Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = CStr(ans)
                                           Dim ok = Find(Of Button)(f, Function(b) {"Save", "Open"}.Contains(b.Text.Replace("&", "")))
                                           f.BeginInvoke(New Action(AddressOf ok.PerformClick))
                                       Else
                                           f.DialogResult = CType(ans, DialogResult)
                                       End If
                                   Next
                               End Sub
            T.Start()
        End Sub
        Private Shared Function Find(Of C As Control)(parent As Control, pick As Func(Of C, Boolean)) As C
            For Each x As Control In parent.Controls
                If TypeOf x Is C AndAlso pick(DirectCast(x, C)) Then Return DirectCast(x, C)
                Dim found = Find(x, pick)
                If found IsNot Nothing Then Return found
            Next
            Return Nothing
        End Function
        Public Sub Dispose() Implements IDisposable.Dispose
            T.Stop()
        End Sub
    End Class

    Private Shared Function Rows(f As LoggerOSH) As Integer
        Return f.DataGridView2.Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow)
    End Function

    <Fact>
    Public Sub Logger_ListsSearchesAddsAndDeletes()
        AddQso("K1ABC", "John", "CW", "20M", "20240105")
        AddQso("DL1AA", "Hans", "SSB", "40M", "20240102")
        Dim f As New LoggerOSH
        f.Show()
        Assert.Equal(2, Rows(f))
        Assert.Equal("DL1AA", f.DataGridView2.Rows(0).Cells("OPCALL").Value)   ' ordered by QSO_DATE

        Sql(DbModule.conString, "UPDATE TBLNewLog SET ClublogSent='Y' WHERE OPCALL='DL1AA'")
        f.txtKeyword.Text = "hans"
        Assert.Equal(1, Rows(f))
        Assert.Equal("Y", f.cmbClubLogsent.Text)            ' the found QSO's fields are bound too
        f.txtKeyword.Text = ""
        Assert.Equal(2, Rows(f))

        f.mnuOpenEditor.PerformClick()
        Assert.True(f.GroupBox1.Visible)
        f.AddNewButton.PerformClick()
        Assert.Equal("Cancel", f.AddNewButton.Text)
        f.btnDelete.PerformClick()                       ' refused while a new record is open
        f.TxtOPCALL.Text = "JA1XYZ"
        f.TxtMODE.Text = "FT8"
        f.TxtQSO_DATE.Text = "20240301"
        Using New Answerer(DialogResult.Yes, DialogResult.OK)
            f.btnSave.PerformClick()
        End Using
        Assert.Equal(3L, Sql(DbModule.conString, "SELECT COUNT(*) FROM TBLNewLog"))
        Assert.Equal(3, Rows(f))

        f.txtKeyword.Text = "K1ABC"                      ' edit: the shown record is updated by ID
        f.TxtOPNAME.Text = "Johnny"
        Using New Answerer(DialogResult.Yes, DialogResult.OK)
            f.btnSave.PerformClick()
        End Using
        Assert.Equal("Johnny", Sql(DbModule.conString, "SELECT OPNAME FROM TBLNewLog WHERE OPCALL='K1ABC'"))

        f.txtKeyword.Text = "JA1"
        Using a As New Answerer(DialogResult.Yes, DialogResult.OK)
            f.btnDelete.PerformClick()
        End Using
        Assert.Equal(0L, Sql(DbModule.conString, "SELECT COUNT(*) FROM TBLNewLog WHERE OPCALL='JA1XYZ'"))
    End Sub

    <Fact>
    Public Sub Logger_AdifExportThenImportGivesTheSameQso()
        Dim cols = "OPCALL, OPNAME, CQZONE, ITUZONE, RSTSENT, RSTRCVD, MODE, FreqID, BAND, GridSquare, MyGridSquare, MyCalsign, TimeON, TimeOFF, QSO_DATE, " &
                   "STATE, QTH, ADDRESS, DXCC, CNTY, COMMENT, CONT, NOTES, OPERATOR, PROPMODE, MY_NAME, MY_COUNTY, SRX_STRING, STX_STRING, " &
                   "QSLCSent, QSLCRcvd, LOTWSent, LOTWRcvd, LOTWSentDate, eQSLSent, eQSLRcvd, QRZSent, QRZRcvd, QRZRcvdDate, ClublogSent, ClublogSentDate, HRDLogSent"
        Sql(DbModule.conString, $"INSERT INTO TBLNewLog({cols}) VALUES ('DL1AA','Hans','14','28','599','579','USB','14.250000','20M','JO62','JN45','IU4ABC','1200','1210','20240102'," &
            "'BE','Berlin','Hauptstr 1','230','Mitte','nice','EU','note','IU4ABC','ES','Mario','Bologna','001','002'," &
            "'Y','N','Y','Y','20240103','N','Y','Y','N','20240110','Y','20240104','N')")
        Dim before = Sql(DbModule.conString, $"SELECT {cols.Replace(",", " || '|' ||")} FROM TBLNewLog")
        Dim path = IO.Path.Combine(Dir, "export.adi")
        Dim f As New LoggerOSH
        f.Show()
        Using New Answerer(path, DialogResult.No)
            f.mnuExportAllQsos.PerformClick()
        End Using
        Dim adif = IO.File.ReadAllText(path)
        Assert.Contains("<NAME:4>Hans", adif)
        Assert.Contains("<MY_GRIDSQUARE:4>JN45", adif)
        Assert.Contains("<MY_CNTY:7>Bologna", adif)

        Sql(DbModule.conString, "DELETE FROM TBLNewLog")
        Using New Answerer(path, DialogResult.Yes, DialogResult.No, DialogResult.No, DialogResult.No, DialogResult.No, DialogResult.OK)
            f.mnuImportADIFFile.PerformClick()
        End Using
        Assert.Equal(before, Sql(DbModule.conString, $"SELECT {cols.Replace(",", " || '|' ||")} FROM TBLNewLog"))
        Assert.Equal("Y", Sql(DbModule.conString, "SELECT LOTWSend FROM TBLNewLog"))    ' marked for LoTW
        Assert.Equal("N", Sql(DbModule.conString, "SELECT eQSLSend FROM TBLNewLog"))

        ' The same file again: every QSO is a duplicate (call, mode, date, time on) and is skipped.
        Using New Answerer(path, DialogResult.No, DialogResult.No, DialogResult.No, DialogResult.No, DialogResult.No, DialogResult.OK)
            f.mnuImportADIFFile.PerformClick()
        End Using
        Assert.Equal(1L, Sql(DbModule.conString, "SELECT COUNT(*) FROM TBLNewLog"))
        Assert.Equal(1, f.DuplicateQsos)
    End Sub

    <Fact>
    Public Sub Logger_AdifExportWritesFreqWithSixDecimalsWhateverItsDigits()
        Sql(DbModule.conString, "INSERT INTO TBLNewLog(OPCALL, MODE, FreqID, QSO_DATE, TimeON) VALUES ('W1AW','CW','1296.1','20240102','1200'), ('DL1AA','CW','14.025.000','20240102','1210'), ('G4ABC','CW','7,074.000','20240102','1220')")
        Dim path = IO.Path.Combine(Dir, "freq.adi")
        Dim f As New LoggerOSH
        f.Show()
        Using New Answerer(path, DialogResult.No)
            f.mnuExportAllQsos.PerformClick()
        End Using
        Dim adif = IO.File.ReadAllText(path)
        Assert.Contains("<FREQ:11>1296.100000", adif)
        Assert.Contains("<FREQ:9>14.025000", adif)        ' as the log stores it, points between the digit groups
        Assert.Contains("<FREQ:8>7.074000", adif)         ' as the rig display writes it here
    End Sub


    Private Shared Sub ClickOn(c As Control)
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub

    <Fact>
    Public Sub Config_ColoursAreSavedAndApplied()
        Dim log = DraveNix.My.MyProject.Forms.LoggerOSH     ' the window the main menu opens
        log.Show()
        Dim c As New ConfigurationsOSH
        c.Show()
        Using a As New Answerer(DialogResult.OK, DialogResult.OK)
            a.OnDialog = Sub() c.ColorDialog.Color = Color.FromArgb(255, 10, 20, 30)
            ClickOn(c.MainColor)
            ClickOn(c.ColorStatus0)
        End Using
        Assert.Equal(Color.FromArgb(255, 10, 20, 30).ToArgb, log.BackColor.ToArgb)            ' applied at once
        Assert.Equal(Color.FromArgb(255, 10, 20, 30).ToArgb, Module1.NewCountryColor.ToArgb)
        Dim log2 As New LoggerOSH                                                           ' and kept
        log2.Show()
        Assert.Equal(Color.FromArgb(255, 10, 20, 30).ToArgb, log2.BackColor.ToArgb)
        Assert.Equal(CStr(Color.FromArgb(255, 10, 20, 30).ToArgb), GetSettings("NewCountryColor", ""))
    End Sub

    <Fact>
    Public Sub Config_MyInformationIsSavedAndBecomesTheStation()
        Dim c As New ConfigurationsOSH
        c.Show()
        c.AddNewButtonMyInformation.PerformClick()
        c.TxtMYCALL.Text = "IU4ABC"
        c.TxtMYOPNAME.Text = "Mario"
        c.TxtMYLOCATORE.Text = "JN54AM"                   ' fills latitude and longitude
        Assert.StartsWith("44.5", c.TxtLATITUDINE.Text)
        Using New Answerer(DialogResult.Yes, DialogResult.OK)
            c.btnSaveMyInformation.PerformClick()
        End Using
        Assert.Equal("Mario", Sql(DbModule.conString, "SELECT MYOPNAME FROM MYInformation WHERE MYCALL='IU4ABC'"))
        c.chkActiveID.Checked = True
        Assert.Equal("IU4ABC-1", GetSettings("ActiveID", ""))
        DraveNix.My.MyProject.Forms.NewLogSQLite.LoadSettings()
        Assert.Equal("IU4ABC", Module1.MyCall)
        Assert.Equal("JN54AM", Module1.MyLocator)
    End Sub

    <Fact>
    Public Sub Config_BandPlanRowsAreStoredExportedAndReloaded()
        Sql(DbModule.MiscconString, "DELETE FROM BandModes; INSERT INTO BandModes VALUES (40, 'CW', 7000, 7040, '599', 'CW')")
        Dim c As New ConfigurationsOSH
        c.Show()
        DirectCast(c.TabPage3.Parent, TabControl).SelectedTab = c.TabPage3     ' Frequency Setup
        Using New Answerer(DialogResult.OK)
            c.btnDelete.PerformClick()                            ' the shown entry; closes the connection
        End Using
        c.btnAddNew.PerformClick()
        c.txtBand.Text = "30" : c.txtMode.Text = "CW" : c.txtLowFreq.Text = "10100" : c.txtHighFreq.Text = "10130"
        c.txtReport.Text = "599" : c.txtRadioMode.Text = "CW"
        Using New Answerer(DialogResult.OK)
            c.btnSave.PerformClick()
        End Using
        Assert.Equal(1L, Sql(DbModule.MiscconString, "SELECT COUNT(*) FROM BandModes WHERE Band=30 AND HighFreq=10130"))
        Assert.Equal(30L, Module1.BandModes(0, 0))                 ' the frequency lookup table

        Dim path = IO.Path.Combine(Dir, "BandModes.ini")
        Using New Answerer(path, DialogResult.OK)
            c.mnuExportBandList.PerformClick()
        End Using
        Sql(DbModule.MiscconString, "UPDATE BandModes SET Report='000'")
        Using New Answerer(path, DialogResult.OK)
            c.mnuLoadFreqFromFile.PerformClick()
        End Using
        Assert.Equal("30|CW|10100|10130|599|CW", Sql(DbModule.MiscconString, "SELECT group_concat(Band||'|'||Mode||'|'||LowFreq||'|'||HighFreq||'|'||Report||'|'||RadioMode) FROM BandModes"))

        IO.File.WriteAllText(path, "20,CW,14000,14070,599,CW" & vbLf & "40,CW,7000,7040" & vbLf)   ' the second line lacks two fields
        Using New Answerer(path, DialogResult.OK)
            c.mnuLoadFreqFromFile.PerformClick()
        End Using
        Assert.Equal("30|CW|10100|10130|599|CW", Sql(DbModule.MiscconString, "SELECT group_concat(Band||'|'||Mode||'|'||LowFreq||'|'||HighFreq||'|'||Report||'|'||RadioMode) FROM BandModes"))
    End Sub

    <Fact>
    Public Sub Config_N1mmAndWsjtSettingsAreSavedAndUsed()
        Dim free As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        free.Start()
        Dim port = CType(free.LocalEndpoint, Net.IPEndPoint).Port
        free.Stop()
        Dim c As New ConfigurationsOSH
        c.Show()
        c.txtIPAddress.Text = "127.0.0.1"
        c.txtPort.Text = "12070"
        ClickOn(c.chkEnable)
        Assert.Equal("12070", GetSettings("N1MMUDPPIpPort", ""))
        Assert.True(CBool(GetSettings("N1MMUDPPEnabled", "False")))

        c.txtWSJTMessageUDPPort.Text = "2240"
        Assert.Equal("2240", GetSettings("WSJTJTDXUDPPort", ""))
        c.txtExternalLoggingTCPPort.Text = CStr(port)
        c.ChkEnableJTDXExternalLogging.Checked = True          ' JTDX logging listens on the saved port
        Assert.True(CBool(GetSettings("EnableJTDXExternaLogging", "False")))
        Using client As New Net.Sockets.TcpClient
            client.Connect("127.0.0.1", port)
        End Using
        c.ChkEnableJTDXExternalLogging.Checked = False
        Assert.Null(DraveNix.My.MyProject.Forms.WSJTCode.JTDXExternalLoggingTcpListener)
        Assert.False(CBool(GetSettings("EnableJTDXExternaLogging", "True")))
    End Sub

    <Fact>
    Public Sub Config_SoundChannelAndLevelMarkersComeBackAsSaved()
        SaveSettings("WaterfallwSoundCH", "1")
        Dim c As New ConfigurationsOSH
        c.Show()
        Assert.True(c.rbIC2.Checked)
        ClickOn(c.rbIC3)
        Assert.Equal("2", GetSettings("WaterfallwSoundCH", ""))

        DirectCast(c.TabPage1.Parent, TabControl).SelectedTab = c.TabPage1   ' CW-Waterfall
        c.pictlevel.Refresh()                                              ' paint reads the markers
        Dim raise = Sub(name As String, x As Integer) GetType(Control).GetMethod(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c.pictlevel, {New MouseEventArgs(MouseButtons.Left, 1, x, 10, 0)})
        raise("OnMouseDown", 60)                                         ' grab the second marker
        raise("OnMouseMove", 100)
        raise("OnMouseUp", 100)
        Assert.Equal("A 10A 100A 134A 192A 220A 240", GetSettings("WaterfallWaterLevelSettings", ""))
    End Sub

    <Fact>
    Public Sub Config_KeyerSettingsWithAnEmptyRtxReadBackAsWritten()
        Dim file = IO.Path.Combine(Application.StartupPath, "SettingsCWKEYER.txt")
        Try
            Dim c As New ConfigurationsOSH
            c.Show()
            c.rbInterface2.Checked = True                            ' Winkey
            c.txtDelayTX.Text = "10" : c.txtDelayRX.Text = "20" : c.ComboRTX.Text = ""
            c.chkMMVARIKeyingLineDTR.Checked = True : c.chkMMVARIKeyingLineRTS.Checked = False
            ClickOn(c.ButtonSAVESETTING)
            Dim c2 As New ConfigurationsOSH
            c2.Show()
            Assert.Equal({"20", "", "True", "False"}, {c2.txtDelayRX.Text, c2.ComboRTX.Text, CStr(c2.chkMMVARIKeyingLineDTR.Checked), CStr(c2.chkMMVARIKeyingLineRTS.Checked)})
            Dim cw As New ComPortCWw                                   ' the CW window's Winkey set-up
            cw.GetType().GetMethod("Load_Settings", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(cw, Nothing)
            Assert.Equal({"20", "", "True", "False"}, {cw.DelayRX, cw.RTX, cw.LineDTR, cw.LineRTS})
            cw.Dispose()
        Finally
            IO.File.Delete(file)
        End Try
    End Sub

    <Fact>
    Public Sub Map_PlotsClusterSpotsAndAClickHandsTheCallToTheMainWindow()
        Sql(DbModule.MiscconString, "DELETE FROM Spots; INSERT INTO Spots(Callsign, TimeStamp, Freq, Mode, Band, Comment, Latitude, Longitude, Type, RadioMode) " &
            $"VALUES ('K1ABC', '{Module1.uTS(Module1.GMTNow())}', 14025.5, 'CW', '20', 'CQ', 42.0, 71.0, 'S', 'CW')")
        Dim map = DraveNix.My.MyProject.Forms.MapLogJALNEREL        ' as the main window's Map menu opens it
        map.Show()
        Dim spots = Function() map.PictureBox1.Controls.OfType(Of Label).ToList()
        Dim until = Now.AddSeconds(20)
        Do While spots().Count = 0 AndAlso Now < until               ' the plot timer reads the Spots table
            Application.DoEvents()
            Threading.Thread.Sleep(50)
        Loop
        Dim marker = Assert.Single(spots())
        Assert.InRange(marker.Left, CInt(map.PictureBox1.Width * 109 / 360) - 3, CInt(map.PictureBox1.Width * 109 / 360) + 3)   ' 71 W
        Assert.InRange(marker.Top, CInt(map.PictureBox1.Height * 48 / 180) - 3, CInt(map.PictureBox1.Height * 48 / 180) + 3)   ' 42 N
        Dim engine As New OmniRig.OmniRigX                          ' the rig the main window starts
        Module1.Rig1 = engine.Rig1
        Module1.ActiveRadioNr = 1
        ClickOn(marker)
        Assert.Equal("K1ABC", DraveNix.My.MyProject.Forms.NewLogSQLite.txtOPCALL.Text.Trim)
        Assert.Equal(14025500, engine.Rig1.Freq)
        Assert.Equal(OmniRig.RigParamX.PM_CW_L, engine.Rig1.Mode)

        ' Spot Type to Show: with Telnet unchecked only the WSJT-X spot is plotted again.
        Sql(DbModule.MiscconString, "INSERT INTO Spots(Callsign, TimeStamp, Freq, Mode, Band, Comment, Latitude, Longitude, Type, RadioMode) " &
            $"VALUES ('G4ABC', '{Module1.uTS(Module1.GMTNow())}', 14074.0, 'FT8', '20', 'CQ', 51.0, 1.0, 'W', 'USB')")
        map.TelnetToolStripMenuItem.PerformClick()
        until = Now.AddSeconds(20)
        Do While spots().Count = 0 AndAlso Now < until
            Application.DoEvents()
            Threading.Thread.Sleep(50)
        Loop
        Assert.StartsWith("G4ABC", Assert.Single(spots()).Name)
    End Sub

    <Fact>
    Public Sub Dxcc_ShowsWorkedStatusAndTheQsosBehindACell()
        AddQso("K1ABC", "John", "CW", "20M", "20240105")
        AddQso("W1AW", "Hiram", "CW", "20M", "20240106")
        AddQso("K2XX", "Joe", "SSB", "40M", "20240107")
        AddQso("DL1AA", "Hans", "CW", "20M", "20240108", "230")
        Dim look = DraveNix.My.MyProject.Forms.DXCCLookup
        look.Show()
        DraveNix.My.MyProject.Forms.NewLogSQLite.LookupWorkedDXCCStatus("291", "United States")
        Dim cw = look.CountryGrid.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(0).Value) = "CW")
        Assert.Equal("X", cw.Cells("20M").Value)
        Assert.NotEqual("X", cw.Cells("40M").Value)

        GetType(DataGridView).GetMethod("OnCellClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(look.CountryGrid, {New DataGridViewCellEventArgs(look.CountryGrid.Columns("20M").Index, cw.Index)})
        Dim disp = DraveNix.My.MyProject.Forms.DXCCLookupDisp
        Assert.Equal("United States", disp.Text)
        Dim calls = disp.LookupDisplay.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(Function(r) CStr(r.Cells("Callsign").Value)).ToList()
        Assert.Equal({"K1ABC", "W1AW"}, calls.OrderBy(Function(x) x))
    End Sub

    <Fact>
    Public Sub Logger_CallLookupFillsNameAndGridFromHamQth()
        Dim servers As New StandInServers                          ' HamQTH stand-in on loopback
        SaveSettings("HamQTHBaseURL", servers.BaseUrl)
        Module1.HamQTHUsername = "dl1xyz" : Module1.HamQTHPassword = "secret"   ' as LoadSettings reads them
        Module1.AlwaysUseQRZLookup = False
        Dim f As New LoggerOSH
        f.Show()
        f.mnuOpenEditor.PerformClick()
        f.AddNewButton.PerformClick()
        f.TxtOPCALL.Text = "W1AW"
        f.BtnCallLookup.PerformClick()
        Assert.Equal("HPM", f.TxtOPNAME.Text)
        Assert.Equal("FN31pr", f.TxtGRIDSQUARE.Text)
        Assert.StartsWith("W1AW", f.TxtNote.Text)
        f.TxtOPCALL.Text = "K2NOP"                                 ' a reply without latitude and longitude
        Dim boxes = 0
        Using New Answerer() With {.OnDialog = Sub() boxes += 1}
            f.BtnCallLookup.PerformClick()
        End Using
        Assert.Equal({"Ann", "0"}, {f.TxtOPNAME.Text, CStr(boxes)})
        f.TxtOPCALL.Text = "K3LAT"                                 ' a reply with a latitude alone
        Using New Answerer() With {.OnDialog = Sub() boxes += 1}
            f.BtnCallLookup.PerformClick()
        End Using
        Assert.Equal({"Bea", "0"}, {f.TxtOPNAME.Text, CStr(boxes)})
    End Sub

    <Fact>
    Public Sub Logger_QrzLookupAlsoHandsTheStationToTheRotorWindow()
        Dim servers As New StandInServers                          ' QRZ XML stand-in on loopback
        For Each kv In {({"QRZXMLBaseURL", servers.BaseUrl}), ({"QRZUsername", "dl1xyz"}), ({"QRZPassword", "secret"}), ({"AlwaysUseQRZLookup", "True"})}
            SaveSettings(kv(0), kv(1))
        Next
        Module1.AlwaysUseQRZLookup = True
        Dim rotor = DraveNix.My.MyProject.Forms.RotatorJALNEREL     ' main window menu Rotor Control
        rotor.Show()
        Dim f As New LoggerOSH
        f.Show()
        f.mnuOpenEditor.PerformClick()
        f.AddNewButton.PerformClick()
        f.TxtOPCALL.Text = "W1AW"
        f.BtnCallLookup.PerformClick()
        Assert.Equal("FN31pr", f.TxtGRIDSQUARE.Text)
        Assert.InRange(Module1.HisLatitude, 41.5, 42.0)                 ' W1AW, FN31pr
        Assert.Equal("W1AW", rotor.TextBoxcCALL.Text)
        Assert.Equal(Format(Module1.HisHeading, "0"), rotor.TxtGradi.Text)
        f.TxtOPCALL.Text = "K3LAT"                                 ' a reply with a latitude alone, no grid
        f.BtnCallLookup.PerformClick()
        Assert.Equal(42.1, Module1.HisLatitude)
    End Sub

    <Fact>
    Public Sub Config_DisplayInformationShowsTheFilesAndTheActiveStation()
        SaveSettings("ActiveID", "IU4ABC-1")
        Dim c As New ConfigurationsOSH
        c.Show()
        c.mnuDisplayInformation.PerformClick()
        Dim info = DraveNix.My.MyProject.Forms.DisplayInformation
        Assert.True(info.Visible)
        Assert.Contains("IU4ABC-1", info.TxtInformation.Text)
        Assert.Contains(Module1.iniFileName, info.TxtInformation.Text)
    End Sub

    <Fact>
    Public Sub Config_RadioModeBaseIsSavedAndComesBack()
        Dim c As New ConfigurationsOSH
        c.Show()
        ClickOn(c.chkRadio1LSBMode)
        Assert.Equal("LSB", Module1.Radio1ModeBase)
        Assert.False(c.chkRadio1USBMode.Checked)
        c.Close()
        Dim again As New ConfigurationsOSH
        again.Show()
        Assert.True(again.chkRadio1LSBMode.Checked)
    End Sub

End Class
