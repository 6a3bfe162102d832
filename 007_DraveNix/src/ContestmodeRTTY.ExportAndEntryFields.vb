' These handlers belong to the RTTY contest entry form and cover three jobs: exporting the contest
' table to ADIF or Cabrillo files, steering keyboard focus between the exchange boxes, and keeping
' the current contact object ct in step with what is typed. Typing a callsign builds a fresh ct,
' stamps date and time, and runs a duplicate check. The other boxes' TextChanged handlers then
' copy their text into that ct and rebuild RcvdExchange. The focus handlers read the TLPBoxes
' layout, so which box follows which depends on how the layout is arranged at run time.
Imports System.Data.SQLite
Imports System.IO

Partial Public Class ContestmodeRTTY
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads every row of TBLcontest and writes one ADIF record per row to a file the user picks,
    ''' then shows a completion message.
    ''' </summary>
    Private Sub ExportALLQSOsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExportALLQSOsToolStripMenuItem.Click
        '/////////////////////////////////////////////////////////////////////////////////////////
        ' EXPORT TO A GENERIC ADIF FILE THROUGH SQLITE3 CONND
        '/////////////////////////////////////////////////////////////////////////////////////////
        Dim Cnt As Integer = 0
        Dim wcnt As Integer = 0
        Dim filename As String = ""
        Dim Zz1 As String = ""
        Dim Zz2 As String = ""
        Dim sw As StreamWriter = Nothing
        Dim fs As FileStream

        '/////////////////////////// CONNECTION TO SQLITE3 ////////////////////////////////////////////////
        If connection.State = ConnectionState.Closed Then
            ' The connection is shared by the form, so it is opened only when closed and an
            ' already open connection is reused as is.
            connection.Open()
        End If
        Using cng As New SQLiteCommand(connection)
            '///////////////////////// STARTING EXTRACTION ///////////////////////////////////////////////////////////////
            cng.CommandText = "SELECT * FROM TBLcontest"
            Cnt = bindingSrc.Count

            ' The reader is opened before the save dialog is shown, and the loop below reads the
            ' rows one at a time from it.
            Dim RdrQSO As SQLiteDataReader = cng.ExecuteReader()

            '/////////////////////////////////////////////////////////////
            SaveFileDialog1.Filter = "ADIF Files (*.adi*)|*.adi"
            If SaveFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                filename = SaveFileDialog1.FileName
                ' Answering Ok deletes the old file so a new one is created. Cancel keeps it, and
                ' the Else branch then appends the new records after its existing content.
                If File.Exists(filename) Then
                    Dim resp As MsgBoxResult = MsgBox("The file " & filename & " already exists." & Chr(13) & "Do you want to Delete it? ", MsgBoxStyle.OkCancel, "Delete LOTW.adi?")
                    If resp = MsgBoxResult.Ok Then
                        Kill(filename)
                    End If
                End If
                If Not File.Exists(filename) Then
                    Try
                        ' The file is created and closed at once so that AppendText can reopen the
                        ' same path for writing without a second open handle.
                        fs = File.Create(filename)
                        fs.Close()
                        sw = File.AppendText(filename)
                    Catch ex As Exception
                        MsgBox("Error Creating Log File. " + ex.ToString)
                        MessageBox.Show("Tutti i record sono stati creati regolarmente", "Ora puoi aprire la directory dove hai destinato il file.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Exit Sub
                    End Try
                Else
                    sw = File.AppendText(filename)
                End If
                '/////////////////////////////////////////////////////////////
                Zz1 = " NewLogJALNEREL by N0CALL - Version" & Str(My.Application.Info.Version.Major) & "." & Trim(Str(My.Application.Info.Version.Minor)) & "." & Trim(Str(My.Application.Info.Version.Build)) & Chr(13) & " LOG GENERATE @ " & NewLogSQLite.TXTMYCalsign.Text & Chr(13) & " DATE - " & Label3.Text & "  TIME_UTC : " & NewLogSQLite.LblUTC.Text & Chr(13)
                ' The header ending in <EOH> is not written on its own; it stays in LogRecord and
                ' becomes the start of the first record's line. If the table has no rows, nothing
                ' is written at all.
                LogRecord = Zz1 & Chr(13) & "<EOH>" & Chr(13)

                ' APPEND RECORDS
                '//////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////
                While RdrQSO.Read()
                    ' Every column is tested for DBNull first and then for an empty string, so a
                    ' field is skipped in either case. Zz1 and Zz2 swap roles from field to field,
                    ' but the first argument passed is always the ADIF tag name and the second its
                    ' value.
                    If Not IsDBNull(RdrQSO("OPCALL")) Then
                        If Not String.IsNullOrEmpty(RdrQSO("OPCALL")) Then
                            Zz1 = "CALL"
                            Zz2 = RdrQSO("OPCALL")
                            AppendField(Zz1, Zz2)
                        End If
                    End If
                    If Not IsDBNull(RdrQSO("RSTSENT")) Then
                        If Not String.IsNullOrEmpty(RdrQSO("RSTSENT")) Then
                            Zz2 = "RST_SENT"
                            Zz1 = RdrQSO("RSTSENT")
                            AppendField(Zz2, Zz1)
                        End If
                    End If
                    If Not IsDBNull(RdrQSO("RSTRCVD")) Then
                        If Not String.IsNullOrEmpty(RdrQSO("RSTRCVD")) Then
                            Zz1 = "RST_RCVD"
                            Zz2 = RdrQSO("RSTRCVD")
                            AppendField(Zz1, Zz2)
                        End If
                    End If
                    If Not IsDBNull(RdrQSO("N_Sent")) Then
                        If Not String.IsNullOrEmpty(RdrQSO("N_Sent")) Then
                            Zz2 = "STX"
                            Zz1 = RdrQSO("N_Sent")
                            AppendField(Zz2, Zz1)
                        End If
                    End If
                    If Not IsDBNull(RdrQSO("N_Rcved")) Then
                        If Not String.IsNullOrEmpty(RdrQSO("N_Rcved")) Then
                            Zz1 = "SRX"
                            Zz2 = RdrQSO("N_Rcved")
                            AppendField(Zz1, Zz2)
                        End If
                    End If
                    If Not IsDBNull(RdrQSO("CQZONE")) Then
                        If Not String.IsNullOrEmpty(RdrQSO("CQZONE")) Then
                            Zz2 = "CQZ"
                            Zz1 = RdrQSO("CQZONE")
                            AppendField(Zz2, Zz1)
                        End If
                    End If
                    If Not IsDBNull(RdrQSO("BAND")) Then
                        If Not String.IsNullOrEmpty(RdrQSO("BAND")) Then
                            Zz1 = "BAND"
                            Zz2 = RdrQSO("BAND")
                            AppendField(Zz1, Zz2)
                        End If
                    End If
                    If Not IsDBNull(RdrQSO("FreqID")) Then
                        If Not String.IsNullOrEmpty(RdrQSO("FreqID")) Then
                        End If
                        ' The value is made into a fixed six-decimal form. For example, "14.07500"
                        ' has its dot at position 3, so five decimals remain; a "0" is appended to
                        ' give "14.075000".
                        Dim Vf As String = RdrQSO("FreqID")
                        Dim lpiu As Short = InStr(Vf, ".")
                        Dim Decimali As String = Strings.Right(Vf, (Len(Vf) - lpiu))
                        If Len(Decimali) = 5 Then
                            Vf = Vf + "0"
                        End If
                        ' Once commas and dots are removed, only the digits are left, and the
                        ' point is put back according to their count. For example, "14075000" has
                        ' 8 digits and becomes "14.075000".
                        Vf = Replace(Vf, ",", "")
                        Dim Vd As String = ""
                        Vf = Replace(Vf, ".", "")
                        ' Seven, eight or nine digits give one, two or three digits before the
                        ' point, as in "3573000" becoming "3.573000". Any other length leaves Vd
                        ' empty, and FREQ is appended with an empty value.
                        Select Case Len(Vf)
                            Case 7
                                Vd = Strings.Left(Vf, 1) & "." & Mid(Vf, 2)
                            Case 8
                                Vd = Strings.Left(Vf, 2) & "." & Mid(Vf, 3)
                            Case 9
                                Vd = Strings.Left(Vf, 3) & "." & Mid(Vf, 4)
                        End Select
                        Zz1 = "FREQ"
                        AppendField(Zz1, Vd)
                    End If
                    If Not IsDBNull(RdrQSO("MODE")) Then
                        If Not String.IsNullOrEmpty(RdrQSO("MODE")) Then
                            Zz1 = "MODE"
                            Zz2 = RdrQSO("MODE")
                            AppendField(Zz1, Zz2)
                        End If
                    End If
                    If Not IsDBNull(RdrQSO("TimeOFF")) Then
                        If Not String.IsNullOrEmpty(RdrQSO("TimeOFF")) Then
                            Zz2 = "TIME_OFF"
                            Zz1 = RdrQSO("TimeOFF")
                            AppendField(Zz2, Zz1)
                        End If
                    End If
                    If Not IsDBNull(RdrQSO("TimeON")) Then
                        If Not String.IsNullOrEmpty(RdrQSO("TimeON")) Then
                            Zz1 = "TIME_ON"
                            Zz2 = RdrQSO("TimeON")
                            AppendField(Zz1, Zz2)
                        End If
                    End If
                    If Not IsDBNull(RdrQSO("State_Prov")) Then
                        If Not String.IsNullOrEmpty(RdrQSO("State_Prov")) Then
                            Zz2 = "State"
                            Zz1 = RdrQSO("State_Prov")
                            AppendField(Zz2, Zz1)
                        End If
                    End If
                    If Not IsDBNull(RdrQSO("QsoDate")) Then
                        If Not String.IsNullOrEmpty(RdrQSO("QsoDate")) Then
                            ' The stored yyyy-MM-dd date has its dashes removed, giving the
                            ' eight-digit yyyyMMdd form used in the record.
                            Dim qso_date As String = Replace(RdrQSO("QsoDate"), "-", "")
                            Zz1 = "QSO_DATE"
                            AppendField(Zz1, qso_date)
                        End If
                    End If
                    If Not IsDBNull(RdrQSO("SentExchange")) Then
                        If Not String.IsNullOrEmpty(RdrQSO("SentExchange")) Then
                            Zz1 = "STX_STRING"
                            Zz2 = RdrQSO("SentExchange")
                            AppendField(Zz1, Zz2)
                        End If
                    End If
                    If Not IsDBNull(RdrQSO("RcvdExchange")) Then
                        If Not String.IsNullOrEmpty(RdrQSO("RcvdExchange")) Then
                            Zz2 = "SRX_STRING"
                            Zz1 = RdrQSO("RcvdExchange")
                            AppendField(Zz2, Zz1)
                        End If
                    End If
                    If Not IsDBNull(RdrQSO("ContestName")) Then
                        If Not String.IsNullOrEmpty(RdrQSO("ContestName")) Then
                            Zz1 = "CONTEST_ID"
                            Zz2 = RdrQSO("ContestName")
                            AppendField(Zz1, Zz2)
                        End If
                    End If

                    If Not IsDBNull(RdrQSO("WPXPrefix")) Then
                        If Not String.IsNullOrEmpty(RdrQSO("WPXPrefix")) Then
                            Zz2 = "PFX"
                            Zz1 = RdrQSO("WPXPrefix")
                            AppendDateField(Zz2, Zz1)
                        End If
                    End If

                    'optional in ADIF
                    Zz1 = "OPERATOR"
                    ' OPERATOR is written for every record from MyCall and not from the row, so
                    ' every record gets the same operator.
                    AppendField(Zz1, MyCall)

                    'optional in ADIF (Custom Fields)
                    If Not IsDBNull(RdrQSO("Points")) Then
                        If Not String.IsNullOrEmpty(RdrQSO("Points")) Then
                            ' The points are written under an application-defined tag so that they
                            ' travel with the record alongside the standard ADIF fields.
                            Zz1 = "APP_NEWLOGOSH_POINTS"
                            Zz2 = RdrQSO("Points")
                            AppendField(Zz1, Zz2)
                        End If
                    End If

                    LogRecord = LogRecord & "<EOR>"
                    sw.WriteLine(LogRecord)
                    LogRecord = ""

                    wcnt = wcnt + 1
                    ' DoEvents lets the form repaint and handle input during a long export,
                    ' because the loop runs on the UI thread.
                    Application.DoEvents()
                End While

                ' CLOSE THE FILE
                sw.Close()
            End If
        End Using

        MsgBox("Export has completed successfully.", vbOKOnly, "Export Complete!")

    End Sub

    ''' <summary>
    ''' Each change to the callsign box starts a new contact once the text is longer than two
    ''' characters, stamps it with the current UTC date and time, and marks the box red with lblDupe
    ''' shown when the contact is a duplicate.
    ''' </summary>
    Private Sub txtOPCALL_TextChanged(sender As Object, e As EventArgs) Handles txtOPCALL.TextChanged

        Dim NewQso As Boolean = True
        txtOPCALL.BackColor = Color.White
        Dim tmp As Boolean = MainMMV.AutoCQ
        If tmp = True Then
            ' Any typing in the callsign box stops the automatic CQ timer on MainMMV.
            MainMMV.AutoCQTimer.Enabled = False
        End If
        If Len(txtOPCALL.Text) > 2 Then
            RcvdExchange = ""
            ' A new ContestContact replaces ct on every qualifying change, so fields copied into
            ' the old ct by other handlers are dropped until those boxes change again.
            ct = New ContestContact()
            ct.OPCALL = txtOPCALL.Text

            If Not CClass Is Nothing Then

                If Not CClass.Mode Is Nothing Then
                    ct.MODE = CClass.Mode
                End If
            End If

            ' Setting TXTCQZONE here raises TXTCQZONE_TextChanged, which writes the same value
            ' back into ct.CQZONE.
            TXTCQZONE.Text = ct.CQZONE
            ' GMTNow supplies both stamps: the date as yyyy-MM-dd and the start time as HHmmss
            ' with no separators.
            txtQsoDate.Text = Format(GMTNow, "yyyy-MM-dd")
            TxtTimeON.Text = Format(GMTNow, "HHmmss")
            ct.FreqID = TXTFreqID.Text
            ct.BAND = TXTBAND.Text
            ' The sent serial is zero-padded to three characters, so "7" becomes "007"; longer
            ' values are left unchanged.
            If TXTnSent.Text <> "" Then ct.N_Sent = TXTnSent.Text.ToString.PadLeft(3, "0"c)

            'Call up the functions for checking Dupe.
            '*****************************************
            If CClass IsNot Nothing Then
                ' When a contest class is loaded, the duplicate test uses that class's key built
                ' from ct. SentExchange is copied into ct afterwards, so it is not part of that
                ' key.
                DupeStatus = IsContestDuplicate(CClass.Dupestring(ct))
                ' SentExchange is reloaded from settings in txtOPCALL_LostFocus, so the value
                ' copied here is the one loaded the last time the callsign box lost focus.
                ct.SentExchange = SentExchange
                Select Case DupeStatus
                    Case False
                        txtOPCALL.ForeColor = Color.Black
                        lblDupe.Visible = False
                    Case True
                        txtOPCALL.ForeColor = Color.Red
                        lblDupe.Visible = True
                End Select
            Else
                ' Without a contest class, a contact counts as a duplicate by callsign, mode and
                ' frequency text.
                DupeStatus = IsDuplicate(txtOPCALL.Text, TXTMODE.Text, TXTFreqID.Text)
                If DupeStatus = True Then
                    txtOPCALL.ForeColor = Color.Red
                    lblDupe.Visible = True
                Else
                    txtOPCALL.ForeColor = Color.Black
                    lblDupe.Visible = False
                End If
            End If

        End If

    End Sub

    ''' <summary>
    ''' Space in the callsign box moves to the next exchange field instead of typing a space. Which
    ''' field that is depends on the control placed at column 0, row 1 of TLPBoxes.
    ''' </summary>
    Private Sub txtOPCALL_KeyDown(sender As Object, e As KeyEventArgs) Handles txtOPCALL.KeyDown
        Dim targetControl As Control
        Select Case e.KeyCode
            Case Keys.Space

                targetControl = TLPBoxes.GetControlFromPosition(0, 1)
                If targetControl.Name = "TXTCQZONE" Then
                    TXTCQZONE.Focus()
                End If
                If targetControl.Name = "TXTnSent" Then
                    ' If the sent serial box holds that cell, focus skips it and goes straight to
                    ' the received serial box.
                    TXTnRcved.Focus()
                End If
                If targetControl.Name = "txtMiscExch" Then
                    txtMiscExch.Focus()
                End If
                ' SuppressKeyPress keeps the space out of the callsign text.
                e.SuppressKeyPress = True
            Case Else
        End Select
    End Sub

    ''' <summary>
    ''' The zone box accepts only digits and backspace. A space moves focus on and is then
    ''' swallowed.
    ''' </summary>
    Private Sub TXTCQZONE_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TXTCQZONE.KeyPress

        Dim uck As Short = Asc(e.KeyChar)
        uck = Asc(UCase(Chr(uck)))
        If uck = 32 Then
            If Not ct Is Nothing Then
                ' Only stations whose country prefix is K or VE go on to a state or province style
                ' field, found at column 1, row 1. All others go directly to the save button.
                If ct.CountryPrefix = "K" Or ct.CountryPrefix = "VE" Then

                    Dim targetControl As Control = TLPBoxes.GetControlFromPosition(1, 1)
                    If targetControl.Name = "TxtStateProv" Then
                        TxtStateProv.Focus()
                    End If
                    If targetControl.Name = "txtMiscExch" Then
                        txtMiscExch.Focus()
                    End If
                Else
                    btnSave.Focus()
                End If
            End If

            ' Setting uck to 0 marks the key as consumed; the check at the end then sets Handled
            ' so the character never reaches the box.
            uck = 0
        ElseIf uck = Keys.Back Then
        ElseIf Chr(uck) < "0" Or Chr(uck) > "9" Then
            ' Anything outside 0 to 9 is blocked the same way, including letters, since they were
            ' upper-cased above and still fail the digit test.
            uck = 0
        Else

        End If
        e.KeyChar = Chr(uck)
        If uck = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Space in the state or province box goes straight to the save button and is not typed.
    ''' </summary>
    Private Sub TxtStateProv_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtStateProv.KeyDown
        Select Case e.KeyCode
            Case Keys.Space
                btnSave.Focus()
                e.SuppressKeyPress = True
        End Select
    End Sub

    Private Sub TXTnSent_KeyDown(sender As Object, e As KeyEventArgs) Handles TXTnSent.KeyDown
        Dim targetControl As Control

        Select Case e.KeyCode
            Case Keys.Space
                ' Space moves to the received serial box only if the layout places it at column 1,
                ' row 1. Otherwise focus stays, but the space is still suppressed.
                targetControl = TLPBoxes.GetControlFromPosition(1, 1)
                If targetControl.Name = "TXTnRcved" Then
                    TXTnRcved.Focus()
                End If

                e.SuppressKeyPress = True
        End Select
    End Sub

    Private Sub TXTnRcved_KeyDown(sender As Object, e As KeyEventArgs) Handles TXTnRcved.KeyDown
        Dim targetControl As Control

        Select Case e.KeyCode
            Case Keys.Space
                ' The cell at column 2, row 1 decides the next field. An empty cell or an
                ' unrecognised control sends focus to the save button.
                targetControl = TLPBoxes.GetControlFromPosition(2, 1)
                If Not targetControl Is Nothing Then

                    If targetControl.Name = "TXTCQZONE" Then
                        TXTCQZONE.Focus()
                    ElseIf targetControl.Name = "TxtStateProv" Then
                        TxtStateProv.Focus()
                    ElseIf targetControl.Name = "txtMiscExch" Then
                        txtMiscExch.Focus()
                    Else
                        btnSave.Focus()
                    End If
                Else
                    btnSave.Focus()
                End If
                e.SuppressKeyPress = True
        End Select
    End Sub

    Private Sub TXTCQZONE_TextChanged(sender As Object, e As EventArgs) Handles TXTCQZONE.TextChanged
        ' This handler uses ct without checking it, so it relies on a contact already created by
        ' txtOPCALL_TextChanged.
        ct.CQZONE = TXTCQZONE.Text
    End Sub

    Private Sub txtMiscExch_KeyDown(sender As Object, e As KeyEventArgs) Handles txtMiscExch.KeyDown
        Dim targetControl As Control
        Select Case e.KeyCode

            Case Keys.Space
                ' The same column 2, row 1 lookup as for the received serial decides the next
                ' field, with the save button as the fallback.
                targetControl = TLPBoxes.GetControlFromPosition(2, 1)
                If Not targetControl Is Nothing Then
                    If targetControl.Name = "TXTCQZONE" Then
                        TXTCQZONE.Focus()
                    ElseIf targetControl.Name = "TxtStateProv" Then
                        TxtStateProv.Focus()
                    ElseIf targetControl.Name = "TXTnSent" Then
                        TXTnSent.Focus()
                    Else
                        btnSave.Focus()
                    End If
                Else
                    btnSave.Focus()
                End If
                e.SuppressKeyPress = True
        End Select
    End Sub

    Private Sub txtMiscExch_TextChanged(sender As Object, e As EventArgs) Handles txtMiscExch.TextChanged
        If Not ct Is Nothing Then
            ct.MiscExch = txtMiscExch.Text

            If Not CClass Is Nothing Then

                ' With a contest class, the received exchange string is rebuilt by the class from
                ' the whole contact, not from this box alone.
                RcvdExchange = CClass.RcvdExch(ct)
            Else
                ' Without a contest class, the received serial box supplies the exchange even
                ' though the miscellaneous field changed.
                RcvdExchange = TXTnRcved.Text
            End If
        End If
    End Sub

    Private Sub ContestmodeRTTY_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        ' Keeps textID and Label1 pinned near the right edge, 25 and 35 pixels in from the form's
        ' width, as the form is resized.
        textID.Left = Me.Width - (textID.Width + 25)
        Label1.Left = Me.Width - (Label1.Width + 35)

    End Sub

    Private Sub TXTnRcved_TextChanged(sender As Object, e As EventArgs) Handles TXTnRcved.TextChanged
        If Not ct Is Nothing Then
            ct.N_Rcved = TXTnRcved.Text
            If CClass IsNot Nothing Then

                ' The class rebuilds the exchange from ct after N_Rcved is updated, so the order
                ' of these two lines matters.
                RcvdExchange = CClass.RcvdExch(ct)

            Else
                RcvdExchange = TXTnRcved.Text
            End If

        End If
    End Sub

    Private Sub TxtStateProv_TextChanged(sender As Object, e As EventArgs) Handles TxtStateProv.TextChanged
        ct.State_Prov = TxtStateProv.Text
        If Not CClass Is Nothing Then
            RcvdExchange = CClass.RcvdExch(ct)
        Else
            RcvdExchange = TxtStateProv.Text
        End If
        ' Two or more characters are taken as a complete state or province, and focus jumps to
        ' save without needing a space.
        If Len(TxtStateProv.Text) >= 2 Then
            btnSave.Focus()
        End If
    End Sub

    Private Sub txtOPCALL_LostFocus(sender As Object, e As EventArgs) Handles txtOPCALL.LostFocus
        ' Refreshes the sent exchange from saved settings, defaulting to an empty string, each
        ' time the callsign box loses focus.
        SentExchange = GetSettings("SentExchange", "")
    End Sub

    Private Sub mnuOpenScoreWindow_Click(sender As Object, e As EventArgs) Handles mnuOpenScoreWindow.Click
        If Not CClass Is Nothing Then
            ' Points and multipliers are recalculated before the score window is shown. Without a
            ' contest class, the menu item does nothing.
            CClass.CalculatePoints_Multipliers()
            Score.Show()
        End If
    End Sub

    Private Sub CreateCabrilloToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuCreateCabrillo.Click
        Dim filename As String = ""
        SaveFileDialog1.Filter = "Log Files (*.log*)|*.log"
        If SaveFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            filename = SaveFileDialog1.FileName
            If File.Exists(filename) Then
                Dim resp As MsgBoxResult = MsgBox("The file " & filename & " already exists." & Chr(13) & "Do you want to Delete it? ", MsgBoxStyle.OkCancel, "Delete .log file?")
                If resp = MsgBoxResult.Ok Then
                    ' Declining the delete keeps the existing file, and CreateCabrilloFile still
                    ' runs on that same path.
                    Kill(filename)
                End If
            End If
        Else
            ' Cancelling the dialog exits before anything is written and before any message is
            ' shown.
            Exit Sub
        End If
        CreateCabrilloFile(filename)

        Dim xx As Short = MsgBox("EXPORT HAS COMPLETED SUCCESSFULLY." & vbCrLf & " YOU WANT TO SEE IT ON NOTEPAD.EXE ?", vbYesNo, "Export Complete!")

        If xx = vbYes Then

            Dim NotepadStart As New ProcessStartInfo

            ' Notepad is started from the application folder and given the chosen file path as its
            ' argument. A failure to start shows a message instead of an exception.
            NotepadStart.WorkingDirectory = Application.StartupPath & "\"
            NotepadStart.FileName = "notepad.exe"
            NotepadStart.Arguments = filename

            Try

                Process.Start(NotepadStart)

            Catch ex As Exception

                MsgBox("Can't start notepad.exe - you need to fix your windows installation")

            End Try

        End If
    End Sub


    Private Sub EnglishManualToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EnglishManualToolStripMenuItem.Click
        Dim manualdata As Byte() = My.Resources.NEWLOGOSHESP
        Dim nomefile As String = "NewLogJALNEREL-CONTEST-EN.pdf"
        ' The resource bytes are written to a relative path in the current working directory only
        ' when that file is missing, so an existing copy is reused untouched.
        If File.Exists(nomefile) = False Then
            Using fs As New FileStream(nomefile, FileMode.Create)
                fs.Write(manualdata, 0, manualdata.Length)
            End Using
        Else
        End If

        ' The file name alone is handed to Process.Start, so the file opens with whatever handler
        ' the system associates with it.
        Process.Start(nomefile)
    End Sub
End Class
