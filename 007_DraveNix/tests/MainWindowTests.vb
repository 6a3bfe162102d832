Imports System.Data.SQLite
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Windows.Forms
Imports DraveNix

' Main window. The first tests start the program itself (DraveNix.exe under mono, in a
' folder of its own with the databases the build makes) and talk to it over loopback the way
' other programs do. The others drive the program's classes in this process on a copy of the same
' databases.

''' <summary>The program started once for the class, in its own folder.</summary>
Public Class RunningProgram
    Implements IDisposable

    Public ReadOnly Dir As String = MainWindowFixture.NewWorkDir()
    Public Const N1MMPort As Integer = 12961
    Private ReadOnly Proc As Process

    Public Sub New()
        For Each f In IO.Directory.GetFiles(MainWindowFixture.ProgramDir)
            If {".exe", ".dll", ".config", ".so", ".db"}.Contains(IO.Path.GetExtension(f)) Then IO.File.Copy(f, IO.Path.Combine(Dir, IO.Path.GetFileName(f)))
        Next
        IO.File.WriteAllText(IO.Path.Combine(Dir, "Settings.ini"), "[Settings]" & vbLf & "N1MMUDPPEnabled=True" & vbLf & "N1MMUDPPIpPort=" & N1MMPort & vbLf)
        Dim psi As New ProcessStartInfo("mono", "DraveNix.exe") With {.WorkingDirectory = Dir, .UseShellExecute = False}
        psi.EnvironmentVariables("MONO_IOMAP") = "all"
        Proc = Process.Start(psi)
        Dim until = Date.Now.AddSeconds(90)
        Do
            Try
                Using c As New TcpClient("127.0.0.1", 52001)
                End Using
                Exit Do
            Catch ex As SocketException
                If Date.Now > until OrElse Proc.HasExited Then Throw New Exception("the program did not start listening")
                Threading.Thread.Sleep(500)
            End Try
        Loop
        Threading.Thread.Sleep(6000) ' N1MM opens its port 5 s after the start
    End Sub

    Public Function Rows(sql As String) As List(Of String)
        Dim result As New List(Of String)
        Using c As New SQLiteConnection("Data Source=" & IO.Path.Combine(Dir, "newlog.db") & ";Version=3;BusyTimeout=30000;")
            c.Open()
            Using cmd As New SQLiteCommand(sql, c), r = cmd.ExecuteReader()
                While r.Read()
                    result.Add(String.Join("|", Enumerable.Range(0, r.FieldCount).Select(Function(i) r(i).ToString())))
                End While
            End Using
        End Using
        Return result
    End Function

    ''' <summary>Polls until the query returns a row (the program logs on its own threads), for up to
    ''' 30 s: on a busy disk the program's commit of one contact has been seen to take 12 s (Rows then
    ''' waits for the program's lock too).</summary>
    Public Function WaitRow(sql As String) As String
        For i = 1 To 120
            Dim r = Rows(sql)
            If r.Count > 0 Then Return r(0)
            Threading.Thread.Sleep(250)
        Next
        Return Nothing
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        If Not Proc.HasExited Then Proc.Kill()
        Proc.WaitForExit(5000)
    End Sub
End Class

