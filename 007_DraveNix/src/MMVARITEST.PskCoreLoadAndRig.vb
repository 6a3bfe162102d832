' Connects the main form to the PSK core engine and to the radio control link. WndProc routes four
' custom window messages to handlers. These pull FFT data and frequencies, append decoded
' characters to the per-channel receive boxes, track the start and end of transmissions, and
' record IMD readings. Every handler does nothing until form load sets appenabled, which happens
' at the end of a successful startup. Form load reads the settings, forces configuration if
' required fields are blank, clamps the transmit interval, configures nine channels in the core,
' starts the timers and sound cards, and can start CAT. The start and end of a transmission drive
' the rig PTT and a watchdog timer whose expiry aborts the transmission.
Imports System.Security.Principal
Imports System.IO
Imports AxMMVARILib
Imports System.Threading
Imports System.Timers
Imports Microsoft.Win32
Imports Telerik.WinControls.UI
Imports DraveNix.GlobalStuff

Partial Public Class MMVARITEST
    Inherits System.Windows.Forms.Form

#Region "Class Variables"
    Friend WithEvents Btn12m As System.Windows.Forms.Button
    Friend WithEvents Btn15m As System.Windows.Forms.Button
    Friend WithEvents btn20m As System.Windows.Forms.Button
    Friend WithEvents Btn30m As System.Windows.Forms.Button
    Friend WithEvents Btn80m As System.Windows.Forms.Button
    Friend WithEvents btn160m As System.Windows.Forms.Button
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton5 As System.Windows.Forms.RadioButton
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents lblfreq2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label


    Public WithEvents myrig As New DraveNix.clsRigDDE
    ''' <summary>
    ''' SynchronizingObject = Me raises Elapsed on the form's UI thread, so the handlers can touch
    ''' controls directly.
    ''' </summary>
    Public WithEvents TimeOutTimer As New System.Timers.Timer With {.SynchronizingObject = Me}

    Private WithEvents SelfIdTimer As New System.Timers.Timer With {.SynchronizingObject = Me}
    ''' <summary>
    ''' With AutoReset False this is a one-shot timer, and it must be restarted for each use.
    ''' </summary>
    Private WithEvents PreambleTimer As New System.Timers.Timer With {.SynchronizingObject = Me, .AutoReset = False}

#End Region

#Region "Local variables"

    ''' <summary>
    ''' Overwritten on every DataReady with the flag returned by fnGetFFTData; the property only
    ''' reads and writes it.
    ''' </summary>
    Private fOverload As Boolean

    Public Property SigOverload() As Boolean
        Get
            Return fOverload
        End Get
        Set
            fOverload = Value
            If fOverload Then
            End If
        End Set
    End Property
#End Region

#Region "PSKCoreEventHandler"
    'This section handles all the break out of the windows PSKCORE events

    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        ' For the four engine messages, any exception is discarded silently. For any other
        ' message, the error text, stack trace, message number and raw parameters are shown in a
        ' message box instead of being rethrown.
        Try
            ' The four engine messages are handled here and never passed to the base window
            ' procedure; wParam and lParam are handed to the handlers as integers.
            If m.Msg = &H7E8 Then
                DataReady(m.WParam, m.LParam)
            ElseIf m.Msg = &H7E9 Then 'MMVARI_EVENT_CHAR
                CharReady(m.WParam, m.LParam)
            ElseIf m.Msg = &H7EA Then
                StatusChange(m.WParam, m.LParam)
            ElseIf m.Msg = &H7EB Then
                IMDReady(m.WParam, m.LParam)
            Else
                ' Exit Try skips MyBase.WndProc, so this message never reaches default processing.
                If m.Msg = &H16 Then Exit Try 'this appears to be some out of control message
                MyBase.WndProc(m)
            End If
        Catch ex As System.Exception
            If (m.Msg >= &H7E8 And m.Msg <= &H7EC) Then
            Else
                Dim msgx As String = ex.Message + vbCrLf
                msgx += ex.StackTrace + vbCrLf
                msgx += "message number = " + m.Msg.ToString + vbCrLf
                msgx += "WParam = " + m.WParam.ToInt64.ToString + vbCrLf
                msgx += "LParam = " + m.LParam.ToInt64.ToString

                MessageBox.Show(msgx)
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Fetches FFT data into clsGlobal.FFTData and keeps the returned flag as the overload state.
    ''' In single-channel mode (Enablepropnet off) it also reads channel 0's frequency and signal
    ''' level and repaints the level meter and PictureBox1.
    ''' </summary>
    Private Sub DataReady(ByVal wParam As Integer, ByVal LParam As Integer)
