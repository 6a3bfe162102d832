' Reads saved waterfall settings into the MMVARI sound control and the XMMVView display, then
' starts both. After that, each OnDrawFFT or OnDrawWave event redraws the view through the handle
' copied during that load. Moving the mouse over RXWindow finds the word under the cursor, cleans
' it and keeps it in the form-level Txt field. A later mouse-up reads Txt, so a click only acts on
' the word found by the last mouse move. A left click sends that word to a callsign, state, zone
' or serial field on the contest or log form, and a right click opens the context menu. The class
' also saves and restores the window position, and CompileMacro turns a macro template into text
' by replacing its tags.
Partial Public Class ComPortCWw
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' MMVARI is kept inactive while it is set up and is switched on only at the end. Any exception
    ''' is only printed to debug output, and if it happens before the last step, bActive stays False
    ''' and the waterfall never starts.
    ''' </summary>
    Public Sub LoadWaterfallSettings()
        Try
            MMVARI.bActive = False
            SndCardnum = GetSettings("WaterfallSoundCardNum", "0")
            SndCardnum = Replace(SndCardnum, "", "")
            MMVARI.strSoundID = SndCardnum
            ' Val turns a missing or non-numeric stored value into 0, so bad settings fall back to
            ' channel 0 instead of raising an error.
            MMVARI.wSoundCH = Val(GetSettings("WaterfallwSoundCH", "0"))

            'Load Colors 
            XMMVView.ColorWater(0) = Val(GetSettings("WaterfallColor0", "0"))
            ' Each of the twelve ColorWater entries (0 to 11) has its own key, so a missing key
            ' uses the default shown and a non-numeric value becomes 0.
            XMMVView.ColorWater(1) = Val(GetSettings("WaterfallColor1", "16776960"))
            XMMVView.ColorWater(2) = Val(GetSettings("WaterfallColor2", "16777215")) ' = 0FFFFFF
            XMMVView.ColorWater(3) = Val(GetSettings("WaterfallColor3", "255"))
            XMMVView.ColorWater(4) = Val(GetSettings("WaterfallColor4", "16776960"))
            XMMVView.ColorWater(5) = Val(GetSettings("WaterfallColor5", "16711680"))
            XMMVView.ColorWater(6) = Val(GetSettings("WaterfallColor6", "65535"))
            XMMVView.ColorWater(7) = Val(GetSettings("WaterfallColor7", "33023"))
            XMMVView.ColorWater(8) = Val(GetSettings("WaterfallColor8", "8388863"))
            XMMVView.ColorWater(9) = Val(GetSettings("WaterfallColor9", "255"))
            XMMVView.ColorWater(10) = Val(GetSettings("WaterfallColor10", "255"))
            XMMVView.ColorWater(11) = Val(GetSettings("WaterfallColor11", "255"))
            For i As Integer = 0 To 5
                ' The FFT colours use keys WaterfallColor12 to WaterfallColor17, continuing the
                ' numbering after the waterfall colours.
                XMMVView.ColorFFT(0) = Val(GetSettings("WaterfallColor12", "0")) '     = 0000000
                XMMVView.ColorFFT(1) = Val(GetSettings("WaterfallColor13", "65280")) '  = 0FF00
                XMMVView.ColorFFT(2) = Val(GetSettings("WaterfallColor14", "16777215")) '   = 0FFFFFF
                XMMVView.ColorFFT(3) = Val(GetSettings("WaterfallColor15", "8421504")) ' = 0808080
                XMMVView.ColorFFT(4) = Val(GetSettings("WaterfallColor16", "16776960"))
                XMMVView.ColorFFT(5) = Val(GetSettings("WaterfallColor17", "16711680"))
            Next

            'Settings
            Dim s As String = GetSettings("WaterfallWaterLevelSettings", "A10A60A134A192A220A240")
            Dim a() As String
            ' The stored string starts with "A", so a(0) is empty and the six levels are in a(1)
            ' to a(6). For example, the default gives a = {"", "10", "60", "134", "192", "220",
            ' "240"}, so wWaterLevel(0)=10 and wWaterLevel(5)=240. A stored string with fewer
            ' parts throws here, and the outer Catch then skips the rest of the setup.
            a = Split(s, "A")
            XMMVView.wWaterLevel(0) = a(1)
            XMMVView.wWaterLevel(1) = a(2)
            XMMVView.wWaterLevel(2) = a(3)
            XMMVView.wWaterLevel(3) = a(4)
            XMMVView.wWaterLevel(4) = a(5)
            XMMVView.wWaterLevel(5) = a(6)

            ' Both draw handlers pass g_dwHandle to XMMVView, so they depend on this copy being
            ' made before drawing starts.
            g_dwHandle = MMVARI.dwHandle

            XMMVView.bHighQuality = True

            XMMVView.wWidthFreq = 3000
            ' The receive carrier is set to 1500, which is half of the 3000 Hz width shown.
            MMVARI.wRxCarrier(0) = 1500

            XMMVView.bShowSubChannelMarkers = False
            XMMVView.bWindowsMouseEvent = False
            XMMVView.bAttachMouse = False

            XMMVView.wCursorFreq = 0

            ' Type 0 is only the starting value; the first WaterfallTimer tick replaces it with
            ' the saved WaterfallType.
            XMMVView.wType = 0

            XMMVView.ClearWater()
            MMVARI.wCollectType = 0

            'Start display wave
            WaterfallTimer.Enabled = True
            XMMVView.Enabled = True
            ' Activating last means no draw events arrive before every property above has been
            ' set.
            MMVARI.bActive = True
        Catch ex As Exception
            Debug.Print(ex.Message & " - " & ex.StackTrace)
        End Try
    End Sub
    ''' <summary>
    ''' Both handlers redraw only the area they are named for and use the handle copied by
    ''' LoadWaterfallSettings.
    ''' </summary>
    Private Sub MMVARI_OnDrawFFT(ByVal sender As Object, ByVal e As AxMMVARILib._DMMVARIEvents_OnDrawFFTEvent) Handles MMVARI.OnDrawFFT
        XMMVView.Draw(g_dwHandle)
    End Sub
    Private Sub MMVARI_OnDrawWave(ByVal sender As Object, ByVal e As AxMMVARILib._DMMVARIEvents_OnDrawWaveEvent) Handles MMVARI.OnDrawWave
        XMMVView.DrawWave(g_dwHandle)
    End Sub
    ''' <summary>
    ''' Both menu choices also store the type, and WaterfallTimer_Tick later reads that stored value
    ''' back.
    ''' </summary>
    Private Sub mnuWaterfallType0_Click(sender As Object, e As EventArgs) Handles mnuWaterfallType0.Click
        XMMVView.wType = 0
        MMVARI.wCollectType = 0

        SaveSettings("WaterfallType", "0")
    End Sub
    Private Sub mnuWaterfallType1_Click(sender As Object, e As EventArgs) Handles mnuWaterfallType1.Click

        XMMVView.wType = 1
        MMVARI.wCollectType = 0

        SaveSettings("WaterfallType", "1")
    End Sub
    ''' <summary>
    ''' The timer turns itself off on its first tick, so the saved type is applied only once after
    ''' each load.
    ''' </summary>
    Private Sub WaterfallTimer_Tick(sender As Object, e As EventArgs) Handles WaterfallTimer.Tick
        'draw on timer
        XMMVView.wType = GetSettings("WaterfallType", "1")
        MMVARI.wCollectType = 0
        WaterfallTimer.Enabled = False
    End Sub

    ''' <summary>
    ''' Each listed RMode value is a single power of two, from 2^23 to 2^30. A value outside both
    ''' lists, including a sum of two flags, leaves bLSB as it was.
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
    ''' The cleaned word is kept in Txt for RXWindow_MouseUp and also shown as the tooltip.
    ''' </summary>
    Private Sub RXWindow_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles RXWindow.MouseMove
        Dim RTF As RichTextBox
        Dim sBuf(24) As String
        Dim T As String = ""
        Dim i As Integer
        Dim TabId As Short
        Dim Pnt As System.Drawing.Point
        Pnt = New System.Drawing.Point

        Try
            ' While Loading is set, Txt keeps its old value, so a click during loading acts on the
            ' previous word.
            If Loading Then Exit Sub
            If TypeOf sender Is RichTextBox Then
                RTF = sender
                TabId = RTF.Tag
            End If


            Pnt.X = e.X
            Pnt.Y = e.Y

            Me.Cursor = Cursors.Arrow

            ' Trim turns a Nothing result from GetWordUnderMouse into "", so the replacements
            ' below always get a string.
            Txt = Trim(GetWordUnderMouse(RXWindow, e.X, e.Y))

            Txt = Replace(Txt, vbCrLf, "")
            Txt = Replace(Txt, vbLf, "")
            Txt = Replace(Txt, """", "")
            ' ASCII 36 to 44 covers $ % & ' ( ) * + and the comma, so these are removed from
            ' anywhere in the word.
            For i = 36 To 44
                Txt = Replace(Txt, Chr(i), "")
            Next i
            Txt = Replace(Txt, ".", "")

            ToolTip1.SetToolTip(RXWindow, Txt)

            Me.Cursor = Cursors.Arrow
        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' The click uses the word found by the last MouseMove, in upper case. Both buttons do nothing
    ''' when that word is empty, so the right-click menu only opens over a word.
    ''' </summary>
    Private Sub RXWindow_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles RXWindow.MouseUp
        Dim RTF As RichTextBox
        Dim TxtUpperCase As String
        Dim TabId As Integer
        Dim TxtLowerCase As String
        Dim IsCallsignInLog As Boolean = False

        Try
            If Loading Then Exit Sub
            TxtUpperCase = UCase(Txt)

            If TypeOf sender Is RichTextBox Then
                RTF = sender
                TabId = RTF.Tag
            End If

            Me.Focus()
            Me.Cursor = Cursors.Arrow

            If e.Button = Windows.Forms.MouseButtons.Right Then
            End If

            If Len(TxtUpperCase) > 0 Then
                Select Case e.Button
                    Case Windows.Forms.MouseButtons.Left

                        ' The tests run in order (callsign, state or province, CQ zone, then
                        ' number), and only the first match is used. A token accepted as a
                        ' callsign is never tried as a zone.
                        If IsValidCall(TxtUpperCase) Then
                            If ContestmodeRTTY.IsLoaded Then
                                ContestmodeRTTY.txtOPCALL.Text = TxtUpperCase
                            Else
                                NewLogSQLite.txtOPCALL.Text = TxtUpperCase
                            End If

                        Else
                            If IsStateorProv(TxtUpperCase) Then
                                If ContestmodeRTTY.IsLoaded Then
                                    ContestmodeRTTY.TxtStateProv.Text = TxtUpperCase
                                Else
                                End If

                            Else
                                If isValidCQZone(TxtUpperCase) Then
                                    ' In contest mode, a zone goes to TXTCQZONE when that box is
                                    ' visible and otherwise to the received-number box. Without
                                    ' the contest form, it goes to the log form.
                                    If ContestmodeRTTY.IsLoaded And ContestmodeRTTY.TXTCQZONE.Visible Then
                                        ContestmodeRTTY.TXTCQZONE.Text = TxtUpperCase
                                    ElseIf ContestmodeRTTY.IsLoaded And Not ContestmodeRTTY.TXTCQZONE.Visible Then
                                        ContestmodeRTTY.TXTnRcved.Text = TxtUpperCase
                                    Else
                                        NewLogSQLite.TXTCQZONE.Text = TxtUpperCase
                                    End If

                                Else
                                    ' Numbers longer than two digits are only used in contest mode
                                    ' with the zone box hidden; in every other case they are
                                    ' ignored.
                                    If IsNumeric(TxtUpperCase) And Len(TxtUpperCase) > 2 Then
                                        If ContestmodeRTTY.IsLoaded And Not ContestmodeRTTY.TXTCQZONE.Visible Then
                                            ContestmodeRTTY.TXTnRcved.Text = TxtUpperCase
                                        Else

                                        End If

                                    Else
                                    End If

                                End If
                            End If
                        End If

                    Case Windows.Forms.MouseButtons.Right
                        mnuRXWindowRtClick.Show(RXWindow, New Point(e.X, e.Y))

                End Select
            End If

        Catch ex As Exception

        End Try

    End Sub
    

    ''' <summary>
    ''' Expands outward from the character under the point until it reaches a space, CR, LF,
    ''' parenthesis, comma or period. IsCoHarparsNow is never set to True, so "/" is not a delimiter
    ''' and "AB/CD" comes back whole.
    ''' </summary>
    Public Function GetWordUnderMouse(ByRef Rtf As RichTextBox, X As Integer, Y As Integer) As String
        Dim TextLength As Integer
        Dim Pnt As System.Drawing.Point
        Dim RV As String
        Dim i, SpaceIndex As Integer
        Dim FullText As String
        Dim C As String
        Dim EndIndex, BeginIndex, z As Long
        Dim IsCoHarparsNow As Boolean = False

        Pnt = New System.Drawing.Point
        Pnt.X = X
        Pnt.Y = Y

        RV = Nothing

        With Rtf

            If .Text Is Nothing Then

                RV = ""
            Else

                TextLength = Len(.Text)
                FullText = Rtf.Text
                ' GetCharIndexFromPosition gives a 0-based index, while Mid is 1-based, which is
                ' why the code below uses i + 1.
                i = Rtf.GetCharIndexFromPosition(Pnt)
                ' Pointing at a line break returns "" at once. At index 0 this check is skipped.
                If i > 0 Then
                    If Mid(.Text, i + 1, 1) = vbLf Or Mid(.Text, i + 1, 1) = vbCr Then
                        RV = ""
                        GoTo External_Exit
                    End If
                End If
                If i >= 0 Then

                    ' Trace for "CQ DE AB" with the mouse on E (i=4): the backward scan reads E
                    ' and D, then stops at the space at position 3, so BeginIndex becomes 4. The
                    ' forward scan stops at the space at position 6, so EndIndex becomes 5, and
                    ' Mid gives "DE".
                    For BeginIndex = i + 1 To 1 Step -1
                        C = Mid$(Rtf.Text, BeginIndex, 1)
                        Select Case IsCoHarparsNow
                            Case True
                                Select Case C
                                    Case " ", vbCr, vbLf, "(", ")", ",", ".", "/"
                                        Exit For
                                End Select
                            Case Else
                                Select Case C
                                    Case " ", vbCr, vbLf, "(", ")", ",", "."
                                        Exit For
                                End Select
                        End Select


                    Next BeginIndex
                    ' If no delimiter is found, the loop leaves BeginIndex at 0. This step and the
                    ' increment after it then start the word at position 1.
                    If BeginIndex <= 1 Then
                        BeginIndex = 0
                    End If
                    BeginIndex += 1

                    For EndIndex = i + 1 To TextLength
                        C = Mid$(FullText, EndIndex, 1)
                        Select Case IsCoHarparsNow
                            Case True
                                Select Case C
                                    Case " ", vbCr, vbLf, "(", ")", ",", "/", "."
                                        Exit For
                                End Select
                            Case Else
                                Select Case C
                                    Case " ", vbCr, vbLf, "(", ")", ",", "."
                                        Exit For
                                End Select
                        End Select

                    Next EndIndex
                    ' If the forward scan finds no delimiter, it ends at TextLength + 1, so
                    ' subtracting 1 makes the word run to the last character.
                    EndIndex -= 1
                    ' When the character under the mouse is itself a delimiter, BeginIndex ends
                    ' one past EndIndex and RV stays Nothing.
                    If BeginIndex <= EndIndex Then
                        RV = Trim(Mid$(FullText, BeginIndex, EndIndex - BeginIndex + 1))
                    End If
                End If
                If Len(RV) > 0 Then
                    ScrubSelectedData(RV)
                End If
            End If
        End With


' The line-break check above jumps straight here with RV set to "".
External_Exit:
        GetWordUnderMouse = RV
    End Function

    ''' <summary>
    ''' Removes CR and LF anywhere in the text, then trims and uppercases it; for example, " ab1"
    ''' plus CRLF becomes "AB1".
    ''' </summary>
    Public Function ScrubSelectedData(ByVal sBuf As String) As String
        sBuf = Replace(sBuf, vbCr, "")
        sBuf = Replace(sBuf, vbLf, "")

        ScrubSelectedData = UCase(Trim(sBuf))

    End Function



    ''' <summary>
    ''' Val turns a non-numeric stored value into 0, while a missing key uses the default given.
    ''' </summary>
    Public Sub RestoreWindowPosition()
        Me.Top = Val(GetSettings("CWOSHTop", "195"))
        Me.Left = Val(GetSettings("CWOSHLeft", "105"))
        Me.Height = Val(GetSettings("CWOSHHeight", "355"))
        Me.Width = Val(GetSettings("CWOSHWidth", "614"))
    End Sub
    ''' <summary>
    ''' Nothing is saved while the form is hidden or minimized. Top and Left are kept only when they
    ''' are greater than 0, so a window at or past the top or left edge keeps its previous saved
    ''' value.
    ''' </summary>
    Public Sub SaveWindowPosition()
        If Me.Visible = False Then Exit Sub
        If Me.WindowState = FormWindowState.Minimized Then Exit Sub
        'Settings here
        If Me.Top > 0 Then
            SaveSettings("CWOSHTop", CStr(Me.Top))
        End If

        If Me.Left > 0 Then
            SaveSettings("CWOSHLeft", CStr(Me.Left))
        End If

        SaveSettings("CWOSHHeight", CStr(Me.Height))
        SaveSettings("CWOSHWidth", CStr(Me.Width))
    End Sub

    Private Sub ButtonMacroToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ButtonMacroToolStripMenuItem.Click
        BtnCwJALNEREL.Show()
    End Sub

    ''' <summary>
    ''' Answering No cancels the close. The position is still saved in both cases.
    ''' </summary>
    Private Sub ComPortCWw_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If MessageBox.Show("Are you sure of want close application?", "Close", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
        Else
            e.Cancel = True
        End If

        SaveWindowPosition()
    End Sub


    ''' <summary>
    ''' BtnMacroStringcw(num) is the template, and an empty template returns "". All known tags are
    ''' replaced before the &lt;FILE&gt; check, so the file name is read from already-expanded text.
    ''' </summary>
    Private Function CompileMacro(num As Integer) As String
        Dim FileStr As System.IO.StreamReader
        Dim Frm As Form
        Dim s As String = BtnMacroStringcw(num)

        If s = "" Then
            CompileMacro = ""
        Else
            s = Replace(s, "<MYCALL>", MMVARIMyCall)
            s = Replace(s, "<MYNAME>", MMVARIMyName)
            s = Replace(s, "<MYQTH>", MMVARIMyQTH)
            s = Replace(s, "<MYCOUNTY>", MMVARIMyCounty)
            s = Replace(s, "<MYGRID>", MMVARIMyGrid)
            s = Replace(s, "<MYTENTEN>", MMVARIMyTenTen)
            s = Replace(s, "<MYVP>", MMVARIMyVP)
            s = Replace(s, "<MYEPC>", MMVARIMyEPC)
            s = Replace(s, "<MY070>", MMVARIMy070)
            s = Replace(s, "<MYEMAIL>", MMVARIMyEmail)
            s = Replace(s, "<MYWEB>", MMVARIMyWeb)
            ' <CR> becomes a full CRLF pair, while a file macro below only gets a bare CR added.
            s = Replace(s, "<CR>", vbCrLf)
            s = Replace(s, "<RX>", "")
            ' <DATETIME> uses the local time in the current culture's format, while <DATETIME_UTC>
            ' copies whatever the log form's UTC label is showing.
            s = Replace(s, "<DATETIME>", DateTime.Now.ToString())
            s = Replace(s, "<DATETIME_UTC>", NewLogSQLite.LblUTC.Text)
            s = Replace(s, "<TX>", "")

            If ContestmodeRTTY.IsLoaded = True Then
                s = Replace(s, "<CALL>", ContestmodeRTTY.txtOPCALL.Text)
                s = Replace(s, "<MYnSent>", ContestmodeRTTY.TXTnSent.Text)

                'AUTOSAVE WHEN THE MACRO HOLDS <AutoLog>
                If InStr(s, "<AutoLog>") > 0 Then
                    s = Replace(s, "<AutoLog>", "")
                    ContestmodeRTTY.Autolog()
                End If

            Else
                s = Replace(s, "<CALL>", NewLogSQLite.txtOPCALL.Text)
            End If


            s = Replace(s, "<NAME>", NewLogSQLite.TXTOPNAME.Text)
            s = Replace(s, "<RST>", NewLogSQLite.TXTRSTSENT.Text)
            s = Replace(s, "<MYRST>", NewLogSQLite.TXTRSTRCVD.Text)
            s = Replace(s, "<MYCQZONE>", MyCQZone)
            s = Replace(s, "<EXCH>", SentExchange)

            Try
                If InStr(s, "<FILE>") <> 0 Then
                    Dim filename As String
                    ' The file name is the text between the first and second ">". For example,
                    ' "<FILE>macro.txt>" splits into {"<FILE", "macro.txt", ""}. Any tag still
                    ' left before <FILE> would move the name to a different index.
                    filename = s.Split(New Char() {">"c})(1)
                    FileStr = System.IO.File.OpenText(filename)
                    ' The whole macro is replaced by the file's contents plus a carriage return;
                    ' if the open fails, the message is shown and the macro comes back empty.
                    Try
                        s = FileStr.ReadToEnd
                    Finally
                        ' Finally closes the reader even when ReadToEnd throws; that exception
                        ' then reaches the outer Catch.
                        FileStr.Close()
                    End Try
                    s = s + vbCr

                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message & ex.StackTrace.ToString, "IO Exception", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return ""
            End Try
            CompileMacro = s
            Exit Function
        End If
    End Function


End Class
