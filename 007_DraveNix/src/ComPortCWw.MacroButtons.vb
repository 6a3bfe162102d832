' Drives the form's twelve CW macro buttons and the F1–F12 keys. A left click or function key
' compiles the stored macro for that slot and sends it through the interface named in CWInterface.
' A right click opens the macro editor and then reloads every slot from settings. SendButton reads
' the BtnMacroStringcw and BtnMacroCaptionCW arrays that LoadButtonMacros fills. Both of them, and
' the right-click path, index MacroButtonsCW by 1–12, so Initialize must map the designer buttons
' into it first.
Imports System.Threading


Partial Public Class ComPortCWw
    Inherits System.Windows.Forms.Form

#Region "Structure"
    <System.Runtime.InteropServices.StructLayout(System.Runtime.InteropServices.LayoutKind.Sequential, CharSet:=System.Runtime.InteropServices.CharSet.Auto)>
    Public Structure WAVEOUTCAPS
        Public wMid As Short
        Public wPid As Short
        Public vDriverVersion As Integer
        <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=32)>
        Public szPname As String
        Public dwFormats As Integer
        Public wChannels As Short
        Public wReserved As Short
        Public dwSupport As Integer
    End Structure

    <System.Runtime.InteropServices.StructLayout(System.Runtime.InteropServices.LayoutKind.Sequential, CharSet:=System.Runtime.InteropServices.CharSet.Auto)>
    Public Structure WAVEINCAPS
        Public wMid As Short
        Public wPid As Short
        Public vDriverVersion As Integer
        <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=32)>
        Public szPname As String
        Public dwFormats As Integer
        Public wChannels As Short
        Public wReserved1 As Short
    End Structure

    Private Delegate Sub ImportExternalADIFStringDelegate(Astr As String)

#End Region

#Region "Class Variables"
#End Region

#Region "Controls"
#End Region

