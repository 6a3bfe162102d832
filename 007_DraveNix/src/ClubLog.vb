Imports System.ComponentModel
Imports System.Data.SQLite
Imports System.IO
Imports System.Net
Imports System.Text

Imports DraveNix.Module1
Imports DraveNix.QRZModule
''' <summary>
''' Links the local SQLite log to the Club Log service: it keeps the account settings and a list of
''' station callsigns, exports QSOs to an ADIF file, uploads that file, and downloads the match
''' report to mark QSOs as received. Initialize loads saved settings into the public fields and
''' controls on form load, and most control change handlers write values straight back to settings,
''' so fields and controls mirror each other. An upload runs through UploadToClubLog, which resets
''' and sets ErrorTrapped and clears Uploading; callers call setClublogFlags only when ErrorTrapped
''' stays False, re-reading the same file to mark each sent QSO. A download saves the JSON reply to
''' disk and hands it to SyncReport, which matches each entry against TBLNewLog and either updates
''' the row or lists it in a not-in-log file.
''' </summary>
Public Class ClubLog


    Public Password As String
    Public SessionKey As String = ""
    Public ErrorMessage As String = ""
    Public ClublogEnabled As Boolean


    Public ClublogResult As String = ""
    Public ClublogFileName As String = ""
    Public ClublogDownloadReportFilename As String = ""
    ''' <summary>
    ''' Starts as the report folder from settings, but DownloadfromClublog overwrites it with the
    ''' full path of the saved report file, which is why that method re-reads the folder from
    ''' settings each time it runs.
    ''' </summary>
    Public ClublogReportpath As String = ""
    Public ClublogEmailAddress As String = ""
    ''' <summary>
    ''' Sent as the callsign on every upload and download and used to filter exported rows by
    ''' MyCalsign; the combo box handlers store whatever text the combo shows, including "None Set".
    ''' </summary>
    Public ClublogUploadCallsign As String
    Public ClublogPassword As String = ""
    ''' <summary>
    ''' Sent as the "api" form field on uploads and as the api query parameter on downloads; both
    ''' debug logs mask it with asterisks.
    ''' </summary>
    Public ClubLogAPIKey As String = "YOUR_CLUBLOG_API_KEY"
    ''' <summary>
    ''' Record count of the file picked in the browse dialog; it is set only there, and the upload
    ''' button refuses to upload while it is 0.
    ''' </summary>
    Public NumClublogRecords As Long
    Public NotFound As Boolean = False
    ''' <summary>
    ''' Guard against starting a second upload while one runs: the upload button sets it, and every
    ''' exit path of that button or of UploadToClubLog clears it.
    ''' </summary>
    Public Uploading As Boolean = False
    ''' <summary>
    ''' Reset at the start of UploadToClubLog and set True on any failure there; callers read it
    ''' afterwards to decide whether QSOs are flagged as sent.
    ''' </summary>
    Public ErrorTrapped As Boolean = False
    ''' <summary>
    ''' Collects one line per report entry not found in the log; SyncReport only appends to it, so
    ''' entries from several imports during the form's life build up in it.
    ''' </summary>
    Public ClublogNILString As String = ""
    ''' <summary>
    ''' Kept as a field so the update step after the row loop in SyncReport can read the time
    ''' difference of the last row compared.
    ''' </summary>
    Public Diff As Short = 0
    ''' <summary>
    ''' Defaults to True, so every diagnostic DebugLog call guarded by it runs unless it is changed.
    ''' </summary>
    Public DebugEnabled As Boolean = True


    ''' <summary>
    ''' Loads the saved Club Log settings into fields and controls, then fills the list box and the
    ''' combo box from the comma-separated "ClublogCallsigns" setting. Assigning control text here
    ''' fires their TextChanged handlers, which write the same values back to settings. Only the
    ''' list box is cleared first; the combo box is filled by appending.
    ''' </summary>
    Public Sub Initialize()
        Dim strGetNickList As String = ""
        ClublogReportpath = GetSettings("ClublogReportPath", "Not Set")
        txtClublogDownloadReportPath.Text = ClublogReportpath
        ClublogUploadCallsign = GetSettings("ClublogUploadCallsign", "")

        ' CDate parses the stored text using the current culture; the default is used only before
        ' any download has stored a date.
        DateofLastClublogDownload.Value = CDate(GetSettings("LastClublogQSODownload", "2009-01-01"))
        txtUploadADIFtoClublog.Text = GetSettings("LastClublogUploadFile", "Not Set")
        ClublogEmailAddress = GetSettings("ClublogEmailAddress", "Not Set")
        txtClublogEmailaddress.Text = ClublogEmailAddress
        AlwaysSendtoClublog = GetSettings("AlwaysSendtoClublog", False)
        chkAlwaysSendtoClublog.Checked = AlwaysSendtoClublog
        ClublogPassword = GetSettings("ClublogPassword", "Not Set")
        txtClublogPassword.Text = ClublogPassword
        UploadProgressBar.Visible = False
        UploadProgressbartext.Visible = False

        lstClublogCalls.Items.Clear()
        strGetNickList = GetSettings("ClublogCallsigns", "")
        ' With a comma the setting is split into calls; without one the whole text is a single
        ' call unless it is empty. For "A,B," the pieces are "A", "B" and an empty one, and the
        ' empty one is skipped below.
        If InStr(strGetNickList, ",") > 0 Then
            Dim Clublogcalls() As String = Split(strGetNickList, ",")
            Dim Upperbound As Integer = UBound(Clublogcalls)
            For CallListLoop As Integer = 0 To Upperbound
                Debug.Print(UCase(Clublogcalls(CallListLoop)))
                ' Empty pieces are skipped and every call is stored upper-cased.
                If UCase(Clublogcalls(CallListLoop)) = "" Then
                Else

                    lstClublogCalls.Items.Add(UCase(Clublogcalls(CallListLoop)))
                End If
            Next

            ' This loop only stops at the saved callsign and changes no selection; the selection
            ' is made on the combo box below.
            Dim totitems As Integer = lstClublogCalls.Items.Count - 1
            For iloop As Integer = 0 To totitems
                Debug.Print("list" & lstClublogCalls.Items(iloop).ToString)
                If lstClublogCalls.Items(iloop).ToString = ClublogUploadCallsign Then
                    Exit For
                End If
            Next

        Else
            If strGetNickList = "" Then
            Else
                lstClublogCalls.Items.Add(strGetNickList)

            End If

        End If

        ' The combo box gets "None Set" as its first item, so index 0 is always that entry here
        ' and the calls follow it.
        strGetNickList = GetSettings("ClublogCallsigns", "")
        If InStr(strGetNickList, ",") > 0 Then
            Dim toplcalls() As String = Split(strGetNickList, ",")
            Dim Upperbound As Integer = UBound(toplcalls)
            cmbClublogCallsigns.Items.Add("None Set")
            For CallListLoop As Integer = 0 To Upperbound
                If UCase(toplcalls(CallListLoop)) = "" Then
                Else
                    cmbClublogCallsigns.Items.Add(UCase(toplcalls(CallListLoop)))
                End If

            Next

            NotFound = False
            ' A saved callsign that matches an item is selected; if none matches, the selection is
            ' left as it is. An empty saved callsign selects "None Set", and that selection fires
            ' TextChanged, which stores "None Set" as the callsign.
            If ClublogUploadCallsign <> "" Then
                Dim totitems As Integer = cmbClublogCallsigns.Items.Count - 1

                For iloop As Integer = 0 To totitems
                    If cmbClublogCallsigns.Items(iloop).ToString = ClublogUploadCallsign Then
                        cmbClublogCallsigns.SelectedIndex = iloop
                        Exit For

                    End If

                Next
            Else
                cmbClublogCallsigns.SelectedIndex = 0
            End If


        Else
            ' Single-call or empty setting: "None Set" is still placed first so the indexes below
            ' hold.
            cmbClublogCallsigns.Items.Add("None Set")

            If strGetNickList = "" Then
                cmbClublogCallsigns.SelectedIndex = 0


            Else
                cmbClublogCallsigns.Items.Add(strGetNickList)
                ' Index 1 is the only call, so it becomes the active callsign and is saved through
                ' the TextChanged handler.
                cmbClublogCallsigns.SelectedIndex = 1
            End If
        End If


    End Sub

    ''' <summary>
    ''' Val turns the stored text into numbers and gives 0 for text that is not numeric; the
    ''' defaults apply on first run.
    ''' </summary>
    Public Sub RestoreWindowPosition()
        Top = Val(GetSettings("ClublogTop", "195"))
        Left = Val(GetSettings("ClublogLeft", "105"))
        Height = Val(GetSettings("ClublogHeight", "343"))
        Width = Val(GetSettings("ClublogWidth", "391"))
    End Sub

    ''' <summary>
    ''' Hidden or minimized forms are skipped because a minimized WinForms window reports off-screen
    ''' coordinates; Top and Left are also stored only when positive.
    ''' </summary>
    Public Sub SaveWindowPosition()
        ' sanity check
        If Not Visible Then Exit Sub
        If WindowState = FormWindowState.Minimized Then Exit Sub
        If Top > 0 Then SaveSettings("ClublogTop", CStr(Top))
        If Left > 0 Then SaveSettings("ClublogLeft", CStr(Left))
        SaveSettings("ClublogHeight", CStr(Height))
        SaveSettings("ClublogWidth", CStr(Width))

    End Sub


    ''' <summary>
    ''' Runs on every keystroke, so the setting always holds the current text.
    ''' </summary>
    Private Sub txtClublogEmailaddress_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtClublogEmailaddress.TextChanged
        SaveSettings("ClublogEmailAddress", txtClublogEmailaddress.Text)
        ClublogEmailAddress = txtClublogEmailaddress.Text

    End Sub
    ''' <summary>
    ''' Same pattern as the email box: each keystroke writes the password setting and the field.
    ''' </summary>
    Private Sub txtClublogPassword_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtClublogPassword.TextChanged
        SaveSettings("ClublogPassword", txtClublogPassword.Text)
        ClublogPassword = txtClublogPassword.Text
    End Sub
    ''' <summary>
    ''' TextChanged fires both for typing and for a selection change, and both routes store the
    ''' callsign; the Click handler below repeats the same save.
    ''' </summary>
    Private Sub cmbClublogCallsigns_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbClublogCallsigns.TextChanged
        SaveSettings("ClublogUploadCallsign", cmbClublogCallsigns.Text)
        ClublogUploadCallsign = cmbClublogCallsigns.Text
    End Sub
    ''' <summary>
    ''' Copies the modifier keys into shared flags; the export button reads altDown to decide which
    ''' QSOs to export.
    ''' </summary>
    Private Sub ClubLog_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        shiftdown = e.Shift
        ctrldown = e.Control
        altDown = e.Alt
    End Sub

    ''' <summary>
    ''' Settings are loaded before the position is restored; colours are stored as ARGB integer
    ''' text, and the defaults are the system colours converted with ToArgb.
    ''' </summary>
    Private Sub ClubLog_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call Initialize()
        Call RestoreWindowPosition()
        Me.BackColor = Color.FromArgb(Val(GetSettings("MainColor", SystemColors.ActiveCaption.ToArgb.ToString)))
        Label5.ForeColor = Color.FromArgb(Val(GetSettings("MainTextColor", SystemColors.HotTrack.ToArgb.ToString)))
        Label6.ForeColor = Label5.ForeColor
        Label2.ForeColor = Label5.ForeColor
    End Sub

    Private Sub cmbClublogCallsigns_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbClublogCallsigns.Click
        SaveSettings("ClublogUploadCallsign", cmbClublogCallsigns.Text)
        ClublogUploadCallsign = cmbClublogCallsigns.Text

    End Sub
    ''' <summary>
    ''' One handler serves both buttons: Tag 0 adds a call, Tag 1 removes the selected one. A sender
    ''' that is not a Button leaves the index at 0 and takes the add path.
    ''' </summary>
    Private Sub btnAddRemoveNickname_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddCallsign.Click, btnRemoveCallsign.Click
        Dim iSelectednick As Integer
        Dim ilistcounter As Integer
        Dim sNickname As String = ""
        Dim sNicknameList As String = ""

        Dim callout As Boolean
        Dim objbutton As Button

        Try
            If TypeOf sender Is Button Then
                objbutton = TryCast(sender, Button)
                iSelectednick = CInt(objbutton.Tag)
            End If
            Select Case iSelectednick
                Case 0
                    ' The form is dropped from topmost so the InputBox is not hidden behind it,
                    ' and put back on top once the call is saved.
                    SetonTop(False, Handle)
                    sNickname = InputBox("Enter Callsign to Add.", "Enter Nickname")
                    ' InputBox returns an empty string on Cancel or a blank entry, so nothing is
                    ' changed.
                    If sNickname = "" Then
                        SetonTop(True, Handle)
                        Exit Sub
                    End If
                    ' A call already in the list is moved to the end and the second item is
                    ' selected; the method then exits, so neither the saved list nor the combo box
                    ' is rebuilt for this case.
                    For ilistcounter = 0 To lstClublogCalls.Items.Count - 1
                        If lstClublogCalls.Items(ilistcounter).ToString = sNickname Then
                            lstClublogCalls.Items.RemoveAt(ilistcounter)
                            lstClublogCalls.Items.Add(sNickname)
                            lstClublogCalls.SetSelected(1, True)
                            Exit Sub
                        End If
                    Next
                    lstClublogCalls.Items.Add(sNickname)
                    lstClublogCalls.SetSelected(0, True)
                    ' Items are joined with commas and no trailing comma, e.g. "A", "B", "C"
                    ' become "A,B,C", the form Initialize splits again.
                    For ilistcounter = 0 To lstClublogCalls.Items.Count - 1
                        If ilistcounter = lstClublogCalls.Items.Count - 1 Then
                            sNicknameList += lstClublogCalls.Items(ilistcounter)
                        Else
                            sNicknameList += lstClublogCalls.Items(ilistcounter) & ","

                        End If
                    Next

                    SaveSettings("ClublogCallsigns", sNicknameList)
                    SetonTop(True, Handle)

                Case 1
                    ' Nothing happens on an empty list; with no selection the list is saved back
                    ' unchanged.
                    If lstClublogCalls.Items.Count = 0 Then Exit Sub
                    If lstClublogCalls.SelectedIndex > -1 Then
                        lstClublogCalls.Items.RemoveAt(CInt(lstClublogCalls.SelectedIndex.ToString))
                        lstClublogCalls.SelectedIndex = ListRepositionB(lstClublogCalls, lstClublogCalls.SelectedIndex)

                    End If

                    For ilistcounter = 0 To lstClublogCalls.Items.Count - 1
                        If ilistcounter = lstClublogCalls.Items.Count - 1 Then
                            sNicknameList += lstClublogCalls.Items(ilistcounter)

                        Else
                            sNicknameList += lstClublogCalls.Items(ilistcounter) & ","

                        End If
                    Next

                    SaveSettings("ClublogCallsigns", sNicknameList)

            End Select
            ' The combo box is rebuilt after every add or remove. With an empty list only "None
            ' Set" remains; setting that text fires TextChanged, which stores "None Set" as the
            ' callsign right after it was cleared.
            cmbClublogCallsigns.Items.Clear()
            If lstClublogCalls.Items.Count = 0 Then
                ClublogUploadCallsign = ""

                cmbClublogCallsigns.Items.Add("None Set")
                cmbClublogCallsigns.Text = "None Set"

                Exit Sub
            End If
            ' Here the calls come first and "None Set" is appended last, and only when there is
            ' more than one call, so index 0 is always the first call.
            For ilistcounter = 0 To lstClublogCalls.Items.Count - 1
                cmbClublogCallsigns.Items.Add(lstClublogCalls.Items(ilistcounter))

            Next
            If lstClublogCalls.Items.Count - 1 > 0 Then
                cmbClublogCallsigns.Items.Add("None Set")
            End If

            ' callout ends False when the current callsign is still in the list and True
            ' otherwise. With list A, B and current B, the pass over A sets True and the match on
            ' B resets it to False, so the text is restored; with current C it ends True and index
            ' 0 selects A.
            callout = False
            For ilistcounter = 0 To lstClublogCalls.Items.Count - 1
                If lstClublogCalls.Items(ilistcounter).ToString = ClublogUploadCallsign Then
                    callout = False
                    Exit For

                End If
                callout = True
            Next
            If ClublogUploadCallsign <> "" And callout = False Then
                cmbClublogCallsigns.Text = ClublogUploadCallsign
                Exit Sub
            End If
            cmbClublogCallsigns.SelectedIndex = 0

        Catch ex As Exception
            ' Errors are only logged, so the list may already hold a change the combo box does not
            ' yet show.
            DebugLog("Error- btnAddRemoveNickname_Click", ex.Message & vbCrLf & ex.StackTrace)
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' The folder returned by BrowseforFolder is saved and shown without further checks.
    ''' </summary>
    Private Sub cmdSelectClublogDownloadPath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSelectClublogDownloadPath.Click
        ClublogReportpath = BrowseforFolder(ClublogReportpath)
        SaveSettings("ClublogReportPath", ClublogReportpath)
        txtClublogDownloadReportPath.Text = ClublogReportpath

    End Sub

    ''' <summary>
    ''' Both branches store the checkbox state in the shared AlwaysSendtoClublog flag and in
    ''' settings.
    ''' </summary>
    Private Sub chkAlwaysSendtoClublog_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAlwaysSendtoClublog.CheckedChanged
        If chkAlwaysSendtoClublog.Checked = False Then
            AlwaysSendtoClublog = False
            SaveSettings("AlwaysSendtoClublog", AlwaysSendtoClublog)

        Else
            AlwaysSendtoClublog = True
            SaveSettings("AlwaysSendtoClublog", AlwaysSendtoClublog)
        End If
    End Sub

    Private Sub btnDownloadfromClublog_Click(sender As System.Object, e As System.EventArgs) Handles btnDownloadfromClublog.Click
        DownloadfromClublog()

    End Sub

    ''' <summary>
    ''' Filter index 2 preselects "All files". If the dialog is cancelled, FileName stays empty and
    ''' the method exits, keeping the previous path and record count.
    ''' </summary>
    Private Sub btnBrowseforADIFtoUpload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowseforADIFtoUpload.Click
        Try
            Dim FilebrowsePath As OpenFileDialog
            Dim sPath As String
            Dim Numrecs As Long
            FilebrowsePath = New OpenFileDialog
            With FilebrowsePath
                FilebrowsePath.Title = "Select ADIF file to Upload"
                FilebrowsePath.Filter = "ADIF (*.adi) | *.adi|All files (*.*)|*.*"
                FilebrowsePath.InitialDirectory = Application.StartupPath
                FilebrowsePath.FilterIndex = 2
                FilebrowsePath.RestoreDirectory = True
                If FilebrowsePath.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                    sPath = FilebrowsePath.FileName

                End If
                If Len(.FileName) = 0 Then Exit Sub
                txtUploadADIFtoClublog.Text = .FileName
                SaveSettings("LastClublogUploadFile", txtUploadADIFtoClublog.Text)
                Application.DoEvents()
                ' The count lands in NumClublogRecords, which is only set here; DoEvents lets the
                ' form repaint around the count.
                Numrecs = CountnumRecordsinFile(txtUploadADIFtoClublog.Text)
                Application.DoEvents()
                NumClublogRecords = Numrecs

            End With
        Catch ex As Exception
            DebugLog("Error- btnBrowseforADIFtoUpload_Click", ex.Message & vbCrLf & ex.StackTrace.ToString)
            Exit Sub

        End Try
    End Sub

    ''' <summary>
    ''' Checks that a file with records is chosen, stores its path in ClublogFileName, runs
    ''' UploadToClubLog and, only when that reported no error, marks the uploaded QSOs as sent. The
    ''' Uploading flag blocks a second press while an upload is in progress.
    ''' </summary>
    Private Sub btnUploadADIFtoClublog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUploadADIFtoClublog.Click
        Dim sUpload As Short
        If Uploading = False Then
            Uploading = True
            If txtUploadADIFtoClublog.Text = "" Then
                SetonTop(False, Handle)
                ' MsgBox always returns a positive result, so the restore below runs whenever the
                ' "SetOnTop" setting is True.
                sUpload = MsgBox("You need To Select a .ADI file first Or have SyraVo export your Clublog Upload file.")
                If sUpload > 0 Then
                    If CBool(GetSettings("SetOnTop", "True")) Then SetonTop(True, Handle) ' get back on top if user wants
                End If
                If DebugEnabled = True Then DebugLog("cmbProcessandUpload_MouseUp_Clublog" & " - " & "No ADIF File Selected Exiting", "")
                Uploading = False
                Exit Sub
            End If
            ' Because NumClublogRecords is set only by the browse dialog, a path restored from
            ' settings at load still counts as 0 records until the file is picked again.
            If txtUploadADIFtoClublog.Text <> "" And NumClublogRecords = 0 Then
                SetonTop(False, Handle)
                sUpload = MsgBox("There are no records In the selected ADIF file To be upload.")
                If sUpload > 0 Then
                    If CBool(GetSettings("SetOnTop", "True")) Then SetonTop(True, Handle) ' get back on top if user wants
                End If
                If DebugEnabled = True Then DebugLog("cmbProcessandUpload_MouseUp_Clublog" & " - " & "No records In ADIF file Exiting", "")
                Uploading = False
                Exit Sub
            End If

            ' Needed because UploadToClubLog clears the text box, while setClublogFlags reads this
            ' field to find the file again.
            ClublogFileName = txtUploadADIFtoClublog.Text

            If DebugEnabled = True Then DebugLog("cmbProcessandUpload_MouseUp_Clublog" & " " & "Clublog FileName ", ClublogFileName)
            If DebugEnabled = True Then DebugLog("cmbProcessandUpload_MouseUp_Clublog" & " " & "Clublog Active Callsign ", ClublogUploadCallsign)
            ClublogStatus.Text = "Uploading " & ClublogFileName & " To Clublog.org"
            ' StationCall is a shared value, set to the trimmed upper-case upload callsign.
            StationCall = Trim(UCase(ClublogUploadCallsign))
            Uploading = True
            If DebugEnabled = True Then DebugLog("cmbProcessandUpload_MouseUp_Clublog" & " " & "Calling UploadClublogFile Routine ", "")
            ' UploadToClubLog takes the file path from the text box, not from ClublogFileName.
            UploadToClubLog()
            If ErrorTrapped = True Then
                MsgBox("During your upload to eQSL an Error or Warning occured." & vbCrLf & "The file located in this programs directory called DebugFile.txt" & vbCrLf & "Has the information returned from eQSL's servers. Because" & vbCrLf & "of this error the upload flags for these qso's have not been changed." & vbCrLf & "And will them to re-uploaded again after the error is corrected.", MsgBoxStyle.OkOnly, "Clublog Upload Error.")
            Else
                ' With no argument setClublogFlags reads ClublogFileName.
                setClublogFlags()

            End If
            If DebugEnabled = True Then DebugLog("cmbProcessandUpload_MouseUp_EQSL" & " " & "Uploading To EQSl Complete", "")

        Else
            SetonTop(False, Handle)
            sUpload = MsgBox("Another Upload Is being processed. Please wait For that Upload To complete.")
            If sUpload > 0 Then
                If CBool(GetSettings("SetOnTop", "True")) Then SetonTop(True, Handle) ' get back on top if user wants
            End If
            If DebugEnabled = True Then DebugLog(" cmbProcessandUpload_MouseUp_EQSL - Upload Already In Progress Exiting", "")
        End If
    End Sub
    ''' <summary>
    ''' Writes the QSOs for the active callsign from TBLNewLog into Clublog.adi in the program
    ''' folder, uploads that file and, when the upload reports no error, marks each QSO as sent.
    ''' </summary>
    Private Sub btnExportandUploadtoClublog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExportandUploadtoClublog.Click
        Dim dataReader As SQLiteDataReader = Nothing
        Dim strSQL As String = ""
        Dim strOutFileName As String = ""
        Dim strbuf As String = ""
        Dim strHeader As String = ""
        Dim tmp As String = ""
        Dim oSWfile As StreamWriter = Nothing
        Dim oFSfile As FileStream
        If DebugEnabled = True Then DebugLog("ExportQSOforClublog - Database connection", connection.State)

        ' The shared connection is opened on demand and left open for later work.
        If connection.State = ConnectionState.Closed Then
            connection.Open()
        End If


        ' Alt held, as last tracked by the KeyDown handler, exports every QSO for the callsign
        ' regardless of the ClublogSend flag; otherwise only rows flagged 'Y' are exported.
        If altDown Then
            strSQL = "SELECT * FROM TBLNewLog where MyCalsign = @MyCalsign"


        Else
            strSQL = "SELECT * FROM TBLNewLog where ClublogSend = 'Y' And MyCalsign = @MyCalsign"
        End If
        Try
            strOutFileName = Application.StartupPath & "\Clublog.adi"
            ' OK deletes the old file; Cancel keeps it, and the new header and records are
            ' appended after the old content.
            If File.Exists(strOutFileName) Then
                Dim delExportFile = MsgBox("The file Clublog.adi already exists." & vbCr & "Do you want to Delete it? ", MsgBoxStyle.OkCancel, "Delete Clublog.adi?")
                If delExportFile = vbOK Then
                    Kill(strOutFileName)

                End If

            End If
            ' Creating and closing the file first means AppendText always has a file to append to.
            Try
                If Not (File.Exists(strOutFileName)) Then
                    oFSfile = File.Create(strOutFileName)
                    oFSfile.Close()
                    oSWfile = File.AppendText(strOutFileName)

                Else
                    oSWfile = File.AppendText(strOutFileName)

                End If
            Catch ex As Exception
                MsgBox("Error Creating Log File. " & ex.Message & vbCrLf & ex.StackTrace)
                Exit Sub
            End Try

            ' ADIF header fields are written as <NAME:length>value, length counting the value's
            ' characters. Str puts a leading space before non-negative numbers, so Major 1, Minor
            ' 2, Build 3 give "Version 1.2.3", 13 characters, written as
            ' "<PROGRAMVERSION:13>Version 1.2.3"; Trim removes that space from Minor and Build.
            tmp = "SyraVo by N0CALL"
            strHeader = "<PROGRAMID:" & Len(tmp) & ">" & tmp & vbCrLf
            tmp = "Version" & Str(My.Application.Info.Version.Major) & "." & Trim(Str(My.Application.Info.Version.Minor)) & "." & Trim(Str(My.Application.Info.Version.Build))
            strHeader += "<PROGRAMVERSION:" & Len(tmp) & ">" & tmp
            oSWfile.WriteLine(strHeader)
            LogRecord = ""

            ' The shared command object is reused, so its parameters are cleared first to drop any
            ' left from earlier queries.
            command.CommandText = strSQL
            command.Parameters.Clear()
            command.Parameters.AddWithValue("@MyCalsign", Trim(ClublogUploadCallsign))
            dataReader = command.ExecuteReader()
            ' <EOH> starts LogRecord, so it lands at the front of the first record's line; when no
            ' rows come back it is never written.
            LogRecord = "<EOH>" & vbCr
            Dim iRec As Integer = 0
            If dataReader.HasRows Then
                While dataReader.Read()
                    ' A column is written only when it is neither DBNull nor empty, so blank
                    ' columns produce no tag; column names map to ADIF tags, e.g. OPCALL to CALL
                    ' and TimeON to TIME_ON.
                    If Not IsDBNull(dataReader.Item("OPCALL")) Then
                        If Not String.IsNullOrEmpty(dataReader.Item("OPCALL")) Then AppendField("CALL", dataReader.Item("OPCALL"))
                    End If
                    If Not IsDBNull(dataReader.Item("QSO_DATE")) Then
                        If Not String.IsNullOrEmpty(dataReader.Item("QSO_DATE")) Then AppendDateField("QSO_DATE", dataReader.Item("QSO_DATE"))
                    End If
                    If Not IsDBNull(dataReader.Item("TimeON")) Then
                        If Not String.IsNullOrEmpty(dataReader.Item("TimeON")) Then AppendField("TIME_ON", dataReader.Item("TimeON"))
                    End If
                    If Not IsDBNull(dataReader.Item("MODE")) Then
                        If Not String.IsNullOrEmpty(dataReader.Item("MODE")) Then AppendModeField("MODE", dataReader.Item("MODE"))
                    End If
                    If Not IsDBNull(dataReader.Item("BAND")) Then
                        If Not String.IsNullOrEmpty(dataReader.Item("BAND")) Then AppendField("BAND", dataReader.Item("BAND"))
                    End If
                    ' Commas and dots are stripped, then a dot goes after the first 1, 2 or 3
                    ' digits for 7, 8 or 9 digit strings: "14,074,000" becomes "14074000" and then
                    ' "14.074000"; "7.074.000" becomes "7.074000". Any other length leaves strfreq
                    ' empty and FREQ is written with an empty value.
                    If Not IsDBNull(dataReader.Item("FreqID")) Then
                        If Not String.IsNullOrEmpty(dataReader.Item("FreqID")) Then

                        End If
                        Dim tstr As String = Replace(dataReader.Item("FreqID"), ",", "")
                        Dim strfreq As String = ""
                        tstr = Replace(tstr, ".", "")
                        Select Case Len(tstr)
                            Case 7
                                strfreq = Microsoft.VisualBasic.Left(tstr, 1) & "." & Mid(tstr, 2)
                            Case 8
                                strfreq = Microsoft.VisualBasic.Left(tstr, 2) & "." & Mid(tstr, 3)
                            Case 9
                                strfreq = Microsoft.VisualBasic.Left(tstr, 3) & "." & Mid(tstr, 4)
                        End Select
                        AppendField("FREQ", strfreq)

                    End If
                    If Not IsDBNull(dataReader.Item("GridSquare")) Then
                        If Not String.IsNullOrEmpty(dataReader.Item("GridSquare")) Then AppendField("GRIDSQUARE", dataReader.Item("GridSquare"))
                    End If
                    If Not IsDBNull(dataReader.Item("RSTSENT")) Then
                        If Not String.IsNullOrEmpty(dataReader.Item("RSTSENT")) Then AppendField("RST_SENT", dataReader.Item("RSTSENT"))
                    End If
                    If Not IsDBNull(dataReader.Item("SAT_NAME")) Then
                        If Not String.IsNullOrEmpty(dataReader.Item("SAT_NAME")) Then AppendField("SAT_NAME", dataReader.Item("SAT_NAME"))
                    End If
                    If Not IsDBNull(dataReader.Item("TimeOFF")) Then
                        If Not String.IsNullOrEmpty(dataReader.Item("TimeOFF")) Then AppendField("TIME_OFF", dataReader.Item("TimeOFF"))
                    End If
                    If Not IsDBNull(dataReader.Item("RSTRCVD")) Then
                        If Not String.IsNullOrEmpty(dataReader.Item("RSTRCVD")) Then AppendField("RST_RCVD", dataReader.Item("RSTRCVD"))
                    End If
                    If Not IsDBNull(dataReader.Item("NOTES")) Then
                        If Not String.IsNullOrEmpty(dataReader.Item("NOTES")) Then AppendField("NOTES", dataReader.Item("NOTES"))
                    End If
                    If Not IsDBNull(dataReader.Item("DXCC")) Then
                        If Not String.IsNullOrEmpty(dataReader.Item("DXCC")) Then AppendField("DXCC", dataReader.Item("DXCC"))
                    End If
                    If Not IsDBNull(dataReader.Item("OPERATOR")) Then
                        If Not String.IsNullOrEmpty(dataReader.Item("OPERATOR")) Then AppendField("OPERATOR", dataReader.Item("OPERATOR"))
                    End If
                    ' The whole record, closed with <EOR>, is written as one line; setClublogFlags
                    ' depends on <CALL and <EOR> sharing a line.
                    LogRecord += "<EOR>" & vbCrLf
                    If DebugEnabled = True Then DebugLog("Export record # " & iRec, LogRecord)
                    oSWfile.WriteLine(LogRecord)
                    LogRecord = ""
                    iRec += 1
                End While
            Else
                ' No rows: the empty file is closed and deleted and the shared command is replaced
                ' before leaving, so nothing is uploaded.
                If DebugEnabled = True Then DebugLog("Clublog Export And Upload" & " No Records to Upload Found. Aborting Upload..", "")
                MsgBox("No records are flagged to be uploaded to Clublog!" & vbCrLf & "Upload routine aborted...", MsgBoxStyle.OkOnly, "No Records Found!")
                oSWfile.Close()
                command.Dispose()
                command = New SQLiteCommand("", connection)
                dataReader = Nothing
                If File.Exists(strOutFileName) Then Kill(strOutFileName)
                Exit Sub
            End If
            oSWfile.Close()

            ' The shared command is disposed and replaced with a fresh one bound to the same
            ' connection so later code finds a usable command.
            command.Dispose()
            command = New SQLiteCommand("", connection)
            dataReader = Nothing

            ' Both paths point to the new file: UploadToClubLog reads the text box, and
            ' setClublogFlags reads ClublogFileName after the text box has been cleared.
            txtUploadADIFtoClublog.Text = Application.StartupPath & "\Clublog.adi"
            ClublogFileName = Application.StartupPath & "\Clublog.adi"
            UploadToClubLog()
            If ErrorTrapped = True Then
                MsgBox("During your upload to Clublog an Error Or Warning occured." & vbCrLf & "The file located in this programs directory called DebugFile.txt" & vbCrLf & "Has the information returned from eQSL's servers. Because " & vbCrLf & "of this error the upload flags for these qso's have not been changed. " & vbCrLf & "And will them to re-uploaded again after the error is corrected.", MsgBoxStyle.OkOnly, "Clublog Upload Error.")
            Else
                setClublogFlags()
            End If
            ' Reset once the outcome has been acted on, so the next export starts clean.
            ErrorTrapped = False
        Catch ex As Exception
            MsgBox("Error Creating Log File. " & ex.Message & vbCrLf & ex.StackTrace)
            DebugLog("ExportQsosfor Clublog Error", ex.Message & vbCrLf & ex.StackTrace)
            command.Dispose()
            command = New SQLiteCommand("", connection)
            dataReader = Nothing

        End Try


    End Sub

    ''' <summary>
    ''' Re-reads an uploaded ADIF file and, for each line that holds a complete record, pulls out
    ''' call, mode and date and marks the matching TBLNewLog rows as sent. OutFile, when given,
    ''' replaces ClublogFileName as the source.
    ''' </summary>
    Public Sub setClublogFlags(Optional OutFile As String = "")
        Dim oStRdr As StreamReader

        Dim strSubmode As String = ""
        Dim sUpD As String = ""
        If Len(OutFile) > 0 Then
            ' Encoding.Default reads the file in the system's default code page on .NET Framework.
            oStRdr = New StreamReader(OutFile, System.Text.Encoding.Default)
        Else
            oStRdr = New StreamReader(ClublogFileName, System.Text.Encoding.Default)

        End If

        Dim strbuf As String = ""
        Dim strSQL As String = ""
        Try
            Do
                strbuf = oStRdr.ReadLine()
                ' Only lines holding both <CALL and <EOR> are treated as records, so a record
                ' spread over several lines is skipped; the export writes each record on one line.
                If InStr(strbuf, "<CALL", CompareMethod.Binary) > 0 And InStr(strbuf, "<EOR>", CompareMethod.Binary) > 0 Then
                    ' The call is the text after '>' inside the extracted piece; for a piece such
                    ' as "5>ABCDE", tpos is 2 and the call is "ABCDE".
                    Dim tstr As String = Trim(DraveNix.Module1.Extract(strbuf, "<CALL:", "<"))
                    Dim tpos As Short = InStr(tstr, ">")
                    tstr = Trim(Mid(tstr, tpos + 1))
                    ' Mid from position 3 drops a one-digit length and its '>', e.g. "2>CW" gives
                    ' "CW".
                    Dim tMode As String = DraveNix.Module1.Extract(strbuf, "<MODE:", "<")
                    tMode = Trim(Mid(tMode, 3))
                    ' For MFSK records with submode FST4, FT4, Q65 or FST4W, the submode name is
                    ' used as the mode in the WHERE clause below; other MFSK submodes keep "MFSK".
                    If tMode = "MFSK" Then
                        strSubmode = DraveNix.Module1.Extract(strbuf, "<SUBMODE:", "<")
                        strSubmode = Trim(Mid(strSubmode, 3))
                        If strSubmode = "FST4" Or strSubmode = "FT4" Or strSubmode = "Q65" Or strSubmode = "FST4W" Then
                            tMode = strSubmode
                        End If
                    Else
                        strSubmode = ""

                    End If
                    ' The ":D>" test looks at the whole line: when present, the date piece is
                    ' taken to carry a type indicator, as in "8:D>YYYYMMDD", and four characters
                    ' are dropped; otherwise "8>YYYYMMDD" loses two.
                    If InStr(strbuf, ":D>", CompareMethod.Binary) > 0 Then
                        sUpD = DraveNix.Module1.Extract(strbuf, "<QSO_DATE:", "<")
                        sUpD = Mid(sUpD, 5)
                    Else
                        sUpD = DraveNix.Module1.Extract(strbuf, "<QSO_DATE:", "<")
                        sUpD = Mid(sUpD, 3)
                    End If

                    ' A missing call, mode or date ends the whole method, so later records in the
                    ' file are not flagged.
                    If tstr = "" Or tMode = "" Or sUpD = "" Then
                        Exit Sub
                    End If
                    If DebugEnabled = True Then DebugLog("Clublog Upload - Updating Qso Flags for " & tstr & " - " & tMode & " - " & sUpD, "")

                    If connection.State = ConnectionState.Closed Then

                        connection.Open()
                    End If

                    ' dbCommand holds "UPDATE" while rows are being updated and is cleared once
                    ' the file is finished.
                    dbCommand = "UPDATE"
                    strSQL = "UPDATE TBLNewLog SET"
                    command.Parameters.Clear()

                    strSQL &= " ClublogSend = @ClublogSend"
                    command.Parameters.AddWithValue("@ClublogSend", "N")

                    strSQL &= ", ClublogSent = @ClublogSent"
                    command.Parameters.AddWithValue("@ClublogSent", "Y")

                    strSQL &= ", ClublogSentDate = @ClublogSentDate"
                    command.Parameters.AddWithValue("@ClublogSentDate", Format(GMTNow, "yyyyMMdd"))
                    ' Every row matching call, mode and date is flagged, so several QSOs with the
                    ' same station, mode and day are all marked. ClublogSend becomes 'N' so the
                    ' default export skips them, and the sent date is GMT in yyyyMMdd form.
                    strSQL &= " WHERE OPCALL = @OPCALL and MODE = @MODE and QSO_DATE = @QSO_DATE"
                    command.Parameters.AddWithValue("@OPCALL", Trim(tstr))
                    command.Parameters.AddWithValue("@MODE", Trim(tMode))
                    command.Parameters.AddWithValue("@QSO_DATE", Trim(sUpD))
                    ClublogStatus.Text = ""
                    command.CommandText = strSQL
                    Dim iCount As Integer = command.ExecuteNonQuery()
                    ' ExecuteNonQuery returns the number of rows changed, so 0 means no row
                    ' matched the three values.
                    If iCount = -1 Or iCount = 0 Then
                        ClublogStatus.Text = "Qso with " & tstr & " update has failed."
                        DebugLog("Clublog Upload" & " - " & "DataBase fialed Flag Set", vbCrLf & strSQL)
                    Else
                        ClublogStatus.Text = "Qso with " & tstr & " has been updated."
                        DebugLog("Clublog Upload" & " - " & "DataBase updated Flag Set", vbCrLf & strSQL)
                    End If
                    Application.DoEvents()
                End If

            Loop Until strbuf Is Nothing
            oStRdr.Close()
            dbCommand = ""
        Catch ex As Exception
            ' Errors are only logged, leaving the QSOs handled so far flagged and the rest
            ' untouched.
            DebugLog("Clublog UpdateFlags" & " " & "ErrorMessage! ", ex.Message & vbCrLf & ex.StackTrace & vbCrLf & strSQL)
        End Try


    End Sub
    ''' <summary>
    ''' Saving on close lets RestoreWindowPosition put the form back in the same place next time.
    ''' </summary>
    Private Sub ClubLog_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        SaveWindowPosition()
    End Sub
    ''' <summary>
    ''' Posts the file named in the upload text box as a multipart form to putlogs.php with email,
    ''' password, callsign and API key, then sorts the reply into success or one of several errors.
    ''' Every error path sets ErrorTrapped and clears Uploading so callers skip flagging and can
    ''' upload again.
    ''' </summary>
    Public Sub UploadToClubLog()
        Dim strHttpResWeb As String
        Dim sErrCode As String = ""

        Dim sURL As String = ServiceBaseURL("Clublog", "https://clublog.org") & "/putlogs.php" ' url of the Clublog Upload server

        ErrorTrapped = False
        Try

            ' Dir returns an empty string when the file does not exist.
            If Dir(txtUploadADIFtoClublog.Text) = "" Then 'No File found?
                SetonTop(False, Handle)
                Dim BadFile As Integer = MsgBox("An Error has occured in uploading your file to the Club Log Server." & vbCrLf & "The following file could not be found:" & vbCrLf & txtUploadADIFtoClublog.Text & vbCrLf & "The error information has also been saved to the DebugLog.txt file.")
                If BadFile > 0 Then
                    If CBool(GetSettings("SetOnTop", "True")) Then SetonTop(True, Handle) ' get back on top if user wants
                End If
                If DebugEnabled = True Then DebugLog("UploadToClubLog - Could not find Upload file Exiting routine.", txtUploadADIFtoClublog.Text)
                ErrorTrapped = True
                Uploading = False
                txtUploadADIFtoClublog.Text = ""
                ClublogStatus.Text = "Error - Could not find Upload File!"
                Exit Sub

            End If
            UploadProgressBar.Visible = True
            UploadProgressbartext.Visible = True

            ClublogStatus.Text = "File Uploading to ClubLog!"
            Application.DoEvents()
            If DebugEnabled = True Then DebugLog("UploadToClubLog - Uploading file to ClubLog Begin", "")
            If DebugEnabled = True Then DebugLog("UploadToClubLog - ClubLog email", ClublogEmailAddress)
            If DebugEnabled = True Then DebugLog("UploadToClubLog - ClubLog password", "********")
            If DebugEnabled = True Then DebugLog("UploadToClubLog - ClubLog callsign", ClublogUploadCallsign)
            If DebugEnabled = True Then DebugLog("UploadToClubLog - ClubLog api", "********")
            If DebugEnabled = True Then DebugLog("UploadToClubLog - ClubLog file", txtUploadADIFtoClublog.Text)

            ' Expect100Continue off sends the POST body without waiting for a 100-Continue reply;
            ' TLS 1.2 is set process-wide for the HTTPS request.
            System.Net.ServicePointManager.Expect100Continue = False
            System.Net.ServicePointManager.SecurityProtocol = Net.SecurityProtocolType.Tls12
            If DebugEnabled = True Then DebugLog("UploadToClubLog - File Upload" & " " & "Begin Upload", "")
            Dim f As New norvanco.http.MultipartForm(sURL)

            f.setField("email", ClublogEmailAddress)
            f.setField("password", ClublogPassword)
            f.setField("callsign", ClublogUploadCallsign)
            f.setField("api", ClubLogAPIKey)

            ' The reply text also goes into the shared ResponseStr.
            ResponseStr = f.sendFile("file", txtUploadADIFtoClublog.Text)
            Dim result As String = ResponseStr
            If DebugEnabled = True Then DebugLog("UploadToClubLog - FileUpload Complete Server Response=", result)
            strHttpResWeb = result
            f = Nothing
            result = Nothing

            ' A rejected login is detected by text before any status code is read.
            If InStr(strHttpResWeb, "Login rejected") > 0 Then
                SetonTop(False, Handle)
                Dim ErrMsg As Integer = MsgBox("Your login was rejected by the Club Log Server." & vbCrLf & "Error Returned:" & strHttpResWeb & vbCrLf & "Please check your login information and try the upload again." & vbCrLf & "The error information has also been saved to the DebugLog.txt file.")
                If ErrMsg > 0 Then
                    If CBool(GetSettings("SetOnTop", "True")) Then SetonTop(True, Handle) ' get back on top if user wants
                End If
                If DebugEnabled = True Then DebugLog("UploadToClubLog - The Clublog Server returned an error while sending the Upload.", strHttpResWeb)

                ErrorTrapped = True
                Uploading = False
                UploadProgressBar.Visible = False
                UploadProgressbartext.Visible = False

                txtUploadADIFtoClublog.Text = ""
                ClublogStatus.Text = ""
                If DebugEnabled = True Then DebugLog("UploadToClubLog - File Upload" & " " & "End - Unsuccessful", "")
                Exit Sub

            End If
            ' The status code is taken as the first three characters of the reply. A reply
            ' starting " - " has no code: it becomes "Not Returned" and the separator is removed,
            ' and since that text does not start with "2" it lands in the generic error branch.
            sErrCode = Microsoft.VisualBasic.Left(strHttpResWeb, 3)
            If sErrCode = " - " Then
                sErrCode = "Not Returned"
                strHttpResWeb = Replace(strHttpResWeb, " - ", "")
            End If
            Dim lResult As Boolean
            ' Any code starting with "2" is logged as success here, but only exactly 200 is
            ' accepted in the Select below.
            If Microsoft.VisualBasic.Left(sErrCode, 1) = "2" Then
                lResult = True
                If DebugEnabled = True Then DebugLog("UploadToClubLog - File Upload" & " " & "End - Successful", "")
                Uploading = False

            Else
                lResult = False
                If DebugEnabled = True Then DebugLog("UploadToClubLog - File Upload" & " " & "End - Unsuccessful", "")
            End If
            If DebugEnabled = True Then DebugLog("UploadToClubLog - ClubLog Upload Status Code", sErrCode)
            If DebugEnabled = True Then DebugLog("UploadToClubLog - ClubLog response from Upload", strHttpResWeb)
            If DebugEnabled = True Then DebugLog("UploadToClubLog - ClubLog Upload Success", lResult)

            Select Case (Microsoft.VisualBasic.Left(sErrCode, 1) = "2")

                Case True
                    Select Case sErrCode
                        ' The string code is compared with the number 200, so "200" matches; other
                        ' 2xx codes such as "201" go to Case Else and are treated as errors.
                        Case 200

                            If DebugEnabled = True Then DebugLog("Uploadsuccess #1", sErrCode & "    " & strHttpResWeb)
                            ' At this point the status text still reads "File Uploading to
                            ' ClubLog!", so this comparison fails and the message-box branch is
                            ' the one that runs.
                            If ClublogStatus.Text = "The Club Log Servers returned: " & strHttpResWeb Then
                                If DebugEnabled = True Then DebugLog("Club Log Return Message", strHttpResWeb)
                                Uploading = False
                            Else

                                SetonTop(False, Handle)
                                Dim msg As Integer = MsgBox("The Club Log Servers returned the following message:" & vbCrLf & vbCrLf & strHttpResWeb & vbCrLf & vbCrLf & "Please Note:" & vbCrLf & "You will receive an email from Club Log" & vbCrLf & "with the status of your upload if you have that option turned on at Club Log.")
                                If msg > 0 Then
                                    If CBool(GetSettings("SetOnTop", "True")) Then SetonTop(True, Handle) ' get back on top if user wants
                                End If

                                If DebugEnabled = True Then DebugLog("Club Log Return Message", strHttpResWeb)
                                ErrorTrapped = False
                                Uploading = False
                                UploadProgressBar.Visible = False
                                UploadProgressbartext.Visible = False
                                ClublogStatus.Text = ""

                            End If
                        Case Else
                            If DebugEnabled = True Then DebugLog("Uploadunsuccessful #1", sErrCode & "    " & strHttpResWeb)
                            SetonTop(False, Handle)
                            Dim ErrMsg As Integer = MsgBox("An Error has occured in uploading your file to the Club Log Server." & vbCrLf & "Error Returned:" & strHttpResWeb & vbCrLf & "Please wait for a few minutes and try the upload again." & vbCrLf & "The error information has also been saved to the DebugLog.txt file.")
                            If ErrMsg > 0 Then
                                If CBool(GetSettings("SetOnTop", "True")) Then SetonTop(True, Handle) ' get back on top if user wants
                            End If
                            If DebugEnabled = True Then DebugLog("UploadToClubLog - Club Log Upload Error1", Str(sErrCode) & vbCrLf & strHttpResWeb)
                            ErrorTrapped = True
                            Uploading = False
                            UploadProgressBar.Visible = False
                            UploadProgressbartext.Visible = False
                            txtUploadADIFtoClublog.Text = ""
                            ClublogStatus.Text = ""
                            Exit Sub

                    End Select

                Case Else
                    Select Case sErrCode

                        ' A 403 reply is reported as either wrong account details or a log already
                        ' uploaded.
                        Case "403"

                            If DebugEnabled = True Then DebugLog("Uploadunsuccessful #2 Error 403", sErrCode & "    " & strHttpResWeb)
                            strHttpResWeb = result
                            SetonTop(False, Handle)
                            Dim callin As Integer = MsgBox("An Error has occured in uploading your file to the Club Log Server." & vbCrLf & vbCrLf & strHttpResWeb & vbCrLf & vbCrLf & "Either you have entered the wrong user information." & vbCrLf & "Or this log has already been uploaded." & vbCrLf & "The error information has been saved to the DebugLog.txt file.")
                            If callin > 0 Then
                                If CBool(GetSettings("SetOnTop", "True")) Then SetonTop(True, Handle) ' get back on top if user wants
                            End If
                            ErrorTrapped = True
                            Uploading = False
                            UploadProgressBar.Visible = False
                            UploadProgressbartext.Visible = False

                            txtUploadADIFtoClublog.Text = ""
                            ClublogStatus.Text = ""
                            Exit Sub


                        Case Else
                            If DebugEnabled = True Then DebugLog("Uploadunsuccessful #3", sErrCode & "    " & strHttpResWeb)
                            ' The form is brought to the foreground so the error message is seen.
                            SetForegroundWindow(Handle)
                            ErrorTrapped = True
                            SetonTop(False, Handle)
                            Dim ErrMsg As Integer = MsgBox("An Error has occured in uploading your file to the Club Log Server." & vbCrLf & vbCrLf & strHttpResWeb & vbCrLf & vbCrLf & "Please wait for a few minutes and try the upload again." & vbCrLf & " If the problem continues try going to the Club Log website" & vbCrLf & "and try uploading it there.." & vbCrLf & "The error information has been saved to the DebugLog.txt file also.")
                            If ErrMsg > 0 Then
                                If CBool(GetSettings("SetOnTop", "True")) Then SetonTop(True, Handle) ' get back on top if user wants
                            End If
                            ErrorTrapped = True
                            Uploading = False
                            UploadProgressBar.Visible = False
                            UploadProgressbartext.Visible = False
                            txtUploadADIFtoClublog.Text = ""
                            ClublogStatus.Text = ""
                            Exit Sub

                    End Select

            End Select


            ' Reached only after a 200 reply; the text box is cleared so the next upload needs a
            ' file chosen or exported again, and ErrorTrapped stays False.
            txtUploadADIFtoClublog.Text = ""
            ClublogStatus.Text = ""


            Uploading = False


        Catch ex As Exception
            ' Any exception counts as a failed upload; it is logged but no message is shown.
            ErrorTrapped = True
            Uploading = False
            DebugLog("Error- Main.UploadtoClublog", ex.Message & vbCrLf & ex.StackTrace)

            Exit Sub
        End Try

    End Sub
    'Verify the OPERATOR callsign in the ADIF file matches the selected upload callsign
    Private Function ChkCorrectCallinFile(filename As String) As Boolean
        ' On Error with Resume Next at errX means any runtime error continues at the next
        ' statement instead of leaving. The first OPERATOR tag decides: True when it matches the
        ' upload callsign, False on a mismatch or a missing file, and the user decides when no tag
        ' is found. ChDir lets a relative file name resolve in the program folder.
        On Error GoTo errX
        ChDir(Application.StartupPath)
        If Dir(filename) <> "" Then
            Dim razy As Integer
            Dim mylen As Integer

            ' FileShare.ReadWrite lets the file be read while another process has it open for
            ' writing.
            Using fs As FileStream = New FileStream(filename, FileMode.Open,
                                                    FileAccess.Read, FileShare.ReadWrite)
                Using oStRdr As StreamReader = New StreamReader(fs)
                    Dim strbuf As String = oStRdr.ReadLine()
                    Dim mystr As String
                    Dim mystr1 As String
                    Do While Not strbuf Is Nothing

                        If InStr(strbuf, "<OPERATOR:") > 0 Then
                            ' mystr1 is the length part of the tag, e.g. "5" in "<OPERATOR:5>".
                            mystr1 = DraveNix.Module1.Extract(strbuf, "<OPERATOR:", ">")

                            mystr = "<OPERATOR:" & mystr1 & ">"
                            razy = InStr(1, strbuf, mystr)
                            ' "<OPERATOR:" is 10 characters, so one length digit plus '>' makes 12
                            ' and two digits make 13. For "<OPERATOR:5>ABCDE" at position 1, razy
                            ' becomes 13 and Mid(strbuf, 13, 5) gives "ABCDE". mystr1 is compared
                            ' with 10 through implicit numeric conversion.
                            If mystr1 < 10 Then
                                razy = razy + 12
                            Else
                                razy = razy + 13
                            End If
                            ' OpCall is a shared field, so the value read here stays available
                            ' after the check.
                            OpCall = Mid(strbuf, razy, mystr1)
                            If UCase(OpCall) = UCase(ClublogUploadCallsign) Then
                                ChkCorrectCallinFile = True

                                Exit Function
                            Else
                                MsgBox("The wrong operator call was found in the upload file. Only the call that is set in the program can be uploaded at one time. If not the wrong call will signed with the wrong information.")
                                SetonTop(True, Handle)

                                ChkCorrectCallinFile = False
                                Exit Function
                            End If

                        End If
                        strbuf = oStRdr.ReadLine()
                        Application.DoEvents()
                    Loop
                End Using
            End Using
            ' A Yes answer returns True; any other answer returns False.
            mylen = MsgBox("There was no OPERATOR callsign found in the ADIF file" & vbCrLf & "for me to compare to the Tqsl Station Data that is currently loaded." & vbCr & "Would you like to continue uploading this file anyway?")
            If mylen = vbYes Then
                ChkCorrectCallinFile = True

                Exit Function
            Else
                ChkCorrectCallinFile = False

                Exit Function
            End If
        Else
            ChkCorrectCallinFile = False

            Exit Function
        End If

' Resume Next returns to the statement after the one that failed.
errX:
        Resume Next

    End Function

    ''' <summary>
    ''' Requests the match report from getmatches.php, saves the JSON reply under a time-stamped
    ''' name in the report folder, moves the last-download date to now, and passes the saved file to
    ''' SyncReport.
    ''' </summary>
    Public Sub DownloadfromClublog()
        Dim strClubLogGetURL As String = ""
        Dim strClubLogdownLoadData As String = ""
        Dim sDirfilename As String = ""
        Dim strclublogfirstdownload As Boolean = False
        Dim sWebRes As Short
        Dim sNumberofcallssigns As Integer

        ' Only an empty or blank callsign stops the download; "None Set" counts as a callsign
        ' here.
        If Trim(ClublogUploadCallsign) = "" Then
            MsgBox("There are no active Callsigns selected for download to take place. Setup callsign(s) to be used with Clublog in the setup area" & vbCrLf & "All callsigns used for this account need to be entered in the callsign listbox in the setup section.")

            Exit Sub
        End If
        ' Until the first download completes the request carries no start date and asks for all
        ' matches; afterwards it adds year, month and day from the date picker.
        strclublogfirstdownload = CBool(GetSettings("ClublogFirstDownloadComplete", False))

        ClublogStatus.Text = "Sending information request to Clublog Server"
        Application.DoEvents()

        If Not strclublogfirstdownload Then
            ' Only the password is URL-encoded; email, callsign and key are inserted as they are.
            strClubLogGetURL = ServiceBaseURL("Clublog", "https://clublog.org") & "/getmatches.php" & "?api=" & ClubLogAPIKey & "&email=" & ClublogEmailAddress & "&password=" & WebUtility.UrlEncode(ClublogPassword) & "&callsign=" & ClublogUploadCallsign
        Else
            ' Each date part is zero-padded, e.g. month "05" and day "07".
            strClubLogGetURL = ServiceBaseURL("Clublog", "https://clublog.org") & "/getmatches.php" & "?api=" & ClubLogAPIKey & "&email=" & ClublogEmailAddress & "&password=" & WebUtility.UrlEncode(ClublogPassword) & "&callsign=" & ClublogUploadCallsign & "&startyear=" & Format(DateofLastClublogDownload.Value, "yyyy") & "&startmonth=" & Format(DateofLastClublogDownload.Value, "MM") & "&startday=" & Format(DateofLastClublogDownload.Value, "dd")
        End If
        ' The key and the encoded password are replaced by asterisks before the URL is logged.
        If DebugEnabled = True Then DebugLog("Initial Download Request Sent to Clublog", "URL= " & Replace(Replace(strClubLogGetURL, ClubLogAPIKey, "********"), WebUtility.UrlEncode(ClublogPassword), "********"))
        Try
            Dim targetUrl As String = strClubLogGetURL
            System.Net.ServicePointManager.SecurityProtocol = Net.SecurityProtocolType.Tls12
            Dim theWebClient As Net.WebClient = New Net.WebClient()
            ' DownloadString blocks the form until the reply arrives; only WebException is caught
            ' here.
            Dim response As String = theWebClient.DownloadString(targetUrl)
            strClubLogdownLoadData = response

        Catch ex As System.Net.WebException
            Dim sResponse As String = If(ex.Response IsNot Nothing, ex.Response.ToString, ex.Message)
            MsgBox("While trying to download the Clublog Match report the following error was recieved: " & vbCr & sResponse)
            If DebugEnabled = True Then DebugLog("Download Clublog Match Report Failed! Error returned: ", sResponse & vbCrLf & ex.StackTrace)
            Exit Sub

        End Try
        ' The folder is re-read from settings because the previous download left the field holding
        ' a file path.
        ClublogReportpath = GetSettings("ClublogReportPath", "Not Set")
        ClublogStatus.Text = "Information received. Saving Report file. "
        If ClublogReportpath = "Not Set" Or ClublogReportpath = "" Then
            ClublogReportpath = Application.StartupPath & "\Clublog Reports"
        End If

        ' Dir with the Directory attribute returns an empty string when the folder is missing, and
        ' BuildPath then creates it.
        If Dir(ClublogReportpath, FileAttribute.Directory) = "" Then
            BuildPath(ClublogReportpath)

        End If


        ' The login check runs before the file is written and before the date moves on, so a
        ' rejected login leaves the next attempt starting from the same date.
        If InStr(strClubLogdownLoadData, "Username/password incorrect") > 0 Then
            SetonTop(False, Handle)
            Dim ErrMsg As Short = MsgBox("The Clublog Server reports back that your User Name or Password is incorrect!." & vbCrLf & "Please check your user settings and try the upload again.")
            If ErrMsg > 0 Then
                If CBool(GetSettings("SetOnTop", "True")) Then SetonTop(True, Handle) ' get back on top if user wants
            End If
            ClublogStatus.Text = "Clublog UserName or password is incorrect."
            Exit Sub

        End If


        ' The name comes from CStr(Now) with "/" and ":" removed, so its form follows the current
        ' culture and any spaces remain; a text like "M/D/YYYY H:MM:SS" becomes "MDYYYY HMMSS".
        Dim sFTdate As String = Replace(CStr(DateTime.Now), "/", "")
        sFTdate = Replace(sFTdate, ":", "")

        sDirfilename = ""
        sDirfilename = ClublogReportpath & "\" & sFTdate & "_ClublogDownloadQSOReport.json"
        ' An existing file of the same name is deleted, so FileMode.Append below creates a new
        ' file.
        If Dir(sDirfilename) <> "" Then
            Kill(sDirfilename)
        End If
        Try

            Using fs As FileStream = New FileStream(sDirfilename, FileMode.Append,
                                                    FileAccess.Write, FileShare.ReadWrite)
                Using oStWtr As StreamWriter = New StreamWriter(fs)

                    oStWtr.Write(strClubLogdownLoadData)

                End Using
            End Using
        Catch ex As System.Exception
            ' A write failure is only reported; the method continues, and the download flag and
            ' date are still updated.
            MsgBox("Error writing clublog return", vbOKOnly, "Error writting return.")
            DebugLog("Error writting clublog return.", sDirfilename & vbCrLf & ex.Message & vbCrLf & ex.StackTrace)
        End Try

        ' Marking the first download done and setting the date to now makes the next request start
        ' from today.
        SaveSettings("ClublogFirstDownloadComplete", True)
        DateofLastClublogDownload.CustomFormat = "yyyy-MM-dd"
        DateofLastClublogDownload.Value = Now
        SaveSettings("LastClublogQSODownload", DateofLastClublogDownload.Value)

        If DebugEnabled = True Then DebugLog("Last Clublog download Set.", DateofLastClublogDownload.Value)
        ClublogStatus.Text = "Processing Complete! " & Str(sNumberofcallssigns) & " Records downloaded from the Clublog server."
        ' SyncReport runs on the saved file in both branches; ClublogReportpath now holds that
        ' file path rather than the folder.
        If Len(strClubLogdownLoadData) > 0 Then
            SetonTop(False, Handle)
            sWebRes = MsgBox("The Clublog Download Report has been downloaded To:" & vbCrLf & sDirfilename & vbCrLf & vbCrLf & "By clicking the OK button this will start to import this file.")
            If sWebRes > 0 Then
                If CBool(GetSettings("SetOnTop", "True")) Then SetonTop(True, Handle) ' get back on top if user wants
            End If
            ClublogReportpath = sDirfilename
            If DebugEnabled = True Then DebugLog("Records Returned from Clublog", sNumberofcallssigns & "    " & ClublogReportpath)
            SyncReport(ClublogReportpath)

        Else
            If DebugEnabled = True Then DebugLog("No Records Returned from Clublog", sNumberofcallssigns & "    " & ClublogReportpath)
            SetonTop(False, Handle)
            sWebRes = MsgBox("No New Records have been downloaded from the Clublog Server." & vbCrLf & "The Clublog Download Report has been downloaded to:" & vbCrLf & sDirfilename & vbCrLf)
            If sWebRes > 0 Then
                If CBool(GetSettings("SetOnTop", "True")) Then SetonTop(True, Handle) ' get back on top if user wants

            End If
            ClublogReportpath = sDirfilename
            SyncReport(ClublogReportpath)

        End If

    End Sub

    ''' <summary>
    ''' Reads the Club Log match report and, for each entry, looks up the QSO in TBLNewLog by
    ''' callsign, call, mode, date and band, picks a row whose time is close, and marks it received.
    ''' The JSON is parsed by plain string splitting, so each entry must be call, DXCC, date-time,
    ''' band and mode in that order. Entries with no matching row are collected and written to
    ''' ClublogNotinLog.txt at the end.
    ''' </summary>
    Public Sub SyncReport(Filename As String)
        Dim dataReader As SQLiteDataReader = Nothing
        Dim strSQL As String = ""

        Dim jsonstr As String = ""
        Dim records() As String
        Dim fields() As String
        Dim dts() As String
        Dim sCall As String = ""
        Dim sDXCC As String = ""
        Dim sDate As String = ""
        Dim sminstmp As String = ""
        Dim stime1 As String = ""
        Dim sband As String = ""
        Dim sMode As String = ""
        Dim scallx As String = ""
        Dim sDxccx As String = ""
        Dim sDatex As String = ""
        Dim stimex As String = ""
        Dim sbandx As String = ""
        Dim sModex As String = ""
        Dim sRecID As String = ""
        jsonstr = System.IO.File.ReadAllText(Filename)
        ' "[]" is an empty array, meaning the report holds no matches.
        If jsonstr = "[]" Then
            Exit Sub
        End If
        ' Remove(0, 3) drops "[[" and the opening quote of the first call, then every quote is
        ' removed. For [["C1",D,"YYYY-MM-DD HH:MM:SS",B,"M"],["C2",...]] the split on "],[" yields
        ' "C1,D,YYYY-MM-DD HH:MM:SS,B,M" and so on.
        jsonstr = jsonstr.Remove(0, 3)
        jsonstr = Replace(jsonstr, Chr(34), "")
        ' The closing brackets of the last record go too, so it is read like the others.
        jsonstr = Replace(Trim(jsonstr), "]]", "")

        records = Split(jsonstr, "],[")

        Dim upperrecs As Integer = UBound(records)

        Dim Cancelcall As Boolean = False
        Cancelcall = False
        For iloop As Integer = 0 To UBound(records)
            fields = Split(records(iloop), ",")
            sCall = fields(0)
            ' JSON writes "/" as "\/", so removing backslashes turns "C1\/P" into "C1/P".
            sCall = Replace(sCall, "\", "")
            sDXCC = fields(1)
            sminstmp = fields(2)
            ' "YYYY-MM-DD HH:MM:SS" becomes "YYYYMMDD HHMMSS"; the split on the space gives the
            ' date in QSO_DATE form and a six-digit time.
            sminstmp = Replace(sminstmp, "-", "")
            sminstmp = Replace(sminstmp, ":", "")
            sband = fields(3)
            ' "M" is appended so "20" becomes "20M" to match BAND text; LIKE without wildcards in
            ' SQLite matches ignoring ASCII case.
            sband = sband & "M"
            sMode = fields(4)

            dts = Split(sminstmp, " ")
            sDate = dts(0)
            stime1 = dts(1)
            ' A new command per entry shadows the shared one, leaving the shared command
            ' untouched, and is disposed at End Using.
            Using command = New SQLiteCommand("", connection)
                ' Time is not in the query; the time check below picks among the rows returned.
                strSQL = "SELECT * FROM TBLNewLog where MyCalsign = @MyCalsign and OPCALL = @OPCALL and MODE = @MODE and QSO_DATE = @QSO_DATE and BAND LIKE @BAND"
                command.CommandText = strSQL
                command.Parameters.AddWithValue("@MyCalsign", Trim(ClublogUploadCallsign))
                command.Parameters.AddWithValue("@OPCALL", sCall)
                command.Parameters.AddWithValue("@MODE", sMode)
                command.Parameters.AddWithValue("@QSO_DATE", sDate)
                command.Parameters.AddWithValue("@BAND", sband)

                DebugLog("SyncReport Start Routine SQL= ", vbCrLf & strSQL)
                dataReader = command.ExecuteReader()


                If dataReader.HasRows Then
                    DebugLog("ClublogImportSyncFile() - Record(" & iloop & ") Found In Log.", "Loading Info")
                    ' These locals are declared outside the outer loop and only overwritten by
                    ' non-empty values, so a blank column keeps the value from an earlier row or
                    ' entry.
                    While dataReader.Read()
                        If Not IsDBNull(dataReader.Item("OPCALL")) Then
                            If Not String.IsNullOrEmpty(dataReader.Item("OPCALL")) Then scallx = Trim(dataReader.Item("OPCALL"))


                        End If
                        If Not IsDBNull(dataReader.Item("DXCC")) Then
                            If Not String.IsNullOrEmpty(dataReader.Item("DXCC")) Then sDxccx = Trim(dataReader.Item("DXCC"))


                        End If
                        If Not IsDBNull(dataReader.Item("QSO_DATE")) Then
                            If Not String.IsNullOrEmpty(dataReader.Item("QSO_DATE")) Then sDatex = Trim(dataReader.Item("QSO_DATE"))


                        End If

                        If Not IsDBNull(dataReader.Item("TimeON")) Then
                            If Not String.IsNullOrEmpty(dataReader.Item("TimeON")) Then stimex = Trim(dataReader.Item("TimeON"))


                        End If
                        If Not IsDBNull(dataReader.Item("BAND")) Then
                            If Not String.IsNullOrEmpty(dataReader.Item("BAND")) Then sbandx = Trim(dataReader.Item("BAND"))


                        End If
                        If Not IsDBNull(dataReader.Item("MODE")) Then
                            If Not String.IsNullOrEmpty(dataReader.Item("MODE")) Then sModex = Trim(dataReader.Item("MODE"))


                        End If
                        If Not IsDBNull(dataReader.Item("ID")) Then
                            If Not String.IsNullOrEmpty(dataReader.Item("ID")) Then sRecID = Trim(dataReader.Item("ID"))


                        End If

                        DebugLog("ClublogImportSyncFile() - Record(" & iloop & ") LogInfo", scallx & " - " & sDxccx & " - " & sDatex & " - " & stimex & " - " & sbandx & " - " & sModex)
                        ' The mode test only asks whether the log mode is contained in the report
                        ' mode.
                        If sCall = scallx And sDate = sDatex And sband = sbandx And InStr(sMode, sModex) > 0 Then
                            ' Only the first four digits, HHMM, are compared as numbers. Log
                            ' "1234" against report "123900" gives 1234 and 1239, so Diff is 5 and
                            ' the row is accepted.
                            Dim itimeA As Short = Val(Microsoft.VisualBasic.Left(stimex, 4))
                            Dim itimeB As Short = Val(Microsoft.VisualBasic.Left(stime1, 4))
                            If itimeA = itimeB Then
                                Diff = 0
                            ElseIf itimeA < itimeB Then
                                Diff = itimeB - itimeA
                            Else
                                Diff = itimeA - itimeB
                            End If
                            ' Diff is never negative by construction. The first row within 15 ends
                            ' the loop; if none is, the loop runs out and the values and Diff of
                            ' the last row compared are kept for the update.
                            If Diff < 15 And Diff >= 0 Then

                                DebugLog("ClublogImportSyncFile() -" & "Qso Found " & " Diff <15- Exiting While", Diff)
                                Exit While
                            Else

                                DebugLog("ClublogImportSyncFile() -" & "Qso Found " & "Diff >15 - Exiting While", Diff)
                            End If

                        End If

                    End While

                    dataReader.Close()

                Else
                    Dim sNotIn As String = ""
                    DebugLog("ClublogImportSyncFile() - Record(" & iloop & ") Not Found In Log.", sCall)
                    ' Cancel only stops further prompts; every missing entry is still added to the
                    ' not-in-log list.
                    If Not Cancelcall Then
                        Dim callout As Short = MsgBox("The Qso With " & sCall & " was Not found In the log." & vbCrLf & vbCrLf & "If you would Like To cancel this output press Cancel." & vbCrLf & "Calls Not found In log will be shown" & vbCrLf & " after finishing import." & vbCrLf, MsgBoxStyle.OkCancel, "Not found In Log!")
                        If callout = vbCancel Then
                            Cancelcall = True
                        End If
                        sNotIn = sCall & " - " & sDXCC & " - " & sDate & " - " & stime1 & " - " & sband & " - " & sMode
                        ClublogNILString = ClublogNILString & sNotIn & vbCrLf

                    Else
                        sNotIn = sCall & " - " & sDXCC & " - " & sDate & " - " & stime1 & " - " & sband & " - " & sMode
                        ClublogNILString = ClublogNILString & sNotIn & vbCrLf

                    End If
                    dataReader.Close()

                    ' Skips the update, since there is no row ID for this entry.
                    Continue For

                End If
            End Using

            Using command = New SQLiteCommand("", connection)

                InitializeDb()

                ' Updates the row whose ID was read last, setting call, DXCC, date and band only
                ' where the report value equals the log value, which writes the same value back.
                strSQL = "UPDATE TBLNewLog" & " Set"
                command.Parameters.Clear()
                If sCall <> "" And sCall = scallx Then
                    strSQL += " OPCALL = @OPCALL"
                    command.Parameters.AddWithValue("@OPCALL", Trim(scallx))

                End If

                If sDXCC <> "" And sDXCC = sDxccx Then
                    strSQL += ", DXCC = @DXCC"
                    command.Parameters.AddWithValue("@DXCC", Trim(sDxccx))

                End If


                If sDate <> "" And sDate = sDatex Then
                    strSQL += ", QSO_DATE = @QSO_DATE"

                    command.Parameters.AddWithValue("@QSO_DATE", Trim(sDatex))

                End If
                If stime1 <> "" Then
                    ' With Diff under 15 the log's own time is kept; otherwise the six-digit
                    ' report time replaces it.
                    If Diff < 15 Then
                        strSQL += ", TimeON = @TimeON"
                        command.Parameters.AddWithValue("@TimeON", Trim(stimex))
                    Else
                        strSQL += ", TimeON = @TimeON"
                        command.Parameters.AddWithValue("@TimeON", Trim(stime1))

                    End If
                End If
                If sband <> "" And sband = sbandx Then
                    strSQL += ", BAND = @BAND"

                    command.Parameters.AddWithValue("@BAND", Trim(sbandx))

                End If
                ' MODE is set to the log's mode, not the report's.
                If sMode <> "" Then
                    strSQL += ", MODE = @MODE"
                    command.Parameters.AddWithValue("@MODE", Trim(sModex))

                End If
                'Mark record as update from Clublog
                strSQL += ", ClublogRcvd = @ClublogRcvd"

                command.Parameters.AddWithValue("@ClublogRcvd", "Y")

                ' The received date is GMT in yyyyMMdd form.
                strSQL += ", ClublogRcvdDate = @ClublogRcvdDate"

                command.Parameters.AddWithValue("@ClublogRcvdDate", Format(GMTNow, "yyyyMMdd"))

                strSQL += " WHERE ID = @ID"
                command.Parameters.AddWithValue("@ID", sRecID)


                DebugLog("LOTWImportSyncFile - Update Record SQL -" & vbCrLf, strSQL)

                command.CommandText = strSQL
                Dim rowupdate As Integer
                Try

                    command.CommandText = strSQL
                    rowupdate = command.ExecuteNonQuery()
                Catch ex As SQLiteException
                    DebugLog("LOTWImportSyncFile" & " SQLError- " & sCall & "   ", ex.Message & vbCrLf & ex.StackTrace)
                Finally

                    ' Only -1 is reported as a failure; any other count is reported as updated.
                    If rowupdate = -1 Then
                        ClublogStatus.Text = sCall & " Clublog Record failed to update!"
                        DebugLog("ClublogImportSyncFile" & " - " & sCall & " " & "Clublog Record failed to update!", "")
                    Else
                        ClublogStatus.Text = sCall & " Clublog Record updated!"
                        DebugLog("ClublogImportSyncFile" & " - " & sCall & " " & "Clublog Record updated", "")
                    End If

                End Try

                Application.DoEvents()

            End Using
        Next
        ClublogStatus.Text = "Clublog Import Complete."
        ' The old not-in-log file is deleted and a new one is written with a header line naming
        ' the columns.
        If ClublogNILString <> "" Then
            Dim str4 As String = ""
            str4 = "The following callsign records were not matched in your log." & vbCrLf & "This could be the result of wrong or missing information in your log. " & vbCrLf & "After checking/correcting your log change the date of your last download" & vbCrLf & "and download this information again from Clublog." & vbCrLf & vbCrLf
            str4 += "CALL - DXCC - QSO Date - QSO Time - BAND - Mode" & vbCrLf
            ClublogNILString = str4 & ClublogNILString
            Dim tFileName = Application.StartupPath & "\ClublogNotinLog.txt"
            If Dir(tFileName) <> "" Then
                Kill(tFileName)
            End If
            Using fs As FileStream = New FileStream(tFileName, FileMode.Append,
                                                            FileAccess.Write, FileShare.ReadWrite)
                Using oStWtr As StreamWriter = New StreamWriter(fs)
                    oStWtr.Write(ClublogNILString)
                End Using
            End Using
            Dim viewfile As DialogResult = MsgBox("During the Clublog Import some records were not found in your log. These records were saved in the file " & vbCrLf & tFileName & " ." & vbCrLf & "Would you like to view this file now? ", MsgBoxStyle.YesNo, "Not in Log!")
            ' MsgBoxResult.Yes and DialogResult.Yes share the value 6, so this comparison holds.
            If viewfile = DialogResult.Yes Then
                Dim psi As New ProcessStartInfo
                ' Notepad is started with the report path as its argument; a start failure only
                ' shows a message.
                psi.WorkingDirectory = Application.StartupPath & "\"
                psi.FileName = "notepad.exe"
                psi.Arguments = tFileName

                Try
                    Process.Start(psi)
                Catch
                    MsgBox("Can't start notepad.exe - you need to fix your windows installation")
                End Try
            End If
        End If
    End Sub

End Class
