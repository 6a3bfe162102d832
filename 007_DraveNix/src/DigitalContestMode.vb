' Drives a contest window that tunes two radios from band buttons, exchanges registered window
' messages with a separate decoder window, queues macro text for transmission, and shows a
' sound-card waterfall. Left-clicking a band button sends its stored frequency to the rig chosen
' by the radio buttons, while right-clicking stores a new frequency under a per-radio settings
' key. WndProc logs each notification from cwGhw, answers it, and raises or clears the Sending
' flag that SendButton waits on between queuing a macro and its closing sequence.
' LoadWaterfallSettings configures the MMVARI engine and the XMMVView display, whose draw events
' then render with the engine handle it captures. Window geometry and colours are read on load and
' saved on close through Module1 settings.
Imports System.Runtime.InteropServices

''' <summary>
''' Form-level state links the handlers: ActiveRadioNr routes band clicks to a rig, the Sending flag
''' couples WndProc with SendButton, and g_dwHandle couples waterfall loading with drawing.
''' </summary>
Public Class DigitalContestMode
    ''' <summary>
    ''' Stays 0 until one of the radio buttons is checked; band clicks tune nothing while it is 0,
    ''' since only 1 and 2 have a branch.
    ''' </summary>
    Public ActiveRadioNr As Short = 0
    ''' <summary>
    ''' Stored frequency text per band button, one array per radio, indexed 1 to 12 like Btn and
    ''' Btnrtx2; slots 0 and 13 are never filled. "Not Set" marks a button with no saved value.
    ''' </summary>
    Public BandButtonsrtx1(13) As String
    Public BandButtonsrtx2(13) As String
    ''' <summary>
    ''' Filled by SetBandButtonsrtx1 and SetBandButtonsrtx2 so a loop over 1 to 12 reaches every
    ''' band button; that order must match each button's Tag, because the mouse handlers index by
    ''' Tag.
    ''' </summary>
    Public Btn(13) As Button
    Public Btnrtx2(13) As Button
    ''' <summary>
    ''' Field order and sizes must match the native structure that waveOutGetDevCaps fills;
    ''' Sequential layout with ByValTStr makes szPname an inline fixed buffer of 32 characters
    ''' rather than a pointer, and the caller passes the structure's marshalled size as uSize.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential, CharSet:=CharSet.Auto)>
    Public Structure WAVEOUTCAPS
        Public wMid As Short
        Public wPid As Short
        Public vDriverVersion As Integer
        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=32)> Public szPname As String
        Public dwFormats As Integer
        Public wChannels As Short
        Public wReserved As Short
        Public dwSupport As Integer
    End Structure

    ''' <summary>
    ''' Same contract for waveInGetDevCaps, with a 52-character inline name buffer.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential, CharSet:=CharSet.Auto)>
    Public Structure WAVEINCAPS

        Public wMid As Short                ' manufacturer ID'
        Public wPid As Short                ' product ID'
        Public vDriverVersion As Integer    ' version of the driver'
        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=52)> Public szPname As String ' product name (NULL terminated string)'
        Public dwFormats As Integer         ' formats supported'
        Public wChannels As Short           ' number of sources supported'
        Public wReserved1 As Short          ' packing'
    End Structure
    ' CONSTANT declaration FOR WINDOWS MESSAGES COMMONLY USED
    Public Declare Auto Function FindWindow Lib "user32.dll" (ByVal lpClassName As String, ByVal lpWindowName As String) As IntPtr
    ''' <summary>
    ''' PostMessage only queues the message and returns, so FormClosed does not wait for the other
    ''' windows to shut.
    ''' </summary>
    Private Declare Auto Function PostMessage Lib "user32.dll" (ByVal hWnd As IntPtr, ByVal Msg As UInt32, ByVal wParam As IntPtr, ByVal lParam As IntPtr) As Boolean
    ''' <summary>
    ''' Standard Windows close request, posted to the helper windows when this form closes.
    ''' </summary>
    Public Const WM_CLOSE As Integer = &H10
    ''' <summary>
    ''' SendMessage blocks until the target window has handled the message; WndProc uses it to
    ''' answer each recognised notification before returning.
    ''' </summary>
    Private Declare Auto Function SendMessage Lib "user32.dll" _
        (ByVal hWnd As IntPtr, ByVal Msg As UInteger, ByVal wParam As IntPtr, ByVal lParam As IntPtr) As IntPtr
    ''' <summary>
    ''' Returns a message id shared by every process that registers the same string, which is how
    ''' two separate programs agree on a custom message.
    ''' </summary>
    <DllImport("user32.dll", EntryPoint:="RegisterWindowMessage", CharSet:=CharSet.Auto)>
    Private Shared Function RegisterWindowMessage(ByVal lpString As String) As UInteger
    End Function
    ''' <summary>
    ''' Device counts from the Windows multimedia library; valid device ids for the GetDevCaps calls
    ''' run from 0 to the count minus 1.
    ''' </summary>
    Public Declare Function waveInGetNumDevs Lib "winmm" Alias "waveInGetNumDevs" () As UInt32
    Public Declare Function waveOutGetNumDevs Lib "winmm.dll" () As UInt32
    Public Declare Auto Function waveOutGetDevCaps Lib "winmm.dll" (ByVal uDeviceID As Integer, ByRef lpCaps As WAVEOUTCAPS, ByVal uSize As Integer) As Integer
    Declare Auto Function waveInGetDevCaps Lib "winmm.dll" (ByVal uDeviceID As Integer, ByRef pwic As WAVEINCAPS, ByVal cbwic As Integer) As Integer
    ''' <summary>
    ''' Sound card id text read from settings and handed to MMVARI.strSoundID.
    ''' </summary>
    Public SndCardnum As String = ""
    ''' <summary>
    ''' Copied from MMVARI.dwHandle near the end of LoadWaterfallSettings and passed to every
    ''' XMMVView draw call; it stays 0 until that method has run.
    ''' </summary>
    Private g_dwHandle As Integer
    ' Declare variables for macro selection
    Private BtnMacroString(13) As String        ' The macro string
    Private BtnMacroCaption(13) As String       ' The button Caption
    ''' <summary>
    ''' Runs when focus enters the radio 1 band group: every button in the group is reset to the
    ''' default colour first, then only the button whose band matches the group's caption is
    ''' highlighted green. A caption matching no case leaves all buttons in the default colour.
    ''' </summary>
    Private Sub BandRTX1_Enter(sender As Object, e As EventArgs) Handles BandRTX1.Enter

        For Each c As Control In BandRTX1.Controls

            If TypeOf c Is Button Then
                Dim b As Button = DirectCast(c, Button)

                b.BackColor = System.Drawing.SystemColors.ActiveCaption

            End If

        Next c

        Select Case BandRTX1.Text

            Case "160M"
                btn160m.BackColor = Color.LightGreen

            Case "80M"
                Btn80m.BackColor = Color.LightGreen

            Case "40M"
                btn40m.BackColor = Color.LightGreen

            Case "30M"
                Btn30m.BackColor = Color.LightGreen

            Case "20M"
                btn20m.BackColor = Color.LightGreen

            Case "17M"
                Btn17m.BackColor = Color.LightGreen

            Case "15M"
                Btn15m.BackColor = Color.LightGreen

            Case "12M"
                Btn12m.BackColor = Color.LightGreen

            Case "10M"
                Btn10m.BackColor = Color.LightGreen

            Case "6M"
                Btn6m.BackColor = Color.LightGreen

            Case "2M"
                Btn2m.BackColor = Color.LightGreen

            Case "70CM"
                Btnuhf.BackColor = Color.LightGreen


        End Select

    End Sub
    Private Sub BtnBand_MouseDownrtx1(sender As Object, e As MouseEventArgs) Handles Btnuhf.MouseDown,
                                                                                    Btn10m.MouseDown,
                                                                                    Btn17m.MouseDown,
                                                                                    btn40m.MouseDown,
                                                                                    Btn2m.MouseDown,
                                                                                    Btn6m.MouseDown,
                                                                                    Btn12m.MouseDown,
                                                                                    Btn15m.MouseDown,
                                                                                    btn20m.MouseDown,
                                                                                    Btn30m.MouseDown,
                                                                                    Btn80m.MouseDown,
                                                                                    btn160m.MouseDown
        ' Receives the parsed whole number that is passed to SetSimplexMode.
        Dim UncTMode As Integer
        Dim b As Button
        Dim index As Integer

        ' Tag must hold the button's slot number 1 to 12; if the sender is not a button, index
        ' stays 0, a slot that is never loaded, so a left click tunes nothing.
        If TypeOf sender Is Button Then
            b = DirectCast(sender, Button)
            index = CInt(b.Tag)
        End If

        ' Reloading first makes BandButtonsrtx1 match the saved settings before the click reads
        ' it.
        SetBandButtonsrtx1()

        Select Case e.Button

            Case MouseButtons.Left
                ' activate band
                ' The stored text must be a whole frequency in hertz, for example "14250000". The
                ' right-click input is stored without checking, so other text tunes nothing.
                If Not BandButtonsrtx1(index) = "Not Set" AndAlso Integer.TryParse(BandButtonsrtx1(index), UncTMode) Then
                    ' Only rig 1 or rig 2 is tuned; with ActiveRadioNr still 0 the click has no
                    ' effect.
                    Select Case ActiveRadioNr
                        Case 1
                            Rig1.SetSimplexMode((UncTMode))
                        Case 2
                            Rig2.SetSimplexMode((UncTMode))
                    End Select
                End If

            Case MouseButtons.Right
                ' configure band button
                Dim s As String = InputBox("Please enter the frequency that this band will switch to. (ex.14250000)", "Enter Frequency.")
                ' Cancelling the box or leaving it blank keeps the previously stored value.
                If s = "" Then Exit Sub
                ' The key is the prefix plus the slot, so a button with Tag 5 saves under
                ' BandButtonrtx15; the text is stored exactly as typed, and the reload after it
                ' refreshes the tooltip.
                Module1.SaveSettings("BandButtonrtx1" & CStr(index), s)
                SetBandButtonsrtx1()

        End Select

    End Sub
    ''' <summary>
    ''' Rebuilds the slot-to-button map and reloads the twelve stored frequencies, setting each
    ''' tooltip to the value returned by AdjustFreqOutput or to a right-click hint. It runs before
    ''' each click is handled and after each save, so the arrays follow the settings store.
    ''' </summary>
    Public Sub SetBandButtonsrtx1()

        Btn(1) = btn160m
        Btn(2) = Btn80m
        Btn(3) = btn40m
        Btn(4) = Btn30m
        Btn(5) = btn20m
        Btn(6) = Btn17m
        Btn(7) = Btn15m
        Btn(8) = Btn12m
        Btn(9) = Btn10m
        Btn(10) = Btn6m
        Btn(11) = Btn2m
        Btn(12) = Btnuhf


        Dim i As Integer

        For i = 1 To 12
            ' A missing key comes back as "Not Set", the marker the click handler checks before
            ' parsing.
            BandButtonsrtx1(i) = Module1.GetSettings("BandButtonrtx1" & CStr(i), "Not Set")
            If Not BandButtonsrtx1(i) = "Not Set" Then
                ToolTip.SetToolTip(Btn(i), AdjustFreqOutput(BandButtonsrtx1(i)))
            Else
                ToolTip.SetToolTip(Btn(i), "Right Click to configure.")
            End If
        Next

    End Sub
    ''' <summary>
    ''' Same reset-then-highlight pattern as BandRTX1_Enter, keyed on the BANDRTX2 group's caption;
    ''' the buttons coloured are those named in each case.
    ''' </summary>
    Private Sub BANDRTX2_Enter(sender As Object, e As EventArgs) Handles BANDRTX2.Enter

        For Each c As Control In BANDRTX2.Controls

            If TypeOf c Is Button Then
                Dim b As Button = DirectCast(c, Button)

                b.BackColor = System.Drawing.SystemColors.ActiveCaption

            End If

        Next c

        Select Case BANDRTX2.Text

            Case "160M"
                btn160m.BackColor = Color.LightGreen

            Case "80M"
                Btn80m.BackColor = Color.LightGreen

            Case "40M"
                btn40m.BackColor = Color.LightGreen

            Case "30M"
                Btn30m.BackColor = Color.LightGreen

            Case "20M"
                btn20m.BackColor = Color.LightGreen

            Case "17M"
                Btn17m.BackColor = Color.LightGreen

            Case "15M"
                Btn15m.BackColor = Color.LightGreen

            Case "12M"
                Btn12m.BackColor = Color.LightGreen

            Case "10M"
                Btn10m.BackColor = Color.LightGreen

            Case "6M"
                Btn6m.BackColor = Color.LightGreen

            Case "2M"
                Btn2m.BackColor = Color.LightGreen

            Case "70CM"
                Btnuhf.BackColor = Color.LightGreen


        End Select

    End Sub
    ''' <summary>
    ''' Mirror of the radio 1 handler with its own arrays and the BandButtonrtx2 key prefix; it
    ''' tunes whichever rig ActiveRadioNr selects.
    ''' </summary>
    Private Sub BtnBand_MouseDownrtx2(sender As Object, e As MouseEventArgs) Handles BtnUhfrtx2.MouseDown,
                                                                                    Btn10rtx2.MouseDown,
                                                                                    Btn17rtx2.MouseDown,
                                                                                    Btn40rtx2.MouseDown,
                                                                                    BtnVhfrtx2.MouseDown,
                                                                                    Btn6rtx2.MouseDown,
                                                                                    Btn12rtx2.MouseDown,
                                                                                    Btn15rtx2.MouseDown,
                                                                                    Btn20rtx2.MouseDown,
                                                                                    Btn30rtx2.MouseDown,
                                                                                    Btn80rtx2.MouseDown,
                                                                                    Btn160rtx2.MouseDown
        Dim UncTMode As Integer
        Dim b As Button
        Dim index As Integer

        If TypeOf sender Is Button Then
            b = DirectCast(sender, Button)
            index = CInt(b.Tag)
        End If

        SetBandButtonsrtx2()

        Select Case e.Button

            Case MouseButtons.Left
                ' activate band
                If Not BandButtonsrtx2(index) = "Not Set" AndAlso Integer.TryParse(BandButtonsrtx2(index), UncTMode) Then
                    Select Case ActiveRadioNr
                        Case 1
                            Rig1.SetSimplexMode((UncTMode))
                        Case 2
                            Rig2.SetSimplexMode((UncTMode))
                    End Select
                End If

            Case MouseButtons.Right
                ' configure band button
                Dim s As String = InputBox("Please enter the frequency that this band will switch to. (ex.14250000)", "Enter Frequency.")
                If s = "" Then Exit Sub
                Module1.SaveSettings("BandButtonrtx2" & CStr(index), s)
                SetBandButtonsrtx2()

        End Select

    End Sub
    ''' <summary>
    ''' Same as SetBandButtonsrtx1 for the second radio's buttons; their Tags must follow this 1 to
    ''' 12 order.
    ''' </summary>
    Public Sub SetBandButtonsrtx2()

        Btnrtx2(1) = Btn160rtx2
        Btnrtx2(2) = Btn80rtx2
        Btnrtx2(3) = Btn40rtx2
        Btnrtx2(4) = Btn30rtx2
        Btnrtx2(5) = Btn20rtx2
        Btnrtx2(6) = Btn17rtx2
        Btnrtx2(7) = Btn15rtx2
        Btnrtx2(8) = Btn12rtx2
        Btnrtx2(9) = Btn10rtx2
        Btnrtx2(10) = Btn6rtx2
        Btnrtx2(11) = BtnVhfrtx2
        Btnrtx2(12) = BtnUhfrtx2


        Dim i As Integer

        For i = 1 To 12
            BandButtonsrtx2(i) = Module1.GetSettings("BandButtonrtx2" & CStr(i), "Not Set")
            If Not BandButtonsrtx2(i) = "Not Set" Then
                ToolTip.SetToolTip(Btnrtx2(i), AdjustFreqOutput(BandButtonsrtx2(i)))
            Else
                ToolTip.SetToolTip(Btnrtx2(i), "Right Click to configure.")
            End If
        Next

    End Sub
    ''' <summary>
    ''' Startup order: the frequency mirror timer starts, macros load, saved geometry is applied,
    ''' then colours stored as ARGB integers are read back, defaulting to the system caption and
    ''' hot-track colours.
    ''' </summary>
    Private Sub DigitalContestMode_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Timer1.Start()
        LoadButtonMacros()
        ToolStripStatusLabel2.Text = NewLogSQLite.LblINFOPROGRAM.Text
        RestoreWindowPosition()
        ' se setup's
        Me.BackColor = Color.FromArgb(Val(Module1.GetSettings("MainColor", System.Drawing.SystemColors.ActiveCaption.ToArgb.ToString)))
        Me.BackColor = Me.BackColor
        ' se setup's
        BandRTX1.ForeColor = Color.FromArgb(Val(Module1.GetSettings("MainTextColor", System.Drawing.SystemColors.HotTrack.ToArgb.ToString)))
        ' The radio 2 group and both radio buttons reuse the radio 1 text colour, so one setting
        ' drives all four.
        Me.BANDRTX2.ForeColor = BandRTX1.ForeColor
        Me.RadioButton1.ForeColor = BandRTX1.ForeColor
        Me.RadioButton2.ForeColor = BandRTX1.ForeColor


    End Sub
    ''' <summary>
    ''' Copies the main log window's VFO A labels for both rigs on every tick, as text and without
    ''' parsing.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        Lblfreqrtx1.Text = NewLogSQLite.LblVFOARig1.Text
        Lblfreqrtx2.Text = NewLogSQLite.LblVFOARig2.Text

    End Sub
    ''' <summary>
    ''' Makes rig 1 active: highlights its base panel, copies its VFO text into the log's frequency
    ''' field and saves the choice. Because ActiveRadioNr is set just before the Select, the rig 1
    ''' branch is the one taken.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton1.CheckedChanged
        ' ******************** Scopre la Active Radio Macro **************************

        RadioButton1.BackColor = Color.YellowGreen
        RadioButton1.BackColor = System.Drawing.SystemColors.ActiveCaption
        RadioButton1.Enabled = True
        Me.ActiveRadioNr = 1
        NewLogSQLite.Rig1Base.BackColor = Color.LimeGreen
        NewLogSQLite.Rig2Base.BackColor = System.Drawing.SystemColors.ActiveCaption
        NewLogSQLite.LBLaNTENNA.BackColor = Color.LimeGreen
        NewLogSQLite.LblAntenna2.BackColor = System.Drawing.SystemColors.ActiveCaption

        Select Case ActiveRadioNr

            Case Is = 1

                NewLogSQLite.TXTFreqID.Text = NewLogSQLite.LblVFOARig1.Text

            Case Is = 2

                NewLogSQLite.TXTFreqID.Text = NewLogSQLite.LblVFOARig2.Text

        End Select

        Module1.SaveSettings("ActiveRadioNr", ActiveRadioNr)
        RadioButton1.BackColor = System.Drawing.Color.Transparent


    End Sub
    ''' <summary>
    ''' Rig 2 counterpart; the Select takes the rig 2 branch for the same reason.
    ''' </summary>
    Private Sub RadioButton2_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton2.CheckedChanged
        ' ******************** Scopre la Active Radio Macro **************************

        RadioButton2.BackColor = Color.YellowGreen
        RadioButton2.BackColor = System.Drawing.SystemColors.ActiveCaption

        Me.ActiveRadioNr = 2

        NewLogSQLite.Rig2Base.BackColor = Color.LimeGreen
        NewLogSQLite.Rig1Base.BackColor = System.Drawing.SystemColors.ActiveCaption

        NewLogSQLite.LBLaNTENNA.BackColor = Color.LimeGreen
        NewLogSQLite.LblAntenna2.BackColor = System.Drawing.SystemColors.ActiveCaption

        Select Case ActiveRadioNr

            Case Is = 1

                NewLogSQLite.TXTFreqID.Text = NewLogSQLite.LblVFOARig1.Text

            Case Is = 2

                NewLogSQLite.TXTFreqID.Text = NewLogSQLite.LblVFOARig2.Text

        End Select
        Module1.SaveSettings("ActiveRadioNr", ActiveRadioNr)

    End Sub
    ''' <summary>
    ''' Handles the registered message cwGmsg from the decoder window. lParam selects the kind of
    ''' notification; for lParam 0, wParam carries a timing event instead. Field text is read from
    ''' the clipboard, and each recognised case answers by sending SendMsgToCwget back to cwGhw with
    ''' the same wParam and 1, while unknown lParams are only logged.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)

#Region "CW Messages..."
        Select Case m.Msg
            Case cwGmsg
                Select Case m.LParam
                    Case 0
                        ' Here is where you would process the data that was in the RCS for this call
                        Select Case m.WParam
                            ' TX_OFF clears Sending, which is what ends the wait loop in
                            ' SendButton; TX_ON below sets it again.
                            Case Is = 110
                                Sending = False
                                txtMessages.Text = txtMessages.Text & vbCrLf & "TX_OFF message.  wParam is: " & CStr(m.WParam) & "  lParam is: " & CStr(m.LParam) & vbCrLf
                                ' Moves the caret to the end of the log so the newest entry is at
                                ' the insertion point.
                                txtMessages.SelectionStart = Len(txtMessages.Text)
                                SendMessage(cwGhw, SendMsgToCwget, m.WParam, 1)

                            Case Is = 111
                                Sending = True
                                txtMessages.Text = txtMessages.Text & vbCrLf & "TX_ON message.  wParam is: " & CStr(m.WParam) & "  lParam is: " & CStr(m.LParam) & vbCrLf
                                txtMessages.SelectionStart = Len(txtMessages.Text)
                                SendMessage(cwGhw, SendMsgToCwget, m.WParam, 1)

                            Case Is = 100
                                txtMessages.Text = txtMessages.Text & vbCrLf & "PAUSE_OFF message.  wParam is: " & CStr(m.WParam) & "  lParam is: " & CStr(m.LParam) & vbCrLf
                                txtMessages.SelectionStart = Len(txtMessages.Text)
                                SendMessage(cwGhw, SendMsgToCwget, m.WParam, 1)

                            Case Is = 101
                                txtMessages.Text = txtMessages.Text & vbCrLf & "PAUSE_ON message.  wParam is: " & CStr(m.WParam) & "  lParam is: " & CStr(m.LParam) & vbCrLf
                                txtMessages.SelectionStart = Len(txtMessages.Text)
                                SendMessage(cwGhw, SendMsgToCwget, m.WParam, 1)

                        End Select
                        ' End of timing related events

                    Case 12, 4
                        ' Both lParam 12 and 4 are treated as a callsign: the clipboard text is
                        ' also copied into the log window's call field, while the other field
                        ' messages are only logged.
                        txtMessages.Text = txtMessages.Text & vbCrLf & "CALL message.  wParam is: " & CStr(m.WParam) & "  lParam is: " & CStr(m.LParam) & " ... " & Clipboard.GetText()
                        txtMessages.SelectionStart = Len(txtMessages.Text)
                        NewLogSQLite.txtOPCALL.Text = Clipboard.GetText & ""
                        SendMessage(cwGhw, SendMsgToCwget, m.WParam, 1)

                    Case 128
                        txtMessages.Text = txtMessages.Text & vbCrLf & "NAME message.  wParam is: " & CStr(m.WParam) & "  lParam is: " & CStr(m.LParam) & " ... " & Clipboard.GetText()
                        txtMessages.SelectionStart = Len(txtMessages.Text)
                        SendMessage(cwGhw, SendMsgToCwget, m.WParam, 1)

                    Case 1048576
                        txtMessages.Text = txtMessages.Text & vbCrLf & "NUMBER message.  wParam is: " & CStr(m.WParam) & "  lParam is: " & CStr(m.LParam) & " ... " & Clipboard.GetText()
                        txtMessages.SelectionStart = Len(txtMessages.Text)
                        SendMessage(cwGhw, SendMsgToCwget, m.WParam, 1)

                    Case 64
                        txtMessages.Text = txtMessages.Text & vbCrLf & "RST message.  wParam is: " & CStr(m.WParam) & "  lParam is: " & CStr(m.LParam) & " ... " & Clipboard.GetText()
                        txtMessages.SelectionStart = Len(txtMessages.Text)
                        SendMessage(cwGhw, SendMsgToCwget, m.WParam, 1)

                    Case 256
                        txtMessages.Text = txtMessages.Text & vbCrLf & "QTH message.  wParam is: " & CStr(m.WParam) & "  lParam is: " & CStr(m.LParam) & " ... " & Clipboard.GetText()
                        txtMessages.SelectionStart = Len(txtMessages.Text)
                        SendMessage(cwGhw, SendMsgToCwget, m.WParam, 1)

                    Case 4096
                        txtMessages.Text = txtMessages.Text & vbCrLf & "STATE message.  wParam is: " & CStr(m.WParam) & "  lParam is: " & CStr(m.LParam) & " ... " & Clipboard.GetText()
                        txtMessages.SelectionStart = Len(txtMessages.Text)
                        SendMessage(cwGhw, SendMsgToCwget, m.WParam, 1)

                    Case 2048
                        txtMessages.Text = txtMessages.Text & vbCrLf & "GRID message.  wParam is: " & CStr(m.WParam) & "  lParam is: " & CStr(m.LParam) & " ... " & Clipboard.GetText()
                        txtMessages.SelectionStart = Len(txtMessages.Text)
                        SendMessage(cwGhw, SendMsgToCwget, m.WParam, 1)

                    Case 8192
                        txtMessages.Text = txtMessages.Text & vbCrLf & "IOTA message.  wParam is: " & CStr(m.WParam) & "  lParam is: " & CStr(m.LParam) & " ... " & Clipboard.GetText()
                        txtMessages.SelectionStart = Len(txtMessages.Text)
                        SendMessage(cwGhw, SendMsgToCwget, m.WParam, 1)

                    Case 512
                        txtMessages.Text = txtMessages.Text & vbCrLf & "QSLVia message.  wParam is: " & CStr(m.WParam) & "  lParam is: " & CStr(m.LParam) & " ... " & Clipboard.GetText()
                        txtMessages.SelectionStart = Len(txtMessages.Text)
                        SendMessage(cwGhw, SendMsgToCwget, m.WParam, 1)

                    Case 1024
                        txtMessages.Text = txtMessages.Text & vbCrLf & "NOTES message.  wParam is: " & CStr(m.WParam) & "  lParam is: " & CStr(m.LParam) & " ... " & Clipboard.GetText()
                        txtMessages.SelectionStart = Len(txtMessages.Text)
                        SendMessage(cwGhw, SendMsgToCwget, m.WParam, 1)

                    Case 8
                        txtMessages.Text = txtMessages.Text & vbCrLf & "MODE message.  wParam is: " & CStr(m.WParam) & "  lParam is: " & CStr(m.LParam) & " ... " & Clipboard.GetText()
                        txtMessages.SelectionStart = Len(txtMessages.Text)
                        SendMessage(cwGhw, SendMsgToCwget, m.WParam, 1)

                    Case 129
                        txtMessages.Text = txtMessages.Text & vbCrLf & "N message.  wParam is: " & CStr(m.WParam) & "  lParam is: " & CStr(m.LParam) & " ... " & Clipboard.GetText()
                        txtMessages.SelectionStart = Len(txtMessages.Text)
                        SendMessage(cwGhw, SendMsgToCwget, m.WParam, 1)

                    Case 0
                        txtMessages.Text = txtMessages.Text & vbCrLf & "SAVE message.  wParam is: " & CStr(m.WParam) & "  lParam is: " & CStr(m.LParam) & " ... " & Clipboard.GetText()
                        txtMessages.SelectionStart = Len(txtMessages.Text)
                        SendMessage(cwGhw, SendMsgToCwget, m.WParam, 1)

                    Case 164
                        txtMessages.Text = txtMessages.Text & vbCrLf & "CLEAR FIELDS message.  wParam is: " & CStr(m.WParam) & "  lParam is: " & CStr(m.LParam) & " ... " & Clipboard.GetText()
                        txtMessages.SelectionStart = Len(txtMessages.Text)
                        SendMessage(cwGhw, SendMsgToCwget, m.WParam, 1)

                    Case Else
                        txtMessages.Text = txtMessages.Text & vbCrLf & "Undefined message.  wParam is: " & CStr(m.WParam) & "  lParam is: " & CStr(m.LParam)

                End Select
        End Select
#End Region

        ' Every message, handled here or not, is still passed on so the form's normal processing
        ' runs.
        MyBase.WndProc(m)

    End Sub
    ''' <summary>
    ''' Each tick reads at most one received symbol, and -1 means the receive buffer is empty. When
    ''' the decoder window no longer exists, the timer stops and the form closes itself, so the
    ''' close confirmation is asked once.
    ''' </summary>
    Private Sub CWGetTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CWGetTimer.Tick

        Dim c As Integer
        'if there is no connection between DxSoft programs then dont close them. They were likely closed by the user.
        c = ModuleCW.DxsoftGetSymFromRxBuffer(1)
        If Not c = -1 Then
            ' Debug.Print writes only when the DEBUG constant is defined; otherwise the symbol is
            ' read and dropped.
            Debug.Print(Chr(c))
        End If

        If IsWindow(cwGhw) = 0& Then
            CWGetTimer.Enabled = False
            Me.Close()
        End If

        ' Lets queued window messages, including those WndProc handles, run during the tick.
        System.Windows.Forms.Application.DoEvents()

    End Sub
    ''' <summary>
    ''' Posts a close request to both helper windows, cwGhw and cwThw, without checking the results.
    ''' </summary>
    Private Sub Form1_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed

        Dim lRc As Boolean
        ' ****************************************************************************
        ' * Close GMCW & GMCWGET---------------------------------------------------------
        ' ****************************************************************************
        lRc = PostMessage(cwGhw, WM_CLOSE, IntPtr.Zero, IntPtr.Zero)
        lRc = PostMessage(cwThw, WM_CLOSE, IntPtr.Zero, IntPtr.Zero)

    End Sub
    Public Sub LoadButtonMacros()
        ' The CW window's macros (ComPortCWw keys), sent through CwType by SendButton.
        For i As Integer = 1 To 12
            ' An unset key reads as "Not Set", which SendButton treats as no macro.
            BtnMacroString(i) = Module1.GetSettings("CWBtnMacroString" & i, "Not Set")
        Next
    End Sub

    ''' <summary>
    ''' Queues one macro into the transmit buffer in three stages: the TX_ON sequence, the macro
    ''' text with a closing brace appended, then, once the transmitter reports off, the TX_OFF
    ''' sequence. index must be 1 to 12 to reach a loaded macro.
    ''' </summary>
    Public Sub SendButton(index As Short)

        Clipboard.Clear()
        ' An empty or unset macro sends nothing, not even the TX_ON sequence, although the
        ' clipboard has already been cleared.
        If BtnMacroString(index) = "" Or BtnMacroString(index) = "Not Set" Then Exit Sub

        Dim i As Short
        Dim c As Integer

        ' ******************** Send the xmitter on for this macro ********
        Dim TX_ON As String = "~[csnt] ~[tx]"
        Dim TX_OFF As String

        ' Characters are queued one at a time through DxsoftPutSymToTxBuffer; its return value
        ' lands in c but is not checked.
        For i = 1 To Len(TX_ON)
            c = DxsoftPutSymToTxBuffer(Chr(Asc(Mid(TX_ON, i, 1))))
            ' Raising Sending here holds the wait below until WndProc receives the TX_OFF
            ' notification (wParam 110).
            Sending = True
        Next
        ' ******************** Send the call for this macro ********
        Dim BtnString As String = BtnMacroString(index) & "}"
        For i = 1 To Len(BtnString)
            c = DxsoftPutSymToTxBuffer(Chr(Asc(Mid(BtnString, i, 1))))
        Next
        ' DoEvents keeps the message loop running; WndProc can clear Sending only while this loop
        ' yields, and the loop continues as long as no TX_OFF notification arrives.
        While Sending
            System.Windows.Forms.Application.DoEvents()
        End While
        ' ******************** Send the xmitter off  and clear CW text not needed ********
        TX_OFF = "~[cl] ~[csnt]"
        For i = 1 To Len(TX_OFF)
            c = DxsoftPutSymToTxBuffer(Chr(Asc(Mid(TX_OFF, i, 1))))
        Next
        BtnString = ""

    End Sub
