' Links the MMVARI modem control to this form's mode and speed pickers and its receive window.
' Form_Load fills CBMode from the control's own mode list. Choosing a mode runs ModeSelect_Click,
' which sets the control's mode, rebuilds the speed list through SpeedTextChange and selects its
' first speed, so CBSpeed_SelectedIndexChanged works out the ActiveMode label and sends the speed.
' Control events write carrier, speed, mode and NET state back into the form. Received characters
' go through MMVARI_OnRxChar to RxData, which collects words in sChar and highlights valid
' callsigns in RXWindow.
Imports AxMMVARILib
Imports Telerik.WinControls
Imports System.Threading
Imports CSAudioRecorder
Imports System.Runtime.InteropServices
Imports XYLOGLib

Partial Public Class MainMMV
    Inherits System.Windows.Forms.Form

    'this variable hold the current value of the color that is highlighting different ham call signs

#Region "MMVARI FUNCTIONS"

    ''' <summary>
    ''' Sets ActiveMode from the pair of mode text and speed text. The speed strings are built with
    ''' decimalSeparator so they match the items SpeedTextChange adds. For example, with a comma
    ''' separator, "BPSK" and "31,25" give "PSK31". A pair with no case here, such as any RTTY
    ''' speed, leaves ActiveMode as it was, so RTTY keeps the "RTTY" label that ModeSelect_Click
    ''' set.
    ''' </summary>
    Private Sub CBSpeed_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBSpeed.SelectedIndexChanged
        ' The -L and -U variants, FSK and FSK-W, and BPSK and bpsk each map to the same labels;
        ' only the control's mode string differs between them.
        Select Case CBMode.Text
            Case "FSK"
                Select Case CBSpeed.Text
                    Case "31" & decimalSeparator & "25"
                        ActiveMode = "FSK31"
                    Case "62" & decimalSeparator & "5"
                        ActiveMode = "FSK63"
                    Case "125"
                        ActiveMode = "FSK125"
                    Case "250"
                        ActiveMode = "FSK250"
                End Select
            Case "FSK-W"
                Select Case CBSpeed.Text
                    Case "31" & decimalSeparator & "25"
                        ActiveMode = "FSK31"
                    Case "62" & decimalSeparator & "5"
                        ActiveMode = "FSK63"
                    Case "125"
                        ActiveMode = "FSK125"
                    Case "250"
                        ActiveMode = "FSK250"
                End Select
            Case "GMSK"
                Select Case CBSpeed.Text
                    Case "31" & decimalSeparator & "25"
                        ActiveMode = "GMSK31"
                    Case "62" & decimalSeparator & "5"
                        ActiveMode = "GMSK63"
                    Case "125"
                        ActiveMode = "GMSK125"
                    Case "250"
                        ActiveMode = "GMSK250"
                End Select
            Case "BPSK"
                Select Case CBSpeed.Text
                    Case "31" & decimalSeparator & "25"
                        ActiveMode = "PSK31"
                    Case "62" & decimalSeparator & "5"
                        ActiveMode = "PSK63"
                    Case "125"
                        ActiveMode = "PSK125"
                    Case "250"
                        ActiveMode = "PSK250"
                End Select
            Case "bpsk" 'seems to have a bug, if you have spaces or any other chars near, * etc it goes crazy!
                Select Case CBSpeed.Text
                    Case "31" & decimalSeparator & "25"
                        ActiveMode = "PSK31"
                    Case "62" & decimalSeparator & "5"
                        ActiveMode = "PSK63"
                    Case "125"
                        ActiveMode = "PSK125"
                    Case "250"
                        ActiveMode = "PSK250"
                End Select
            Case "mfsk-L"
                ' MFSK labels round the rate to a whole number: 3.9063 gives MFSK4, 10.767 gives
                ' MFSK11, and 62.5 gives MFSK64 rather than MFSK63.
                If CBSpeed.Text = "3" & decimalSeparator & "9063" Then
                    ActiveMode = "MFSK4"
                ElseIf CBSpeed.Text = "7" & decimalSeparator & "8125" Then
                    ActiveMode = "MFSK8"
                ElseIf CBSpeed.Text = "10" & decimalSeparator & "767" Then
                    ActiveMode = "MFSK11"
                ElseIf CBSpeed.Text = "15" & decimalSeparator & "625" Then
                    ActiveMode = "MFSK16"
                ElseIf CBSpeed.Text = "21" & decimalSeparator & "533" Then
                    ActiveMode = "MFSK22"
                ElseIf CBSpeed.Text = "31" & decimalSeparator & "25" Then
                    ActiveMode = "MFSK31"
                ElseIf CBSpeed.Text = "32" & decimalSeparator & "0" Then
                    ActiveMode = "MFSK32"
                ElseIf CBSpeed.Text = "62" & decimalSeparator & "5" Then
                    ActiveMode = "MFSK64"
                End If
            Case "mfsk-U"
                If CBSpeed.Text = "3" & decimalSeparator & "9063" Then
                    ActiveMode = "MFSK4"
                ElseIf CBSpeed.Text = "7" & decimalSeparator & "8125" Then
                    ActiveMode = "MFSK8"
                ElseIf CBSpeed.Text = "10" & decimalSeparator & "767" Then
                    ActiveMode = "MFSK11"
                ElseIf CBSpeed.Text = "15" & decimalSeparator & "625" Then
                    ActiveMode = "MFSK16"
                ElseIf CBSpeed.Text = "21" & decimalSeparator & "533" Then
                    ActiveMode = "MFSK22"
                ElseIf CBSpeed.Text = "31" & decimalSeparator & "25" Then
                    ActiveMode = "MFSK31"
                ElseIf CBSpeed.Text = "32" & decimalSeparator & "0" Then
                    ActiveMode = "MFSK32"
                ElseIf CBSpeed.Text = "62" & decimalSeparator & "5" Then
                    ActiveMode = "MFSK64"
                End If

            Case "qpsk-L"
                Select Case CBSpeed.Text
                    Case "31" & decimalSeparator & "25"
                        ActiveMode = "QPSK31"
                    Case "62" & decimalSeparator & "5"
                        ActiveMode = "QPSK63"
                    Case "125"
                        ActiveMode = "QPSK125"
                    Case "250"
                        ActiveMode = "QPSK250"
                End Select
            Case "qpsk-U"
                Select Case CBSpeed.Text
                    Case "31" & decimalSeparator & "25"
                        ActiveMode = "QPSK31"
                    Case "62" & decimalSeparator & "5"
                        ActiveMode = "QPSK63"
                    Case "125"
                        ActiveMode = "QPSK125"
                    Case "250"
                        ActiveMode = "QPSK250"
                End Select

        End Select
        ' This runs for every mode, even when no case matched, so the text box always shows the
        ' current ActiveMode.
        txtMode.Text = ActiveMode
        ' The speed goes to channel 0 as the text shown in the box, in the same locale format the
        ' lists were built with.
        MMVARI.set_dblSpeed(0, CBSpeed.Text)
    End Sub
    ''' <summary>
    ''' Runs only on a click on the box, not on each text edit, so a typed carrier frequency is sent
    ''' when the box is clicked.
    ''' </summary>
    Private Sub CBTX_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBTX.Click
        MMVARI.wTxCarrier = CBTX.Text
    End Sub
    ''' <summary>
    ''' Only channel 0 is mirrored. CBMode was filled in the control's mode-list order, so mIndex
    ''' selects the matching entry. Changing the index raises CBMode_SelectedIndexChanged, which
    ''' sends the mode back to the control and rebuilds the speed list.
    ''' </summary>
    Private Sub MMVARI_OnMode(ByVal sender As Object, ByVal e As AxMMVARILib._DMMVARIEvents_OnModeEvent) Handles MMVARI.OnMode

        If e.nIndex = 0 Then
            CBMode.SelectedIndex = e.mIndex
        End If
    End Sub
    Private Sub MMVARI_OnNET(ByVal sender As Object, ByVal e As AxMMVARILib._DMMVARIEvents_OnNETEvent) Handles MMVARI.OnNET
        ' Any nonzero bNET turns the button on.
        BtnNET.CtlState = (e.bNET <> 0)
    End Sub
    ''' <summary>
    ''' For channel 0, line feeds are dropped, a backspace deletes from the window, and every other
    ''' character goes to RxData. Because LF never arrives from this path, only a space or a CR ends
    ''' a word here.
    ''' </summary>
    Private Sub MMVARI_OnRxChar(ByVal sender As Object, ByVal e As AxMMVARILib._DMMVARIEvents_OnRxCharEvent) Handles MMVARI.OnRxChar
        If e.nIndex = 0 Then
            If e.strChar <> ControlChars.Lf Then
                If e.strChar = ControlChars.Back Then 'BACKSPACE HAS BEEN PRESSED
                    BackSpace()
                Else
                    RxData(e.strChar)
                End If

            End If
        End If
    End Sub
    Private Sub MMVARI_OnSpeed(ByVal sender As Object, ByVal e As AxMMVARILib._DMMVARIEvents_OnSpeedEvent) Handles MMVARI.OnSpeed
        If e.nIndex = 0 Then
            ' The Double is converted to text in the current culture, so the decimal mark agrees
            ' with the decimalSeparator-built list items.
            CBSpeed.Text = e.dblSpeed
        End If
    End Sub
    Private Sub MMVARI_OnTxCarrier(ByVal sender As Object, ByVal e As AxMMVARILib._DMMVARIEvents_OnTxCarrierEvent) Handles MMVARI.OnTxCarrier
        ' Unlike the other handlers, this one has no nIndex check, so any channel's carrier
        ' updates CBTX.
        CBTX.Text = e.wFreq
    End Sub
    Private Sub CBMode_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBMode.SelectedIndexChanged
        ModeSelect_Click()
    End Sub
    ''' <summary>
    ''' Applies the selected mode: DoEvents first processes pending window messages, then the
    ''' control's channel 0 mode is set and the speed list is rebuilt. For RTTY the shift and FSK
    ''' output are then configured. Last, the choice is saved and the first speed is picked. Any
    ''' exception is silently swallowed, so a failure part way through leaves the remaining steps
    ''' undone.
    ''' </summary>
    Private Sub ModeSelect_Click()
        Dim mstr As String = ""

        Try
            Application.DoEvents()

            mstr = CBMode.Text

            Select Case mstr
                Case "GMSK"
                    MMVARI.set_strMode(0, "GMSK")
                    ' Only GMSK, FSK, FSK-W and RTTY set ActiveMode here. For BPSK, MFSK and QPSK
                    ' the label depends on the speed, so it is set later in
                    ' CBSpeed_SelectedIndexChanged.
                    ActiveMode = "GMSK"
                    SpeedTextChange()
                Case "FSK"
                    MMVARI.set_strMode(0, "FSK")
                    ActiveMode = "FSK"
                    SpeedTextChange()
                Case "FSK-W"
                    MMVARI.set_strMode(0, "FSK-W")
                    ActiveMode = "FSK"
                    SpeedTextChange()
                Case "BPSK"
                    MMVARI.set_strMode(0, "BPSK")
                    SpeedTextChange()
                Case "bpsk"
                    ' Unlike the other cases, bpsk rebuilds the speed list before setting the
                    ' control's mode.
                    SpeedTextChange()
                    MMVARI.set_strMode(0, "bpsk")
                Case "rtty-L"
                    MMVARI.set_strMode(0, "rtty-L")
                    ActiveMode = "RTTY"
                    SpeedTextChange()
                    MMVARI.set_bUOS(0, 1) 'set UOS ----
                Case "rtty-U"
                    MMVARI.set_strMode(0, "rtty-U")
                    ActiveMode = "RTTY"
                    SpeedTextChange()
                    MMVARI.set_bUOS(0, 1) 'set UOS ----
                Case "mfsk-L"
                    MMVARI.set_strMode(0, "mfsk-L")
                    SpeedTextChange()
                Case "mfsk-U"
                    MMVARI.set_strMode(0, "mfsk-U")
                    SpeedTextChange()
                Case "qpsk-L"
                    MMVARI.set_strMode(0, "qpsk-L")
                    SpeedTextChange()
                Case "qpsk-U"
                    MMVARI.set_strMode(0, "qpsk-U")
                    SpeedTextChange()
            End Select
            ' The shift is 170 Hz for both directions, matching 1445 minus 1275. SetFSKSettings
            ' runs only when MMVARIType is "FSK". With EXTFSK the speed box is locked, which fits
            ' the single 45.45 item SpeedTextChange gives that port.
            Select Case CBMode.Text
                Case "rtty-U", "rtty-L"
                    'Mark: 1275Hz Space: 1445Hz
                    MMVARI.set_dblRxShift(0, 170)
                    MMVARI.dblTxShift = 170
                    If MMVARIType = "FSK" AndAlso MMVARIFSKPortType = "EXTFSK" Then
                        CBSpeed.Enabled = False
                        SetFSKSettings()
                    ElseIf MMVARIType = "FSK" AndAlso MMVARIFSKPortType = "EXTFSK64" Then
                        CBSpeed.Enabled = True
                        SetFSKSettings()
                    ElseIf MMVARIType = "FSK" Then ' Tone Keying devices
                        CBSpeed.Enabled = True
                        SetFSKSettings()
                    End If
                    ActiveMode = "RTTY"

            End Select
            ' The selected item is stored under the key MMVARILastUsedMode.
            Dim vtmpCBMode1 As String = "MMVARILastUsedMode"
            Dim vtmpCBMode2 As String = CStr(CBMode.SelectedItem)
            SaveSettings(vtmpCBMode1, vtmpCBMode2)
            CBMode.SelectedItem = vtmpCBMode2
            txtMode.Text = ActiveMode 'for the band scope to display
            ' Picks the first rebuilt speed, for example 31.25 for BPSK or 45.45 for RTTY, so the
            ' speed handler can set the speed-based label and send the rate.
            CBSpeed.SelectedIndex = 0
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds the speed choices for the current mode, formatting each rate with decimalSeparator
    ''' so the strings compare equal in CBSpeed_SelectedIndexChanged. A mode text with no case here
    ''' leaves the list and its enabled state untouched. Errors are swallowed.
    ''' </summary>
    Private Sub SpeedTextChange()
        Dim mstr As String = ""

        Try


            With CBSpeed
                mstr = CBMode.Text

                Select Case mstr
                    Case "GMSK", "FSK", "FSK-W", "BPSK", "bpsk", "qpsk-L", "qpsk-U"
                        .Items.Clear()
                        .Items.Add("31" & decimalSeparator & "25")
                        .Items.Add("62" & decimalSeparator & "5")
                        .Items.Add("125")
                        .Items.Add("250")
                        CBSpeed.Enabled = True
                    Case "rtty-L", "rtty-U"
                        ' Select Case True below takes the first true case in order. WinKeyer
                        ' matches whatever MMVARIType is. For example, type "FSK" with port
                        ' "EXTFSK64" skips the first case and gets only 45.45 and 75.
                        Dim tVal1 = (MMVARIType = "FSK" And MMVARIFSKPortType = "EXTFSK")
                        Dim tVal2 = (MMVARIType = "FSK" And MMVARIFSKPortType = "EXTFSK64")
                        Dim tVal3 = (MMVARIType = "FSK" And MMVARIFSKPortType = "FSK8250")
                        Select Case True
                            Case tVal1 Or MMVARIFSKPortType = "WinKeyer"
                                .Items.Clear()
                                .Items.Add("45" & decimalSeparator & "45")
                                CBSpeed.Enabled = False
                            Case tVal2
                                .Items.Clear()
                                .Items.Add("45" & decimalSeparator & "45")
                                .Items.Add("75")
                                CBSpeed.Enabled = True
                            ' FSK8250 and every other setup get the same eight rates; only EXTFSK,
                            ' EXTFSK64 and WinKeyer narrow the list.
                            Case tVal3
                                .Items.Clear()
                                .Items.Add("45" & decimalSeparator & "45")
                                .Items.Add("50")
                                .Items.Add("56")
                                .Items.Add("75")
                                .Items.Add("100")
                                .Items.Add("110")
                                .Items.Add("150")
                                .Items.Add("200")
                                CBSpeed.Enabled = True
                            Case Else
                                .Items.Clear()
                                .Items.Add("45" & decimalSeparator & "45")
                                .Items.Add("50")
                                .Items.Add("56")
                                .Items.Add("75")
                                .Items.Add("100")
                                .Items.Add("110")
                                .Items.Add("150")
                                .Items.Add("200")
                                CBSpeed.Enabled = True
                        End Select
                    ' These eight rates are the only strings the MFSK branch of
                    ' CBSpeed_SelectedIndexChanged can match.
                    Case "mfsk-L", "mfsk-U"
                        .Items.Clear()
                        .Items.Add("3" & decimalSeparator & "9063")
                        .Items.Add("7" & decimalSeparator & "8125")
                        .Items.Add("10" & decimalSeparator & "767")
                        .Items.Add("15" & decimalSeparator & "625")
                        .Items.Add("21" & decimalSeparator & "533")
                        .Items.Add("31" & decimalSeparator & "25")
                        .Items.Add("32" & decimalSeparator & "0") 'MFSK32 mode is a development version of MFSK64
                        .Items.Add("62" & decimalSeparator & "5")
                        CBSpeed.Enabled = True
                End Select
            End With
        Catch ex As Exception
        End Try
    End Sub
#End Region

#Region "MMVARI.OCX STARTUP"
    ''' <summary>
    ''' Stores the control handle in g_dwHandle, which the drawing handlers pass to the display
    ''' controls. The mode list comes from the control itself, so CBMode indexes equal the control's
    ''' mode indexes used by MMVARI_OnMode. The initial NET and AFC button states are pushed to the
    ''' control before the scale timer and sound setup start. The control is hidden, because its
    ''' spectrum and level are drawn through XMMVView and XMMVLvl.
    ''' </summary>
    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim i As Integer

        g_dwHandle = MMVARI.dwHandle
        Me.Text = "SyraVo-Container MMVARI.ocx (OCX Ver" & MMVARI.strVersion & ")"

        'Initialize modes
        CBMode.Items.Clear()
        For i = 0 To MMVARI.wModeMax - 1
            ' The loop runs from 0 to wModeMax - 1, so a wModeMax of zero leaves CBMode empty.
            CBMode.Items.Add(MMVARI.get_strModeList(CShort(i)))
        Next i

        MMVARI.bNET = BtnNET.CtlState
        MMVARI.set_bAFC(0, BtnAFC.CtlState)
        MMVARIScaleTimer.Enabled = True
        Call SetSound()
        MMVARI.Visible = False
    End Sub
    ''' <summary>
    ''' On each FFT event the spectrum view and the channel 0 level meter are redrawn from the
    ''' stored handle, and the label shows channel 0's S/N, for example "S/N=18dB".
    ''' </summary>
    Private Sub MMVARI_OnDrawFFT(ByVal sender As Object, ByVal e As AxMMVARILib._DMMVARIEvents_OnDrawFFTEvent) Handles MMVARI.OnDrawFFT
        XMMVView.Draw(g_dwHandle)
        XMMVLvl.Draw(g_dwHandle, 0)
        Label.Text = "S/N=" & MMVARI.get_wSN(0) & "dB"


    End Sub
    Private Sub MMVARI_OnDrawWave(ByVal sender As Object, ByVal e As AxMMVARILib._DMMVARIEvents_OnDrawWaveEvent) Handles MMVARI.OnDrawWave

        ' The waveform view takes the same handle, converted to Integer.
        XMMVView.DrawWave(CInt(g_dwHandle))

    End Sub
    Private Sub MMVARI_OnRxCarrier(ByVal sender As Object, ByVal e As AxMMVARILib._DMMVARIEvents_OnRxCarrierEvent) Handles MMVARI.OnRxCarrier
        ' Only channel 0's receive carrier is shown.
        If e.nIndex = 0 Then
            CBRX.Text = e.wFreq
        End If
    End Sub