Public Class MainWindowProgramTests
    Implements IClassFixture(Of RunningProgram)

    Private ReadOnly App As RunningProgram

    Public Sub New(app As RunningProgram)
        Me.App = app
    End Sub

    <Fact>
    Public Sub Start_LogsAdifSentOverTcpAndAcknowledges()
        Using c As New TcpClient("127.0.0.1", 52001)
            Dim s = c.GetStream()
            Dim adif = Encoding.ASCII.GetBytes("<call:5>K1ABC <band:3>20m <mode:3>FT8 <freq:9>14.074000 <qso_date:8>20261214 <time_on:6>120000 <rst_sent:3>-10 <rst_rcvd:3>-12 <eor>")
            s.Write(adif, 0, adif.Length)
            Dim buf(10) As Byte
            s.ReadTimeout = 10000
            Assert.Equal("ACK", Encoding.ASCII.GetString(buf, 0, s.Read(buf, 0, buf.Length)))
        End Using
        Assert.Equal("K1ABC|20M|FT8|20261214|120000|-10|-12", App.WaitRow("SELECT OPCALL, BAND, MODE, QSO_DATE, TimeON, RSTSENT, RSTRCVD FROM TBLNewLog WHERE OPCALL='K1ABC'"))
    End Sub

    <Fact>
    Public Sub TelnetCommand_PutsTheCallInTheEntryAndAnnouncesIt()
        Using listener As New UdpClient(New IPEndPoint(IPAddress.Loopback, 55102))
            listener.Client.ReceiveTimeout = 15000
            Using sender As New UdpClient()
                Dim cmd = Encoding.ASCII.GetBytes("CW~7025.0~DL1XYZ~CW")
                sender.Send(cmd, cmd.Length, "127.0.0.1", 55100)
            End Using
            Dim from As New IPEndPoint(IPAddress.Any, 0)
            Dim got As String
            Do
                got = Encoding.ASCII.GetString(listener.Receive(from))
            Loop Until got.Contains("DL1XYZ")
            Assert.StartsWith("update~DL1XYZ~", got)
            Assert.EndsWith("~CW", got)
        End Using
    End Sub

    <Fact>
    Public Sub N1MM_ContactInfoIsLoggedAndContactDeleteRemovesIt()
        Using sender As New UdpClient()
            Dim info = Encoding.ASCII.GetBytes("<?xml version=""1.0""?><contactinfo><call>OH2XYZ</call><mycall>I0AAA</mycall><band>7</band><rxfreq>702500</rxfreq><txfreq>702500</txfreq><mode>CW</mode><timestamp>2026-12-14 10:11:12</timestamp><snt>599</snt><rcv>579</rcv></contactinfo>")
            sender.Send(info, info.Length, "127.0.0.1", RunningProgram.N1MMPort)
            Assert.Equal("OH2XYZ|20261214|101112|579", App.WaitRow("SELECT OPCALL, QSO_DATE, TimeON, RSTRCVD FROM TBLNewLog WHERE OPCALL='OH2XYZ'"))
            Dim del = Encoding.ASCII.GetBytes("<?xml version=""1.0""?><contactdelete><call>OH2XYZ</call><timestamp>2026-12-14 10:11:12</timestamp></contactdelete>")
            sender.Send(del, del.Length, "127.0.0.1", RunningProgram.N1MMPort)
        End Using
        Assert.Equal("gone", App.WaitRow("SELECT 'gone' WHERE NOT EXISTS (SELECT 1 FROM TBLNewLog WHERE OPCALL='OH2XYZ')"))
    End Sub
End Class

