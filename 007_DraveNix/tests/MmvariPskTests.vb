Imports System.Windows.Forms

' MMVARI terminal, PSK beacon window and its setup, macro editors, WSJT list, on the
' modem stand-ins (stubs/MMVARI, stubs/pskcore).
<Collection("WinForms")>
Public Class MmvariPskTests
    Implements IDisposable

    Private ReadOnly dir As String = ContestDigitalFixture.NewWorkDir()

    Public Sub New()
        ContestDigitalFixture.UseDatabase(dir)
        ContestDigitalFixture.Answer("OK")
        DraveNix.Module1.ContestMode = ""

    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ContestDigitalFixture.CloseForms()
    End Sub

    Private Shared Function OpenTerminal() As DraveNix.MainMMV
        Dim f = DraveNix.My.Forms.MainMMV
        f.Show()
        f.Initialize()
        Return f
    End Function

    <Fact>
    Public Sub Terminal_ListsModes_SetsModeSpeedAndCarrierOnTheModem()
        Dim f = OpenTerminal()
        Assert.Equal(11, f.CBMode.Items.Count)
        f.CBMode.SelectedItem = "rtty-U"
        Assert.Equal("rtty-U", f.MMVARI.get_strMode(0))
        Assert.Equal(170.0, f.MMVARI.dblTxShift)
        f.CBRX.Text = "1200"
        ContestDigitalFixture.Invoke(f, "CBRX_SelectedIndexChanged", Nothing, EventArgs.Empty)
        Assert.Equal(1200S, f.MMVARI.wRxCarrier(0))
    End Sub

    <Fact>
    Public Sub Receive_ShowsTextAndColoursCalls()
        DraveNix.Module1.MyCall = "IZ4XYZ"
        Dim f = OpenTerminal()
        f.MMVARI.FeedRx("CQ DL1ABC IZ4XYZ " & vbLf)
        Assert.Contains("CQ DL1ABC IZ4XYZ", f.RXWindow.Text)
        f.RXWindow.Select(f.RXWindow.Text.IndexOf("DL1ABC"), 6)
        Assert.Equal(f.CallsignHighlightColor.ToArgb, f.RXWindow.SelectionColor.ToArgb)
    End Sub

    <Fact>
    Public Sub Transmit_TypedTextGoesOnAirAndBackToReceive()
        Dim f = OpenTerminal()
        f.TXWindow.Text = "HELLO"
        f.BtnTX.PerformClick()
        Assert.True(f.MMVARI.bTX)
        f.MMVARI.Pump()
        Assert.Equal("HELLO", f.MMVARI.SentText)
        f.BtnTX.PerformClick()
        f.MMVARI.Pump()
        Assert.False(f.MMVARI.bTX)
        Assert.Equal("TX", f.BtnTX.Caption)
    End Sub

    <Fact>
    Public Sub Macro_ExpandsTagsKeysAndReturns_AutoCQRearms()
        DraveNix.Module1.SaveSettings("MMVARIMyCall", "IZ4XYZ")
        DraveNix.Module1.SaveSettings("MMVARIMacroText1", "<TX>CQ TEST DE <MYCALL> <DATE><RX>")
        DraveNix.Module1.SaveSettings("MMVARIMacroButtonText1", "CQ")
        DraveNix.Module1.SaveSettings("AutoCQEnabled", "True")
        Dim f = OpenTerminal()
        Assert.Equal("CQ", f.BtnMacro1.Text)
        ContestDigitalFixture.Invoke(f, "btnMacro1_MouseUp", f.BtnMacro1, New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
        Assert.True(f.MMVARI.bTX)
        f.MMVARI.Pump() : f.MMVARI.Pump()
        Assert.Equal("CQ TEST DE IZ4XYZ " & Date.Now.ToShortDateString, f.MMVARI.SentText)
        Assert.False(f.MMVARI.bTX)
        Assert.True(f.AutoCQTimer.Enabled)
    End Sub

    <Fact>
    Public Sub ClickedWord_GoesToTheContestLog()
        DraveNix.Module1.ContestName = "CQWWRTTY"
        Dim c = DraveNix.My.Forms.ContestmodeRTTY
        c.Show() : c.TimerContQSO.Stop() : c.Timer4.Stop()
        Dim f = OpenTerminal()
        ContestDigitalFixture.SetMember(f, "Txt", "dl1abc")
        ContestDigitalFixture.Invoke(f, "RXWindow_MouseUp", f.RXWindow, New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
        Assert.Equal("DL1ABC", c.txtOPCALL.Text)
        ContestDigitalFixture.SetMember(f, "Txt", "14")
        ContestDigitalFixture.Invoke(f, "RXWindow_MouseUp", f.RXWindow, New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
        Assert.Equal("14", c.TXTCQZONE.Text)
    End Sub

    ' ---- PSK beacon window (MMVARITEST) ----

    ''' <summary>The profile the window opens: its first command-line argument (the test host has some), else "Band1".</summary>
    Private Shared Function ProfileName() As String
        Dim args = DraveNix.My.Application.CommandLineArgs
        Return If(args.Count > 0, args(0), "Band1")
    End Function

    ''' <summary>That profile in a fresh user folder.</summary>
    Private Function WriteProfile(callsign As String, grid As String, phg As String) As DraveNix.tsetting
        DraveNix.GlobalStuff.clsGlobal.UserDir = dir & IO.Path.DirectorySeparatorChar
        Dim s As New DraveNix.tsetting(ProfileName())
        s.Read(DraveNix.GlobalStuff.clsGlobal.UserDir)
        s.Callsign = callsign : s.Grid = grid : s.PHG = phg
        s.Band = 7 : s.TXFreq = 1500 : s.TXinterval = 6 : s.CwID = "IZ4XYZ" : s.Preamble = "TEST"
        s.MacroText(0) = "<TX>CQ CQ DE <MYCALL> <MYGRID><RX>" : s.MacroId(0) = "CQ"
        s.Save()
        Return s
    End Function

    ''' <summary>Opens the PSK window on the test profile in QSO mode, with nothing sent yet.</summary>
    Private Function OpenInQsoMode() As DraveNix.MMVARITEST
        WriteProfile("IZ4XYZ", "JN54PM", "PHG513260")
        Dim f As New DraveNix.MMVARITEST
        f.Show()
        f.btnQSO.PerformClick()
        DraveNix.pskcoreLib.SentText = ""
        Return f
    End Function

    Private Shared Sub Pump(Optional times As Integer = 20)
        For i = 1 To times
            DraveNix.pskcoreLib.Pump()
            Application.DoEvents()
        Next
    End Sub

    <Fact>
    Public Sub PskWindow_OpensWithProfile_CatchesCheckedBeaconOnItsChannel()
        WriteProfile("IZ4XYZ", "JN54PM", "PHG513260")
        Dim f As New DraveNix.MMVARITEST
        f.Show()
        Assert.Contains(ProfileName(), f.Text)
        Assert.Equal("CQ", f.btnMacro0.Text)
        Dim payload = "K1ABC>20m:[fn42]PHG2360/"
        Dim line = payload & "^" & DraveNix.GlobalStuff.clsGlobal.crc16(payload).ToString("X4")
        DraveNix.pskcoreLib.FeedRx(3, line & vbCr)
        Pump()
        Assert.Equal(line, DraveNix.My.Forms.MultiTred.catch3.Text)
        f.Dispose()
    End Sub

    <Fact>
    Public Sub MissingCallOrGrid_AsksForSetup_CancelAborts()
        WriteProfile("", "", "")
        ContestDigitalFixture.Answer("Cancel")
        Dim f As New DraveNix.MMVARITEST
        f.Show()
        Assert.True(f.isAbort)
        f.Dispose()
    End Sub

    <Fact>
    Public Sub Beacon_SendsPreambleThenCallBandGridPhgWithCrc()
        WriteProfile("IZ4XYZ", "JN54PM", "PHG513260")
        Dim f As New DraveNix.MMVARITEST
        f.Show()
        DraveNix.pskcoreLib.SentText = ""
        ContestDigitalFixture.Invoke(f, "SendBeacon")
        ContestDigitalFixture.Invoke(f, "PreambleTimer_Timeout")
        Pump()
        Dim payload = "IZ4XYZ>20m:[jn54pm]PHG513260/"
        Assert.Contains("TEST", DraveNix.pskcoreLib.SentText)
        Assert.Contains(payload & "^" & DraveNix.GlobalStuff.clsGlobal.crc16(payload).ToString("X4"), DraveNix.pskcoreLib.SentText)
        Assert.False(DraveNix.pskcoreLib.IsTransmitting)
        f.Dispose()
    End Sub

    <Fact>
    Public Sub QsoMacro_SendsExpandedTextAndReturnsToReceive()
        Dim f = OpenInQsoMode()
        ContestDigitalFixture.Invoke(f, "CompileMacro", 0)
        Pump()
        Assert.Equal("CQ CQ DE IZ4XYZ JN54PM", DraveNix.pskcoreLib.SentText.Trim(ChrW(3), " "c))
        Assert.False(DraveNix.pskcoreLib.IsTransmitting)
        f.Dispose()
    End Sub

    <Fact>
    Public Sub CwIdFromActions_GoesOutAtTheEndOfTheTransmission()
        Dim f = OpenInQsoMode()
        f.SendCWIDToolStripMenuItem.PerformClick()
        Pump()
        Assert.Equal("IZ4XYZ", DraveNix.pskcoreLib.SentText.Trim())
        Assert.False(DraveNix.pskcoreLib.IsTransmitting)
        f.Dispose()
    End Sub

    <Fact>
    Public Sub PasteKeysInTheSendBox_SendTheClipboard()
        Dim f = OpenInQsoMode()
        Clipboard.SetText("RR TNX")
        DraveNix.GlobalStuff.clsGlobal.TXRX(True, 1500)
        ContestDigitalFixture.Invoke(f.TextBoxEx2, "ProcessCmdKey", New Message(), Keys.Control Or Keys.V)
        ContestDigitalFixture.Invoke(f.TextBoxEx2, "ProcessCmdKey", New Message(), Keys.Shift Or Keys.Insert)
        DraveNix.GlobalStuff.clsGlobal.TXRX(False, 1500)
        Pump()
        Assert.Equal("RR TNXRR TNX", DraveNix.pskcoreLib.SentText)
        f.Dispose()
    End Sub

    <Fact>
    Public Sub SetupPtt_PortNumberIsTheNamesTrailingDigits()
        DraveNix.GlobalStuff.clsGlobal.MySettings = WriteProfile("IZ4XYZ", "JN54PM", "PHG513260")
        DraveNix.GlobalStuff.clsGlobal.MySettings.PTTPortName = "/dev/ttyS1" : DraveNix.GlobalStuff.clsGlobal.MySettings.RTS = True
        DraveNix.GlobalStuff.clsGlobal.SetPTT()
        Assert.Equal(1, DraveNix.pskcoreLib.ComPort)
    End Sub

    <Fact>
    Public Sub Setup_OkValidatesAndSavesTheProfileWithItsPhg()
        ' The setup is opened by the PSK window, which exists (not yet loaded) and holds the profile.
        Dim host = DraveNix.My.Forms.MMVARITEST
        DraveNix.GlobalStuff.clsGlobal.MySettings = WriteProfile("", "", "")
        Dim c As New DraveNix.config

        c.Show()
        c.edcall.Text = "IZ4XYZ" : c.edcwid.Text = "IZ4XYZ" : c.txtgrid1.Text = "JN54PM"
        c.txtAltitude1.Text = "100" : c.txtAntHeight1.Text = "30" : c.txtGain1.Text = "3" : c.txtrfout1.Text = "50"
        c.cboAntDir1.SelectedIndex = 0 : c.cboBand1.SelectedIndex = 7 : c.udTXRate1.Value = 4
        ContestDigitalFixture.Answer("OK")
        c.btnOK.PerformClick()
        Dim r As New DraveNix.tsetting(ProfileName())
        r.Read(DraveNix.GlobalStuff.clsGlobal.UserDir)
        Assert.Equal("IZ4XYZ", r.Callsign)
        Assert.Equal("JN54PM", r.Grid)
        Assert.Equal(7, r.Band)
        Assert.StartsWith("PHG", r.PHG)
    End Sub

    <Fact>
    Public Sub LatLon_DegreesMinutesSecondsGiveTheGrid()
        Dim f As New DraveNix.frmLatLon
        f.Show()
        f.edLatDeg.Text = "44" : f.edLatMin.Text = "30" : f.edLatSec.Text = "0"
        f.edLonDeg.Text = "11" : f.edLonMin.Text = "18" : f.edLonSec.Text = "0"
        f.cboLat.SelectedIndex = 0 : f.cboLon.SelectedIndex = 0
        f.Button1.PerformClick()
        Assert.Equal("JN54PM", f.grid)
    End Sub

    ' ---- WSJT-X decode list ----

    Private Shared Sub Put(w As IO.BinaryWriter, v As UInteger)
        w.Write(New Byte() {CByte(v >> 24), CByte((v >> 16) And &HFF), CByte((v >> 8) And &HFF), CByte(v And &HFF)})
    End Sub

    Private Shared Sub PutText(w As IO.BinaryWriter, s As String)
        Dim b = Text.Encoding.UTF8.GetBytes(s)
        Put(w, CUInt(b.Length)) : w.Write(b)
    End Sub

    ''' <summary>A WSJT-X Decode (type 2) as WSJT-X sends it.</summary>
    Private Shared Function Decode(message As String) As Byte()
        Using w As New IO.BinaryWriter(New IO.MemoryStream)
            Put(w, &HADBCCBDAUI) : Put(w, 2) : Put(w, 2) : PutText(w, "WSJT-X")
            w.Write(CByte(1)) : Put(w, 45015000) : Put(w, CUInt(-10 And &HFFFFFFFFL))
            w.Write(New Byte(7) {}) : Put(w, 1234) : PutText(w, "~") : PutText(w, message)
            w.Write(CByte(0)) : w.Write(CByte(0))
            Return CType(w.BaseStream, IO.MemoryStream).ToArray
        End Using
    End Function

    <Fact>
    Public Sub WsjtList_ShowsDecodes_ClickRepliesToWsjtx()
        Dim wsjtx As New Net.Sockets.UdpClient(New Net.IPEndPoint(Net.IPAddress.Loopback, 0))
        Dim port = 22370 + New Random().Next(500)
        DraveNix.Module1.SaveSettings("WSJTJTDXUDPPort", CStr(port))
        DraveNix.My.Forms.WSJTCode.Show()
        Dim list As New DraveNix.WSJTList
        DraveNix.Module1.WSJTBandDetails1 = list
        list.Show()
        Dim dgram = Decode("CQ DL1ABC JO62")
        wsjtx.Send(dgram, dgram.Length, New Net.IPEndPoint(Net.IPAddress.Loopback, port))
        For i = 1 To 50
            Application.DoEvents()
            If list.ListView1.Items.Count > 0 Then Exit For
            Threading.Thread.Sleep(50)
        Next
        Assert.Equal("DL1ABC", list.ListView1.Items(0).SubItems(1).Text)
        list.ListView1.Items(0).Focused = True
        ContestDigitalFixture.Invoke(list, "ListView1_Click", list.ListView1, EventArgs.Empty)
        Assert.Equal("DL1ABC", DraveNix.My.Forms.NewLogSQLite.txtOPCALL.Text)
        wsjtx.Client.ReceiveTimeout = 3000
        Dim from As New Net.IPEndPoint(Net.IPAddress.Any, 0)
        Dim types As New List(Of Integer)
        Dim texts As New List(Of String)
        For i = 1 To 2
            Dim reply = wsjtx.Receive(from)
            types.Add(reply(11))
            texts.Add(Text.Encoding.UTF8.GetString(reply))
        Next
        Assert.Contains(4, types)
        Assert.Contains(texts, Function(t) t.Contains("CQ DL1ABC JO62"))
        wsjtx.Close()
    End Sub

    ''' <summary>A WSJT-X Logged ADIF (type 12) sent to the WSJT logging port the configuration saves.</summary>
    <Fact>
    Public Sub WsjtLoggedAdif_OnTheLoggingPort_IsLogged()
        Dim port = 23370 + New Random().Next(500)
        DraveNix.Module1.SaveSettings("WSJTJTDXUDPPort", CStr(port))
        DraveNix.Module1.SaveSettings("WSJTLoggingUDPPort", CStr(port + 1))
        DraveNix.My.MyProject.Forms.NewLogSQLite = Nothing
        DraveNix.My.Forms.WSJTCode.Show()
        Using w As New IO.BinaryWriter(New IO.MemoryStream), wsjtx As New Net.Sockets.UdpClient
            Put(w, &HADBCCBDAUI) : Put(w, 2) : Put(w, 12) : PutText(w, "WSJT-X")
            PutText(w, "<adif_ver:5>3.1.0 <programid:6>WSJT-X <EOH> <call:6>JA1XYZ <mode:3>FT8 <qso_date:8>20261214 <time_on:6>130000 <band:3>20m <EOR>")
            Dim dgram = CType(w.BaseStream, IO.MemoryStream).ToArray
            wsjtx.Send(dgram, dgram.Length, New Net.IPEndPoint(Net.IPAddress.Loopback, port + 1))
        End Using
        For i = 1 To 50
            Application.DoEvents()
            If ContestDigitalFixture.Count("SELECT COUNT(*) FROM TBLNewLog") > 0 Then Exit For
            Threading.Thread.Sleep(50)
        Next
        Assert.Equal(1, ContestDigitalFixture.Count("SELECT COUNT(*) FROM TBLNewLog WHERE OPCALL='JA1XYZ' AND MODE='FT8' AND BAND='20M' AND TimeON='130000'"))
    End Sub

    <Fact>
    Public Sub MacroEditor_SavesCaptionAndTextOfTheButton()


        DraveNix.Module1.MMVARIMacroIndex = 3
        DraveNix.Module1.MMVARIButtonText = "QRZ"
        DraveNix.Module1.MMVARIMacroText = "QRZ?"
        Dim m As New DraveNix.MacroMMV
        m.Show()
        m.TextBoxMacroText.Text = "QRZ? DE <MYCALL>" & vbCrLf
        m.Button2.PerformClick()
        Assert.Equal("QRZ? DE <MYCALL>", DraveNix.Module1.GetSettings("MMVARIMacroText3", ""))
        Assert.Equal("QRZ", DraveNix.Module1.GetSettings("MMVARIMacroButtonText3", ""))
    End Sub

End Class
