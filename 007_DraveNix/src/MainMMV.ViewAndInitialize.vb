' Handles the receive and transmit text panes, the waterfall view and the MMVARI control's events,
' and loads the saved settings that configure them. Settings flow from GetSettings through
' Initialize into the control and the form's buttons, menus and windows. SetSound runs Initialize
' before it reloads the macro buttons, because Initialize is what fills the MacroButtons array.
' WFFreq, Txt and g_dwXmitSelPos are shared between handlers: WFFreq is set by waterfall mouse
' moves, Txt by receive-window mouse moves, and g_dwXmitSelPos is the transmit boundary that the
' key handler enforces.
Imports System.Runtime.CompilerServices
Imports AxMMVARILib
Partial Public Class MainMMV
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Keeps a short rolling buffer of typed characters in sChar with all line breaks removed. A
    ''' backspace removes the last buffered character instead of being appended. For example, "CQ"
    ''' followed by vbBack leaves "C". Once the buffer grows past 12 characters it is reset to a
    ''' single space. Any exception is swallowed, so the buffer is simply left as it was.
    ''' </summary>
    Private Sub callbuffer(ByVal sMsg As String)
        Try

            If sMsg = vbBack Then

                If Len(sChar) > 0 Then
                    sChar = Microsoft.VisualBasic.Left(sChar, Len(sChar) - 1)
                End If
                sMsg = Replace(sMsg, vbBack, "")
            End If

            sChar = sChar & sMsg
            sChar = Replace(sChar, vbCr, "")
            sChar = Replace(sChar, vbCrLf, "")
            sChar = Replace(sChar, vbCrLf, "")
            sChar = Replace(sChar, vbLf, "")


            ' For example, a 13th character makes the length 13, and the buffer becomes " ".
            If Len(sChar) > 12 Then
                sChar = " "
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Recolours every occurrence of sFindString, but only within the last slength characters of
    ''' the box's text. The caret and selection are saved first and restored afterwards, so the
    ''' user's selection is unchanged by the highlighting.
    ''' </summary>
    Public Sub HighlightWords(ByVal rtb As RichTextBox, ByVal sFindString As String, ByVal lColor As Color,
                              ByVal slength As Integer, Optional ByVal removeHighlight As Boolean = False, Optional ByVal isScrollBackBuffer As Boolean = False)

        Dim iPos As Integer

        Dim sText As String = rtb.Text
        Dim lSelectionStart As Integer = rtb.SelectionStart
        Dim lSelectionLength As Integer = rtb.SelectionLength

        Dim lTextLength As Integer = Len(sFindString)

        ' The search start is the text length minus the smaller of the text length and slength.
        ' For example, 500 characters with slength 200 starts the search at 300. An slength larger
        ' than the text starts it at 0, and a negative slength starts it at the very end.
        iPos = rtb.Find(sFindString, sText.Length - Mini(sText.Length, slength), RichTextBoxFinds.None)

        If iPos <= -1 Then
            Exit Sub
        End If


        Dim HighlightdKose As Color = ColorTranslator.FromWin32(Val(&H1FCE9))
        DoWhileSuspendLayout(rtb, Sub()
                                      ' Each match is selected and coloured, and the next search
                                      ' begins just past that match, so matches never overlap.
                                      ' removeHighlight paints matches black instead of lColor.
                                      ' Both branches reset the background to the box's own
                                      ' BackColor.
                                      Do While (iPos <> -1)

                                          rtb.SelectionStart = iPos
                                          rtb.SelectionLength = lTextLength
                                          If removeHighlight Then
                                              rtb.SelectionColor = Color.Black
                                              rtb.SelectionBackColor = rtb.BackColor
                                          Else
                                              rtb.SelectionColor = lColor
                                              rtb.SelectionBackColor = rtb.BackColor
                                          End If

                                          iPos = rtb.Find(sFindString, iPos + lTextLength, RichTextBoxFinds.None)
                                      Loop

                                      rtb.SelectionStart = lSelectionStart
                                      rtb.SelectionLength = lSelectionLength
                                  End Sub)

    End Sub

    ''' <summary>
    ''' Returns the smaller of X and Y, but never less than zero. For example, Mini(500, 200) gives
    ''' 200 and Mini(500, -5) gives 0.
    ''' </summary>
    Public Function Mini(X As Integer, Y As Integer) As Integer
        If (X > Y) Then
            If Y < 0 Then
                Return 0
            Else
                Return Y
            End If
        Else
            If X < 0 Then
                Return 0
            Else
                Return X
            End If
        End If
    End Function
    ''' <summary>
    ''' Appends one received character to RXWindow. A backspace removes the last character only when
    ''' more than two characters are present. CR and LF are each written as a full CRLF.
    ''' </summary>
    Private Sub AddChar(ByVal strChar As String)
        Dim iLen As Integer
        Dim iRows As Integer
        If strChar = vbCr Then
            strChar = strChar & vbLf
        End If

        ' iLen is measured before this character is appended, so the trimming check below sees the
        ' length from before the append.
        iLen = RXWindow.Text.Length
        iRows = RXWindow.Lines.Length

        If Asc(strChar) = 8 And iLen > 2 Then      'backspce
            RXWindow.Text = RXWindow.Text.Remove(iLen - 1, 1)
        ElseIf Asc(strChar) = 13 Then 'cr
            RXWindow.AppendText(vbCrLf)
        ElseIf Asc(strChar) = 10 Then   'lf
            RXWindow.AppendText(vbCrLf)
        Else
            RXWindow.SelectionLength = 1
            RXWindow.HideSelection = False
            RXWindow.SelectionStart = RXWindow.Text.Length
            RXWindow.AppendText(strChar)
        End If
        ' Once the text passes 32000 characters, the oldest 31000 are dropped, which keeps the
        ' newest tail. For example, 32005 characters leave 1005.
        If iLen > 32000 Then
            RXWindow.Text = RXWindow.Text.Remove(0, 31000)
        End If
    End Sub

    ''' <summary>
    ''' Shows only the timing for channel index 0. A nonzero wUnit treats dwTiming as hundredths of
    ''' a millisecond, so 250 shows as " 2.5ms". Otherwise the raw value is shown with a ppm suffix.
    ''' Str puts a leading space before positive numbers.
    ''' </summary>
    Private Sub MMVARI_OnTiming(sender As Object, e As AxMMVARILib._DMMVARIEvents_OnTimingEvent) Handles MMVARI.OnTiming
        If e.nIndex = 0 Then
            If e.wUnit <> 0 Then
                LTiming.Text = Str(e.dwTiming * 0.01) & "ms"
            Else
                LTiming.Text = Str(e.dwTiming) & "ppm"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Maps the control's transmit state onto the TX button caption, and sets CtlState true for
    ''' every state except 0. State 0 clears the transmit window, resets the transmitted position,
    ''' and re-arms the auto-CQ timer only when both AutoCQ and SentF1 are set. Otherwise the timer
    ''' is stopped.
    ''' </summary>
    Private Sub MMVARI_OnTxState(sender As Object, e As AxMMVARILib._DMMVARIEvents_OnTxStateEvent) Handles MMVARI.OnTxState
        If e.wState = 0 Then
            g_dwXmitSelPos = 0
            TXWindow.Text = ""
            BtnTX.Caption = "TX"
            If AutoCQ = True And SentF1 = True Then
                AutoCQTimer.Interval = 1
                AutoCQTimer.Interval = AutoCQTime
                AutoCQTimer.Enabled = True
            Else
                AutoCQTimer.Interval = 1
                AutoCQTimer.Enabled = False
            End If

        ElseIf e.wState = 1 Then
            BtnTX.Caption = "RX"
        ElseIf e.wState = 2 Then
            BtnTX.Caption = "ReqRX"
        ElseIf e.wState = 3 Then
            BtnTX.Caption = "Wait"
        Else
            BtnTX.Caption = "Tone"
        End If
        BtnTX.CtlState = e.wState <> 0
        Debug.Print(e.wState)

    End Sub
    ''' <summary>
    ''' Stops the user editing text that has already been sent. While transmitting, a caret placed
    ''' before g_dwXmitSelPos is moved to the end of the text.
    ''' </summary>
    Private Sub TxWindow_KeyPress(ByVal KeyAscii As Integer)

        If MMVARI.bTX Then
            If TXWindow.SelectionStart < g_dwXmitSelPos Then     'don't let them back up
                TXWindow.SelectionStart = Len(TXWindow.Text)
            End If
        End If
        If KeyAscii = 8 Then      'backspce
            ' A backspace at or before the sent boundary is also sent to the control, and the
            ' boundary moves back one place, never below 0. For example, a boundary of 5 with the
            ' caret at 5 sends vbBack and the boundary becomes 4.
            If TXWindow.SelectionStart <= g_dwXmitSelPos Then
                MMVARI.SendText(vbBack)
                g_dwXmitSelPos = TXWindow.SelectionStart - 1    'don't let them overtype xmitted text
                If g_dwXmitSelPos < 0 Then
                    g_dwXmitSelPos = 0
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Tracks the frequency under the mouse in WFFreq and shows it as the view's cursor.
    ''' OnWindowsLMouseUp later uses this WFFreq to set the receive carrier.
    ''' </summary>
    Private Sub XMMVView_OnLMouseMove(sender As Object, e As AxMMVARILib._DXMMVViewEvents_OnLMouseMoveEvent) Handles XMMVView.OnLMouseMove
        WFFreq = e.wFreq
        XMMVView.wCursorFreq = e.wFreq
    End Sub

    ''' <summary>
    ''' Keeps the frequency from the release point and clears the cursor marker by setting it to 0.
    ''' </summary>
    Private Sub XMMVView_OnLMouseUp(sender As Object, e As AxMMVARILib._DXMMVViewEvents_OnLMouseUpEvent) Handles XMMVView.OnLMouseUp
        WFFreq = e.wFreq
        XMMVView.wCursorFreq = 0
    End Sub

    Private Sub XMMVView_OnRMouseDown(sender As Object, e As AxMMVARILib._DXMMVViewEvents_OnRMouseDownEvent) Handles XMMVView.OnRMouseDown
        Try
            ' wMouseNotch counts from 1, and 0 means no notch is under the mouse, so the notch at
            ' wMouseNotch minus 1 is deleted. Otherwise the clicked frequency is stored in
            ' g_wPopupFreq.
            If XMMVView.wMouseNotch <> 0 Then
                MMVARI.DeleteNotch(CShort(XMMVView.wMouseNotch - 1))
            Else
                g_wPopupFreq = e.wFreq
                XMMVView.wCursorFreq = e.wFreq
                XMMVView.wCursorFreq = 0
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub XMMVView_OnWindowsLMouseDown(sender As Object, e As AxMMVARILib._DXMMVViewEvents_OnWindowsLMouseDownEvent) Handles XMMVView.OnWindowsLMouseDown
        Try

            If e.wY < 21 Then
                XMMVView.bAttachMouse = True
            Else
                XMMVView.bAttachMouse = True
                Dim X = WFFreq
            End If
        Catch ex As Exception
        End Try

    End Sub

    Private Sub XMMVView_OnWindowsMouseMove(sender As Object, e As AxMMVARILib._DXMMVViewEvents_OnWindowsMouseMoveEvent) Handles XMMVView.OnWindowsMouseMove
        Try
            If e.wY < 21 Then
                XMMVView.bAttachMouse = True
            Else
                Dim X = WFFreq
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub XMMVView_OnWindowsLMouseUp(sender As Object, e As AxMMVARILib._DXMMVViewEvents_OnWindowsLMouseUpEvent) Handles XMMVView.OnWindowsLMouseUp
        ' Releases in the top 21 pixel rows are ignored. Any other release tunes receive channel 0
        ' to the last WFFreq recorded by the mouse move and up handlers.
        If e.wY < 21 Then Exit Sub

        MMVARI.wRxCarrier(0) = CShort(WFFreq)
    End Sub

    ''' <summary>
    ''' Keeps the order SetTX, then the text, then SetRX, so the text is passed to the control
    ''' between the two switches.
    ''' </summary>
    Private Sub BtnMacro1_Click(sender As Object, e As EventArgs)
        SetTX()
        MMVARI.SendText("This is a test! q1aaa q2bbb ")
        SetRX()
    End Sub

    Private Sub btnSetup_OnLButtonClick(sender As Object, e As EventArgs) Handles btnSetup.OnLButtonClick

        Dim f As New frmSound

        ' Settings are reloaded only when the dialog returns OK. The dialog is disposed either
        ' way, and the setup button is reset to its released state.
        If f.ShowDialog(Me) = DialogResult.OK Then
            SetSound()

        End If
        f.Dispose()
        btnSetup.CtlState = False
    End Sub
    ''' <summary>
    ''' Calls Initialize first, because Initialize fills MacroButtons, which the loop below writes
    ''' captions into. The loop then reloads macros 1 to 12 from the keys MMVARIMacroText1 to 12 and
    ''' MMVARIMacroButtonText1 to 12.
    ''' </summary>
    Private Sub SetSound()
        Initialize()
        MMVARI.bActive = True
        For k = 1 To 12
            BtnMacroString(k) = ""
            BtnMacroCaption(k) = ""
            BtnMacroString(k) = GetSettings("MMVARIMacroText" & k, "")
            BtnMacroCaption(k) = GetSettings("MMVARIMacroButtonText" & k, "")
            MacroButtons(k).Text = BtnMacroCaption(k)
        Next k
        RestoreWindowPosition()
    End Sub

    ''' <summary>
    ''' Reads every saved setting and pushes it into the control, the buttons, the menus and the two
    ''' text windows. A saved device index beyond the current device list falls back to -1.
    ''' </summary>
    Public Sub Initialize()
        Dim dwDevIn As Integer = GetSettings("MMVARIDeviceIn", -1)
        If dwDevIn > UBound(Sound.DeviceListIn) Then
            dwDevIn = -1
        End If
        Dim dwDevOut As Integer = GetSettings("MMVARIDeviceOut", -1)
        If dwDevOut > UBound(Sound.DeviceListOut) Then
            dwDevOut = -1
        End If
        Dim strMode As String = ""
        Dim sMode() As String
        Dim sMmMode As String = ""
        Dim SoundCh As Short
        Dim sCh As String
        Dim MMVARInBPF As Short

        Dim strPort As String = GetSettings("MMVARIPTTPort", "None")
        strMode = GetSettings("MMVARILastUsedMode", "bpsk")

        CBMode.SelectedItem = strMode

        MMVARIFSKPortType = GetSettings("MMVARIFSKPortType", "Select")
        MMVARIType = GetSettings("MMVARIType", "AFSK")
        SignalLine = GetSettings("MMVARIKeyingLine", "RTS")

        ' For FSK, each known port type picks the PTT port name and turns on bCOMFSK before
        ' SetFSKSettings runs. FSK8250 maps to "MMVARIFSK" and Winkeyer to "WinKeyer". AFSK uses
        ' the saved PTT port. FSK with any other port type leaves MMVARIPTTPort unchanged.
        If MMVARIType = "FSK" And MMVARIFSKPortType = "EXTFSK" Then
            MMVARIPTTPort = "EXTFSK"
            If MMVARIType = "FSK" Then MMVARI.bCOMFSK = True

            SetFSKSettings()

        ElseIf MMVARIType = "FSK" And MMVARIFSKPortType = "EXTFSK64" Then
            MMVARIPTTPort = "EXTFSK64"
            If MMVARIType = "FSK" Then MMVARI.bCOMFSK = True

            SetFSKSettings()

        ElseIf MMVARIType = "FSK" And MMVARIFSKPortType = "FSK8250" Then
            MMVARIPTTPort = "MMVARIFSK"

            If MMVARIType = "FSK" Then MMVARI.bCOMFSK = True

            SetFSKSettings()
        ElseIf MMVARIType = "FSK" And MMVARIFSKPortType = "TinyFSK" Then
            MMVARIPTTPort = "TinyFSK"

            If MMVARIType = "FSK" Then MMVARI.bCOMFSK = True

            SetFSKSettings()
        ElseIf MMVARIType = "FSK" And MMVARIFSKPortType = "Winkeyer" Then
            MMVARIPTTPort = "WinKeyer"
            If MMVARIType = "FSK" Then MMVARI.bCOMFSK = True
            SetFSKSettings()

        ElseIf MMVARIType = "AFSK" Then
            MMVARIPTTPort = strPort
        End If
        ' RTS and DTR each raise one of the two PTT line flags. "None", or any other value, leaves
        ' both flags as they were.
        Select Case SignalLine
            Case "RTS"
                MMVARI.bPTTLines(0) = 1
                MMVARI.bPTTLines(1) = 0
            Case "DTR"
                MMVARI.bPTTLines(0) = 0
                MMVARI.bPTTLines(1) = 1
            Case "None"
        End Select

        MMVARI.strPTTPort = MMVARIPTTPort
        ' The sound device ID is sent as "in,out", for example "-1,2" for the default input and
        ' output device 2.
        MMVARI.strSoundID = dwDevIn.ToString & "," & dwDevOut.ToString
        MMVARI.wSoundCH = Val(GetSettings("MMVARIWaterfallwSoundCH", 0))
        BtnAFC.CtlState = GetSettings("MMVARIPSKAfcState", False)
        MMVARI.bAFC = BtnAFC.CtlState

        If BtnAFC.CtlState = True Then BtnAFC.TextColor = Color.Red

        BtnNET.CtlState = GetSettings("MMVARIPSKNetState", False)
        MMVARI.bNET = BtnNET.CtlState
        If BtnNET.CtlState = True Then BtnNET.TextColor = Color.Green

        MMVARInBPF = Val(GetSettings("MMVARInBPF", 10))

        ' Only the values 1 to 4 and 10 call SetBPF. Any other saved value leaves the filter
        ' untouched.
        Select Case MMVARInBPF
            Case 1
                SetBPF(1)
            Case 2
                SetBPF(2)
            Case 3
                SetBPF(3)
            Case 4
                SetBPF(4)
            Case 10
                SetBPF(10)
        End Select

        ' FFT types 2 and 3 both use view type 2 and differ only in the collect type, 1 or 2.
        ' Every other value is passed straight to the view with collect type 0. The menu below
        ' checks one item for each of the values 0 to 3.
        Dim X As Short = Val(GetSettings("MMVARIPSKFFTType", 0))
        If X = 2 Then
            XMMVView.wType = 2
            MMVARI.wCollectType = 1
        ElseIf X = 3 Then
            XMMVView.wType = 2
            MMVARI.wCollectType = 2
        Else
            XMMVView.wType = X
            MMVARI.wCollectType = 0
        End If

        mnuFFTType1.Checked = False
        mnuFFTType2.Checked = False
        mnuFFTType3.Checked = False
        mnuFFTType4.Checked = False
        Select Case X
            Case 0
                mnuFFTType1.Checked = True
            Case 1
                mnuFFTType2.Checked = True
            Case 2
                mnuFFTType3.Checked = True
            Case 3
                mnuFFTType4.Checked = True
        End Select

        SetDisplayWidth()

        MyCallsignColor = Color.FromArgb(Val(GetSettings("MMVARIMyCallsignColor", -65536)))

        RXWindow.BackColor = Color.FromArgb(Val(GetSettings("MMVARIRXWindowBackColor", -1)))
        RXWindow.ForeColor = Color.FromArgb(Val(GetSettings("MMVARIRXWindowTextColor", -16777216)))
        CallsignHighlightColor = Color.FromArgb(Val(GetSettings("MMVARICallsignColor", -65536)))
        TXWindow.BackColor = Color.FromArgb(Val(GetSettings("MMVARITXWindowBackColor", -1)))
        TXWindow.ForeColor = Color.FromArgb(Val(GetSettings("MMVARITXWindowTextColor", -16777216)))
        ' The font setting is stored as "name,size", and a single Font instance is shared by both
        ' windows. A value without a comma would make sMode(1) out of range.
        sMmMode = GetSettings("MMVARIWindowFont", "Microsoft Sans Serif,12")
        sMode = Split(sMmMode, ",")
        Dim oldFont As System.Drawing.Font = New System.Drawing.Font(sMode(0), CSng(sMode(1)))
        RXWindow.Font = oldFont
        TXWindow.Font = oldFont


        ' Fills slots 1 to 12 of MacroButtons. SetSound reads these slots after this method
        ' returns.
        MacroButtons(1) = BtnMacro1
        MacroButtons(2) = BtnMacro2
        MacroButtons(3) = BtnMacro3
        MacroButtons(4) = BtnMacro4
        MacroButtons(5) = BtnMacro5
        MacroButtons(6) = BtnMacro6
        MacroButtons(7) = BtnMacro7
        MacroButtons(8) = BtnMacro8
        MacroButtons(9) = BtnMacro9
        MacroButtons(10) = BtnMacro10
        MacroButtons(11) = BtnMacro11
        MacroButtons(12) = BtnMacro12


        MMVARIMyCall = GetSettings("MMVARIMyCall", "")
        MMVARIMyName = GetSettings("MMVARIMyName", "")
        MMVARIMyQTH = GetSettings("MMVARIMyQTH", "")
        MMVARIMyCounty = GetSettings("MMVARIMyCounty", "")
        MMVARIMyGrid = GetSettings("MMVARIMyGrid", "")
        MMVARIMyTenTen = GetSettings("MMVARIMyTenTen", "")
        MMVARIMyVP = GetSettings("MMVARIMyVP", "")
        MMVARIMyEPC = GetSettings("MMVARIMyEPC", "")
        MMVARIMy070 = GetSettings("MMVARIMy070", "")
        MMVARIMyEmail = GetSettings("MMVARIMyEmail", "")
        MMVARIMyWeb = GetSettings("MMVARIMyWeb", "")

        AutoCQ = GetSettings("AutoCQEnabled", False)
        mnuEnableAutoCQ.Checked = AutoCQ
        ' The timer interval comes from the saved AutoCQTime, with a default of 10000. OnTxState
        ' re-arms the timer with this value after a transmission ends.
        Dim strSetting As String = GetSettings("AutoCQTime", 10000)
        AutoCQTime = strSetting
        AutoCQTimer.Interval = AutoCQTime
    End Sub

    ''' <summary>
    ''' Reads the condition as the code groups it: rtty-U counts only when the type is FSK, while
    ''' rtty-L counts for any type. In that case the RTTY transmit carrier is loaded (default 2210)
    ''' and NET is disabled and turned off. Any other mode re-enables the NET button.
    ''' </summary>
    Public Sub SetFSKSettings()
        Dim dwFreq As Integer
        Dim bVal As Boolean


        Try
            If (MMVARIType = "FSK" And CBMode.Text = "rtty-U") Or CBMode.Text = "rtty-L" Then
                BtnNET.TextColor = Color.Black
                dwFreq = Val(GetSettings("MMVARIFSKTXFreqRTTY", 2210))
                MMVARI.wTxCarrier = dwFreq
                BtnNET.Enabled = False
                MMVARI.bNET = False
            Else
                BtnNET.Enabled = True

                bVal = GetSettings("PSKNetState", True)
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Shows the default frmSound instance and then re-runs Initialize, whatever the dialog
    ''' returned.
    ''' </summary>
    Private Sub SetupToolStripMenuItem_Click(sender As Object, e As EventArgs)
        frmSound.ShowDialog()
        Initialize()
    End Sub

    Private Sub BtnCliaer_Click(sender As Object, e As EventArgs) Handles BtnCliaer.Click
        TXWindow.Clear()
    End Sub

    Private Sub BtnCliarRX_Click(sender As Object, e As EventArgs) Handles BtnCliarRX.Click
        RXWindow.Clear()
    End Sub

    ''' <summary>
    ''' Stores the cleaned word under the mouse in the shared Txt field and shows it as a tooltip.
    ''' The right-click and left-click handling in RXWindow_MouseUp acts on the last Txt set here.
    ''' </summary>
    Private Sub RXWindow_MouseMove(sender As Object, e As MouseEventArgs) Handles RXWindow.MouseMove
        Dim iPos As Short
        Dim iChar As Integer, OutString(24) As String
        Dim txNew As String = ""
        Dim rtb As RichTextBox
        Dim start As New Point()
        Try

            If Loading = True Then Exit Sub

            If TypeOf sender Is RichTextBox Then
                rtb = DirectCast(sender, RichTextBox)
                iPos = rtb.Tag
            End If
            start.X = e.X
            start.Y = e.Y

            Cursor = Cursors.Arrow

            Txt = Trim(GetWordUnderMouse(RXWindow, e.X, e.Y))
            Txt = Replace(Txt, vbCrLf, "")
            Txt = Replace(Txt, vbLf, "")
            Txt = Replace(Txt, Chr(34), "")

            ' Removes ASCII characters 36 to 44 (dollar sign through comma), along with quotes,
            ' periods and line breaks. A word like "(K1ABC)," therefore becomes "K1ABC".
            For iChar = 36 To 44
                Txt = Replace(Txt, Chr(iChar), "")
            Next

            Txt = Replace(Txt, ".", "")

            ToolTip1.SetToolTip(RXWindow, Txt)

            Cursor = Cursors.Arrow

        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Acts on the uppercased word last captured by RXWindow_MouseMove, and only when it is
    ''' non-empty. A left click routes the word to a single log field. A right click opens the
    ''' receive window's context menu at the mouse point.
    ''' </summary>
    Private Sub RXWindow_MouseUp(sender As Object, e As MouseEventArgs) Handles RXWindow.MouseUp
        Dim iPos As Integer, iChar As Integer
        Dim txNew = ""
        Dim rtb As RichTextBox
        Dim sCall As String
        Dim t = False
        Try

            If Loading = True Then Exit Sub

            sCall = UCase(Txt)
            If TypeOf sender Is RichTextBox Then
                rtb = DirectCast(sender, RichTextBox)
                iPos = rtb.Tag
            End If
            Me.Focus()

            Cursor = Cursors.Arrow

            If e.Button = MouseButtons.Right Then

            End If

            If Len(sCall) > 0 Then
                Select Case e.Button
                    Case Windows.Forms.MouseButtons.Left
                        ' The checks run in order, so the first match wins: call sign, then state
                        ' or province, then CQ zone, then a number of at least three digits.
                        ' Targets go to the contest form when it is loaded and otherwise to
                        ' NewLogSQLite. States and long numbers are ignored when the contest form
                        ' is not loaded.
                        If IsValidCall(sCall) = True Then

                            If ContestmodeRTTY.IsLoaded Then
                                ContestmodeRTTY.txtOPCALL.Text = sCall
                            Else
                                NewLogSQLite.txtOPCALL.Text = sCall
                            End If

                        ElseIf IsStateorProv(sCall) Then
                            If ContestmodeRTTY.IsLoaded Then
                                ContestmodeRTTY.TxtStateProv.Text = sCall
                            Else
                            End If

                        ElseIf isValidCQZone(sCall) Then

                            ' When the contest form is loaded but its CQ zone box is hidden, a
                            ' zone-like word goes into the received-number box instead.
                            If (ContestmodeRTTY.IsLoaded And ContestmodeRTTY.TXTCQZONE.Visible = True) Then
                                ContestmodeRTTY.TXTCQZONE.Text = sCall
                            ElseIf ContestmodeRTTY.IsLoaded And ContestmodeRTTY.TXTCQZONE.Visible = False Then
                                ContestmodeRTTY.TXTnRcved.Text = sCall
                            Else
                                NewLogSQLite.TXTCQZONE.Text = sCall
                            End If

                        ElseIf IsNumeric(sCall) And Len(sCall) > 2 Then
                            If (ContestmodeRTTY.IsLoaded = True And ContestmodeRTTY.TXTCQZONE.Visible = False) Then
                                ContestmodeRTTY.TXTnRcved.Text = sCall
                            Else
                            End If

                        Else
                        End If

                    Case Windows.Forms.MouseButtons.Right
                        mnuRXWindowRtClick.Show(RXWindow, New Point(e.X, e.Y))
                End Select
            End If

        Catch ex As Exception

        End Try


    End Sub
    ''' <summary>
    ''' Returns True only for text that is not numeric, is 3 to 15 characters long, is not "5NN" or
    ''' "5nn", does not contain "599", and for which HasNumber returns True on the uppercased text.
    ''' For example, "W1AW" passes the first four tests, and "5NN" or "12345" are rejected. Every
    ''' rejection jumps to Contin with the result still False.
    ''' </summary>
    Public Function IsValidCall(ByVal SCall As String) As Boolean
        Dim sMyc As String = "", sCity As String = ""
        IsValidCall = False

        If IsNumeric(SCall) Then
            Exit Function
        End If

        If Len(SCall) > 15 Then GoTo Contin

        If Len(SCall) < 3 Then GoTo Contin


        If SCall = "5NN" Or SCall = "5nn" Or InStr(SCall, "599") > 0 Then GoTo Contin

        If HasNumber(UCase(SCall)) = False Then GoTo Contin

        IsValidCall = True
Contin:


    End Function


End Class