<Collection("WinForms")>
Public Class MainWindowTests
    Implements IDisposable

    Private ReadOnly Dir As String = MainWindowFixture.NewWorkDir()

    Public Sub New()
        MainWindowFixture.UseDatabase(Dir)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ContestDigitalFixture.CloseForms()
    End Sub

    <Fact>
    Public Sub CtyImport_FillsTheCountryTablesFromTheChosenFile()
        ContestDigitalFixture.Answer("Open", MainWindowFixture.TestFile("wl_cty.dat"))
        DbModule.LoadCtyData()
        Assert.Equal(5, MainWindowFixture.Count("SELECT COUNT(*) FROM DXCC"))
        Assert.Equal(1, MainWindowFixture.Count("SELECT COUNT(*) FROM DXCC WHERE MasterPrefix='JA' AND CQZone=25 AND IARUZone=45 AND Continent='AS'"))
        Assert.Equal(1, MainWindowFixture.Count("SELECT COUNT(*) FROM Prefixes WHERE Prefix='W6XYZ' AND IsCall=1 AND CQZone=3"))
        Assert.Equal(2, MainWindowFixture.Count("SELECT COUNT(*) FROM CTYPrefix WHERE MasterPrefix='KG4'"))
        MainWindowFixture.Exec("DELETE FROM DXCC WHERE MasterPrefix='JA'")
        ContestDigitalFixture.Answer("Open", MainWindowFixture.TestFile("wl_cty.dat"))
        DbModule.LoadCtyData()
        Assert.Equal(5, MainWindowFixture.Count("SELECT COUNT(*) FROM DXCC"))
        ' A file that fails to load leaves the tables as they were.
        Dim bad = IO.Path.Combine(Dir, "bad_cty.dat")
        IO.File.WriteAllText(bad, "#JA: JA(X);" & vbCrLf)
        ContestDigitalFixture.Answer("Open", bad)
        DbModule.LoadCtyData()
        Assert.Equal(5, MainWindowFixture.Count("SELECT COUNT(*) FROM DXCC"))
    End Sub

    <Theory>
    <InlineData("JA1XYZ", "JA", "25", "45", 339)>
    <InlineData("DL2ABC", "DL", "14", "28", 230)>
    <InlineData("W6XYZ", "K", "3", "6", 291)>
    <InlineData("KG4AA", "KG4", "8", "11", 105)>
    Public Sub Contact_FromCallFindsCountryZonesAndDxcc(callsign As String, prefix As String, cq As String, itu As String, dxcc As Integer)
        MainWindowFixture.ImportCty()
        Dim ct As New Contact With {.Country = DbModule.Country, .OPCALL = callsign}
        Assert.Equal(prefix, ct.CountryPrefix)
        Assert.Equal(cq, ct.CQZONE.ToString())
        Assert.Equal(itu, ct.ITUZONE.ToString())
        Assert.Equal(dxcc.ToString(), ct.DXCC.ToString())
        ' A cluster spot of that call carries the country's name too.
        Dim sp As New Spot With {.Country = DbModule.Country, .CallSign = callsign}
        Assert.NotEqual("", sp.CountryName)
        Assert.Equal(DbModule.Country.Name & " - " & sp.Continent & " - " & cq & " - " & itu, sp.DXInfo)
    End Sub

    <Fact>
    Public Sub WorkedStatus_DupeOnlyOnSameCallBandAndMode()
        MainWindowFixture.Exec("INSERT INTO TBLNewLog (OPCALL, BAND, MODE, DXCC) VALUES ('JA1XYZ', '20M', 'CW', '339')")
        Assert.True(DbModule.IsDuplicate("JA1XYZ", "CW", "14025000"))
        Assert.False(DbModule.IsDuplicate("JA1XYZ", "CW", "7025000"))
        Assert.False(DbModule.IsDuplicate("JA1XYZ", "SSB", "14250000"))
        Assert.False(DbModule.IsNewCountry("339"))
        Assert.True(DbModule.IsNewCountry("230"))
    End Sub

    <Theory>
    <InlineData("1830000", "160M")>
    <InlineData("14.074000", "20M")>
    <InlineData("14,074.000", "20M")>
    <InlineData("50313000", "6M")>
    <InlineData("9000000", "")>
    Public Sub BandFromFrequency(freq As String, band As String)
        Assert.Equal(band, Module1.GetBandForFrequency(freq))
    End Sub

    <Fact>
    Public Sub GridAndBearing()
        Assert.Equal(42.5, Module1.LatFromGrid("JN52"), 1)
        Assert.Equal(-11.0, Module1.LongFromGrid("JN52"), 1) ' west positive, as the country tables
        Assert.Equal("JN52", Module1.GridfromLatLon(42.5, -11.0).Substring(0, 4))
        ' The subsquare letters, east and west, and with a decimal comma.
        Assert.Equal("JN52MM", Module1.GridfromLatLon(42.5, -11.0))
        Dim culture = Threading.Thread.CurrentThread.CurrentCulture, separator = Module1.decimalSeparator
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
        Module1.decimalSeparator = ","
        Try
            Assert.Equal("FN31PR", Module1.GridfromLatLon(41.729, 72.708))
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = culture
            Module1.decimalSeparator = separator
        End Try
        Assert.Equal(270.0, Module1.Bearing(0, 0, 0, 10), 0) ' 10 degrees west
        Assert.Equal(1111.9, Module1.DistanceFrom(0, 0, 0, 10), 0)
    End Sub

    <Fact>
    Public Sub ExtractGivesAllAfterTheFirstStartTagUpToTheEndTag()
        Assert.Equal("DX K1ABC", Module1.Extract("CQ DX K1ABC"))
    End Sub

    <Fact>
    Public Sub N1MMText_KeepsLettersAboveLatin1AndDropsControlCharacters()
        Assert.Equal("Jürgen Зоя 😀", New NewLogSQLite().CleanInvalidXmlChars("Jürgen Зоя" & ChrW(16) & " 😀"))
    End Sub

    <Fact>
    Public Sub AdifFromAnotherProgram_FieldsLandInTheirColumns()
        Dim f As New NewLogSQLite
        f.ProcessADIFString("<EOH><call:6>VK2ABC <band:3>40m <mode:3>SSB <freq:5>7.150 <qso_date:8>20261201 <time_on:4>0930 <gridsquare:6>QF56oc <name:3>Bob <address:10>1 Main St. <comment:5>hello <eor>")
        Assert.Equal("VK2ABC|40M|SSB|20261201|QF56OC|Bob|1 Main St.", MainWindowFixture.Row("SELECT OPCALL, BAND, MODE, QSO_DATE, GridSquare, OPNAME, ADDRESS FROM TBLNewLog"))
    End Sub

    ''' <summary>
    ''' Records queued from another thread, as the TCP listener queues them, with empty and then
    ''' filled country tables, and a contest copied to the main log: one whole row each, with the
    ''' continent and DXCC number of its own call.
    ''' </summary>
    <Fact>
    Public Sub RecordsFromOtherPrograms_EachStoredWholeWithItsOwnCountry()
        DbModule.InitializeCachedData()
        Dim f As New NewLogSQLite
        Dim handle = f.Handle ' BeginInvoke queues on this thread, as in the program
        ContestDigitalFixture.Answer("OK")
        Dim log = Sub(records() As String)
                      Dim t As New Threading.Thread(Sub()
                                                        For Each r In records
                                                            f.ImportExternalADIFStringInvoke("<EOH>" & r & "<band:3>20m<mode:3>FT8<qso_date:8>20261201<time_on:6>101500<eor>")
                                                        Next
                                                    End Sub)
                      t.Start() : t.Join()
                      For i = 1 To 20 : Application.DoEvents() : Threading.Thread.Sleep(20) : Next
                  End Sub
        log({"<call:5>DL2XX", "<call:5>K9ZZZ<cqz:2>05<ituz:2>08"})
        MainWindowFixture.ImportCty()
        ContestDigitalFixture.Answer("OK")
        log({"<call:4>W1AW", "<call:6>DL1ABC", "<call:6>JA1XYZ", "<call:5>K9ZZZ<cqz:2>05<ituz:2>08"})
        MainWindowFixture.Exec("INSERT INTO TBLcontest (OPCALL, BAND, MODE, QsoDate, TimeON) VALUES ('JA2XYZ','40M','CW','20261128','1200'), ('W2AW','40M','CW','20261128','1201')")
        DbModule.SaveContesttoMainDb()
        Assert.Equal("DL2XX|20M|FT8||0 K9ZZZ|20M|FT8||0 W1AW|20M|FT8|NA|291 DL1ABC|20M|FT8|EU|230 JA1XYZ|20M|FT8|AS|339 K9ZZZ|20M|FT8|NA|291 JA2XYZ|40M|CW|AS|339 W2AW|40M|CW|NA|291",
                     MainWindowFixture.Row("SELECT group_concat(OPCALL||'|'||BAND||'|'||MODE||'|'||CONT||'|'||DXCC, ' ') FROM (SELECT * FROM TBLNewLog ORDER BY ID)"))
    End Sub

    <Fact>
    Public Sub BandButton_TunesTheActiveRigToItsFrequency()
        Dim f As New NewLogSQLite
        Dim engine As New OmniRig.OmniRigX
        Module1.Rig1 = engine.Rig1
        Module1.ActiveRadioNr = 1
        Module1.SaveSettings("BandButton3", "7025000")
        MainWindowFixture.Invoke(f, "BtnBand_MouseDown", f.btn40m, New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
        Assert.Equal(7025000, engine.Rig1.Freq)
    End Sub

    <Fact>
    Public Sub TimeOn_StampsUtcTimeAndDate()
        Dim f As New NewLogSQLite
        MainWindowFixture.Invoke(f, "btnTimeOn_Click", f, EventArgs.Empty)
        Assert.Equal(Date.UtcNow.ToString("yyyyMMdd"), f.txtQSODATE.Text)
        Assert.InRange((Date.UtcNow.TimeOfDay - TimeSpan.ParseExact(f.TxtTimeON.Text, "hhmmss", Nothing)).TotalSeconds, -2, 5)
    End Sub

    <Fact>
    Public Sub Save_WritesTheQsoOfTheEntryFields()
        Dim f As New NewLogSQLite
        f.txtOPCALL.Text = "JA1XYZ"
        f.TXTFreqID.Text = "14.025000"
        f.TXTMODE.Text = "CW"
        ContestDigitalFixture.Answer("Yes")
        MainWindowFixture.Invoke(f, "btnSave_Click", f, EventArgs.Empty)
        Assert.Equal("JA1XYZ|CW|20M|599|599", MainWindowFixture.Row("SELECT OPCALL, MODE, BAND, RSTSENT, RSTRCVD FROM TBLNewLog"))
    End Sub

    <Fact>
    Public Sub PreviousQsos_HeaderAndEachQsoStandOnTheirOwnLine()
        MainWindowFixture.Exec("INSERT INTO TBLNewLog (OPCALL, QSO_DATE, TimeON, MODE, BAND) VALUES ('DL1ABC', '20261201', '101500', 'CW', '20M'), ('DL1ABC', '20261205', '183000', 'SSB', '40M')")
        MainWindowFixture.Exec("UPDATE TBLNewLog SET LOTWRcvd='Y' WHERE QSO_DATE='20261205'; INSERT INTO TBLNewLog (OPCALL, QSO_DATE, TimeON, BAND) VALUES ('DL1ABC', '20261101', '090000', '')")
        Dim f As New NewLogSQLite
        f.QsoBefore("DL1ABC")
        Assert.Equal({"Qso-Date", "2026/12/05", "2026/12/01"}, f.rtfQsoBefore.Lines.Take(3).Select(Function(l) l.Trim.Split(" "c)(0)))
        ' Mode, band and LoTW of each row: a missing one is blank, an empty band is N.
        Assert.Equal({"SSB|40M|Y", "CW|20M|", "|N|"}, f.rtfQsoBefore.Lines.Skip(1).Take(3).Select(Function(l) String.Join("|", l.Split("-"c).Select(Function(p) p.Trim).Where(Function(p, i) i = 2 OrElse i > 3))))
    End Sub

    <Fact>
    Public Sub Help_WritesTheEmbeddedManualBesideTheProgram()
        Dim old = IO.Directory.GetCurrentDirectory()
        IO.Directory.SetCurrentDirectory(Dir)
        Try
            MainWindowFixture.Invoke(New HELP, "BtnOpenPDF_Click", Nothing, EventArgs.Empty)
        Catch ex As Reflection.TargetInvocationException When TypeOf ex.InnerException Is System.ComponentModel.Win32Exception
            ' no PDF viewer on this machine
        Finally
            IO.Directory.SetCurrentDirectory(old)
        End Try
        Assert.StartsWith("%PDF", IO.File.ReadAllText(IO.Path.Combine(Dir, "NewLogOSHENG.pdf")))
    End Sub

    <Fact>
    Public Sub FrequencyEntry_TakesModeFromTheBandPlanAndSetsTheRig()
        Dim f As New NewLogSQLite
        Dim engine As New OmniRig.OmniRigX
        Module1.Rig1 = engine.Rig1
        Module1.ActiveRadioNr = 1
        MainWindowFixture.Invoke(f, "LoadBandLimits")
        f.TXTFreqID.Text = "7074" & Module1.decimalSeparator & "000"
        Assert.Equal("40M", f.TXTBAND.Text)
        Assert.Equal("FT8", f.TXTMODE.Text)
        Assert.Equal(OmniRig.RigParamX.PM_SSB_U, engine.Rig1.Mode)
        f.TXTFreqID.Text = "7010" ' typed: whole kHz, no separator
        Assert.Equal("40M", f.TXTBAND.Text)
        Assert.Equal("CW", f.TXTMODE.Text)
    End Sub

    <Fact>
    Public Sub FrequencyEntry_UpperDigitalModeSetsTheUpperDigitalModeOnAnUsbRig()
        Using c As New SQLiteConnection(DbModule.MiscconString), cmd As New SQLiteCommand("UPDATE BandModes SET RadioMode='DIGI-U' WHERE Mode='FT8'", c)
            c.Open()
            cmd.ExecuteNonQuery()
        End Using
        Dim f As New NewLogSQLite
        Dim engine As New OmniRig.OmniRigX
        Module1.Rig1 = engine.Rig1
        Module1.ActiveRadioNr = 1
        Module1.Radio1ModeBase = "USB"
        MainWindowFixture.Invoke(f, "LoadBandLimits")
        f.TXTMODE.Text = "CW"
        f.TXTFreqID.Text = "7074" & Module1.decimalSeparator & "000"
        Module1.Radio1ModeBase = ""
        Assert.Equal(OmniRig.RigParamX.PM_DIG_U, engine.Rig1.Mode)
        ' radio 2 takes its sideband from its own setting
        Module1.Rig2 = engine.Rig2
        Module1.ActiveRadioNr = 2
        Module1.Radio2ModeBase = "USB"
        f.TXTMODE.Text = "CW"
        f.TXTFreqID.Text = "7075" & Module1.decimalSeparator & "000"
        Module1.Radio2ModeBase = ""
        Module1.ActiveRadioNr = 1
        Assert.Equal(OmniRig.RigParamX.PM_DIG_U, engine.Rig2.Mode)
    End Sub

    <Fact>
    Public Sub ChatRoom_ListsASentLine()
        Dim f As New Chat
        f.Show()
        f.TxtMessage.Text = "hello"
        f.BtnSend.PerformClick()
        Dim until = Date.Now.AddSeconds(5)
        While Not f.TxtLines.Text.Contains(": hello") AndAlso Date.Now < until
            Application.DoEvents()
        End While
        Assert.Contains(": hello", f.TxtLines.Text)
        f.Close()
    End Sub

    <Fact>
    Public Sub Language_IsKeptInSettingsAndRelabelsTheSetup()
        Dim f As New Lingue
        f.RadioButton3.Checked = True
        Assert.Equal("GERMAN", Global.DraveNix.My.MySettings.Default.Lingua)
        Assert.Equal("STADT", Global.DraveNix.My.MyProject.Forms.ConfigurationsOSH.CittàLabel.Text)
    End Sub

    <Fact>
    Public Sub FilterSetup_AddsTheCallToTheWatchListAndClusterIni()
        Dim f As New Form3
        f.CalllistTextBox.Text = "vk0abc"
        MainWindowFixture.Invoke(f, "AddtoCalllst_Click", f, EventArgs.Empty)
        Assert.Contains("VK0ABC", Module1.arylstCallWatch.Cast(Of String))
        Assert.Contains("VK0ABC,", Module1.GetSettings2("WatchList", ""))
    End Sub

    <Fact>
    Public Sub FilterSetup_TickingTheSelectedBandSavesAndAppliesIt()
        Dim f As New Form3
        f.Show()
        f.CheckedListBox1.SelectedIndex = 8
        f.CheckedListBox1.SetItemChecked(8, True)
        Application.DoEvents()
        Assert.True(Module1.M20)
        Assert.Equal("0,0,0,0,0,0,0,0,1,0,0,0,0,0", Module1.GetSettings2("ListboxCheckedItems", ""))
        f.Close()
    End Sub

    <Fact>
    Public Sub ProcessFrequency_SetsRigFrequencyAndMode()
        Dim f As New NewLogSQLite
        Dim engine As New OmniRig.OmniRigX
        Module1.Rig1 = engine.Rig1
        Module1.ActiveRadioNr = 1
        f.ProcessFrequency("21074000", "USB")
        Assert.Equal(21074000, engine.Rig1.Freq)
        Assert.Equal(OmniRig.RigParamX.PM_SSB_U, engine.Rig1.Mode)
    End Sub
End Class

Friend Module MainWindowFixture

    ''' <summary>Where the build put the program with its databases (the test's own folder).</summary>
    Function ProgramDir() As String
        Return IO.Path.GetDirectoryName(GetType(NewLogSQLite).Assembly.Location)
    End Function

    Function NewWorkDir() As String
        Dim d = IO.Path.Combine(IO.Path.GetTempPath(), "dnx-main-" & Guid.NewGuid.ToString("N"))
        IO.Directory.CreateDirectory(d)
        Return d
    End Function

    Function TestFile(name As String, <Runtime.CompilerServices.CallerFilePath> Optional thisFile As String = "") As String
        Return IO.Path.Combine(IO.Path.GetDirectoryName(thisFile), "Data", name)
    End Function

    ''' <summary>
    ''' A fresh newlog.db (the build's newlogFirstRun.db) and newlogSpots.db in dir, with the
    ''' program's module connections, the country lookup's connection and Settings.ini pointed
    ''' there (in this test host Application.StartupPath is the test platform's folder).
    ''' </summary>
    Sub UseDatabase(dir As String)
        IO.File.Copy(IO.Path.Combine(ProgramDir, "newlogFirstRun.db"), IO.Path.Combine(dir, "newlog.db"))
        IO.File.Copy(IO.Path.Combine(ProgramDir, "newlogSpots.db"), IO.Path.Combine(dir, "newlogSpots.db"))
        DbModule.connection.Close()
        DbModule.conString = "Data Source=" & IO.Path.Combine(dir, "newlog.db") & ";Version=3;"
        DbModule.connection = New SQLiteConnection(DbModule.conString)
        DbModule.command = New SQLiteCommand("", DbModule.connection)
        DbModule.InitializeDb()
        DbModule.Miscconnection.Close()
        DbModule.MiscconString = "Data Source=" & IO.Path.Combine(dir, "newlogSpots.db") & ";Version=3;"
        DbModule.Miscconnection = New SQLiteConnection(DbModule.MiscconString)
        DbModule.Misccommand = New SQLiteCommand("", DbModule.Miscconnection)
        Dim country As New CountryClass
        Dim flags = Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic
        Dim con As New SQLiteConnection(DbModule.conString)
        GetType(CountryClass).GetField("connection", flags).SetValue(country, con)
        GetType(CountryClass).GetField("command", flags).SetValue(country, New SQLiteCommand("", con))
        DbModule.Country = country
        Module1.iniFileName = IO.Path.Combine(dir, "Settings.ini")
        CW.ModuleCW.inifilename = Module1.iniFileName
    End Sub

    ''' <summary>The country tables from tests/Data/wl_cty.dat, read by the program's own import.</summary>
    Sub ImportCty()
        ContestDigitalFixture.Answer("Open", TestFile("wl_cty.dat"))
        DbModule.LoadCtyData()
        DbModule.command = New SQLiteCommand("", DbModule.connection)
    End Sub

    Sub Exec(sql As String)
        Using c As New SQLiteConnection(DbModule.conString)
            c.Open()
            Using cmd As New SQLiteCommand(sql, c)
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    Function Count(sql As String) As Integer
        Return CInt(Row(sql))
    End Function

    Function Row(sql As String) As String
        Using c As New SQLiteConnection(DbModule.conString)
            c.Open()
            Using cmd As New SQLiteCommand(sql, c), r = cmd.ExecuteReader()
                If Not r.Read() Then Return Nothing
                Return String.Join("|", Enumerable.Range(0, r.FieldCount).Select(Function(i) r(i).ToString()))
            End Using
        End Using
    End Function

    Sub Invoke(target As Object, method As String, ParamArray args() As Object)
        target.GetType().GetMethod(method, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public).Invoke(target, args)
    End Sub
End Module