#If Not LogView Then
        If Not appenabled Then Exit Sub
        fOverload = pskcoreLib.fnGetFFTData(clsGlobal.FFTData(0), 0, 1023)
        If Not clsGlobal.Enablepropnet Then
            FreqArray(0) = pskcoreLib.fnGetRXFrequency(0)
            ' With lockTXRX set, the transmit frequency is updated to channel 0's receive
            ' frequency on every data event.
            If lockTXRX Then clsGlobal.txfrequency = FreqArray(0)
            SigArray(0) = pskcoreLib.fnGetSignalLevel(0)
            MMLevel(0).Refresh()
            PictureBox1.Refresh()
        Else
        End If

#End If
    End Sub

    ''' <summary>
    ''' On watchdog expiry the transmission is aborted and the timer stopped, so it fires once;
    ''' StatusChange starts it again on the next transmit start.
    ''' </summary>
    Private Sub TimoutTimer_OnTimer(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs) Handles TimeOutTimer.Elapsed
        Call pskcoreLib.fnAbortTX()
        TimeOutTimer.Stop()
    End Sub

    Sub CharReady(ByVal wParam As Integer, ByVal lParam As Integer)
#If Not LogView Then

        If Not appenabled Then Exit Sub
        ' wParam carries the character code and lParam the channel. Channels above 8 have no
        ' receive buffer among the nine, so they are dropped.
        If lParam > 8 Then Exit Sub
        If wParam > 255 Then Exit Sub 'Can't handle double byte characters
        Dim Status As Boolean = False
        Dim Cval As String

        Dim iChan As Integer
        Dim ifreq As Integer
        ' In multi-channel mode, a negative lParam selects the channel that GetChannel maps the
        ' transmit frequency to. In single-channel mode, everything goes to channel 0.
        If clsGlobal.Enablepropnet Then
            If lParam < 0 Then
                iChan = clsGlobal.GetChannel(clsGlobal.txfrequency)
                ifreq = pskcoreLib.fnGetRXFrequency(iChan)
            Else
                iChan = lParam
                ifreq = pskcoreLib.fnGetRXFrequency(lParam)
            End If
        Else
            iChan = 0
            ifreq = pskcoreLib.fnGetRXFrequency(iChan)
        End If

        ' s0 is the length before this character is added, and the trim check below uses it.
        Dim s0 As Integer = RXBuffer(iChan).Text.Length
        Dim cLines As Integer = RXBuffer(iChan).Lines.Length
        ' Backspace (8) removes the last character only when more than two are present. CR and LF
        ' each append a full CRLF and mark a completed line, so a CR followed by an LF yields two
        ' line breaks.
        If wParam = 8 And s0 > 2 Then
            RXBuffer(iChan).Text = RXBuffer(iChan).Text.Remove(s0 - 1, 1)
            Status = False
        ElseIf wParam = 13 Then
            RXBuffer(iChan).AppendText(vbCrLf)
            Status = True
        ElseIf wParam = 10 Then
            RXBuffer(iChan).AppendText(vbCrLf)
            Status = True
        Else
            ' Places the selection at the end of the text, where AppendText adds the character.
            RXBuffer(iChan).SelectionLength = 1
            RXBuffer(iChan).HideSelection = False
            RXBuffer(iChan).SelectionStart = RXBuffer(iChan).Text.Length
            RXBuffer(iChan).AppendText(Chr(wParam))
            Status = False
        End If
        ' Trims the box once it grew past 32000 characters: with s0 = 32001, the box holds 32002
        ' after the append and 1002 after removing the oldest 31000.
        If s0 > 32000 Then RXBuffer(iChan).Text = RXBuffer(iChan).Text.Remove(0, 31000)
        ' Appending CRLF leaves an empty last entry in Lines, so Lines - 2 is the line just
        ' completed. The &HB6 and &HAB characters and any CR or LF are stripped from it, then it
        ' is trimmed.
        If Status And clsGlobal.Enablepropnet Then
            Dim Lines As Integer = RXBuffer(iChan).Lines.Length
            Dim tmp As String = RXBuffer(iChan).Lines(Lines - 2).ToString.Replace(Chr(&HB6), "").Replace(Chr(&HAB), "")
            Cval = tmp.Replace(vbLf, "").Replace(vbCr, "").Trim
            ' A line passing CRCCheck is queued as a full catch and sent with type 0. Otherwise, a
            ' line passing CheckPartial is queued as a partial and sent with type 1. Each queue
            ' entry is a sortable UTC timestamp, the text, and the receive frequency, such as "-
            ' TEXT : 1500 Hz".
            If clsGlobal.CRCCheck(Cval) Then
                CatchBuffer(iChan).Text = Cval
                CatchQueue.Enqueue(DateTime.UtcNow.ToString("s") + " - " + Cval + " : " + ifreq.ToString + " Hz" + vbCrLf)
                SendToLiveX(Cval, 0, FreqBuffer(iChan).Text, imd(iChan))
            ElseIf clsGlobal.CheckPartial(Cval) Then
                CatchBuffer(iChan).Text = Cval
                PartialQueue.Enqueue(DateTime.UtcNow.ToString("s") + " - " + Cval + " : " + ifreq.ToString + " Hz" + vbCrLf)
                SendToLiveX(Cval, 1, FreqBuffer(iChan).Text, imd(iChan))

                ' Pumps window messages until the core reports no transmit characters left, so
                ' other events keep being handled while it waits.
                While pskcoreLib.fnGetTXCharsRemaining > 0
                    Application.DoEvents()
                End While

            End If
        End If

