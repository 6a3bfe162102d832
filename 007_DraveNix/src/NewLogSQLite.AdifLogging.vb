' Turns imported ADIF records into rows of the log database, working through the form's shared
' QsoData array. AddADIFtoLog is called once for each tag and value pair and stores the value in
' column 1 at a fixed row chosen by the tag. LogADIFQso is then called once per record: it fills
' in missing zone, continent and DXCC values from a FindCountry lookup on the call sign, inserts
' the row into TBLNewLog through the shared connection and command, and empties QsoData for the
' next record. Every tag of a record must therefore be passed in before LogADIFQso runs, or its
' values land in the wrong row or are lost.
Imports System.Data.SQLite
Imports System.Net.Mail
Imports GMap.NET.Internals
Imports GMap.NET.MapProviders
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.Markers
Imports Microsoft.VisualBasic.Logging
Imports Microsoft.VisualBasic.ApplicationServices
Partial Public Class NewLogSQLite
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Stores one ADIF field in QsoData(row, 1) and returns the tag exactly as passed, not
    ''' upper-cased, or "***ERROR***" if an exception was caught. Tag matching ignores case because
    ''' of UCase, but the data is stored unchanged. Unknown tags fall through the Select without
    ''' touching QsoData. A later tag overwrites an earlier value in the same row, so
    ''' STATION_CALLSIGN and OPERATOR, which share row 13, keep whichever of the two came last.
    ''' </summary>
    Public Function AddADIFtoLog(ByVal ADIFTag As String, ByVal ADIFData As String) As String
        Try
            'Try for each ADIF tag

            Select Case UCase(ADIFTag)
                Case "CALL"
                    QsoData(0, 1) = ADIFData 'This is a call sign
                Case "NAME"
                    QsoData(1, 1) = ADIFData
                Case "CQZ"
                    QsoData(2, 1) = ADIFData
                Case "ITUZ"
                    QsoData(3, 1) = ADIFData
                Case "RST_SENT"
                    QsoData(4, 1) = ADIFData
                Case "RST_RCVD"
                    QsoData(5, 1) = ADIFData
                Case "MODE"
                    QsoData(6, 1) = ADIFData
                Case "SUBMODE"
                    If Trim(ADIFData) <> "" Then
                        QsoData(6, 1) = ADIFData
                    Else
                        QsoData(7, 1) = ADIFData
                    End If
                Case "FREQ"
                    ' naptr is the 1-based position of the first dot, or 0 when there is none.
                    Dim naptr As Int16
                    naptr = InStr(ADIFData, ".")
                    Dim decpart As String
                    ' decpart is everything after the dot. For "14.07400" naptr is 3, so the last
                    ' 8 - 3 = 5 characters "07400" are taken.
                    decpart = Microsoft.VisualBasic.Right(ADIFData, Len(ADIFData) - naptr)
                    ' Only a five-digit fraction gets a trailing zero, so "14.07400" becomes
                    ' "14.074000", while "14.074" or "14.074000" are stored as they are.
                    If Len(decpart) = 5 Then
                        ADIFData = ADIFData + "0"
                    End If

                    QsoData(8, 1) = ADIFData


                Case "BAND"
                    QsoData(9, 1) = ADIFData
                Case "GRIDSQUARE"
                    QsoData(10, 1) = ADIFData
                Case "COMMENT"
                    QsoData(11, 1) = ADIFData
                Case "MY_GRIDSQUARE"
                    QsoData(12, 1) = ADIFData
                Case "STATION_CALLSIGN"
                    QsoData(13, 1) = ADIFData
                Case "OPERATOR"
                    QsoData(13, 1) = ADIFData
                Case "TIME_ON"
                    QsoData(14, 1) = ADIFData
                Case "QSO_DATE_OFF"
                    QsoData(15, 1) = ADIFData
                Case "TIME_OFF"
                    QsoData(16, 1) = ADIFData
                Case "STATE"
                    QsoData(17, 1) = ADIFData
                Case "IOTA"
                    QsoData(18, 1) = ADIFData
                Case "QTH"
                    QsoData(19, 1) = ADIFData
                Case "STX"
                    QsoData(20, 1) = ADIFData
                Case "SRX"
                    QsoData(21, 1) = ADIFData
                Case "MY_NAME"
                    QsoData(22, 1) = ADIFData
                Case "MY_CQ_ZONE"
                    QsoData(23, 1) = ADIFData
                Case "MY_IOTA"
                    QsoData(24, 1) = ADIFData
                Case "MY_STATE"
                    QsoData(25, 1) = ADIFData
                Case "MY_COUNTY"
                    QsoData(26, 1) = ADIFData
                Case "MY_ITU_ZONE"
                    QsoData(27, 1) = ADIFData
                Case "SRX_STRING"
                    QsoData(28, 1) = ADIFData

                Case "QSO_DATE"
                    QsoData(29, 1) = ADIFData
                Case "ADDRESS"
                    QsoData(30, 1) = ADIFData
                Case "DXCC"
                    QsoData(31, 1) = ADIFData

                Case "ARRL_SECT"
                    QsoData(32, 1) = ADIFData
                Case "TEN_TEN"
                    QsoData(33, 1) = ADIFData
                Case "AGE"
                    QsoData(34, 1) = ADIFData
                Case "TX_PWR"
                    QsoData(35, 1) = ADIFData
                Case "CNTY"
                    QsoData(36, 1) = ADIFData
                Case "CONT"
                    QsoData(38, 1) = ADIFData
                Case "CONTEST_ID"
                    QsoData(39, 1) = ADIFData
                Case "NOTES"
                    QsoData(40, 1) = ADIFData
                Case "PFX"
                    QsoData(42, 1) = ADIFData
                Case "PROPMODE"
                    QsoData(43, 1) = ADIFData
                Case "QSLMSG"
                    QsoData(44, 1) = ADIFData
                Case "QSL_VIA"
                    QsoData(49, 1) = ADIFData
                Case "RX_PWR"
                    QsoData(50, 1) = ADIFData
                Case "SAT_MODE"
                    QsoData(51, 1) = ADIFData
                Case "SAT_NAME"
                    QsoData(52, 1) = ADIFData

                Case "VE_PROV"
                    QsoData(53, 1) = ADIFData
                Case "CLUBLOG_DATA"
                    QsoData(54, 1) = ADIFData
                Case "LOTW_QSL_SENT"
                    QsoData(55, 1) = ADIFData
                Case "LOTW_QSL_RCVD"
                    QsoData(56, 1) = ADIFData
                Case "LOTW_QSLSDATE"
                    QsoData(57, 1) = ADIFData
                Case "LOTW_QSLRDATE"
                    QsoData(58, 1) = ADIFData
                Case "QSLRDATE"
                    QsoData(45, 1) = ADIFData
                Case "QSLSDATE"
                    QsoData(46, 1) = ADIFData
                Case "QSL_RCVD"
                    QsoData(47, 1) = ADIFData
                Case "QSL_SENT"
                    QsoData(48, 1) = ADIFData
                Case "EQSL_QSL_SENT"
                    QsoData(59, 1) = ADIFData
                Case "EQSL_QSL_RCVD"
                    QsoData(60, 1) = ADIFData
                Case "EQSL_QSLSDATE"
                    QsoData(61, 1) = ADIFData
                Case "EQSL_QSLRDATE"
                    QsoData(62, 1) = ADIFData
                Case "QRZCOM_QSO_UPLOAD_STATUS"
                    QsoData(63, 1) = ADIFData


                Case "QRZCOM_QSO_UPLOAD_DATE"
                    QsoData(64, 1) = ADIFData
                Case "APP_QRZLOG_QSLDATE"
                    QsoData(65, 1) = ADIFData
                Case "APP_QRZLOG_STATUS"
                    QsoData(66, 1) = ADIFData


            End Select

            Return ADIFTag   'In this point we go back to the main aplication function

        Catch ex As Exception
            ' The message goes to the debug output, and the stack trace goes to the program's
            ' DebugLog.
            Debug.Print(ex.Message)
            DebugLog("Error AddADIFtoLog", ex.StackTrace)
            Return "***ERROR***"
        End Try
    End Function
    ''' <summary>
    ''' Writes the record now held in QsoData as one row of TBLNewLog, then clears the array. It
    ''' takes no arguments, so it depends entirely on the earlier AddADIFtoLog calls for the same
    ''' record.
    ''' </summary>
    Public Sub LogADIFQso()
        Try


            ' The inner Try reports insert errors to the user, while the outer Finally resets
            ' dbCommand whatever happens. Because clearing QsoData sits inside this Try after the
            ' insert, a failed insert leaves the record's values in the array.
            Try  'This has to be here, to make sure that we always unlock the table!
                'Coming from Import from ADIF file!!!!!

                'Here I have to add the missing Data
                'It is too late, but for now
                FindCountry(UCase(QsoData(0, 1)))
                ' Zones are filled in only when both the CQ and ITU zones are empty. If the file
                ' supplied either one, neither is replaced by the lookup value.
                If QsoData(2, 1) = "" And QsoData(3, 1) = "" Then
                    QsoData(2, 1) = Country.CQZone
                    QsoData(3, 1) = Country.IARUZone
                End If
                ' Row 38 holds the continent (CONT) and row 31 holds the DXCC number. Each is
                ' taken from the looked-up Country only when the file left it blank.
                If QsoData(38, 1) = "" Then
                    QsoData(38, 1) = Country.Continent
                End If
                If QsoData(31, 1) = "" Then
                    QsoData(31, 1) = Country.DXCCID
                End If

                ' The connection is opened only if it is closed, and it is not closed here, so it
                ' stays open for the next record.
                If connection.State = ConnectionState.Closed Then
                    connection.Open()
                End If


                ' dbCommand stays "INSERT" only while the insert runs; the Finally block sets it
                ' back to an empty string.
                dbCommand = "INSERT"

                ' The statement uses named parameters, one for each listed column, so the SQL text
                ' never contains the field values themselves.
                sql = "INSERT INTO TBLNewLog(OPCALL, OPNAME, CQZONE, ITUZONE, RSTSENT, RSTRCVD, MODE, SUBMODE, FreqID, BAND, GridSquare, Note, MyGridSquare, MyCalsign, TimeON, QSOdataOFF, TimeOFF, STATE, IOTA, QTH, STX, SRX, MY_NAME, MY_CQ_ZONE, MY_IOTA, MY_STATE, MY_COUNTY, MY_ITU_ZONE, SRX_STRING, QSO_DATE, ADDRESS, DXCC, ARRL_SECT, TEN_TEN, AGE, TX_PWR, CNTY, COMMENT, CONT, CONTEST_ID, NOTES, OPERATOR, PFX, PROPMODE, QSLMSG, QSL_VIA, RX_PWR, SAT_MODE, SAT_NAME, VE_PROV, ClubLog_Data, QSLCSend, QSLCSent, QSLCRcvd, QSLCSentDate, QSLCRcvdDate, LOTWSend, LOTWSent, LOTWRcvd, LOTWSentDate, LOTWRcvdDate, eQSLSend, eQSLSent, eQSLRcvd, eQSLSentDate, eQSLRcvdDate, QRZSend, QRZSent, QRZRcvd, QRZSentDate, QRZRcvdDate, ClublogSend) " +
                        "VALUES (@OPCALL, @OPNAME, @CQZONE, @ITUZONE, @RSTSENT, @RSTRCVD, @MODE, @SUBMODE, @FreqID, @BAND, @GridSquare, @Note, @MyGridSquare, @MyCalsign, @TimeON, @QSOdataOFF, @TimeOFF, @STATE, @IOTA, @QTH, @STX, @SRX, @MY_NAME, @MY_CQ_ZONE, @MY_IOTA, @MY_STATE, @MY_COUNTY, @MY_ITU_ZONE, @SRX_STRING, @QSO_DATE, @ADDRESS, @DXCC, @ARRL_SECT, @TEN_TEN, @AGE, @TX_PWR, @CNTY, @COMMENT, @CONT, @CONTEST_ID, @NOTES, @OPERATOR, @PFX, @PROPMODE, @QSLMSG, @QSL_VIA, @RX_PWR, @SAT_MODE, @SAT_NAME, @VE_PROV, @ClubLog_Data, @QSLCSend, @QSLCSent, @QSLCRcvd, @QSLCSentDate, @QSLCRcvdDate, @LOTWSend, @LOTWSent, @LOTWRcvd, @LOTWSentDate, @LOTWRcvdDate, @eQSLSend, @eQSLSent, @eQSLRcvd, @eQSLSentDate, @eQSLRcvdDate, @QRZSend, @QRZSent, @QRZRcvd, @QRZSentDate, @QRZRcvdDate, @ClublogSend)"


                ' The parameters are added after sql is set and before the command is run, so this
                ' order must be kept.
                Call AddLogCmdParameters()


                ' ExecuteNonQuery returns the count of affected rows. Only -1 is reported as a
                ' failure; any other count goes on silently.
                Dim RecordsInserted As Integer = command.ExecuteNonQuery()

                If RecordsInserted = -1 Then
                    MessageBox.Show("Data was not saved!", " Fail to save data.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Else
                End If


                Dim I As Integer
                Dim j As Integer
                ' UBound on dimension 1 gives the highest row index, so every row is reset in both
                ' columns. The empty strings this leaves are what the blank checks above rely on
                ' for the next record.
                j = UBound(QsoData, 1)
                For I = 0 To j
                    QsoData(I, 0) = ""
                    QsoData(I, 1) = "" 'Initialize qso data
                Next


            Catch ex As Exception
                ' Any failure, including one from FindCountry or opening the connection, is shown
                ' to the user and written to DebugLog. It is not passed on to the caller.
                MessageBox.Show("Error: " + ex.Message.ToString(), "Save Data", MessageBoxButtons.OK, MessageBoxIcon.Error)
                DebugLog("Error  LogADIF", ex.Message + "-" + ex.StackTrace)
            End Try
        Finally
            ' This runs even when the inner Catch has handled an error, so dbCommand never stays
            ' at "INSERT".
            dbCommand = ""

        End Try
    End Sub

End Class
