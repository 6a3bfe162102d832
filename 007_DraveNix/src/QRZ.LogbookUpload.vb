' Lets the user pick an ADIF file, posts its QSO records one at a time to the QRZ Logbook API, and
' then marks those QSOs as sent in the local log table. The browse handler stores the path, counts
' the records into NumQRZLogbookRecords and rejects files with more than 1000 records. The upload
' click checks the path and count, copies the path into QRZLogbookFilename and calls
' QRZLogbookUpload. That method splits the file into records, posts each one, reports results per
' record and sets the shared ErrorTrap when any record is not accepted. The click calls
' seteQslFlags only when ErrorTrap stays False, and that method re-reads the same file and runs
' one UPDATE per record line.
Imports System.IO
Imports System.Text
Imports System.Net
Partial Public Class QRZ
    Inherits System.Windows.Forms.Form

    Friend WithEvents QRZLogBook As TabPage
    ''' <summary>
    ''' Holds the chosen ADIF path. The upload click treats empty text as "no file chosen", and the
    ''' browse handler clears it when a file has too many records.
    ''' </summary>
    Friend WithEvents txtUploadADIFPathQRZ As TextBox
    ''' <summary>
    ''' Shows the record count from the browse handler, for example "( 12) qsos.", because Str puts
    ''' a leading space before a positive number.
    ''' </summary>
    Friend WithEvents QRZAdifRecords As Label

    ''' <summary>
    ''' Uploading acts as a re-entry guard, so a second click during a run does nothing. Every exit
    ''' path after it is set resets it to False, so later clicks still work.
    ''' </summary>
    Private Sub cmbProcessandUpload_Click(sender As Object, e As EventArgs) Handles cmbProcessandUpload.Click

        BtnViewUploadResults.Visible = False

        If Uploading = False Then

            Uploading = True

            Dim PressedOK As Short

            If txtUploadADIFPathQRZ.Text = "" Then
                ' The window stops being topmost so the message box is not hidden behind it.
                ' Topmost is restored afterwards only if the SetOnTop setting is True.
                SetonTop(False, Me.Handle)

                PressedOK = MsgBox("You need To Select a .ADI file first Or have Logger32 export your Upload file.", vbOKOnly)

                ' With vbOKOnly, MsgBox returns OK (1) when it closes, so this test passes once
                ' the user dismisses the box.
                If PressedOK > 0 Then

                    If CBool(GetSettings("SetOnTop", "True")) Then
                        SetonTop(True, Me.Handle)
                    End If
                End If
                DebugLog("cmbProcessandUpload_MouseUp_QRZLogbook - No ADIF File Selected Exiting", "")
                Uploading = False
                Exit Sub
            End If

            ' NumQRZLogbookRecords comes from the last browse. A path with a zero count, such as
            ' one typed in or left from an earlier session, is refused here.
            If txtUploadADIFPathQRZ.Text <> "" And NumQRZLogbookRecords = 0 Then

                SetonTop(False, Me.Handle)
                PressedOK = MsgBox("There are no records In the selected ADIF file To be upload.", vbOKOnly)

                If PressedOK > 0 Then

                    If CBool(GetSettings("SetOnTop", "True")) Then
                        SetonTop(True, Me.Handle)
                    End If
                End If
                DebugLog("cmbProcessandUpload_MouseUp_QRZLogbook - No records In ADIF file Exiting", "")

                Uploading = False
                Exit Sub
            End If


            ' QRZLogbookUpload and seteQslFlags both read the file through this shared field, not
            ' through the text box.
            QRZLogbookFilename = txtUploadADIFPathQRZ.Text
            QRZNormalUploadSelected = True
            If DebugEnabled Then
                DebugLog("cmbProcessandUpload_MouseUp_QRZLogbook - Uploading " & QRZLogbookFilename & " To QRZLogbook", "")
            End If

            SetForegroundWindow(Me.Handle)

            QRZLogbookUpload()

            ' ErrorTrap is True if even one record was refused or the run failed. In that case no
            ' flags are set for any record in the file, including records that were accepted, so
            ' the whole file stays marked for a later upload.
            If ErrorTrap = True Then

                MsgBox("During your upload to QRZ an Error or Warning occured." & vbCrLf &
                   "The file located in this programs directory called DebugFile.txt" & vbCrLf &
                   "Has the information returned from QRZ's servers. Because" & vbCrLf &
                   "of this error the upload flags for these qso's have not been changed." & vbCrLf &
                   "And will them to re-uploaded again after the error is corrected.", vbOKOnly, "QRZ Upload Error.")
            Else
                seteQslFlags(QRZLogbookFilename)
            End If
            Uploading = False
            ' ErrorTrap is cleared so that the next run starts clean. QRZLogbookUpload also resets
            ' it at its start.
            ErrorTrap = False
        End If
    End Sub

    Private Sub cmbBrowseforUploadADIF_Click(sender As Object, e As EventArgs) Handles cmbBrowseforUploadADIF.Click

        Try

            If DebugEnabled Then
                DebugLog("QRZADIF Start Browse for File", "")
            End If

            BtnViewUploadResults.Visible = False

            ' DoEvents lets the hidden results button repaint before the modal dialog opens.
            Application.DoEvents()

            Dim CountQSONumbers As Long

            Dim fd1 As OpenFileDialog = New OpenFileDialog()
            Dim strFileName1 As String

            With fd1

                fd1.Title = "Select ADIF file to Process Path"
                fd1.Filter = "ADIF (*.adi) | *.adi|All files (*.*)|*.*"
                fd1.InitialDirectory = Application.StartupPath
                ' FilterIndex is 1-based, so 2 makes "All files" the starting filter instead of
                ' ADIF.
                fd1.FilterIndex = 2
                fd1.RestoreDirectory = True

                If fd1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    strFileName1 = fd1.FileName
                End If

                If DebugEnabled Then
                    DebugLog("Browsefor file Common Dialog Initialized", "")
                End If

                ' If the dialog is cancelled, FileName stays empty, so the handler leaves the
                ' current path and count as they were.
                If Len(.FileName) = 0 Then
                    Exit Sub
                End If

                If DebugEnabled Then
                    DebugLog("Start Browse for File Common Dialog Returned Filename ", .FileName)
                End If

                If DebugEnabled Then
                    DebugLog("Browse for File Start QRZLogbook processing ", "")
                End If

                txtUploadADIFPathQRZ.Text = .FileName
                ' The path is saved to settings so the same file can be offered again next time.
                SaveSettings("QRZLogbookUploadFilePath", txtUploadADIFPathQRZ.Text)
                Application.DoEvents()
                CountQSONumbers = CountnumRecordsinFile(txtUploadADIFPathQRZ.Text)
                Application.DoEvents()
                NumQRZLogbookRecords = CountQSONumbers
                QRZAdifRecords.Text = "(" & Str(CountQSONumbers) & ") qsos."
                ' The 1000-record limit is checked here and again inside QRZLogbookUpload. The
                ' text box is cleared, so a later upload click stops at the empty-path check.
                If NumQRZLogbookRecords > 1000 Then
                    MsgBox("The file you are trying to upload contains " & NumQRZLogbookRecords & " qso's." & vbCr &
                           "The maximum number of qso's that can be uploaded" & vbCr &
                           "via this application is 1000. You will need to upload this file" & vbCr &
                           "using the Import ADIF file on the QRZ Logbook website.", vbOKOnly, "File to Large")
                    txtUploadADIFPathQRZ.Text = ""
                    DebugLog("Browse for File End QRZLogbook Exiting to many records.", NumQRZLogbookRecords)
                    Exit Sub
                End If

                If DebugEnabled Then
                    DebugLog("Browse for File End QRZLogbook processing ", "")
                End If

            End With

        Catch ex As Exception
            MsgBox("Error- QRZ.cmbBrowseforUploadADIF_Click" & vbCrLf & ex.Message & vbCrLf & ex.StackTrace.ToString, vbOKOnly)
        End Try

    End Sub

    ''' <summary>
    ''' Uploads the file named in QRZLogbookFilename. It builds one POST per record, classifies each
    ''' reply, and appends refused records to QRZLogbookNotUploaded.adi. It hands a summary to
    ''' OutputResults. The caller learns the outcome only through ErrorTrap.
    ''' </summary>
    Public Sub QRZLogbookUpload()

        Dim Message As String = ""
        Dim Uploadcallsign As String = ""
        Dim SubmoModeCall As String = ""
        Dim strUpload As String = ""
        Dim PostData As String = ""
        Dim Encoded As UTF8Encoding
        Dim ResultsString As String = ""
        Dim fcall As String = ""
        Dim freq As String = ""
        Dim Fband As String = ""
        Dim fmode As String = ""
        Dim fsubmode As String = ""
        Dim ftime As String = ""
        Dim fdate As String = ""
        Dim qslm As String = ""
        Dim qslr As String = ""
        Dim cmnt As String = ""
        Dim LogModeval As String = ""
        Dim base64String As String = ""
        Dim MyString As String = ""
        Dim LogCall As String = ""
        Dim ReasonCallback1 As String = ""
        Dim ExtendedCallback1 As String = ""


        Try

            If DebugEnabled Then
                DebugLog("QRZLogBook Upload - Begin", "")
            End If

            ErrorTrap = False

            '' Var to keep track of records that were not uploaded.
            Dim NotUploadedMsg As String = ""

            ' Results.txt from a previous run is deleted. The final status text points the user to
            ' it.
            If Dir(Application.StartupPath & "\Results.txt") <> "" Then
                Kill(Application.StartupPath & "\Results.txt")
            End If

            ' This uses the count from the browse, so it does not need to read the file. A few
            ' lines later the method recounts the file itself and checks the limit again.
            If NumQRZLogbookRecords > 1000 Then
                DebugLog("QRZLogBook Upload Exiting to many records.", "")
                ErrorTrap = True
                Exit Sub
            End If

            Dim pwr As String = ""
            Dim NumRecords As Integer = 0
            Dim ZeroMode As String = ""
            Dim ZeroSubMode As String = ""
            Dim UploadRecordCount As Integer = 0
            Dim ErrorCount As Integer = 0

            ' With Expect100Continue off, each POST sends its body at once, without waiting for a
            ' 100-Continue reply. TLS 1.2 is forced for the HTTPS endpoint.
            ServicePointManager.Expect100Continue = False
            ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12

            NumRecords = CountnumRecordsinFile(QRZLogbookFilename)

            Dim strRead As String = File.ReadAllText(QRZLogbookFilename)
            ' Extract is given the <EOH> tag and an empty end marker. Its result is the text that
            ' the steps below split into records.
            strUpload = Extract(strRead, "<EOH>", "")

            ''' Remove 2 characters from the results found in upload file. 
            ''' RRDTool's crlf is not UNIX format and stops the upload of records if it is left in
            strUpload = Replace(strUpload, vbCrLf, vbCr)
            If DebugEnabled Then
                DebugLog("QRZLogbookUpload QRZLogbookUploadString", strUpload)
            End If
            ' With every CR and LF removed, each record is one unbroken run of text, whether the
            ' file used CRLF, lone CR or lone LF line endings.
            strUpload = Replace(Replace(strUpload, vbCr, ""), vbLf, "")
            ' After the line breaks are removed, each <EOR> gets ">," appended so the split below
            ' cuts after it. Example: "<CALL:4>K1AB<EOR><CALL:4>W2CD<EOR>" becomes
            ' "<CALL:4>K1AB<EOR>>,<CALL:4>W2CD<EOR>>,". The split then gives "<CALL:4>K1AB<EOR>",
            ' "<CALL:4>W2CD<EOR>" and an empty last item. Replace is case-sensitive, so only an
            ' uppercase <EOR> is recognised.
            strUpload = Replace(strUpload, "<EOR>", "<EOR>>,")

            Dim intCount1 As Integer = NumRecords

            If intCount1 > 1000 Then
                MsgBox("The file you are trying to upload contains " & intCount1 & " qso's." & vbCr &
                           "The maximum number of qso's that can be uploaded" & vbCr &
                           "via this application is 1000. You will need to upload this file" & vbCr &
                           "using the Import ADIF file on the QRZ Logbook section.", vbOKOnly, "File to Large")
                ErrorTrap = True
                Exit Sub
            End If


            Dim Data() As String = Split(strUpload, ">,")

            ResultStatus.Visible = True
            BtnViewUploadResults.Visible = False


            For i As Integer = 0 To UBound(Data)
                ' The empty items, such as the one after the final <EOR>, are skipped, so they
                ' never reach the server or the counts.
                If Data(i) <> "" Then

                    ' The record is URL-encoded so that characters like "&", "=" and "<" inside
                    ' the ADIF text are not read as form-field separators in the body.
                    Data(i) = WebUtility.UrlEncode(Data(i))

                    Try

                        QRZModule.Uploading = True

                        If DebugEnabled Then

                            ' The logbook key is masked in the debug log. Only the encoded record
                            ' is written out.
                            DebugLog("QRZLogbookUpload PostString", "KEY=" & "********" & "&ACTION=INSERT" & "&ADIF=" & Data(i) & " Content-Type:application/x-www-form-urlencoded")
                        End If

                        Dim request As WebRequest
                        Dim byteData() As Byte
                        Dim Response As HttpWebResponse
                        Dim postreqreader As System.IO.StreamReader

                        ' ServiceBaseURL chooses the host, with the public logbook address passed
                        ' as the fallback, and the API path is appended to it.
                        request = WebRequest.Create(ServiceBaseURL("QRZLogbook", "https://logbook.qrz.com") & "/api")

                        Encoded = New System.Text.UTF8Encoding

                        PostData = "KEY=" & QRZActiveLogbookKey & "&ACTION=INSERT" & "&ADIF=" & Data(i)

                        byteData = Encoded.GetBytes(PostData)

                        request.Method = "POST"

                        request.ContentType = "application/x-www-form-urlencoded"

                        ' ContentLength must be set before the request stream is opened. It is the
                        ' byte count of the UTF-8 body, not the character count.
                        request.ContentLength = byteData.Length

                        '' Writing PostData to the Request Stream
                        Using RequestStream As Stream = request.GetRequestStream()
                            RequestStream.Write(byteData, 0, byteData.Length)
                        End Using

                        '' Here Get the Response to always get the JSON or POST Results.
                        Response = CType(request.GetResponse(), HttpWebResponse)

                        postreqreader = New StreamReader(Response.GetResponseStream())
                        Dim returnvalue As String = postreqreader.ReadToEnd

                        ResultsString = returnvalue.ToString

                        request = Nothing
                        ' Closing the reply frees its connection for the next record.
                        Response.Close()
                        Response = Nothing
                        returnvalue = Nothing


                    Catch ex As Exception

                        ' A failed request, for example a network error or an HTTP error status
                        ' raised by GetResponse, leaves the exception text as the "reply". That
                        ' text then goes through the same classification below.
                        ResultsString = ex.Message
                    End Try

                    ' The status is shown before this record is counted, so it shows the totals
                    ' from the records already handled.
                    ResultStatus.Text = "Status: Uploading " & QRZLogbookFilename & " to QRZ Logbook  Qso's Uploaded: " & UploadRecordCount & "  Error's: " & ErrorCount

                    DebugLog("QRZLogbook Upload File Message", ResultsString)

                    ' Select Case True takes the first branch whose test is true, so the order
                    ' matters. A reply containing RESULT=OK counts as a success even if it also
                    ' contains "FAIL" or "AUTH". InStr is case-sensitive here.
                    Select Case True

                        Case InStr(ResultsString, "RESULT=OK") > 0

                            ' A success leaves ErrorTrap as earlier records set it.
                            UploadRecordCount += 1
                            Application.DoEvents()
                            Application.DoEvents()

                            DebugLog("QRZLogbookUpload - QRZLogbook Return Message- Accepted", ResultsString)

                        Case InStr(ResultsString, "FAIL") > 0
                            ErrorTrap = True

                            ' The reason is the text between "REASON=" and the next "&". Any
                            ' EXTENDED text is appended after a dash.
                            ReasonCallback1 = Extract(ResultsString, "REASON=", "&")

                            If InStr(ResultsString, "EXTENDED=") > 0 Then

                                ExtendedCallback1 = Extract(ResultsString, "EXTENDED=", "")
                            End If

                            If InStr(ReasonCallback1, "missing") > 0 Then
                                ' A reason containing "missing" is replaced with a plainer message
                                ' for the user.
                                ReasonCallback1 = "Illegal characters in ADIF Record or Missing <EOR>."
                            End If

                            If ExtendedCallback1 <> "" Then
                                ReasonCallback1 = ReasonCallback1 & "-" & ExtendedCallback1
                            End If

                            NotUploadedMsg = NotUploadedMsg & "Qso INSERT Failed:" & vbCr &
                                               "Reason: " & ReasonCallback1 & vbCr &
                                               "ADIF: " & WebUtility.UrlDecode(Data(i)) & vbCr &
                                               "QSO saved to:" & Application.StartupPath & "\QRZLogbookNotUploaded.adi" & vbCr & "-----" & vbCr

                            Dim File As String = Application.StartupPath & "\QRZLogbookNotUploaded.adi"
                            ' The refused record is decoded back to plain ADIF and appended, in
                            ' ASCII, to QRZLogbookNotUploaded.adi. Each call opens the file in
                            ' append mode and closes it again.
                            Dim fileStream1 As New StreamWriter(File, True, Encoding.ASCII)

                            fileStream1.WriteLine(WebUtility.UrlDecode(Data(i)))
                            fileStream1.Close()

                            ErrorCount += 1
                            DebugLog("QRZLogbookUpload - QRZLogbook Return Message- FAIL", ResultsString)

                        ' An authorization failure would repeat for every record, so the method
                        ' writes a summary and leaves the loop at once. Records not yet sent are
                        ' neither posted nor counted as errors.
                        Case InStr(ResultsString, "AUTH") > 0

                            ErrorTrap = True

                            Dim Results As String = ""

                            ReasonCallback1 = Extract(ResultsString, "REASON=", "&")

                            If InStr(ResultsString, "EXTENDED=") > 0 Then
                                ExtendedCallback1 = Extract(ResultsString, "EXTENDED=", "")
                            End If


                            If ExtendedCallback1 <> "" Then
                                ReasonCallback1 = ReasonCallback1 & "-" & ExtendedCallback1
                            End If
                            If ReasonCallback1 <> "" Then
                                Results = "Reason: " & ReasonCallback1
                            Else

                                Results = ""
                            End If
                            ' This status replaces the usual end-of-run message, because the Exit
                            ' Sub below skips the summary code after the loop.
                            ResultStatus.Text = "Uploading Data failed to Complete. Authorization Failure!"

                            DebugLog("QRZLogbookUpload - QRZLogbook Return Message- AUTH", ResultsString)

                            Dim QRZResults As String = ""

                            QRZResults = "Total # qso's: " & NumRecords & vbCr &
                                         "Qso's Uploaded: " & UploadRecordCount & vbCr &
                                         "Qso's Not Uploaded: " & ErrorCount & vbCr &
                                         "Error Messages:" & vbCr & Results


                            ' The summary gives the totals only up to this point, plus the reason,
                            ' if any.
                            Call OutputResults(QRZResults, "QRZLogbook", "", True)
                            BtnViewUploadResults.Visible = True

                            ' Exiting here skips QRZLogbookStatus and everything else after the
                            ' loop. ErrorTrap is already True, so the caller sets no flags.
                            Exit Sub

                        ' Any reply that is not OK, FAIL or AUTH, including exception text, counts
                        ' as a refused record. If the reply has no REASON text, the whole reply is
                        ' logged as the reason.
                        Case Else

                            ErrorTrap = True

                            ReasonCallback1 = Extract(ResultsString, "REASON=", "&")

                            If InStr(ResultsString, "EXTENDED=") > 0 Then


                                ExtendedCallback1 = Extract(ResultsString, "EXTENDED=", "")

                            End If

                            If ExtendedCallback1 <> "" Then
                                ReasonCallback1 = ReasonCallback1 & "-" & ExtendedCallback1
                            End If
                            If ReasonCallback1 <> "" Then

                                NotUploadedMsg = NotUploadedMsg & "Qso INSERT Failed:" & vbCr &
                                                  "Reason: " & ReasonCallback1 & vbCr &
                                                  "ADIF: " & WebUtility.UrlDecode(Data(i)) & vbCr &
                                                  "QSO saved to:" & Application.StartupPath & "\QRZLogbookNotUploaded.adi" & vbCr & "-----" & vbCr
                            Else

                                NotUploadedMsg = NotUploadedMsg & "Qso INSERT Failed:" & vbCr &
                                               "Reason: " & ResultsString & vbCr &
                                               "ADIF: " & WebUtility.UrlDecode(Data(i)) & vbCr &
                                               "QSO saved to:" & Application.StartupPath & "\QRZLogbookNotUploaded.adi" & vbCr & "-----" & vbCr

                            End If

                            Dim File As String = Application.StartupPath & "\QRZLogbookNotUploaded.adi"
                            Dim fileStream1 As New StreamWriter(File, True, Encoding.ASCII)

                            fileStream1.WriteLine(WebUtility.UrlDecode(Data(i)))
                            fileStream1.Close()


                            ErrorCount += 1
                            If DebugEnabled Then
                                DebugLog("QRZLogbookUpload - QRZLogbook Return Message- Unidentified Error", ResultsString)
                            End If

                    End Select
                End If


            Next


            '' End of QRZ Logbook API POST

            Dim QRZupload As String = ""

            ' NumRecords comes from CountnumRecordsinFile. So the total can differ from uploaded
            ' plus not uploaded if the split produced a different number of records.
            QRZupload = "Total # qso's: " & NumRecords & vbCr &
                             "Qso's Uploaded: " & UploadRecordCount & vbCr &
                             "Qso's Not Uploaded: " & ErrorCount & vbCr &
                             "Error Messages:" & vbCr & NotUploadedMsg

            If DebugEnabled Then
                DebugLog("QRZLogbookUpload - QRZLogbook Upload Results", QRZupload)
            End If


            Call OutputResults(QRZupload, "QRZLogbook", "", True)


            ' Any error sends the user to the results. A clean run shows the number of QSOs
            ' uploaded.
            If ErrorCount > 0 Then
                ResultStatus.Text = "Uploading File Complete. Error's Present. See Results.txt for Error's."
            Else
                ResultStatus.Text = "Uploading File Complete. Qso's Uploaded: " & UploadRecordCount
            End If

            BtnViewUploadResults.Visible = True
            ' QRZLogbookStatus is called only after a complete pass, not after an authorization
            ' exit.
            QRZLogbookStatus()
            QRZModule.Uploading = False
            UploadRecordCount = 0
            ErrorCount = 0
            NotUploadedMsg = ""

            If DebugEnabled Then
                DebugLog("QRZLogbookUpload - End", "Errortrap=" & ErrorTrap)
            End If


        Catch ex As Exception
            MsgBox("Error- QRZ.QRZLogbookUpload" & vbCrLf & ex.Message & vbCrLf & ex.StackTrace.ToString, vbOKOnly)
            ' If the method fails, ErrorTrap is set so the caller will not set flags for a file
            ' whose upload never finished.
            ErrorTrap = True
            QRZModule.Uploading = False
        End Try

    End Sub

    ''' <summary>
    ''' Marks each record of the uploaded file as sent to QRZ in TBLNewLog. It uses the shared
    ''' connection and command. An empty OutFile falls back to QRZLogbookFilename.
    ''' </summary>
    Public Sub seteQslFlags(Optional ByVal OutFile As String = "")
        Dim sr As StreamReader
        Dim fdate As String = ""
        Dim xqslm As String = ""
        Dim xqslr As String = ""
        Dim cxmnt As String = ""
        Dim SQL As String = ""

        Dim strLine As String = ""
        Dim xcall As String = ""

        If Len(OutFile) > 0 Then
            sr = New StreamReader(OutFile, System.Text.Encoding.Default)
        Else
            sr = New StreamReader(QRZLogbookFilename, System.Text.Encoding.Default)
        End If

        Dim output As String = ""
        Dim LogModeval As String = ""
        Dim SubmoMode As String = ""

        Try

            Do
                strLine = sr.ReadLine()

                ' The file is read line by line, so only a line that holds both a CALL field and
                ' its <EOR> is handled. A record split across several lines is skipped.
                If InStr(strLine, "<CALL") > 0 And InStr(strLine, "<EOR>") > 0 Then

                    ' CALL is cut from "<CALL:" to the next "<", giving for example "4>K1AB".
                    ' Everything after ">" is kept, so "K1AB" results, whatever the length digits
                    ' are.
                    xcall = Trim(Extract(strLine, "<CALL:", "<"))
                    Dim Pos As Short = InStr(xcall, ">")
                    xcall = Trim(Mid(xcall, Pos + 1))
                    LogModeval = Extract(strLine, "<MODE:", "<")
                    ' Mid(...,3) removes the first two characters, a one-digit length and ">". So
                    ' "3>FT8" gives "FT8". A length of two or more digits would leave part of the
                    ' prefix in the value.
                    LogModeval = Trim(Mid(LogModeval, 3))
                    If LogModeval = "MFSK" Then
                        SubmoMode = Extract(strLine, "<SUBMODE:", "<")
                        SubmoMode = Trim(Mid(SubmoMode, 3))
                        ' For MFSK, only the submodes FST4, FT4, Q65 and FST4W replace the mode
                        ' value used to match the log. Any other submode leaves the mode as
                        ' "MFSK".
                        If SubmoMode = "FST4" Or SubmoMode = "FT4" Or SubmoMode = "Q65" Or SubmoMode = "FST4W" Then
                            LogModeval = SubmoMode
                        End If
                    Else

                        SubmoMode = ""

                    End If

                    ' ":D>" is searched for anywhere on the line. If it is found, four characters
                    ' are removed, as in "8:D>YYYYMMDD". Otherwise two are removed, as in
                    ' "8>YYYYMMDD".
                    If InStr(strLine, ":D>") > 0 Then

                        fdate = Extract(strLine, "<QSO_DATE:", "<")
                        fdate = Mid(fdate, 5)
                    Else

                        fdate = Extract(strLine, "<QSO_DATE:", "<")
                        fdate = Mid(fdate, 3)

                    End If

                    ' A record with no call, mode or date ends the whole pass, so later lines in
                    ' the file are not flagged.
                    If xcall = "" Or LogModeval = "" Or fdate = "" Then Exit Sub

                    If DebugEnabled Then
                        DebugLog("QRZ Upload - Updating Qso Flags for " & xcall & " - " & LogModeval & " - " & fdate, "")
                    End If

                    If connection.State = ConnectionState.Closed Then
                        connection.Open()
                    End If

                    ' dbCommand is set to "UPDATE" while the updates run and cleared once the file
                    ' has been read.
                    dbCommand = "UPDATE"

                    SQL = "UPDATE TBLNewLog SET"

                    ' The shared command object is reused for each record, so earlier parameters
                    ' must be removed first.
                    command.Parameters.Clear()

                    SQL = SQL & " QRZSend = @QRZSend"

                    ' The parameters are added in the same order as their placeholders appear in
                    ' the SQL. This keeps the binding correct for providers that match parameters
                    ' by position.
                    command.Parameters.AddWithValue("@QRZSend", "N")

                    SQL = SQL & ", QRZSent = @QRZSent"

                    command.Parameters.AddWithValue("@QRZSent", "Y")

                    SQL = SQL & ", QRZRcvd = @QRZRcvd"

                    command.Parameters.AddWithValue("@QRZRcvd", "N")

                    SQL = SQL & ", QRZSentDate = @QRZSentDate"

                    ' The sent date is the current GMT date as yyyyMMdd, taken from GMTNow.
                    command.Parameters.AddWithValue("@QRZSentDate", Format(GMTNow(), "yyyyMMdd"))

                    ' The record's CALL value is compared with the OPCALL column. Every row with
                    ' the same call, mode and date gets the flags, so two QSOs with one station in
                    ' one mode on the same day are both updated.
                    SQL = SQL & " WHERE OPCALL = @OPCALL and MODE = @MODE and QSO_DATE = @QSO_DATE"

                    command.Parameters.AddWithValue("@OPCALL", Trim(xcall))
                    command.Parameters.AddWithValue("@MODE", Trim(LogModeval))
                    command.Parameters.AddWithValue("@QSO_DATE", Trim(fdate))

                    ResultStatus.Text = ""

                    command.CommandText = SQL

                    Dim ires As Integer = command.ExecuteNonQuery()

                    ' A result of 0 rows, or -1, is reported as a failed update for that call. The
                    ' loop still goes on to the next line.
                    If ires = -1 Or ires = 0 Then

                        ResultStatus.Text = "Qso with " & xcall & " update has failed."
                        DebugLog("QRZ Upload - DataBase failed Flag Set", vbCrLf & SQL)
                    Else

                        ResultStatus.Text = "Qso with " & xcall & " has been updated."
                        DebugLog("QRZ Upload - DataBase updated Flag Set", vbCrLf & SQL)
                    End If
                    Application.DoEvents()
                End If
            Loop Until strLine Is Nothing
            ' ReadLine returns Nothing at the end of the file. InStr on Nothing gives 0, so that
            ' last pass does no update.
            sr.Close()

            dbCommand = ""

        Catch ex As Exception
            ' Errors are only logged, so the caller gets no sign that some flags were not set.
            DebugLog("EQSL UpdateFlags ErrorMessage! ", ex.Message & "   " & ex.StackTrace & vbCrLf & SQL)
        End Try
    End Sub


End Class
