Imports System.Data.SQLite
Imports System.Net
Imports System.Net.Sockets
Imports System.Windows.Forms
Imports DraveNix

' DX cluster window and online services. The stand-in servers of stubs/OnlineServices
' run in this process on free loopback ports with a data folder of their own; the program's windows are
' created here, pointed at them through their settings (TelnetOSHHosts / DefaultHost, <Service>BaseURL)
' and driven through their own handlers.

''' <summary>The stand-in servers (stubs/OnlineServices), started once for the class in this process.</summary>
Public Class StandInServers
    Public ReadOnly DataDir As String = MainWindowFixture.NewWorkDir()
    Public ReadOnly HttpPort As Integer = FreePort()
    Public ReadOnly ClusterPort As Integer = FreePort()

    Public Sub New()
        File.WriteAllText(Path.Combine(DataDir, "accounts.txt"), "dl1xyz secret" & vbLf)
        File.WriteAllText(Path.Combine(DataDir, "callbook.txt"), "call|fname|name|nickname|addr1|addr2|state|zip|country|grid|lat|lon" & vbLf &
                          "W1AW|Hiram|Maxim|HPM|225 Main St|Newington|CT|06111|United States|FN31pr|41.7|-72.7" & vbLf &
                          "K2NOP|Ann|Lee||1 Elm St|Albany|NY|12207|United States|||" & vbLf &
                          "K3LAT|Bea|Ray||2 Oak St|Erie|PA|16501|United States||42.1|" & vbLf)
        File.WriteAllText(Path.Combine(DataDir, "spots.txt"), "K1TTT|14025.0|W1AW|CW up 1" & vbLf & "DL1ABC|7074.0|G4ABC|FT8 -12dB" & vbLf)
        File.WriteAllText(Path.Combine(DataDir, "logbooks.txt"), "k123|DL1XYZ|Main" & vbLf)
        Directory.CreateDirectory(Path.Combine(DataDir, "Download"))
        File.WriteAllText(Path.Combine(DataDir, "Download", "NewLogOSHUpdate2.msi"), "installer")
        OnlineServices.Program.DataDir = DataDir
        OnlineServices.Program.StoreDir = StoreDir
        Directory.CreateDirectory(StoreDir)
        Call New OnlineServices.ClusterServer(ClusterPort, Path.Combine(DataDir, "spots.txt"), 50).Start()
        Call New OnlineServices.WebServices(HttpPort).Start()
    End Sub

    Public ReadOnly Property StoreDir As String
        Get
            Return Path.Combine(DataDir, "store")
        End Get
    End Property

    Public ReadOnly Property BaseUrl As String
        Get
            Return "http://127.0.0.1:" & HttpPort
        End Get
    End Property

    Private Shared Function FreePort() As Integer
        Dim l As New TcpListener(IPAddress.Loopback, 0)
        l.Start()
        Dim p As Integer = CType(l.LocalEndpoint, IPEndPoint).Port
        l.Stop()
        Return p
    End Function
End Class

<Collection("WinForms")>
Public Class ClusterOnlineTests
    Implements IClassFixture(Of StandInServers), IDisposable

    Private ReadOnly S As StandInServers
    Private ReadOnly Dir As String = MainWindowFixture.NewWorkDir()
    ''' <summary>Answers every message and input box the windows open during a test.</summary>
    Private ReadOnly Dialogs As New Answerer()

    Public Sub New(servers As StandInServers)
        S = servers
        ' Each test starts with servers that were sent nothing.
        For Each f In Directory.GetFiles(S.StoreDir)
            File.Delete(f)
        Next
        MainWindowFixture.UseDatabase(Dir)
        File.WriteAllText(Module1.iniFileName, "[Settings]" & vbLf & String.Concat({"QRZXML", "QRZLogbook", "HamQTH", "LOTW", "EQSL", "Clublog", "Download"}.Select(Function(k) k & "BaseURL=" & S.BaseUrl & vbLf)))
        ' The cluster window's own ini sits beside the program.
        File.WriteAllText(Path.Combine(DraveNix.My.MyProject.Application.Info.DirectoryPath, "JalnerelCluster.ini"),
                          "[Settings]" & vbLf & "DefaultHost=Test - 127.0.0.1 - " & S.ClusterPort & vbLf & "user=dl1xyz" & vbLf & "Password=secret" & vbLf &
                          "AutoLogin=True" & vbLf & "DirectionofSpots=1" & vbLf & "NumberofSpots=200" & vbLf & "ListboxCheckedItems=0,0,0,0,0,0,0,0,0,0,0,0,0,0" & vbLf)
        arylstComments.Clear() : arylstCallwatch.Clear() : arylstHighlightComments.Clear()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Dialogs.Dispose()
        For Each f In Application.OpenForms.Cast(Of Form).ToList()
            f.Close()
        Next
        ' Files the windows write beside the program (here the test host's folder).
        For Each name In {"JalnerelCluster.ini", "TelnetOSHHosts.txt", "QRZLogbook.adi", "LOTW.adi", "eQSL.adi", "Clublog.adi", "Results.txt", "NewLogOSHUpdate2.msi"}
            For Each folder In {DraveNix.My.MyProject.Application.Info.DirectoryPath, Application.StartupPath}
                File.Delete(Path.Combine(folder, name))
            Next
        Next
    End Sub

    Private Shared Sub WaitFor(cond As Func(Of Boolean), Optional seconds As Integer = 15)
        Dim until = Date.Now.AddSeconds(seconds)
        While Not cond() AndAlso Date.Now < until
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While
        Assert.True(cond(), "timed out")
    End Sub

    ''' <summary>Answers message and input boxes: each gets the next text (input boxes) and is closed with OK.</summary>
    Private Class Answerer
        Implements IDisposable
        Private ReadOnly T As New Timer With {.Interval = 50}
        Public ReadOnly Seen As New List(Of String)
        Private ReadOnly q As New Queue(Of String)
        Public Sub Answer(ParamArray texts() As String)
            For Each x In texts
                q.Enqueue(x)
            Next
        End Sub
        Sub New()
            AddHandler T.Tick, Sub()
                                   For Each f In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Modal AndAlso x.Visible).ToList()
                                       Dim box = f.Controls.OfType(Of TextBox).FirstOrDefault()
                                       If box IsNot Nothing AndAlso q.Count > 0 Then box.Text = q.Dequeue()
                                       Dim msg = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                                       Seen.Add(f.Text & ": " & If(msg IsNot Nothing, CStr(msg.GetValue(f)), ""))
                                       f.DialogResult = DialogResult.OK
                                   Next
                               End Sub
            T.Start()
        End Sub
        Public Sub Dispose() Implements IDisposable.Dispose
            T.Dispose()
        End Sub
    End Class

    ''' <summary>Clicks a button as a user does: its tab is brought to the front first.</summary>
    Private Shared Sub Click(b As Control)
        Dim c As Control = b
        While c IsNot Nothing
            If TypeOf c Is TabPage Then DirectCast(c.Parent, TabControl).SelectedTab = DirectCast(c, TabPage)
            c = c.Parent
        End While
        Application.DoEvents()
        Assert.True(b.Visible AndAlso b.Enabled, b.Name & " cannot be clicked")
        DirectCast(b, Button).PerformClick()
    End Sub

    Private Function ClusterLog() As String
        Dim f = Path.Combine(S.DataDir, "store", "cluster.log")
        Return If(File.Exists(f), File.ReadAllText(f), "")
    End Function

    Private Function OpenCluster() As Form1
        ' The band plan the main window loads from newlogSpots.db at its start.
        Using c As New SQLiteConnection(DbModule.MiscconString), a As New SQLiteDataAdapter("SELECT Band, Mode, LowFreq, HighFreq, Report, RadioMode FROM BandModes", c)
            Dim t As New DataTable
            a.Fill(t)
            ReDim BandModes(t.Rows.Count - 1, 5)
            For i = 0 To t.Rows.Count - 1
                For j = 0 To 5
                    BandModes(i, j) = t.Rows(i)(j).ToString()
                Next
            Next
        End Using
        MapisLoaded = True
        SManager = New SpotManager
        Dim f As New Form1
        f.Show()
        Return f
    End Function

    ' ---- the cluster window ----

    <Fact>
    Public Sub ClusterConnectsLogsInFillsTheGridAndDisconnects()
        Dim f = OpenCluster()
        Click(f.cmdClusterConnect)
        WaitFor(Function() f.SpotsGrid.Rows.Count >= 2)
        Assert.Equal("Disconnect", f.cmdClusterConnect.Text)
        Assert.Contains("DL1XYZ login", ClusterLog())
        Assert.Equal({"W1AW", "14025.0", "CW up 1", "K1TTT", "CW"}, {0, 1, 2, 4, 6}.Select(Function(i) CStr(f.SpotsGrid.Rows(0).Cells(i).Value)))
        Assert.Equal("FT8", f.SpotsGrid.Rows(1).Cells(6).Value)
        Click(f.cmdClusterConnect)
        WaitFor(Function() ClusterLog().Contains("DL1XYZ Bye"))
        Assert.Equal("Connect", f.cmdClusterConnect.Text)
    End Sub

    <Fact>
    Public Sub SendTextPostSpotAndAnnounceReachTheCluster()
        Dim f = OpenCluster()
        Click(f.cmdClusterConnect)
        WaitFor(Function() f.SpotsGrid.Rows.Count >= 2)
        f.txtSendData.Text = "sh/dx 1"
        Click(f.cmdSendData)
        Dialogs.Answer("JA1XYZ", "21025.0", "loud")
        f.mnuPostDXSpot.PerformClick()
        ' The server sends the new spot back to everyone: it lands in the grid like any other.
        WaitFor(Function() f.SpotsGrid.Rows.Cast(Of DataGridViewRow).Any(Function(r) CStr(r.Cells(0).Value) = "JA1XYZ"))
        Dialogs.Answer("hello all")
        f.mnuAnnounceFull.PerformClick()
        WaitFor(Function() ClusterLog().Contains("ann/full hello all"))
        Assert.Contains("DL1XYZ sh/dx 1", ClusterLog())
        Assert.Contains("DL1XYZ dx 21025.0 JA1XYZ loud", ClusterLog())
        Click(f.cmdClusterConnect)
    End Sub

    <Fact>
    Public Sub SetupSavesTheChosenHostAndOptions()
        File.WriteAllText(Path.Combine(DraveNix.My.MyProject.Application.Info.DirectoryPath, "TelnetOSHHosts.txt"), "Local,127.0.0.1," & S.ClusterPort & vbCrLf)
        Dim setup As New ClusterSetup
        setup.Show()
        setup.cmbClusterSelect.SelectedIndex = 0
        setup.rbTopOfGrid.Checked = True
        Assert.Equal("Local - 127.0.0.1 - " & S.ClusterPort, GetSettings2("DefaultHost", ""))
        Assert.Equal("127.0.0.1", HostAddress)
        Assert.Equal("0", GetSettings2("DirectionofSpots", ""))
    End Sub

    <Fact>
    Public Sub SetupSkipsAShortHostLineAndStillSelectsTheSavedHost()
        File.WriteAllText(Path.Combine(DraveNix.My.MyProject.Application.Info.DirectoryPath, "TelnetOSHHosts.txt"), vbCrLf & "Test,127.0.0.1," & S.ClusterPort & vbCrLf)
        Dim setup As New ClusterSetup
        setup.Show()
        Assert.Equal("Test - 127.0.0.1 - " & S.ClusterPort, setup.cmbClusterSelect.SelectedItem)
    End Sub

    <Fact>
    Public Sub ClickingASpotHandsModeFrequencyAndCallToTheMainWindowOverUdp()
        Using listener As New UdpClient(New IPEndPoint(IPAddress.Loopback, 0))
            DraveNix.My.MyProject.Forms.NewLogSQLite.TelnetCommandUDPIPPort = CStr(CType(listener.Client.LocalEndPoint, IPEndPoint).Port)
            Dim f = OpenCluster()
            f.SpotsGrid.Rows.Add("G4ABC", "7074.0", "FT8 -12dB", "G", "DL1ABC", "1200Z", "FT8", "USB", "")
            f.SpotsGrid.CurrentCell = f.SpotsGrid.Rows(0).Cells(0)
            GetType(DataGridView).GetMethod("OnCellClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f.SpotsGrid, {New DataGridViewCellEventArgs(0, 0)})
            listener.Client.ReceiveTimeout = 5000
            Dim from As New IPEndPoint(IPAddress.Any, 0)
            Assert.Equal("FT8~7074000~G4ABC~USB", Text.Encoding.ASCII.GetString(listener.Receive(from)))
        End Using
    End Sub

    ' ---- spot parsing rules ----

    Private Shared Function DxDe(spotter As String, freq As String, dxcall As String, comment As String) As String
        Return OnlineServices.ClusterServer.DxLine(spotter, freq, dxcall, comment, "1234Z") & vbCrLf
    End Function

    Private Function Parse(f As Form1, text As String) As List(Of String)
        f.txtrcv.AppendText(text)
        WaitFor(Function() f.txtrcv.Text = "", 5)
        Application.DoEvents()
        Return f.SpotsGrid.Rows.Cast(Of DataGridViewRow).Select(Function(r) String.Join("|", {0, 1, 2, 4, 5, 6, 7}.Select(Function(i) CStr(r.Cells(i).Value)))).ToList()
    End Function

    <Fact>
    Public Sub DxDeColumnsGiveCallFrequencyCommentSpotterTimeAndModeFromTheBandPlan()
        Dim f = OpenCluster()
        Assert.Equal({"W1AW|14025.0|up 2|K1TTT|1234Z|CW|CW", "K9XX|14200.0|cq|W2AA|1234Z|SSB|USB", "G4ABC|14074.0|FT8 loud|W3BB|1234Z|FT8|USB"},
                     Parse(f, DxDe("K1TTT", "14025.0", "W1AW", "up 2") & DxDe("W2AA", "14200.0", "K9XX", "cq") & DxDe("W3BB", "14074.0", "G4ABC", "FT8 loud")))
    End Sub

    <Fact>
    Public Sub ShowDxLinesAreReadByColumnToo()
        Dim f = OpenCluster()
        Dim line = "  14025.0  W1AW        14-Dec-2026 1234Z up 2                          <K1TTT>" & vbCrLf
        Assert.Equal({"W1AW|14025.0|up 2|K1TTT|1234Z|CW|CW"}, Parse(f, line))
    End Sub

    <Fact>
    Public Sub ARepeatedSpotReplacesTheEarlierRow()
        Dim f = OpenCluster()
        Parse(f, DxDe("K1TTT", "14025.0", "W1AW", "first"))
        Assert.Equal({"W1AW|14025.0|second|K1TTT|1234Z|CW|CW"}, Parse(f, DxDe("K1TTT", "14025.0", "W1AW", "second")))
    End Sub

    <Fact>
    Public Sub AFreshSpotIsKeptWhileAnOlderOneIsStillHeld()
        Dim age = MaxSpotAge
        MaxSpotAge = 30
        Try
            Dim m As New SpotManager
            Dim fresh As New Spot With {.Timestamp = GMTNow()}
            m.Add(New Spot With {.Timestamp = DateAdd(DateInterval.Minute, -60, GMTNow())})
            m.Add(fresh)
            Assert.Contains(fresh, m)
        Finally
            MaxSpotAge = age
        End Try
    End Sub

    <Fact>
    Public Sub SpotsKeepTheirBandUnderACommaLocale()
        ' A stored spot as ToRow leaves it: the band is text in its TEXT column.
        Using c As New SQLiteConnection(DbModule.MiscconString), cmd As New SQLiteCommand("INSERT INTO Spots (Callsign, TimeStamp, Freq, Band) VALUES ('W1AW', '" & uTS(GMTNow()) & "', 14025.5, 14.0)", c)
            c.Open()
            cmd.ExecuteNonQuery()
        End Using
        Dim culture = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("it-IT")
        Try
            Assert.Equal(7.0F, New Spot With {.Freq = "7010.5"}.Band)
            Dim m As New SpotManager
            m.Refresh()
            Assert.Equal("14025.5", m(0).Freq)
            Assert.Equal(14.0F, m(0).Band)
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = culture
        End Try
    End Sub

    <Fact>
    Public Sub CheckedBandsAndBlockedCommentsDropTheSpot()
        Dim f = OpenCluster()
        ' 20M ticked in the filter window while the cluster window is open.
        Dim filter = DraveNix.My.MyProject.Forms.Form3
        filter.Show()
        filter.CheckedListBox1.SetItemChecked(8, True)
        filter.CheckedListBox1.SelectedIndex = 8
        arylstComments.Add("pirate")
        Parse(f, DxDe("K1TTT", "14025.0", "W1AW", "cw"))
        Parse(f, DxDe("N0XYZ", "7010.0", "K5XX", "a PIRATE"))
        Assert.Equal({"G4ABC|7074.0|FT8|DL1ABC|1234Z|FT8|USB"}, Parse(f, DxDe("DL1ABC", "7074.0", "G4ABC", "FT8")))
    End Sub

    <Fact>
    Public Sub DroppedSpotsLeaveTheOtherLinesOfTheirReadToBeShown()
        ' 20M saved ticked (item 8); the dropped spots come in one read with a spot that stays.
        Dim ini = Path.Combine(DraveNix.My.MyProject.Application.Info.DirectoryPath, "JalnerelCluster.ini")
        File.WriteAllText(ini, File.ReadAllText(ini).Replace("ListboxCheckedItems=0,0,0,0,0,0,0,0,0", "ListboxCheckedItems=0,0,0,0,0,0,0,0,1"))
        Dim f = OpenCluster()
        arylstComments.Add("pirate")
        Assert.Equal({"G4ABC|7074.0|FT8|DL1ABC|1234Z|FT8|USB"}, Parse(f, DxDe("K1TTT", "14025.0", "W1AW", "cw") & DxDe("N0XYZ", "7010.0", "K5XX", "a PIRATE") & DxDe("DL1ABC", "7074.0", "G4ABC", "FT8")))
    End Sub

    <Fact>
    Public Sub BandsTickedInTheSavedFilterDropTheirSpotsAfterARestart()
        ' 17M saved ticked (item 7), as the filter window leaves it for the next start.
        Dim ini = Path.Combine(DraveNix.My.MyProject.Application.Info.DirectoryPath, "JalnerelCluster.ini")
        File.WriteAllText(ini, File.ReadAllText(ini).Replace("ListboxCheckedItems=0,0,0,0,0,0,0,0", "ListboxCheckedItems=0,0,0,0,0,0,0,1"))
        Dim f = OpenCluster()
        Parse(f, DxDe("K1TTT", "18082.0", "W1AW", "cw"))
        Assert.Equal({"G4ABC|14025.0|cw|DL1ABC|1234Z|CW|CW"}, Parse(f, DxDe("DL1ABC", "14025.0", "G4ABC", "cw")))
    End Sub

    <Fact>
    Public Sub WwvLinesGoToThePropagationList()
        Dim f = OpenCluster()
        Parse(f, "WWV de VE7CC <18>:   SFI=150, A=8, K=2, No Storms -> No Storms" & vbCrLf)
        Assert.Contains("SFI=150", f.cmbWWV.Items(0).ToString())
        Assert.Contains("K=2", f.cmbWWV.Items(0).ToString())
    End Sub
    ' ---- online services ----

    Private Shared Sub Sql(text As String)
        Using c As New SQLiteConnection(DbModule.conString)
            c.Open()
            Using cmd As New SQLiteCommand(text, c)
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    Private Shared Function Rows(text As String) As List(Of String)
        Dim result As New List(Of String)
        Using c As New SQLiteConnection(DbModule.conString)
            c.Open()
            Using cmd As New SQLiteCommand(text, c), r = cmd.ExecuteReader()
                While r.Read()
                    result.Add(String.Join("|", Enumerable.Range(0, r.FieldCount).Select(Function(i) r(i).ToString())))
                End While
            End Using
        End Using
        Return result
    End Function

    ''' <summary>Two QSOs of DL1XYZ marked to be sent to every service.</summary>
    Private Sub AssertRows(expected As String(), query As String)
        Dim actual = Rows(query)
        Assert.True(actual.SequenceEqual(expected), String.Join(";", actual) & " <> " & String.Join(";", expected) & " | dialogs: " & String.Join(" / ", Dialogs.Seen))
    End Sub

    Private Shared Sub AddQsos()
        For Each q In {"W1AW|CW|20M|14.025000|1200", "G4ABC|SSB|40M|7.150000|1300"}
            Dim v = q.Split("|"c)
            Sql($"INSERT INTO TBLNewLog(OPCALL, MyCalsign, MODE, BAND, FreqID, QSO_DATE, TimeON, RSTSENT, RSTRCVD, QRZSend, LOTWSend, eQSLSend, ClublogSend) VALUES ('{v(0)}','DL1XYZ','{v(1)}','{v(2)}','{v(3)}','20261201','{v(4)}','599','599','Y','Y','Y','Y')")
        Next
    End Sub

    ''' <summary>An ADIF file as the program's exports write them (one record a line).</summary>
    Private Function AdifFile(ParamArray records() As String) As String
        Dim f = Path.Combine(Dir, Guid.NewGuid.ToString("N") & ".adi")
        File.WriteAllText(f, "test export" & vbCrLf & "<EOH>" & vbCrLf & String.Concat(records.Select(Function(r) r & vbCrLf)))
        Return f
    End Function

    Private Shared Function Rec(dxcall As String, mode As String, band As String, time As String) As String
        Return $"<CALL:{dxcall.Length}>{dxcall} <QSO_DATE:8:D>20261201 <TIME_ON:4>{time} <BAND:{band.Length}>{band} <MODE:{mode.Length}>{mode} <OPERATOR:6>DL1XYZ <EOR>"
    End Function

    <Fact>
    Public Sub QrzLookupFillsTheQrzWindowAndReturnsTheCallbookRow()
        File.AppendAllText(Module1.iniFileName, "QRZUsername=dl1xyz" & vbLf & "QRZPassword=secret" & vbLf)
        QRZModule.Initialize()
        Assert.Equal("Hiram", QRZModule.getRTCallsign("W1AW")("fname"))
        QRZModule.getCallsign("W1AW")
        Assert.Equal("Hiram Maxim", DraveNix.My.MyProject.Forms.QRZ.Lfullname.Text)
        Assert.Equal("FN31pr", DraveNix.My.MyProject.Forms.QRZ.Lgrid.Text)
    End Sub

    <Fact>
    Public Sub QrzLookupWithAnExpiredSessionKeyLogsInAgainAndStillFindsTheCall()
        File.AppendAllText(Module1.iniFileName, "QRZUsername=dl1xyz" & vbLf & "QRZPassword=secret" & vbLf)
        QRZModule.Initialize()
        QRZModule.xmlSession = "expired"
        Assert.Equal("Hiram", QRZModule.getRTCallsign("W1AW")("fname"))
        QRZModule.xmlSession = "expired"
        DraveNix.My.MyProject.Forms.QRZ.Lfullname.Text = ""
        QRZModule.getCallsign("W1AW")
        Assert.Equal("Hiram Maxim", DraveNix.My.MyProject.Forms.QRZ.Lfullname.Text)
    End Sub

    <Fact>
    Public Sub HamQthLookupFillsTheNameAndTheMainWindowNote()
        HamQTHUsername = "dl1xyz" : HamQTHPassword = "secret"
        Dim h As New HamQTH
        h.Show()
        ' The window's own search button is hidden; its handler's two steps are called as it calls them.
        h.HamQTHLogin()
        h.DoLookup("w1aw")
        Assert.Contains("Hiram Maxim", h.TextBox1.Text)
        Assert.Contains("Newington", DraveNix.My.MyProject.Forms.NewLogSQLite.TXTNote.Text)
        ' A lookup with an expired session logs in again, without an error box.
        h.SessionKey = "expired"
        h.DoLookup("w1aw")
        Assert.NotEqual("expired", h.SessionKey)
        Assert.Empty(Dialogs.Seen)
    End Sub

    <Fact>
    Public Sub HamQthLookupInTheMainWindowOfAStationWithoutPositionFillsTheNoteWithoutAnError()
        HamQTHUsername = "dl1xyz" : HamQTHPassword = "secret"
        Dim f As New NewLogSQLite
        f.HamQTHLogin()
        f.DoLookup("k2nop")
        Assert.Contains("Albany", f.TXTNote.Text)
        f.DoLookup("k3lat")                                         ' a latitude alone
        Assert.Contains("Erie", f.TXTNote.Text)
        Assert.Empty(Dialogs.Seen)
    End Sub

    <Fact>
    Public Sub QrzLookupInTheMainWindowOfAStationWithoutGridOrLongitudeFillsTheNoteAndLatitude()
        File.AppendAllText(Module1.iniFileName, "QRZUsername=dl1xyz" & vbLf & "QRZPassword=secret" & vbLf & "AlwaysUseQRZLookup=True" & vbLf)
        AlwaysUseQRZLookup = True
        Dim f As New NewLogSQLite
        f.txtOPCALL.Text = "K2NOP"                                 ' no grid, latitude or longitude
        MainWindowFixture.Invoke(f, "BtnCallLookup_Click", f, EventArgs.Empty)
        Assert.Contains("Albany", f.TXTNote.Text)
        f.txtOPCALL.Text = "K3LAT"                                 ' a latitude alone
        MainWindowFixture.Invoke(f, "BtnCallLookup_Click", f, EventArgs.Empty)
        Assert.Contains("Erie", f.TXTNote.Text)
        Assert.Equal(42.1, Module1.HisLatitude)
    End Sub

    <Fact>
    Public Sub QrzLogbookExportAndUploadSetsTheQrzFlagsAndStatusCountsTheQsos()
        AddQsos()
        MyCall = "DL1XYZ"
        Dim q = DraveNix.My.MyProject.Forms.QRZ
        q.Show()
        QRZActiveLogbookKey = "k123"
        Sql("UPDATE TBLNewLog SET OPNAME = 'Hiram' WHERE OPCALL = 'W1AW'")
        Click(q.Button2)
        AssertRows({"W1AW|Y|N", "G4ABC|Y|N"}, "SELECT OPCALL, QRZSent, QRZSend FROM TBLNewLog ORDER BY ID")
        ' The contacted operator's name goes up as NAME.
        Assert.Contains("<NAME:5>Hiram", File.ReadAllText(Path.Combine(S.StoreDir, "qrzlogbook.adi")))
        Click(q.btnQRZLogStatus)
        Assert.Equal("Qso Count: 2", DraveNix.My.MyProject.Forms.QRZStatusForm.QsoCount.Text)
    End Sub

    <Fact>
    Public Sub ARejectedQrzRecordKeepsTheFlagsEvenWhenTheLastRecordIsAccepted()
        AddQsos()
        Dim q = DraveNix.My.MyProject.Forms.QRZ
        q.Show()
        QRZActiveLogbookKey = "k123"
        NumQRZLogbookRecords = 1
        q.txtUploadADIFPathQRZ.Text = AdifFile(Rec("W1AW", "CW", "20M", "1200"))
        Click(q.cmbProcessandUpload)
        Sql("UPDATE TBLNewLog SET QRZSent = 'N'")
        ' W1AW is now a duplicate on the server, G4ABC is new and comes last.
        q.txtUploadADIFPathQRZ.Text = AdifFile(Rec("W1AW", "CW", "20M", "1200"), Rec("G4ABC", "SSB", "40M", "1300"))
        Click(q.cmbProcessandUpload)
        AssertRows({"N", "N"}, "SELECT QRZSent FROM TBLNewLog ORDER BY ID")
        ' A file that grew past 1000 contacts after it was chosen is refused whole.
        q.txtUploadADIFPathQRZ.Text = AdifFile(Enumerable.Repeat(Rec("W1AW", "CW", "20M", "1200"), 1001).ToArray())
        Click(q.cmbProcessandUpload)
        AssertRows({"N", "N"}, "SELECT QRZSent FROM TBLNewLog ORDER BY ID")
    End Sub

    <Fact>
    Public Sub EqslExportAndUploadSetsTheFlagsAndTheInboxSyncConfirmsThem()
        AddQsos()
        eQslUsername = "dl1xyz" : eQslPassword = "secret" : MyCall = "DL1XYZ"
        File.AppendAllText(Module1.iniFileName, "EQSLReportPath=" & Dir & vbLf)
        Dim e As New EQSL
        e.Show()
        Click(e.btnExportandUploadtoEqsl)
        AssertRows({"W1AW|Y", "G4ABC|Y"}, "SELECT OPCALL, eQSLSent FROM TBLNewLog ORDER BY ID")
        ' A download refused for a wrong password leaves the last-download date as it was.
        eQslPassword = "wrong"
        Click(e.btnDownloadfromeQsl)
        Assert.Equal("2009-01-01", GetSettings("LastEQSLQSODownload", "2009-01-01"))
        eQslPassword = "secret"
        Click(e.btnDownloadfromeQsl)
        AssertRows({"W1AW|Y", "G4ABC|Y"}, "SELECT OPCALL, eQSLRcvd FROM TBLNewLog ORDER BY ID")
    End Sub

    <Fact>
    Public Sub ClublogExportAndUploadSetsTheFlagsAndTheMatchesConfirmThem()
        AddQsos()
        File.AppendAllText(Module1.iniFileName, "ClublogEmailAddress=dl1xyz" & vbLf & "ClublogPassword=secret" & vbLf & "ClublogUploadCallsign=DL1XYZ" & vbLf & "ClublogCallsigns=DL1XYZ" & vbLf & "ClublogReportPath=" & Dir & vbLf)
        Dim c As New ClubLog
        c.Show()
        c.cmbClublogCallsigns.Text = "DL1XYZ"
        Click(c.btnExportandUploadtoClublog)
        AssertRows({"W1AW|Y", "G4ABC|Y"}, "SELECT OPCALL, ClublogSent FROM TBLNewLog ORDER BY ID")
        Click(c.btnDownloadfromClublog)
        AssertRows({"W1AW|Y", "G4ABC|Y"}, "SELECT OPCALL, ClublogRcvd FROM TBLNewLog ORDER BY ID")
    End Sub

    ''' <summary>The LoTW window with tqsl (the stand-in beside the tests) and the LoTW stand-in set up.</summary>
    Private Function OpenLotw() As LotW
        AddQsos()
        ' tqsl (the stand-in beside the tests) finds the station location in its station_data.
        Dim config = Path.Combine(Dir, "config")
        Directory.CreateDirectory(Path.Combine(config, "TrustedQSL"))
        File.WriteAllText(Path.Combine(config, "TrustedQSL", "station_data"), "<StationDataFile><StationData name=""Home""><CALL>DL1XYZ</CALL></StationData></StationDataFile>")
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", config)
        Environment.SetEnvironmentVariable("TQSL_UPLOAD_URL", S.BaseUrl & "/lotw/upload")
        LOTWUsername = "dl1xyz" : LOTWPassword = "secret"
        File.AppendAllText(Module1.iniFileName, "TQSLPath=" & Path.Combine(MainWindowFixture.ProgramDir, "tqsl.exe") & vbLf & "LOTWReportPath=" & Dir & vbLf &
                           "LOTWDownloadCallsign=DL1XYZ" & vbLf & "LOTWMultipleCallsListCalls=DL1XYZ" & vbLf & "LOTWAutoImport=True" & vbLf & "LastLOTWQSODownload=01/01/2020" & vbLf)
        Dim l As New LotW
        l.Show()
        Return l
    End Function

    <Fact>
    Public Sub LotwExportSignsThroughTqslAndTheReportSyncConfirmsTheQsos()
        Dim l = OpenLotw()
        Sql("UPDATE TBLNewLog SET OPNAME = 'Hiram' WHERE OPCALL = 'W1AW'")
        Click(l.cmdCreateExportFile0)
        AssertRows({"W1AW|Y", "G4ABC|Y"}, "SELECT OPCALL, LOTWSent FROM TBLNewLog ORDER BY ID")
        ' The contacted operator's name is exported as NAME.
        Assert.Contains("<NAME:5>Hiram", File.ReadAllText(Path.Combine(Application.StartupPath, "LOTW.adi")))
        Click(l.cmbDownloadfromService0)
        AssertRows({"W1AW|Y", "G4ABC|Y"}, "SELECT OPCALL, LOTWRcvd FROM TBLNewLog ORDER BY ID")
    End Sub

    <Fact>
    Public Sub LotwUploadOfAChosenFileWithPlainDatesMarksItsQsosSent()
        Dim l = OpenLotw()
        l.txtUploadADIFPath0.Text = AdifFile(Rec("W1AW", "CW", "20M", "1200").Replace("<QSO_DATE:8:D>", "<QSO_DATE:8>"))
        Click(l.cmbProcessandUpload0)
        AssertRows({"W1AW|Y", "G4ABC|"}, "SELECT OPCALL, LOTWSent FROM TBLNewLog ORDER BY ID")
    End Sub

    <Fact>
    Public Sub TheUpdateWindowDownloadsTheInstallerUnderTheUpdatersName()
        Dim d As New Download_NewLogOSH
        d.Show()
        ' "Install now?" is answered with OK, which is not Yes: the program is not ended here.
        d.BtnDownloadUpdate.Enabled = True
        Click(d.BtnDownloadUpdate)
        WaitFor(Function() Dialogs.Seen.Any(Function(t) t.Contains("Download completed")))
        Assert.Equal("installer", File.ReadAllText(Path.Combine(Application.StartupPath, "NewLogOSHUpdate2.msi")))
    End Sub
End Class