#End If
    End Sub

    Private Sub StatusChange(ByVal wParam As Integer, ByVal lParam As Integer)
#If Not LogView Then
        If Not appenabled Then Exit Sub
        ' wParam 0 marks the end of a transmission and 1 its start; other values are ignored.
        Select Case wParam
            Case 0
                ' PTT is switched through the rig link only when CAT and radio PTT are both
                ' enabled.
                If clsGlobal.MySettings.CatEnable And clsGlobal.MySettings.RadioPTT Then
                    myrig.DoTX(0)
                End If
                clsGlobal.Transmitting = False
                LurkerModeToolStripMenuItem.Enabled = True
                If clsGlobal.MySettings.WatchDogEnable And clsGlobal.Enablepropnet Then
                    TimeOutTimer.Stop()
                    ' The watchdog interval is reloaded from settings after each transmission,
                    ' converting seconds to milliseconds (120 becomes 120000), so a changed
                    ' setting applies to the next one.
                    clsGlobal.WatchDogTimerInterval = clsGlobal.MySettings.WatchDogTimer * 1000

                End If
            Case 1
                clsGlobal.Transmitting = True
                ' Sets the receive frequency of the channel that the transmit frequency maps to,
                ' using the transmit frequency.
                If clsGlobal.Enablepropnet Then pskcoreLib.fnSetRXFrequency(clsGlobal.txfrequency, 0, clsGlobal.GetChannel(clsGlobal.txfrequency))
                LurkerModeToolStripMenuItem.Enabled = False
                If clsGlobal.MySettings.CatEnable And clsGlobal.MySettings.RadioPTT Then
                    myrig.DoTX(1)
                End If

                If clsGlobal.MySettings.WatchDogEnable And clsGlobal.Enablepropnet Then
                    ' The watchdog runs only when it is enabled in multi-channel mode; when the
                    ' interval elapses, TimoutTimer_OnTimer aborts the transmission.
                    TimeOutTimer.Interval = clsGlobal.WatchDogTimerInterval
                    TimeOutTimer.Start()
                End If
        End Select
