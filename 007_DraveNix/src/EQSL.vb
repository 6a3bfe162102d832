' Exchanges ADIF logs between the local SQLite log table TBLNewLog and the eQSL service from a
' form. A download asks eQSL's InBox page to build an ADIF file, follows the link in the returned
' HTML, saves the file under the report folder, counts its records and hands it to SyncReport,
' which marks matching log rows as eQSL received. An upload either takes a chosen .adi file or
' exports rows flagged eQSLSend = 'Y' into eQSL.adi. It may prefix each record with the QTH
' nickname, posts the file through a Chilkat upload and, only when ErrorTrapped comes back False,
' calls seteQslFlags to mark those rows as sent. The handlers share state through public fields
' such as EQSLFileName, NumEQSLRecords, EQSLQTHNickName, Uploading and ErrorTrapped, and through
' the shared connection and command objects.
Imports System.IO
Imports System.Net
Imports System.Threading
Imports System.Text.RegularExpressions
Imports System.Data.SQLite
Imports Chilkat
''' <summary>
''' Instance fields carry state from one handler to the next: the browse handler fills
''' NumEQSLRecords, the upload paths fill EQSLFileName, and UploadEQSLFile reports its outcome
''' through ErrorTrapped and Uploading.
''' </summary>
Public Class EQSL

    Public Username As String
    Public Password As String
    Public SessionKey As String = ""
    Public ErrorMessage As String = ""
    Public EQSLEnabled As Boolean
    ''' <summary>
    ''' Holds the most recent raw reply text. During a download the keyword tests run on the first
    ''' reply, the InBox page, which is then replaced by the ADIF text once the second request
    ''' succeeds.
    ''' </summary>
    Public EQSLResult As String = ""
    ''' <summary>
    ''' Path that UploadEQSLFile posts and that seteQslFlags reads back when called without an
    ''' argument; set by the upload button from the text box or by the export to eQSL.adi.
    ''' </summary>
    Public EQSLFileName As String = ""
    ''' <summary>
    ''' Path of the saved download report, handed to SyncReport at the end of a successful download.
    ''' </summary>
    Public EQSLDownloadReportFilename As String = ""
    ''' <summary>
    ''' Folder for downloaded reports; both the setting default "Not Set" and an empty value make
    ''' EqslDownload fall back to an eQSL Reports folder under the startup path.
    ''' </summary>
    Public EQSLReportpath As String = ""
    ''' <summary>
    ''' Mirrors the combo box text, so "None Set" means no nickname; AddEQSLQTHField writes this
    ''' value into upload files.
    ''' </summary>
    Public EQSLQTHNickName As String = ""
    Public EqslStationCallsign As String
    ''' <summary>
    ''' Record count of the file picked in the browse handler; the upload button refuses a file
    ''' while it is 0, and UploadEQSLFile sizes its timeout from it.
    ''' </summary>
    Public NumEQSLRecords As Long
    Public NotFound As Boolean = False
    ''' <summary>
    ''' Guards against a second upload starting while the polling loop in UploadEQSLFile lets other
    ''' clicks run.
    ''' </summary>
    Public Uploading As Boolean = False
    ''' <summary>
    ''' Outcome of the last UploadEQSLFile call; True keeps the callers from running seteQslFlags.
    ''' </summary>
    Public ErrorTrapped As Boolean = False
    ''' <summary>
    ''' Starts True, so every DebugLog call guarded by it writes unless code clears it.
    ''' </summary>
    Public DebugEnabled As Boolean = True


    ''' <summary>
    ''' Loads saved settings into the controls and fields. The nickname setting is one
    ''' comma-separated string read twice: once into lstNickNames and once into cmbQTHNickName,
    ''' where "None Set" is inserted first. Setting SelectedIndex on the combo box fires
    ''' cmbQTHNickName_TextChanged, which writes the chosen text back into EQSLQTHNickName and its
    ''' setting.
    ''' </summary>
    Public Sub Initialize()
        Dim setting As String = ""

        EQSLReportpath = GetSettings("EQSLReportPath", "Not Set")
        txtPathtoeQSLDownloadReports.Text = EQSLReportpath
        ' Export and download matching filter on this callsign, so it has to agree with the
        ' callsign stored in the log's MyCalsign column.
        EqslStationCallsign = MyCall
        eQslStationCallsignText.Text = MyCall
        ' Default used before any download has run; a successful or empty download later
        ' overwrites it with the current time.
        DateofLastDownload.Value = GetSettings("LastEQSLQSODownload", "2009-01-01")

        txtUploadADIFtoeQSL.Text = GetSettings("LastEQSLUploadFile", "Not Set")
        EQSLQTHNickName = GetSettings("EQSLQTHNickName", "")
        ' Only the shared flag is set from the setting here; the checkbox itself is not updated by
        ' this method.
        AlwayssendtoeQsl = CBool(GetSettings("AlwaysSendtoeQsl", False))

        UploadProgressBar.Visible = False
        UploadProgressbartext.Visible = False

        lstNickNames.Items.Clear()
        setting = GetSettings("EQSLQTHNicknames", "")
        ' Example: "HOME,PORTABLE," splits into "HOME", "PORTABLE" and "", and the blank piece is
        ' skipped below. A value without any comma takes the Else branch instead.
        If InStr(setting, ",") > 0 Then
            Dim Lines() As String = Split(setting, ",")
            For n As Integer = 0 To UBound(Lines)
                Debug.Print(UCase(Lines(n)))
                ' Names from a multi-name setting are upper-cased, so a saved nickname in lower
                ' case will not compare equal to them later.
                If UCase(Lines(n)) <> "" Then lstNickNames.Items.Add(UCase(Lines(n)))
            Next n
            'See if the saved QTHNickName is in the List
            For n As Integer = 0 To lstNickNames.Items.Count - 1
                Debug.Print("list" & lstNickNames.Items.Item(n).ToString)
                ' A match only ends the loop; selecting the saved nickname happens in the combo
                ' box pass below.
                If lstNickNames.Items.Item(n).ToString = EQSLQTHNickName Then
                    Exit For
                End If
            Next n
        Else 'if there is not a comma then just add the one name.
            ' A lone name is added as stored, without upper-casing.
            If setting = "" Then
            Else
                lstNickNames.Items.Add(setting)
            End If
        End If
        ' Second pass over the same setting, this time filling the combo box whose text
        ' EqslDownload and the upload read.
        setting = GetSettings("EQSLQTHNicknames", "")
        If InStr(setting, ",") > 0 Then
            ' If there is a comma then there are more than one name.
            cmbQTHNickName.Items.Add("None Set")
            ' With a comma present, "None Set" sits at index 0 ahead of the names, so index 0
            ' means no nickname.
            Dim Lines() As String = Split(setting, ",")
            For n As Integer = 0 To UBound(Lines)
                ' if not blank add the name to the cmbQTHNickName comboBox
                If UCase(Lines(n)) <> "" Then cmbQTHNickName.Items.Add(UCase(Lines(n)))
            Next n
            NotFound = False
            ' The comparison is exact and case-sensitive; a saved nickname absent from the list
            ' leaves no item selected and EQSLQTHNickName holding the saved value.
            If EQSLQTHNickName <> "" Then
                For n As Integer = 0 To cmbQTHNickName.Items.Count - 1
                    If cmbQTHNickName.Items(n).ToString = EQSLQTHNickName Then
                        cmbQTHNickName.SelectedIndex = n
                        Exit For
                    End If
                Next n
            Else
                ' No saved nickname: selecting index 0 puts "None Set" into EQSLQTHNickName
                ' through the TextChanged handler.
                cmbQTHNickName.SelectedIndex = 0
            End If
        Else
            ' if there is no comma the must be only the none set.
            cmbQTHNickName.Items.Add("None Set")
            ' An empty setting leaves only "None Set"; a single stored name becomes index 1 and is
            ' selected regardless of which nickname was saved.
            If setting = "" Then
                cmbQTHNickName.SelectedIndex = 0
            Else
                cmbQTHNickName.Items.Add(setting)
                cmbQTHNickName.SelectedIndex = 1
            End If
        End If

    End Sub

    ''' <summary>
    ''' Downloads the InBox in two requests: the first asks eQSL to build an ADIF file and returns
    ''' an HTML page, the second fetches the file named in that page. Three markers in the first
    ''' reply pick the outcome: file built, no entries, or refused login; any other reply is saved
    ''' as eQSLNoReportFile.txt. Only the built-file branch reaches SyncReport.
    ''' </summary>
    Public Sub EqslDownload()
        Dim Options As String
        Dim RequestString As String
        Dim ADIFDownloadRequest As String
        Dim ReportFileName As String
        Dim response As String ' mystring to hold the response 
        Dim ADIFReportFileName As String ' the ADIF file name returned by EQSL
        Dim NumberofRecords As Integer 'number of Records in the ADIF file.
        Dim SearchInfo As String = ""

        ' altDown holds the Alt state from the last key event on the form; when True, RcvdSince is
        ' left out and the whole InBox is requested.
        If altDown = True Then
            Options = ""
        Else
            ' The picker value is sent as eight digits in yyyyMMdd form with no separators.
            Options = "&RcvdSince=" & Format(DateofLastDownload.Value, "yyyyMMdd") & ""
        End If

        ' The combo box text goes into the query as typed, without URL encoding; "None Set" adds
        ' no QTHNickname parameter.
        If Not cmbQTHNickName.Text = "None Set" Then
            RequestString = "&QTHNickname=" & cmbQTHNickName.Text & ""
        Else
            RequestString = ""
        End If
        ' The base address comes from ServiceBaseURL with the public eQSL site as default. Only
        ' the password is URL-encoded, so the Replace in the log line masks exactly the encoded
        ' form placed in the URL.
        ADIFDownloadRequest = ServiceBaseURL("EQSL", "https://www.eqsl.cc") & "/qslcard/DownloadInBox.cfm?UserName=" & eQslUsername & "&Password=" & WebUtility.UrlEncode(eQslPassword) & Options & RequestString
        If DebugEnabled Then DebugLog("Initial Request Sent to Eqsl", "URL=" & Replace(ADIFDownloadRequest, "&Password=" & WebUtility.UrlEncode(eQslPassword), "&Password=*****"))

        ' The fallback is kept in the field for this session but not saved to the setting.
        If EQSLReportpath = "Not Set" Or EQSLReportpath = "" Then
            EQSLReportpath = Application.StartupPath & "\eQSL Reports"

        End If

        ' Dir returns an empty string for a missing folder, and BuildPath is then called for it
        ' before any report is written.
        If Dir(EQSLReportpath, vbDirectory) = "" Then
            Call BuildPath(EQSLReportpath)
        End If
        'Download eQSL Information file
        eQslStatus.Text = "Sending information request to eQSL Server"
        ' The first reply is an HTML page, read whole. A WebException shows the error and ends the
        ' sub before anything is saved or the download date moves.
        Try
            Dim webClient As New System.Net.WebClient
            ' DoEvents only drains pending window messages; OpenRead still blocks until the server
            ' answers.
            Application.DoEvents()
            Dim result As Stream = webClient.OpenRead(ADIFDownloadRequest)
            Application.DoEvents()
            Dim reader As StreamReader = New StreamReader(result)
            Dim RequestInfo As String = ""
            response = reader.ReadToEnd()
            ' Closing the reply frees its connection for the next request.
            reader.Close()
            EQSLResult = response
        Catch ex As WebException
            Dim errorText As String = If(ex.Response IsNot Nothing, ex.Response.ToString, ex.Message)
            MsgBox("While trying to download the eQSL report the following error was recieved: " & vbCr & errorText)
            If DebugEnabled Then DebugLog("Download eQSL Report Failed! Error returned: ", errorText)
            Exit Sub
        End Try
        If DebugEnabled Then DebugLog("Initial Request Results fromEqsl", EQSLResult)

        ' The markers are tested in this order on the first reply, so the built-file marker wins
        ' if a page carried more than one.
        If InStr(EQSLResult, "Your ADIF log file has been built") > 0 Then
            ' This statement reads the download ADIF Log file name from the initial file
            ADIFReportFileName = ExtractEQSLFileName(EQSLResult)

            ADIFDownloadRequest = ServiceBaseURL("EQSL", "https://www.eqsl.cc") & "/qslcard/" & ADIFReportFileName
            If DebugEnabled Then DebugLog("Requesting ADI from Eqsl", ADIFDownloadRequest)

            ' The second request fetches the ADIF text itself; a failure here also exits without
            ' saving a file or moving the date.
            Try
                Dim webClient2 As New System.Net.WebClient
                Dim result2 As Stream = webClient2.OpenRead(ADIFDownloadRequest)
                Dim reader2 As StreamReader = New StreamReader(result2)
                response = reader2.ReadToEnd()
                reader2.Close()
                EQSLResult = response
            Catch ex As WebException
                Dim errorText As String = If(ex.Response IsNot Nothing, ex.Response.ToString, ex.Message)
                MsgBox("While trying to download the eQSL ADIF Log the following error was recieved: " & vbCr & errorText)
                If DebugEnabled Then DebugLog("Download eQSL ADIF Log Failed! Error returned: ", errorText)
                Exit Sub
            End Try
            If DebugEnabled Then DebugLog("ADI Results from Eqsl", EQSLResult)
            'If The information is returned then Create a new file and save.
            eQslStatus.Text = "Information received. Saving Report file. "

            ' The timestamp is Now converted to text in the current culture with slashes and
            ' colons removed, so a value shaped like M/d/yyyy h:mm:ss becomes Mdyyyy hmmss; the
            ' space stays in the file name. Two downloads within the same second produce the same
            ' name, and the older file is deleted first.
            SearchInfo = Replace(System.DateTime.Now, "/", "")
            SearchInfo = Replace(SearchInfo, ":", "")
            ReportFileName = EQSLReportpath & "\" & SearchInfo & "_eQSLDownloadQSOReport.adi"

            ' Deleting first and then opening in Append mode gives a fresh file holding only this
            ' reply.
            If Dir(ReportFileName) <> "" Then Kill(ReportFileName)

            Using logstream As New FileStream(ReportFileName, FileMode.Append,
                FileAccess.Write, FileShare.ReadWrite)
                Using logwriter As New StreamWriter(logstream)
                    logwriter.Write(EQSLResult)
                End Using
            End Using

            EQSLDownloadReportFilename = ReportFileName
            ' The count is only shown in the status text; SyncReport splits the file on its own.
            NumberofRecords = CountnumRecordsinFile(ReportFileName)

            ' The date advances only after a successful download and in the no-entries branch below,
            ' not when the login is refused. The next normal download then asks only from today.
            DateofLastDownload.CustomFormat = "yyyy-MM-dd"
            ' Now, including the time, is stored as the next starting point, but only its yyyyMMdd
            ' part reaches the next request, so that request again covers the whole current day.
            DateofLastDownload.Value = Now
            SaveSettings("LastEQSLQSODownload", DateofLastDownload.Value)
            eQslStatus.Text = "Processing Complete! " & NumberofRecords & " Records downloaded from the eQSL server."
            ' SetonTop(False) lets the message box appear above a top-most form. MsgBox with
            ' vbOKOnly returns OK (1) when closed, so the test passes and the top-most state is
            ' restored from the SetOnTop setting; the same pattern recurs below.
            SetonTop(False, Me.Handle.ToInt64)
            Dim result As Short = MsgBox("The eQSL Download Report has been downloaded to:" & vbCrLf & ReportFileName & vbCrLf & vbCrLf & "By clicking the OK button this will start the synchronize routines to import this this.", vbOKOnly)
            If result > 0 Then
                If CBool(GetSettings("SetOnTop", "True")) Then SetonTop(True, Me.Handle.ToInt64)
            End If
            ' Runs only in this branch, on the saved file, after the user has closed the message
            ' box.
            SyncReport(EQSLDownloadReportFilename)
        ElseIf InStr(EQSLResult, "<H3>You have no log entries</H3>") > 0 Then
            ' No entries: the date still advances to now, so a later download does not ask for the
            ' same empty period again.
            SetonTop(False, Me.Handle.ToInt64)
            Dim returnValue As Short = MsgBox("eQSL reports you have no log entries in your InBox since " & DateofLastDownload.Value.ToString & vbCrLf & "Try changing the date of your last download to an earlier date.", vbOKOnly)
            If returnValue > 0 Then
                If CBool(GetSettings("SetOnTop", "True")) Then SetonTop(True, Me.Handle.ToInt64)
            End If
            DateofLastDownload.CustomFormat = "yyyy-MM-dd"
            DateofLastDownload.Value = Now
            SaveSettings("LastEQSLQSODownload", DateofLastDownload.Value)
            eQslStatus.Text = "Processing Complete."

        ElseIf InStr(EQSLResult, "No such Username/Password found") > 0 Then
            ' Refused login: the date setting is left as it was, so the next attempt repeats the
            ' same range.
            SetonTop(False, Me.Handle.ToInt64)
            Dim returnValue As Short = MsgBox("eQSL reports your Username or Password is incorrect or you are not a member of eQSL.cc ", vbOKOnly)
            If returnValue > 0 Then
                If CBool(GetSettings("SetOnTop", "True")) Then SetonTop(True, Me.Handle.ToInt64)
            End If
            eQslStatus.Text = "Processing Complete."

        Else
            ' Any other reply is written to a fixed file under the startup path, not the chosen
            ' report folder, replacing the previous one.
            ReportFileName = Application.StartupPath & "\eQSL Reports\eQSLNoReportFile.txt"
            If Dir(Application.StartupPath & "\eQSL Reports", vbDirectory) = "" Then
                Call BuildPath(Application.StartupPath & "\eQSL Reports")
            End If
            If Dir(ReportFileName) <> "" Then Kill(ReportFileName)

            Using logstream As New FileStream(ReportFileName, FileMode.Append,
                FileAccess.Write, FileShare.ReadWrite)
                Using logwriter As New StreamWriter(logstream)
                    logwriter.Write(EQSLResult)
                End Using
            End Using
            SetonTop(False, Me.Handle.ToInt64)
            Dim returnValue As Short = MsgBox(" The eQSL did not return a file of your inbox." & vbCrLf & "This could be that your inbox is empty or there was an error.", vbOKOnly)
            If returnValue > 0 Then
                If CBool(GetSettings("SetOnTop", "True")) Then SetonTop(True, Me.Handle.ToInt64)
            End If
            eQslStatus.Text = "Processing Complete."
        End If
    End Sub


    ''' <summary>
    ''' Takes the first &lt;UL&gt;...&lt;/UL&gt; block of the InBox page, then the text between
    ''' &lt;LI&gt;&lt;A HREF=" and "&gt;.ADI file, which is the relative link to the built file. On
    ''' an exception it logs the whole page and returns Nothing.
    ''' </summary>
    Public Function ExtractEQSLFileName(ByVal inString As String) As String
        Try
            Dim File As String = Extract(inString, "<UL>", "</UL>")
            Dim FileName As String = Extract(File, "<LI><A HREF=" & Chr(34), Chr(34) & ">.ADI file")
            Return FileName
        Catch ex As Exception
            DebugLog("Error- Main.ExtractEQSLFileName", ex.Message & vbCrLf & ex.StackTrace & vbCrLf & inString)
        End Try

    End Function
    ''' <summary>
    ''' Counts ADIF records as matches of a lazy pattern from each &lt;CALL to the nearest
    ''' &lt;EOR&gt;, ignoring case. Example: a header followed by three records, each holding a CALL
    ''' field and ending in &lt;EOR&gt;, gives 3; the header before the first &lt;CALL is skipped,
    ''' and a record without &lt;CALL is not counted. Any read or regex error is logged and 0 is
    ''' returned, which the upload button treats as an empty file.
    ''' </summary>
    Public Function CountnumRecordsinFile(ByVal filename As String) As Long
        Dim numRecords As Long
        Try
            numRecords = 0
            If DebugEnabled Then DebugLog("CountnumRecordsinFile Start-False", filename)
            Dim text As String = System.IO.File.ReadAllText(filename)
            ' With RegexOptions.Singleline "." also crosses line breaks, so a record whose <CALL
            ' and <EOR> sit on different lines is counted too.
            Dim records As MatchCollection = Regex.Matches(text, "(?=<CALL).+?(<EOR>)", RegexOptions.IgnoreCase Or RegexOptions.Singleline)

            numRecords = records.Count
            If DebugEnabled Then DebugLog("CountnumRecordsinFile Finish Records processed", Str(numRecords))

            Return numRecords
        Catch ex As Exception
            DebugLog("Error- Main.CountnumRecordsinFile", ex.Message & vbCrLf & ex.StackTrace.ToString)
            Return 0
        End Try

    End Function

    ''' <summary>
    ''' Matches each downloaded record to TBLNewLog rows by station callsign, other callsign, mode,
    ''' date and band, then sets eQSLRcvd = 'Y' and today's UTC date on one matching row, copying
    ''' QSLMSG and CONTEST_ID when the record carries them. Records without a match are appended to
    ''' eQSLImportNotinLog.txt. The time of contact is parsed but not used in the match.
    ''' </summary>
    Public Sub SyncReport(ByVal FName As String)
        ' This reads the file into a string
        Dim SourceReader As StreamReader = New StreamReader(FName, System.Text.Encoding.Default)
        Dim dbReader As SQLiteDataReader = Nothing
        Dim QSORecords() As String
        Dim FileString As String
        Dim i As Integer
        Dim SearchTerm As String
        Dim MyCalsign As String = ""
        Dim PartialMatch As Boolean = False

        Try

            InitializeDb()

            FileString = SourceReader.ReadToEnd

            ' Text up to the header end is dropped. InStr here ignores case and returns the
            ' position of the '<'; pos + 6 skips the five characters of <eoh> and one more,
            ' normally the carriage return. Without a header pos is 0 and only the first five
            ' characters are cut.
            Dim pos As Short = InStr(1, FileString, "<eoh>", vbTextCompare)
            FileString = Mid(FileString, pos + 6)
            ' Removing line breaks turns each record into one string, so a record whose fields
            ' span several lines still splits cleanly on <EOR>.
            FileString = Replace(FileString, vbCrLf, "")
            FileString = Replace(FileString, Chr(10), "")
            ' Split compares case-sensitively, so only upper-case <EOR> separates records. The
            ' piece after the last <EOR> is usually empty and is skipped below.
            QSORecords = Split(FileString, "<EOR>")

            For i = 0 To UBound(QSORecords)
                Dim Call2 As String = "" ' The callsign of the eQSL station that sent the QSL.
                Dim band As String = "" ' The band of the qso
                Dim QSO_Date As String = "" ' The date of the qso
                Dim mode As String = "" ' the mode of the qso
                Dim submode As String = "" ' the submode of the qso
                Dim QSO_time As String = ""
                Dim SatName As String = ""
                Dim SatMode As String = ""
                Dim RST As String = ""
                Dim ContestID As String = ""
                Dim QSLmessage As String = ""
                Dim EQSLSent As String = ""
                Dim Gridsquare As String = ""
                Dim searchfield As String = ""
                Dim OARead As String = ""
                Dim DXCONTEST As String = ""
                Dim NR As String = ""
                Dim RST_S As String = ""
                Dim RST_R As String = ""
                Dim QSL_Rcvd As String = ""
                Dim ADIF_Ver As String = ""
                Dim CREDIT_GRANTED As String = ""
                Dim CREDIT_SUBMITTED As String = ""

                Dim Id As String = ""


                If QSORecords(i) = "" Then Continue For

                If DebugEnabled Then DebugLog("eQSLDownloadedinboxFile Record(" & i & ") ", QSORecords(i))

                ' eQslStationCallsign is the EqslStationCallsign field, since names are not
                ' case-sensitive; Initialize sets it from MyCall.
                MyCalsign = eQslStationCallsign ' in case someone uses a different callsign on eqsl than they do here.
                ' Get the Callsign
                Call2 = Extract(QSORecords(i), "<CALL:", "<")
                ' ADIF fields look like <NAME:len>value. Example: "<CALL:6>N0CALL<BAND:3>20M"
                ' gives "6>N0CALL" from Extract, ">" is found at 2 and Mid from 3 yields "N0CALL".
                ' The same two steps parse each field below.
                pos = InStr(Call2, ">")
                Call2 = Trim(Mid(Call2, pos + 1))

                ' Get the band
                band = Extract(QSORecords(i), "<BAND:", "<")
                pos = InStr(band, ">")
                band = Trim(Mid(band, pos + 1))

                ' Get the Mode
                mode = Extract(QSORecords(i), "<MODE:", "<")
                pos = InStr(mode, ">")
                mode = Trim(Mid(mode, pos + 1))

                'If there is a submode get it.
                If InStr(QSORecords(i), "<SUBMODE") > 0 Then
                    submode = Extract(QSORecords(i), "<SUBMODE:", "<")
                    pos = InStr(submode, ">")
                    submode = Trim(Mid(submode, pos + 1))
                End If
                ' Get the date of the Qso
                QSO_Date = Extract(QSORecords(i), "QSO_DATE:", "<")
                ' A typed date such as <QSO_DATE:8:D> still works, because the search for ">"
                ' lands after the type letter.
                pos = InStr(QSO_Date, ">")
                QSO_Date = Trim(Mid(QSO_Date, pos + 1))

                ' Get the time of the Qso
                QSO_time = Extract(QSORecords(i), "TIME_ON:", "<")
                pos = InStr(QSO_time, ">")
                QSO_time = Trim(Mid(QSO_time, pos + 1))

                ' Get the Satelite name if there is one
                If InStr(QSORecords(i), "SAT_NAME") > 0 Then
                    ' Optional fields keep their empty default when the field name is absent from
                    ' the record.
                    SatName = Extract(QSORecords(i), "SAT_NAME:", "<")
                    pos = InStr(SatName, ">")
                    SatName = Trim(Mid(SatName, pos + 1))
                End If
                ' Get the Satelite mode  if there is one
                If InStr(QSORecords(i), "SAT_MODE") > 0 Then
                    SatMode = Extract(QSORecords(i), "SAT_MODE:", "<")
                    pos = InStr(SatMode, ">")
                    SatMode = Trim(Mid(SatMode, pos + 1))
                End If
                'Get RST Sent if there is a value
                If InStr(QSORecords(i), "RST_SENT") > 0 Then
                    RST = Extract(QSORecords(i), "RST_SENT:", "<")
                    pos = InStr(RST, ">")
                    RST = Trim(Mid(RST, pos + 1))
                End If
                'Get ContestID if there is a value
                If InStr(QSORecords(i), "CONTEST_ID") > 0 Then
                    ContestID = Extract(QSORecords(i), "CONTEST_ID:", "<")
                    pos = InStr(ContestID, ">")
                    ContestID = Trim(Mid(ContestID, pos + 1))
                End If

                ' Get the EQSlmessage if there is one
                If InStr(QSORecords(i), "QSLMSG") > 0 Then
                    QSLmessage = Extract(QSORecords(i), "QSLMSG:", "<")
                    pos = InStr(QSLmessage, ">")
                    QSLmessage = Trim(Mid(QSLmessage, pos + 1))
                End If
                ' get the qsl sent Y/N if there is one
                If InStr(QSORecords(i), "QSL_SENT") > 0 Then
                    ' Of the optional values, only QSLMSG and CONTEST_ID reach the UPDATE below;
                    ' the others are only parsed and logged.
                    EQSLSent = Extract(QSORecords(i), "QSL_SENT:", "<")
                    pos = InStr(EQSLSent, ">")
                    EQSLSent = Trim(Mid(EQSLSent, pos + 1))
                End If
                ' Get the Stations GridSquare if there is one.
                If InStr(QSORecords(i), "GRIDSQUARE") > 0 Then
                    Gridsquare = Extract(QSORecords(i), "GRIDSQUARE:", "<")
                    pos = InStr(Gridsquare, ">")
                    Gridsquare = Trim(Mid(Gridsquare, pos + 1))
                End If

                Dim CleanedMode As String = ""
                ' For MFSK and PSK the submode is what gets compared: MODE MFSK with SUBMODE FT4
                ' searches for MODE = 'FT4'. Without a SUBMODE field CleanedMode stays empty for
                ' these two modes.
                If mode = "MFSK" Or mode = "PSK" Then
                    CleanedMode = submode
                Else
                    CleanedMode = mode
                End If

                SourceReader.Close()

                ' BAND is matched with LIKE and % on both sides, which in SQLite ignores ASCII
                ' case: "20M" finds "20m", and "2M" also finds "12M".
                Using command As SQLiteCommand = New SQLiteCommand("", connection)
                    'Look for the Qso in the current log database
                    SearchTerm = "SELECT * FROM TBLNewLog where MyCalsign = @MyCalsign and OPCALL = @OPCALL and MODE = @MODE and QSO_DATE = @QSO_DATE and BAND LIKE @BAND"
                    ' Compared with the callsign from the settings rather than any
                    ' STATION_CALLSIGN in the record.
                    command.Parameters.AddWithValue("@MyCalsign", Trim(MyCalsign))
                    command.Parameters.AddWithValue("@OPCALL", Call2)
                    command.Parameters.AddWithValue("@MODE", CleanedMode)
                    command.Parameters.AddWithValue("@QSO_DATE", QSO_Date)
                    command.Parameters.AddWithValue("@BAND", "%" & band & "%")
                    If DebugEnabled Then DebugLog("eQSLSync Checking for QSORecord in Log SQL= ", SearchTerm)
                    command.CommandText = SearchTerm
                    dbReader = command.ExecuteReader()

                    If dbReader.HasRows Then
                        ' get the record ID for the current record being processed.
                        While dbReader.Read
                            ' Several rows can match because time is not compared; the loop keeps
                            ' the last ID read, so only that row is updated.
                            If Not IsDBNull(dbReader.Item("ID")) Then
                                If Not String.IsNullOrEmpty(dbReader.Item("ID")) Then
                                    Id = Trim(dbReader.Item("ID"))
                                End If
                            End If
                            If DebugEnabled Then DebugLog("eQSLSync Reader found QSO ", Id)
                        End While
                        ' Marks that an Id was found; a record without a match skips the update
                        ' through Continue For below.
                        PartialMatch = True
                        dbReader.Close()
                    Else
                        Dim testLine As String = ""
                        ' The FName parameter is reused for this path, so the prompt after the
                        ' loop shows it. This class only appends to the file and never clears it,
                        ' so entries from earlier runs remain and keep the prompt appearing.
                        FName = Application.StartupPath & "\eQSL Reports\eQSLImportNotinLog.txt"
                        If Dir(Application.StartupPath & "\eQSL Reports", vbDirectory) = "" Then
                            Call BuildPath(Application.StartupPath & "\eQSL Reports")
                        End If
                        ' Example line: "N0CALL  -  YYYYMMDD  -  FT8  -  20M", in the order call,
                        ' date, compared mode, band.
                        testLine = Call2 & "  -  " & QSO_Date & "  -  " & CleanedMode & "  -  " & band
                        If DebugEnabled Then DebugLog("eQSLSync Qso Details Not Found in Log ", testLine)

                        Using logstream As New FileStream(FName, FileMode.Append,
                        FileAccess.Write, FileShare.ReadWrite)
                            Using logwriter As New StreamWriter(logstream)
                                logwriter.WriteLine(testLine)
                            End Using
                        End Using

                        dbReader.Close()
                        Continue For
                    End If

                End Using
                Using command As SQLiteCommand = New SQLiteCommand("", connection)
                    'Now process the updating of the Log tables
                    If PartialMatch = True Then
                        InitializeDb()
                        ' The SET list is built so commas fall only between assignments: with no
                        ' message but a contest id it reads SET CONTEST_ID = @CONTEST_ID, eQSLRcvd
                        ' = @eQSLRcvd, eQSLRcvdDate = @eQSLRcvdDate WHERE ID = @ID.
                        SearchTerm = "UPDATE TBLNewLog SET"

                        command.Parameters.Clear()
                        'Save the QSLmessage
                        If QSLmessage <> "" Then
                            If DebugEnabled Then DebugLog("ContactQSLMsg", QSLmessage)
                            SearchTerm = SearchTerm & " QSLMSG = @QSLMSG"
                            command.Parameters.AddWithValue("@QSLMSG", Trim(QSLmessage))
                        End If
                        'Save the ContestID
                        If ContestID <> "" Then
                            If DebugEnabled Then DebugLog("ContactcontestID", ContestID)
                            If QSLmessage = "" Then
                                SearchTerm = SearchTerm & " CONTEST_ID = @CONTEST_ID"
                            Else
                                SearchTerm = SearchTerm & ", CONTEST_ID = @CONTEST_ID"
                            End If
                            command.Parameters.AddWithValue("@CONTEST_ID", Trim(ContestID))
                        End If
                        ' store the rest of the needed information if we get this far
                        If QSLmessage = "" And ContestID = "" Then
                            ' eQSLRcvd opens the list when neither optional value was added, and
                            ' otherwise follows a comma.
                            SearchTerm = SearchTerm & " eQSLRcvd = @eQSLRcvd"
                        Else
                            SearchTerm = SearchTerm & ", eQSLRcvd = @eQSLRcvd"
                        End If
                        'We have a full match Update the log record
                        command.Parameters.AddWithValue("@eQSLRcvd", "Y")
                        SearchTerm = SearchTerm & ", eQSLRcvdDate = @eQSLRcvdDate"
                        ' GMTNow supplies the date, written as eight digits yyyyMMdd like the ADIF
                        ' dates.
                        command.Parameters.AddWithValue("@eQSLRcvdDate", Format(GMTNow(), "yyyyMMdd"))
                        SearchTerm = SearchTerm & " WHERE ID = @ID"
                        command.Parameters.AddWithValue("@ID", Id)
                        If DebugEnabled Then DebugLog("eQsl Update Db Record ", SearchTerm)
                        command.CommandText = SearchTerm
                        Dim returnvalue As Integer = command.ExecuteNonQuery()
                        ' ExecuteNonQuery returns the number of rows changed; -1 is reported as a
                        ' failure, while 0 is reported as updated.
                        If returnvalue = -1 Then
                            eQslStatus.Text = Call2 & " eQsl Record failed to update!"
                            If DebugEnabled Then DebugLog("Failed to Update eQsl Record", Call2 & " eQsl Record failed to update!")
                        Else
                            eQslStatus.Text = Call2 & " eQsl Record updated!"
                            If DebugEnabled Then DebugLog("Updated eQsl Record", Call2 & " eQsl Record updated!")
                        End If
                    End If
                End Using
            Next

            ' The prompt depends only on the file existing, not on whether this run added any
            ' lines to it.
            If Dir(Application.StartupPath & "\eQSL Reports\eQSLImportNotinLog.txt") <> "" Then
                Dim result As DialogResult = MsgBox("While importing your qso's some qso's were not found in your log." & vbCrLf & "They have been saved to the following file." & vbCrLf & FName & vbCrLf & vbCrLf & "Click ok to open the file.", vbOKCancel)
                If result = System.Windows.Forms.DialogResult.OK Then
                    Dim startinfo As New ProcessStartInfo
                    startinfo.FileName = "wordpad.exe"
                    startinfo.Arguments = Chr(34) & FName & Chr(34)
                    startinfo.WindowStyle = ProcessWindowStyle.Normal
                End If
            End If
        Catch ex As Exception
            DebugLog("Error-SyncReport", ex.Message & vbCrLf & ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Records the modifier keys in shared flags on every key press on the form and suppresses the
    ''' key itself; EqslDownload reads altDown to choose a full download.
    ''' </summary>
    Private Sub EQSL_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        shiftdown = e.Shift
        ctrldown = e.Control
        altDown = e.Alt
        e.SuppressKeyPress = True
    End Sub

    Private Sub cmbQTHNickName_TextChanged(sender As Object, e As EventArgs) Handles cmbQTHNickName.TextChanged
        ' Every change of the selection, by the user or in code, sets both the name the upload
        ' reads and the setting.
        EQSLQTHNickName = cmbQTHNickName.Text
        SaveSettings("EQSLQTHNickName", cmbQTHNickName.Text)
    End Sub

    ''' <summary>
    ''' Settings are loaded first, then the window position, then the colors, which are stored as
    ''' ARGB integers in text; the defaults are the current system colors' ARGB values.
    ''' </summary>
    Private Sub EQSL_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call Initialize()
        Call RestoreWindowPosition()


        Me.BackColor = Color.FromArgb(Val(GetSettings("MainColor", SystemColors.ActiveCaption.ToArgb.ToString)))
        Label5.ForeColor = Color.FromArgb(Val(GetSettings("MainTextColor", SystemColors.HotTrack.ToArgb.ToString)))
        Label6.ForeColor = Label5.ForeColor
        Label3.ForeColor = Label5.ForeColor
        Label4.ForeColor = Label5.ForeColor
        Label1.ForeColor = Label5.ForeColor
        chkAlwaysSendtoeQSL.ForeColor = Label5.ForeColor
        Label2.ForeColor = Label5.ForeColor
    End Sub

#Region "eQSL Window Position"
    ''' <summary>
    ''' Stored values are text and are parsed with Val; the numbers are the defaults used before
    ''' anything has been saved.
    ''' </summary>
    Public Sub RestoreWindowPosition()
        Me.Top = Val(GetSettings("EQSLTop", 195))
        Me.Left = Val(GetSettings("EQSLLeft", 105))
        Me.Height = Val(GetSettings("EQSLHeight", 345))

        Me.Width = Val(GetSettings("EQSLWidth", 371))
    End Sub

    Public Sub SaveWindowPosition()
        ' A minimized form reports off-screen coordinates, so nothing is saved then. Top and Left
        ' are written only when positive, so a form partly past the top or left edge keeps the
        ' previously saved value.
        If Not Me.Visible Then Exit Sub
        If WindowState = FormWindowState.Minimized Then Exit Sub
        If Me.Top > 0 Then SaveSettings("EQSLTop", CStr(Me.Top))
        If Me.Left > 0 Then SaveSettings("EQSLLeft", CStr(Me.Left))

        SaveSettings("EQSLHeight", CStr(Me.Height))
        SaveSettings("EQSLWidth", CStr(Me.Width))
    End Sub

#End Region

    ''' <summary>
    ''' One handler serves both buttons; the button's Tag picks the action, 0 to add and 1 to
    ''' remove, and a sender that is not a Button leaves tsender at 0, meaning add. Apart from a
    ''' repeated name, both paths rewrite the comma-joined setting and then rebuild cmbQTHNickName
    ''' from the list.
    ''' </summary>
    Private Sub btnAddRemoveNickname_Click(sender As Object, e As EventArgs) Handles btnAddNickname.Click, btnRemoveNickname.Click
        Dim tsender As Integer
        Dim index As Integer
        Dim Name As String = ""
        Dim Result As String = ""

        Try
            If TypeOf sender Is Button Then
                Dim AdRem As Button = DirectCast(sender, Button)
                tsender = AdRem.Tag
            End If

            Select Case tsender
                Case 0 ' Add routine
                    SetonTop(False, Me.Handle.ToInt64)
                    ' InputBox returns an empty string on Cancel, which ends the add.
                    Name = InputBox("Enter QTH Nickname to Add.", "Enter Nickname")
                    If Name = "" Then
                        SetonTop(True, Me.Handle.ToInt64)
                        Exit Sub
                    End If

                    ' An existing name is moved to the end of the list and the sub ends there,
                    ' leaving the setting and the combo box unchanged.
                    For index = 0 To lstNickNames.Items.Count - 1
                        If lstNickNames.Items.Item(index).ToString = Name Then
                            lstNickNames.Items.RemoveAt(index)
                            lstNickNames.Items.Add(Name)
                            lstNickNames.SetSelected(1, True)
                            Exit Sub
                        End If
                    Next index

                    lstNickNames.Items.Add(Name)
                    ' Selects the first entry, not the one just added.
                    lstNickNames.SetSelected(0, True)
                    ' Joins the items with commas and no trailing comma: A, B and C give "A,B,C",
                    ' the format Initialize splits.
                    For index = 0 To lstNickNames.Items.Count - 1
                        If index = lstNickNames.Items.Count - 1 Then
                            Result = Result + lstNickNames.Items(index)
                        Else
                            Result = Result + lstNickNames.Items(index) & ","
                        End If
                    Next index
                    SaveSettings("EQSLQTHNicknames", Result)
                    SetonTop(True, Me.Handle.ToInt64)

                Case 1  ' Remove routine

                    ' Removes the selected entry only; with nothing selected, the setting is still
                    ' rewritten from the unchanged list.
                    If lstNickNames.Items.Count = 0 Then Exit Sub
                    If lstNickNames.SelectedIndex > -1 Then
                        lstNickNames.Items.RemoveAt(lstNickNames.SelectedIndex.ToString)
                        lstNickNames.SelectedIndex = ListRepositionB(lstNickNames, lstNickNames.SelectedIndex)
                    End If
                    For index = 0 To lstNickNames.Items.Count - 1
                        If index = lstNickNames.Items.Count - 1 Then
                            Result = Result + lstNickNames.Items(index)
                        Else
                            Result = Result + lstNickNames.Items(index) & ","
                        End If
                    Next index
                    SaveSettings("EQSLQTHNicknames", Result)

            End Select
            ' The combo box is rebuilt from the list. Unlike Initialize, "None Set" goes after the
            ' names and only when there are two or more; with no names left it is the only entry
            ' and the nickname field is cleared.
            cmbQTHNickName.Items.Clear()
            If lstNickNames.Items.Count = 0 Then
                EQSLQTHNickName = ""
                cmbQTHNickName.Items.Add("None Set")
                cmbQTHNickName.Text = "None Set"
                Exit Sub
            End If
            'combobox list
            For index = 0 To lstNickNames.Items.Count - 1
                cmbQTHNickName.Items.Add(lstNickNames.Items(index))
            Next index
            If lstNickNames.Items.Count - 1 > 0 Then cmbQTHNickName.Items.Add("None Set")

            ' found ends False only when some entry equals EQSLQTHNickName; that text is then
            ' shown, otherwise the first entry is selected. A change of text fires TextChanged,
            ' which saves the new selection.
            Dim found As Boolean = False
            For index = 0 To lstNickNames.Items.Count - 1
                If lstNickNames.Items.Item(index).ToString = EQSLQTHNickName Then
                    found = False
                    Exit For
                Else
                    found = True
                End If
            Next
            If EQSLQTHNickName <> "" And found = False Then
                cmbQTHNickName.Text = EQSLQTHNickName
            Else
                cmbQTHNickName.SelectedIndex = 0
            End If
            Exit Sub
        Catch ex As Exception
            DebugLog("Error- btnAddRemoveNickname_Click", ex.Message & vbCrLf & ex.StackTrace)
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Same effect as the TextChanged handler: the field and the setting take the current combo box
    ''' text.
    ''' </summary>
    Private Sub cmbQTHNickName_Click(sender As Object, e As EventArgs) Handles cmbQTHNickName.Click
        EQSLQTHNickName = cmbQTHNickName.Text
        SaveSettings("EQSLQTHNickName", cmbQTHNickName.Text)
    End Sub

    Private Sub cmdSeteQSLReportPath_Click(sender As Object, e As EventArgs) Handles cmdSeteQSLReportPath.Click
        ' The folder dialog's result is saved as given; an empty result makes EqslDownload fall
        ' back to the folder under the startup path.
        EQSLReportpath = BrowseforFolder(EQSLReportpath)
        SaveSettings("EQSLReportPath", EQSLReportpath)
        EQSLReportpath = EQSLReportpath

        txtPathtoeQSLDownloadReports.Text = EQSLReportpath
    End Sub


    ''' <summary>
    ''' Writes the shared flag and its setting on each change of the box, including changes made in
    ''' code.
    ''' </summary>
    Private Sub chkAlwaysSendtoeQSL_CheckedChanged(sender As Object, e As EventArgs) Handles chkAlwaysSendtoeQSL.CheckedChanged
        If chkAlwaysSendtoeQSL.Checked = False Then
            AlwayssendtoeQsl = False
            SaveSettings("AlwaysSendtoeQsl", AlwayssendtoeQsl)
            Exit Sub
        Else
            AlwayssendtoeQsl = True
            SaveSettings("AlwaysSendtoeQsl", AlwayssendtoeQsl)
            Exit Sub
        End If
    End Sub


    Private Sub btnDownloadfromeQsl_Click(sender As Object, e As EventArgs) Handles btnDownloadfromeQsl.Click
        EqslDownload()
    End Sub

    ''' <summary>
    ''' Picks an .adi file, stores its path in the text box and its setting, and counts its records
    ''' into NumEQSLRecords. NumEQSLRecords changes only here, so after a restart the restored path
    ''' in the text box still counts as 0 records until a file is picked again.
    ''' </summary>
    Private Sub btnBrowseforADIFtoUpload_Click(sender As Object, e As EventArgs) Handles btnBrowseforADIFtoUpload.Click

        Try

            Dim OpenFileDialog1 As New OpenFileDialog()
            Dim FileName As String

            With OpenFileDialog1

                'This is the Title of the Dialog Box

                OpenFileDialog1.Title = "Select ADIF file to Upload"

                'Below in OpenFileDialog1.Filter is the Extensions which 
                'shows in the Dialog Box.

                OpenFileDialog1.Filter = "ADIF (*.adi) | *.adi|All files (*.*)|*.*"

                'Below is the Initial Directory where the Dialog Box will Open 

                OpenFileDialog1.InitialDirectory = Application.StartupPath

                'Below will set the Filter to According to the Index set 
                'e.g. if Index is 2 it'll show all files in Directory

                OpenFileDialog1.FilterIndex = 2

                'below property will Restore the Directory to the previous 

                OpenFileDialog1.RestoreDirectory = True

                'Below the OpenFileDialog1.ShowDialog() will open the Dialog 
                'Box once the User chooses the File and Presses OK Button 
                'it'll assign the path to the FileName String 

                If OpenFileDialog1.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                    FileName = OpenFileDialog1.FileName
                End If
            End With

            'it checks whether File is selected or not by its Name length 

            If Len(OpenFileDialog1.FileName) = 0 Then
                ' Cancel leaves FileName empty, so the previous path and count stay as they were.
                Exit Sub
            Else
                'The below code is simply to Show the FileName in the Text Box         
                txtUploadADIFtoeQSL.Text = OpenFileDialog1.FileName
                SaveSettings("LastEQSLUploadFile", txtUploadADIFtoeQSL.Text)
                Application.DoEvents()

                ' The count feeds both the upload button's empty-file check and the upload
                ' timeout.
                Dim size As Long = CountnumRecordsinFile(txtUploadADIFtoeQSL.Text)
                Application.DoEvents()

                NumEQSLRecords = size
            End If

            OpenFileDialog1 = Nothing
        Catch ex As Exception
            DebugLog("Error- btnBrowseforADIFtoUpload_Click", ex.Message & vbCrLf & ex.StackTrace.ToString)
            Exit Sub
        End Try
    End Sub



    ''' <summary>
    ''' Validates the chosen file, optionally tags each record with the QTH nickname, uploads it,
    ''' and flags the uploaded QSOs as sent when no error was trapped. UploadEQSLFile sets
    ''' ErrorTrapped and clears Uploading on each of its exit paths, so both are current when it
    ''' returns.
    ''' </summary>
    Private Sub btnUploadADIFtoeQSL_Click(sender As Object, e As EventArgs) Handles btnUploadADIFtoeQSL.Click

        If Uploading = False Then

            Uploading = True
            If txtUploadADIFtoeQSL.Text = "" Then
                ' if no ADIF file Selected then Exit.
                SetonTop(False, Me.Handle.ToInt64)
                Dim returnValue As Short = MsgBox("You need To Select a .ADI file first Or have SyraVo export your eQSL Upload file.", vbOKOnly)
                If returnValue > 0 Then
                    If CBool(GetSettings("SetOnTop", "True")) Then SetonTop(True, Me.Handle.ToInt64)
                End If
                If DebugEnabled Then DebugLog("cmbProcessandUpload_MouseUp_EQSL - No ADIF File Selected Exiting", "")
                Uploading = False
                Exit Sub
            End If

            ' Zero records also covers a failed count, since CountnumRecordsinFile returns 0 on
            ' error.
            If txtUploadADIFtoeQSL.Text <> "" And NumEQSLRecords = 0 Then

                ' if no records in ADIF file then exit.
                SetonTop(False, Me.Handle.ToInt64)
                Dim returnValue As Short = MsgBox("There are no records In the selected ADIF file To be upload.", vbOKOnly)
                If returnValue > 0 Then
                    If CBool(GetSettings("SetOnTop", "True")) Then SetonTop(True, Me.Handle.ToInt64)
                End If
                If DebugEnabled Then DebugLog("cmbProcessandUpload_MouseUp_eQSL - No records In ADIF file Exiting", "")
                Uploading = False
                Exit Sub
            End If

            ' EQSLFileName, not the text box, is what UploadEQSLFile and seteQslFlags read;
            ' UploadEQSLFile clears the text box afterwards.
            EQSLFileName = txtUploadADIFtoeQSL.Text
            If DebugEnabled Then DebugLog("cmbProcessandUpload_MouseUp_EQSL EQSLFileName ", EQSLFileName)


            ' get the file.  add our QTH NickName to the file.

            If DebugEnabled Then DebugLog("cmbProcessandUpload_MouseUp_EQSL EQSLQTHNickName ", EQSLQTHNickName)

            ' AddEQSLQTHField rewrites the file in place, so both the uploaded file and the one
            ' seteQslFlags reads carry the nickname field.
            If EQSLQTHNickName <> "None Set" Then
                AddEQSLQTHField(EQSLFileName)
            End If

            eQslStatus.Text = "Uploading " & EQSLFileName & " To eQSL.cc"
            StationCall = Trim(UCase(EqslStationCallsign))
            If DebugEnabled Then DebugLog("cmbProcessandUpload_MouseUp_EQSL CorrectCall Found In ADIF ", "")
            Uploading = True
            If DebugEnabled Then DebugLog("cmbProcessandUpload_MouseUp_EQSL Calling UploadEQSLFile Routine ", "")

            Call UploadEQSLFile()

            ' When an error was trapped, the eQSLSend flags stay set, so the same rows are
            ' selected again by the next export.
            If ErrorTrapped = True Then
                MsgBox("During your upload to eQSL an Error or Warning occured." & vbCrLf & "The file located in this programs directory called DebugFile.txt" & vbCrLf & "Has the information returned from eQSL's servers. Because" & vbCrLf & "of this error the upload flags for these qso's have not been changed." & vbCrLf & "And will them to re-uploaded again after the error is corrected.", , "eQsl Upload Error.")

            Else
                seteQslFlags()
            End If

            If DebugEnabled Then DebugLog("cmbProcessandUpload_MouseUp_EQSL Uploading To EQSl Complete", "")

        Else
            ' this is just incase we set it to multi select if not then remove this code.
            SetonTop(False, Me.Handle.ToInt64)
            ' Reached when a click arrives during an upload, which the DoEvents polling inside
            ' UploadEQSLFile allows.
            Dim returnValue As Short = MsgBox("Another Upload Is being processed. Please wait For that Upload To complete.", vbOKOnly)
            If returnValue > 0 Then
                If CBool(GetSettings("SetOnTop", "True")) Then SetonTop(True, Me.Handle.ToInt64)
            End If
            If DebugEnabled Then DebugLog("cmbProcessandUpload_MouseUp_EQSL - Upload Already In Progress Exiting", "")
            Exit Sub
        End If
    End Sub

#Region "Export Subs"

    ''' <summary>
    ''' Exports every TBLNewLog row with eQSLSend = 'Y' for the configured callsign into eQSL.adi
    ''' under the startup path, uploads it, and flags the rows when no error was trapped. It uses
    ''' the shared connection and command; each exit path after the query disposes the command and
    ''' replaces it with a new one on the same connection.
    ''' </summary>
    Private Sub btnExportandUploadtoEqsl_Click(sender As Object, e As EventArgs) Handles btnExportandUploadtoEqsl.Click

        Dim dbReader As SQLiteDataReader = Nothing
        Dim SearchTerm As String = ""
        Dim FileName As String = ""
        Dim ExportString As String = ""
        Dim OutString As String = ""
        Dim ProgID As String = ""
        Dim sw As StreamWriter = Nothing
        Dim fs As FileStream = Nothing


        If DebugEnabled Then DebugLog("ExportQSOforeQSL - Database connection", connection.State)

        ' The shared connection is opened here if it is closed, before the query runs through the
        ' shared command.
        If connection.State = ConnectionState.Closed Then
            connection.Open()
        End If

        Try

            FileName = Application.StartupPath & "\eQSL.adi"
            If System.IO.File.Exists(FileName) Then
                ' Cancel keeps the old file, and the new header and records are appended after its
                ' contents.
                Dim ask As DialogResult = MsgBox("The file eQSL.adi already exists." & vbCr & "Do you want to Delete it? ", MsgBoxStyle.OkCancel, "Delete eQSL.adi?")
                If ask = DialogResult.OK Then
                    Kill(FileName)
                End If
            End If
            Try
                ' File.Create is closed at once, and the writer is then opened in append mode on
                ' the empty file.
                If Not File.Exists(FileName) Then
                    fs = File.Create(FileName)
                    fs.Close()
                    sw = File.AppendText(FileName)

                Else
                    sw = System.IO.File.AppendText(FileName)
                End If
            Catch ex As Exception
                MsgBox("Error Creating Log File. " & ex.Message & vbCrLf & ex.StackTrace)
            End Try

            ProgID = "SyraVo by CALNELIO"
            ' ADIF header fields carry their value length, so <PROGRAMID:n> takes n from Len. Str
            ' puts a leading space before a positive number, so the major part follows "Version"
            ' after a space while Trim strips it from minor and build; Len counts that space.
            ExportString = "<PROGRAMID:" & Len(ProgID) & ">" & ProgID & vbCrLf
            ProgID = "Version" & Str(My.Application.Info.Version.Major) & "." & Trim(Str(My.Application.Info.Version.Minor)) & "." & Trim(Str(My.Application.Info.Version.Build))
            ExportString = ExportString & "<PROGRAMVERSION:" & Len(ProgID) & ">" & ProgID
            sw.WriteLine(ExportString)

            ' LogRecord is the shared buffer written once per record. It starts with <EOH> and a
            ' carriage return, so the end-of-header tag is written in front of the first record
            ' rather than on the header line.
            LogRecord = ""
            SearchTerm = "SELECT * FROM TBLNewLog where eQSLSend = 'Y' And MyCalsign = @MyCalsign"

            ' Earlier parameters on the shared command are cleared before @MyCalsign is added.
            command.Parameters.Clear()
            command.Parameters.AddWithValue("@MyCalsign", Trim(EqslStationCallsign))
            command.CommandText = SearchTerm
            dbReader = command.ExecuteReader()
            LogRecord = "<EOH>" & vbCr
            Dim counter As Integer = 0
            If dbReader.HasRows Then

                While dbReader.Read
                    ' appends the field to the LogRecord If there is data in it.
                    ' OPCALL
                    If Not IsDBNull(dbReader.Item("OPCALL")) Then
                        If Not String.IsNullOrEmpty(dbReader.Item("OPCALL")) Then
                            ' Each column is appended only when it is neither DBNull nor empty, so
                            ' optional fields drop out of the record.
                            AppendField("CALL", CStr(dbReader.Item("OPCALL")))
                        End If
                    End If
                    ' QSO_Date
                    If Not IsDBNull(dbReader.Item("QSO_DATE")) Then
                        If Not String.IsNullOrEmpty(dbReader.Item("QSO_DATE")) Then
                            AppendDateField("QSO_DATE", CStr(dbReader.Item("QSO_DATE")))
                        End If
                    End If
                    ' TimeOn
                    If Not IsDBNull(dbReader.Item("TimeON")) Then
                        If Not String.IsNullOrEmpty(dbReader.Item("TimeON")) Then
                            AppendField("TIME_ON", CStr(dbReader.Item("TimeON")))
                        End If
                    End If
                    ' Mode
                    If Not IsDBNull(dbReader.Item("MODE")) Then
                        If Not String.IsNullOrEmpty(dbReader.Item("MODE")) Then
                            AppendModeField("MODE", CStr(dbReader.Item("MODE")))
                        End If
                    End If
                    ' Band
                    If Not IsDBNull(dbReader.Item("BAND")) Then
                        If Not String.IsNullOrEmpty(dbReader.Item("BAND")) Then
                            AppendField("BAND", CStr(dbReader.Item("BAND")))
                        End If

                    End If
                    ' The conversion runs for any FreqID that is not DBNull, including an empty
                    ' one. Commas and periods are removed, then a point is put back after the
                    ' first one to three digits by length: "14.074000" becomes "14074000" (8
                    ' digits) and then "14.074000"; "7,074,000" gives 7 digits and "7.074000".
                    ' Other lengths leave QSOFREQ empty.
                    If Not IsDBNull(dbReader.Item("FreqID")) Then
                        If Not String.IsNullOrEmpty(dbReader.Item("FreqID")) Then
                        End If
                        ' process the QSOFREQ/FreqID
                        Dim tempFreq As String = Replace(CStr(dbReader.Item("FreqID")), ",", "") 'in case we have a comma
                        Dim QSOFREQ As String = ""
                        tempFreq = Replace(tempFreq, ".", "") 'in case we have a period

                        Select Case Len(tempFreq)
                            Case 7
                                QSOFREQ = Microsoft.VisualBasic.Left(tempFreq, 1) & "." & Mid(tempFreq, 2)
                            Case 8
                                QSOFREQ = Microsoft.VisualBasic.Left(tempFreq, 2) & "." & Mid(tempFreq, 3)
                            Case 9
                                QSOFREQ = Microsoft.VisualBasic.Left(tempFreq, 3) & "." & Mid(tempFreq, 4)
                        End Select
                        AppendField("FREQ", QSOFREQ)

                    End If
                    ' GridSquare   
                    If Not IsDBNull(dbReader.Item("GridSquare")) Then
                        If Not String.IsNullOrEmpty(dbReader.Item("GridSquare")) Then
                            AppendField("GRIDSQUARE", CStr(dbReader.Item("GridSquare")))
                        End If
                    End If
                    ' RSTSENT
                    If Not IsDBNull(dbReader.Item("RSTSENT")) Then
                        If Not String.IsNullOrEmpty(dbReader.Item("RSTSENT")) Then
                            AppendField("RST_SENT", CStr(dbReader.Item("RSTSENT")))
                        End If
                    End If
                    ' SAT Mode
                    If Not IsDBNull(dbReader.Item("SAT_MODE")) Then
                        If Not String.IsNullOrEmpty(dbReader.Item("SAT_MODE")) Then
                            AppendField("SAT_MODE", CStr(dbReader.Item("SAT_MODE")))
                        End If
                    End If
                    ' SAT Name
                    If Not IsDBNull(dbReader.Item("SAT_NAME")) Then
                        If Not String.IsNullOrEmpty(dbReader.Item("SAT_NAME")) Then
                            AppendField("SAT_NAME", CStr(dbReader.Item("SAT_NAME")))
                        End If
                    End If
                    ' ContestID
                    If Not IsDBNull(dbReader.Item("CONTEST_ID")) Then
                        If Not String.IsNullOrEmpty(dbReader.Item("CONTEST_ID")) Then
                            AppendField("CONTEST_ID", CStr(dbReader.Item("CONTEST_ID")))
                        End If
                    End If
                    ' EQSLMessage
                    If Not IsDBNull(dbReader.Item("QSLMSG")) Then
                        If Not String.IsNullOrEmpty(dbReader.Item("QSLMSG")) Then
                            AppendField("QSLMSG", CStr(dbReader.Item("QSLMSG")))
                        End If
                    End If
                    ' County
                    If Not IsDBNull(dbReader.Item("MY_COUNTY")) Then
                        If Not String.IsNullOrEmpty(dbReader.Item("MY_COUNTY")) Then
                            AppendField("MY_CNTY", CStr(dbReader.Item("MY_COUNTY")))
                        End If
                    End If
                    ' MYGridSquare 
                    If Not IsDBNull(dbReader.Item("MyGridSquare")) Then
                        If Not String.IsNullOrEmpty(dbReader.Item("MyGridSquare")) Then
                            AppendField("MY_GRIDSQUARE", CStr(dbReader.Item("MyGridSquare")))
                        End If
                    End If
                    ' Station Callsign OF QTH
                    If Not IsDBNull(dbReader.Item("MyCalsign")) Then
                        ' The log's own callsign is written twice, as STATION_CALLSIGN and as
                        ' OPERATOR.
                        If Not String.IsNullOrEmpty(dbReader.Item("MyCalsign")) Then
                            AppendField("STATION_CALLSIGN", CStr(dbReader.Item("MyCalsign")))
                        End If
                    End If
                    ' Operators Call
                    If Not IsDBNull(dbReader.Item("MyCalsign")) Then
                        If Not String.IsNullOrEmpty(dbReader.Item("MyCalsign")) Then
                            AppendField("OPERATOR", CStr(dbReader.Item("MyCalsign")))
                        End If
                    End If

                    ' Each record ends in <EOR> and a line break, and WriteLine adds another.
                    ' AddEQSLQTHField and seteQslFlags only act on lines holding both <CALL and
                    ' <EOR>, so a record has to reach the file on one line for them to see it.
                    LogRecord = LogRecord & "<EOR>" & vbCrLf
                    If DebugEnabled Then DebugLog("Export record # " & counter, LogRecord)
                    sw.WriteLine(LogRecord)
                    LogRecord = ""
                    counter = counter + 1
                End While
            Else
                ' Nothing to send: the new file is deleted and the upload is skipped.
                If DebugEnabled Then DebugLog("EQSL Export And Upload No Records to Upload Found. Aborting Upload..", "")
                MsgBox("No records are flagged to be uploaded to eQSL!" & vbCrLf & "Upload routine aborted...", , "No Records Found!")
                sw.Close()
                command.Dispose()
                command = New SQLiteCommand("", connection)
                dbReader = Nothing
                If File.Exists(FileName) Then
                    Kill(FileName)
                End If
                Exit Sub
            End If
            sw.Close()
            command.Dispose()
            command = New SQLiteCommand("", connection)
            dbReader = Nothing
            ' Both the text box and EQSLFileName point at the export; NumEQSLRecords is not
            ' updated, so the upload timeout uses the last browsed count.
            txtUploadADIFtoeQSL.Text = Application.StartupPath & "\eQSL.adi"
            EQSLFileName = Application.StartupPath & "\eQSL.adi"

            ' No QTH nickname is added on this path, unlike the upload button.
            UploadEQSLFile()

            If ErrorTrapped = True Then
                MsgBox("During your upload to eQSL an Error Or Warning occured." & vbCrLf & "The file located in this programs directory called DebugFile.txt" & vbCrLf & "Has the information returned from eQSL's servers. Because" & vbCrLf & "of this error the upload flags for these qso's have not been changed." & vbCrLf & "And will them to re-uploaded again after the error is corrected.", , "eQsl Upload Error.")
            Else
                seteQslFlags()
            End If
            ' Cleared once the flagging decision has been made.
            ErrorTrapped = False
        Catch ex As Exception
            MsgBox("Error Creating Log File. " & ex.Message & vbCrLf & ex.StackTrace)
            DebugLog("ExportQsosfor eQSL Error", ex.Message & vbCrLf & ex.StackTrace)
            command.Dispose()
            command = New SQLiteCommand("", connection)
            dbReader = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Rewrites an ADIF file so each single-line record starts with an APP_EQSL_QTH_NICKNAME field.
    ''' Example: nickname "HOME" gives the prefix "&lt;APP_EQSL_QTH_NICKNAME:4&gt;HOME " in front of
    ''' the line. Lines without both &lt;CALL and &lt;EOR&gt;, such as the header and blank lines,
    ''' are copied unchanged. The whole file is built in memory, deleted and written back with
    ''' carriage returns between lines.
    ''' </summary>
    Public Sub AddEQSLQTHField(ByVal filename As String)
        Try
            'Added this because eQSL was randomly tacking the QTH Nickname to the file used for import.
            Dim FileLine As String
            Dim NewFileString As String = ""
            Dim AppendString As String = "<APP_EQSL_QTH_NICKNAME:" & Format(Len(EQSLQTHNickName)) & ">" & EQSLQTHNickName & " "

            eQslStatus.Text = "Adding QTH Nick Name to Upload File"
            ' Opened for reading with shared access, so another handle holding the file open for
            ' writing does not block the read.
            Using logstream As New FileStream(filename, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
                Using logwriter As New StreamReader(logstream)

                    FileLine = logwriter.ReadLine
                    While FileLine IsNot Nothing
                        ' A file that already has the field anywhere is left as it is, so
                        ' uploading the same file twice does not add the prefix twice; leaving the
                        ' Using blocks closes the reader.
                        If InStr(1, FileLine, "<APP_EQSL_QTH_NICKNAME:") > 0 Then Exit Sub
                        If InStr(1, FileLine, "<CALL", vbTextCompare) > 0 And InStr(1, FileLine, "<EOR>", vbTextCompare) > 0 Then
                            NewFileString = NewFileString & AppendString & FileLine & vbCr

                        Else
                            NewFileString = NewFileString & FileLine & vbCr


                        End If
                        FileLine = logwriter.ReadLine


                        Application.DoEvents()

                    End While
                End Using
            End Using
            ' The reader is closed before the delete; the rewritten file keeps the same path that
            ' EQSLFileName holds.
            If Dir(filename) <> "" Then Kill(filename)

            Using logstream As New FileStream(filename, FileMode.Append,
                FileAccess.Write, FileShare.ReadWrite)
                Using logwriter As New StreamWriter(logstream)
                    logwriter.Write(NewFileString)
                End Using
            End Using
            Exit Sub
        Catch ex As Exception
            DebugLog("Error- AddEQSLQTHFields", ex.Message & vbCrLf & ex.StackTrace.ToString)
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Posts the file at EQSLFileName to eQSL's ImportADIF page as a form upload with user,
    ''' password and file fields, waits while keeping the form responsive, and sorts the reply into
    ''' outcomes. ErrorTrapped ends False on success or a duplicate-only warning, and True on a
    ''' transport failure, a non-200 status, Error text, any other warning or an exception; callers
    ''' decide on flagging from it.
    ''' </summary>
    Public Sub UploadEQSLFile()
        Dim http As New Chilkat.Upload()

        Dim results As String

        Dim url As String = ServiceBaseURL("EQSL", "https://www.eqsl.cc") & "/qslcard/ImportADIF.cfm"
        Dim eQSLSuccess As Boolean = False

        Dim adifFile As String = ""
        Dim QTHNickname As String = ""
        Dim ADIFRecords As String = ""
        Dim Location As String = ""
        Dim Duplicatesfile As String = Application.StartupPath & "\DuplicateUploads.txt"

        Try
            ' See if the file exists
            If System.IO.File.Exists(Duplicatesfile) Then
                Kill(Duplicatesfile)
            End If
            UploadProgressBar.Visible = True
            UploadProgressbartext.Visible = True

            eQslStatus.Text = "File Uploading to eQSL!"
            If DebugEnabled Then DebugLog("Uploading file to eQSL", "")
            'Calculate the timeout  for 60 seconds for each 1000 qso's

            http.VerboseLogging = 1
            Dim tvalue As Long
            ' Host, port and TLS come from the configured base address; the path is set separately
            ' below, so any path in that address is not used.
            Dim upUri As New Uri(url)
            http.Hostname = upUri.Host
            http.Ssl = (upUri.Scheme = "https")
            http.Port = upUri.Port
            ' One minute of idle time per full thousand records, at least one: 999 records give
            ' 60000 ms and 2500 give 120000 ms.
            tvalue = Microsoft.VisualBasic.Int(NumEQSLRecords / 1000)
            If tvalue < 1 Then tvalue = 1
            http.IdleTimeoutMs = 60000 * tvalue 'for the calculated minutes

            http.Path = "/qslcard/ImportADIF.cfm"
            If DebugEnabled Then DebugLog("Eqsl EQSL_USER", eQslUsername)
            http.AddParam("EQSL_USER", eQslUsername)
            If DebugEnabled Then DebugLog("Eqsl EQSL_PSWD", "*****")
            http.AddParam("EQSL_PSWD", eQslPassword)
            If DebugEnabled Then DebugLog("Eqsl Filename", EQSLFileName)
            http.AddFileReference("Filename", EQSLFileName)
            Application.DoEvents()
            Dim success As Long

            ' BeginUpload runs in the background; the loop polls every 200 ms and pumps window
            ' messages, which is why the Uploading flag guards the upload button.
            success = http.BeginUpload()
            Do While http.UploadInProgress
                Application.DoEvents()
                http.SleepMs(200)
                Application.DoEvents()
            Loop
            ' The bar is only set full here at the end; nothing in this method advances it during
            ' the upload.
            UploadProgressBar.Value = UploadProgressBar.Maximum
            ' Get the response   
            If DebugEnabled Then DebugLog("eQSL Upload Upload Success", http.UploadSuccess)
            If DebugEnabled Then DebugLog("eQSL Upload Status Code", http.ResponseStatus)
            If DebugEnabled Then DebugLog("eQSL response from Upload", "(H) " & http.ResponseHeader & vbCrLf & "(B) " & http.ResponseBodyStr & vbCrLf & "(LE) " & http.LastErrorText)

            ' Outcome order: transport failure, then a status other than 200, then any "Error" in
            ' the body, then "Warning" split into duplicates or other, else success. Because
            ' "Error" is tested first, a body containing both words counts as an error.
            If http.UploadSuccess = True Then
                If http.ResponseStatus <> 200 Then
                    SetonTop(False, Me.Handle.ToInt64)
                    Dim returnValue As Integer = MsgBox("An Error has occured in uploading your file to the eQSL.cc Server." & vbCrLf & "Please wait for a few minutes and try the upload again." & vbCrLf & "The error information has been saved to the DebugFile.txt file.", vbOKOnly)
                    If returnValue > 0 Then
                        If CBool(GetSettings("SetOnTop", "True")) Then SetonTop(True, Me.Handle.ToInt64)
                    End If
                    DebugLog("Eqsl Upload Error", http.ResponseHeader & vbCrLf & http.ResponseBodyStr & vbCrLf & http.LastErrorText & vbCrLf & "ErrorTrapped=True")
                    ErrorTrapped = True
                    Uploading = False
                    UploadProgressBar.Visible = False
                    UploadProgressbartext.Visible = False
                    txtUploadADIFtoeQSL.Text = ""
                    eQslStatus.Text = ""
                    Exit Sub
                ElseIf InStr(http.ResponseBodyStr, "Error") > 0 Then
                    ' Get the Response
                    'Get the Response from the middle of the message so it will report good on the Artic ones.
                    'eQsl sends the entire message back along with the header every time.
                    ADIFRecords = Extract(http.ResponseBodyStr, "bytes<BR>", "</CENTER>")
                    ADIFRecords = Replace(ADIFRecords, vbCr, "")
                    ADIFRecords = Replace(ADIFRecords, vbLf, "")
                    ADIFRecords = Trim(Replace(ADIFRecords, "<BR>", vbCrLf))
                    SetonTop(False, Me.Handle.ToInt64)
                    Dim returnValue As Integer = MsgBox("eQSL.cc Servers returned the following message:" & vbCrLf & vbCrLf & ADIFRecords, vbOKOnly)
                    If returnValue > 0 Then
                        If CBool(GetSettings("SetOnTop", "True")) Then SetonTop(True, Me.Handle.ToInt64)
                    End If
                    DebugLog("Eqsl Upload Error", http.ResponseBodyStr & vbCrLf & "ErrorTrapped=True")
                    ErrorTrapped = True
                    Uploading = False
                    UploadProgressBar.Visible = False
                    UploadProgressbartext.Visible = False
                    txtUploadADIFtoeQSL.Text = ""
                    eQslStatus.Text = ""
                    Exit Sub
                ElseIf InStr(http.ResponseBodyStr, "Warning") > 0 Then
                    ADIFRecords = Extract(http.ResponseBodyStr, "bytes<BR>", "</CENTER>")
                    ADIFRecords = Replace(ADIFRecords, vbCr, "")
                    ADIFRecords = Replace(ADIFRecords, vbLf, "")
                    ADIFRecords = Trim(Replace(ADIFRecords, "<BR>", vbCrLf))

                    ' Duplicates alone are not treated as an error: ErrorTrapped ends False, so
                    ' the caller still flags the QSOs as sent.
                    If InStr(http.ResponseBodyStr, "Bad record: Duplicate") > 0 Then
                        SetonTop(False, Me.Handle.ToInt64)
                        Dim returnValue As Integer = MsgBox("eQSL.cc Servers returned some of the qso's uploaded were duplicates." & vbCrLf & "I have created a list of them. Would you like to see them ?" & vbCrLf, MsgBoxStyle.YesNo, "Duplicates Found!")
                        If returnValue = MsgBoxResult.Yes Then
                            ADIFRecords = Replace(ADIFRecords, "<BR>", vbCrLf)
                            ' Overwrites the duplicates file, then opens it through Process.Start
                            ' with the program associated with .txt files.
                            Dim OutFile As New System.IO.StreamWriter(Duplicatesfile, False)
                            OutFile.Write(ADIFRecords)
                            OutFile.Close()
                            If System.IO.File.Exists(Duplicatesfile) Then
                                Diagnostics.Process.Start(Duplicatesfile)
                            Else
                                MsgBox("File not found!")
                            End If

                        Else
                            If CBool(GetSettings("SetOnTop", "True")) Then SetonTop(True, Me.Handle.ToInt64)
                        End If

                        DebugLog("Eqsl Upload Error Warning:Duplicate", http.ResponseBodyStr & vbCrLf & "ErrorTrapped=False")
                        ErrorTrapped = False
                        Uploading = False
                        UploadProgressBar.Visible = False
                        UploadProgressbartext.Visible = False
                        txtUploadADIFtoeQSL.Text = ""
                        eQslStatus.Text = ""
                        Exit Sub
                    Else
                        SetonTop(False, Me.Handle.ToInt64)
                        Dim returnValue As Integer = MsgBox("eQSL.cc Servers returned the following message:" & vbCrLf & vbCrLf & ADIFRecords, vbOKOnly)
                        If returnValue > 0 Then
                            If CBool(GetSettings("SetOnTop", "True")) Then SetonTop(True, Me.Handle.ToInt64)
                        End If
                        DebugLog("Eqsl Upload Error Warning:Other", http.ResponseBodyStr & vbCrLf & "ErrorTrapped=True")
                        ErrorTrapped = True
                        Uploading = False
                        UploadProgressBar.Visible = False
                        UploadProgressbartext.Visible = False
                        txtUploadADIFtoeQSL.Text = ""
                        eQslStatus.Text = ""
                        Exit Sub
                    End If
                Else
                    ' On success only the first line of the report, up to the next <BR>, is shown.
                    ADIFRecords = Extract(http.ResponseBodyStr, "bytes<BR>", "<BR>")
                    SetonTop(False, Me.Handle.ToInt64)
                    ErrorTrapped = False
                    Dim returnValue As Integer = MsgBox("Your Upload to the eQSL.cc Server has been completed." & vbCrLf & "During busy times it might take the eQSL.cc Server a few minutes to process your QSO's" & vbCrLf & vbCrLf & ADIFRecords, vbOKOnly)
                    If returnValue > 0 Then
                        If CBool(GetSettings("SetOnTop", "True")) Then SetonTop(True, Me.Handle.ToInt64)
                    End If
                    If DebugEnabled Then DebugLog("Eqsl Upload Complete Successfully!", http.ResponseBodyStr & vbCrLf & "ErrorTrapped=False")
                    Uploading = False
                End If
            Else
                SetonTop(False, Me.Handle.ToInt64)
                Dim returnValue As Integer = MsgBox("An Error has occured in uploading your file to the eQSL.cc Server." & vbCrLf & "Please wait for a few minutes and try the upload again." & vbCrLf & " If the problem continues try going to the eqsl website" & vbCrLf & "and try uploading it there.." & vbCrLf & "The error information has been saved to the DebugFile.txt file.", vbOKOnly)
                If returnValue > 0 Then
                    If CBool(GetSettings("SetOnTop", "True")) Then SetonTop(True, Me.Handle.ToInt64)
                End If
                DebugLog("Eqsl Upload Error", http.ResponseStatus & "    " & http.ResponseBodyStr & vbCrLf & "ErrorTrapped=True")
                ErrorTrapped = True
                Uploading = False
                UploadProgressBar.Visible = False
                UploadProgressbartext.Visible = False
                txtUploadADIFtoeQSL.Text = ""
                eQslStatus.Text = ""
                Exit Sub
            End If

            ' The text box is cleared, but EQSLFileName keeps the path so seteQslFlags can read
            ' the uploaded file.
            UploadProgressBar.Visible = False
            UploadProgressbartext.Visible = False
            txtUploadADIFtoeQSL.Text = ""
            eQslStatus.Text = ""
            Exit Sub
        Catch ex As Exception
            DebugLog("Error- UploadEQSLFile", ex.Message & vbCrLf & ex.StackTrace)
            Uploading = False
            ' A failed upload leaves the QSOs unflagged.
            ErrorTrapped = True
            Exit Sub
        End Try

        MessageBox.Show("RECORDS INVIATI CORRETTAMENTE! ORA AGGIORNO IL DATABASE .. RECORDS SENT CORRECTLY! NOW I UPDATE THE DATABASE ")
    End Sub

    ''' <summary>
    ''' Marks log rows as uploaded from the records of an ADIF file: for each line holding both
    ''' &lt;CALL and &lt;EOR&gt; it parses call, mode and date, and sets eQSLSend = 'N', eQSLSent =
    ''' 'Y' and today's UTC date on every row matching OPCALL, MODE and QSO_DATE. Band, time and the
    ''' station callsign are not part of the match. With no argument it reads EQSLFileName;
    ''' Button1_Click passes a chosen file.
    ''' </summary>
    Public Sub seteQslFlags(Optional ByVal OutFile As String = "")
        'This reads the file line by line
        Dim SourceReader As StreamReader
        Dim SearchTerm As String = ""
        Dim QSODate As String = ""
        Dim SubMode As String = ""

        If Len(OutFile) > 0 Then
            SourceReader = New StreamReader(OutFile, System.Text.Encoding.Default)
        Else
            SourceReader = New StreamReader(EQSLFileName, System.Text.Encoding.Default)
        End If

        Dim SearchLine As String = ""

        Try

            Do
                SearchLine = SourceReader.ReadLine
                ' At end of file ReadLine returns Nothing and InStr gives 0, so the final pass
                ' does nothing and Loop While then stops.
                If InStr(SearchLine, "<CALL") > 0 And InStr(SearchLine, "<EOR>") > 0 Then


                    'This expects the callsign to be on the first line between two greater than signs
                    Dim MyCalsign As String = Trim(Extract(SearchLine, "<CALL:", "<"))
                    Dim pos As Short = InStr(MyCalsign, ">")
                    MyCalsign = Trim(Mid(MyCalsign, pos + 1))

                    Dim ModeSource As String = Extract(SearchLine, "<MODE:", "<")
                    ' Mid from 3 skips a one-digit length and its ">": Extract gives "3>FT8" and
                    ' Mid yields "FT8".
                    ModeSource = Trim(Mid(ModeSource, 3))
                    ' Only MFSK with FST4, FT4, Q65 or FST4W takes the submode as mode; other MFSK
                    ' submodes stay MFSK, and PSK is not remapped here, unlike the rule in
                    ' SyncReport.
                    If ModeSource <> "MFSK" Then
                        SubMode = ""
                    Else
                        SubMode = Extract(SearchLine, "<SUBMODE:", "<")
                        SubMode = Trim(Mid(SubMode, 3))

                        Select Case SubMode
                            Case "FST4", "FT4", "Q65", "FST4W"
                                ModeSource = SubMode
                        End Select


                    End If

                    ' A typed date "<QSO_DATE:8:D>" leaves "8:D>" before the digits, cut by Mid
                    ' from 5; an untyped "8>" is cut by Mid from 3. The test looks for ":D>"
                    ' anywhere on the line.
                    If InStr(SearchLine, ":D>") > 0 Then

                        QSODate = Extract(SearchLine, "<QSO_DATE:", "<")
                        QSODate = Mid(QSODate, 5)
                    Else

                        QSODate = Extract(SearchLine, "<QSO_DATE:", "<")
                        QSODate = Mid(QSODate, 3)


                    End If
                    ' A record missing call, mode or date ends the whole pass, so later lines in
                    ' the file are not flagged.
                    If MyCalsign = "" Or ModeSource = "" Or QSODate = "" Then Exit Sub ' when at the last line of file 
                    If DebugEnabled Then DebugLog("EQSl Upload - Updating Qso Flags for " & MyCalsign & " - " & ModeSource & " - " & QSODate, "")


                    If connection.State = ConnectionState.Closed Then
                        connection.Open()
                    End If
                    dbCommand = "UPDATE"
                    SearchTerm = "UPDATE TBLNewLog SET"

                    ' The shared command is reused, so its parameters are cleared for each record
                    ' before being added again.
                    command.Parameters.Clear()
                    SearchTerm = SearchTerm & " eQSLSend = @eQSLSend"
                    command.Parameters.AddWithValue("@eQSLSend", "N")
                    SearchTerm = SearchTerm & ", eQSLSent = @eQSLSent"
                    command.Parameters.AddWithValue("@eQSLSent", "Y")
                    SearchTerm = SearchTerm & ", eQSLSentDate = @eQSLSentDate"
                    command.Parameters.AddWithValue("@eQSLSentDate", Format(GMTNow(), "yyyyMMdd"))

                    SearchTerm = SearchTerm & " WHERE OPCALL = @OPCALL" & " and MODE = @MODE" & " and QSO_DATE = @QSO_DATE"
                    command.Parameters.AddWithValue("@OPCALL", Trim(MyCalsign))
                    command.Parameters.AddWithValue("@MODE", Trim(ModeSource))
                    command.Parameters.AddWithValue("@QSO_DATE", Trim(QSODate))

                    eQslStatus.Text = ""
                    command.CommandText = SearchTerm
                    Dim returnvalue As Integer = command.ExecuteNonQuery()
                    ' Zero rows changed is reported as a failure here, unlike in SyncReport.
                    If returnvalue = -1 Or returnvalue = 0 Then
                        eQslStatus.Text = "Qso with " & MyCalsign & " update has failed."
                        DebugLog("EQSl Upload - DataBase fialed Flag Set", vbCrLf & SearchTerm)
                    Else
                        eQslStatus.Text = "Qso with " & MyCalsign & " has been updated."
                        DebugLog("EQSl Upload - DataBase updated Flag Set", vbCrLf & SearchTerm)
                    End If

                    Application.DoEvents()
                End If
            Loop While SearchLine IsNot Nothing
            SourceReader.Close()
            dbCommand = ""
        Catch ex As Exception
            DebugLog("EQSL UpdateFlags ErrorMessage! ", ex.Message & vbCrLf & ex.StackTrace & vbCrLf & SearchTerm)
        End Try
    End Sub

    ''' <summary>
    ''' Flags the QSOs of a chosen ADIF file as sent through seteQslFlags, with no upload.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        Dim FFile As String = ""

        Try

            Dim OpenFileDialog1 As New OpenFileDialog()
            Dim Filename As String

            With OpenFileDialog1

                'This is the Title of the Dialog Box

                OpenFileDialog1.Title = "Select ADIF file to Upload"

                'Below in OpenFileDialog1.Filter is the Extensions which 
                'shows in the Dialog Box.

                OpenFileDialog1.Filter = "ADIF (*.adi) | *.adi|All files (*.*)|*.*"

                'Below is the Initial Directory where the Dialog Box will Open 

                OpenFileDialog1.InitialDirectory = Application.StartupPath

                'Below will set the Filter to According to the Index set 
                'e.g. if Index is 2 it'll show all files in Directory

                OpenFileDialog1.FilterIndex = 2

                'below property will Restore the Directory to the previous 

                OpenFileDialog1.RestoreDirectory = True

                'Below the OpenFileDialog1.ShowDialog() will open the Dialog 
                'Box once the User chooses the File and Presses OK Button 
                'it'll assign the path to the FileName String 

                If OpenFileDialog1.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                    Filename = OpenFileDialog1.FileName
                End If
            End With

            'it checks whether File is selected or not by its Name length 

            If Len(OpenFileDialog1.FileName) = 0 Then
                Exit Sub
            Else
                FFile = OpenFileDialog1.FileName
            End If

            OpenFileDialog1 = Nothing

            seteQslFlags(FFile)

        Catch ex As Exception
            DebugLog("EQSL.Button1_Click Error", ex.Message & vbCrLf & ex.StackTrace)
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Saved while the form is still shown, since SaveWindowPosition skips a hidden or minimized
    ''' form.
    ''' </summary>
    Private Sub EQSL_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        SaveWindowPosition() ' Saves the Main Form window size
    End Sub

End Class
