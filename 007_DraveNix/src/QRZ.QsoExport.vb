' Exports the QSO rows marked for QRZ sending under one station callsign into the ADIF file
' QRZLogbook.adi in the application folder, then hands that file to the QRZ upload routine. Rows
' come from the shared SQLite connection and command through a data reader. Each non-empty column
' is passed to one of the Append helpers under its ADIF tag name, and the LogRecord text is closed
' with an end-of-record marker and appended to the file. The writer is closed before the upload is
' called. After the upload, ErrorTrap decides whether seteQslFlags runs on the same file, and
' ErrorTrap is then reset to False.
Imports System.Data.SQLite
Imports System.IO

Partial Public Class QRZ
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Callsgn selects which station's rows are exported, matched against the MyCalsign column
    ''' after trimming and upper-casing. The file path is fixed, so repeated exports always target
    ''' the same QRZLogbook.adi.
    ''' </summary>
    Public Sub ExportQsosforQRZLogbook(Callsgn As String)
        Dim RdrQrzLog As SQLiteDataReader = Nothing
        Dim SQLQrzlog As String = ""
        Dim DBPathQrzLog As String = ""
        Dim QRZLogFileName As String = ""
        Dim LogEntry As String = ""
        ' The text writer that every record is appended through; it stays Nothing if the file
        ' could not be opened, and then the first write or the Close further down raises into the
        ' outer Catch.
        Dim sQrzLog As StreamWriter = Nothing
        ' Used only to create an empty file when none exists; it is closed straight away.
        Dim swQrzLog As FileStream = Nothing

        If DebugEnabled = True Then
            DebugLog("ExportQSOforQRZ - Database connection", CStr(connection.State))
        End If

        ' The connection is shared with the rest of the form, so it is opened only when closed and
        ' an already open connection is reused as is.
        If connection.State = ConnectionState.Closed Then
            connection.Open()
        End If

        If DebugEnabled = True Then
            DebugLog("ExportQSOforQRZ2 - Database connection", CStr(connection.State))
        End If

        Try
            ' The export always goes to this one file in the program's startup folder; the upload
            ' and flag steps below are given this same path.
            DBPathQrzLog = Application.StartupPath & "\" & "QRZLogbook.adi"

            If System.IO.File.Exists(DBPathQrzLog) Then
                ' OK deletes the old file so the export starts empty. Cancel keeps it, and the
                ' records below are appended after whatever it already holds.
                Dim resQrzLog As DialogResult = MsgBox("The file QRZLogbook.adi already exists." & vbCr & "Do you want to Delete it? ", vbOKCancel, "Delete QRZLogbook.adi?")

                If resQrzLog = DialogResult.OK Then
                    Kill(DBPathQrzLog)
                End If

            End If

            Try
                If Not System.IO.File.Exists(DBPathQrzLog) Then
                    ' File.Create returns an open FileStream that locks the file, so it must be
                    ' closed before AppendText can open the same path; otherwise AppendText would
                    ' fail with the file in use.
                    swQrzLog = System.IO.File.Create(DBPathQrzLog)
                    swQrzLog.Close()
                    sQrzLog = IO.File.AppendText(DBPathQrzLog)

                Else
                    sQrzLog = IO.File.AppendText(DBPathQrzLog)
                End If
            Catch ex As Exception
                ' This Catch only reports the problem. Execution continues to the query with
                ' sQrzLog still Nothing, so the failure surfaces again in the outer Catch.
                MsgBox("Error Creating Log File. " & ex.Message & vbCr & ex.StackTrace)
            End Try

            ' Only rows flagged QRZSend = 'Y' for the given station are read. The callsign is
            ' bound as a parameter rather than concatenated into the SQL text.
            SQLQrzlog = "SELECT * FROM TBLNewLog where QRZSend = 'Y' And MyCalsign = @MyCall"
            command.CommandText = SQLQrzlog
            ' The command object is shared, so parameters left from earlier queries are removed
            ' before @MyCall is bound; otherwise stale parameters would travel with this query.
            command.Parameters.Clear()
            ' Upper-casing and trimming mean a callsign passed as " k1abc " is looked up as
            ' "K1ABC". Rows are found only if MyCalsign is stored in that form.
            command.Parameters.AddWithValue("@MyCall", Trim(UCase(Callsgn)))

            RdrQrzLog = command.ExecuteReader

            ' LogRecord is seeded with the header-end marker so that the first record written
            ' begins with it. It is cleared after each write, so later records do not repeat it.
            LogRecord = "<EOH>" & vbCr

            ' With no matching rows the loop is skipped and nothing is written. The "<EOH>" seed
            ' is then never written, and the file keeps only what it held before.
            If RdrQrzLog.HasRows = True Then
                While RdrQrzLog.Read()

                    ' The DBNull test must come first: turning DBNull into a String for
                    ' IsNullOrEmpty would throw an InvalidCastException. A column is emitted only
                    ' when it is neither NULL nor an empty string, and the same two-step test
                    ' guards every column below.
                    If IsDBNull(RdrQrzLog("OPCALL")) = False Then
                        If String.IsNullOrEmpty(RdrQrzLog("OPCALL")) = False Then
                            ' Database column names do not always match ADIF tag names, so each
                            ' call pairs the tag written with the column read, here OPCALL written
                            ' as CALL.
                            AppendField("CALL", RdrQrzLog("OPCALL"))
                        End If
                    End If

                    If IsDBNull(RdrQrzLog("OPNAME")) = False Then
                        If String.IsNullOrEmpty(RdrQrzLog("OPNAME")) = False Then
                            AppendField("NAME", RdrQrzLog("OPNAME"))
                        End If
                    End If

                    If IsDBNull(RdrQrzLog("CQZONE")) = False Then
                        If String.IsNullOrEmpty(RdrQrzLog("CQZONE")) = False Then
                            AppendField("CQZ", RdrQrzLog("CQZONE"))
                        End If
                    End If

                    If IsDBNull(RdrQrzLog("ITUZONE")) = False Then
                        If String.IsNullOrEmpty(RdrQrzLog("ITUZONE")) = False Then
                            AppendField("ITUZ", RdrQrzLog("ITUZONE"))
                        End If
                    End If

                    If IsDBNull(RdrQrzLog("RSTSENT")) = False Then
                        If String.IsNullOrEmpty(RdrQrzLog("RSTSENT")) = False Then
                            AppendField("RST_SENT", RdrQrzLog("RSTSENT"))
                        End If
                    End If

                    If IsDBNull(RdrQrzLog("RSTRCVD")) = False Then
                        If String.IsNullOrEmpty(RdrQrzLog("RSTRCVD")) = False Then
                            AppendField("RST_RCVD", RdrQrzLog("RSTRCVD"))
                        End If
                    End If

                    If IsDBNull(RdrQrzLog("MODE")) = False Then
                        If String.IsNullOrEmpty(RdrQrzLog("MODE")) = False Then
                            ' Mode goes through its own helper instead of AppendField, so any
                            ' mode-specific handling lives there.
                            AppendModeField("MODE", RdrQrzLog("MODE"))
                        End If
                    End If

                    ' Only a NULL FreqID skips this block. Any other value goes through the digit
                    ' normalisation below, which turns the stored frequency into MHz with six
                    ' decimal places.
                    If IsDBNull(RdrQrzLog("FreqID")) = False Then

                        If String.IsNullOrEmpty(RdrQrzLog("FreqID")) = False Then

                        End If

                        Dim FreqVar As String = RdrQrzLog("FreqID")
                        ' InStr is 1-based and returns 0 when there is no dot. For "14.07400"
                        ' WhereDot is 3.
                        Dim WhereDot As Short = InStr(FreqVar, ".")
                        ' This takes the characters after the dot. For "14.07400" (length 8) it
                        ' takes Right(…, 5) = "07400". With no dot, WhereDot is 0 and the whole
                        ' string is taken.
                        Dim MHzCk As String = Microsoft.VisualBasic.Right(FreqVar, Len(FreqVar) - WhereDot)
                        ' Five decimal digits are padded to six with a trailing zero, so
                        ' "14.07400" becomes "14.074000". Values with any other number of decimals
                        ' are left as they are.
                        If Len(MHzCk) = 5 Then
                            FreqVar = FreqVar & "0"
                        End If
                        ' Commas are dropped, then the dot below, leaving only digits whose count
                        ' decides where the decimal point is put back.
                        FreqVar = Replace(FreqVar, ",", "")
                        Dim NewFreq As String = ""
                        FreqVar = Replace(FreqVar, ".", "")
                        Select Len(FreqVar)
                            Case 7
                                NewFreq = Microsoft.VisualBasic.Left(FreqVar, 1) & "." & Mid(FreqVar, 2)
                            Case 8
                                NewFreq = Microsoft.VisualBasic.Left(FreqVar, 2) & "." & Mid(FreqVar, 3)
                            Case 9
                                NewFreq = Microsoft.VisualBasic.Left(FreqVar, 3) & "." & Mid(FreqVar, 4)
                        End Select

                        ' FREQ is written with whatever NewFreq holds, including the empty string
                        ' when no case above matched.
                        AppendField("FREQ", NewFreq)

                    End If


                    If IsDBNull(RdrQrzLog("BAND")) = False Then
                        If String.IsNullOrEmpty(RdrQrzLog("BAND")) = False Then
                            AppendField("BAND", RdrQrzLog("BAND"))
                        End If
                    End If

                    If IsDBNull(RdrQrzLog("GridSquare")) = False Then
                        If String.IsNullOrEmpty(RdrQrzLog("GridSquare")) = False Then
                            AppendField("GridSquare", RdrQrzLog("GridSquare"))
                        End If
                    End If

                    If IsDBNull(RdrQrzLog("Note")) = False Then
                        If String.IsNullOrEmpty(RdrQrzLog("Note")) = False Then
                            AppendField("Note", RdrQrzLog("Note"))
                        End If
                    End If

                    If IsDBNull(RdrQrzLog("MyGridSquare")) = False Then
                        If String.IsNullOrEmpty(RdrQrzLog("MyGridSquare")) = False Then
                            AppendField("MyGridSquare", RdrQrzLog("MyGridSquare"))
                        End If
                    End If

                    ' The query filters on this same column, so every exported record carries as
                    ' STATION_CALLSIGN the callsign that matched @MyCall.
                    If IsDBNull(RdrQrzLog("MyCalsign")) = False Then
                        If String.IsNullOrEmpty(RdrQrzLog("MyCalsign")) = False Then
                            AppendField("STATION_CALLSIGN", RdrQrzLog("MyCalsign"))
                        End If
                    End If

                    If IsDBNull(RdrQrzLog("TimeON")) = False Then
                        If String.IsNullOrEmpty(RdrQrzLog("TimeON")) = False Then
                            AppendField("TIME_ON", RdrQrzLog("TimeON"))
                        End If
                    End If

                    ' The off date is written with plain AppendField. QSO_DATE and the
                    ' QSL/LoTW/eQSL dates go through AppendDateField, so only those get its date
                    ' handling.
                    If IsDBNull(RdrQrzLog("QSOdataOFF")) = False Then
                        If String.IsNullOrEmpty(RdrQrzLog("QSOdataOFF")) = False Then
                            AppendField("QSO_DATE_OFF", RdrQrzLog("QSOdataOFF"))
                        End If
                    End If

                    If IsDBNull(RdrQrzLog("TimeOFF")) = False Then
                        If String.IsNullOrEmpty(RdrQrzLog("TimeOFF")) = False Then
                            AppendField("TIME_OFF", RdrQrzLog("TimeOFF"))
                        End If
                    End If

                    If IsDBNull(RdrQrzLog("QSO_DATE")) = False Then
                        If String.IsNullOrEmpty(RdrQrzLog("QSO_DATE")) = False Then
                            ' The contact date is routed through the date helper, unlike the time
                            ' fields above it, which go out unchanged.
                            AppendDateField("QSO_DATE", RdrQrzLog("QSO_DATE"))
                        End If
                    End If

                    If IsDBNull(RdrQrzLog("STATE")) = False Then
                        If String.IsNullOrEmpty(RdrQrzLog("STATE")) = False Then
                            AppendField("STATE", RdrQrzLog("STATE"))
                        End If
                    End If

                    If IsDBNull(RdrQrzLog("IOTA")) = False Then
                        If String.IsNullOrEmpty(RdrQrzLog("IOTA")) = False Then
                            AppendField("IOTA", RdrQrzLog("IOTA"))
                        End If
                    End If

                    If IsDBNull(RdrQrzLog("QTH")) = False Then
                        If String.IsNullOrEmpty(RdrQrzLog("QTH")) = False Then
                            AppendField("QTH", RdrQrzLog("QTH"))
                        End If
                    End If

                    If IsDBNull(RdrQrzLog("STX")) = False Then
                        If String.IsNullOrEmpty(RdrQrzLog("STX")) = False Then
                            AppendField("STX", RdrQrzLog("STX"))
                        End If
                    End If

                    If IsDBNull(RdrQrzLog("SRX")) = False Then
                        If String.IsNullOrEmpty(RdrQrzLog("SRX")) = False Then
                            AppendField("SRX", RdrQrzLog("SRX"))
                        End If
                    End If

                    If IsDBNull(RdrQrzLog("MY_NAME")) = False Then
                        If String.IsNullOrEmpty(RdrQrzLog("MY_NAME")) = False Then
                            AppendField("MY_NAME", RdrQrzLog("MY_NAME"))
                        End If
                    End If

                    If IsDBNull(RdrQrzLog("MY_CQ_ZONE")) = False Then
                        If String.IsNullOrEmpty(RdrQrzLog("MY_CQ_ZONE")) = False Then
                            AppendField("MY_CQ_ZONE", RdrQrzLog("MY_CQ_ZONE"))
                        End If
                    End If

                    If IsDBNull(RdrQrzLog("MY_IOTA")) = False Then
                        If String.IsNullOrEmpty(RdrQrzLog("MY_IOTA")) = False Then
                            AppendField("MY_IOTA", RdrQrzLog("MY_IOTA"))
                        End If
                    End If

                    If IsDBNull(RdrQrzLog("MY_STATE")) = False Then
                        If String.IsNullOrEmpty(RdrQrzLog("MY_STATE")) = False Then
                            AppendField("MY_STATE", RdrQrzLog("MY_STATE"))
                        End If
                    End If

                    If IsDBNull(RdrQrzLog("MY_COUNTY")) = False Then
                        If String.IsNullOrEmpty(RdrQrzLog("MY_COUNTY")) = False Then
                            ' The column MY_COUNTY is written under the ADIF tag MY_CNTY.
                            AppendField("MY_CNTY", RdrQrzLog("MY_COUNTY"))
                        End If
                    End If

                    If IsDBNull(RdrQrzLog("MY_ITU_ZONE")) = False Then
                        If String.IsNullOrEmpty(RdrQrzLog("MY_ITU_ZONE")) = False Then
                            AppendField("MY_ITU_ZONE", RdrQrzLog("MY_ITU_ZONE"))
                        End If
                    End If

                    If IsDBNull(RdrQrzLog("SRX_STRING")) = False Then
                        If String.IsNullOrEmpty(RdrQrzLog("SRX_STRING")) = False Then
                            AppendField("SRX_STRING", RdrQrzLog("SRX_STRING"))
                        End If
                    End If

                    If IsDBNull(RdrQrzLog("ADDRESS")) = False Then
                        If String.IsNullOrEmpty(RdrQrzLog("ADDRESS")) = False Then
                            AppendField("ADDRESS", RdrQrzLog("ADDRESS"))
                        End If
                    End If

                    If IsDBNull(RdrQrzLog("DXCC")) = False Then
                        If String.IsNullOrEmpty(RdrQrzLog("DXCC")) = False Then
                            AppendField("DXCC", RdrQrzLog("DXCC"))
                        End If
                    End If

                    If IsDBNull(RdrQrzLog("ARRL_SECT")) = False Then
                        If String.IsNullOrEmpty(RdrQrzLog("ARRL_SECT")) = False Then
                            AppendField("ARRL_SECT", RdrQrzLog("ARRL_SECT"))
                        End If
                    End If

                    If IsDBNull(RdrQrzLog("TEN_TEN")) = False Then
                        If String.IsNullOrEmpty(RdrQrzLog("TEN_TEN")) = False Then
                            AppendField("TEN_TEN", RdrQrzLog("TEN_TEN"))
                        End If
                    End If

                    If IsDBNull(RdrQrzLog("AGE")) = False Then
                        If String.IsNullOrEmpty(RdrQrzLog("AGE")) = False Then
                            AppendField("AGE", RdrQrzLog("AGE"))
                        End If
                    End If

                    If IsDBNull(RdrQrzLog("TX_PWR")) = False Then
                        If String.IsNullOrEmpty(RdrQrzLog("TX_PWR")) = False Then
                            AppendField("TX_PWR", RdrQrzLog("TX_PWR"))
                        End If
                    End If

                    If IsDBNull(RdrQrzLog("CNTY")) = False Then
                        If String.IsNullOrEmpty(RdrQrzLog("CNTY")) = False Then
                            AppendField("CNTY", RdrQrzLog("CNTY"))
                        End If
                    End If

                    If IsDBNull(RdrQrzLog("COMMENT")) = False Then
                        If String.IsNullOrEmpty(RdrQrzLog("COMMENT")) = False Then
                            AppendField("COMMENT", RdrQrzLog("COMMENT"))
                        End If
                    End If

                    If IsDBNull(RdrQrzLog("CONT")) = False Then
                        If String.IsNullOrEmpty(RdrQrzLog("CONT")) = False Then
                            AppendField("CONT", RdrQrzLog("CONT"))
                        End If
                    End If

                    If IsDBNull(RdrQrzLog("CONTEST_ID")) = False Then
                        If String.IsNullOrEmpty(RdrQrzLog("CONTEST_ID")) = False Then
                            AppendField("CONTEST_ID", RdrQrzLog("CONTEST_ID"))
                        End If
                    End If

                    If IsDBNull(RdrQrzLog("NOTES")) = False Then
                        If String.IsNullOrEmpty(RdrQrzLog("NOTES")) = False Then
                            AppendField("NOTES", RdrQrzLog("NOTES"))
                        End If
                    End If

                    If IsDBNull(RdrQrzLog("OPERATOR")) = False Then
                        If String.IsNullOrEmpty(RdrQrzLog("OPERATOR")) = False Then
                            AppendField("OPERATOR", RdrQrzLog("OPERATOR"))
                        End If
                    End If

                    If IsDBNull(RdrQrzLog("PFX")) = False Then
                        If String.IsNullOrEmpty(RdrQrzLog("PFX")) = False Then
                            AppendField("PFX", RdrQrzLog("PFX"))
                        End If
                    End If

                    If IsDBNull(RdrQrzLog("PROPMODE")) = False Then
                        If String.IsNullOrEmpty(RdrQrzLog("PROPMODE")) = False Then
                            ' The column PROPMODE is written under the ADIF tag PROP_MODE.
                            AppendField("PROP_MODE", RdrQrzLog("PROPMODE"))
                        End If
                    End If

                    If IsDBNull(RdrQrzLog("QSLMSG")) = False Then
                        If String.IsNullOrEmpty(RdrQrzLog("QSLMSG")) = False Then
                            AppendField("QSLMSG", RdrQrzLog("QSLMSG"))
                        End If
                    End If

                    If IsDBNull(RdrQrzLog("QSL_VIA")) = False Then
                        If String.IsNullOrEmpty(RdrQrzLog("QSL_VIA")) = False Then
                            AppendField("QSL_VIA", RdrQrzLog("QSL_VIA"))
                        End If
                    End If

                    If IsDBNull(RdrQrzLog("RX_PWR")) = False Then
                        If String.IsNullOrEmpty(RdrQrzLog("RX_PWR")) = False Then
                            AppendField("RX_PWR", RdrQrzLog("RX_PWR"))
                        End If
                    End If

                    If IsDBNull(RdrQrzLog("SAT_MODE")) = False Then
                        If String.IsNullOrEmpty(RdrQrzLog("SAT_MODE")) = False Then
                            AppendField("SAT_MODE", RdrQrzLog("SAT_MODE"))
                        End If
                    End If

                    If IsDBNull(RdrQrzLog("SAT_NAME")) = False Then
                        If String.IsNullOrEmpty(RdrQrzLog("SAT_NAME")) = False Then
                            AppendField("SAT_NAME", RdrQrzLog("SAT_NAME"))
                        End If
                    End If

                    If IsDBNull(RdrQrzLog("VE_PROV")) = False Then
                        If String.IsNullOrEmpty(RdrQrzLog("VE_PROV")) = False Then
                            AppendField("VE_PROV", RdrQrzLog("VE_PROV"))
                        End If
                    End If

                    If IsDBNull(RdrQrzLog("QSLCSent")) = False Then
                        If String.IsNullOrEmpty(RdrQrzLog("QSLCSent")) = False Then
                            ' Paper QSL card status columns (QSLCSent/QSLCRcvd) are written as the
                            ' ADIF QSL_SENT and QSL_RCVD tags. Their dates follow as QSLSDATE and
                            ' QSLRDATE through the date helper.
                            AppendField("QSL_SENT", RdrQrzLog("QSLCSent"))
                        End If
                    End If

                    If IsDBNull(RdrQrzLog("QSLCRcvd")) = False Then
                        If String.IsNullOrEmpty(RdrQrzLog("QSLCRcvd")) = False Then
                            AppendField("QSL_RCVD", RdrQrzLog("QSLCRcvd"))
                        End If
                    End If

                    If IsDBNull(RdrQrzLog("QSLCSentDate")) = False Then
                        If String.IsNullOrEmpty(RdrQrzLog("QSLCSentDate")) = False Then
                            AppendDateField("QSLSDATE", RdrQrzLog("QSLCSentDate"))
                        End If
                    End If

                    If IsDBNull(RdrQrzLog("QSLCRcvdDate")) = False Then
                        If String.IsNullOrEmpty(RdrQrzLog("QSLCRcvdDate")) = False Then
                            AppendDateField("QSLRDATE", RdrQrzLog("QSLCRcvdDate"))
                        End If
                    End If

                    If IsDBNull(RdrQrzLog("LOTWSent")) = False Then
                        If String.IsNullOrEmpty(RdrQrzLog("LOTWSent")) = False Then
                            ' LoTW status and dates follow the same pattern as the card fields,
                            ' using the LOTW_ prefixed ADIF tags.
                            AppendField("LOTW_QSL_SENT", RdrQrzLog("LOTWSent"))
                        End If
                    End If

                    If IsDBNull(RdrQrzLog("LOTWRcvd")) = False Then
                        If String.IsNullOrEmpty(RdrQrzLog("LOTWRcvd")) = False Then
                            AppendField("LOTW_QSL_RCVD", RdrQrzLog("LOTWRcvd"))
                        End If
                    End If

                    If IsDBNull(RdrQrzLog("LOTWSentDate")) = False Then
                        If String.IsNullOrEmpty(RdrQrzLog("LOTWSentDate")) = False Then
                            AppendDateField("LOTW_QSLSDATE", RdrQrzLog("LOTWSentDate"))
                        End If
                    End If

                    If IsDBNull(RdrQrzLog("LOTWRcvdDate")) = False Then
                        If String.IsNullOrEmpty(RdrQrzLog("LOTWRcvdDate")) = False Then
                            AppendDateField("LOTW_QSLRDATE", RdrQrzLog("LOTWRcvdDate"))
                        End If
                    End If

                    If IsDBNull(RdrQrzLog("eQSLSent")) = False Then
                        If String.IsNullOrEmpty(RdrQrzLog("eQSLSent")) = False Then
                            ' eQSL status and dates use the EQSL_ prefixed ADIF tags, again with
                            ' dates through AppendDateField.
                            AppendField("EQSL_QSL_SENT", RdrQrzLog("eQSLSent"))
                        End If
                    End If

                    If IsDBNull(RdrQrzLog("eQSLRcvd")) = False Then
                        If String.IsNullOrEmpty(RdrQrzLog("eQSLRcvd")) = False Then
                            AppendField("EQSL_QSL_RCVD", RdrQrzLog("eQSLRcvd"))
                        End If
                    End If

                    If IsDBNull(RdrQrzLog("eQSLSentDate")) = False Then
                        If String.IsNullOrEmpty(RdrQrzLog("eQSLSentDate")) = False Then
                            AppendDateField("EQSL_QSLSDATE", RdrQrzLog("eQSLSentDate"))
                        End If
                    End If

                    If IsDBNull(RdrQrzLog("eQSLRcvdDate")) = False Then
                        If String.IsNullOrEmpty(RdrQrzLog("eQSLRcvdDate")) = False Then
                            AppendDateField("EQSL_QSLRDATE", RdrQrzLog("eQSLRcvdDate"))
                        End If
                    End If
                    ' The end-of-record marker closes this QSO. vbCrLf plus the line ending added
                    ' by WriteLine leaves a blank line between records in the file.
                    LogRecord = LogRecord & "<EOR>" & vbCrLf

                    sQrzLog.WriteLine(LogRecord)
                    ' Clearing here keeps one row's fields out of the next row's record.
                    LogRecord = ""
                End While

            End If

            ' Closing the writer flushes all buffered records to disk before the upload reads the
            ' file. Closing the reader releases the shared command and connection for later use.
            sQrzLog.Close()
            RdrQrzLog.Close()
            RdrQrzLog = Nothing

            ' The form's path box and QRZLogbookFilename are both pointed at the file just
            ' written, and the normal-upload flag is set, before QRZLogbookUpload is called.
            txtUploadADIFPathQRZ.Text = Application.StartupPath & "\QRZLogbook.adi"

            QRZLogbookFilename = txtUploadADIFPathQRZ.Text
            QRZNormalUploadSelected = True

            If DebugEnabled = True Then
                DebugLog("cmbProcessandUpload_MouseUp_QRZLogbook - Uploading " & QRZLogbookFilename & " To QRZLogbook", "")
            End If

            ' Brings this form's window to the foreground through the Win32 SetForegroundWindow
            ' call before the upload starts.
            SetForegroundWindow(CType(New IntPtr(Handle.ToInt32), IntPtr))

            Call QRZLogbookUpload()
            ' ErrorTrap is read after the upload. When True, the flags are left unchanged so the
            ' same rows stay marked QRZSend = 'Y' and are exported again next time. When False,
            ' seteQslFlags is given the exported file.
            If ErrorTrap = True Then
                MsgBox("During your upload to QRZ an Error Or Warning occured." & vbCrLf &
                  "The file located in this programs directory called DebugFile.txt" & vbCrLf &
                  "Has the information returned from QRZ servers. Because" & vbCrLf &
                  "of this error the upload flags for these qso's have not been changed." & vbCrLf &
                  "And will them to re-uploaded again after the error is corrected.", vbOKOnly,
                  "QRZ Upload Error.")
            Else

                '   2) Update all flags on uploaded data
                seteQslFlags(Application.StartupPath & "\QRZLogbook.adi")

            End If
            ' The flag is reset so the next export does not see this run's result; this line is
            ' reached only when nothing above threw.
            ErrorTrap = False
        Catch ex As Exception
            ' Any exception from the query, the record loop, the writer or the upload ends here
            ' and is shown with this same message text.
            MsgBox("Error Creating Log File. " & ex.Message & vbCr & ex.StackTrace)
            DebugLog("ExportQsosforQRZ Error", ex.Message & "   -   " & ex.StackTrace)
            ' The shared command is disposed here, so code that reuses it after a failed export is
            ' working with a disposed command.
            command.Dispose()
            RdrQrzLog = Nothing
        End Try

    End Sub
End Class
