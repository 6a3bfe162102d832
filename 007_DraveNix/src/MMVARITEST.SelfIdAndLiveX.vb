' Builds and transmits the station's identification beacon, formats received and self-generated
' reports into timestamped entries queued in CatchCache, and handles the form's setup, tray, rig
' and display events. SendBeacon picks a clear channel from the dcd flags, keys the transmitter
' with the preamble and arms PreambleTimer. When that timer fires, the shared payload field is
' sent and TXCountDown is reset from the hourly rate. SelfId and SendToLiveX each append a "UTC
' time|text" string to CatchCache, and SelfId also writes payload, so the text sent is whatever
' was last assigned before PreambleTimer fires. SetLurkerMode suppresses beacons and zeroes
' tmpTxInterval, which the countdown calculations use.
Imports System.Threading
Imports System.IO
Imports DraveNix.GlobalStuff
Imports DraveNix.GlobalStuff.clsGlobal
Imports System.Timers
Imports System.Net.Sockets
Imports System.Net.NetworkInformation

Partial Public Class MMVARITEST
    Inherits System.Windows.Forms.Form

#Region "prop"

#End Region

#Region "autoid"

#Region "self id"
    ''' <summary>
    ''' Transmission happens in two stages: this method keys up and sends the preamble, and
    ''' PreambleTimer_Timeout later sends payload and unkeys. A busy neighbourhood, lurker mode or a
    ''' bad band index ends the method before anything is keyed.
    ''' </summary>
    Private Sub SendBeacon()
        Dim chan, freq, CRC As Integer
        Dim exInfo, call_str As String
        Try
            chan = GlobalStuff.clsGlobal.GetChannel(MySettings.TXFreq)
        Catch ex As System.Exception
            Dim msg As String = ex.Message + vbCrLf + "TXFREQ=" + MySettings.TXFreq.ToString + vbCrLf + "Channel=" + chan.ToString
            MessageBox.Show(msg, "Exception Error at 1459")
            Exit Sub
        End Try

        freq = MySettings.TXFreq
        If MySettings.LurkerMode = True Then Exit Sub

        ' In this mode a signal on chan, chan+1 or chan+2 counts as busy. The fallbacks are chan+2
        ' and then chan-2, each offset 50 Hz above its channel. For example, starting at chan 4
        ' the order is 6 and then 2. If all are busy, the next try is deferred by BusyDelay*60.
        ' When no dcd flag is set, freq stays at TXFreq.
        If MySettings.DCDAboveBelow = True Then
            ' this take into account the USB demod bleed over 70Hz
            If (dcd(chan) Or dcd(chan + 1) Or dcd(chan + 2)) = True Then
                chan += 2
                freq = MySettings.Channels(chan) + 50
                If dcd(chan) = True Then
                    chan -= 4
                    freq = MySettings.Channels(chan) + 50
                    If dcd(chan) = True Then
                        ' pick another this frequency is busy check one channel below
                        TXCountDown = MySettings.BusyDelay * 60
                        Exit Sub

                    End If

                End If

            End If

        Else
            ' Without the above/below rule, the search fans out from the start channel as +1, -1,
            ' +2, -2. For start 4 that is 5, 3, 6, 2, since each step is relative to the previous
            ' chan. Every fallback transmits 50 Hz above the chosen channel's frequency.
            If dcd(chan) Then
                chan += 1
                freq = MySettings.Channels(chan) + 50
                If dcd(chan) Then
                    chan -= 2
                    freq = MySettings.Channels(chan) + 50
                    If dcd(chan) Then
                        chan += 3
                        freq = MySettings.Channels(chan) + 50
                        If dcd(chan) Then
                            chan -= 4
                            freq = MySettings.Channels(chan) + 50
                            If dcd(chan) Then
                                TXCountDown = MySettings.BusyDelay * 60
                                Exit Sub

                            End If

                        End If

                    End If

                End If

            End If

        End If


        Dim lurkerfreq As Boolean = False
        Try
            call_str = GlobalStuff.clsGlobal.tband(MySettings.Band)
        Catch ex1 As System.Exception
            Dim msg As String
            msg = ex1.Message + vbNewLine
            msg += "An index error has occurred.  The band setting in the INI file is "
            msg += MySettings.Band.ToString + ".  The band array has " + GlobalStuff.clsGlobal.tband.Length.ToString
            msg += " Elements.  The band has been force to 10 Meters for this iteration and the program"
            msg += " will be placed into RX Only mode.  Please advise the developer of this message"
            SetLurkerMode(True)
            call_str = "HY"
            MessageBox.Show(msg, "Index Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End Try

        ' The payload has the form CALL>band:[grid]PHG/^XXXX followed by a line feed. The callsign
        ' is uppercased, and the band and grid are lowercased. The CRC is taken over the text
        ' before the caret and written as four uppercase hex digits, so 0x1A2B gives ^1A2B.
        call_str = MySettings.Callsign.ToUpper + ">" + call_str.ToLower + ":[" + MySettings.Grid.ToLower + "]" + MySettings.PHG + "/"
        CRC = GlobalStuff.clsGlobal.crc16(call_str)
        payload = call_str + "^" + CRC.ToString("X4") + vbLf

        exInfo = MySettings.Preamble

        ' The preamble's air time comes from summing VariBits over each of its characters. The
        ' surrounding line feeds added below are not counted.
        Dim bits As Integer = 0
        For Each c As Char In exInfo.ToCharArray
            bits += VariBits(Asc(c))
        Next

        ' The bit total is divided by 20.55 and turned into milliseconds, and 2500 ms is added.
        ' For example, 411 bits gives 20000 + 2500 = 22500 ms before the payload follows.
        PreambleTimer.Interval = CInt((bits / 20.55) * 1000) + 2500
        PreambleTimer.Enabled = True
        GlobalStuff.clsGlobal.txfrequency = freq
        TXRX(True, freq)
        Dim preamble As String = vbLf + exInfo + vbLf
        pskcoreLib.fnSendTXString(preamble)
    End Sub

    ''' <summary>
    ''' This is a one-shot continuation of SendBeacon. Disabling the timer first stops a second
    ''' elapsed event from resending the payload.
    ''' </summary>
    Private Sub PreambleTimer_Timeout() Handles PreambleTimer.Elapsed
        PreambleTimer.Enabled = False

        pskcoreLib.fnSendTXString(payload + vbLf) ' Send payload 
        If MySettings.EnableCWID Then pskcoreLib.fnTransmitCWID()
        TXRX(False, MySettings.TXFreq)
        ' The next beacon is scheduled at 3600 divided by the hourly rate plus AdjustTxInterval.
        ' For example, a rate of 6 gives 600 plus the adjustment.
        TXCountDown = 3600 / tmpTxInterval + AdjustTxInterval()
    End Sub

#End Region

#End Region

#Region "void"

    ''' <summary>
    ''' Turns a decoded line into a CatchCache entry. CatchType 0 gets the {PS tag, 1 gets {PF, and
    ''' any other value gets {PQ. The tag block carries the grid, the offset from TXFreq and the IMD
    ''' reading.
    ''' </summary>
    Public Sub SendToLiveX(ByVal buf As String, ByVal CatchType As Integer, ByVal freq As Integer, ByVal imd_s As Integer)
        Dim chan, s_freq, s_imd As String

        ' The offset is signed and zero-padded to four digits. For example, 1450 against 1500
        ' gives "-0050", 1530 gives "+0030", and equal values give "+0000".
        If freq - MySettings.TXFreq < 0 Then
            chan = (freq - MySettings.TXFreq).ToString("D4")
        Else
            chan = "+" + (freq - MySettings.TXFreq).ToString("D4")
        End If

        ' An IMD value of 999 means no reading and shows as "---". Other values are signed
        ' two-digit text, so -12 gives "-12" and 5 gives "+05".
        s_imd = "---"
        If imd_s <> 999 Then
            s_imd = imd_s.ToString("D2")
            If imd_s >= 0 Then s_imd = "+" + s_imd
        End If

        s_freq = "TMSTAMP"
        Dim catString As String
        If CatchType = 0 Then

            catString = buf.ToUpper

            ' The three characters ending at the first "]" (or "</" when there is no "]") are
            ' lowercased everywhere they occur in the text. For example, "...[FN42AB]" becomes
            ' "...[FN42ab]". No change is made when the marker is absent or at position 0.
            Dim myPos As Integer = If(catString.IndexOf("]") >= 0, catString.IndexOf("]"), catString.IndexOf("</"))
            If myPos > 0 Then
                Dim hGrid As String
                hGrid = catString.Substring(myPos - 2, 3)
                catString = catString.Replace(hGrid, hGrid.ToLower)
            End If

            ' buf must be at least as long as the callsign and contain a colon; otherwise
            ' Substring or Insert throws. The station's own callsign is added to the path only
            ' when buf did not originate from it.
            If buf.ToUpper().Substring(0, MySettings.Callsign.Length) = MySettings.Callsign.ToUpper() Then
                catString = catString.Insert(catString.IndexOf(":"), ",TCPIP*")
            Else
                catString = catString.Insert(catString.IndexOf(":"), "," + MySettings.Callsign + ",TCPIP*")
            End If
            catString = catString + "{PS" + MySettings.Grid.ToUpper + s_freq + chan + s_imd + AppVersion + "}"
        ElseIf (CatchType = 1) Then
            catString = "NOKNOW>"
            catString += GlobalStuff.clsGlobal.tband(MySettings.Band)
            catString += "," + MySettings.Callsign.ToUpper + ",TCPIP*:{PF"
            catString += MySettings.Grid.ToUpper + s_freq + chan + s_imd + AppVersion + "}" + buf
        Else

            catString = "NOKNOW>"
            catString += GlobalStuff.clsGlobal.tband(MySettings.Band)
            catString += "," + MySettings.Callsign.ToUpper + ",TCPIP*:{PQ"
            catString += MySettings.Grid.ToUpper + s_freq + chan + s_imd + AppVersion + "}" + buf
        End If

        ' The timestamp uses the sortable "s" format, for example 2000-01-01T12:00:00. It is
        ' joined to the text by "|", matching the entries SelfId creates.
        GlobalStuff.clsGlobal.CatchCache.Add(System.DateTime.UtcNow.ToString("s") + "|" + catString)

        If MySettings.LivexEnable = True Then ConnectToLivex()
    End Sub

    Private Sub ConnectToLivex()

    End Sub

#End Region

#Region "mylivex"
#End Region

#Region "mydvk torn"


#End Region

#Region "new try"
#End Region

#Region "socket"

#End Region

#Region "susy"
#End Region

    ''' <summary>
    ''' When the window is minimized it moves to the tray icon. On any other resize its bounds are
    ''' saved with SaveSetting. Nothing happens until appenabled is set.
    ''' </summary>
    Private Sub Form1_Resize(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Resize
        If appenabled = False Then Exit Sub

        If Me.WindowState = FormWindowState.Minimized Then
            Hide()
            NotifyIcon1.Visible = True
        Else
            SaveSetting("JALNEREL", Me.Name, "Top", Me.Top.ToString)
            SaveSetting("JALNEREL", Me.Name, "Left", Me.Left.ToString)
            SaveSetting("JALNEREL", Me.Name, "Width", Me.Width.ToString)
            SaveSetting("JALNEREL", Me.Name, "Height", Me.Height.ToString)
        End If
    End Sub

#Region "clear"

#End Region

#Region "set lurker mode"

#Region "mon all"


    Private Sub ClearAllBuffersToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ClearAllBuffersToolStripMenuItem.Click
        ClearBuffers()
    End Sub

    ''' <summary>
    ''' Indices 0 to 8 cover all nine receive channels, which matches the squelch loop in
    ''' QuickSetupToolStripMenuItem_Click.
    ''' </summary>
    Private Sub ClearBuffers()
        Dim sp As Integer = 0
        While sp <= 8
            RXBuffer(sp).Clear()
            CatchBuffer(sp).Text = ""
            sp += 1
        End While

        TextBoxEx2.Clear()
    End Sub



#End Region

#End Region

#Region "livex"
    ''' <summary>
    ''' Discards every entry queued by SendToLiveX and SelfId.
    ''' </summary>
    Private Sub Livex_Connect_tcp()
        CatchCache.Clear()

    End Sub

#End Region

#Region "time upadte"

#End Region


    ''' <summary>
    ''' Each field ends with spaces so the fields can be shown side by side. In lurker mode the rate
    ''' shows 0/hr whatever TXinterval holds.
    ''' </summary>
    Private Function GetLabelStatus(ByVal phg As String, ByVal band As Integer) As TLabelStatus
        Dim r As TLabelStatus
        Dim band_freq, bn As String
        band_freq = clsGlobal.taFreq(band).ToString
        bn = clsGlobal.tband(band)
        r.xcvr = band_freq + " (" + bn + ")  "
        r.Stream = "Auto ID Stream: +" + GlobalStuff.clsGlobal.MySettings.TXFreq.ToString + " Hz   "

        If GlobalStuff.clsGlobal.MySettings.LurkerMode = True Then
            r.rate = "Auto ID Rate: 0/hr   "
        Else
            r.rate = "Auto ID Rate: " + GlobalStuff.clsGlobal.MySettings.TXinterval.ToString + "/hr   "
        End If

        r.power = "RF Power: " + GlobalStuff.clsGlobal.MySettings.RFOutput + " Watts   "
        r.gain = "Gain: " + GlobalStuff.clsGlobal.MySettings.AntGain + " dBi   "
        r.ant = "Antenna Height: " + GlobalStuff.clsGlobal.MySettings.AntHeight + " feet   "
        r.Alt = "Station Altitude: " + GlobalStuff.clsGlobal.MySettings.Altitude + " feet   "
        Return r
    End Function

#Region "new"
#End Region

#Region "ChatbuttonForm"
#End Region

#Region "ListSort"
#End Region

#Region "SearchinMemoryCall"
#End Region

    ''' <summary>
    ''' The clock is checked and set only when a network connection is available.
    ''' </summary>
    Private Sub UpdateComputerTime()
        If IsConnectionAvailable() = False Then Exit Sub

        If Daytime.WindowsClockIncorrect() Then Daytime.SetWindowsClock(Daytime.GetTime())

    End Sub
    Private Sub SendCatchToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs)
        ConnectToLivex()
    End Sub

    ''' <summary>
    ''' Builds the same CRC-protected line as SendBeacon and stores it in payload. It then queues a
    ''' CatchCache copy with the ",TCPIP*" path, a fixed "+0000" offset, the GetStatus flags and the
    ''' parsed version.
    ''' </summary>
    Private Sub SelfId()
        Dim call_str, stream, tstamp, status, tvers As String
        tvers = System.Windows.Forms.Application.ProductVersion()
        tvers = ParseVersion(tvers)

        Dim phg As String = MySettings.PHG
        Dim ph() As Char = phg.ToCharArray
        Dim bndstr As String = tband(MySettings.Band)
        Dim crc As Integer

        ' In lurker mode the eighth PHG character is replaced with "0", and the CRC is computed
        ' over that altered text. PHG must therefore have at least eight characters.
        If MySettings.LurkerMode = True Then ph(7) = "0"c

        call_str = MySettings.Callsign.ToUpper + ">" + bndstr.ToLower + ":[" + MySettings.Grid.ToLower + "]" + New String(ph) + "/"
        crc = crc16(call_str)
        payload = call_str + "^" + crc.ToString("X4") + vbLf

        call_str = call_str.Insert(call_str.IndexOf(":"), ",TCPIP*")

        tstamp = "TMSTAMP"
        stream = "+0000"
        status = GetStatus()
        ' The CRC still belongs to the text before the ",TCPIP*" insertion. The whole entry is
        ' uppercased before queuing, so the lowercased band and grid appear uppercase in the
        ' cache.
        call_str = DateTime.UtcNow().ToString("s") + "|" + call_str + "^" + crc.ToString("X4") + "{PS" + MySettings.Grid + tstamp + stream + status + tvers + "}"
        GlobalStuff.clsGlobal.CatchCache.Add(call_str.ToUpper)

        If MySettings.LivexEnable = True Then ConnectToLivex()
    End Sub

    ''' <summary>
    ''' Bit 1 is always set and bit 2 is added when CAT is enabled, so the result is "001" or "003".
    ''' </summary>
    Private Function GetStatus() As String
        Dim ret As String = "000"
        Dim tmpstat As Integer = 0
        tmpstat = tmpstat Or 1
        If MySettings.CatEnable = True Then tmpstat = tmpstat Or 2
        ret = tmpstat.ToString("X3")
        Return ret
    End Function
    Private Sub SeldIdTimer_OnTick(ByVal sender As Object, ByVal e As ElapsedEventArgs) Handles SelfIdTimer.Elapsed
        SelfId()
    End Sub

    Private Sub SelfidToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs)
        SelfId()
    End Sub

    Private Sub QuickSetupToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles QuickSetupToolStripMenuItem.Click
        Using SetupForm As New config
            SetupForm.Text = "Setup PskJALNEREL - " + My.Application.Info.Version.ToString + " " + MySettings.ConfigFileName
            ' On OK every setting is reapplied from MySettings, and the settings are saved at the
            ' end.
            If SetupForm.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' something changed
                If tmpTxInterval = 0 Then
                    TXCountDown = 0
                Else
                    tmpTxInterval = MySettings.TXinterval
                    TXCountDown = 3600 / tmpTxInterval + AdjustTxInterval()
                End If
                GlobalStuff.clsGlobal.txfrequency = MySettings.TXFreq
                If SetupForm.DeviceChanged Then
                    pskcoreLib.fnStopSoundCard()
                    StartSoundCards()
                    SetupForm.DeviceChanged = False
                End If

                If MySettings.CatEnable = True And SetupForm.BandChanged = True Then myrig.SendData(CStr(taFreq(MySettings.Band)), lblMode.Text)

                pskcoreLib.fnSetFFTMode(MySettings.FFTAverage, MySettings.FFTMaxScale, MySettings.FFTClip)
                Dim i As Integer = 0
                While i <= 8
                    pskcoreLib.fnSetSquelchThreshold(MySettings.Squelch(i), MySettings.SquelchResponse, i)
                    i += 1
                End While
                ' Two spaces are appended to the CW ID before it is passed to the sound library.
                Dim stmp As String = MySettings.CwID + "  "
                pskcoreLib.fnSetCWIDString(stmp)

                If MySettings.LivexEnable = False Then
                End If
                DoPskOSHStatus()
                Me.NotifyIcon1.Text = "PskJALNEREL - " + tband(MySettings.Band) + " " + tband1(MySettings.Band)

                wftimer.Interval = MySettings.WaterFallSpeed
                MySettings.Save()
            End If
        End Using

    End Sub

    Private Sub ShowWebSite()
        System.Diagnostics.Process.Start(webAddress)
    End Sub

    Private Sub Rig_FreqChange(ByVal freq As String) Handles myrig.OnFreq
        lblfreq.Text = freq
        ' The title and tray text are rewritten only while Enablepropnet is on; the frequency
        ' label is updated every time.
        If clsGlobal.Enablepropnet = True Then
            Me.Text = "PskJALNEREL - " + clsGlobal.tband(MySettings.Band) + " " + clsGlobal.tband1(MySettings.Band)
            If MySettings.LurkerMode = True Then
                DoPskOSHStatus()

                Me.NotifyIcon1.Text = "PskJALNEREL  " + clsGlobal.tband1(MySettings.Band)
            Else
                Me.NotifyIcon1.Text = "PskJALNEREL - BY CALNELIO " + clsGlobal.tband1(MySettings.Band)
                Me.Text = "PskJALNEREL - BY CALNELIO " + clsGlobal.tband1(MySettings.Band)
            End If

        End If

    End Sub

    Private Sub Rig_ModeChange(ByVal mode As String) Handles myrig.OnMode
        lblMode.Text = mode
    End Sub

    Private Sub btnLog_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnLog.Click
        Try


        Catch ex As System.Exception
            MessageBox.Show(ex.Message + ex.StackTrace.ToString, "IO Exception", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
        BtnClear_Click(Me, Nothing)
    End Sub

    Private Sub edqth_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles edqth.Leave
        edqth.Text = edqth.Text.Replace(",", " ")
    End Sub

    Private Sub LurkerModeToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles LurkerModeToolStripMenuItem.Click
        SetLurkerMode(Not MySettings.LurkerMode)
    End Sub

    ''' <summary>
    ''' Ignored once isAbort is set. Entering lurker mode zeroes tmpTxInterval and sets TXCountDown
    ''' to 1. Leaving it restores the configured rate and reschedules. SendBeacon also calls this
    ''' with True when the band index is invalid.
    ''' </summary>
    Private Sub SetLurkerMode(ByVal State As Boolean)
        If isAbort = True Then Exit Sub
        LurkerModeToolStripMenuItem.Checked = State
        MySettings.LurkerMode = State

        If State = True Then
            tmpTxInterval = 0
            TXCountDown = 1
            LurkerModeToolStripMenuItem.ForeColor = Color.Red
        Else
            tmpTxInterval = MySettings.TXinterval
            TXCountDown = 3600 / tmpTxInterval + AdjustTxInterval()
            LurkerModeToolStripMenuItem.ForeColor = Color.Black
        End If

        MySettings.Save()
        DoPskOSHStatus()
    End Sub

#Region "notifyicon"
    Private Sub NotifyIcon1_DoubleClick(ByVal sender As Object, ByVal e As EventArgs)
        'This will execute when the user double clicks the icon in the system tray.
        Me.Show()
        Me.WindowState = FormWindowState.Normal
        NotifyIcon1.Visible = False
    End Sub
#End Region

    ''' <summary>
    ''' On a rig error or disconnect, CAT control is switched off and the rig labels are hidden. The
    ''' radio group on the default config form instance is re-enabled.
    ''' </summary>
    Private Sub Rig_Error(ByVal msg As String) Handles myrig.OnError
        MessageBox.Show(msg, "Rig Error", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1)
        cbCatEnable.Checked = False
        lblMode.Visible = False
        lblfreq.Visible = False
        config.gbRadio.Enabled = True
    End Sub

    Private Sub Rig_Disconnect() Handles myrig.onDisconnect
        cbCatEnable.Checked = False
        lblMode.Visible = False
        lblfreq.Visible = False
        config.gbRadio.Enabled = True

    End Sub

#Region "change form background color"
    Private Sub ChangeBackgroudnColorToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ChangeBackgroudnColorToolStripMenuItem.Click
        Dim CustomPaletteColors() As Integer = {14215660, 14474460, 14804223, 12180223, 15660287, 12903679, 11986175, 11920639, 11788021, 9234150, 13499135, 10025880, 16777184, 15130800, 16443110, 14204888}
        ColorDialog1.AllowFullOpen = True
        ColorDialog1.FullOpen = True
        ColorDialog1.AnyColor = True
        ColorDialog1.SolidColorOnly = False
        ColorDialog1.CustomColors = CustomPaletteColors
        ' The stored background colour is an ARGB integer. It is shown as the starting choice and
        ' saved back the same way after OK.
        ColorDialog1.Color = Color.FromArgb(MySettings.BackgroundColor)

        If ColorDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            ChangeColors(ColorDialog1.Color)
            MySettings.BackgroundColor = ColorDialog1.Color.ToArgb
            MySettings.Save()
        End If
    End Sub

    Private Sub ChangeColors(ByVal mycolor As Color)
        Me.BackColor = mycolor

    End Sub



#End Region

    Public Sub SetWaterfallHeight(ByVal h As Integer)
        ' The display panel is made 34 pixels taller than the waterfall height it is given.
        pnlDisplay.Height = h + 34
        Me.Update()
    End Sub

#Region "test"
#End Region

#Region "cont"
#End Region

#Region "detect the soundcards"

    Private Sub StartSoundCards()
        ' The sound card is stopped first so a restart after a device change does not start on top
        ' of a running card.
        pskcoreLib.fnStopSoundCard()
        pskcoreLib.fnStartRXTXSoundCard(gwHandle, MySettings.DeviceIn, MySettings.DeviceOut, 9)

    End Sub

#End Region

#Region "HABReport"

    ''' <summary>
    ''' Returns one tab-separated line per CatchList key, each prefixed with its own {ET header and
    ''' the current UTC clock. An empty list returns an empty string.
    ''' </summary>
    Private Function PrepareSummary() As String
        Dim cmd As String = ""
        Dim allcalls As String = ""
        Dim KeyName As String
        Dim ent As CatchEntity

        If CatchList.Count = 0 Then Return allcalls

        ' The keys are copied into an array before the loop reads each entry.
        Dim catEntry(CatchList.Count - 1) As String
        CatchList.Keys.CopyTo(catEntry, 0)
        allcalls = ""

        For i As Integer = 0 To catEntry.Length - 1
            KeyName = catEntry(i)

            cmd = "{ET,,,SOURCE,SELF,TYPE,24HRSUM,MYCALL," + GlobalStuff.clsGlobal.MySettings.Callsign + ",MYBAND," + tband(MySettings.Band) + ",MYDELAY,0,MYCLOCK," + DateTime.UtcNow.ToString("s") + ",CALLSUMMARY,"
            ent = CatchList.Item(KeyName)

            ' For the station's own callsign, blank hourly slots from the first to the last
            ' received hour are set to "0". If the last hour is earlier than the first, for
            ' example 22 and 3, the loop runs zero times.
            If KeyName = MySettings.Callsign Then
                Dim fcat, lcat As Integer
                fcat = ent.FirstReceived.Hour
                lcat = ent.LastReceived.Hour
                For j As Integer = fcat To lcat
                    If ent.Catches(j) = " " Then
                        ent.Catches(j) = "0"
                    End If
                Next

            End If

            ' The fields in order are key, grid, bearing, distance, first time, the 24 hourly
            ' slots, last time and PHG. The line ends with CRLF.
            cmd += KeyName + vbTab
            cmd += ent.Grid + vbTab
            cmd += CStr(ent.MyBearing) + vbTab
            cmd += CStr(ent.MyDistance) + vbTab
            cmd += ent.FirstReceived.ToString("HH:mm") + vbTab
            For k As Integer = 0 To 23
                cmd += ent.Catches(k) + vbTab
            Next
            cmd += ent.LastReceived.ToString("HH:mm") + vbTab
            cmd += ent.PHG + vbCrLf
            allcalls += cmd

        Next

        Return allcalls

    End Function
#End Region

    Private Sub TestToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs)
        Try
            Dim KeyName As String
            Dim fstr() As String
            Dim feed() As String
            Dim calls As String
            ' Each line in the file is split on "-". The first space-separated word of the first
            ' piece is the key, and the second piece goes to UpdateCatchList; any text after a
            ' further "-" is dropped. A line without "-" or without a second word throws, and the
            ' catch ends the whole import.
            Dim CatchFile As String = UserDir + MySettings.UserConfigFileName + "\CatchList"
            fstr = IO.File.ReadAllLines(CatchFile)
            For i As Integer = 0 To fstr.Length - 1
                feed = fstr(i).Split("-"c)
                KeyName = feed(0).Split(" "c)(0)
                calls = feed(0).Split(" "c)(1)
                UpdateCatchList(feed(1))
            Next
        Catch ex As System.Exception
            MessageBox.Show(ex.Message + ex.StackTrace.ToString, "IO Exception", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' SelfId runs once on the first tick, after which the timer disables itself.
    ''' </summary>
    Private Sub tmrFirstRun_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles tmrFirstRun.Tick
        SelfId()
        tmrFirstRun.Enabled = False
    End Sub

    ''' <summary>
    ''' Counts running processes whose name, up to the first dot, equals the fixed name string.
    ''' </summary>
    Private Function GetProcessInstance() As Integer
        Dim cnt As Integer = 0
        Dim MyInstance As String
        Dim prstr() As String
        Dim prList() As System.Diagnostics.Process = System.Diagnostics.Process.GetProcesses()

        For Each Proc As System.Diagnostics.Process In prList
            MyInstance = Proc.ProcessName
            prstr = MyInstance.Split("."c)
            If prstr(0) = "JALNEREL" Then cnt += 1
        Next

        Return cnt

    End Function


    Private Sub btnID_Click(ByVal sender As Object, ByVal e As EventArgs)
        SendBeacon()
    End Sub

    Private Sub btnQSO_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnQSO.Click
        Enablepropnet = Not Enablepropnet
        PropNet_AutoID(Enablepropnet)
    End Sub

    Private Sub ContextMenuStrip1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ContextMenuStrip1.Click
        Me.Show()
        Me.WindowState = FormWindowState.Normal
        NotifyIcon1.Visible = False
    End Sub

    ''' <summary>
    ''' Times a preamble transmission at 1500 Hz by busy-waiting with DoEvents until the sound
    ''' library reports no characters remaining.
    ''' </summary>
    Private Sub TimeTestToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim tm_st, tm_end As DateTime
        Dim msg As String
        Dim fspan As System.TimeSpan
        Dim seconds, mseconds, bitcum As Integer
        Dim bitrate As Single

        TXRX(True, 1500)
        tm_st = Now()
        msg = vbCrLf + MySettings.Preamble + vbCrLf
        pskcoreLib.fnSendTXString(msg)  'Send payload
        Do While pskcoreLib.fnGetTXCharsRemaining > 0
            Application.DoEvents()
        Loop
        pskcoreLib.fnStopTX()
        tm_end = Now()

        TXRX(False, 1500)
        fspan = tm_end.Subtract(tm_st)
        ' Elapsed time is the whole seconds times 1000 plus the millisecond part. For example,
        ' 12.345 s gives 12000 + 345 = 12345 ms.
        seconds = CInt(Math.Truncate(fspan.TotalSeconds)) * 1000
        mseconds = fspan.Milliseconds

        ' This bit count includes the CR and LF characters around the preamble, unlike the count
        ' in SendBeacon.
        For Each c As Char In msg.ToCharArray
            bitcum += VariBits(Asc(c))
        Next

        bitrate = (bitcum / (seconds + mseconds)) * 1000
        MessageBox.Show("this payload took " + (seconds + mseconds).ToString + " milliseconds for " + msg.Length.ToString + " characters with " + bitcum.ToString + " bits for a rate of " + bitrate.ToString("0.00") + " Bits per second")
    End Sub
#Region "draw arrow"

#End Region

    Private Sub Smeter0_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles smeter9.MouseUp
        ' The squelch for the channel in the meter's Tag is set to the click height as a
        ' percentage measured from the bottom. For example, with a height of 50 and Y = 10,
        ' (100/50)*40 gives 80.
        MySettings.Squelch(sender.tag) = (100 / sender.height) * (sender.height - e.Y)
    End Sub

    Private Sub DrawArrow(ByRef gr As Graphics, ByRef dx As Integer, ByRef dy As Integer, ByRef chan As Integer)

        ' The five points form a pentagon 10 pixels wide and 16 tall, with its tip at (dx+5,
        ' dy+16). The label inside is chan+1, so channels display from 1.
        Dim pnts() As Point = {New Point(0 + dx, 0 + dy), New Point(10 + dx, 0 + dy), New Point(10 + dx, 12 + dy), New Point(5 + dx, 16 + dy), New Point(0 + dx, 12 + dy)}
        Using titleFont As Font = New Font("arial", 9, System.Drawing.FontStyle.Bold)
            gr.FillPolygon(clsGlobal.BrushColor(chan), pnts)
            gr.DrawPolygon(Pens.White, pnts)
            gr.DrawString((chan + 1).ToString, titleFont, (Brushes.White), dx, dy + 1)
        End Using
    End Sub
End Class
