''' <summary>
''' Provides a panel of twelve buttons that each send a stored CW text message. On load, each slot's
''' message and caption are read from settings into the two arrays by slot 1 to 12 and shown as the
''' button's text and tooltip, then the window geometry is restored. A left click passes the
''' button's Tag as the slot number to SendButton, which copies the message into ComPortCWw's
''' transmit box and fires its send handler. A right click prompts for a new message and caption,
''' saves them, and reloads every button. Closing asks for confirmation and saves the window
''' geometry.
''' </summary>
Public Class BtnCwJALNEREL
    ''' <summary>
    ''' Indexed 1 to 12 by button slot, and element 0 is never filled. A slot with no saved message
    ''' holds "Not Set", which SendButton treats as nothing to send.
    ''' </summary>
    Dim BtnMacroString(13) As String
    Dim BtnMacroCaption(13) As String
    Dim Txt As String = ""

    Private Sub BtnCwJALNEREL_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LoadButtonMacros()
        RestoreWindowPosition()
    End Sub

    Public Sub LoadButtonMacros()
        Dim tmp As String
        Dim tmpCaption As String
        ' A missing message reads as "Not Set", and a missing caption reads as "Button" plus the
        ' slot number, so slot 4 shows "Button4".
        For i As Integer = 1 To 12
            tmp = ModuleCW.GetSettings("BtnMacroString" & CStr(i), "Not Set")
            tmpCaption = ModuleCW.GetSettings("BtnMacroCaption" & CStr(i), "Button" & CStr(i))
            BtnMacroCaption(i) = tmpCaption
            Select Case i
                Case 1
                    Btn1.Text = tmpCaption
                    BtnMacroString(1) = tmp
                    ToolTip1.SetToolTip(Btn1, tmp)
                Case 2
                    Btn2.Text = tmpCaption
                    BtnMacroString(2) = tmp
                    ToolTip1.SetToolTip(Btn2, tmp)
                Case 3
                    Btn3.Text = tmpCaption
                    BtnMacroString(3) = tmp
                    ToolTip1.SetToolTip(Btn3, tmp)
                Case 4
                    Btn4.Text = tmpCaption
                    BtnMacroString(4) = tmp
                    ToolTip1.SetToolTip(Btn4, tmp)
                Case 5
                    Btn5.Text = tmpCaption
                    BtnMacroString(5) = tmp
                    ToolTip1.SetToolTip(Btn5, tmp)
                Case 6
                    Btn6.Text = tmpCaption
                    BtnMacroString(6) = tmp
                    ToolTip1.SetToolTip(Btn6, tmp)
                Case 7
                    Btn7.Text = tmpCaption
                    BtnMacroString(7) = tmp
                    ToolTip1.SetToolTip(Btn7, tmp)
                Case 8
                    Btn8.Text = tmpCaption
                    BtnMacroString(8) = tmp
                    ToolTip1.SetToolTip(Btn8, tmp)
                Case 9
                    Btn9.Text = tmpCaption
                    BtnMacroString(9) = tmp
                    ToolTip1.SetToolTip(Btn9, tmp)
                Case 10
                    Btn10.Text = tmpCaption
                    BtnMacroString(10) = tmp
                    ToolTip1.SetToolTip(Btn10, tmp)
                Case 11
                    Btn11.Text = tmpCaption
                    BtnMacroString(11) = tmp
                    ToolTip1.SetToolTip(Btn11, tmp)
                Case 12
                    Btn12.Text = tmpCaption
                    BtnMacroString(12) = tmp
                    ToolTip1.SetToolTip(Btn12, tmp)
            End Select
        Next
    End Sub

    Private Sub Btn_MouseDown(sender As Object, e As MouseEventArgs) Handles Btn1.MouseDown, Btn10.MouseDown, Btn11.MouseDown, Btn12.MouseDown, Btn2.MouseDown, Btn3.MouseDown, Btn4.MouseDown, Btn5.MouseDown, Btn6.MouseDown, Btn7.MouseDown, Btn8.MouseDown, Btn9.MouseDown
        Dim btn As Button
        Dim index As Integer
        Dim tmp As String

        Try
            If (TypeOf sender Is Button) Then
                btn = CType(sender, Button)
                ' The button's Tag must hold its slot number, 1 to 12. If sender is not a Button,
                ' index stays 0, which is the unfilled array slot.
                index = btn.Tag
            End If

            Select Case e.Button

                Case Windows.Forms.MouseButtons.Left
                    SendButton(CShort(index))

                Case Windows.Forms.MouseButtons.Right

                    ' InputBox returns an empty string on Cancel, so an empty entry leaves the
                    ' message unchanged and ends the edit here.
                    tmp = InputBox("Please enter the Message this button will send.", "Enter Button Message.", BtnMacroString(index))
                    If tmp <> "" Then
                        BtnMacroString(index) = tmp
                    Else
                        Exit Sub
                    End If
                    ModuleCW.SaveSettings("BtnMacroString" & CStr(index), tmp)
                    tmp = ""
                    tmp = InputBox("Please enter the Message Button Caption. (7 characters max)", "Enter Button Caption.", BtnMacroCaption(index))
                    ' The caption must be 1 to 7 characters, so "CQ TEST" (7) passes and
                    ' "CQCQTEST" (8) is rejected. The new message is already saved at this point,
                    ' so a rejected caption skips the reload and the button keeps its old tooltip
                    ' until the next load.
                    If tmp <> "" And Len(tmp) < 8 Then
                        BtnMacroCaption(index) = tmp
                    Else
                        Exit Sub
                    End If
                    ModuleCW.SaveSettings("BtnMacroCaption" & CStr(index), tmp)
                    LoadButtonMacros()

            End Select
        Catch ex As Exception
        End Try
    End Sub

    Public Sub SendButton(index As Short)
        Clipboard.Clear()
        ' The clipboard has already been cleared by this point, so it is emptied even when the
        ' slot is empty or "Not Set" and nothing is sent.
        If BtnMacroString(index) = "" Or BtnMacroString(index) = "Not Set" Then
            Exit Sub
        End If
        Dim k As Short
        ' This local Txt shadows the form-level field, which this method leaves untouched.
        Dim Txt As String
        Dim PutSymToTxBufferReturn As Integer
        Dim tmp As String
        tmp = "Winkeyer"
        Select Case tmp
            Case "Winkeyer"
                ' A trailing space is appended, so "CQ" becomes "CQ ". The text must be placed in
                ' TXWindow before ComPortCWw's send handler is called directly, with this form as
                ' sender.
                Txt = BtnMacroString(index) & " "
                ComPortCWw.TXWindow.Text = Txt
                ComPortCWw.btnSendCW_Click_1(Me, (New System.EventArgs))
                Txt = ""
            Case "CWType"

                Dim WinkValue As String = "~[csnt] ~[tx]"
                For k = 1 To Len(WinkValue)
                    PutSymToTxBufferReturn = DxsoftPutSymToTxBuffer(Chr(Asc(Mid(WinkValue, k, 1))))
                    Sending = True
                Next

                Txt = BtnMacroString(index) & " "

                For k = 1 To Len(Txt)
                    PutSymToTxBufferReturn = DxsoftPutSymToTxBuffer(Chr(Asc(Mid(Txt, k, 1))))
                Next
                While Sending = True
                    System.Windows.Forms.Application.DoEvents()
                End While

                WinkValue = "~[cl] ~[csnt]"
                For k = 1 To Len(WinkValue)
                    PutSymToTxBufferReturn = DxsoftPutSymToTxBuffer(Chr(Asc(Mid(WinkValue, k, 1))))
                Next

        End Select
        Txt = ""

    End Sub

    Public Sub RestoreWindowPosition()
        ' Val reads the leading number of the stored text, so an unparsable value gives 0. The
        ' defaults place the window at left 105, top 195, with a size of 401 by 116.
        Me.Top = CInt(Val(Module1.GetSettings("BtnCwJALNERELTop", "195")))
        Me.Left = CInt(Val(Module1.GetSettings("BtnCwJALNERELLeft", "105")))
        Me.Height = CInt(Val(Module1.GetSettings("BtnCwJALNERELHeight", "116")))
        Me.Width = CInt(Val(Module1.GetSettings("BtnCwJALNERELWidth", "401")))
    End Sub
    Public Sub SaveWindowPosition()
        ' A hidden or minimized window is skipped, so its current geometry does not overwrite the
        ' saved values.
        If Me.Visible = False Then
            Exit Sub
        End If
        If Me.WindowState = FormWindowState.Minimized Then
            Exit Sub
        End If
        Dim tmp As String
        Dim tmp1 As String
        ' Top and Left are saved only when positive, so a window at 0 or beyond the top or left
        ' edge keeps its earlier saved position. Height and width are always saved, with the key
        ' passed first each time even though tmp and tmp1 swap roles.
        If Me.Top > 0 Then
            tmp = "BtnCwJALNERELTop"
            tmp1 = CStr(Me.Top)
            Module1.SaveSettings(tmp, tmp1)
        End If
        If Me.Left > 0 Then
            tmp1 = "BtnCwJALNERELLeft"
            tmp = CStr(Me.Left)
            Module1.SaveSettings(tmp1, tmp)
        End If
        tmp = "BtnCwJALNERELHeight"
        tmp1 = CStr(Me.Height)
        Module1.SaveSettings(tmp, tmp1)
        tmp1 = "BtnCwJALNERELWidth"
        tmp = CStr(Me.Width)
        Module1.SaveSettings(tmp1, tmp)


    End Sub

    Private Sub BtnCwJALNEREL_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        Dim result As DialogResult = MessageBox.Show("Are you sure of want close  application?", "Close", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If result = Windows.Forms.DialogResult.Yes Then
        Else
            e.Cancel = True
        End If
        ' This runs whether the user confirms or cancels, so the geometry is saved on every close
        ' attempt.
        SaveWindowPosition()
    End Sub
End Class