#End If
    End Sub

    Private Sub IMDReady(ByVal wParam As Integer, ByVal lParam As Integer)
        'This routine is used to process the IMD based on the incoming information
        'assuming that the fft math is from PSKCORE. 
        If Not appenabled Then Exit Sub
        ' Channel numbers of 9 or more have bit &H80 toggled off, so &H82 (130) becomes 2. Results
        ' that are still 9 or more are ignored.
        Dim i As Integer = lParam
        If lParam < 9 Then
            i = lParam
        Else
            If i Xor 0 Then
                i = i Xor &H80 ' 128
            End If
        End If
        If i < 9 Then
            ' The IMD reading is kept only when the channel's signal level is at least 40;
            ' otherwise 999 is stored, the value tested below.
            If SigArray(i) >= 40 Then
                imd(i) = wParam
            Else
                imd(i) = 999
            End If
        End If

        If i = 0 And imd(0) <> 999 And Not clsGlobal.Enablepropnet Then
        End If

    End Sub
#End Region

#Region "Form Load/Unload"

    Private Sub TerminateApplicaiton()
        Application.Exit()
    End Sub

    Private Function LoadDLLS() As Boolean
        Return True
    End Function

    Private Sub form1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Closing is refused while transmitting; otherwise PerformExitFunctions runs before the
        ' form closes.
        If clsGlobal.Transmitting Then
            MessageBox.Show("Unable to close application while transmitting, please wait", "Unable to close", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            e.Cancel = True
        Else
            e.Cancel = False
            Call PerformExitFunctions()
        End If
    End Sub

    Private Sub form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TimerRIGControl.Start()
        isAbort = False
        NotifyIcon1.Icon = Me.Icon
        ChDir(Application.StartupPath)


        ' Settings must be read before anything else, because every later step uses
        ' clsGlobal.MySettings.
        clsGlobal.MySettings.Read(clsGlobal.UserDir)

        'check config values
        If clsGlobal.MySettings.PHG = "" Or clsGlobal.MySettings.Callsign = "" Or clsGlobal.MySettings.Grid = "" Then
            ' If PHG, callsign or grid is blank, the config dialog is shown; any result other than
            ' OK sets isAbort and closes the form.
            config.Text = "Setup PskOSH - " & My.Application.Info.Version.ToString & " " & clsGlobal.MySettings.ConfigFileName
            If config.ShowDialog <> Windows.Forms.DialogResult.OK Then
                MessageBox.Show("The software has not been setup correctly.  You must configure the program with all the required parameters before it will run properly. The program will now abort and exit", "Configuration error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                isAbort = True
            End If
        End If
        If isAbort = True Then
            Me.Close()
        Else

            ' Stored in milliseconds for StatusChange, which applies it when a transmission
            ' starts.
            clsGlobal.WatchDogTimerInterval = clsGlobal.MySettings.WatchDogTimer * 1000

            tmrFirstRun.Interval = clsGlobal.MySettings.SelfDelay * 1000
            clsGlobal.LoadPaletteFile()

            ' Keeps TXinterval above zero and at most 15. Zero or negative falls back to 6 and
            ' turns on lurker mode, and larger values are capped at 15.
            If clsGlobal.MySettings.TXinterval <= 0 Then
                clsGlobal.MySettings.TXinterval = 6
                clsGlobal.MySettings.LurkerMode = True
            End If
            If clsGlobal.MySettings.TXinterval > 15 Then clsGlobal.MySettings.TXinterval = 15

            ChangeColors(System.Drawing.Color.FromArgb(clsGlobal.MySettings.BackgroundColor))

            If Not System.IO.Directory.Exists(clsGlobal.UserDir + clsGlobal.MySettings.UserConfigFileName) Then System.IO.Directory.CreateDirectory(clsGlobal.UserDir + clsGlobal.MySettings.UserConfigFileName)

            DLLVersion = "PSKCORE Version " + pskcoreLib.fnGetDLLVersion.ToString
            Me.Dock = DockStyle.Fill

            ' Ten macro buttons take their captions from settings. Each of the nine channels gets
            ' its own squelch threshold, the shared squelch response, an AFC limit of 100, and its
            ' label colour.
            For cnt As Integer = 0 To 9
                MacroButtons(cnt).Text = clsGlobal.MySettings.MacroId(cnt)
            Next
            clsGlobal.MySettings.ScanType = clsGlobal.MySettings.ScanType


            For cnt As Integer = 0 To 8
                pskcoreLib.fnSetSquelchThreshold(clsGlobal.MySettings.Squelch(cnt), clsGlobal.MySettings.SquelchResponse, cnt)
                pskcoreLib.fnSetAFCLimit(100, cnt)
                FreqBuffer(cnt).BackColor = clsGlobal.labelColor(cnt)
                FreqBuffer(cnt).ForeColor = Color.WhiteSmoke
            Next

            Me.NotifyIcon1.Text = "PskOSH - " & clsGlobal.tband(clsGlobal.MySettings.Band) & " " & clsGlobal.tband1(clsGlobal.MySettings.Band)
            tmpTxInterval = clsGlobal.MySettings.TXinterval
            ' Seconds per hour divided by the interval, plus an adjustment: with TXinterval 6 the
            ' countdown is 600 + AdjustTxInterval.
            TXCountDown = 3600 / tmpTxInterval + clsGlobal.AdjustTxInterval
            SetLurkerMode(clsGlobal.MySettings.LurkerMode)
            TimerTrasmit.Enabled = True
            wftimer.Interval = clsGlobal.MySettings.WaterFallSpeed
            wftimer.Enabled = True
            Timer_SigLvel.Enabled = True
            Call pskcoreLib.fnSetFFTMode(clsGlobal.MySettings.FFTAverage, clsGlobal.MySettings.FFTMaxScale, clsGlobal.MySettings.FFTClip)
            Dim tmpval As String = clsGlobal.MySettings.CwID & "  "
            pskcoreLib.fnSetCWIDString(tmpval)
            clsGlobal.SetPTT()
            DoPskOSHStatus()
            ' With TXinterval 6 the interval is 3600000 / 6 = 600000 ms, which is ten minutes. The
            ' clamp above keeps the divisor above zero.
            SelfIdTimer.AutoReset = True
            ' One self ID per beacon interval (TXinterval per hour).
            SelfIdTimer.Interval = 3600000 / clsGlobal.MySettings.TXinterval
            SelfIdTimer.Start()

            ' CAT is started automatically only when RadioAutoStart is set; otherwise the user
            ' enables it with cbCatEnable.
            If clsGlobal.MySettings.RadioAutoStart Then EnableCAT(True)
            SetWaterfallHeight(clsGlobal.MySettings.wfHeight)
            Dim S As String
            S = Application.ProductVersion
            Dim appv As String = clsGlobal.ParseVersion(S)
            S = "user " + clsGlobal.MySettings.Callsign + " pass " + clsGlobal.dovalidationcode(clsGlobal.MySettings.Callsign) + " vers " + Application.ProductName + " " + appv + " (" + clsGlobal.tband(clsGlobal.MySettings.Band) + ")"
            tmrFirstRun.Enabled = True
            StartSoundCards()
            ' Restores the saved window bounds, resetting a negative top or left to 100 so the
            ' form is not placed off screen.
            Me.Top = clsGlobal.MySettings.Top
            Me.Left = clsGlobal.MySettings.Left
            Me.Width = clsGlobal.MySettings.Width
            Me.Height = clsGlobal.MySettings.Height
            If Me.Top < 0 Then Me.Top = 100
            If Me.Left < 0 Then Me.Left = 100
            ' Set only after all setup has finished, so engine messages that arrive earlier are
            ' ignored by every handler.
            appenabled = True
            mnuOptionsHideWaterFall.Checked = clsGlobal.MySettings.HideWaterfall
            pnlDisplay.Visible = Not clsGlobal.MySettings.HideWaterfall
            If clsGlobal.MySettings.HideWaterfall Then
                mnuOptionsHideWaterFall.Text = "Show Waterfall"
            Else
                mnuOptionsHideWaterFall.Text = "Hide Waterfall"
            End If
        End If
    End Sub
    Private Function CheckConfiguration() As Boolean
        ' True only when callsign, grid, CW ID and preamble are all non-empty; the
        ' non-short-circuit And evaluates every comparison.
        Dim result As Boolean = clsGlobal.MySettings.Callsign <> "" And clsGlobal.MySettings.Grid <> "" And clsGlobal.MySettings.CwID <> "" And clsGlobal.MySettings.Preamble <> ""


        Return result
    End Function

    Private Sub DoPskOSHStatus()
        ' Builds the window title from the config file name and the xcvr field that GetLabelStatus
        ' derives from PHG and band.
        LabelStatus = GetLabelStatus(clsGlobal.MySettings.PHG, clsGlobal.MySettings.Band)
        Me.Text = "PskOSH - " + clsGlobal.MySettings.ConfigFileName + ": " + LabelStatus.xcvr


    End Sub
#End Region

#Region "Rig Control"
    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub Radio_OnModes(ByVal modes() As String) Handles myrig.OnModeList
        clsGlobal.RadioModeList = modes
    End Sub


    Private Sub EnableCAT(ByVal state As Boolean)
        Dim fName As String
        ' Radio setting 0 selects INTER_CMDR and any other value selects INTER_HRD. The client
        ' program is started only if no process with its name is running and its file exists.
        If state Then
            'Load a new interface
            If clsGlobal.MySettings.Radio = 0 Then
                myrig.InterfaceType = clsRigDDE.enuInterFaceType.INTER_CMDR
            Else
                myrig.InterfaceType = clsRigDDE.enuInterFaceType.INTER_HRD
            End If

            If myrig.InterfaceType = clsRigDDE.enuInterFaceType.INTER_CMDR Then
                fName = clsGlobal.MySettings.RadioClientCmdr
            Else
            End If
            Dim fname1 As String
            ' The process name is the file name up to its first dot, so a path ending in
            ' Client.exe gives Client.
            fname1 = System.IO.Path.GetFileName(fName).Split(".")(0)
            If Not clsGlobal.IsProcessRunning(fname1) And state Then
                If Not IO.File.Exists(fName) Then
                    MessageBox.Show("The path to the radio client does not exist." + vbCrLf + fName)
                    Exit Sub
                End If
                Dim oData As New System.Diagnostics.ProcessStartInfo(fName)
                oData.WindowStyle = ProcessWindowStyle.Minimized
                System.Diagnostics.Process.Start(oData)
                ' Waits about 15 seconds while pumping messages, giving the started client time to
                ' come up before the rig link sends data.
                Dim startTime As DateTime = DateTime.Now
                Dim runTime As TimeSpan = DateTime.Now.Subtract(startTime) 'wait 
                While runTime.Seconds < 15
                    Application.DoEvents()
                    runTime = DateTime.Now.Subtract(startTime)
                End While
            End If
            myrig.SendData(clsGlobal.taFreq(clsGlobal.MySettings.Band), lblMode.Text)

        End If
        ' The CAT flag, checkbox, labels and config radio group are updated on both enable and
        ' disable; the radio group stays locked while CAT is on.
        clsGlobal.MySettings.CatEnable = state
        cbCatEnable.Checked = state
        lblMode.Visible = state
        lblfreq.Visible = state
        config.gbRadio.Enabled = Not state 'can not change these values

        ' The band frequency and PSK mode are sent even when disabling, before Connect receives
        ' the new state.
        myrig.SendData(clsGlobal.taFreq(clsGlobal.MySettings.Band), clsGlobal.MySettings.PSKMode) 'send the frequency for the current band
        myrig.Connect(state, Me)
    End Sub


    Private Sub cbCatEnable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbCatEnable.Click
        ' Toggles CAT relative to the stored setting, not the checkbox state.
        EnableCAT(Not clsGlobal.MySettings.CatEnable)
    End Sub
#End Region


End Class