#Region "MacroButtons"


    ''' <summary>
    ''' One handler serves all twelve buttons, and each button's Tag is converted to the slot number
    ''' that indexes the macro arrays, so every Tag must hold a value from 1 to 12.
    ''' </summary>
    Private Sub btnMacro1CW_MouseUp(sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BtnMacro2CW.MouseUp, BtnMacro6CW.MouseUp, BtnMacro5CW.MouseUp, BtnMacro4CW.MouseUp, BtnMacro3CW.MouseUp, BtnMacro12CW.MouseUp, BtnMacro11CW.MouseUp, BtnMacro10CW.MouseUp, BtnMacro9CW.MouseUp, BtnMacro8CW.MouseUp, BtnMacro7CW.MouseUp, BtnMacro1CW.MouseUp
        Dim index As Integer


        index = sender.Tag


        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            CWMacroIndex = 100
            CWMacroText = ""
            CWButtonText = ""
            ' The slot, its macro text and its caption are put in shared fields before the modal
            ' editor opens.
            CWMacroIndex = index
            CWMacroText = BtnMacroStringcw(index)
            CWButtonText = BtnMacroCaptionCW(index)
            MacroCW.ShowDialog()
            ' Once the dialog closes, all twelve slots are reloaded, not just the edited one. The
            ' default here is an empty string rather than the "Not Set" used by LoadButtonMacros,
            ' but SendButton skips both.
            For i As Short = 1 To 12
                BtnMacroStringcw(i) = ""
                BtnMacroCaptionCW(i) = ""
                BtnMacroStringcw(i) = ModuleCW.GetSettings("CWBtnMacroString" & i, "")
                BtnMacroCaptionCW(i) = ModuleCW.GetSettings("CWBtnMacroCaption" & i, "")
                MacroButtonsCW(i).Text = "F" & i & " " & BtnMacroCaptionCW(i)
            Next
        Else
            ' Any button other than the right one sends the macro.
            SendButton(index)
        End If


    End Sub

    ''' <summary>
    ''' Clears the clipboard even when the slot turns out to be empty or "Not Set". Any CWInterface
    ''' value other than the two cases below compiles the text but sends nothing.
    ''' </summary>
    Public Sub SendButton(index As Short)
        Dim i As Short
        Dim a As Integer

        System.Windows.Forms.Clipboard.Clear()

        If BtnMacroStringcw(index) = "" Or BtnMacroStringcw(index) = "Not Set" Then
            Exit Sub
        End If
        Dim txtStr As String
        txtStr = CompileMacro(index)

        Select Case CWInterface
            Case "Winkey"
                TXWindow.Text = txtStr
                ' Reuses the send-button handler, with the compiled text placed in TXWindow first.
                btnSendCW_Click_1(Me, New System.EventArgs)
                txtStr = ""
            Case "CWType"
                TXWindow.Text = txtStr
                ' The brace goes only into the queued text, not into what TXWindow shows.
                txtStr = txtStr & "}"
                Dim Cleardisplay As String = "~[csnt] ~[tx]"
                ' The prefix sequence is queued one character at a time, ahead of the macro text.
                For i = 1 To Len(Cleardisplay)
                    a = DxsoftPutSymToTxBuffer(Chr(Asc(Mid(Cleardisplay, i, 1))))
                    Sending = True
                Next

                For i = 1 To Len(txtStr)
                    a = DxsoftPutSymToTxBuffer(Chr(Asc(Mid(txtStr, i, 1))))
                Next

                ' Blocks here, pumping messages, until Sending becomes False. Other handlers,
                ' including another F-key press, can run inside this loop, and the closing
                ' sequence and clearing of TXWindow wait for it.
                While Sending = True
                    Application.DoEvents()
                End While

                Dim Display As String = "~[cl] ~[csnt]"
                For i = 1 To Len(Display)
                    a = DxsoftPutSymToTxBuffer(Chr(Asc(Mid(Display, i, 1))))
                Next
                TXWindow.Text = ""

        End Select

        txtStr = ""

    End Sub

    ''' <summary>
    ''' Missing settings default to "Not Set" and "ButtonN", and each caption is shown after its key
    ''' name. For example, slot 3 with caption "CQ" reads "F3 CQ", and the tooltip shows the raw
    ''' macro text.
    ''' </summary>
    Public Sub LoadButtonMacros()
        Dim tmpStr As String
        Dim tmpStr1 As String
        For i = 1 To 12
            tmpStr = ModuleCW.GetSettings("CWBtnMacroString" & i, "Not Set")
            tmpStr1 = ModuleCW.GetSettings("CWBtnMacroCaption" & i, "Button" & i)
            MacroButtonsCW(i).Text = "F" & i & " " & tmpStr1
            BtnMacroCaptionCW(i) = tmpStr1
            BtnMacroStringcw(i) = tmpStr
            ToolTip1.SetToolTip(MacroButtonsCW(i), tmpStr)
        Next

    End Sub
#End Region


    ''' <summary>
    ''' Marks the sound object active, then restores the saved window position.
    ''' </summary>
    Private Sub SetSound()

        MMVARI.bActive = True
        Call RestoreWindowPosition()

    End Sub

    Public Sub Initialize()
        Dim tmpStr As String
        Dim DeviceIn As Integer
        Dim DeviceOut As Integer
        Dim PTTPort As String
        Dim LastUsedMode As String
        Dim WindowFont() As String
        Dim RichTextBoxFont As Font
        Dim num As Short

        LastUsedMode = ""
        DeviceIn = Module1.GetSettings("MMVARIDeviceIn", -1)
        ' A saved device index past the current list falls back to -1. For example, a saved 3 with
        ' two input devices (upper bound 1) becomes -1.
        If DeviceIn > UBound(Sound.DeviceListIn) Then DeviceIn = -1
        DeviceOut = Module1.GetSettings("MMVARIDeviceOut", -1)
        If DeviceOut > UBound(Sound.DeviceListOut) Then DeviceOut = -1
        PTTPort = Module1.GetSettings("MMVARIPTTPort", "None")

        LastUsedMode = Module1.GetSettings("MMVARILastUsedMode", "bpsk")

        ' Colours are stored as signed ARGB integers, so the defaults -1 and -16777216 give opaque
        ' white and opaque black.
        RXWindow.BackColor = System.Drawing.Color.FromArgb(CInt(Val(Module1.GetSettings("MMVARIRXWindowBackColor", "-1"))))
        RXWindow.ForeColor = System.Drawing.Color.FromArgb(CInt(Val(Module1.GetSettings("MMVARIRXWindowTextColor", "-16777216"))))
        TXWindow.BackColor = System.Drawing.Color.FromArgb(CInt(Val(Module1.GetSettings("MMVARITXWindowBackColor", "-1"))))
        TXWindow.ForeColor = System.Drawing.Color.FromArgb(CInt(Val(Module1.GetSettings("MMVARITXWindowTextColor", "-16777216"))))

        ' The font is stored as "name,size". A value without a comma makes WindowFont(1) out of
        ' range, and both windows share the one Font instance.
        WindowFont = Split(Module1.GetSettings("MMVARIWindowFont", "Microsoft Sans Serif,12"), ",")
        RichTextBoxFont = New Font(WindowFont(0), CSng(WindowFont(1)))
        RXWindow.Font = RichTextBoxFont
        TXWindow.Font = RichTextBoxFont

        ' Slot numbers map to designer buttons here; index 0 is never filled.
        MacroButtonsCW(1) = BtnMacro1CW
        MacroButtonsCW(2) = BtnMacro2CW
        MacroButtonsCW(3) = BtnMacro3CW
        MacroButtonsCW(4) = BtnMacro4CW
        MacroButtonsCW(5) = BtnMacro5CW
        MacroButtonsCW(6) = BtnMacro6CW
        MacroButtonsCW(7) = BtnMacro7CW
        MacroButtonsCW(8) = BtnMacro8CW
        MacroButtonsCW(9) = BtnMacro9CW
        MacroButtonsCW(10) = BtnMacro10CW
        MacroButtonsCW(11) = BtnMacro11CW
        MacroButtonsCW(12) = BtnMacro12CW

        MMVARIMyCall = Module1.GetSettings("MMVARIMyCall", "")

        MMVARIMyName = Module1.GetSettings("MMVARIMyName", "")

        MMVARIMyQTH = Module1.GetSettings("MMVARIMyQTH", "")

        MMVARIMyCounty = Module1.GetSettings("MMVARIMyCounty", "")

        MMVARIMyGrid = Module1.GetSettings("MMVARIMyGrid", "")

        MMVARIMyTenTen = Module1.GetSettings("MMVARIMyTenTen", "")

        MMVARIMyVP = Module1.GetSettings("MMVARIMyVP", "")

        MMVARIMyEPC = Module1.GetSettings("MMVARIMyEPC", "")

        MMVARIMy070 = Module1.GetSettings("MMVARIMy070", "")


        MMVARIMyEmail = Module1.GetSettings("MMVARIMyEmail", "")


        MMVARIMyWeb = Module1.GetSettings("MMVARIMyWeb", "")

        ' Stored as the text "True" or "False" and converted when assigned.
        AutoCQ = Module1.GetSettings("AutoCQEnabled", "False")
        mnuEnableAutoCQ.Checked = AutoCQ

        ' Parsed with CInt, so non-numeric text in this setting throws.
        tmpStr = Module1.GetSettings("AutoCQTime", "10000")
        AutoCQTime = CInt(tmpStr)

        AutoCQTimer.Interval = AutoCQTime


    End Sub

    ''' <summary>
    ''' Escape aborts sending and stops the auto-CQ timer, while F1–F12 send slots 1–12 exactly as a
    ''' left click on the matching button does.
    ''' </summary>
    Private Sub ComPortCWw_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown, RXWindow.KeyDown

        Select Case e.KeyCode
            Case Keys.Escape
                AbortCW()
                If AutoCQ Then
                    AutoCQTimer.Enabled = False
                End If
            Case Keys.F1
                SendButton(1)
            Case Keys.F2
                SendButton(2)
            Case Keys.F3
                SendButton(3)
            Case Keys.F4
                SendButton(4)
            Case Keys.F5
                SendButton(5)
            Case Keys.F6
                SendButton(6)
            Case Keys.F7
                SendButton(7)
            Case Keys.F8
                SendButton(8)
            Case Keys.F9
                SendButton(9)
            Case Keys.F10
                SendButton(10)
            Case Keys.F11
                SendButton(11)
            Case Keys.F12
                SendButton(12)

        End Select

    End Sub

End Class
