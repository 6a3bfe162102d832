' Launches two external programs, bridges this form's window messages to the first of them, and
' lets twelve buttons queue text into a transmit buffer. Form1_Load starts both programs from
' saved paths, captures their main window handles and registers two window message IDs, then
' enables a timer that polls received symbols into txtText. WndProc logs every registered message
' from the second program and forwards its wParam to the first. The Sending flag ties WndProc to
' SendButton: a TX_ON or TX_OFF message sets it, and SendButton waits until it is False before it
' sends its closing sequence. Closing this form posts WM_CLOSE to both launched programs.
Imports System.Runtime.InteropServices

Public Class Form1
    ''' <summary>
    ''' SendMessage waits until the target window has processed the message, so each forward in
    ''' WndProc holds up this form's message loop until the receiver returns.
    ''' </summary>
    <DllImport("user32.dll", SetLastError:=True, CharSet:=CharSet.Auto)>
    Private Shared Function SendMessage(ByVal hWnd As IntPtr, ByVal Msg As UInteger, ByVal wParam As IntPtr, ByVal lParam As IntPtr) As IntPtr
    End Function
    ''' <summary>
    ''' RegisterWindowMessage returns the same ID in every process for the same string, which is how
    ''' this form and the launched programs agree on message numbers without sharing code.
    ''' </summary>
    <DllImport("user32.dll", CharSet:=CharSet.Auto)>
    Private Shared Function RegisterWindowMessage(ByVal lpString As String) As UInteger
    End Function
    ''' <summary>
    ''' PostMessage queues the message and returns at once, so the close requests in
    ''' Form1_FormClosed do not wait on the launched programs.
    ''' </summary>
    Private Declare Auto Function PostMessage Lib "user32.dll" (ByVal hWnd As IntPtr, Msg As UInteger, wParam As IntPtr, lParam As IntPtr) As Boolean
    Declare Auto Function FindWindow Lib "user32.dll" (ByVal lpClassName As String, ByVal lpWindowName As String) As IntPtr

    ''' <summary>
    ''' Declared with upper bound 13, so indices 0 to 13 exist, but only 1 to 12 are used, one slot
    ''' per button Btn1 to Btn12 as given by each button's Tag.
    ''' </summary>
    Dim BtnMacroString(13) As String
    Dim BtnMacroCaption(13) As String

    ''' <summary>
    ''' Standard Win32 close request (16 decimal), posted to each launched program's main window on
    ''' exit.
    ''' </summary>
    Public Const WM_CLOSE = &H10

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim ret As Integer
        Dim StartInfo As New ProcessStartInfo

        Dim Proc1 As Process
        Dim Path1 As String
        Dim Temp As Integer

        ' An empty default means a path that was never saved stops the load at the check below.
        Path1 = GetSettings("CWGetPath", "")

        'form is unsupervised so no need for a textbox on the main screen.
        'just use the one on the settings form
        CWGetPath2.txtCWGetPath.Text = Path1

        ' Both IDs are registered before either program is launched, so WndProc can match cwGmsg
        ' as soon as the second program starts posting.
        cwGmsg = RegisterWindowMessage("CwType_Message")
        SendMsgToCwget = RegisterWindowMessage("AAL_CW")

        If Path1 = "" Then
            MsgBox("Set path to CWGet and then re-run this program", , "Set CWGet path")
            Exit Sub
        Else
            StartInfo.FileName = Path1
            Proc1 = Process.Start(StartInfo)
            ' Polls once a second. Refresh is needed because MainWindowHandle is cached by
            ' Process, and the HasExited test ends the wait if the program quits before it shows a
            ' window.
            Do
                sSleep(1000)
                Proc1.Refresh()
            Loop While IsWindow(Proc1.MainWindowHandle) = 0 AndAlso Not Proc1.HasExited
            ' The handle is narrowed to Integer, and the SendMessage calls in WndProc and the
            ' close request in Form1_FormClosed use it as the target window.
            cwGhw = Proc1.MainWindowHandle.ToInt32

            ' The Finally makes ResetFPCR run even when the init call throws, before the exception
            ' leaves Form1_Load.
            Try
                ret = DxsoftExchangeInit(1)
            Finally
                Call ResetFPCR()
            End Try

            If ret = 0 Then
                MsgBox("Error connecting to DLL")
                CWGetTimer.Enabled = False
            Else
                ' Reads and discards 2500 symbols so that leftover data in the receive buffer is
                ' not shown when the timer starts appending to txtText.
                For i = 1 To 2500
                    Temp = DxsoftGetSymFromRxBuffer(1)
                Next
                CWGetTimer.Enabled = True
            End If


            'get the cwtype window handle so we can send split to that
            Path1 = GetSettings("CWTypePath", "")
            CWGetPath2.TxtCWType.Text = Path1

            If Path1 = "" Then
                MsgBox("Set path to CWType and then re-run this program", , "Set CWtype path")
                Exit Sub
            Else
                ' The same StartInfo is reused with only FileName changed. Unlike the first
                ' launch, this one waits a single second and does not poll for the window.
                StartInfo.FileName = Path1
                Proc1 = Process.Start(StartInfo)
                sSleep(1000)
                cwThw = Proc1.MainWindowHandle.ToInt32

                Try
                    ' Init is called a second time with the same argument, and a zero result here
                    ' only skips LoadButtonMacros. The timer state set after the first init stays
                    ' as it was.
                    ret = DxsoftExchangeInit(1)
                Finally
                    Call ResetFPCR()
                End Try

                If ret = 0 Then
                    MsgBox("Error connecting to DLL")
                Else
                    'loop through the button macro values and set them.
                    LoadButtonMacros()
                End If

            End If

        End If
    End Sub

    ''' <summary>
    ''' Only messages whose ID equals cwGmsg are inspected. MyBase.WndProc is still called for every
    ''' message, handled or not, so normal form processing is not lost.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        Select Case m.Msg
            Case cwGmsg
                ' lParam selects the field. lParam 0 is the toolbar group, where wParam carries
                ' the action code; any other wParam with lParam 0 is SAVE.
                Select Case (m.LParam)
                    '*************a11111 toolbar icons
                    Case 0
                        ' Example: wParam 111 with lParam 0 sets Sending True and forwards 111. A
                        ' later 110 clears it, which releases the wait loop in SendButton.
                        Select Case (m.WParam)
                            Case 110
                                Sending = False

                                txtMessages.Text = txtMessages.Text + vbCrLf + "TX_OFF message.  wParam is: " & m.WParam.ToString() & "  lParam is: " & m.LParam.ToString() & vbCrLf
                                txtMessages.SelectionStart = Len(txtMessages.Text)   ' go to last line
                                ' Each handled case forwards the received wParam to the first
                                ' program's window under the SendMsgToCwget ID with lParam fixed
                                ' at 1. The receiver can tell the fields apart only by that
                                ' wParam.
                                SendMessage(cwGhw, SendMsgToCwget, m.WParam, 1)

                            Case 111
                                Sending = True

                                txtMessages.Text = txtMessages.Text + vbCrLf + "TX_ON message.  wParam is: " & m.WParam.ToString() & "  lParam is: " & m.LParam.ToString() & vbCrLf
                                txtMessages.SelectionStart = Len(txtMessages.Text)   ' go to last line
                                SendMessage(cwGhw, SendMsgToCwget, m.WParam, 1)

                            Case 100
                                txtMessages.Text = txtMessages.Text + vbCrLf + "PAUSE_OFF message.  wParam is: " & m.WParam.ToString() & "  lParam is: " & m.LParam.ToString() & vbCrLf
                                txtMessages.SelectionStart = Len(txtMessages.Text)   ' go to last line
                                SendMessage(cwGhw, SendMsgToCwget, m.WParam, 1)

                            Case 101
                                txtMessages.Text = txtMessages.Text + vbCrLf + "PAUSE_ON message.  wParam is: " & m.WParam.ToString() & "  lParam is: " & m.LParam.ToString() & vbCrLf
                                txtMessages.SelectionStart = Len(txtMessages.Text)   ' go to last line
                                SendMessage(cwGhw, SendMsgToCwget, m.WParam, 1)

                            Case Else
                                ' The field messages below append the current clipboard text to
                                ' the log, so the sender is expected to place the field's text on
                                ' the clipboard before it posts.
                                txtMessages.Text = txtMessages.Text + vbCrLf + "SAVE message.  wParam is: " & m.WParam.ToString() & "  lParam is: " & m.LParam.ToString() & " ... " & Clipboard.GetText
                                txtMessages.SelectionStart = Len(txtMessages.Text)   ' go to last line
                                SendMessage(cwGhw, SendMsgToCwget, m.WParam, 1)

                        End Select


                    ' Two lParam values, 12 and 4, are both logged as CALL and forwarded the same
                    ' way.
                    Case &HC, &H4
                        txtMessages.Text = txtMessages.Text + vbCrLf + "CALL message.  wParam is: " & m.WParam.ToString() & "  lParam is: " & m.LParam.ToString() & " ... " & Clipboard.GetText
                        txtMessages.SelectionStart = Len(txtMessages.Text)   ' go to last line
                        SendMessage(cwGhw, SendMsgToCwget, m.WParam, 1)

                    Case &H80
                        txtMessages.Text = txtMessages.Text + vbCrLf + "NAME message.  wParam is: " & m.WParam.ToString() & "  lParam is: " & m.LParam.ToString() & " ... " & Clipboard.GetText
                        txtMessages.SelectionStart = Len(txtMessages.Text)   ' go to last line
                        SendMessage(cwGhw, SendMsgToCwget, m.WParam, 1)

                    ' 1048576 decimal. Each field case here is matched on an exact lParam value,
                    ' not on single bits, so a combined value falls to Case Else.
                    Case &H100000
                        txtMessages.Text = txtMessages.Text + vbCrLf + "NUMBER message.  wParam is: " & m.WParam.ToString() & "  lParam is: " & m.LParam.ToString() & " ... " & Clipboard.GetText
                        txtMessages.SelectionStart = Len(txtMessages.Text)   ' go to last line
                        SendMessage(cwGhw, SendMsgToCwget, m.WParam, 1)

                    Case &H40
                        txtMessages.Text = txtMessages.Text + vbCrLf + "RST message.  wParam is: " & m.WParam.ToString() & "  lParam is: " & m.LParam.ToString() & " ... " & Clipboard.GetText
                        txtMessages.SelectionStart = Len(txtMessages.Text)   ' go to last line
                        SendMessage(cwGhw, SendMsgToCwget, m.WParam, 1)

                    Case &H100
                        txtMessages.Text = txtMessages.Text + vbCrLf + "QTH message.  wParam is: " & m.WParam.ToString() & "  lParam is: " & m.LParam.ToString() & " ... " & Clipboard.GetText
                        txtMessages.SelectionStart = Len(txtMessages.Text)   ' go to last line
                        SendMessage(cwGhw, SendMsgToCwget, m.WParam, 1)

                    Case &H1000
                        txtMessages.Text = txtMessages.Text + vbCrLf + "STATE message.  wParam is: " & m.WParam.ToString() & "  lParam is: " & m.LParam.ToString() & " ... " & Clipboard.GetText
                        txtMessages.SelectionStart = Len(txtMessages.Text)   ' go to last line
                        SendMessage(cwGhw, SendMsgToCwget, m.WParam, 1)

                    Case &H800
                        txtMessages.Text = txtMessages.Text + vbCrLf + "GRID message.  wParam is: " & m.WParam.ToString() & "  lParam is: " & m.LParam.ToString() & " ... " & Clipboard.GetText
                        txtMessages.SelectionStart = Len(txtMessages.Text)   ' go to last line
                        SendMessage(cwGhw, SendMsgToCwget, m.WParam, 1)

                    Case &H2000
                        txtMessages.Text = txtMessages.Text + vbCrLf + "IOTA message.  wParam is: " & m.WParam.ToString() & "  lParam is: " & m.LParam.ToString() & " ... " & Clipboard.GetText
                        txtMessages.SelectionStart = Len(txtMessages.Text)   ' go to last line
                        SendMessage(cwGhw, SendMsgToCwget, m.WParam, 1)

                    Case &H200
                        txtMessages.Text = txtMessages.Text + vbCrLf + "QSLVia message.  wParam is: " & m.WParam.ToString() & "  lParam is: " & m.LParam.ToString() & " ... " & Clipboard.GetText
                        txtMessages.SelectionStart = Len(txtMessages.Text)   ' go to last line
                        SendMessage(cwGhw, SendMsgToCwget, m.WParam, 1)

                    Case &H400
                        txtMessages.Text = txtMessages.Text + vbCrLf + "NOTES message.  wParam is: " & m.WParam.ToString() & "  lParam is: " & m.LParam.ToString() & " ... " & Clipboard.GetText
                        txtMessages.SelectionStart = Len(txtMessages.Text)   ' go to last line
                        SendMessage(cwGhw, SendMsgToCwget, m.WParam, 1)

                    Case &H8
                        txtMessages.Text = txtMessages.Text + vbCrLf + "MODE message.  wParam is: " & m.WParam.ToString() & "  lParam is: " & m.LParam.ToString() & " ... " & Clipboard.GetText
                        txtMessages.SelectionStart = Len(txtMessages.Text)   ' go to last line
                        SendMessage(cwGhw, SendMsgToCwget, m.WParam, 1)

                    Case &H81
                        txtMessages.Text = txtMessages.Text + vbCrLf + "N message.  wParam is: " & m.WParam.ToString() & "  lParam is: " & m.LParam.ToString() & " ... " & Clipboard.GetText
                        txtMessages.SelectionStart = Len(txtMessages.Text)   ' go to last line
                        SendMessage(cwGhw, SendMsgToCwget, m.WParam, 1)

                    Case &HA4
                        txtMessages.Text = txtMessages.Text + vbCrLf + "CLEAR FIELDS message.  wParam is: " & m.WParam.ToString() & "  lParam is: " & m.LParam.ToString() & " ... " & Clipboard.GetText
                        txtMessages.SelectionStart = Len(txtMessages.Text)   ' go to last line
                        SendMessage(cwGhw, SendMsgToCwget, m.WParam, 1)


                    ' An unknown lParam is only logged, not forwarded, and unlike the other cases
                    ' the caret is not moved to the end of the log.
                    Case Else
                        txtMessages.Text = txtMessages.Text + vbCrLf + "Undefined message.  wParam is: " & m.WParam.ToString() & "  lParam is: " & m.LParam.ToString()

                End Select
        End Select

        MyBase.WndProc(m)
    End Sub

    Private Sub CWGetTimer_Tick(sender As Object, e As EventArgs) Handles CWGetTimer.Tick
        ' One symbol is taken per tick, so display speed is bounded by the timer interval. A
        ' return of -1 is skipped, and any other value is shown as the character with that code.
        Dim RetVal As Integer = DxsoftGetSymFromRxBuffer(1)

        If (RetVal <> -1) Then
            Debug.Print(Chr(RetVal))
            txtText.Text = txtText.Text & Chr(RetVal)
        End If

        ' When the first program's window is gone, the form closes itself, which in turn runs
        ' Form1_FormClosed and posts WM_CLOSE to the second program too.
        If IsWindow(cwGhw) = 0 Then Me.Close()

        Windows.Forms.Application.DoEvents()
    End Sub

    Private Sub Form1_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        'close any loaded programs.
        PostMessage(cwGhw, WM_CLOSE, 0, 0)
        ' cwThw was taken right after a one-second wait, so it can be zero if the second program
        ' had no main window yet.
        PostMessage(cwThw, WM_CLOSE, 0, 0)

    End Sub

    Private Sub SetCwGetToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SetCwGetToolStripMenuItem.Click
        CWGetPath2.Show()
    End Sub

    ''' <summary>
    ''' The defaults matter: an unsaved macro becomes "Not Set", which SendButton treats like an
    ''' empty macro, and an unsaved caption becomes "Button" plus the index, e.g. "Button7". The
    ''' tooltip shows the macro text, so hovering shows what a button will send.
    ''' </summary>
    Public Sub LoadButtonMacros()
        For Index As Integer = 1 To 12
            Dim tempstr As String = GetSettings("BtnMacroString" & Index, "Not Set")
            Dim tempcap As String = GetSettings("BtnMacroCaption" & Index, "Button" & Index)
            BtnMacroCaption(Index) = tempcap
            Select Case Index
                Case 1
                    Btn1.Text = tempcap
                    BtnMacroString(1) = tempstr
                    ToolTip1.SetToolTip(Btn1, tempstr)
                Case 2
                    Btn2.Text = tempcap
                    BtnMacroString(2) = tempstr
                    ToolTip1.SetToolTip(Btn2, tempstr)
                Case 3
                    Btn3.Text = tempcap
                    BtnMacroString(3) = tempstr
                    ToolTip1.SetToolTip(Btn3, tempstr)
                Case 4
                    Btn4.Text = tempcap
                    BtnMacroString(4) = tempstr
                    ToolTip1.SetToolTip(Btn4, tempstr)
                Case 5
                    Btn5.Text = tempcap
                    BtnMacroString(5) = tempstr
                    ToolTip1.SetToolTip(Btn5, tempstr)
                Case 6
                    Btn6.Text = tempcap
                    BtnMacroString(6) = tempstr
                    ToolTip1.SetToolTip(Btn6, tempstr)
                Case 7
                    Btn7.Text = tempcap
                    BtnMacroString(7) = tempstr
                    ToolTip1.SetToolTip(Btn7, tempstr)
                Case 8
                    Btn8.Text = tempcap
                    BtnMacroString(8) = tempstr
                    ToolTip1.SetToolTip(Btn8, tempstr)
                Case 9
                    Btn9.Text = tempcap
                    BtnMacroString(9) = tempstr
                    ToolTip1.SetToolTip(Btn9, tempstr)
                Case 10
                    Btn10.Text = tempcap
                    BtnMacroString(10) = tempstr
                    ToolTip1.SetToolTip(Btn10, tempstr)
                Case 11
                    Btn11.Text = tempcap
                    BtnMacroString(11) = tempstr
                    ToolTip1.SetToolTip(Btn11, tempstr)
                Case 12
                    Btn12.Text = tempcap
                    BtnMacroString(12) = tempstr
                    ToolTip1.SetToolTip(Btn12, tempstr)
            End Select
        Next
    End Sub

    ''' <summary>
    ''' Left click sends the button's macro. Right click edits the macro and caption through two
    ''' input boxes and saves each to settings.
    ''' </summary>
    Private Sub Btn_MouseDown(sender As Object, e As MouseEventArgs) Handles Btn1.MouseDown, Btn2.MouseDown, Btn3.MouseDown, Btn4.MouseDown, Btn5.MouseDown, Btn6.MouseDown, Btn7.MouseDown, Btn8.MouseDown, Btn9.MouseDown, Btn10.MouseDown, Btn11.MouseDown, Btn12.MouseDown
        Dim ButtonSender As Button
        Dim TextString As String
        Dim index As Integer

        Try
            ' If sender is not a Button, index stays 0, which matches none of the twelve slots.
            If TypeOf (sender) Is Button Then
                ButtonSender = CType(sender, Button)
                ' Tag holds "1" to "12" and is converted to the array index. A non-numeric Tag
                ' throws, and the Catch below reports it.
                index = ButtonSender.Tag
            End If

            Select Case e.Button
                Case MouseButtons.Left
                    SendButton(index)

                Case MouseButtons.Right
                    TextString = InputBox("Please enter the Message this button will send.", "Enter Button Message.", BtnMacroString(index))
                    ' An empty first answer, which is also what Cancel returns, leaves the macro
                    ' untouched and skips the caption prompt.
                    If TextString <> "" Then
                        BtnMacroString(index) = TextString
                    Else
                        Exit Sub
                    End If

                    ' The macro is saved before the caption is asked for. If the caption is then
                    ' rejected, the new macro stays saved and in memory, but LoadButtonMacros is
                    ' not called, so the tooltip shows the old text until the next reload.
                    SaveSettings("BtnMacroString" & index, TextString)

                    TextString = ""
                    TextString = InputBox("Please enter the Message Button Caption. (7 characters max)", "Enter Button Caption.", BtnMacroCaption(index))
                    ' Len < 8 enforces the 7-character limit in the prompt: "CQTEST1" is accepted,
                    ' "CQTEST12" is rejected.
                    If TextString <> "" And Len(TextString) < 8 Then
                        BtnMacroCaption(index) = TextString
                    Else
                        Exit Sub
                    End If
                    SaveSettings("BtnMacroCaption" & index, TextString)

                    ' Reloading from settings refreshes all twelve captions and tooltips, not just
                    ' the edited one.
                    LoadButtonMacros()

            End Select

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Queues three pieces into the transmit buffer one character at a time: a fixed leading
    ''' sequence, the macro text with "}" added, and a fixed trailing sequence once Sending has gone
    ''' False.
    ''' </summary>
    Sub SendButton(ByVal index As Short)
        Dim s As Integer
        Dim i As Short
        Dim temp As String

        ' exit if macrotext(index) is an empty string
        Clipboard.Clear()

        ' Clipboard.Clear runs before this check, so the clipboard is emptied even when the button
        ' has no macro and nothing is sent.
        If BtnMacroString(index) = "" Or BtnMacroString(index) = "Not Set" Then Exit Sub

        'First send the abort
        temp = "~[csnt] ~[tx]"

        ' Chr(Asc(Mid(...))) passes each character through unchanged. For "AB" the buffer receives
        ' "A", then "B". Sending is set True here so the wait loop below blocks until WndProc
        ' receives TX_OFF.
        For i = 1 To Len(temp)
            s = DxsoftPutSymToTxBuffer(Chr(Asc(Mid(temp, i, 1))))
            Sending = True
        Next i

        '*********************************here we want to put the calling macro in*********************
        temp = BtnMacroString(index) & "}"
        ' For a macro "CQ" the loop queues "C", "Q" and "}", three calls in all.
        For i = 1 To Len(temp)
            s = DxsoftPutSymToTxBuffer(Chr(Asc(Mid(temp, i, 1))))
        Next i

        '************************ we need to block untill done ************************
        While Sending
            'this doesn't work with cwtype calls, as cwtype goes busy
            Application.DoEvents()
        End While

        ' Sent only after the wait loop ends, which needs a TX_OFF message (wParam 110) to reach
        ' WndProc while DoEvents pumps messages.
        temp = "~[cl] ~[csnt]"
        For i = 1 To Len(temp)
            s = DxsoftPutSymToTxBuffer(Chr(Asc(Mid(temp, i, 1))))
        Next i
        temp = ""
    End Sub
End Class
