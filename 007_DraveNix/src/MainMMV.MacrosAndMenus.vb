' Runs the main window of the MMVARI modem control: it picks words out of a rich text box,
' switches between transmit and receive, expands and sends macros, applies spectrum menu settings,
' fills contest and log fields from menus, and drives an AutoCQ timer. Macros start from a macro
' button's mouse-up, an F1–F12 key or an AutoCQ tick, all of which call CompileMacro. CompileMacro
' expands the tokens from settings fields and log-form text boxes, and SendMacro then feeds the
' result to MMVARI one character at a time. The fields ab1 and ab2 carry the <TX> and <RX>
' requests from CompileMacro to SendMacro, so CompileMacro must set them before SendMacro runs,
' and SendMacro clears them. Window size and position are written to settings when the form closes
' and read back by RestoreWindowPosition.
Imports System.Runtime.InteropServices
Imports AxMMVARILib
Imports System.IO
Imports System.Windows.Forms.DataVisualization.Charting
Imports NDde.Client
Imports NDde

Partial Public Class MainMMV

    ''' <summary>
    ''' Returns the word around a client point by scanning left and right from the character under
    ''' it until a space, line break, bracket, comma or period, or the text's edge. For example, in
    ''' "CQ DE K1ABC," with the mouse over A (CharIndex 8), the left scan stops at the space at
    ''' position 6 and the right scan stops at the comma at 12, giving Mid(7, 5) = "K1ABC". It
    ''' returns "" when the text is Nothing or the point is on a line break.
    ''' </summary>
    Function GetWordUnderMouse(ByRef Rtf As RichTextBox, ByVal X As Integer, ByVal Y As Integer) As String

        Dim CharIndex As Integer
        Dim Pt As New Point
        Dim NextCr As Long
        Dim tmpBuf As String
        Dim j As Long
        Dim tmp1 As String
        ' keepGoing is never set to True, so the second Case always decides, and "/" is kept
        ' inside words; a call such as K1ABC/P comes back whole.
        Dim keepGoing As Boolean = False

        Pt.X = X : Pt.Y = Y : GetWordUnderMouse = vbNullString

        With Rtf
            If .Text Is Nothing Then
                GetWordUnderMouse = ""
            Else
                ' NextCr first holds the text length and is then reused as the right scan's loop
                ' variable, with that length as its upper bound.
                NextCr = Len(.Text)
                tmp1 = .Text
                ' GetCharIndexFromPosition is 0-based while Mid is 1-based, so Mid position
                ' CharIndex + 1 is the character under the mouse.
                CharIndex = Rtf.GetCharIndexFromPosition(Pt)
                If CharIndex >= 0 Then
                    ' A point past the end of a line maps to its CR or LF, and that is treated as
                    ' no word at all.
                    If Mid(.Text, CharIndex + 1, 1) = vbLf Or Mid(.Text, CharIndex + 1, 1) = vbCr Then
                        GetWordUnderMouse = ""
                        Exit Function
                    End If
                    If CharIndex >= 0 Then
                        For j = (CharIndex + 1) To 1 Step -1
                            tmpBuf = Mid(Rtf.Text, j, 1)
                            Select Case True
                                Case keepGoing
                                    If tmpBuf = " " Or tmpBuf = vbCr Or tmpBuf = vbLf Or tmpBuf = "(" Or tmpBuf = ")" Or tmpBuf = "," Or tmpBuf = "." Or tmpBuf = "/" Then Exit For
                                Case tmpBuf = " " Or tmpBuf = vbCr Or tmpBuf = vbLf Or tmpBuf = "(" Or tmpBuf = ")" Or tmpBuf = "," Or tmpBuf = "."
                                    Exit For
                            End Select
                        Next
                        ' If the left scan finds no delimiter, the loop ends with j = 0; forcing 0
                        ' and then adding 1 makes the word start at position 1 either way.
                        If j <= 1 Then j = 0
                        j = j + 1 'compensate for buffer left(don't ask!)
                        For NextCr = (CharIndex + 1) To NextCr
                            tmpBuf = Mid(tmp1, NextCr, 1)
                            Select Case True
                                Case keepGoing
                                    If tmpBuf = " " Or tmpBuf = vbCr Or tmpBuf = vbLf Or tmpBuf = "(" Or tmpBuf = ")" Or tmpBuf = "," Or tmpBuf = "/" Or tmpBuf = "." Then Exit For
                                Case tmpBuf = " " Or tmpBuf = vbCr Or tmpBuf = vbLf Or tmpBuf = "(" Or tmpBuf = ")" Or tmpBuf = "," Or tmpBuf = "."
                                    Exit For
                            End Select
                        Next
                        ' After a delimiter stop NextCr points at the delimiter, and after running
                        ' off the end it is Len + 1, so subtracting 1 gives the word's last
                        ' character in both cases.
                        NextCr = NextCr - 1 'compensate for buffer right (don't ask!)
                        If j <= NextCr Then
                            GetWordUnderMouse = Trim(Mid(tmp1, j, NextCr - j + 1))
                        End If
                    End If
                End If
            End If
        End With

    End Function


    ''' <summary>
    ''' In AFSK with no PTT port the log form is also told that transmit is on; MMVARI_OnPTT turns
    ''' it off again when the control reports wTX = 0.
    ''' </summary>
    Public Sub SetTX()

        If MMVARIType = "AFSK" And MMVARIPTTPort = "None" Then
            MMVARI.bTX = True
            NewLogSQLite.SetTXOn()
            BtnTX.CtlState = True
        Else
            BtnTX.CtlState = True
            MMVARI.bTX = True
        End If
    End Sub

    Public Sub SetRX()

        ' Both branches do the same thing: clear the button and request receive rather than
        ' clearing bTX directly.
        If MMVARIType = "AFSK" And MMVARIPTTPort = "None" Then
            'Change back to RX
            BtnTX.CtlState = False
            MMVARI.bReqRX = True  ' Required RX state (to wait for buffer to empty)
        Else
            BtnTX.CtlState = False
            MMVARI.bReqRX = True  ' Required RX state (to wait for buffer to empty)
        End If


    End Sub

    Sub RestoreWindowPosition()          'RestorewindowPosition proc

        ' Val converts the stored text to a number; the second argument is the default used when
        ' no setting exists yet.
        Me.Top = Val(GetSettings("MMVARITop", 195))

        Me.Left = Val(GetSettings("MMVARILeft", 105))

        Me.Height = Val(GetSettings("MMVARIHeight", 475))

        Me.Width = Val(GetSettings("MMVARIWidth", 674))

    End Sub                               'RestorewindowPosition End

    Sub SaveWindowPosition()          'SaveWindowPosition proc

        Dim tmp1, tmp2 As String

        ' A hidden or minimized form does not report its normal bounds, so nothing is saved then
        ' and the last stored values stay.
        If Not Me.Visible Then Exit Sub
        If Me.WindowState = FormWindowState.Minimized Then Exit Sub

        ' Top and Left are stored only when positive, so a window dragged past the top or left
        ' edge keeps its earlier stored position.
        If Me.Top > 0 Then
            tmp1 = "MMVARITop"
            tmp2 = Me.Top
            SaveSettings(tmp1, tmp2)
        End If

        If Me.Left > 0 Then
            tmp2 = "MMVARILeft"
            tmp1 = Me.Left
            SaveSettings(tmp2, tmp1)
        End If

        tmp1 = "MMVARIHeight"
        tmp2 = Me.Height
        SaveSettings(tmp1, tmp2)
        tmp2 = "MMVARIWidth"
        tmp1 = Me.Width
        SaveSettings(tmp2, tmp1)

    End Sub                               'SaveWindowPosition End

    Private Sub MMVARI_OnPTT(sender As Object, e As _DMMVARIEvents_OnPTTEvent) Handles MMVARI.OnPTT

        ' wTX 0 marks the end of transmission; it is the only place the AFSK/no-PTT log state is
        ' switched off, pairing with SetTX.
        Select Case e.wTX
            Case 0
                If MMVARIType = "AFSK" And MMVARIPTTPort = "None" Then NewLogSQLite.SetTXOff()

            Case 1

        End Select


    End Sub

    ''' <summary>
    ''' Each macro button's Tag holds its slot number 1–12. A right-click opens the macro editor,
    ''' and any other button runs the macro.
    ''' </summary>
    Private Sub btnMacro1_MouseUp(sender As Object, e As MouseEventArgs) Handles BtnMacro1.MouseUp, BtnMacro2.MouseUp, BtnMacro3.MouseUp, BtnMacro4.MouseUp, BtnMacro5.MouseUp, BtnMacro6.MouseUp, BtnMacro7.MouseUp, BtnMacro8.MouseUp, BtnMacro9.MouseUp, BtnMacro10.MouseUp, BtnMacro11.MouseUp, BtnMacro12.MouseUp
        Dim Index As Integer
        Index = sender.Tag

        If e.Button = Windows.Forms.MouseButtons.Right Then
            MMVARIMacroIndex = 100

            MMVARIMacroText = ""
            MMVARIButtonText = ""
            ' The editor reads the slot, text and caption from these shared fields.
            MMVARIMacroIndex = Index
            MMVARIMacroText = BtnMacroString(Index)
            MMVARIButtonText = BtnMacroCaption(Index)
            MacroMMV.ShowDialog()
            ' After the modal dialog closes, all twelve slots and captions are reloaded from
            ' settings, so an edit shows up only if it was stored under the MMVARIMacroText and
            ' MMVARIMacroButtonText keys.
            For i As Short = 1 To 12
                BtnMacroString(i) = "" : BtnMacroCaption(i) = ""
                BtnMacroString(i) = GetSettings("MMVARIMacroText" & i, "")
                BtnMacroCaption(i) = GetSettings("MMVARIMacroButtonText" & i, "")
                MacroButtons(i).Text = BtnMacroCaption(i)
            Next
        Else
            CompileMacro(Index)
        End If
    End Sub

    ''' <summary>
    ''' Expands the tokens in slot num's macro text and passes the result to SendMacro. Replace is
    ''' case-sensitive here, so only the exact upper-case spellings are substituted.
    ''' </summary>
    Private Sub CompileMacro(ByVal num As Integer)

        Dim Macro2 As String = BtnMacroString(num)
        ' The flags are cleared first so that a request from an earlier macro cannot carry over;
        ' an empty slot exits with both flags clear and sends nothing.
        ab1 = 0 : ab2 = 0
        If Macro2 = "" Then Exit Sub
        ' <TX> and <RX> are detected before their tokens are removed further down; after that
        ' removal only ab1 and ab2 remember them.
        If InStr(Macro2, "<TX>") Then ab1 = 1
        If InStr(Macro2, "<RX>") Then ab2 = 1

        Macro2 = Replace(Macro2, "<MYCALL>", MMVARIMyCall)
        Macro2 = Replace(Macro2, "<MYNAME>", MMVARIMyName)
        Macro2 = Replace(Macro2, "<MYQTH>", MMVARIMyQTH)
        Macro2 = Replace(Macro2, "<MYCOUNTY>", MMVARIMyCounty)
        Macro2 = Replace(Macro2, "<MYGRID>", MMVARIMyGrid)
        Macro2 = Replace(Macro2, "<MYTENTEN>", MMVARIMyTenTen)
        Macro2 = Replace(Macro2, "<MYVP>", MMVARIMyVP)
        Macro2 = Replace(Macro2, "<MYEPC>", MMVARIMyEPC)
        Macro2 = Replace(Macro2, "<MY070>", MMVARIMy070)
        Macro2 = Replace(Macro2, "<MYEMAIL>", MMVARIMyEmail)
        Macro2 = Replace(Macro2, "<MYWEB>", MMVARIMyWeb)


        Macro2 = Replace(Macro2, "<CR>", vbCrLf)
        Macro2 = Replace(Macro2, "<RX>", "")
        Macro2 = Replace(Macro2, "<DATETIME>", Date.Now.ToString())
        Macro2 = Replace(Macro2, "<DATE>", Date.Now.ToShortDateString())
        Macro2 = Replace(Macro2, "<TIME>", Date.Now.ToShortTimeString())
        ' <RXCLEAR>: back to receive once sent, with the typed text dropped.
        If InStr(Macro2, "<RXCLEAR>") Then ab2 = 1 : TXWindow.Clear() : Macro2 = Replace(Macro2, "<RXCLEAR>", "")

        Macro2 = Replace(Macro2, "<DATETIME_UTC>", NewLogSQLite.LblUTC.Text)
        Macro2 = Replace(Macro2, "<TX>", "")
        ' The call sign comes from the contest form while it is loaded and from the log form
        ' otherwise.
        If ContestmodeRTTY.IsLoaded Then
            Macro2 = Replace(Macro2, "<CALL>", ContestmodeRTTY.txtOPCALL.Text)
        Else
            Macro2 = Replace(Macro2, "<CALL>", NewLogSQLite.txtOPCALL.Text)
        End If
        Macro2 = Replace(Macro2, "<NAME>", NewLogSQLite.TXTOPNAME.Text)
        Macro2 = Replace(Macro2, "<RST>", NewLogSQLite.TXTRSTSENT.Text)
        Macro2 = Replace(Macro2, "<MYRST>", NewLogSQLite.TXTRSTRCVD.Text)
        Macro2 = Replace(Macro2, "<MYnSent>", ContestmodeRTTY.TXTnSent.Text)
        Macro2 = Replace(Macro2, "<MYCQZONE>", MyCQZone)
        Macro2 = Replace(Macro2, "<EXCH>", SentExchange)
        If InStr(Macro2, "<AutoLog>") > 0 Then
            Macro2 = Replace(Macro2, "<AutoLog>", "")
            ' Autolog runs while the macro is compiled, before any character of it is sent.
            ContestmodeRTTY.Autolog()
        End If

        ' If the file cannot be read, the error is shown and nothing is sent.
        Try
            ' The file name is the text between the first and second ">", e.g. "<FILE>C:\cq.txt"
            ' reads C:\cq.txt. The file's contents then replace the whole macro and get a CR
            ' appended, and no tokens inside the file are expanded because substitution has
            ' already run.
            If InStr(Macro2, "<FILE>") Then
                Dim FileNm As String = Macro2.Split(">")(1)
                Using sr As StreamReader = File.OpenText(FileNm)
                    Macro2 = sr.ReadToEnd
                End Using
                Macro2 = Macro2 & vbCr
            End If
        Catch ex As Exception
            'display error message
            MessageBox.Show(ex.Message + ex.StackTrace.ToString(), "IO Exception", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End Try
        ' SentF1 records whether the last macro sent came from slot 1, the slot that the AutoCQ
        ' timer also fires.
        If num = 1 Then SentF1 = True Else SentF1 = False
        SendMacro(Macro2)

    End Sub


    ''' <summary>
    ''' Sends the macro after any text already typed in the TX window, then empties the window.
    ''' Transmit is keyed before the first character when &lt;TX&gt; was present, and receive is
    ''' requested after the last one when &lt;RX&gt; or &lt;RXCLEAR&gt; was present.
    ''' </summary>
    Private Sub SendMacro(ByVal macro As String)

        Dim KeyVal As String = ""
        Dim i As Integer
        Dim tmp As String = ""

        If TXWindow.Text <> "" Then tmp = TXWindow.Text & macro Else tmp = macro
        TXWindow.Clear()

        If ab1 = 1 Then SetTX() : ab1 = 0

        For i = 1 To Len(tmp)
            KeyVal = Mid(tmp, i, 1)
            ' Asc converts each character to its code, which is queued in the MMVARI control one
            ' at a time.
            MMVARI.SendChar(Asc(KeyVal))
        Next i

        ' Receive is requested only after the whole text has been queued, so bReqRX lets the
        ' control finish the buffer first.
        If ab2 = 1 Then SetRX() : ab2 = 0

        TXWindow.Focus()

    End Sub

    Private Sub MainMMV_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing

        SaveWindowPosition()

    End Sub

    ''' <summary>
    ''' Keystrokes go out live only while transmitting; otherwise they just collect in TXWindow, and
    ''' SendMacro sends them ahead of the next macro.
    ''' </summary>
    Private Sub TxWindow_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TXWindow.KeyPress

        If MMVARI.bTX Then
            MMVARI.SendChar(Asc(e.KeyChar))
        End If
    End Sub
 
    Private Sub MainMMV_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        Select Case e.KeyCode
            Case Keys.Escape
                ' Escape aborts transmission and also stops the AutoCQ timer, so an aborted CQ
                ' does not restart on the next tick.
                AbortTX()
                If AutoCQ Then AutoCQTimer.Enabled = False
            ' F1 to F12 run macro slots 1 to 12, the same as a left click on the matching button.
            Case Windows.Forms.Keys.F1
                CompileMacro(1)
            Case Windows.Forms.Keys.F2
                CompileMacro(2)
            Case Windows.Forms.Keys.F3
                CompileMacro(3)
            Case Windows.Forms.Keys.F4
                CompileMacro(4)
            Case Windows.Forms.Keys.F5
                CompileMacro(5)
            Case Windows.Forms.Keys.F6
                CompileMacro(6)
            Case Windows.Forms.Keys.F7
                CompileMacro(7)
            Case Windows.Forms.Keys.F8
                CompileMacro(8)
            Case Windows.Forms.Keys.F9
                CompileMacro(9)
            Case Windows.Forms.Keys.F10
                CompileMacro(10)
            Case Windows.Forms.Keys.F11
                CompileMacro(11)
            Case Windows.Forms.Keys.F12
                CompileMacro(12)

        End Select

    End Sub

    Private Sub txtMode_TextChanged(sender As Object, e As EventArgs) Handles txtMode.TextChanged

        ' Mirrors the mode text into the log form's mode field on every change.
        NewLogSQLite.TXTMODE.Text = txtMode.Text

    End Sub

    Private Sub mnuFFTType_Click(sender As Object, e As EventArgs) Handles mnuFFTType1.Click, _
                                                                             mnuFFTType2.Click, _
                                                                             mnuFFTType3.Click, _
                                                                             mnuFFTType4.Click

        ' index stays 0 if the sender is not a menu item, which selects the first FFT type.
        Dim mnu As ToolStripMenuItem, index As Integer

        Try
            If TypeOf sender Is ToolStripMenuItem Then
                mnu = CType(sender, ToolStripMenuItem)
                index = mnu.Tag
            End If
            ' The Tag maps as follows: 0 and 1 set view type 0 and 1 with collect type 0, 2 sets
            ' view type 2 with collect type 1, and 3 sets view type 2 with collect type 2.
            Select Case index
                Case 2
                    XMMVView.wType = 2
                    MMVARI.wCollectType = 1
                Case 3
                    XMMVView.wType = 2
                    MMVARI.wCollectType = 2
                Case Else
                    XMMVView.wType = index
                    MMVARI.wCollectType = 0
            End Select

            mnuFFTType1.Checked = False
            mnuFFTType2.Checked = False
            mnuFFTType3.Checked = False
            mnuFFTType4.Checked = False
            Select Case index
                Case 0
                    mnuFFTType1.Checked = True
                Case 1
                    mnuFFTType2.Checked = True
                Case 2
                    mnuFFTType3.Checked = True
                Case 3
                    mnuFFTType4.Checked = True
            End Select

            ' The Tag index is saved, not the derived view or collect values. A Tag that cannot
            ' convert to Integer throws, and the empty Catch then leaves everything unchanged.
            SaveSettings("MMVARIPSKFFTType", index)

        Catch ex As Exception

        End Try

    End Sub

    Private Sub mnuFFTScaleType_Click(sender As Object, e As EventArgs) Handles mnuFFTScaleType0.Click, _
                                                                                mnuFFTScaleType1.Click

        Dim mnu As ToolStripMenuItem, index As Integer

        Try
            If TypeOf sender Is ToolStripMenuItem Then
                mnu = CType(sender, ToolStripMenuItem)
                index = mnu.Tag
            End If
            mnuFFTScaleType_Click(index)
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Applies scale 0 or 1 and ticks the matching menu item. Any other index changes nothing but
    ''' is still saved.
    ''' </summary>
    Private Sub mnuFFTScaleType_Click(ByVal index As Integer)

        Try

            Select Case index
                Case 0
                    MMVARI.wFFTType = 0
                    mnuFFTScaleType0.Checked = True
                    mnuFFTScaleType1.Checked = False
                Case 1
                    MMVARI.wFFTType = 1
                    mnuFFTScaleType1.Checked = True
                    mnuFFTScaleType0.Checked = False
            End Select

            SaveSettings("MMVARIFFTScale", index)
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Runs once per enabling: it sets scale 0, then applies the stored scale, and then disables
    ''' itself.
    ''' </summary>
    Private Sub MMVARIScaleTimer_Tick(sender As Object, e As EventArgs) Handles MMVARIScaleTimer.Tick
        Try
            MMVARI.wFFTType = 0
            mnuFFTScaleType_Click(Val(GetSettings("MMVARIFFTScale", 0)))
            MMVARIScaleTimer.Enabled = False
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' The view starts at the lower limit and spans upper minus lower; with the defaults that is
    ''' base 250 and width 2700 − 250 = 2450.
    ''' </summary>
    Private Sub SetDisplayWidth()

        Try
            Dim Lowspect, Upperspect, tmp1 As Integer
            Lowspect = Val(GetSettings("MMVARISpectLowerLimit", 250))
            Upperspect = Val(GetSettings("MMVARISpectUpperLimit", 2700))
            tmp1 = Upperspect - Lowspect
            XMMVView.wWidthFreq = tmp1
            XMMVView.wBaseFreq = Lowspect
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' CQWWRTTY shows call, RST, CQ zone and state/province; CQWPXRTTY shows call, RST and received
    ''' number; any other value shows all eight items.
    ''' </summary>
    Public Sub SetupContestMenus(contest As String)
        Select Case contest
            Case "CQWWRTTY"
                mnuCMCall.Visible = True
                mnuCMRSTRcvd.Visible = True
                mnuCMCQZone.Visible = True
                mnuCMState_Prov.Visible = True
                mnuCMName.Visible = False
                mnuCMITUZone.Visible = False
                mnuCMGridSquare.Visible = False
                mnuCMRcvdNr.Visible = False
            Case "CQWPXRTTY"
                mnuCMCall.Visible = True
                mnuCMRSTRcvd.Visible = True
                mnuCMCQZone.Visible = False
                mnuCMState_Prov.Visible = False
                mnuCMName.Visible = False
                mnuCMITUZone.Visible = False
                mnuCMGridSquare.Visible = False
                mnuCMRcvdNr.Visible = True
            Case Else
                mnuCMCall.Visible = True
                mnuCMRSTRcvd.Visible = True
                mnuCMCQZone.Visible = True
                mnuCMState_Prov.Visible = True
                mnuCMName.Visible = True
                mnuCMITUZone.Visible = True
                mnuCMGridSquare.Visible = True
                mnuCMRcvdNr.Visible = True
        End Select
    End Sub

    ''' <summary>
    ''' Each contest-menu handler copies the text held in Txt into a field. Call and RST go to the
    ''' contest form while it is loaded and to the log form otherwise.
    ''' </summary>
    Private Sub mnuCMCall_Click(sender As Object, e As EventArgs) Handles mnuCMCall.Click
        If ContestmodeRTTY.IsLoaded Then
            ContestmodeRTTY.txtOPCALL.Text = Txt
        Else
            NewLogSQLite.txtOPCALL.Text = Txt
        End If
    End Sub

    Private Sub mnuCMName_Click(sender As Object, e As EventArgs) Handles mnuCMName.Click
        NewLogSQLite.TXTOPNAME.Text = Txt
    End Sub

    Private Sub mnuCMRSTRcvd_Click(sender As Object, e As EventArgs) Handles mnuCMRSTRcvd.Click
        If ContestmodeRTTY.IsLoaded Then
            ContestmodeRTTY.TXTRSTRCVD.Text = Txt
        Else
            NewLogSQLite.TXTRSTRCVD.Text = Txt
        End If
    End Sub

    Private Sub mnuCMCQZone_Click(sender As Object, e As EventArgs) Handles mnuCMCQZone.Click
        ' The CQ zone goes to the contest form only when that form is loaded and its zone box is
        ' visible; otherwise it goes to the log form.
        If ContestmodeRTTY.IsLoaded And ContestmodeRTTY.TXTCQZONE.Visible Then
            ContestmodeRTTY.TXTCQZONE.Text = Txt
        Else
            NewLogSQLite.TXTCQZONE.Text = Txt
        End If
    End Sub

    Private Sub mnuCMITUZone_Click(sender As Object, e As EventArgs) Handles mnuCMITUZone.Click
        NewLogSQLite.TXTITUZONE.Text = Txt
    End Sub

    Private Sub mnuCMGridSquare_Click(sender As Object, e As EventArgs) Handles mnuCMGridSquare.Click
        NewLogSQLite.TXTGRIDSQUARE.Text = Txt
    End Sub

    Private Sub mnuCMState_Prov_Click(sender As Object, e As EventArgs) Handles mnuCMState_Prov.Click
        ' Unlike call and RST, state/province and received number are always written to the
        ' contest form, whether or not it is loaded.
        ContestmodeRTTY.TxtStateProv.Text = Txt
    End Sub

    Private Sub mnuCMRcvdNr_Click(sender As Object, e As EventArgs) Handles mnuCMRcvdNr.Click
        ContestmodeRTTY.TXTnRcved.Text = Txt
    End Sub

    Private Sub AutoCQTimer_Tick(sender As Object, e As EventArgs) Handles AutoCQTimer.Tick

        ' Ticks that arrive while transmitting are skipped, so slot 1 is fired again only between
        ' transmissions.
        If MMVARI.bTX Then Exit Sub
        CompileMacro(1)

    End Sub

    Private Sub mnuEnableAutoCQ_Click(sender As Object, e As EventArgs) Handles mnuEnableAutoCQ.Click
        Dim tmp As Boolean
        ' The menu item's checked state is toggled and saved. Enabling does not start the timer
        ' here, but disabling stops it at once and sets its interval to 1.
        tmp = Not mnuEnableAutoCQ.Checked
        If tmp = True Then
            AutoCQ = True
            SaveSettings("AutoCQEnabled", AutoCQ)
            mnuEnableAutoCQ.Checked = True
        Else
            AutoCQ = False
            SaveSettings("AutoCQEnabled", AutoCQ)
            mnuEnableAutoCQ.Checked = False
            AutoCQTimer.Enabled = False
            AutoCQTimer.Interval = 1
        End If

    End Sub

    Private Sub mnuSetAutoCQTime_Click(sender As Object, e As EventArgs) Handles mnuSetAutoCQTime.Click

        Dim strVal As String
        ' AutoCQTime is stored in milliseconds and shown in seconds; entering 30, for example,
        ' stores 30000. An empty reply, as from Cancel, leaves it unchanged.
        strVal = InputBox("Enter AutoCQ Time", "AutoCQTime", AutoCQTime / 1000)
        If strVal = "" Then
            'No change - user clicked cancel
        ElseIf strVal <> "" Then
            If IsNumeric(strVal) = True AndAlso CInt(strVal) > 0 Then
                ' CInt rounds fractions to the nearest even integer (2.5 gives 2); values above
                ' 2147483 overflow the multiplication, and 0 or less changes nothing.
                AutoCQTime = CInt(strVal) * 1000
                SaveSettings("AutoCQTime", AutoCQTime)
                AutoCQTimer.Interval = AutoCQTime
            End If
        End If

    End Sub

    Partial Friend NotInheritable Class RtfWordInfo
        ''' <summary>
        ''' These fields match the locals of GetWordUnderMouse; WordStart corresponds to its left
        ''' index j.
        ''' </summary>
        Public Rtf As RichTextBox
        Public CharIndex As Integer
        Public KeepGoing As Boolean
        Public WordColor As Color
        Public TextLength As Integer
        Public TmpBuf As String
        Public Tmp1 As String
        Public NextCr As Long
        Public WordStart As Long
    End Class

End Class