#Region "MMVARI1 Module"
    ''' <summary>
    ''' Forces display and collection type 0 while the modal settings dialog is open, then clears
    ''' the waterfall and reloads settings so changes made in the dialog take effect; the saved
    ''' display type returns on the next WaterfallTimer tick.
    ''' </summary>
    Private Sub DigitalContestModeSET_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetDigitalModeGetToolStripMenuItem.Click
        XMMVView.wType = 0
        MMVARI.wCollectType = 0
        DigitalContestSET.ShowDialog()
        XMMVView.ClearWater()
        LoadWaterfallSettings()

    End Sub
    ''' <summary>
    ''' Applies the stored waterfall settings with MMVARI inactive and reactivates it only at the
    ''' end, so the engine does not run on a half-applied setup. Colour values are integers read
    ''' with Val, and an unreadable setting becomes 0.
    ''' </summary>
    Public Sub LoadWaterfallSettings()
        Dim carray() As String, wstr As String
        MMVARI.bActive = False
        SndCardnum = Module1.GetSettings("WaterfallSoundCardNum", "0")
        SndCardnum = Replace(SndCardnum, "", "")
        MMVARI.strSoundID = SndCardnum
        MMVARI.wSoundCH = Val(Module1.GetSettings("WaterfallwSoundCH", 0))
        XMMVView.ColorWater(0) = Val(Module1.GetSettings("WaterfallColor0", "0"))
        XMMVView.ColorWater(1) = Val(Module1.GetSettings("WaterfallColor1", "16776960"))
        XMMVView.ColorWater(2) = Val(Module1.GetSettings("WaterfallColor2", "16777215"))
        XMMVView.ColorWater(3) = Val(Module1.GetSettings("WaterfallColor3", "255"))
        XMMVView.ColorWater(4) = Val(Module1.GetSettings("WaterfallColor4", "16776960"))
        XMMVView.ColorWater(5) = Val(Module1.GetSettings("WaterfallColor5", "16711680"))
        XMMVView.ColorWater(6) = Val(Module1.GetSettings("WaterfallColor6", "65535"))
        XMMVView.ColorWater(7) = Val(Module1.GetSettings("WaterfallColor7", "33023"))
        XMMVView.ColorWater(8) = Val(Module1.GetSettings("WaterfallColor8", "8388863"))
        XMMVView.ColorWater(9) = Val(Module1.GetSettings("WaterfallColor9", "255"))
        XMMVView.ColorWater(10) = Val(Module1.GetSettings("WaterfallColor10", "255"))
        XMMVView.ColorWater(11) = Val(Module1.GetSettings("WaterfallColor11", "255"))
        For c As Integer = 0 To 5
            ' FFT colours come from keys WaterfallColor12 to WaterfallColor17, continuing the
            ' numbering of the waterfall colours.
            XMMVView.ColorFFT(0) = Val(Module1.GetSettings("WaterfallColor12", "0"))
            XMMVView.ColorFFT(1) = Val(Module1.GetSettings("WaterfallColor13", "65280"))
            XMMVView.ColorFFT(2) = Val(Module1.GetSettings("WaterfallColor14", "16777215"))
            XMMVView.ColorFFT(3) = Val(Module1.GetSettings("WaterfallColor15", "8421504"))
            XMMVView.ColorFFT(4) = Val(Module1.GetSettings("WaterfallColor16", "16776960"))
            XMMVView.ColorFFT(5) = Val(Module1.GetSettings("WaterfallColor17", "16711680"))
        Next c
        ' Levels are stored as six numbers, each preceded by A; Split yields an empty item 0, so
        ' items 1 to 6 are used, giving 10, 60, 134, 192, 220 and 240 for the default. A stored
        ' string with fewer than six values leaves carray too short and the assignments below
        ' throw.
        wstr = Module1.GetSettings("WaterfallWaterLevelSettings", "A10A60A134A192A220A240")
        carray = Split(wstr, "A")
        XMMVView.wWaterLevel(0) = carray(1)
        XMMVView.wWaterLevel(1) = carray(2)
        XMMVView.wWaterLevel(2) = carray(3)
        XMMVView.wWaterLevel(3) = carray(4)
        XMMVView.wWaterLevel(4) = carray(5)
        XMMVView.wWaterLevel(5) = carray(6)
        Application.DoEvents()
        ' Cached for the draw events, which pass it back to XMMVView on every redraw.
        g_dwHandle = MMVARI.dwHandle
        XMMVView.bHighQuality = True
        ' Display span and the first receive carrier are fixed here rather than read from
        ' settings.
        XMMVView.wWidthFreq = 3000
        MMVARI.wRxCarrier(0) = 1500
        XMMVView.bShowSubChannelMarkers = False
        XMMVView.bWindowsMouseEvent = False
        XMMVView.bAttachMouse = False
        XMMVView.wCursorFreq = 0
        ' WaterfallTimer applies the saved display type on its next tick and then turns itself
        ' off.
        WaterfallTimer.Enabled = True
        Me.XMMVView.Enabled = True
        MMVARI.bActive = True
    End Sub
    ''' <summary>
    ''' Redraws the spectrum with the engine handle captured in LoadWaterfallSettings.
    ''' </summary>
    Private Sub MMVARI_OnDrawFFT(sender As Object, e As AxMMVARILib._DMMVARIEvents_OnDrawFFTEvent) Handles MMVARI.OnDrawFFT
        XMMVView.Draw(g_dwHandle)
    End Sub
    Private Sub MMVARI_OnDrawWave(sender As Object, e As AxMMVARILib._DMMVARIEvents_OnDrawWaveEvent) Handles MMVARI.OnDrawWave
        XMMVView.DrawWave(g_dwHandle)
    End Sub
    ''' <summary>
    ''' Menu choices set the display type at once and store it through ModuleCW, which
    ''' WaterfallTimer_Tick reads back through ModuleCW with default 1; collection type stays 0 in
    ''' both.
    ''' </summary>
    Private Sub mnuWaterfallType0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuWaterfallType0.Click

        XMMVView.wType = 0
        MMVARI.wCollectType = 0
        ModuleCW.SaveSettings("WaterfallType", 0)

    End Sub
    Private Sub mnuWaterfallType1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuWaterfallType1.Click
        XMMVView.wType = 1
        MMVARI.wCollectType = 0
        ModuleCW.SaveSettings("WaterfallType", 1)
    End Sub
    ''' <summary>
    ''' Runs once per LoadWaterfallSettings, restoring the stored display type (1 if never saved)
    ''' after the settings dialog forced type 0.
    ''' </summary>
    Private Sub WaterfallTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WaterfallTimer.Tick

        ' RealtimeSpect mode
        XMMVView.wType = ModuleCW.GetSettings("WaterfallType", 1)
        MMVARI.wCollectType = 0

        WaterfallTimer.Enabled = False ' stop the timer after it has run once
    End Sub