#End Region

#Region "DWON RX TEXT RTTY"

    ''' <summary>
    ''' Deletes the last character of the window. If it is a line feed with text before it, two
    ''' characters are removed: "AB" &amp; vbCrLf becomes "AB" rather than "AB" &amp; vbCr. An empty
    ''' window is left alone. Selection length is reset so later appends are not affected by the
    ''' selection.
    ''' </summary>
    Private Sub BackSpace()
        If Len(RXWindow.Text) = 0 Then Exit Sub
        RXWindow.SelectionStart = Len(RXWindow.Text) - 1
        RXWindow.SelectionLength = 1
        If RXWindow.SelectedText = vbLf AndAlso RXWindow.SelectionStart > 0 Then
            RXWindow.SelectionStart = RXWindow.SelectionStart - 1
            RXWindow.SelectionLength = 2
        End If
        RXWindow.SelectedText = ""
        RXWindow.SelectionLength = 0
    End Sub

    ''' <summary>
    ''' Feeds received text to the display and the callsign buffer, then checks whether a word just
    ''' ended. For a multi-character string, callbuffer gets the whole string before each character
    ''' goes to AddChar one by one. A single character goes to AddChar first. Any exception ends the
    ''' method silently.
    ''' </summary>
    Public Sub RxData(ByVal sMsg As String)
        Dim CompleteCall As String
        Dim i As Integer
        Try
            If Len(sMsg) > 1 Then
                Call callbuffer(sMsg)
                For i = 1 To Len(sMsg)
                    Call AddChar(Mid$(sMsg, i, 1))
                Next i
            Else
                Call AddChar(sMsg)
                Call callbuffer(sMsg)
            End If
            ' Only an exact separator ends a word. A longer string ends one only if it is exactly
            ' vbCrLf, which is tested twice here.
            If sMsg = " " OrElse sMsg = vbLf OrElse sMsg = vbCr OrElse sMsg = vbCrLf OrElse sMsg = vbCrLf Then
                ' sChar is cleared before validation, so a rejected word is not carried into the
                ' next one.
                CompleteCall = UCase$(Trim$(sChar)) 'take current callsign
                sChar = "" 'clear call
                If Not ValidChars(CompleteCall) Then
                    CompleteCall = ""
                    Exit Sub
                End If
                ' Highlighting only happens for text that passes both ValidChars and IsValidCall.
                ' The call is shortened by Trimcall before it is compared with MyCall or checked
                ' for a dupe.
                If IsValidCall(CompleteCall) Then
                    Debug.Print(CompleteCall)
                    CompleteCall = Trimcall(CompleteCall)
                    ' And evaluates both sides, so CClass is read even when the contest form is
                    ' not loaded. Priority is own call first, then dupe, then the default color.
                    If ContestmodeRTTY.IsLoaded And ContestmodeRTTY.CClass IsNot Nothing Then

                        Select Case True
                            Case CompleteCall = MyCall ' my own call
                                HighlightWords(RXWindow, CompleteCall, MyCallsignColor, 20, False, False)
                            Case IsDupe(CompleteCall) ' if the call is duped then highlight it in the dupe color

                                HighlightWords(RXWindow, CompleteCall, DupeColor, 20, False, False)

                            Case Else ' in every other case highlight the call with the default color

                                HighlightWords(RXWindow, CompleteCall, CallsignHighlightColor, 20, False, False)
                        End Select

                    Else
                        'even if contestmode is not activated, make sure our own call is marked differently
                        Select Case True
                            Case CompleteCall = MyCall ' my own call
                                HighlightWords(RXWindow, CompleteCall, MyCallsignColor, 20, False, False)

                            Case Else ' in every other case highlight the call with the default color

                                HighlightWords(RXWindow, CompleteCall, CallsignHighlightColor, 20, False, False)

                        End Select
                    End If
                    CompleteCall = "" 'clear this call
                End If

            Else

            End If
        Catch

        End Try
    End Sub

    ''' <summary>
    ''' Builds a contact from the call plus the contest form's current zone, frequency ID, band and
    ''' mode fields. CClass.dupestring turns that into a string, and IsContestDuplicate decides
    ''' whether it is a dupe. The result is typed Object and stays False when CClass is Nothing.
    ''' </summary>
    Private Function IsDupe(ByVal scall As String)
        Dim ret As Object = False


        Dim MyDupeCheck As New ContestContact()
        MyDupeCheck.OPCALL = scall
        MyDupeCheck.CQZONE = ContestmodeRTTY.TXTCQZONE.Text
        MyDupeCheck.FreqID = ContestmodeRTTY.TXTFreqID.Text
        MyDupeCheck.BAND = ContestmodeRTTY.TXTBAND.Text
        MyDupeCheck.MODE = ContestmodeRTTY.TXTMODE.Text

        If ContestmodeRTTY.CClass IsNot Nothing Then
            Dim query = ContestmodeRTTY.CClass.dupestring(MyDupeCheck)
            Dim duperesult As String = query
            ret = IsContestDuplicate(duperesult)
        End If

        Return ret

    End Function

    ''' <summary>
    ''' Calls containing "/" or shorter than 7 characters are returned unchanged. Otherwise each
    ''' digit at position i sets the result to the first i+3 characters, so the last digit wins.
    ''' "DL1ABCXYZ" has its digit at position 3, giving "DL1ABC". "AB1CD2XY" has a digit at position
    ''' 6, and Left(…, 9) returns all 8 characters, so that call is kept whole.
    ''' </summary>
    Private Function Trimcall(ByVal SCall As String) As String
        Dim i As Integer
        If InStr(SCall, "/") > 0 Then
            Return SCall
        Else
            If Len(SCall) < 7 Then
                Return SCall
            Else

                Trimcall = SCall
                For i = 1 To Len(SCall)
                    If IsNumeric(Mid(SCall, i, 1)) Then Trimcall = Strings.Left(SCall, i + 3)
                Next i

                Return Trimcall
            End If
        End If


    End Function

#End Region


End Class
