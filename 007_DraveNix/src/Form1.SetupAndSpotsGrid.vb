' Loads the saved settings into the form at startup and provides the spot grid's click and
' formatting handlers, window-position persistence, sound playback, and helpers that update
' controls from other threads. Initialize fills arylstCallwatch, arylstHighlightComments,
' HighlightColor and SpecialsColorColor, which SpotsGrid_CellFormatting reads every time a cell is
' painted. Initialize calls LoadButtonMacros, and ResetGridColors re-reads the same grid colour
' keys. Typed characters gather in KeyBuffer until Enter and then go to TelnetJALNEREL. A clicked
' grid row is turned into a frequency string and sent on through the TelnetSpotClicked event.
Imports System
Imports System.IO
Imports System.Net.Sockets
Imports System.Threading.Thread
Imports System.Threading
Imports System.Math
Imports System.windows

Partial Friend Class Form1
    Inherits Form

    ''' <summary>
    ''' Every step shares one Try block, so the first failure stops all later steps and is only
    ''' logged. A colour string with fewer than three parts, or a part that is not a number from 0
    ''' to 255, makes CByte or the index throw, and everything after it keeps its previous value.
    ''' </summary>
    Private Sub Initialize()
        Dim Index As Integer
        Dim retValue As String
        Dim Connected As String
        Dim Count As Integer
        Count = 1

        Dim Ndx As Integer
        Ndx = 0

        Try

            TelnetJALNERELStayAliveCount = 0
            retValue = GetSettings2("DefaultHost", "")
            ' DefaultHost is stored as three parts joined by " - ", for example "Main - host -
            ' 23", which gives name "Main", address "host" and port "23". A value with fewer than
            ' three parts throws here and ends Initialize.
            If Len(retValue) > 0 Then
                arrWork = Split(retValue, " - ")
                HostName = arrWork(0)
                HostAddress = arrWork(1)
                HostDefaultPort = arrWork(2)
            End If

            AutoLogin = GetSettings2("AutoLogin", "False")

            NumberofSpots = GetSettings2("NumberofSpots", "200")

            Password = GetSettings2("Password", "Not Set")

            user = GetSettings2("user", "Not Set")

            ' Colour settings are decimal "R,G,B" text, so "255,255,255" gives white text and the
            ' default "0,0,0" gives a black background.
            retValue = GetSettings2("TelnetJALNERELWindowTextColor", "255,255,255")
            arrWork = Split(retValue, ",")
            ForeColorColor = Color.FromArgb(CByte(arrWork(0)), CByte(arrWork(1)), CByte(arrWork(2)))
            rtfRecievedData.ForeColor = ForeColorColor

            retValue = GetSettings2("TelnetJALNERELWindowColor", "0,0,0")
            arrWork = Split(retValue, ",")
            c = Color.FromArgb(CByte(arrWork(0)), CByte(arrWork(1)), CByte(arrWork(2)))
            rtfRecievedData.BackColor = c

            retValue = GetSettings2("GridColor1", "245,245,220")
            arrWork = Split(retValue, ",")
            c = Color.FromArgb(CByte(arrWork(0)), CByte(arrWork(1)), CByte(arrWork(2)))
            SpotsGrid.RowsDefaultCellStyle.BackColor = c

            retValue = GetSettings2("GridColor2", "128,255,128")
            arrWork = Split(retValue, ",")
            c = Color.FromArgb(CByte(arrWork(0)), CByte(arrWork(1)), CByte(arrWork(2)))
            SpotsGrid.AlternatingRowsDefaultCellStyle.BackColor = c

            retValue = GetSettings2("HighlightColor", "0,0,0")
            arrWork = Split(retValue, ",")
            c = Color.FromArgb(CByte(arrWork(0)), CByte(arrWork(1)), CByte(arrWork(2)))
            HighlightColor = c


            ' LoadButtonMacros catches its own errors, so a bad macro setting does not stop the
            ' rest of Initialize.
            Call LoadButtonMacros()

            ' Load listbox checked items
            retValue = GetSettings2("ListboxCheckedItems", "")
            ' ListboxCheckedItems is one flag per checklist entry, in list order. A value of
            ' "0,1,1" checks items 1 and 2, sets M125 and M2 to True, and sets CM70 to False. An
            ' empty setting splits into one empty element, and Val("") is 0, so only CM70 is
            ' cleared.
            arrWork = Split(retValue, ",")
            For Index = 0 To UBound(arrWork)
                If Val(arrWork(Index)) = 1 Then
                    ' The index goes straight to the checklist, so a stored list longer than the
                    ' checklist throws here. Entries past index 13 can still be checked but set no
                    ' band flag.
                    Form3.CheckedListBox1.SetItemChecked(Index, True)

                    'FP debug
                    Select Case Index
                        Case 0      ' 70CM
                            CM70 = True
                        Case 1      ' 125M
                            M125 = True
                        Case 2      ' 2M
                            M2 = True
                        Case 3      ' 6M
                            M6 = True
                        Case 4      ' 10M
                            M10 = True
                        Case 5      ' 12M
                            M12 = True
                        Case 6      ' 15M
                            M15 = True
                        Case 7      ' 17M
                            M17 = True
                        Case 8      ' 20M
                            M20 = True
                        Case 9      ' 30M
                            M30 = True
                        Case 10     ' 40M
                            M40 = True
                        Case 11      ' 60M
                            M60 = True
                        Case 12      ' 80M
                            M80 = True
                        Case 13      ' 160M
                            M160 = True
                        Case Else
                    End Select

                Else
                    ' This branch only clears the band flag. It never unchecks the listbox item.
                    Select Case Index
                        Case 0      ' 70CM
                            CM70 = False
                        Case 1      ' 125M
                            M125 = False
                        Case 2      ' 2M
                            M2 = False
                        Case 3      ' 6M
                            M6 = False
                        Case 4      ' 10M
                            M10 = False
                        Case 5      ' 12M
                            M12 = False
                        Case 6      ' 15M
                            M15 = False
                        Case 7      ' 17M
                            M17 = False
                        Case 8      ' 20M
                            M20 = False
                        Case 9      ' 30M
                            M30 = False
                        Case 10     ' 40M
                            M40 = False
                        Case 11      ' 60M
                            M60 = False
                        Case 12      ' 80M
                            M80 = False
                        Case 13      ' 160M
                            M160 = False
                        Case Else
                    End Select

                End If

            Next Index

            'Load Watchlist
            retValue = GetSettings2("WatchList", "")
            ' The watch list is comma-separated, and empty entries are skipped, so "K1,,W2X" adds
            ' two calls. arylstCallwatch is what SpotsGrid_CellFormatting matches against.
            arrWork = Split(retValue, ",")
            arylstCallwatch.Clear()
            For Index = 0 To UBound(arrWork)
                If arrWork(Index) <> "" Then
                    Form3.lstCallWatch.Items.Add(arrWork(Index))
                    arylstCallwatch.Add(arrWork(Index))
                End If
            Next Index

            ' Watch comments use the same comma format and are kept in arylstComments next to the
            ' Form3 list.
            retValue = GetSettings2("WatchComments", "")
            arrWork = Split(retValue, ",")
            arylstComments.Clear()
            For Index = 0 To UBound(arrWork)
                If arrWork(Index) <> "" Then
                    Form3.lstComments.Items.Add(arrWork(Index))
                    arylstComments.Add(arrWork(Index))
                End If
            Next Index

            'TelnetJALNERELKeywordColor
            retValue = GetSettings2("TelnetJALNERELWindowSpecialsColor", "0,0,255")
            arrWork = Split(retValue, ",")
            ' SpecialsColorColor is the text colour that SpotsGrid_CellFormatting uses for "To
            ' All" rows.
            SpecialsColorColor = Color.FromArgb(CByte(arrWork(0)), CByte(arrWork(1)), CByte(arrWork(2)))

            ' Get the direction the spots will be entered on, 1 = Top, 2= Bottom
            DirectionofSpots = Val(GetSettings2("DirectionofSpots", 1))

            ' Get the highlight comments
            retValue = GetSettings2("HighlightComments", "")
            ' These phrases are matched against spot comments (grid column 2) in
            ' SpotsGrid_CellFormatting to highlight rows.
            arrWork = Split(retValue, ",")
            arylstHighlightComments.Clear()
            For Index = 0 To UBound(arrWork)
                If arrWork(Index) <> "" Then
                    Form3.lstHighlightComments.Items.Add(arrWork(Index))
                    arylstHighlightComments.Add(arrWork(Index))
                End If
            Next Index

            ' The default sound file is Siren.wav in the application's own folder.
            WaveLocation = GetSettings2("WaveLocation", My.Application.Info.DirectoryPath & "\Siren.wav")
            Form3.txtWavfileLocation.Text = WaveLocation
            ' The wav path box and browse button are enabled only while sound playback is turned
            ' on, and the checkbox is set to match.
            PlayWaveFiles = GetSettings2("PlayWaveFiles", False)
            If PlayWaveFiles = True Then
                Form3.txtWavfileLocation.Enabled = True
                Form3.btnSearchforwav.Enabled = True
                Form3.chkPlayWavFile.Checked = True
            Else
                Form3.txtWavfileLocation.Enabled = False
                Form3.btnSearchforwav.Enabled = False
                Form3.chkPlayWavFile.Checked = False
            End If


            ' BandMapStepSize defaults to 50 when it has never been saved.
            StepSize = GetSettings2("BandMapStepSize", 50)

            ' Initialize locale information
            LocaleInfo.Initialize()

            ' Initialize the color fields
            Color1.BackColor = Color.FromArgb(CInt(Val(GetSettings("NewCountryColor", SystemColors.HotTrack.ToArgb.ToString))))
            ' Unlike the "R,G,B" settings above, these swatch keys hold one signed ARGB integer as
            ' text. The default is SystemColors.HotTrack's ARGB value, and Val followed by CInt
            ' turns the text back into that integer.
            Color2.BackColor = Color.FromArgb(CInt(Val(GetSettings("CountryBandColor", SystemColors.HotTrack.ToArgb.ToString))))
            Color3.BackColor = Color.FromArgb(CInt(Val(GetSettings("CountryModeColor", SystemColors.HotTrack.ToArgb.ToString))))
            Color4.BackColor = Color.FromArgb(CInt(Val(GetSettings("CountryBandModeColor", SystemColors.HotTrack.ToArgb.ToString))))
            Color5.BackColor = Color.FromArgb(CInt(Val(GetSettings("NewBandModeColor", SystemColors.HotTrack.ToArgb.ToString))))
            Color6.BackColor = Color.FromArgb(CInt(Val(GetSettings("NewBandColor", SystemColors.HotTrack.ToArgb.ToString))))
            Color7.BackColor = Color.FromArgb(CInt(Val(GetSettings("NewModeColor", SystemColors.HotTrack.ToArgb.ToString))))
            Color8.BackColor = Color.FromArgb(CInt(Val(GetSettings("DupeWorkedBeforeColor", SystemColors.HotTrack.ToArgb.ToString))))

            ' Determine which color functions are active
            If EnableCountryBandColoring = False Then Color2.Visible = False
            ' Only Color2–Color6 and Color8 are tied to enable flags, so Color1 and Color7 keep
            ' their current visibility here.
            If EnableCountryModeColoring = False Then Color3.Visible = False
            If EnableCountryBandModeColoring = False Then Color4.Visible = False
            If EnableStationBandModeColoring = False Then Color5.Visible = False
            If EnableStationBandColoring = False Then Color6.Visible = False
            If EnableStationModeColoring = False Then Color8.Visible = False

            ' The default for TelnetRowHighlight is "Row".
            TelnetRowHighlight = GetSettings("TelnetRowHighlight", "Row")

        Catch ex As Exception
            ' The stack trace is logged with the message so the failing settings step can be
            ' found, since the method goes on silently.
            DebugLog("TelnetForm1 -Initialize - Error !", ex.Message + vbCrLf + ex.StackTrace)
        End Try

    End Sub

    ''' <summary>
    ''' Checks if the spot frequency is numeric
    ''' </summary>
    ''' <param name="aString"></param>
    ''' <returns></returns>
    Private Function IsFreqNumeric(aString As String) As Boolean

        ' Both comma and period are removed whatever the locale, so "14,025.5" becomes "140255"
        ' and counts as numeric.
        aString = Replace(aString, ",", "")
        aString = Replace(aString, ".", "")

        Return IsNumeric(aString)
    End Function

    ''' <summary>
    ''' The trimmed input is cut at a position equal to the length of what AllButLastToken returns.
    ''' When that prefix is empty, the whole trimmed string is returned unchanged.
    ''' </summary>
    Public Function LastToken(ByVal aString As String, Optional delimiter As String = " ") As String

        Try
            Dim innerString As String
            Dim Sub_String As String
            Dim aDelimiter As String


            ' A delimiter passed explicitly as Nothing falls back to a single space, the same as
            ' the optional default.
            If IsNothing(delimiter) Then
                aDelimiter = " "
            Else
                aDelimiter = delimiter
            End If

            innerString = Trim(aString)
            ' The prefix is taken from the untrimmed input, but Mid slices the trimmed copy, so
            ' leading spaces in aString move the cut point.
            Sub_String = AllButLastToken(aString, aDelimiter)

            If Len(Sub_String) > 0 Then
                LastToken = Trim(Mid(innerString, Len(Sub_String)))
            Else
                LastToken = innerString
            End If


        Catch ex As Exception
            ' Any exception returns an empty string, so callers get "" rather than an error.
            LastToken = ""
            DebugLog("TelnetForm1 -LastToken - Error !", ex.Message + vbCrLf + ex.StackTrace)
        End Try

    End Function

    ''' <summary>
    ''' Loads the TelnetJALNEREL macros for the buttons located on the right side of the window
    ''' </summary>
    Public Sub LoadButtonMacros()

        Try
            ' Clearing first lets the method run again without adding keys "1" to "10" a second
            ' time.
            BtnMacros.Clear()
            Dim aMacro As String

            For Index As Integer = 1 To 10
                ' Settings keys are Button1 to Button10, each defaulting to "Not Set". The macro
                ' is stored under the button number as a string key.
                aMacro = GetSettings2("Button" & Index, "Not Set")
                BtnMacros.Add(CStr(Index), aMacro)

                ' Each button's tooltip shows the raw macro text, so an unset button shows "Not
                ' Set".
                Select Case Index
                    Case 1
                        ToolTips.SetToolTip(Btn1, aMacro)
                    Case 2
                        ToolTips.SetToolTip(Btn2, aMacro)
                    Case 3
                        ToolTips.SetToolTip(Btn3, aMacro)
                    Case 4
                        ToolTips.SetToolTip(Btn4, aMacro)
                    Case 5
                        ToolTips.SetToolTip(Btn5, aMacro)
                    Case 6
                        ToolTips.SetToolTip(Btn6, aMacro)
                    Case 7
                        ToolTips.SetToolTip(Btn7, aMacro)
                    Case 8
                        ToolTips.SetToolTip(Btn8, aMacro)
                    Case 9
                        ToolTips.SetToolTip(Btn9, aMacro)
                    Case 10
                        ToolTips.SetToolTip(Btn10, aMacro)
                End Select

            Next Index

        Catch ex As Exception
            DebugLog("TelnetForm1 -LoadButtonMacros - Error !", ex.Message + vbCrLf + ex.StackTrace)
        End Try

    End Sub

    Private Sub LocalToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LocalToolStripMenuItem.Click
        Dim aMsg As String

        ' Display the announcement input box
        aMsg = InputBox("Enter you announcement:", "Node Announcement")
        ' The text goes to the node prefixed with "announce ". Nothing is sent while disconnected
        ' or when the box is left empty or cancelled.
        If TelnetJALNERELConnected = True AndAlso aMsg <> "" Then TelnetJALNEREL.Send("announce " & aMsg)

    End Sub

    ''' <summary>
    ''' Plays the sound file
    ''' </summary>
    ''' <param name="fileFullPath"></param>
    ''' <returns></returns>
    Public Function PlayWav(ByVal fileFullPath As String) As Boolean
        Dim i As Integer = 0
        Try
            ' PlaySound is called with SND_FILENAME only (no async flag), so it blocks until
            ' playback ends. It returns non-zero on success.
            i = PlaySound(fileFullPath, 0&, SND_FILENAME)
        Catch
        End Try
        ' A missing file or a failed call both give False, because any exception leaves i at 0.
        Return i <> 0
    End Function

    ''' <summary>
    ''' Resets the colors of grid to the original settings
    ''' </summary>
    Public Sub ResetGridColors()

        Try
            Dim retValue As String
            Dim c As Color

            ' The grid colours are re-read from saved settings and copied to both the grid and the
            ' ClusterSetup swatches, so the two stay in step.
            retValue = GetSettings2("GridColor1", "245,245,220")
            arrWork = Split(retValue, ",")
            c = Color.FromArgb(CByte(arrWork(0)), CByte(arrWork(1)), CByte(arrWork(2)))
            SpotsGrid.RowsDefaultCellStyle.BackColor = c
            ClusterSetup.GridColor1.BackColor = c

            retValue = GetSettings2("GridColor2", "128,255,128")
            arrWork = Split(retValue, ",")
            c = Color.FromArgb(CByte(arrWork(0)), CByte(arrWork(1)), CByte(arrWork(2)))
            SpotsGrid.AlternatingRowsDefaultCellStyle.BackColor = c
            ClusterSetup.GridColor2.BackColor = c

        Catch ex As Exception
            DebugLog("TelnetForm1 -ResetGridColor - Error !", ex.Message + vbCrLf + ex.StackTrace)
        End Try

    End Sub

    Public Sub RestoreWindowPosition()
        Dim retValue As String

        ' Each coordinate falls back to a built-in default (150, 250, 310, 500). Val turns
        ' unreadable text into 0, which puts the window at 0.
        retValue = GetSettings2("WNDTop", 150)
        Top = Val(retValue)

        retValue = GetSettings2("WNDLeft", 250)
        Left = Val(retValue)

        retValue = GetSettings2("WNDHeight", 310)
        Height = Val(retValue)

        retValue = GetSettings2("WNDWidth", 500)
        Width = Val(retValue)

    End Sub

    Private Sub rtfRecievedData_KeyPress(sender As Object, e As KeyPressEventArgs) Handles rtfRecievedData.KeyPress
        ' Every key except Enter is appended as typed, control characters included. On Enter the
        ' whole line is sent, without the carriage return.
        If e.KeyChar <> vbCr Then
            KeyBuffer = KeyBuffer + e.KeyChar
        End If
        Debug.Print(KeyBuffer)
        If e.KeyChar = vbCr Then
            If TelnetJALNERELConnected = True Then TelnetJALNEREL.Send(KeyBuffer)
            ' The buffer is cleared even when not connected, so a line typed while offline is
            ' dropped and not sent later.
            KeyBuffer = ""
        End If

    End Sub

    Public Sub SaveWindowPosition()
        ' WindowState is always saved. The bounds are skipped while minimized, because a minimized
        ' window reports off-screen coordinates that would restore it out of view.
        SaveSettings2("WNDWindowState", CInt(Me.WindowState))
        If Me.WindowState = FormWindowState.Minimized Then Exit Sub
        SaveSettings2("WNDTop", CInt(Me.Top))
        SaveSettings2("WNDLeft", CInt(Me.Left))
        SaveSettings2("WNDHeight", CInt(Me.Height))
        SaveSettings2("WNDWidth", CInt(Me.Width))

    End Sub

    ' Set the Text property of a Control and added code to ensure the owning thread 
    ' executes this code, as a Windows Form Control is not thread-safe.   
    Private Sub SetControlText(ControlText As String, Control As Object)

        ' InvokeRequired required compares the thread ID of the calling thread to the thread ID of the creating thread. 
        ' If these threads are different, it returns true.  
        If Control.InvokeRequired Then
            ' Invoke blocks until the UI thread has re-entered this same method, where
            ' InvokeRequired is False and the text is set directly.
            Dim d As New SetControlTextCallback(AddressOf SetControlText)
            Me.Invoke(d, New Object() {ControlText, Control})
        Else
            Control.Text = ControlText
        End If

    End Sub

    Private Sub SetFontAndColors()
        ' These are the grid's base styles. The RowsDefaultCellStyle and
        ' AlternatingRowsDefaultCellStyle back colours set in Initialize take precedence over
        ' BackColor here.
        Dim dgs As DataGridViewCellStyle = SpotsGrid.DefaultCellStyle
        With dgs
            .Font = New Font("Tahoma", 8.0, FontStyle.Bold)
            .ForeColor = Color.Black
            .BackColor = Color.Beige
            .SelectionForeColor = Color.White
            .SelectionBackColor = Color.Black
            .Alignment = DataGridViewContentAlignment.MiddleLeft
        End With
    End Sub


    ' Set the Text property of a TextBox. Workaround added because of an additional thread issue when called via the WorkerThread 
    Private Sub SetText(ByVal [text] As String)

        ' InvokeRequired required compares the thread ID of the calling thread to the thread ID of the creating thread. 
        ' If these threads are different, it returns true. The form is asked, not the hidden txtrcv:
        ' a control without a handle answers False on any thread.
        If Me.InvokeRequired Then
            ' Invoke blocks the worker thread until the UI thread has appended the text, so
            ' appended chunks keep their order.
            Dim d As New SetTextCallback(AddressOf SetText)
            Me.Invoke(d, New Object() {[text]})
        Else
            ' The append is skipped when txtrcv is Nothing, so text that arrives then is dropped.
            If Not txtrcv Is Nothing Then
                Me.txtrcv.AppendText([text])
            End If
        End If

    End Sub


    Private Sub SpotsGrid_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles SpotsGrid.CellClick

        Dim i As Integer
        Dim Command As String = ""
        Dim Keyword As String = ""
        Dim Station As String = ""
        Dim Freq As String
        Dim aMode As String
        Dim Band As String

        Try
            ' i is still 0 at this point, so this reads row 0's callsign. Clicking an empty first
            ' row does nothing, and other rows are not checked.
            If SpotsGrid.CurrentRow.Index = 0 Then
                If Len(CStr(SpotsGrid.Item(0, i).Value)) > 0 Then
                Else
                    Exit Sub
                End If
            End If

            i = SpotsGrid.CurrentRow.Index
            ' The grid column layout used here: 0 = callsign, 1 = frequency, 6 = mode, 7 = band.
            aMode = SpotsGrid.Item(6, i).Value
            Band = SpotsGrid.Item(7, i).Value
            Freq = SpotsGrid.Item(1, i).Value

            'Remove the thousand and decimal separators
            Freq = Replace(Freq, LocaleInfo.LocaleThousandSeparator, "")
            Freq = Replace(Freq, LocaleInfo.LocaleDecimalSeparator, "")

            ' After the locale separators are removed, "14,025.5" becomes "140255", and adding two
            ' zeros gives "14025500".
            Freq = Freq + "00"

            ' The event arguments are in the order mode, frequency, callsign, band.
            RaiseEvent TelnetSpotClicked(aMode, Freq, SpotsGrid.Item(0, i).Value, Band)

        Catch ex As Exception
            DebugLog("TelnetForm1 -SpotsGrid_Cellclicked - Error !", ex.Message + vbCrLf + ex.StackTrace)
        End Try

    End Sub

    ''' <summary>
    ''' CellFormatting fires for every cell painted, so each check runs once per cell. A match
    ''' therefore colours every cell in the row.
    ''' </summary>
    Private Sub SpotsGrid_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles SpotsGrid.CellFormatting

        Try
            Dim Index As Integer
            Dim str As String

            ' Determine if we have anything in the callsign highlight list
            For Index = 0 To arylstCallWatch.Count() - 1
                str = arylstCallWatch(Index)
                ' Entries shorter than three characters match only as a prefix, so "K1" matches
                ' "K1ABC" but not "WK1X". Longer entries match anywhere in the callsign.
                If Len(str) < 3 Then        ' If watch list item is less than 3 characters then only compare that length
                    If InStr(Strings.Left(SpotsGrid.Rows(e.RowIndex).Cells(0).Value, Len(str)), arylstCallWatch(Index)) > 0 Then
                        'change the background color of the row
                        e.CellStyle.BackColor = HighlightColor
                    End If
                Else
                    If InStr(SpotsGrid.Rows(e.RowIndex).Cells(0).Value, arylstCallWatch(Index)) > 0 Then
                        'change the background color of the row
                        e.CellStyle.BackColor = HighlightColor
                    End If

                End If
            Next Index

            For Index = 0 To arylstHighlightComments.Count() - 1
                str = arylstHighlightComments(Index)
                ' Any highlight phrase found anywhere in the comment column colours the row with
                ' the same HighlightColor that watch-list hits use.
                If InStr(SpotsGrid.Rows(e.RowIndex).Cells(2).Value, arylstHighlightComments(Index)) > 0 Then
                    'change the background color of the row
                    e.CellStyle.BackColor = HighlightColor
                End If
            Next Index

            If SpotsGrid.Rows(e.RowIndex).Cells(0).Value Is "To All" Then
                'change the text color of the row
                e.CellStyle.ForeColor = SpecialsColorColor
            End If

        Catch ex As Exception
            ' Errors are logged and otherwise ignored, so a failed check leaves that cell with its
            ' default style.
            DebugLog("TelnetForm1 -SpotsGrid_Cellformatting - Error !", ex.Message + vbCrLf + ex.StackTrace)
        End Try

    End Sub
End Class
