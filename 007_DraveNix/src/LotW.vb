' Handles the LOTW exchange for the logbook database: it signs and uploads ADIF files through the
' external TQSL program, downloads QSL reports from the LOTW server, and merges those reports back
' into TBLNewLog. Initialize and LOTWSetupLoad fill the form from saved settings and the TQSL
' station_data file. ExportQsosforLOTW writes pending contacts to LOTW.adi and hands it to
' Uploadtolotw, which runs TQSL and then setLOTWFlags to mark the contacts sent. DownloadfromLOTW
' saves the report to disk and passes it to LOTWImportSyncFile, which matches each record against
' the log and updates it, either directly or after a difference dialog.
Imports System.IO
Imports System.Data.SQLite

Public Class LotW

    ''' <summary>
    ''' Holds message box results in DownloadfromLOTW; with the default OK-only style the result is
    ''' always OK, so the checks on ret &gt; 0 there always pass.
    ''' </summary>
    Public ret As MsgBoxResult
    ''' <summary>
    ''' Fixed path in the program folder where LOTWNotUpdated appends sync records that matched no
    ''' logged contact; the header is written only when the file does not yet exist.
    ''' </summary>
    Public LOTWNotImportedFilename As String = Application.StartupPath & "\LOTWNotImported.txt"
    Public MyT As String = ""
    Public FName As String = ""
    Public LOTWDownloadReportFilename As String = ""
    ''' <summary>
    ''' Selects the two URL forms in DownloadfromLOTW that leave out the qso_qslsince date and the
    ''' qso_qsl filter.
    ''' </summary>
    Private altDown As Boolean = False
    ''' <summary>
    ''' Re-entry guard for Uploadtolotw: it is set while TQSL runs and cleared before each normal
    ''' return, so a second click handled during DoEvents is refused with a message.
    ''' </summary>
    Public Uploading As Boolean = False
    Public UploadType As String = ""
    ''' <summary>
    ''' True only when Initialize found a set TQSLPath naming an existing file; Uploadtolotw returns
    ''' at once, without a message, while it is False.
    ''' </summary>
    Public TQSLInstalled As Boolean = False
    ''' <summary>
    ''' Record count of the selected upload file; 0 means not yet counted, which makes Uploadtolotw
    ''' count the file itself before deciding there is nothing to send.
    ''' </summary>
    Public NumLOTWRecords As Integer
    Public StationCall As String = ""
    Public StationName As String = ""
    Public LOTWPrivateKey As String = ""
    Public LOTWResult As String = ""
    ''' <summary>
    ''' Record count parsed from the downloaded report's APP_LoTW_NUMREC header; declared Object, so
    ''' its comparison and Str conversion in DownloadfromLOTW are late-bound, and it keeps its
    ''' previous value when a report has no such header.
    ''' </summary>
    Public Recnum As Object
    ''' <summary>
    ''' Path of the signed output that Uploadtolotw derives from the upload file; an old file at
    ''' that path is deleted before TQSL runs.
    ''' </summary>
    Public TQ8FileName As String = ""
    ''' <summary>
    ''' Chooses TQSL's -a argument: True gives 'all', False gives 'compliant'. It is set by the
    ''' chkTurnOffDupeChecking click handler and cleared again at the end of each upload attempt
    ''' that reaches TQSL.
    ''' </summary>
    Public UploadAll As Boolean = False
    Public TQSLPath As String = ""
    ''' <summary>
    ''' When True, Uploadtolotw deletes the selected ADIF file after a TQSL run made with a private
    ''' key password.
    ''' </summary>
    Public DeleteADIFandTQ8Files As Boolean = False
    Public TurnOffdupeChecking As Boolean = False
    Public LOTWDownloadCallsign As String = ""
    Public LOTWURL As String = ""
    Public LOTWReportPath As String = ""
    ''' <summary>
    ''' Version text last read from TQSL's -v output; GetTQSLVersion returns it unchanged when the
    ''' probe fails.
    ''' </summary>
    Public TQSLVersion As String = ""
    Public TQSLUpdateAvailable As Boolean = False
    Public TQSLUpdateVersion As String = ""
    ''' <summary>
    ''' Callsign read from the first OPERATOR field of the upload file by ChkCorrectCallinFile.
    ''' </summary>
    Public OpCall As String = ""
    ''' <summary>
    ''' Marquee text for TimerAnimate_Tick; the 60 leading spaces let the notice scroll in from the
    ''' right before its first word reaches the left edge.
    ''' </summary>
    Dim myText As String = Space(60) & "Notice: A lot of the data returned in the LOTW sync files has been entered by users and has not been verified. Alot of this data can be wrong. When importing LOTW sync data be careful how you sync this data. Mistakes in your logbook can happen and can cause problems later on......Avviso: molti dei dati restituiti nei file di sincronizzazione LOTW sono stati inseriti dagli utenti e non sono stati verificati. Molti di questi dati possono essere errati. Quando si importano i dati di sincronizzazione LOTW, fare attenzione a come sincronizzare questi dati. Gli errori nel tuo diario di bordo possono verificarsi e possono causare problemi in seguito."

    ''' <summary>
    ''' Set by LotW_Load to the user's roaming application-data folder before Initialize looks for
    ''' TrustedQSL\station_data under it.
    ''' </summary>
    Public AppDataFolder As String = ""
    ''' <summary>
    ''' 'Auto' or 'Manual', set by the two import checkboxes. LOTWImportSyncFile switches on it, and
    ''' any other value, including the initial empty string, matches neither case, so found records
    ''' are then not updated.
    ''' </summary>
    Public LOTWImportType As String = ""

    ''' <summary>
    ''' Signs and uploads the file named in txtUploadADIFPath0 by running TQSL synchronously, then
    ''' marks its contacts as sent. The steps run in a fixed order: refuse a concurrent upload,
    ''' require TQSL, require a file with at least one record, derive the station call and name from
    ''' the station combo, confirm the file's OPERATOR matches that call, then launch TQSL. TQSL's
    ''' standard error text is shown as the upload result, and setLOTWFlags runs whether or not that
    ''' text reports an error.
    ''' </summary>
    Public Sub Uploadtolotw()
        If Uploading = True Then
            Call MsgBox("Another Upload Is being processed. Please wait For that Upload To complete.")
            Exit Sub
        End If
        If TQSLInstalled = False Then Exit Sub
        Uploading = True
        If txtUploadADIFPath0.Text = "" Then
            Call MsgBox("You need to select a .ADI file first or have NewLogOSH export your LOTW Upload file.")
            Me.Uploading = False
            Exit Sub
        End If
        ' Zero means the count is stale or unknown (ExportQsosforLOTW forces this), so the file is
        ' counted now; a file that still yields zero is refused just below.
        If NumLOTWRecords = 0 Then
            Dim result = CountnumRecordsinFile(txtUploadADIFPath0.Text)
            Application.DoEvents()
            NumLOTWRecords = result
        End If

        If txtUploadADIFPath0.Text <> "" And NumLOTWRecords = 0 Then
            Call MsgBox("There are no records in the selected ADIF file to be uploaded.")
            Me.Uploading = False
            Exit Sub
        End If

        Uploading = True
        UploadType = "LOTW"
        ' Initialize builds the combo entries as 'Name - CALL'. For 'Home - K1ABC' the last dash
        ' is at 6, so StationCall is 'K1ABC' and StationName is the first 12 - (5 + 2) = 5
        ' characters, trimmed to 'Home'. Without a dash pos is 0, StationCall becomes the whole
        ' text, and Math.Max keeps the Left length at 0, giving an empty name.
        Dim pos As Integer = InStrRev(cmbTQSLStationName.Text, "-")
        StationCall = Trim(Mid(cmbTQSLStationName.Text, pos + 1))
        StationName = Trim(Microsoft.VisualBasic.Left(cmbTQSLStationName.Text, Math.Max(0, Len(cmbTQSLStationName.Text) - (Len(StationCall) + 2))))

        ' Stops the upload when the file's first OPERATOR field names another call, or when the
        ' user declines to go on without one.
        If ChkCorrectCallinFile(txtUploadADIFPath0.Text) = False Then
            Uploading = False
            Exit Sub
        End If
        Dim Password As Object
        Dim useall As String
        Dim StationN As String

        ' Values containing a space are wrapped in double quotes so each reaches TQSL as a single
        ' command-line argument.
        If InStr(txtLOTWPrivateKey.Text, Chr(32)) > 0 Then
            Password = Chr(34) + txtLOTWPrivateKey.Text + Chr(34)
        Else
            Password = txtLOTWPrivateKey.Text
        End If
        If InStr(StationName, Chr(32)) > 0 Then
            StationN = Chr(34) + StationName + Chr(34)
        Else
            StationN = StationName
        End If
        If UploadAll = True Then
            useall = "all"
        Else
            useall = "compliant"
        End If
        ' The signed output path swaps the last four characters for '.tq8', so 'LOTW.adi' gives
        ' 'LOTW.tq8'; this fits a four-character extension such as '.adi'.
        TQ8FileName = Microsoft.VisualBasic.Left(txtUploadADIFPath0.Text, Len(txtUploadADIFPath0.Text) - 4) & ".tq8"
        ' Removed before signing, unless it is the selected file itself, so that only output from
        ' this run can exist at that path.
        If Dir(TQ8FileName) <> "" And Not String.Equals(TQ8FileName, txtUploadADIFPath0.Text, StringComparison.OrdinalIgnoreCase) Then 'delete the .tq8 file if it exists
            Kill(TQ8FileName)
        End If
        Panel1.Text = "Loading Tqsl.exe and Signing ADIF File and Uploading to ARRL Server."

        ' An empty key text takes the Case Else branch, which runs TQSL without -p; otherwise the
        ' key text, quoted if it holds a space, follows -p.
        Dim xx As String = txtLOTWPrivateKey.Text
        Select Case xx
            Case Is <> ""
                Dim n As New Process
                n.StartInfo.FileName = TQSLPath
                ' Arguments are built as one string: -a with useall, the flags -d -x -u, -l with
                ' the station name, the file path in quotes, and -p with the key text.
                n.StartInfo.Arguments = " -a " + useall + " -d -x -u -l " + Trim(StationN) + " " + Chr(34) + txtUploadADIFPath0.Text & Chr(34) + " -p " & Trim(Password)
                n.StartInfo.UseShellExecute = False
                n.StartInfo.RedirectStandardOutput = True 'Set output of program to be written to process output stream
                n.StartInfo.RedirectStandardError = True
                n.Start() 'start process
                ' Only standard error is read, and it is read to the end before WaitForExit, so
                ' this call blocks until TQSL closes that stream; the text it returns is what the
                ' user sees as the upload result.
                Dim errmessage = n.StandardError.ReadToEnd 'read output stream where error was written.
                n.WaitForExit() 'wait for process to finish
                If errmessage <> "" Then
                    ' SetonTop(False) is applied before the message box, and SetonTop(True) after
                    ' it only when the SetOnTop setting is true.
                    SetonTop(False, Me.Handle)
                    Dim ret As Short
                    ret = MsgBox(errmessage, MsgBoxStyle.OkOnly, "Upload Results")
                    If ret > 0 Then
                        If GetSettings("SetOnTop", "True") Then SetonTop(True, Me.Handle)
                    End If
                    Panel1.Text = "Uploading Complete!"
                    ' setLOTWFlags rereads the file named in txtUploadADIFPath0, so it has to run
                    ' before the Kill below removes that file.
                    setLOTWFlags()
                    Uploading = False
                Else
                    Panel1.Text = "Uploading Complete! No Results from TQSL returned."
                    setLOTWFlags()
                    Uploading = False
                End If
                ' Runs only in the branch that passed -p; afterwards the path still shown in
                ' txtUploadADIFPath0 no longer exists.
                If DeleteADIFandTQ8Files = True Then
                    Kill(txtUploadADIFPath0.Text) 'delete .adi file
                End If
            Case Else
                Dim m As New Process
                m.StartInfo.FileName = TQSLPath
                m.StartInfo.Arguments = " -a " + useall + " -x -d -u -l " + Trim(StationN) + " " + Chr(34) + txtUploadADIFPath0.Text & Chr(34)
                m.StartInfo.UseShellExecute = False
                m.StartInfo.RedirectStandardOutput = True 'Set output of program to be written to process output stream
                m.StartInfo.RedirectStandardError = True
                m.Start() 'start process
                Dim errmessage = m.StandardError.ReadToEnd 'read output stream where error was written.
                m.WaitForExit() 'wait for process to finish
                If errmessage <> "" Then
                    Debug.Print(errmessage)
                    Dim ret As Short
                    ret = MsgBox(errmessage, MsgBoxStyle.OkOnly, "Upload Results")
                    Panel1.Text = "Uploading Complete! "
                    setLOTWFlags()
                    Uploading = False
                Else
                    Panel1.Text = "Uploading Complete! No Results from TQSL returned."
                    setLOTWFlags()
                    Uploading = False
                End If
        End Select
        ' Per-upload options are reset, so the next upload sends 'compliant' unless the checkbox
        ' is clicked again; the checkbox itself keeps its checked state.
        TurnOffdupeChecking = False
        StationN = ""
        useall = "ask"
        UploadAll = False
        Uploading = False
    End Sub

    ''' <summary>
    ''' Marks every contact in the uploaded ADIF file as sent: LOTWSend N, LOTWSent Y, and
    ''' LOTWSentDate set to the current date. Any exception ends the pass and is shown in a
    ''' message box.
    ''' </summary>
    Public Sub setLOTWFlags()
        Dim LogRecord As String
        Dim CallSign, Mode, QSODate As String
        Dim comstr As String
        ' Opened before the Try, so a missing or locked file raises out of this method to the
        ' caller instead of reaching the message box below.
        Dim SR As New System.IO.StreamReader(txtUploadADIFPath0.Text, System.Text.Encoding.Default)
        Try
            Do
                ' At end of file ReadLine returns Nothing; InStr on Nothing yields 0, so that last
                ' pass skips the body and the Loop Until test then ends the loop.
                LogRecord = SR.ReadLine
                ' Only a line holding both '<CALL' and '<EOR>' is treated as a contact, so each
                ' record must sit on one line; header lines and records split across lines are
                ' passed over.
                If InStr(LogRecord, "<CALL", CompareMethod.Binary) > 0 And
                    InStr(LogRecord, "<EOR>", CompareMethod.Binary) > 0 Then

                    ' The extracted text starts with the length digit and '>', and Mid from 3
                    ' drops those two characters: for '<CALL:5>K1ABC<MODE…' the value is 'K1ABC'.
                    ' This offset fits single-digit field lengths; MODE and SUBMODE are cut the
                    ' same way.
                    CallSign = Extract(LogRecord, "<CALL:", "<")
                    CallSign = Mid(CallSign, 3)
                    Mode = Extract(LogRecord, "<MODE:", "<")
                    Mode = Mid(Mode, 3)
                    If InStr(LogRecord, "<SUBMODE:") > 0 Then
                        Dim SubMode As String = Extract(LogRecord, "<SUBMODE:", "<")
                        SubMode = Mid(SubMode, 3)
                        ' For MFSK the submode replaces the mode, the same substitution
                        ' LOTWImportSyncFile makes for its lookup, so an MFSK record with SUBMODE
                        ' FT4 updates rows whose MODE is 'FT4'.
                        If Trim(Mode) = "MFSK" Then Mode = Trim(SubMode)
                    End If
                    QSODate = Extract(LogRecord, "<QSO_DATE:", "<")
                    ' The date is taken after the ">" so both <QSO_DATE:8:D> and <QSO_DATE:8> fit.
                    QSODate = Mid(QSODate, InStr(QSODate, ">") + 1)
                    ' Exit Do ends the whole pass, not just this record, so contacts after the
                    ' first incomplete one stay unmarked.
                    If CallSign = "" Or Mode = "" Or QSODate = "" Then Exit Do
                    Dim Numrows As Integer
                    ' The connection and command are shared objects; the command's parameters are
                    ' cleared first so values from an earlier statement do not linger.
                    If connection.State = ConnectionState.Closed Then connection.Open()
                    dbCommand = "UPDATE"
                    comstr = "UPDATE TBLNewLog SET"
                    command.Parameters.Clear()
                    comstr = comstr & " LOTWSend = @LOTWSend"
                    command.Parameters.AddWithValue("@LOTWSend", "N")
                    comstr = comstr & ", LOTWSent = @LOTWSent"
                    command.Parameters.AddWithValue("@LOTWSent", "Y")
                    comstr = comstr & ", LOTWSentDate = @LOTWSentDate"
                    ' LOTWSend goes from 'Y' to 'N', which drops the row from the LOTWSend = 'Y'
                    ' selection in ExportQsosforLOTW; the sent date is GMTNow formatted as
                    ' yyyyMMdd.
                    command.Parameters.AddWithValue("@LOTWSentDate", Format(GMTNow(), "yyyyMMdd"))
                    ' Matching uses call, mode and date only, without time or band, so every
                    ' logged contact with that call on that mode and day is marked, including ones
                    ' that were not in the file.
                    comstr = comstr & " WHERE OPCALL = @OPCALL and MODE = @MODE" _
                        & " And QSO_DATE = @QSO_DATE"
                    command.Parameters.AddWithValue("@OPCALL", Trim(CallSign))
                    command.Parameters.AddWithValue("@MODE", Trim(Mode))
                    command.Parameters.AddWithValue("@QSO_DATE", Trim(QSODate))
                    command.CommandText = comstr
                    Numrows = command.ExecuteNonQuery()
                    ' ExecuteNonQuery returns the affected row count; a count of 0, meaning no
                    ' matching row, still shows the 'updated' text, and only -1 shows the failure
                    ' text.
                    If Numrows = -1 Then
                        Panel1.Text = "Qso with " & CallSign & " update has failed."
                    Else
                        Panel1.Text = "Qso with " & CallSign & " has been updated."
                    End If
                    Application.DoEvents()
                End If
            Loop Until LogRecord Is Nothing
            SR.Close()
            dbCommand = ""
        Catch ex As Exception
            SR.Close()
            dbCommand = ""
            MsgBox("Contacts could not be marked as sent. " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Requests a QSL report from the LOTW server for the callsign chosen in Multicallcombo, stores
    ''' it under LOTWReportPath with a time-based name, and offers to import it with
    ''' LOTWImportSyncFile. The report is fetched as one string on the UI thread, so the form does
    ''' not respond until the server answers.
    ''' </summary>
    Public Sub DownloadfromLOTW()
        ' 'Not Set' is the placeholder Initialize and the call-list handler put in the combo when
        ' no callsigns are saved.
        If Multicallcombo.Text = "Not Set" Then
            MsgBox("There are no Callsigns setup for this account in the setup area" & Chr(13) & Chr(10) & "All callsigns used for this account need to be entered in the callsign listbox on the setup tab.")
            Exit Sub
        End If
        LOTWDownloadCallsign = GetSettings("LOTWDownloadCallsign", "")
        Panel1.Text = "Sending information request to LOTW Server"
        Application.DoEvents()
        ' Four URL forms: the altDown pair asks for own QSOs with QSL detail, while the normal
        ' pair adds qso_qsl=yes and qso_qslsince from DateofLastDownload0 as yyyy-MM-dd. 'All'
        ' leaves qso_owncall empty instead of naming one call; any other combo value is put there
        ' as the call.
        If altDown = True And LOTWDownloadCallsign <> "All" Then
            LOTWURL = ServiceBaseURL("LOTW", "https://lotw.arrl.org") & "/lotwuser/lotwreport.adi?login=" & LOTWUsername & "&password=" & System.Net.WebUtility.UrlEncode(LOTWPassword) & "&qso_query=1&qso_qsldetail=yes&qso_withown=yes&qso_owncall=" & LOTWDownloadCallsign
        ElseIf altDown = True And LOTWDownloadCallsign = "All" Then
            LOTWURL = ServiceBaseURL("LOTW", "https://lotw.arrl.org") & "/lotwuser/lotwreport.adi?login=" & LOTWUsername & "&password=" & System.Net.WebUtility.UrlEncode(LOTWPassword) & "&qso_query=1&qso_qsldetail=yes&qso_withown=yes&qso_owncall="
        ElseIf LOTWDownloadCallsign = "All" Then
            LOTWURL = ServiceBaseURL("LOTW", "https://lotw.arrl.org") & "/lotwuser/lotwreport.adi?login=" & LOTWUsername & "&password=" & System.Net.WebUtility.UrlEncode(LOTWPassword) & "&qso_query=1&qso_withown=yes&qso_qslsince=" & Format(DateofLastDownload0.Value, "yyyy-MM-dd") & "&qso_qsldetail=yes&qso_qsl=yes&qso_owncall="
        Else
            LOTWURL = ServiceBaseURL("LOTW", "https://lotw.arrl.org") & "/lotwuser/lotwreport.adi?login=" & LOTWUsername & "&password=" & System.Net.WebUtility.UrlEncode(LOTWPassword) & "&qso_query=1&qso_withown=yes&qso_qslsince=" & Format(DateofLastDownload0.Value, "yyyy-MM-dd") & "&qso_qsldetail=yes&qso_qsl=yes&qso_owncall=" & LOTWDownloadCallsign
        End If
        Try
            Dim StrUrl As String = LOTWURL
            ' TLS 1.2 is set on ServicePointManager, which applies process-wide, so later web
            ' requests in the application use it too.
            System.Net.ServicePointManager.SecurityProtocol =
    System.Net.SecurityProtocolType.Tls12
            Dim client As New Net.WebClient()
            ' DownloadString returns the whole body as text, which is then both checked for the
            ' bad-login phrase and written to disk.
            Dim Downloadstring As String = client.DownloadString(StrUrl)
            LOTWResult = Downloadstring
        Catch WebEx As Net.WebException
            ' Only WebException is caught here; the method ends without saving a file or changing
            ' the last-download date.
            MsgBox("While trying to download the LOTW report the following error was recieved: " + vbCr + If(WebEx.Response IsNot Nothing, WebEx.Response.ToString, "") + vbCr + WebEx.Message + vbCr + WebEx.StackTrace)
            Exit Sub
        End Try

        Panel1.Text = "Information received. Saving Report file. "
        ' The report folder defaults to 'LOTW Reports' under the program folder and is created
        ' when missing.
        If LOTWReportPath = "Not Set" Or LOTWReportPath = "" Then LOTWReportPath = Application.StartupPath & "\LOTW Reports"
        If Dir(LOTWReportPath, vbDirectory) = "" Then BuildPath(LOTWReportPath)
        ' A bad login is detected by searching the body for this phrase; the report is then not
        ' saved and the last-download date is kept.
        If InStr(LOTWResult, "Username/password incorrect") > 0 Then
            ret = MsgBox("The LOTW Server reports back that your User Name or Password is incorrect!." & Chr(13) & Chr(10) &
                    "Please check your user settings and try the upload again.")
            If ret > 0 Then

            End If
            Panel1.Text = "LOTW UserName or password is incorrect."
            Exit Sub
        End If
        ' The name is the current local date and time with '/' and ':' removed, so its shape
        ' follows the current culture's date format, and any spaces in that text stay in the name.
        MyT = Replace(Date.Now, "/", "")
        MyT = Replace(MyT, ":", "")
        FName = LOTWReportPath & "\" & MyT & "_LotwDownloadQSOReport.adi"
        ' A file with the same name is deleted first, so the Append mode below always starts an
        ' empty file.
        If Dir(FName) <> "" Then
            Kill(FName)
        End If
        Using fs As New IO.FileStream(FName, IO.FileMode.Append, IO.FileAccess.Write, IO.FileShare.ReadWrite)
            Using sw As New IO.StreamWriter(fs)
                sw.Write(LOTWResult)
            End Using
        End Using
        ' Recnum is updated only when the header is present; otherwise it keeps the count from an
        ' earlier download.
        If InStr(LOTWResult, "<APP_LoTW_NUMREC:") > 0 Then Recnum = extractLOTWRecNum(LOTWResult)
        ' Stored as dd/MM/yyyy with the invariant culture, the exact format Initialize parses back
        ' into DateofLastDownload0, so changing one side breaks the other. The date saved is the
        ' picker's value, not the current date.
        SaveSettings("LastLOTWQSODownload", DateofLastDownload0.Value.ToString("dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture))
        Panel1.Text = "Processing Complete! " + Str(Recnum) & " Records downloaded from the LOTW server."
        ' With a positive count the user is told where the report went; because the OK-only box
        ' always returns OK, LOTWImportSyncFile then runs on that file.
        If Recnum > 0 Then
            ret = MsgBox("The LOTW Download Report has been downloaded to:" & vbCr & vbLf & FName & vbCr + vbLf + vbCr & vbLf + "By clicking the OK button this will start the synchronize routines to import this file.")
            If ret > 0 Then
                LOTWImportSyncFile(FName)
            End If
            ' Remembered after the import; cmdSetReportPath0_Click also passes this field to
            ' BrowseforFolder.
            LOTWDownloadReportFilename = FName
        Else
            ret = MsgBox("No New Records have been downloaded from the LOTW Server." & vbCr & vbLf & "The LOTW Download Report has been downloaded to:" & vbCr & vbLf & FName & vbCr + vbLf)
            If ret > 0 Then

            End If
        End If
    End Sub

    ''' <summary>
    ''' Copies the loaded settings into the setup tab controls and rebuilds LOTWMultipleCallsList
    ''' from the comma-separated LOTWMultipleCallsListCalls setting; it has to run after Initialize,
    ''' which loads the fields it copies.
    ''' </summary>
    Private Sub LOTWSetupLoad()
        txtLOTWPrivateKey.Text = LOTWPrivateKey
        txtPathtoDownloadReports0.Text = LOTWReportPath
        chkTurnOffDupeChecking.Checked = TurnOffdupeChecking
        LOTWMultipleCallsList.Items.Clear()
        Dim MyCalls As String = GetSettings("LOTWMultipleCallsListCalls", "")
        Dim z As Short
        ' With a comma the calls are split, uppercased, and empty pieces skipped, so
        ' 'k1abc,,w2xyz,' lists K1ABC and W2XYZ; a single call without a comma is added as stored,
        ' without uppercasing.
        If InStr(MyCalls, ",") > 0 Then
            Dim myarray As String() = Split(MyCalls, ",") ' <-- This inserts the values into an array
            For z = 0 To UBound(myarray)
                Debug.Print(UCase(myarray(z)))
                If UCase(myarray(z)) <> "" Then LOTWMultipleCallsList.Items.Add(UCase(myarray(z)))
            Next
            For z = 0 To LOTWMultipleCallsList.Items.Count - 1
                Debug.Print("list" & LOTWMultipleCallsList.Items(z).ToString)
                If LOTWMultipleCallsList.Items(z).ToString = LOTWDownloadCallsign Then Exit For
            Next
        Else
            If MyCalls = "" Then
            Else
                LOTWMultipleCallsList.Items.Add(MyCalls)
            End If
        End If
        txtPathtoDownloadReports0.Text = LOTWReportPath
        txtTqslPath.Text = TQSLPath
        txtLOTWPrivateKey.Text = LOTWPrivateKey
        txtLOTWPrivateKey.Enabled = True
    End Sub

    ''' <summary>
    ''' Loads LOTW settings into fields and fills two combos: Multicallcombo from the saved call
    ''' list, and cmbTQSLStationName from the station_data XML file under AppDataFolder. It also
    ''' probes the TQSL version when a path is set and decides TQSLInstalled. AppDataFolder must
    ''' already be set, which LotW_Load does before calling this.
    ''' </summary>
    Private Sub Initialize()
        Dim ComboStationName, Multicall, MyString2, Linecheck, DateString As String
        Dim z As Integer
        Dim UnFormattedDate As DateTime
        Dim MultiCallflag As Boolean
        ComboStationName = ""
        MyString2 = ""
        Multicall = ""
        Dim MyCall As String = ""
        Dim MyName As String = ""
        Linecheck = ""
        Multicallcombo.Items.Clear()
        ComboStationName = GetSettings("TQSLStationName", "Not Set")
        LOTWDownloadCallsign = GetSettings("LOTWDownloadCallsign", "")
        LOTWPrivateKey = GetSettings("LOTWPrivateKey", "")
        LOTWReportPath = GetSettings("LOTWReportPath", "Not Set")
        TQSLPath = GetSettings("TQSLPath", "")
        ' 'Not Set' stands for no path everywhere below; GetTQSLVersion runs only for a set path
        ' because it launches that file.
        If TQSLPath = "" Then TQSLPath = "Not Set"
        If TQSLPath <> "Not Set" Then TQSLVersion = GetTQSLVersion()
        Multicall = GetSettings("LOTWMultipleCallsListCalls", "")
        ' With several calls, 'All' is added first, then the uppercased calls. The saved download
        ' callsign is selected when found, index 0 ('All') is chosen when none is saved, and a
        ' saved call missing from the list leaves nothing selected.
        If InStr(Multicall, ",") > 0 Then
            Multicallcombo.Items.Add("All")
            Dim myarray As String() = Split(Multicall, ",") ' <-- This inserts the values into an array
            For z = 0 To UBound(myarray)
                If UCase(myarray(z)) <> "" Then Multicallcombo.Items.Add(UCase(myarray(z)))
            Next
            MultiCallflag = False
            If LOTWDownloadCallsign <> "" Then
                For z = 0 To Multicallcombo.Items.Count - 1
                    If Multicallcombo.Items(z).ToString = LOTWDownloadCallsign Then
                        Multicallcombo.SelectedIndex = z
                        Exit For
                    End If
                Next
            Else
                Multicallcombo.SelectedIndex = 0
            End If
        Else
            ' No saved calls gives the single 'Not Set' entry, which DownloadfromLOTW refuses to
            ' download with.
            If Multicall = "" Then
                Multicallcombo.Items.Add("Not Set")
                Multicallcombo.SelectedIndex = 0
            Else
                Multicallcombo.Items.Add(Multicall)
                Multicallcombo.SelectedIndex = 0
            End If
        End If

        ' Parsed with ParseExact as dd/MM/yyyy, matching the format DownloadfromLOTW saves; a
        ' stored value in any other shape throws here and stops the rest of the load.
        DateString = GetSettings("LastLOTWQSODownload", "01/01/2009")
        UnFormattedDate = Date.ParseExact(DateString, "dd/MM/yyyy",
        System.Globalization.DateTimeFormatInfo.InvariantInfo)
        DateofLastDownload0.Value = UnFormattedDate
        Dim result As Boolean
        ' Assigning Checked raises the CheckedChanged handlers when the value changes, and those
        ' handlers are where LOTWImportType gets its 'Manual' or 'Auto' value.
        result = GetSettings("LOTWManualImport", True)
        chkLOTWManualImport.Checked = result
        result = GetSettings("LOTWAutoImport", False)
        chkLOTWAutoImport.Checked = result
        ' Filled only while the combo is empty, so running this again does not duplicate the
        ' station entries.
        If cmbTQSLStationName.Items.Count = 0 Then
            Dim FLocation As String
            Dim MyError, fname, FileContents As String
            FLocation = AppDataFolder + "\TrustedQSL\station_data"
            ' Without the station_data file the combo gets a single 'Not Set' entry, which has no
            ' dash, so Uploadtolotw would take that whole text as the station call.
            If Not File.Exists(FLocation) Then
                MyError = "The TQSL station_data file could not be found in the directory it should be located in. Either TQSL.exe is not installed or if it is installed a station_data file has not been created. This file is needed to use the LOTW upload functions. If TQSL is installed click on the top menu Station Locations and create a new Station Location entry."
                MsgBox(MyError, MsgBoxStyle.OkOnly, "Station_data not found!")
                cmbTQSLStationName.Items.Add("Not Set")
                cmbTQSLStationName.SelectedIndex = 0
            Else
                ChDir(Application.StartupPath)
                Using reader As New StreamReader(FLocation)
                    FileContents = reader.ReadToEnd
                    Console.WriteLine(FileContents)
                End Using
                Dim X_doc As New System.Xml.XmlDocument 'make new document
                X_doc.Load(FLocation) 'load test file
                Dim x_root As System.Xml.XmlElement = X_doc.DocumentElement
                ' Only StationData elements directly under the document root are read.
                Dim L_item As System.Xml.XmlNodeList = x_root.SelectNodes("StationData")
                fname = ""
                Dim element As System.Xml.XmlNode
                ' For each element the name is cut from the element's XML text between
                ' 'StationData name="' and '">', and the call comes from its CALL child; an
                ' element without a CALL child throws, since SelectSingleNode then returns
                ' Nothing.
                For Each element In L_item ' This will cycle through each bookmark
                    fname = element.OuterXml
                    If InStr(fname, "StationData name", CompareMethod.Binary) > 0 Then
                        MyName = Extract(fname, "StationData name=" & Chr(34), Chr(34) & ">")
                    End If
                    MyCall = element.SelectSingleNode("CALL").InnerText
                    ' Entries are stored as 'Name - CALL', the form Uploadtolotw and
                    ' cmdCreateExportFile0_Click split on the last dash; both parts are cleared
                    ' after an entry is added so they do not carry into the next element.
                    If MyName <> "" And MyCall <> "" Then
                        cmbTQSLStationName.Items.Add(MyName & " - " & MyCall)

                        MyName = ""
                        MyCall = ""
                    End If

                Next

                ' The saved station is selected by exact text; when no entry matches, the last
                ' loop pass falls back to index 0.
                If ComboStationName = "Not Set" Then
                    cmbTQSLStationName.SelectedIndex = 0
                Else
                    For z = 0 To cmbTQSLStationName.Items.Count - 1
                        If cmbTQSLStationName.Items(z).ToString = ComboStationName Then
                            cmbTQSLStationName.SelectedIndex = z
                            Exit For
                        Else
                            If z = cmbTQSLStationName.Items.Count - 1 And cmbTQSLStationName.SelectedIndex = -1 Then
                                cmbTQSLStationName.SelectedIndex = 0
                            End If
                        End If

                    Next
                End If
            End If
        End If
        ' TQSLInstalled needs both a set path and an existing file at it; Uploadtolotw exits
        ' without a message while it is False.
        If TQSLPath <> "Not Set" And Dir(TQSLPath, vbNormal) <> "" Then
            TQSLInstalled = True
        Else
            TQSLInstalled = False
        End If
        StationName = Trim(Microsoft.VisualBasic.Left(cmbTQSLStationName.Text, Len(cmbTQSLStationName.Text) - (Len(StationCall) + 2)))
        Dim result1 As Boolean = GetSettings("AlwaysSendtoLOTW", True)
        AlwaysSendtoLOTW = result1
        chkAlwaysSendtoLOTW.Checked = AlwaysSendtoLOTW
    End Sub

    ''' <summary>
    ''' Runs TQSL with -v and takes the version from standard error as the text Extract cuts between
    ''' the first '[' and ']', storing it in TQSLVersion and TQSLV. Versions '111' and '113' end the
    ''' whole application after a message, and output without a bracket gives a warning. Any
    ''' exception, such as a path that cannot be started, returns the current TQSLVersion unchanged.
    ''' </summary>
    Public Function GetTQSLVersion() As String
        Dim tqslerrmessage As String
        Dim n As New Process

        Try
            n.StartInfo.FileName = TQSLPath
            n.StartInfo.Arguments = " -v"
            n.StartInfo.UseShellExecute = False
            n.StartInfo.RedirectStandardOutput = True 'Set output of program to be written to process output stream
            n.StartInfo.RedirectStandardError = True
            n.Start() 'start process
            tqslerrmessage = n.StandardError.ReadToEnd 'read output stream where error was written.
            n.WaitForExit() 'wait for process to finish
            ' Without a '[' in the output no version is set and a warning is shown; TQSLVersion
            ' then keeps its earlier value.
            If InStr(tqslerrmessage, "[") > 0 Then
                TQSLVersion = Extract(tqslerrmessage, "[", "]")
                TQSLV.Text = TQSLVersion
                ' The End statement below terminates the whole process at once, so a refused
                ' version stops the program rather than only this form.
                If TQSLVersion = "111" Or TQSLVersion = "113" Then
                    SetonTop(False, Me.Handle)
                    Dim ret As Short
                    ret = MsgBox(" This utility no longer works with TQSL versions 1.11 or 1.13" & vbCrLf & "Please download and install one of the newer 2.xx series of the application.")
                    If ret > 0 Then
                        If GetSettings("SetOnTop", "True") Then SetonTop(True, Me.Handle)
                    End If
                    End
                End If
            Else
                SetonTop(False, Me.Handle)
                Dim ret As Short
                ret = MsgBox("TQSL did not return a version number!", MsgBoxStyle.OkOnly, "Version Error")
                If ret > 0 Then
                    If GetSettings("SetOnTop", "True") Then SetonTop(True, Me.Handle)
                End If
            End If
            tqslerrmessage = ""
            GetTQSLVersion = TQSLVersion
        Catch ex As Exception
            GetTQSLVersion = TQSLVersion
        End Try
    End Function

    ''' <summary>
    ''' Sets up the form in a fixed order: the marquee timer, AppDataFolder (needed by Initialize
    ''' for the station_data path), Initialize, then LOTWSetupLoad, which copies what Initialize
    ''' loaded, then the window position and colours.
    ''' </summary>
    Private Sub LotW_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        TimerAnimate.Interval = 120
        TimerAnimate.Start()
        AppDataFolder = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData)
        Call Initialize()
        LOTWSetupLoad()
        RestoreWindowPosition()
        Dim Mcolor As String
        ' Colours are stored as ARGB integers in text; the defaults are the current system colours
        ' converted the same way.
        Mcolor = GetSettings("MainColor", (SystemColors.ActiveCaption.ToArgb.ToString))
        Me.BackColor = Color.FromArgb(Val(Mcolor))
        Mcolor = GetSettings("MainTextColor", (SystemColors.HotTrack.ToArgb.ToString))
        Label8.ForeColor = Color.FromArgb(Val(Mcolor))
        Label7.ForeColor = Label8.ForeColor
        Label5.ForeColor = Label8.ForeColor
        Label6.ForeColor = Label8.ForeColor
        chkLOTWManualImport.ForeColor = Label8.ForeColor
        chkLOTWAutoImport.ForeColor = Label8.ForeColor
        Label11.ForeColor = Label8.ForeColor
        Label12.ForeColor = Label8.ForeColor
        Label13.ForeColor = Label8.ForeColor
        chkTurnOffDupeChecking.ForeColor = Label8.ForeColor
        chkAlwaysSendtoLOTW.ForeColor = Label8.ForeColor
        Label15.ForeColor = Label8.ForeColor
        GroupBox4.ForeColor = Label8.ForeColor
        GroupBox5.ForeColor = Label8.ForeColor


    End Sub

    ''' <summary>
    ''' Applies the saved bounds, falling back to fixed defaults when a setting is missing; Val
    ''' turns a non-numeric stored value into 0.
    ''' </summary>
    Public Sub RestoreWindowPosition()
        Me.Top = Val(GetSettings("LOTWTop", "195"))
        Me.Left = Val(GetSettings("LOTWLeft", "105"))
        Me.Height = Val(GetSettings("LOTWHeight", "407"))
        Me.Width = Val(GetSettings("LOTWWidth", "410"))

    End Sub

    ''' <summary>
    ''' Skips hidden and minimized windows, whose bounds do not describe the normal window; Top and
    ''' Left are stored only when above zero, so a zero or negative position keeps the previous
    ''' setting.
    ''' </summary>
    Public Sub SaveWindowPosition()
        If Not Visible Then Exit Sub
        If Me.WindowState = FormWindowState.Minimized Then Exit Sub
        If Me.Top > 0 Then SaveSettings("LOTWTop", CStr(Me.Top))
        If Me.Left > 0 Then SaveSettings("LOTWLeft", CStr(Me.Left))
        SaveSettings("LOTWHeight", CStr(Me.Height))
        SaveSettings("LOTWWidth", CStr(Me.Width))
    End Sub

    ''' <summary>
    ''' This checkbox drives UploadAll, the choice between 'all' and 'compliant' for TQSL's -a
    ''' argument; LOTWSetupLoad sets its Checked state from TurnOffdupeChecking, and Uploadtolotw
    ''' clears UploadAll after each upload.
    ''' </summary>
    Private Sub chkTurnOffDupeChecking_Click(sender As Object, e As EventArgs) Handles chkTurnOffDupeChecking.Click
        If chkTurnOffDupeChecking.Checked Then
            UploadAll = True
        Else
            UploadAll = False
        End If
    End Sub

    ''' <summary>
    ''' Saves the key text on every keystroke, so the stored setting follows the box; any error from
    ''' SaveSettings is dropped.
    ''' </summary>
    Private Sub txtLOTWPrivateKey_TextChanged(sender As Object, e As EventArgs) Handles txtLOTWPrivateKey.TextChanged
        On Error GoTo L0
        LOTWPrivateKey = txtLOTWPrivateKey.Text
        SaveSettings("LOTWPrivateKey", LOTWPrivateKey)
        Exit Sub
L0:
    End Sub

    ''' <summary>
    ''' Shared handler for the add and remove buttons, told apart by the button's Tag: 0 adds, 1
    ''' removes. After a change the list is saved as comma-separated text under
    ''' LOTWMultipleCallsListCalls and Multicallcombo is rebuilt from it. Any runtime error jumps to
    ''' L0 and leaves the handler without a message.
    ''' </summary>
    Private Sub lbladdcalls_Click(sender As Object, e As EventArgs) Handles btnaddcalls0.Click, btnaddcalls1.Click
        Dim tag As Integer
        Dim z As Integer
        Dim MyCall As String = ""
        Dim MyList As String = ""
        On Error GoTo L0
        If TypeOf sender Is System.Windows.Forms.Button Then
            Dim lbl As Button = CType(sender, System.Windows.Forms.Button)
            tag = lbl.Tag  'get the label's associated control
        End If
        Dim tmp As String
        Select Case tag
            Case 0  'add callsign
                SetonTop(False, Me.Handle)
                ' InputBox returns an empty string on Cancel, so Cancel and a blank entry both end
                ' here with topmost restored.
                MyCall = UCase(InputBox("Enter Callsign to Add.", "Enter Callsign"))
                If MyCall = "" Then
                    SetonTop(True, Me.Handle)
                    Exit Sub
                End If
                For z = 0 To LOTWMultipleCallsList.Items.Count - 1
                    Debug.Print(LOTWMultipleCallsList.Items(z).ToString & "-" & MyCall)
                    ' A call already in the list is removed and added again at the end, index 1 is
                    ' selected, and the handler returns before the list is saved or the combo
                    ' rebuilt.
                    If LOTWMultipleCallsList.Items(z).ToString = MyCall Then
                        LOTWMultipleCallsList.Items.RemoveAt(z)
                        LOTWMultipleCallsList.Items.Add(MyCall)
                        LOTWMultipleCallsList.SetSelected(1, True)
                        Exit Sub
                    End If
                Next
                LOTWMultipleCallsList.Items.Add(MyCall)
                LOTWMultipleCallsList.SetSelected(0, True)

                ' Joins the items with commas and no trailing comma: K1ABC and W2XYZ become
                ' 'K1ABC,W2XYZ'.
                For z = 0 To LOTWMultipleCallsList.Items.Count - 1
                    If z = LOTWMultipleCallsList.Items.Count - 1 Then
                        MyList += LOTWMultipleCallsList.Items(z)
                    Else
                        MyList += LOTWMultipleCallsList.Items(z) & ","
                    End If
                Next
                tmp = "LOTWMultipleCallsListCalls"
                SaveSettings(tmp, MyList)
                SetonTop(True, Me.Handle)
            Case 1
                If LOTWMultipleCallsList.Items.Count = 0 Then Exit Sub
                If LOTWMultipleCallsList.SelectedIndex > -1 Then
                    ' SelectedIndex is passed as text and converted back to an integer by late
                    ' binding; ListRepositionB then receives the list and its index after the
                    ' removal and returns the index to select.
                    LOTWMultipleCallsList.Items.RemoveAt(LOTWMultipleCallsList.SelectedIndex.ToString)
                    LOTWMultipleCallsList.SelectedIndex = ListRepositionB(LOTWMultipleCallsList, LOTWMultipleCallsList.SelectedIndex)
                End If
                For z = 0 To LOTWMultipleCallsList.Items.Count - 1
                    If z = LOTWMultipleCallsList.Items.Count - 1 Then
                        MyList += LOTWMultipleCallsList.Items(z)
                    Else
                        MyList += LOTWMultipleCallsList.Items(z) & ","
                    End If
                Next
                tmp = "LOTWMultipleCallsListCalls"
                SaveSettings(tmp, MyList)
        End Select
        Multicallcombo.Items.Clear()
        ' An emptied list puts the combo back to 'Not Set' and clears LOTWDownloadCallsign in
        ' memory; the saved LOTWDownloadCallsign setting is left as it was.
        If LOTWMultipleCallsList.Items.Count = 0 Then
            LOTWDownloadCallsign = ""
            Multicallcombo.Items.Add("Not Set")
            Multicallcombo.Text = "Not Set"
            Exit Sub
        End If
        For z = 0 To LOTWMultipleCallsList.Items.Count - 1
            Multicallcombo.Items.Add(LOTWMultipleCallsList.Items(z))
        Next
        ' 'All' is added only for two or more calls, and here it goes after the calls, while
        ' Initialize puts it first.
        If LOTWMultipleCallsList.Items.Count - 1 > 0 Then
            Multicallcombo.Items.Add("All")
        End If
        Dim multicallcombook As Boolean = False
        ' multicallcombook ends False only when LOTWDownloadCallsign is in the list; the combo
        ' text is then set to it, otherwise the first item is selected. A saved 'All' is not a
        ' list item, so with K1ABC and W2XYZ the combo falls back to K1ABC.
        For z = 0 To LOTWMultipleCallsList.Items.Count - 1
            If LOTWMultipleCallsList.Items(z).ToString = LOTWDownloadCallsign Then
                multicallcombook = False
                Exit For
            Else
                multicallcombook = True
            End If
        Next
        If LOTWDownloadCallsign <> "" And multicallcombook = False Then
            Multicallcombo.Text = LOTWDownloadCallsign
        Else
            Multicallcombo.SelectedIndex = 0
        End If
        Exit Sub
L0:
    End Sub

    ''' <summary>
    ''' Lets the user pick the TQSL program, then saves the path and reads the version again.
    ''' Cancelling keeps the old TQSLPath but still saves it and reruns the version probe.
    ''' FilterIndex 2 opens the dialog on 'All files'.
    ''' </summary>
    Private Sub cmdSetTQSLPath_Click(sender As Object, e As EventArgs) Handles cmdSetTQSLPath.Click
        On Error GoTo L0
        Dim dlgOpen As New OpenFileDialog()
        With dlgOpen
            .FileName = "tqsl.exe"
            .Title = "Set TQSL.exe Path"
            .Filter = "(*.exe)|tqsl.exe|All files (*.*)|*.*"
            .InitialDirectory = TQSLPath
            .FilterIndex = 2
            .RestoreDirectory = True
            If dlgOpen.ShowDialog() = Windows.Forms.DialogResult.OK Then
                TQSLPath = dlgOpen.FileName
            End If
        End With
        txtTqslPath.Text = TQSLPath
        SaveSettings("TQSLPath", TQSLPath)
        TQSLV.Text = GetTQSLVersion()
        Exit Sub
L0:
    End Sub


    ''' <summary>
    ''' Stores the chosen folder as LOTWReportPath in memory and in the settings; DownloadfromLOTW
    ''' saves its reports there.
    ''' </summary>
    Private Sub cmdSetReportPath0_Click(sender As Object, e As EventArgs) Handles cmdSetReportPath0.Click

        LOTWDownloadReportFilename = BrowseforFolder(LOTWDownloadReportFilename)
        SaveSettings("LOTWReportPath", LOTWDownloadReportFilename)
        LOTWReportPath = LOTWDownloadReportFilename
        txtPathtoDownloadReports0.Text = LOTWDownloadReportFilename
    End Sub

    ' This function is called after logbook data has been downloaded from the LOTW
    ' and returns the number of records reported in the downloaded data.
    Public Function extractLOTWRecNum(data As String) As Integer
        ' The header reads '<APP_LoTW_NUMREC:n>' followed by n digits. For
        ' '<APP_LoTW_NUMREC:2>50', Extract gives '2' and the tag '<APP_LoTW_NUMREC:2>' is 19
        ' characters long, so endpos + 19 is the first digit and Mid takes 2 characters, '50'. A
        ' two-digit length makes the tag 20 characters. Any error jumps to L0 and the function
        ' returns 0.
        On Error GoTo L0
        Dim endpos As Integer
        Dim MySubstring As String
        Dim recnum As String
        recnum = Extract(data, "<APP_LoTW_NUMREC:", ">")
        MySubstring = ("<APP_LoTW_NUMREC:") & recnum & ">"
        endpos = InStr(1, data, MySubstring, CompareMethod.Binary)
        If recnum < 10 Then
            endpos += 19
        Else
            endpos += 20
        End If
        extractLOTWRecNum = Mid(data, endpos, recnum)
        Exit Function
L0:
    End Function

    Public Function CountnumRecordsinFile(filename As String) As Long
        ' Returns the number of <CALL…<EOR> spans in the whole file; a file that cannot be read
        ' counts as 0, which Uploadtolotw treats as nothing to upload.
        Try
            Dim records_count As Long = 0
            Dim contents As String = Nothing
            contents = System.IO.File.ReadAllText(filename)
            ' Counts from each <CALL to the next <EOR>, ignoring case. With Singleline, "." also
            ' crosses line breaks, so a record whose CALL and EOR sit on different lines is
            ' counted too.
            Dim rx = System.Text.RegularExpressions.Regex.Matches(contents, "(?=<CALL).+?(<EOR>)", System.Text.RegularExpressions.RegexOptions.IgnoreCase Or System.Text.RegularExpressions.RegexOptions.Singleline)
            ' Matches do not overlap and the lazy '+?' stops at the first <EOR>, so
            ' '<CALL:5>K1ABC<MODE:2>CW<EOR><CALL:5>W2XYZ<EOR>' counts 2.
            CountnumRecordsinFile = rx.Count
            records_count = CountnumRecordsinFile
        Catch ex As Exception
            CountnumRecordsinFile = 0
        End Try
        Exit Function

    End Function

    ''' <summary>
    ''' Decides from the first OPERATOR field in the file whether it may be signed for StationCall:
    ''' a matching call, compared without case, returns True, a different one warns and returns
    ''' False, and a file with no OPERATOR field asks the user. A file Dir cannot find returns False
    ''' without a message. On Error with Resume Next makes a failing statement be skipped rather
    ''' than end the method.
    ''' </summary>
    Private Function ChkCorrectCallinFile(filename As String) As Boolean
        On Error GoTo L0
        Dim LogRecord As String
        Dim LongRecord As String
        Dim Shortrecord As String
        ChDir(Application.StartupPath)
        If Dir(filename) <> "" Then
            Using fs As New FileStream(filename, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
                Using sr As StreamReader = New StreamReader(fs)
                    LogRecord = sr.ReadLine
                    While Not LogRecord Is Nothing
                        If InStr(LogRecord, "<OPERATOR:", CompareMethod.Binary) > 0 Then
                            Shortrecord = Extract(LogRecord, "<OPERATOR:", ">")
                            LongRecord = "<OPERATOR:" & Shortrecord & ">"
                            Dim startpos As Integer = InStr(1, LogRecord, LongRecord, CompareMethod.Binary)
                            ' '<OPERATOR:' is 10 characters, so with a one-digit length such as
                            ' '<OPERATOR:5>K1ABC' the tag is 12 long and startpos + 12 is the
                            ' first letter of the call; a two-digit length needs 13. Mid then
                            ' takes Shortrecord characters, here 'K1ABC'.
                            If Shortrecord < 10 Then
                                startpos += 12
                            Else
                                startpos += 13
                            End If
                            OpCall = Mid(LogRecord, startpos, Shortrecord)
                            ' Only the first OPERATOR line decides; the method returns on it
                            ' either way, so later records are not checked.
                            If UCase(OpCall) = UCase(StationCall) Then
                                Return True
                            Else 'This is not the correct Station name for this file. Lets warn them and exit
                                MsgBox("The wrong operator call was found in the upload file. Only the call that is set in the program can be uploaded at one time. If not the wrong call will signed with the wrong information.")
                                SetonTop(True, Me.Handle)
                                Return False
                            End If
                        End If
                        LogRecord = sr.ReadLine
                        Application.DoEvents()
                    End While
                End Using
            End Using
            Dim msgresult As Integer
            msgresult = MsgBox("There was no OPERATOR callsign found in the ADIF file" + Chr(13) + Chr(10) +
                               "for me to compare to the Tqsl Station Data that is currently loaded." + Chr(13) +
                               "Would you like to continue uploading this file anyway?", MsgBoxStyle.YesNo)
            If msgresult = MsgBoxResult.Yes Then
                Return True
            Else
                Return False
            End If

        End If
        Exit Function
L0:
        Resume Next
    End Function

    ''' <summary>
    ''' Picks the file to upload, stores its path in txtUploadADIFPath0 and the LastLOTWUploadFile
    ''' setting, and for ADIF files refreshes NumLOTWRecords. Exceptions are swallowed.
    ''' </summary>
    Private Sub cmbBrowseforUploadADIF_Click(sender As Object, e As EventArgs) Handles cmbBrowseforUploadADIF0.Click
        Try
            Application.DoEvents()
            Dim dlgOpen As New OpenFileDialog()
            Dim ExportFileName As String
            With dlgOpen
                .Title = "Select ADIF/.tq8 file to Process Path"
                .Filter = "TQ8 (*.tq8) | *.tq8|ADIF (*.adi) | *.adi|All files (*.*)|*.*"
                .InitialDirectory = Application.StartupPath
                .FilterIndex = 2
                .RestoreDirectory = True
                If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                    ExportFileName = dlgOpen.FileName
                End If
            End With
            If Len(dlgOpen.FileName) = 0 Then Exit Sub
            ' Only '.tq8' and '.TQ8' count as signed files; their record count is not refreshed,
            ' so NumLOTWRecords keeps its earlier value. Any other extension, including mixed case
            ' such as '.Tq8', is counted as ADIF.
            If Microsoft.VisualBasic.Right(dlgOpen.FileName, 4) = ".tq8" Or Microsoft.VisualBasic.Right(dlgOpen.FileName, 4) = ".TQ8" Then
                txtUploadADIFPath0.Text = dlgOpen.FileName
                SaveSettings("LastLOTWUploadFile", txtUploadADIFPath0.Text)
            Else
                txtUploadADIFPath0.Text = dlgOpen.FileName
                SaveSettings("LastLOTWUploadFile", txtUploadADIFPath0.Text)
                Application.DoEvents()
                Dim Result = CountnumRecordsinFile(txtUploadADIFPath0.Text)
                Application.DoEvents()
                NumLOTWRecords = Result
            End If
            dlgOpen = Nothing      'clean up
        Catch ex As Exception

        End Try
    End Sub

    Private Sub cmbProcessandUpload0_Click(sender As Object, e As EventArgs) Handles cmbProcessandUpload0.Click
        Uploadtolotw()
    End Sub

    Private Sub cmbDownloadfromService0_Click(sender As Object, e As EventArgs) Handles cmbDownloadfromService0.Click
        Call DownloadfromLOTW()

    End Sub


    ''' <summary>
    ''' Writes every contact of the given station callsign flagged LOTWSend = 'Y' to LOTW.adi in the
    ''' program folder as ADIF, then uploads it with Uploadtolotw. After the upload setLOTWFlags
    ''' sets LOTWSend to 'N', so the same contacts are not exported again. The station callsign is
    ''' written as both STATION_CALLSIGN and OPERATOR, and that OPERATOR value is what
    ''' ChkCorrectCallinFile compares with the selected station's call.
    ''' </summary>
    Public Sub ExportQsosforLOTW(Callsgn As String)
        Dim reader As SQLiteDataReader = Nothing
        Dim comstr As String = ""
        Dim sqlcmd As String = ""
        Dim alogfile As String = ""
        Dim T As String = ""
        Dim Outputfile As StreamWriter = Nothing
        Dim fs As FileStream = Nothing
        If DebugEnabled Then DebugLog("ExportQSOforLOTW - Database connection", connection.State)
        ' Opened before the Try, so a failure to open the shared connection is not caught by this
        ' method.
        If connection.State = ConnectionState.Closed Then connection.Open()
        Try
            alogfile = Application.StartupPath & "\LOTW.adi"
            ' OK deletes the old file; Cancel keeps it, and the new records are appended after its
            ' contents.
            If File.Exists(alogfile) Then
                Dim response As DialogResult
                response = MsgBox("The file LOTW.adi already exists." + Chr(13) + "Do you want to Delete it? ", MsgBoxStyle.OkCancel, "Delete LOTW.adi?")
                If response = DialogResult.OK Then
                    Kill(alogfile)
                End If
            End If
            ' A failure here only shows a message; Outputfile then stays Nothing, and its later
            ' use raises an error that the outer Catch reports.
            Try
                If Not File.Exists(alogfile) Then
                    fs = File.Create(alogfile)
                    fs.Close()
                    Outputfile = File.AppendText(alogfile)
                Else
                    Outputfile = File.AppendText(alogfile)
                End If
            Catch ex As Exception
                MsgBox("Error Creating Log File. " & ex.Message + Chr(13) + ex.StackTrace)
            End Try
            sqlcmd = "SELECT * FROM TBLNewLog where LOTWSend = 'Y' And MyCalsign = @MyCalsign"
            command.Parameters.Clear()
            command.Parameters.AddWithValue("@MyCalsign", Trim(Callsgn))
            command.CommandText = sqlcmd
            reader = command.ExecuteReader
            ' LogRecord is not declared in this method; it starts with '<EOH>' so the header end
            ' marker comes before the first record, and it is reset to empty after each record is
            ' written.
            LogRecord = "<EOH>" & vbCr
            If reader.HasRows Then
                While reader.Read()
                    ' Each column that is neither DBNull nor empty is passed with its ADIF field
                    ' name to a helper; the mode and date columns go through their own helpers.
                    If IsDBNull(reader("OPCALL")) = False Then
                        If Not String.IsNullOrEmpty(CStr(reader("OPCALL"))) Then
                            AppendField("CALL", CStr(reader("OPCALL")))
                        End If
                    End If
                    If IsDBNull(reader("OPNAME")) = False Then
                        If Not String.IsNullOrEmpty(CStr(reader("OPNAME"))) Then
                            AppendField("NAME", CStr(reader("OPNAME")))
                        End If
                    End If
                    If IsDBNull(reader("CQZONE")) = False Then
                        If Not String.IsNullOrEmpty(CStr(reader("CQZONE"))) Then
                            AppendField("CQZ", CStr(reader("CQZONE")))
                        End If
                    End If
                    If IsDBNull(reader("ITUZONE")) = False Then
                        If Not String.IsNullOrEmpty(CStr(reader("ITUZONE"))) Then
                            AppendField("ITUZ", CStr(reader("ITUZONE")))
                        End If
                    End If
                    If IsDBNull(reader("RSTSENT")) = False Then
                        If Not String.IsNullOrEmpty(CStr(reader("RSTSENT"))) Then
                            AppendField("RST_SENT", CStr(reader("RSTSENT")))
                        End If
                    End If
                    If IsDBNull(reader("RSTRCVD")) = False Then
                        If Not String.IsNullOrEmpty(CStr(reader("RSTRCVD"))) Then
                            AppendField("RST_RCVD", CStr(reader("RSTRCVD")))
                        End If
                    End If
                    If IsDBNull(reader("MODE")) = False Then
                        If Not String.IsNullOrEmpty(CStr(reader("MODE"))) Then
                            AppendModeField("MODE", CStr(reader("MODE")))
                        End If
                    End If
                    If IsDBNull(reader("FreqID")) = False Then
                        If Not String.IsNullOrEmpty(CStr(reader("FreqID"))) Then
                        End If
                        ' FreqID loses its commas and dots and gets one decimal point by digit
                        ' count: 7 digits keep 1 before the point, 8 keep 2, 9 keep 3.
                        ' '14.074.000' becomes '14074000' and then '14.074000'; any other length
                        ' leaves b empty and FREQ is still passed as an empty value.
                        Dim a As String = Replace(CStr(reader("FreqID")), ",", "")
                        Dim b As String = ""
                        a = Replace(a, ".", "")
                        Select Case Len(a)
                            Case 7
                                b = Microsoft.VisualBasic.Left(a, 1) + "." + Mid(a, 2)
                            Case 8
                                b = Microsoft.VisualBasic.Left(a, 2) + "." + Mid(a, 3)
                            Case 9
                                b = Microsoft.VisualBasic.Left(a, 3) + "." + Mid(a, 4)
                        End Select
                        AppendField("FREQ", b)
                    End If
                    If IsDBNull(reader("BAND")) = False Then
                        If Not String.IsNullOrEmpty(CStr(reader("BAND"))) Then
                            AppendField("BAND", CStr(reader("BAND")))
                        End If
                    End If
                    If IsDBNull(reader("GridSquare")) = False Then
                        If Not String.IsNullOrEmpty(CStr(reader("GridSquare"))) Then
                            AppendField("GRIDSQUARE", CStr(reader("GridSquare")))
                        End If
                    End If
                    If IsDBNull(reader("MyGridSquare")) = False Then
                        If Not String.IsNullOrEmpty(CStr(reader("MyGridSquare"))) Then
                            AppendField("MY_GRIDSQUARE", CStr(reader("MyGridSquare")))
                        End If
                    End If
                    If IsDBNull(reader("MyCalsign")) = False Then
                        If Not String.IsNullOrEmpty(CStr(reader("MyCalsign"))) Then
                            AppendField("STATION_CALLSIGN", CStr(reader("MyCalsign")))
                        End If
                    End If
                    If IsDBNull(reader("MyCalsign")) = False Then
                        If Not String.IsNullOrEmpty(CStr(reader("MyCalsign"))) Then
                            AppendField("OPERATOR", CStr(reader("MyCalsign")))
                        End If
                    End If
                    If IsDBNull(reader("TimeON")) = False Then
                        If Not String.IsNullOrEmpty(CStr(reader("TimeON"))) Then
                            AppendField("TIME_ON", CStr(reader("TimeON")))
                        End If
                    End If
                    If IsDBNull(reader("QSOdataOFF")) = False Then
                        If Not String.IsNullOrEmpty(CStr(reader("QSOdataOFF"))) Then
                            AppendDateField("QSO_DATE_OFF", CStr(reader("QSOdataOFF")))
                        End If
                    End If
                    If IsDBNull(reader("QSO_DATE")) = False Then
                        If Not String.IsNullOrEmpty(CStr(reader("QSO_DATE"))) Then
                            AppendDateField("QSO_DATE", CStr(reader("QSO_DATE")))
                        End If
                    End If
                    If IsDBNull(reader("TimeOFF")) = False Then
                        If Not String.IsNullOrEmpty(CStr(reader("TimeOFF"))) Then
                            AppendField("TIME_OFF", CStr(reader("TimeOFF")))
                        End If
                    End If
                    If IsDBNull(reader("MY_STATE")) = False Then
                        If Not String.IsNullOrEmpty(CStr(reader("MY_STATE"))) Then
                            AppendField("MY_STATE", CStr(reader("MY_STATE")))
                        End If
                    End If
                    If IsDBNull(reader("MY_CQ_ZONE")) = False Then
                        If Not String.IsNullOrEmpty(CStr(reader("MY_CQ_ZONE"))) Then
                            AppendField("MY_CQ_ZONE", CStr(reader("MY_CQ_ZONE")))
                        End If
                    End If
                    If IsDBNull(reader("MY_ITU_ZONE")) = False Then
                        If Not String.IsNullOrEmpty(CStr(reader("MY_ITU_ZONE"))) Then
                            AppendField("MY_ITU_ZONE", CStr(reader("MY_ITU_ZONE")))
                        End If
                    End If
                    If IsDBNull(reader("MY_COUNTY")) = False Then
                        If Not String.IsNullOrEmpty(CStr(reader("MY_COUNTY"))) Then
                            AppendField("MY_CNTY", CStr(reader("MY_COUNTY")))
                        End If
                    End If
                    ' '<EOR>' closes the record, and WriteLine adds another line break after the
                    ' vbCrLf.
                    LogRecord = LogRecord & "<EOR>" & vbCrLf
                    Outputfile.WriteLine(LogRecord)
                    LogRecord = ""
                End While
            End If
            Outputfile.Close()
            reader.Close()
            command.Parameters.Clear()
            reader = Nothing
            ' The upload file is pointed at LOTW.adi and the count reset to 0, which makes
            ' Uploadtolotw count the new file before uploading it.
            txtUploadADIFPath0.Text = Application.StartupPath & "\LOTW.adi"
            NumLOTWRecords = 0
            Uploadtolotw()
        Catch ex As Exception
            MsgBox("Error Creating Log File. " & ex.Message + Chr(13) + ex.StackTrace)
            DebugLog("ExportQsosforLOTW Error", ex.Message & "   -   " & ex.StackTrace)
            If reader IsNot Nothing Then reader.Close()
            command.Parameters.Clear()
            reader = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Takes the call after the last dash of the 'Name - CALL' station entry, the same split
    ''' Uploadtolotw uses, so the export and the upload check agree on the callsign.
    ''' </summary>
    Private Sub cmdCreateExportFile0_Click(sender As Object, e As EventArgs) Handles cmdCreateExportFile0.Click
        Dim pos As Short = InStrRev(cmbTQSLStationName.Text, "-")
        Dim Callsgn As String = Trim(Mid(cmbTQSLStationName.Text, pos + 1))
        Call ExportQsosforLOTW(Callsgn)
    End Sub

    ''' <summary>
    ''' The two import checkboxes act as a pair: checking one unchecks the other and stores both
    ''' settings; unchecking does nothing, so LOTWImportType keeps its last value.
    ''' </summary>
    Private Sub chkLOTWManualImport_CheckedChanged(sender As Object, e As EventArgs) Handles chkLOTWManualImport.CheckedChanged
        If chkLOTWManualImport.Checked Then
            chkLOTWAutoImport.Checked = False
            SaveSettings("LOTWManualImport", True)
            SaveSettings("LOTWAutoImport", False)
            LOTWImportType = "Manual"
        End If
    End Sub

    Private Sub chkLOTWAutoImport_CheckedChanged(sender As Object, e As EventArgs) Handles chkLOTWAutoImport.CheckedChanged
        If chkLOTWAutoImport.Checked Then
            chkLOTWManualImport.Checked = False
            SaveSettings("LOTWManualImport", False)
            SaveSettings("LOTWAutoImport", True)
            LOTWImportType = "Auto"
        End If
    End Sub

    ''' <summary>
    ''' Merges a downloaded LOTW report into TBLNewLog. The whole file is read, the part after
    ''' '&lt;eoh&gt;' is made one string with every line break turned into '|', and that string is
    ''' split into records on '&lt;eor&gt;'. Each field value is the text after its tag's '&gt;' and
    ''' before the next '|'. The matching log row is looked up and updated directly in Auto mode or
    ''' after a difference check in Manual mode; unmatched records go to LOTWNotUpdated. Any
    ''' exception not handled inside ends the import and is only logged.
    ''' </summary>
    Public Sub LOTWImportSyncFile(FName As String)
        ' example from arrl for LOTW sync file.
        'ARRL Logbook of the World Status Report	
        '<APP_LoTW_VER:1.1>1.1
        '<PROGRAMVERSION:40400>
        '<PROGRAMID:ARRLLOTW>
        '<APP_LoTW_NUMREC:50>
        '<APP_LoTW_LASTQSL:2016-04-06 05:51:31>
        '<APP_LoTW_LASTQSORX:2016-03-20 10:22:26>
        '<APP_LoTW_EOF>
        '[TABLE1]
        '<APP_LoTW_VER:1.1>
        '<APP_LoTW_RXQSL:2015-04-09 16:32:52><USERDEF0:31>APP_LoTW_MODEGROUP:13:SSB,FM<EOR>

        Dim SR As New System.IO.StreamReader(FName, System.Text.Encoding.Default)
        Dim LR As SQLiteDataReader = Nothing
        Dim MyRecord As String = ""
        Dim Recnum, RC As Integer
        Dim myarray() As String
        Dim Numrows As Integer
        Dim i As Integer
        Dim MyCall As String = ""
        Dim MyBand, MyFreq As String
        Dim MyMode, MySubMode, MyLoTWMode, MyModeGroup As String
        Dim MyDXCC, MyCqZone, MyItuZone, MyIOTA As String
        Dim MyGridSquare, MyState, MyCOUNTY, MyQSOTimestamp As String
        Dim MyQSODate, MyTimeON, MyPropmode, MySat_Name As String
        Dim MyLOTWQSORcvd, MyLOTWQSORcvdDate, MyLOTWRXQSO, MyPrefix As String
        Dim MyLOTW2xQSL, MyQSLMode As String
        Dim LogFreq, LogMode, LogQSODate, LogTimeON, LogPropmode, LogSat_Name As String
        Dim LogDXCC, LogPrefix, LogCqZone, LogItuZone, LogIOTA As String
        Dim LogGridSquare, LogState, LogCOUNTY As String
        Dim MyID As String
        Dim file2 As String
        Dim file3 As String
        Dim z As Short
        Try
            InitializeDb()
            file2 = SR.ReadToEnd
            If InStr(file2, "<APP_LoTW_NUMREC:") > 0 Then Recnum = extractLOTWRecNum(file2)
            ' Mid from i + 6 skips the five characters of '<eoh>' and the first character after
            ' it, the start of the line break.
            i = InStr(file2, "<eoh>")
            file2 = Mid(file2, i + 6)
            ' CRLF is replaced before lone LF so a CRLF pair becomes one '|' rather than two; each
            ' field line then ends in '|', the end marker every Extract call below uses.
            file2 = Replace(file2, Chr(13) & Chr(10), "|")
            file2 = Replace(file2, Chr(10), "|")
            file2 = Replace(file2, "||" & "<APP_LoTW_EOF>" & "||", "")
            ' Split with CompareMethod.Binary is case-sensitive, so only a lowercase "<eor>"
            ' separates records (-1: no limit on their number).
            myarray = Split(file2, "<eor>", -1, CompareMethod.Binary)
            For RC = 0 To UBound(myarray)
                MyCall = ""
                MyBand = ""
                MyFreq = ""
                LogFreq = ""
                MyMode = ""
                LogMode = ""
                MySubMode = ""
                MyLoTWMode = ""
                MyModeGroup = ""
                MyLOTWRXQSO = ""
                MyQSOTimestamp = ""
                MyLOTW2xQSL = ""
                MyQSLMode = ""
                MyQSODate = ""
                LogQSODate = ""
                MyTimeON = ""
                LogTimeON = ""
                MyPropmode = ""
                LogPropmode = ""
                MySat_Name = ""
                LogSat_Name = ""
                MyLOTWQSORcvd = ""
                MyLOTWQSORcvdDate = ""
                MyDXCC = ""
                LogDXCC = ""
                MyPrefix = ""
                LogPrefix = ""
                MyCqZone = ""
                LogCqZone = ""
                MyItuZone = ""
                LogItuZone = ""
                MyIOTA = ""
                LogIOTA = ""
                MyGridSquare = ""
                LogGridSquare = ""
                MyState = ""
                LogState = ""
                MyCOUNTY = ""
                LogCOUNTY = ""
                MyID = ""
                Dim flag As Boolean = False
                ' Empty or '|' pieces, such as the tail after the last '<eor>', are skipped before
                ' any field is read.
                If myarray(RC) = "" Then Continue For
                If myarray(RC) = "|" Then Continue For
                If DebugEnabled Then DebugLog("Start Load LOTWImportSyncFile- Record(" & RC & ")", vbCrLf & myarray(RC))

                ' 'CALLSIGN:' finds the first tag whose name ends in that text, such as
                ' STATION_CALLSIGN, and that value becomes the MyCalsign lookup key; '<CALL:' with
                ' its bracket finds the worked call. Each value is the text after the tag's '>' up
                ' to the line end: '<CALL:5>K1ABC|' gives 'K1ABC'.
                MyRecord = Extract(myarray(RC), "CALLSIGN:", "|")
                i = InStr(MyRecord, ">")
                MyRecord = Trim(Mid(MyRecord, i + 1))
                MyCall = Extract(myarray(RC), "<CALL:", "|")
                i = InStr(MyCall, ">")
                MyCall = Trim(Mid(MyCall, i + 1))

                MyBand = Extract(myarray(RC), "<BAND:", "|")
                i = InStr(MyBand, ">")
                MyBand = Trim(Mid(MyBand, i + 1))
                MyFreq = Extract(myarray(RC), "<FREQ:", "|")
                i = InStr(MyFreq, ">")
                MyFreq = Trim(Mid(MyFreq, i + 1))
                MyMode = Extract(myarray(RC), "<MODE:", "|")
                i = InStr(MyMode, ">")
                MyMode = Trim(Mid(MyMode, i + 1))

                ' Optional fields are read only when their tag is present, so absent ones stay
                ' empty and are left out of the updates below.
                If InStr(myarray(RC), "<SUBMODE") > 0 Then
                    MySubMode = Extract(myarray(RC), "<SUBMODE:", "|")
                    i = InStr(MySubMode, ">")
                    MySubMode = Trim(Mid(MySubMode, i + 1))
                End If

                If InStr(myarray(RC), "APP_LoTW_MODE:") > 0 Then
                    MyLoTWMode = Extract(myarray(RC), "LoTW_MODE:", "|")
                    i = InStr(MyLoTWMode, ">")
                    MyLoTWMode = Trim(Mid(MyLoTWMode, i + 1))
                End If

                ' The report's APP_LoTW_MODEGROUP value is found through its 'MODEGROUP:' suffix
                ' and written to the log column of the same name.
                MyModeGroup = Extract(myarray(RC), "MODEGROUP:", "|")
                i = InStr(MyModeGroup, ">")
                MyModeGroup = Trim(Mid(MyModeGroup, i + 1))

                If InStr(myarray(RC), "APP_LoTW_2xQSL:") > 0 Then
                    MyLOTW2xQSL = Extract(myarray(RC), "LoTW_2xQSL:", "|")
                    i = InStr(MyLOTW2xQSL, ">")
                    MyLOTW2xQSL = Trim(Mid(MyLOTW2xQSL, i + 1))
                End If

                If InStr(myarray(RC), "APP_LoTW_QSLMODE:") > 0 Then
                    MyQSLMode = Extract(myarray(RC), "LoTW_QSLMODE:", "|")
                    i = InStr(MyQSLMode, ">")
                    MyQSLMode = Trim(Mid(MyQSLMode, i + 1))
                End If

                ' The date is part of the lookup below and has to equal the log's QSO_DATE text
                ' exactly.
                MyQSODate = Extract(myarray(RC), "QSO_DATE:", "|")
                i = InStr(MyQSODate, ">")
                MyQSODate = Trim(Mid(MyQSODate, i + 1))

                MyTimeON = Extract(myarray(RC), "TIME_ON:", "|")
                i = InStr(MyTimeON, ">")
                MyTimeON = Trim(Mid(MyTimeON, i + 1))

                ' Timestamp values are cut at '//' as well as at the line end. That marker has to
                ' be there: without it Left gets a length of -1 and throws, and the outer Catch
                ' ends the import. The same holds for APP_LoTW_RXQSO, STATE, CNTY and
                ' GRIDSQUARE_Invalid below.
                MyQSOTimestamp = Extract(myarray(RC), "QSO_TIMESTAMP:", "|")
                i = InStr(MyQSOTimestamp, ">")
                MyQSOTimestamp = Mid(MyQSOTimestamp, i + 1)
                i = InStr(MyQSOTimestamp, "//")
                MyQSOTimestamp = Trim(Microsoft.VisualBasic.Left(MyQSOTimestamp, i - 1))

                If InStr(myarray(RC), "PROP_MODE:") > 0 Then
                    MyPropmode = Extract(myarray(RC), "PROP_MODE:", "|")
                    i = InStr(MyPropmode, ">")
                    MyPropmode = Trim(Mid(MyPropmode, i + 1))
                End If
                If InStr(myarray(RC), "SAT_NAME:") > 0 Then
                    MySat_Name = Extract(myarray(RC), "SAT_NAME:", "|")
                    i = InStr(MySat_Name, ">")
                    MySat_Name = Trim(Mid(MySat_Name, i + 1))
                End If
                MyLOTWRXQSO = Extract(myarray(RC), "LoTW_RXQSO:", "|")
                i = InStr(MyLOTWRXQSO, ">")
                MyLOTWRXQSO = Mid(MyLOTWRXQSO, i + 1)
                i = InStr(MyLOTWRXQSO, "//")
                MyLOTWRXQSO = Trim(Microsoft.VisualBasic.Left(MyLOTWRXQSO, i - 1))
                If InStr(myarray(RC), "QSL_RCVD:") > 0 Then
                    MyLOTWQSORcvd = Extract(myarray(RC), "QSL_RCVD:", "|")
                    i = InStr(MyLOTWQSORcvd, ">")
                    MyLOTWQSORcvd = Trim(Mid(MyLOTWQSORcvd, i + 1))
                End If
                If InStr(myarray(RC), "QSLRDATE:") > 0 Then
                    MyLOTWQSORcvdDate = Extract(myarray(RC), "QSLRDATE:", "|")
                    i = InStr(MyLOTWQSORcvdDate, ">")
                    MyLOTWQSORcvdDate = Trim(Mid(MyLOTWQSORcvdDate, i + 1))
                End If
                If InStr(myarray(RC), "DXCC:") > 0 Then
                    MyDXCC = Extract(myarray(RC), "DXCC:", "|")
                    i = InStr(MyDXCC, ">")
                    MyDXCC = Trim(Mid(MyDXCC, i + 1))
                End If
                If InStr(myarray(RC), "PFX:") > 0 Then
                    MyPrefix = Extract(myarray(RC), "PFX:", "|")
                    i = InStr(MyPrefix, ">")
                    MyPrefix = Trim(Mid(MyPrefix, i + 1))
                End If
                If InStr(myarray(RC), "CQZ:") > 0 Then
                    MyCqZone = Extract(myarray(RC), "CQZ:", "|")
                    i = InStr(MyCqZone, ">")
                    MyCqZone = Trim(Mid(MyCqZone, i + 1))
                End If
                ' When both the plain and the _Invalid zone tags are present, the _Invalid value
                ' wins because it is read second; the ITU zone works the same way.
                If InStr(myarray(RC), "CQZ_Invalid:") > 0 Then
                    MyCqZone = Extract(myarray(RC), "CQZ_Invalid:", "|")
                    i = InStr(MyCqZone, ">")
                    MyCqZone = Trim(Mid(MyCqZone, i + 1))
                End If
                If InStr(myarray(RC), "ITUZ:") > 0 Then
                    MyItuZone = Extract(myarray(RC), "ITUZ:", "|")
                    i = InStr(MyItuZone, ">")
                    MyItuZone = Trim(Mid(MyItuZone, i + 1))
                End If
                If InStr(myarray(RC), "ITUZ_Invalid:") > 0 Then
                    MyItuZone = Extract(myarray(RC), "ITUZ_Invalid:", "|")
                    i = InStr(MyItuZone, ">")
                    MyItuZone = Trim(Mid(MyItuZone, i + 1))
                End If
                If InStr(myarray(RC), "IOTA:") > 0 Then
                    MyIOTA = Extract(myarray(RC), "IOTA:", "|")
                    i = InStr(MyIOTA, ">")
                    MyIOTA = Trim(Mid(MyIOTA, i + 1))
                End If
                If InStr(myarray(RC), "GRIDSQUARE:") > 0 Then
                    MyGridSquare = Extract(myarray(RC), "GRIDSQUARE:", "|")
                    i = InStr(MyGridSquare, ">")
                    MyGridSquare = Trim(Mid(MyGridSquare, i + 1))
                    ' A gridsquare that fails IsValidGridCheck is logged and cleared, so it is
                    ' left out of the update; the _Invalid tag is used only when no plain
                    ' GRIDSQUARE tag exists.
                    If IsValidGridCheck(MyGridSquare, Len(MyGridSquare)) = False Then
                        DebugLog("LOTW ImportfromSyncFile- Gridsquare: not valid GridSquare", MyCall & " - " & MyGridSquare)
                        MyGridSquare = ""
                    End If
                ElseIf InStr(myarray(RC), "GRIDSQUARE_Invalid") > 0 Then
                    MyGridSquare = Extract(myarray(RC), "GRIDSQUARE_Invalid:", "|")
                    i = InStr(MyGridSquare, ">")
                    MyGridSquare = Trim(Mid(MyGridSquare, i + 1))
                    i = InStr(MyGridSquare, "//")
                    MyGridSquare = Trim(Microsoft.VisualBasic.Left(MyGridSquare, i - 1))
                    If IsValidGridCheck(MyGridSquare, Len(MyGridSquare)) = False Then
                        DebugLog("LOTW ImportfromSyncFile- Gridsquare_Invalid not valid GridSquare", MyCall & " - " & MyGridSquare)
                        MyGridSquare = ""
                    End If
                End If
                If InStr(myarray(RC), "STATE:") > 0 Then
                    MyState = Extract(myarray(RC), "STATE:", "|")
                    i = InStr(MyState, ">")
                    MyState = Mid(MyState, i + 1)
                    i = InStr(MyState, "//")
                    MyState = Trim(Microsoft.VisualBasic.Left(MyState, i - 1))
                End If
                If InStr(myarray(RC), "CNTY:") > 0 Then
                    MyCOUNTY = Extract(myarray(RC), "CNTY:", "|")
                    i = InStr(MyCOUNTY, ">")
                    MyCOUNTY = Mid(MyCOUNTY, i + 1)
                    i = InStr(MyCOUNTY, "//")
                    MyCOUNTY = Trim(Microsoft.VisualBasic.Left(MyCOUNTY, i - 1))
                End If
                Dim MLD As String = ""
                ' For MFSK and PSK the submode is used as the mode to look up, so MODE MFSK with
                ' SUBMODE FT4 finds rows whose MODE is 'FT4'; setLOTWFlags makes the same
                ' substitution for MFSK.
                If MyMode = "MFSK" Or MyMode = "PSK" Then
                    MLD = MySubMode
                Else
                    MLD = MyMode
                End If
                ' The file text is already in memory, so the reader is closed; closing it again on
                ' later records has no further effect.
                SR.Close()
                ' Each record gets its own lookup and update commands on the shared connection, so
                ' parameters from one statement never reach the other.
                Using FindCommand As New SQLiteCommand("", connection)
                    ' Call, mode and date have to match exactly, while the band is matched with
                    ' LIKE '%band%', which in SQLite ignores ASCII case: '20M' finds '20m', and an
                    ' empty band matches any row.
                    file3 = "SELECT * FROM TBLNewLog where MyCalsign = @MyCalsign and OPCALL = @OPCALL" &
                        " and MODE = @MODE and QSO_DATE = @QSO_DATE and BAND LIKE '%' || @BAND || '%'"
                    FindCommand.Parameters.AddWithValue("@MyCalsign", Trim(MyRecord))
                    FindCommand.Parameters.AddWithValue("@OPCALL", MyCall)
                    FindCommand.Parameters.AddWithValue("@MODE", MLD)
                    FindCommand.Parameters.AddWithValue("@QSO_DATE", MyQSODate)
                    FindCommand.Parameters.AddWithValue("@BAND", MyBand)
                    FindCommand.CommandText = file3
                    LR = FindCommand.ExecuteReader
                    ' This checks whether the info from the LOTW sync file matches what is in the
                    ' log file and if not the manual import shows the difference dialog box.
                    If LR.HasRows Then
                        DebugLog("LOTWImportSyncFile() - Record(" & RC & ") Found In Log.", "Loading Info")
                        ' When several rows match, each Read overwrites the Log values and MyID,
                        ' so only the last matching row is compared and updated.
                        While LR.Read()
                            If IsDBNull(LR("FreqID")) = False Then
                                If Not String.IsNullOrEmpty(LR("FreqID")) Then
                                    LogFreq = Trim(LR("FreqID"))
                                End If
                            End If
                            If IsDBNull(LR("MODE")) = False Then
                                If Not String.IsNullOrEmpty(LR("MODE")) Then
                                    LogMode = Trim(LR("MODE"))
                                End If
                            End If
                            If IsDBNull(LR("QSO_DATE")) = False Then
                                If Not String.IsNullOrEmpty(LR("QSO_DATE")) Then
                                    LogQSODate = Trim(LR("QSO_DATE"))
                                End If
                            End If
                            If IsDBNull(LR("TimeON")) = False Then
                                If Not String.IsNullOrEmpty(LR("TimeON")) Then
                                    LogTimeON = Trim(LR("TimeON"))
                                End If
                            End If
                            If IsDBNull(LR("PROPMODE")) = False Then
                                If Not String.IsNullOrEmpty(LR("PROPMODE")) Then
                                    LogPropmode = Trim(LR("PROPMODE"))
                                End If
                            End If
                            If IsDBNull(LR("SAT_NAME")) = False Then
                                If Not String.IsNullOrEmpty(LR("SAT_NAME")) Then
                                    LogSat_Name = Trim(LR("SAT_NAME"))
                                End If
                            End If
                            If IsDBNull(LR("DXCC")) = False Then
                                If Not String.IsNullOrEmpty(LR("DXCC")) Then
                                    LogDXCC = Trim(LR("DXCC"))
                                End If
                            End If
                            If IsDBNull(LR("PFX")) = False Then
                                If Not String.IsNullOrEmpty(LR("PFX")) Then
                                    LogPrefix = Trim(LR("PFX"))
                                End If
                            End If
                            If IsDBNull(LR("CQZONE")) = False Then
                                If Not String.IsNullOrEmpty(LR("CQZONE")) Then
                                    LogCqZone = Trim(LR("CQZONE"))
                                End If
                            End If
                            If IsDBNull(LR("ITUZONE")) = False Then
                                If Not String.IsNullOrEmpty(LR("ITUZONE")) Then
                                    LogItuZone = Trim(LR("ITUZONE"))
                                End If
                            End If
                            If IsDBNull(LR("IOTA")) = False Then
                                If Not String.IsNullOrEmpty(LR("IOTA")) Then
                                    LogIOTA = Trim(LR("IOTA"))
                                End If
                            End If
                            If IsDBNull(LR("GridSquare")) = False Then
                                If Not String.IsNullOrEmpty(LR("GridSquare")) Then
                                    LogGridSquare = Trim(LR("GridSquare"))
                                End If
                            End If
                            If IsDBNull(LR("STATE")) = False Then
                                If Not String.IsNullOrEmpty(LR("STATE")) Then
                                    LogState = Trim(LR("STATE"))
                                End If
                            End If
                            If IsDBNull(LR("CNTY")) = False Then
                                If Not String.IsNullOrEmpty(LR("CNTY")) Then
                                    LogCOUNTY = Trim(LR("CNTY"))
                                End If
                            End If
                            If IsDBNull(LR("ID")) = False Then
                                If Not String.IsNullOrEmpty(LR("ID")) Then
                                    MyID = Trim(LR("ID"))
                                End If
                            End If
                        End While
                        LR.Close()
                    Else
                        DebugLog("LOTWImportSyncFile() - Record(" & RC & ") Not Found In Log.", "")
                        ' An unmatched record is appended to the not-imported file and announced
                        ' with one message box per record; the loop then moves on without an
                        ' update.
                        LOTWNotUpdated(myarray(RC))
                        MsgBox("The Qso with " & MyCall & " was Not found In the log." +
                            Chr(13) + Chr(10) + "This record was saved to the following file:" + Chr(13) + Chr(10) +
                            LOTWNotImportedFilename + Chr(13) + Chr(10) +
                            "This record will need To be manually edited after the qso Is added To the database.",
                            MsgBoxStyle.OkOnly, "Not found In Log!")
                        LR.Close()
                        Continue For
                    End If
                End Using
                Using UpdateCommand As New SQLiteCommand("", connection)
                    ' LOTWImportType picks the update path; any value other than 'Auto' or
                    ' 'Manual' skips the update entirely.
                    Select Case LOTWImportType
                        Case "Auto"
                            InitializeDb()
                            file3 = "UPDATE TBLNewLog Set"
                            UpdateCommand.Parameters.Clear()

                            ' The SET list starts with OPCALL without a leading comma; every other
                            ' column is appended with ', ' and only when its value is not empty,
                            ' so existing log values are kept where the report has none.
                            If Not MyCall = "" Then
                                file3 = file3 & " OPCALL = @OPCALL"
                                UpdateCommand.Parameters.AddWithValue("@OPCALL", Trim(MyCall))
                            End If
                            If MyPropmode <> "" Then
                                file3 = file3 & ", PROPMODE = @PROPMODE"
                                UpdateCommand.Parameters.AddWithValue("@PROPMODE", Trim(MyPropmode))
                            End If
                            If Not MySat_Name = "" Then
                                file3 = file3 & ", SAT_NAME = @SAT_NAME"
                                UpdateCommand.Parameters.AddWithValue("@SAT_NAME", Trim(MySat_Name))
                            End If
                            If Not MyDXCC = "" Then
                                file3 = file3 & ", DXCC = @DXCC"
                                UpdateCommand.Parameters.AddWithValue("@DXCC", Trim(MyDXCC))
                            End If
                            If Not MyPrefix = "" Then
                                file3 = file3 & ", PFX = @PFX"
                                UpdateCommand.Parameters.AddWithValue("@PFX", Trim(MyPrefix))
                            End If
                            If Not MyCqZone = "" Then
                                file3 = file3 & ", CQZONE = @CQZONE"
                                UpdateCommand.Parameters.AddWithValue("@CQZONE", Trim(MyCqZone))
                            End If
                            If Not MyItuZone = "" Then
                                file3 = file3 & ", ITUZONE = @ITUZONE"
                                UpdateCommand.Parameters.AddWithValue("@ITUZONE", Trim(MyItuZone))
                            End If
                            If Not MyIOTA = "" Then
                                file3 = file3 & ", IOTA = @IOTA"
                                UpdateCommand.Parameters.AddWithValue("@IOTA", Trim(MyIOTA))
                            End If
                            If Not MyGridSquare = "" Then
                                file3 = file3 & ", GridSquare = @GridSquare"
                                UpdateCommand.Parameters.AddWithValue("@GridSquare", Trim(MyGridSquare))
                            End If
                            If Not MyState = "" Then
                                file3 = file3 & ", STATE = @STATE"
                                UpdateCommand.Parameters.AddWithValue("@STATE", Trim(MyState))
                            End If
                            If Not MyCOUNTY = "" Then
                                file3 = file3 & ", CNTY = @CNTY"
                                UpdateCommand.Parameters.AddWithValue("@CNTY", Trim(MyCOUNTY))
                            End If
                            If Not MyModeGroup = "" Then
                                file3 = file3 & ", APP_LoTW_MODEGROUP = @APP_LoTW_MODEGROUP"
                                UpdateCommand.Parameters.AddWithValue("@APP_LoTW_MODEGROUP", Trim(MyModeGroup))
                            End If
                            If Not MyLOTWRXQSO = "" Then
                                file3 = file3 & ", APP_LoTW_RXQSO = @APP_LoTW_RXQSO"
                                UpdateCommand.Parameters.AddWithValue("@APP_LoTW_RXQSO", Trim(MyLOTWRXQSO))
                            End If
                            If Not MyQSOTimestamp = "" Then
                                file3 = file3 & ", APP_LoTW_QSO_TIMESTAMP = @APP_LoTW_QSO_TIMESTAMP"
                                UpdateCommand.Parameters.AddWithValue("@APP_LoTW_QSO_TIMESTAMP", Trim(MyQSOTimestamp))
                            End If
                            If Not MyLOTWQSORcvd = "" Then
                                file3 = file3 & ", LOTWRcvd = @LOTWRcvd"
                                UpdateCommand.Parameters.AddWithValue("@LOTWRcvd", Trim(MyLOTWQSORcvd))
                            End If
                            If Not MyLOTWQSORcvdDate = "" Then
                                file3 = file3 & ", LOTWRcvdDate = @LOTWRcvdDate"
                                UpdateCommand.Parameters.AddWithValue("@LOTWRcvdDate", Trim(MyLOTWQSORcvdDate))
                            End If
                            ' The update targets the one row whose ID was read during the lookup.
                            file3 = file3 & " WHERE ID = @ID"
                            UpdateCommand.Parameters.AddWithValue("@ID", MyID)
                            DebugLog("LOTWImportSyncFile - Update Record SQL -" & LOTWImportType & vbCrLf, file3)
                            UpdateCommand.CommandText = file3
                            Dim sqlexc As SQLiteException
                            ' Numrows starts at -1 so a SQLite exception, which skips the
                            ' assignment, is reported as a failure in Finally; an update that
                            ' changes no row is reported the same way.
                            Numrows = -1
                            Try
                                UpdateCommand.CommandText = file3
                                Numrows = UpdateCommand.ExecuteNonQuery()
                            Catch sqlexc
                                DebugLog("LOTWImportSyncFile SQLError- " & MyCall & "   ", sqlexc.Message & vbCrLf & sqlexc.StackTrace)
                            Finally
                                If Numrows <= 0 Then
                                    Panel1.Text = MyCall & " LOTW Record failed to update!"
                                    DebugLog("LOTWImportSyncFile - " & MyCall & " LOTW Record failed to update!", LOTWImportType & "  -  " & AcceptLOTW)
                                Else
                                    Panel1.Text = MyCall & " LOTW Record updated!"
                                    DebugLog("LOTWImportSyncFile - " & MyCall & " LOTW Record updated", "")
                                End If
                            End Try
                            Application.DoEvents()
                        Case "Manual"
                            ' Manual mode compares eight location fields without case; any
                            ' difference fills the shared LoggedLOTWInfo and ContactLOTWInfo
                            ' arrays, with slot 9 holding the call, and opens the LOTWImportDif
                            ' dialog. AcceptLOTW is set to False before the dialog, and when
                            ' nothing differs it keeps its value from the previous record.
                            If Not String.Equals(LogDXCC, MyDXCC, StringComparison.InvariantCultureIgnoreCase) Or
                                    Not String.Equals(LogPrefix, MyPrefix, StringComparison.InvariantCultureIgnoreCase) Or
                                    Not String.Equals(LogCqZone, MyCqZone, StringComparison.InvariantCultureIgnoreCase) Or
                                    Not String.Equals(LogItuZone, MyItuZone, StringComparison.InvariantCultureIgnoreCase) Or
                                    Not String.Equals(LogIOTA, MyIOTA, StringComparison.InvariantCultureIgnoreCase) Or
                                    Not String.Equals(LogGridSquare, MyGridSquare, StringComparison.InvariantCultureIgnoreCase) Or
                                    Not String.Equals(LogState, MyState, StringComparison.InvariantCultureIgnoreCase) Or
                                    Not String.Equals(LogCOUNTY, MyCOUNTY, StringComparison.InvariantCultureIgnoreCase) Then
                                AcceptLOTW = False
                                LoggedLOTWInfo(0) = LogDXCC
                                LoggedLOTWInfo(1) = LogPrefix
                                LoggedLOTWInfo(3) = LogCqZone
                                LoggedLOTWInfo(4) = LogItuZone
                                LoggedLOTWInfo(5) = LogIOTA
                                LoggedLOTWInfo(6) = LogGridSquare
                                LoggedLOTWInfo(7) = LogState
                                LoggedLOTWInfo(8) = LogCOUNTY
                                ContactLOTWInfo(0) = MyDXCC
                                ContactLOTWInfo(1) = MyPrefix
                                ContactLOTWInfo(3) = MyCqZone
                                ContactLOTWInfo(4) = MyItuZone
                                ContactLOTWInfo(5) = MyIOTA
                                ContactLOTWInfo(6) = MyGridSquare
                                ContactLOTWInfo(7) = MyState
                                ContactLOTWInfo(8) = MyCOUNTY
                                ContactLOTWInfo(9) = MyCall
                                For z = 0 To 8
                                    If DebugEnabled Then DebugLog("Before load of WindowLoggedLOTWInfo(" & z & ") - ContactLOTWInfo(" & z & ")", LoggedLOTWInfo(z) & " - " & ContactLOTWInfo(z))
                                Next
                                If DebugEnabled Then DebugLog("Before load Contactcall", ContactLOTWInfo(9))
                                If DebugEnabled Then DebugLog("LOTWImportSync - Open manual Diff", "")
                                ' ShowDialog blocks until LOTWImportDif closes; AcceptLOTW as it
                                ' then stands decides which columns the update below writes.
                                LOTWImportDif.ShowDialog()
                                If DebugEnabled Then DebugLog("LOTWImportSync - Close manual Diff", "")
                            End If
                            If DebugEnabled Then DebugLog("LOTWImportSync - Update Record AcceptLOTW", CStr(AcceptLOTW))
                            InitializeDb()
                            file3 = "UPDATE TBLNewLog SET"
                            UpdateCommand.Parameters.Clear()
                            ' With AcceptLOTW True the location fields lead the SET list, starting
                            ' with DXCC without a comma. With it False they are left out and
                            ' APP_LoTW_MODEGROUP becomes the first column, which is why that
                            ' branch omits the comma.
                            If AcceptLOTW Then
                                If Not MyDXCC = "" Then
                                    file3 = file3 & " DXCC = @DXCC"
                                    UpdateCommand.Parameters.AddWithValue("@DXCC", MyDXCC)
                                End If
                                If Not MyPrefix = "" Then
                                    file3 = file3 & ", PFX = @PFX"
                                    UpdateCommand.Parameters.AddWithValue("@PFX", MyPrefix)
                                End If
                                If Not MyCqZone = "" Then
                                    file3 = file3 & ", CQZONE = @CQZONE"
                                    UpdateCommand.Parameters.AddWithValue("@CQZONE", MyCqZone)
                                End If
                                If Not MyItuZone = "" Then
                                    file3 = file3 & ", ITUZONE = @ITUZONE"
                                    UpdateCommand.Parameters.AddWithValue("@ITUZONE", MyItuZone)
                                End If
                                If Not MyIOTA = "" Then
                                    file3 = file3 & ", IOTA = @IOTA"
                                    UpdateCommand.Parameters.AddWithValue("@IOTA", MyIOTA)
                                End If
                                If Not MyGridSquare = "" Then
                                    file3 = file3 & ", GridSquare = @GridSquare"
                                    UpdateCommand.Parameters.AddWithValue("@GridSquare", MyGridSquare)
                                End If
                                If Not MyState = "" Then
                                    file3 = file3 & ", STATE = @STATE"
                                    UpdateCommand.Parameters.AddWithValue("@STATE", MyState)
                                End If
                                If Not MyCOUNTY = "" Then
                                    file3 = file3 & ", CNTY = @CNTY"
                                    UpdateCommand.Parameters.AddWithValue("@CNTY", MyCOUNTY)
                                End If
                            End If
                            If AcceptLOTW Then
                                If Not MyModeGroup = "" Then
                                    file3 = file3 & ", APP_LoTW_MODEGROUP = @APP_LoTW_MODEGROUP"
                                    UpdateCommand.Parameters.AddWithValue("@APP_LoTW_MODEGROUP", MyModeGroup)
                                End If
                            Else
                                If Not MyModeGroup = "" Then
                                    file3 = file3 & " APP_LoTW_MODEGROUP = @APP_LoTW_MODEGROUP"
                                    UpdateCommand.Parameters.AddWithValue("@APP_LoTW_MODEGROUP", MyModeGroup)
                                End If

                            End If

                            ' The LOTW receipt columns are written whatever the dialog decided;
                            ' only the location fields depend on AcceptLOTW.
                            If Not MyLOTWRXQSO = "" Then
                                file3 = file3 & ", APP_LoTW_RXQSO = @APP_LoTW_RXQSO"
                                UpdateCommand.Parameters.AddWithValue("@APP_LoTW_RXQSO", MyLOTWRXQSO)
                            End If
                            If Not MyQSOTimestamp = "" Then
                                file3 = file3 & ", APP_LoTW_QSO_TIMESTAMP = @APP_LoTW_QSO_TIMESTAMP"
                                UpdateCommand.Parameters.AddWithValue("@APP_LoTW_QSO_TIMESTAMP", MyQSOTimestamp)
                            End If
                            If Not MyLOTWQSORcvd = "" Then
                                file3 = file3 & ", LOTWRcvd = @LOTWRcvd"
                                UpdateCommand.Parameters.AddWithValue("@LOTWRcvd", MyLOTWQSORcvd)
                            End If
                            If Not MyLOTWQSORcvdDate = "" Then
                                file3 = file3 & ", LOTWRcvdDate = @LOTWRcvdDate"
                                UpdateCommand.Parameters.AddWithValue("@LOTWRcvdDate", MyLOTWQSORcvdDate)
                            End If
                            file3 = file3 & " WHERE ID = @ID"
                            UpdateCommand.Parameters.AddWithValue("@ID", MyID)
                            DebugLog("LOTWImportSyncFile - Update Record SQL -" & LOTWImportType & vbCrLf, file3)
                            Dim sqlexc As SQLiteException
                            Numrows = -1
                            Try
                                UpdateCommand.CommandText = file3
                                Numrows = UpdateCommand.ExecuteNonQuery()
                            Catch sqlexc
                                DebugLog("LOTWImportSyncFile SQLError- " & MyCall & "   ", sqlexc.Message & vbCrLf & sqlexc.StackTrace)
                            Finally
                                If Numrows <= 0 Then
                                    Panel1.Text = MyCall & " LOTW Record failed to update!"
                                    DebugLog("LOTWImportSyncFile - " & MyCall & " LOTW Record failed to update!", LOTWImportType & "  -  " & AcceptLOTW)
                                Else
                                    Panel1.Text = MyCall & " LOTW Record updated!"
                                    DebugLog("LOTWImportSyncFile - " & MyCall & " LOTW Record updated", "")
                                End If
                            End Try
                            Application.DoEvents()
                            ' Both info arrays are cleared after each Manual update so the next
                            ' difference dialog starts from empty values.
                            For i = 0 To UBound(LoggedLOTWInfo)
                                LoggedLOTWInfo(i) = ""
                            Next
                            For i = 0 To UBound(ContactLOTWInfo)
                                ContactLOTWInfo(i) = ""
                            Next
                    End Select
                End Using

            Next
        Catch ex As Exception
            ' Logged only: records after the failing one are not processed and no message is
            ' shown.
            DebugLog("ERROR - LOTWImportSyncFile", ex.Message + " - " + ex.StackTrace)
        End Try
    End Sub
    ''' <summary>
    ''' Appends one unmatched sync record to LOTWNotImportedFilename in ASCII, writing an
    ''' explanatory header first when the file is new. Each '//' remark up to the next '|' is
    ''' removed, then every '|', so the record is saved on one line: '&lt;STATE:2&gt;CT //
    ''' note|&lt;BAND:3&gt;20M|' becomes '&lt;STATE:2&gt;CT &lt;BAND:3&gt;20M'. Errors are
    ''' swallowed.
    ''' </summary>
    Private Sub LOTWNotUpdated(Record As String)
        Try
            Dim check As Short
            Dim start As Short
            If Not File.Exists(LOTWNotImportedFilename) Then
                Dim TextLine As String = "The following records have not been updated from LOTW." + Chr(13) + Chr(10) +
                    "They were not found in the Logbook and will need to be updated" + Chr(13) + Chr(10) + "After they have been entered. The LOTW Flags will need to be manually edited." & Chr(13) & Chr(10) & Chr(13) & Chr(10)
                Dim sw As New StreamWriter(LOTWNotImportedFilename, True, System.Text.Encoding.ASCII)
                sw.WriteLine(String.Format("{0}", Trim(TextLine)))
                sw.Close()
            End If
            Dim textLength As Short
            start = InStr(Record, "//", CompareMethod.Binary)
            While start > 0
                start = InStr(Record, "//", CompareMethod.Binary)
                textLength = Len(Record)
                If start > 0 Then
                    For check = start To textLength
                        If Mid(Record, check, 1) = "|" Then
                            Dim LineTobeRemoved As String = Mid(Record, start, check - start)
                            ' Replace removes every copy of this remark text, not only the one
                            ' found, and the loop repeats until no '//' is left.
                            Record = Replace(Record, LineTobeRemoved, "", 1, -1, CompareMethod.Binary)
                            Exit For
                        End If
                    Next
                End If
            End While
            Record = Replace(Record, "|", "", 1, -1, CompareMethod.Binary)
            Dim SW1 As New StreamWriter(LOTWNotImportedFilename, True, System.Text.Encoding.ASCII)
            SW1.WriteLine(String.Format("{0}", Trim(Record.ToString)))
            SW1.Close()
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Copies the checkbox state into AlwaysSendtoLOTW and stores it under the same setting name
    ''' Initialize reads.
    ''' </summary>
    Private Sub chkAlwaysSendtoLOTW_CheckedChanged(sender As Object, e As EventArgs) Handles chkAlwaysSendtoLOTW.CheckedChanged
        If chkAlwaysSendtoLOTW.Checked = False Then
            AlwaysSendtoLOTW = False
            SaveSettings("AlwaysSendtoLOTW", AlwaysSendtoLOTW)
        Else
            AlwaysSendtoLOTW = True
            SaveSettings("AlwaysSendtoLOTW", AlwaysSendtoLOTW)
        End If
    End Sub

    ''' <summary>
    ''' Stores the combo text under LOTWDownloadCallsign, the setting DownloadfromLOTW reads back
    ''' before building its URL.
    ''' </summary>
    Private Sub Multicallcombo_Click(sender As Object, e As EventArgs) Handles Multicallcombo.Click
        LOTWDownloadCallsign = Multicallcombo.Text
        SaveSettings("LOTWDownloadCallsign", Multicallcombo.Text)
    End Sub

    ''' <summary>
    ''' Saves the bounds that RestoreWindowPosition reads at the next load.
    ''' </summary>
    Private Sub LotW_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        SaveWindowPosition()
    End Sub

    ''' <summary>
    ''' Scrolls myText one character per tick, every 120 ms as set in LotW_Load. The Static position
    ''' survives between ticks; once it passes the text length it is reset to 0 and then
    ''' incremented, so the next cycle starts at 1. When myPos equals the length, Substring returns
    ''' an empty string instead of throwing. Each tick also copies TQSLV into Label3.
    ''' </summary>
    Private Sub TimerAnimate_Tick(sender As Object, e As EventArgs) Handles TimerAnimate.Tick
        Static myPos As Integer = 1
        If myPos > myText.Length Then
            myPos = 0
        Else
            TxtAnimate.Text = myText.Substring(myPos)
        End If
        myPos += 1
        Label3.Text = TQSLV.Text
    End Sub

End Class
