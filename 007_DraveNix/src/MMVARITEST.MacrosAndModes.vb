' A form that runs a multi-channel PSK receiver and transmitter. It wires nine receive channels to
' their text, level, catch and frequency buffers and sets up folders and settings. A timer counts
' down to each beacon, switches the catch-list file name at UTC midnight and writes queued catch
' and partial entries to disk. Macro buttons expand placeholder tags and feed the text, one
' character at a time, through the same key-press path as typed text. PropNet_AutoID switches
' between a single-channel QSO layout and the nine-channel PropNet layout, and waterfall clicks
' set notches or the receive frequency.
Imports DraveNix.pskcoreLib
Imports System.IO
Imports DraveNix.GlobalStuff.clsGlobal
Imports Telerik.WinControls
Imports System.Runtime.InteropServices

Partial Public Class MMVARITEST
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Does nothing until appenabled is set. On each tick it steps the beacon countdown, checks for
    ''' the midnight rollover and writes out at most one entry from each queue.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles TimerUTC.Tick
        If Not appenabled Then Return
        If MySettings.ShowUTC Then
        Else
        End If
        If Enablepropnet And appenabled Then
            If Not MySettings.LurkerMode Then
                ' The countdown runs only while PropNet is on and lurker mode is off. It fires the
                ' beacon on the tick that reaches exactly 0, then keeps going negative; only below
                ' -40 is it reloaded. For example, with tmpTxInterval 4 it becomes 900 plus
                ' AdjustTxInterval().
                TXCountDown -= 1
                If TXCountDown = 0 Then
                    SendBeacon()
                Else
                    If TXCountDown < -40 Then
                        TXCountDown = 3600 / tmpTxInterval + AdjustTxInterval()
                    End If
                End If
            End If
        End If

        ' Acts only on a tick whose UTC clock reads 00:00:01. Hour, minute and second come from
        ' three separate reads of UtcNow.
        If Date.UtcNow.Hour = 0 And Date.UtcNow.Minute = 0 And Date.UtcNow.Second = 1 Then
            ' Cuts off any earlier "SummaryList..." suffix so that dates do not pile up in the
            ' name. The new name is the prefix plus "SummaryList", a month abbreviation, a
            ' two-digit day, a four-digit year and ".bin".
            If CatchListFileName.Contains("SummaryList") Then CatchListFileName = CatchListFileName.Substring(0, CatchListFileName.IndexOf("SummaryList"))
            CatchListFileName = CatchListFileName & "SummaryList" & Date.UtcNow.ToString("MMMddyyyy") & ".bin"
            CatchList.Clear()
        End If

        ' Only one entry is dequeued per tick, so a backlog of five catches takes five ticks to
        ' reach the CatchList file.
        If CatchQueue.Count > 0 Then
            Dim tgt As String = UserDir & MySettings.UserConfigFileName & "\CatchList"
            AppendToFile(tgt, CatchQueue.Dequeue)
        End If
        If PartialQueue.Count > 0 Then
            Dim tgt As String = UserDir & MySettings.UserConfigFileName & "\PartialList"
            AppendToFile(tgt, PartialQueue.Dequeue)
        End If
        ' Forces a full garbage collection on every tick.
        GC.Collect()
    End Sub

    Private Sub lblmode_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles lblMode.DoubleClick
        lblMode.Visible = False
    End Sub

    Private Sub cboRadioModes_SelectionChangeCommitted(ByVal sender As Object, ByVal e As EventArgs)
        lblMode.Visible = True
    End Sub

    Public Sub New()
        InitializeComponent()
        AddHandler Application.ThreadException, AddressOf handler.Application_ThreadException

        ' The folder that holds UserDir (the common application data folder).
        Dim dataDir As String = IO.Path.GetDirectoryName(UserDir.TrimEnd(IO.Path.DirectorySeparatorChar))
        ' The parent folder must exist before a folder can be moved or created inside it.
        If Not IO.Directory.Exists(dataDir) Then IO.Directory.CreateDirectory(dataDir)

        ' The old UserDir1 folder is moved only while UserDir is still absent. Directory.Move
        ' needs the destination not to exist, and this way existing data in UserDir is never
        ' overwritten.
        If IO.Directory.Exists(UserDir1) And Not IO.Directory.Exists(UserDir) Then IO.Directory.Move(UserDir1, UserDir)
        If Not IO.Directory.Exists(UserDir) Then IO.Directory.CreateDirectory(UserDir)

        ' The first command-line argument names the settings profile to load. With no arguments
        ' the "Band1" profile is used.
        If My.Application.CommandLineArgs.Count > 0 Then
            MySettings = New tsetting(My.Application.CommandLineArgs.Item(0))
        Else
            MySettings = New tsetting("Band1")
        End If
        ' Reading Handle forces the window handle to be created inside the constructor.
        gwHandle = Me.Handle
        ' Slot c of each array is bound to channel c of MultiTred. PropNet_AutoID later points
        ' RXBuffer(0) and MMLevel(0) at other controls when it leaves PropNet mode.
        FreqBuffer(0) = MultiTred.freq0
        FreqBuffer(1) = MultiTred.freq1
        FreqBuffer(2) = MultiTred.freq2
        FreqBuffer(3) = MultiTred.freq3
        FreqBuffer(4) = MultiTred.freq4
        FreqBuffer(5) = MultiTred.freq5
        FreqBuffer(6) = MultiTred.freq6
        FreqBuffer(7) = MultiTred.freq7
        FreqBuffer(8) = MultiTred.freq8

        RXBuffer(0) = MultiTred.RxBuf0
        RXBuffer(1) = MultiTred.RxBuf1
        RXBuffer(2) = MultiTred.RxBuf2
        RXBuffer(3) = MultiTred.RxBuf3
        RXBuffer(4) = MultiTred.RxBuf4
        RXBuffer(5) = MultiTred.RxBuf5
        RXBuffer(6) = MultiTred.RxBuf6
        RXBuffer(7) = MultiTred.RxBuf7
        RXBuffer(8) = MultiTred.RxBuf8

        MMLevel(0) = MultiTred.smeter0
        MMLevel(1) = MultiTred.smeter1
        MMLevel(2) = MultiTred.smeter2
        MMLevel(3) = MultiTred.smeter3
        MMLevel(4) = MultiTred.smeter4
        MMLevel(5) = MultiTred.smeter5
        MMLevel(6) = MultiTred.smeter6
        MMLevel(7) = MultiTred.smeter7
        MMLevel(8) = MultiTred.smeter8

        CatchBuffer(0) = MultiTred.catch0
        CatchBuffer(1) = MultiTred.catch1
        CatchBuffer(2) = MultiTred.catch2
        CatchBuffer(3) = MultiTred.catch3
        CatchBuffer(4) = MultiTred.catch4
        CatchBuffer(5) = MultiTred.catch5
        CatchBuffer(6) = MultiTred.catch6
        CatchBuffer(7) = MultiTred.catch7
        CatchBuffer(8) = MultiTred.catch8

        ' Ten buttons take their macro number from Tag plus MySettings.MacroIndex.
        MacroButtons(0) = btnMacro0
        MacroButtons(1) = btnMacro1
        MacroButtons(2) = btnMacro2
        MacroButtons(3) = btnMacro3
        MacroButtons(4) = btnMacro4
        MacroButtons(5) = btnMacro5
        MacroButtons(6) = btnMacro6
        MacroButtons(7) = btnMacro7
        MacroButtons(8) = btnMacro8
        MacroButtons(9) = btnMacro9

        ' One notch object per receive channel, indexed like the buffers above.
        For c As Integer = 0 To 8
            Notches(c) = New clsNotch()
        Next

        ' Gives the waterfall a black starting image. Clone is needed because b is disposed when
        ' the Using block ends.
        Using b As New Bitmap(waterfall.Width, waterfall.Height)
            Using g As Graphics = Graphics.FromImage(b)
                g.Clear(Color.Black)
                waterfall.Image = b.Clone
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Brings the form back from the tray icon and hides the icon.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripMenuItem1.Click
        Me.Show()
        Me.WindowState = FormWindowState.Normal
        NotifyIcon1.Visible = False
    End Sub
    ''' <summary>
    ''' Restores the window before closing, so the close runs from a normal visible form.
    ''' </summary>
    Private Sub ToolStripMenuItem2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripMenuItem2.Click
        Me.Show()
        Me.WindowState = FormWindowState.Normal
        NotifyIcon1.Visible = False
        Me.Close()
    End Sub

    ''' <summary>
    ''' With state False it uses the single-channel QSO layout: channels 1 to 8 are off, channel 0
    ''' writes to rtfText and smeter9, and the TX frequency can be locked to it. With state True,
    ''' channels 1 to 8 come back on and channel 0 is bound to MultiTred again.
    ''' </summary>
    Private Sub PropNet_AutoID(ByVal state As Boolean)
        ModeToolStripMenuItem.Visible = Not state
        If Not state Then
            'Disable rx channels for inactive radios
            For c As Integer = 1 To 8
                Call fnEnableRXChannel(c, 0) 'Disable
            Next
            fnSetSquelchThreshold(MySettings.Squelch(0), MySettings.SquelchResponse, 0)
            NotifyIcon1.Text = "PskJALNEREL - BY CALNELIO "
            Me.Text = "PskJALNEREL - BY CALNELIO "
            RXBuffer(0) = rtfText
            MMLevel(0) = smeter9

            mnuLockTX.Visible = True
            ' When locked, TX follows the channel 0 receive frequency held in FreqArray(0).
            If lockTXRX Then
                txfrequency = FreqArray(0)
            End If
            fnSetTXFrequency(txfrequency)
            ' In this mode channel 0 gets an AFC limit of 300. In PropNet mode channels 1 to 8 get
            ' 100 each.
            fnSetAFCLimit(300, 0)
            btnQSO.Text = "RX Mode"
            pnlDisplay.Visible = True
            Timer_SigLvel.Enabled = False

        Else


            For c As Integer = 1 To 8
                Call fnEnableRXChannel(c, 1) 'Enable
                fnSetAFCLimit(100, c)
                fnSetSquelchThreshold(MySettings.Squelch(c), MySettings.SquelchResponse, c)
            Next

            NotifyIcon1.Text = "PskJALNEREL - " & tband(MySettings.Band) & " " & tband1(MySettings.Band)
            DoPskOSHStatus()

            RXBuffer(0) = MultiTred.RxBuf0
            MMLevel(0) = MultiTred.smeter0
            mnuLockTX.Visible = False
            ' Calling the mode handler with the PSK31 item resets the menu checks and sets channel
            ' 0 to that item's mode, just as a menu click would. The handler never reads e, so
            ' passing Nothing is harmless.
            PSK31ToolStripMenuItem_Click(PSK31ToolStripMenuItem, Nothing)
            btnQSO.Text = "QSO Mode"
            txfrequency = MySettings.TXFreq
            pnlDisplay.Visible = Not MySettings.HideWaterfall
            SelfId()
            Timer_SigLvel.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Flips the PropNet flag and rebuilds the layout to match.
    ''' </summary>
    Private Sub DisablePropnetToolStripMenuItem_Click(sender As Object, e As EventArgs)
        Enablepropnet = Not Enablepropnet
        PropNet_AutoID(Enablepropnet)
    End Sub

    Private Sub waterfall_MouseUp(sender As Object, e As MouseEventArgs) Handles waterfall.MouseUp, scalebox.MouseUp
        ' Scales the click X position to Hz across the control's width. For example, X 300 on a
        ' control 600 wide with wfBandWidth 3000 gives 1500 Hz. The division gives a Double, which
        ' is rounded into the Integer.
        Dim freq As Integer = (e.Location.X * wfBandWidth) / sender.Width
        ' Picks the channel whose notch is read and edited.
        Dim ch As Integer = GetChannel(freq)
        Dim currentWidth As Integer = Notches(ch).WidthFreq
        If e.Button = MouseButtons.Left And ((ModifierKeys And Keys.Shift) <> 0) Then   'Shift pressed, process notches
            Dim a As String = "A notch will be set at " & freq.ToString & " Hz.  Select a width for this notch, 0 to disable"
            ' InputBox returns an empty string on Cancel; IsNumeric then fails and the notch is
            ' left as it was.
            Dim s As String = InputBox(a, "Notches", currentWidth.ToString)
            If IsNumeric(s) Then
                currentWidth = s
                ' A width of 0 turns the notch off but keeps its old centre.
                If currentWidth = 0 Then
                    Notches(ch).Enabled = False
                Else
                    Notches(ch).CenterFreq = freq
                    Notches(ch).WidthFreq = currentWidth
                    Notches(ch).Enabled = True
                    ' Retunes channel ch to 500 Hz.
                    fnSetRXFrequency(500, MySettings.AFCWidth, ch)
                    'Do not stay at same place where we set a notch, move away.
                End If
            End If
        ElseIf e.Button = MouseButtons.Left And Not Enablepropnet And ((ModifierKeys And Keys.Shift) = 0) Then 'Shift not pressed, change rx frequency
            fnSetRXFrequency(freq, MySettings.AFCWidth, 0)
            FreqArray(0) = freq
            If lockTXRX Then txfrequency = freq
            fnSetTXFrequency(txfrequency)
        ElseIf e.Button = MouseButtons.Right Then
            ' A right click flips the waterfall paint style.
            WaterfallPaintType = Not WaterfallPaintType
        End If
    End Sub

    Private Sub btnMacro0_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles btnMacro0.MouseUp, btnMacro1.MouseUp, btnMacro2.MouseUp, btnMacro3.MouseUp, btnMacro4.MouseUp, btnMacro5.MouseUp, btnMacro6.MouseUp, btnMacro7.MouseUp, btnMacro8.MouseUp, btnMacro9.MouseUp
        ' The bank offset turns the button tag into a macro index. For example, tag 3 in bank 10
        ' is macro 13. A right click edits the macro; any other button sends it.
        Dim macroNum As Integer = CInt(sender.Tag) + MySettings.MacroIndex
        If e.Button = MouseButtons.Right Then
            MacroEditor.ButtonTag = macroNum
            MacroEditor.MacroText = MySettings.MacroText(macroNum)
            MacroEditor.ButtonText = MySettings.MacroId(macroNum)
            If MacroEditor.ShowDialog = DialogResult.OK Then
                ' After OK the caption is read back from MySettings.MacroId.
                sender.Text = MySettings.MacroId(macroNum)
            End If
        Else
            CompileMacro(macroNum)
            TextBoxEx2.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Expands tags in a stored macro and sends it. Indexes past the end of MacroText, and empty
    ''' macros, send nothing.
    ''' </summary>
    Private Sub CompileMacro(ByVal num As Integer)
        If (num < MySettings.MacroText.Length) Then
            Dim macro As String = MySettings.MacroText(num)
            If macro = "" Then Exit Sub
            ' Switches to transmit before any text is fed, so the characters go out over the air.
            If InStr(macro, "<TX>") Then TXRX(True, MySettings.TXFreq) 'Switch to TX before sending the macro.

            ' No tag here is a substring of another: "<RST>" needs "<" right before R, so it
            ' cannot match inside "<MYRST>". That means the order of these replacements does not
            ' change the result.
            macro = Replace(macro, "<MYCALL>", MySettings.Callsign)
            macro = Replace(macro, "<MYNAME>", MySettings.FirstName)
            macro = Replace(macro, "<MYQTH>", MySettings.QTH)
            macro = Replace(macro, "<MYCOUNTY>", MySettings.County)
            macro = Replace(macro, "<MYGRID>", MySettings.Grid)
            macro = Replace(macro, "<MYTENTEN>", MySettings.TenTen)
            macro = Replace(macro, "<MYVP>", MySettings.VP)
            macro = Replace(macro, "<MYEPC>", MySettings.EPC)
            macro = Replace(macro, "<MY070>", MySettings.P070)
            macro = Replace(macro, "<MYEMAIL>", MySettings.Email)
            macro = Replace(macro, "<MYWEB>", MySettings.WebSite)
            macro = Replace(macro, "<EOL>", vbLf)
            macro = Replace(macro, "<LF>", vbLf)
            ' Control codes 3, 4 and 5 stand in for tags that SendMacro acts on as it feeds each
            ' character.
            macro = Replace(macro, "<RX>", Chr(3)) 'TurnRX
            macro = Replace(macro, "<RXCLEAR>", Chr(4)) 'Clear and Turn Rx 
            ' "<DATETIME>" gives local time, while "<DATETIME_UTC>" copies the log form's UTC
            ' label.
            macro = Replace(macro, "<DATETIME>", Date.Now.ToString)
            macro = Replace(macro, "<DATETIME_UTC>", NewLogSQLite.LblUTC.Text)
            macro = Replace(macro, "<TX>", "") 'Send a textual tx is not needed
            macro = Replace(macro, "<CWID>", Chr(5)) 'Turn on CWID for next transmission
            macro = Replace(macro, "<CALL>", NewLogSQLite.txtOPCALL.Text)
            macro = Replace(macro, "<NAME>", NewLogSQLite.TXTOPNAME.Text)
            macro = Replace(macro, "<RST>", NewLogSQLite.TXTRSTSENT.Text)
            macro = Replace(macro, "<MYRST>", NewLogSQLite.TXTRSTRCVD.Text)
            Try
                ' The path is the text after the first ">". For example, "<FILE>notes.txt" splits
                ' into "<FILE" and "notes.txt". The whole macro is then replaced by the file's
                ' contents plus a CR, so any other text in the macro is dropped.
                If InStr(macro, "<FILE>") Then 'We need to send the file content as msg body
                    Dim fname As String = macro.Split(">"c)(1)
                    Using sr As StreamReader = IO.File.OpenText(fname)
                        macro = sr.ReadToEnd & vbCr
                    End Using
                End If

            Catch ex As Exception
                ' On a read error the message and stack trace are shown and nothing is sent.
                MessageBox.Show(ex.Message & ex.StackTrace.ToString, "IO Exception", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End Try
            SendMacro(macro.ToCharArray)
        End If
    End Sub

    Private Sub RadioButton1_Click(sender As Object, e As EventArgs) Handles RadioButton1.Click
        If Not appenabled Then Exit Sub
        ' Banks start at 0, 10 and 20. Each handler relabels all ten buttons from its slice of
        ' MacroId.
        MySettings.MacroIndex = 0
        For c As Integer = 0 To 9
            MacroButtons(c).Text = MySettings.MacroId(c)
        Next
    End Sub

    Private Sub RadioButton2_Click(sender As Object, e As EventArgs) Handles RadioButton2.Click
        If Not appenabled Then Exit Sub
        MySettings.MacroIndex = 10
        For c As Integer = 0 To 9
            MacroButtons(c).Text = MySettings.MacroId(c + 10)
        Next
    End Sub

    Private Sub RadioButton3_Click(sender As Object, e As EventArgs) Handles RadioButton3.Click
        If Not appenabled Then Exit Sub
        MySettings.MacroIndex = 20
        For c As Integer = 0 To 9
            MacroButtons(c).Text = MySettings.MacroId(c + 20)
        Next

    End Sub

    Private Sub SendMacro(ByVal macro As Char())
        ' Characters above code 255 are skipped. Each one is sent through the key-press handler
        ' first, and only then are codes 3, 4 and 5 acted on, so the control code itself also
        ' reaches fnSendTXCharacter.
        Dim bytedata As Byte
        For Each c As Char In macro
            If AscW(c) > 255 Then Continue For
            bytedata = AscW(c)
            ' Each character goes through TextBoxEx2_KeyPress, which passes it on to the
            ' transmitter (a WM_CHAR posted to the box did the same on Windows).
            TextBoxEx2_KeyPress(TextBoxEx2, New KeyPressEventArgs(ChrW(bytedata)))

            Select Case bytedata
                Case 3 'Turn on RX
                    TXRX(False, MySettings.TXFreq)
                ' Code 4 clears the typing box and then returns to receive.
                Case 4 'Clear Screen
                    TextBoxEx2.Clear()
                    TXRX(False, MySettings.TXFreq)
                Case 5 'Cwid code
                    fnSendTXCharacter(2, 1)
            End Select
        Next
    End Sub

    Private Sub TextBoxEx2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBoxEx2.KeyPress
        ' Asc maps the character to its ANSI byte. The second argument is 0 for text; the CWID
        ' paths pass 1.
        Dim c As Byte = Asc(e.KeyChar)
        fnSendTXCharacter(c, 0)
    End Sub

    Private Sub TXIdleTonesTuneToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TXIdleTonesTuneToolStripMenuItem.Click
        fnStartTX(3)
    End Sub

    Private Sub SendCWIDToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SendCWIDToolStripMenuItem.Click
        ' Starts transmitting if needed, queues the CWID with flag 1, then stops TX.
        If Not Transmitting Then TXRX(True, MySettings.TXFreq)
        fnSendTXCharacter(2, 1) 'Flag it as cwid transmission
        fnStopTX()
    End Sub

    Private Sub TXPropnetIDToolStripMenuItem_Click(sender As Object, e As EventArgs)
        SendBeacon()
    End Sub

    Private Sub mnuLockTX_Click(sender As Object, e As EventArgs) Handles mnuLockTX.Click
        ' Toggles TX/RX lock. When turning it on, TX moves to the channel 0 frequency right away.
        lockTXRX = Not lockTXRX
        mnuLockTX.Checked = lockTXRX
        If lockTXRX Then txfrequency = FreqArray(0)
        fnSetTXFrequency(txfrequency)
    End Sub

    ''' <summary>
    ''' Maps a frequency in MHz to a band index through band. It returns True only when that index
    ''' changes. A frequency in no range, such as 0.145, leaves band as it was and returns False.
    ''' For example, 14.07 gives 13. The 0.5–0.6 range includes 0.6.
    ''' </summary>
    Private Function GetBand(ByVal freq As Single, ByRef band As Integer) As Boolean
        Dim b As Integer = band
        If freq >= 0.13 And freq < 0.14 Then
            band = 0 'LW
        ElseIf freq >= 1.8 And freq < 2.0 Then
            band = 7
        ElseIf freq >= 3.5 And freq < 4.0 Then
            band = 8
        ElseIf freq >= 7.0 And freq < 7.5 Then
            band = 10
        ElseIf freq >= 10.0 And freq < 10.5 Then
            band = 11
        ElseIf freq >= 14.0 And freq < 14.5 Then
            band = 13
        ElseIf freq >= 18.0 And freq < 18.5 Then
            band = 14
        ElseIf freq >= 21.0 And freq < 21.5 Then
            band = 15
        ElseIf freq >= 24.5 And freq < 25.0 Then
            band = 16
        ElseIf freq >= 28.0 And freq < 30.0 Then
            band = 17
        ElseIf freq >= 50.0 And freq < 54.0 Then
            band = 18
        ElseIf freq >= 72.0 And freq < 75.0 Then
            band = 19
        ElseIf freq >= 144.0 And freq < 148.0 Then
            band = 20
        ElseIf freq >= 220.0 And freq < 225.0 Then
            band = 21
        ElseIf freq >= 430.0 And freq < 450.0 Then
            band = 22
        ElseIf freq >= 0.15 And freq < 0.17 Then
            band = 1
        ElseIf freq >= 0.17 And freq < 0.18 Then
            band = 2
        ElseIf freq >= 0.18 And freq < 0.19 Then
            band = 3
        ElseIf freq >= 0.3 And freq < 0.5 Then
            band = 4
        ElseIf freq >= 0.5 And freq <= 0.6 Then
            band = 5
        ElseIf freq >= 1.7 And freq < 1.8 Then
            band = 6
        ElseIf freq >= 5.0 And freq < 6.0 Then
            band = 9
        ElseIf freq >= 1200 And freq < 1300 Then
            band = 23
        ElseIf freq >= 13.0 And freq < 14.0 Then
            band = 12
        End If
        Return b <> band
    End Function
    Private Sub lblfreq_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles lblfreq.DoubleClick
        ' Double-clicking hides the label; pressing Enter in edfreq shows it again.
        lblfreq.Visible = False
    End Sub
    Private Sub edfreq_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            lblfreq.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Shared by all six mode items. It unchecks every entry, then uses the clicked item's Tag as
    ''' PSK_MODE and applies it to channel 0 only.
    ''' </summary>
    Private Sub PSK31ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PSK31ToolStripMenuItem.Click, PSK63ToolStripMenuItem.Click, QPSK31LSBToolStripMenuItem.Click, QPSK31USBToolStripMenuItem.Click, QPSK63LSBToolStripMenuItem.Click, QPSK63USBToolStripMenuItem.Click
        Dim m As ToolStripMenuItem = sender
        For Each i As ToolStripMenuItem In ModeToolStripMenuItem.DropDownItems
            i.Checked = False
        Next
        PSK_MODE = m.Tag
        fnSetRXPSKMode(PSK_MODE, 0)
        m.Checked = True

        Select Case PSK_MODE
            Case 0

            Case 1

            Case 2

            Case 8

            Case 9

            Case 10

        End Select
    End Sub

    Private Sub BtnClear_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnClear.Click

    End Sub

    ''' <summary>
    ''' Returns True when Process.Start does not throw, and False on any exception.
    ''' </summary>
    Function OpenDocument(ByVal DocName As String) As Boolean
        Try
            System.Diagnostics.Process.Start(DocName)
            OpenDocument = True
        Catch
            OpenDocument = False
        End Try
    End Function
End Class