#End Region
    ''' <summary>
    ''' Passes the rig frequency in hertz to the waterfall and sets its sideband flag from the mode
    ''' code: the first group of codes clears bLSB, the second sets it, and any other code leaves
    ''' the previous flag. For example, RMode 16777216 sets bLSB True.
    ''' </summary>
    Public Sub UpdateFrequency(RadioFreq As Integer, RMode As Integer)
        XMMVView.dwFreqHz = RadioFreq
        Select Case RMode
            Case 8388608, 33554432, 134217728, 536870912, 1073741824

                XMMVView.bLSB = False
            Case 16777216, 67108864, 268435456

                XMMVView.bLSB = True

        End Select
    End Sub
    ''' <summary>
    ''' Defaults apply when no position has been saved: top 195, left 105, height 427 and width 312.
    ''' </summary>
    Public Sub RestoreWindowPosition()
        Me.Top = Val(Module1.GetSettings("DigitalContestModeTop", 195))
        Me.Left = Val(Module1.GetSettings("DigitalContestModeLeft", 105))
        Me.Height = Val(Module1.GetSettings("DigitalContestModeHeight", 427))
        Me.Width = Val(Module1.GetSettings("DigitalContestModeWidth", 312))
    End Sub
    ''' <summary>
    ''' Skips saving while hidden or minimized, so a minimized window does not overwrite the last
    ''' normal position. Top and Left are saved only when greater than 0, so a Top of 0 or less
    ''' keeps the previously stored value, while Height and Width are always saved.
    ''' </summary>
    Public Sub SaveWindowPosition()
        Dim a As String
        Dim b As String
        ' do not save when form is not visible.
        If Not Me.Visible Then Exit Sub
        ' do not save positon if form is minimized
        If Me.WindowState = FormWindowState.Minimized Then Exit Sub

        If Not Me.Top <= 0 Then
            a = "DigitalContestModeTop"
            b = Me.Top
            Module1.SaveSettings(a, b)
        End If
        If Not Me.Left <= 0 Then
            b = "DigitalContestModeLeft"
            a = Me.Left
            Module1.SaveSettings(b, a)
        End If
        a = "DigitalContestModeHeight"
        b = Me.Height
        Module1.SaveSettings(a, b)
        b = "DigitalContestModeWidth"
        a = Me.Width
        Module1.SaveSettings(b, a)
    End Sub

    ''' <summary>
    ''' Asks for confirmation on every close, including the one CWGetTimer starts, and No cancels
    ''' it. The position is saved in both cases, and FormClosed, which posts WM_CLOSE to the helper
    ''' windows, runs only when the close goes ahead.
    ''' </summary>
    Private Sub digitalContestMode_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Dim dlgRes As DialogResult = MessageBox.Show("Are you sure of want close The DigitalContestMode application?", "Close", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If dlgRes = DialogResult.Yes Then

        Else
            e.Cancel = True

        End If
        SaveWindowPosition()

    End Sub

    ''' <summary>
    ''' Opens the settings dialog modeless, so unlike the other settings menu entry it does not
    ''' reload the waterfall settings when the dialog closes.
    ''' </summary>
    Private Sub SettingToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SettingToolStripMenuItem.Click
        DigitalContestSET.Show()
    End Sub
End Class
