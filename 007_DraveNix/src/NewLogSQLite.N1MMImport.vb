' Turns one XML message, received as a UDP string, into changes to the contact log in TBLNewLog.
' ImportN1MMUDPString reads the name of the first element to choose one of four message kinds: a
' callsign lookup, a contact delete, a new contact, or a contact replace. Contact messages are
' rebuilt field by field through AppendField into an ADIF-style record in LogRecord, closed with
' "<EOR>", which ProcessADIFString then stores. Delete and replace use the call, date and time
' collected while parsing to remove the old row through the shared connection and command. That
' database work runs only after the XML reader has been disposed.
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports System.IO
Imports System.Runtime.InteropServices.Marshal
Imports System.Timers
Imports System.Xml
Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports Microsoft.VisualBasic.Logging
Imports Microsoft.Win32
Imports System.Data.SQLite

Partial Public Class NewLogSQLite
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Handles one whole message in aStr; the name of the root element decides the branch. If the
    ''' message holds no element, element stays empty, no branch matches and nothing changes. Every
    ''' key variable starts as an empty string, so a missing child leaves its key empty. For
    ''' example, a delete with no timestamp only matches rows whose TimeON and QSO_DATE are empty
    ''' strings.
    ''' </summary>
    Public Sub ImportN1MMUDPString(aStr As String)
        Dim recvstr As String = ""
        Dim band As String
        Dim thestring As String
        Dim freq As String
        Dim txFreq As String = ""
        Dim freqRX As String = ""
        Dim element As String = ""
        Dim callsign As String = ""
        Dim contactCall As String = ""
        Dim qsoTime As String = ""
        Dim dateRec As String = ""
        Dim itemp As Integer
        Dim RstSent As String = ""
        Dim ITUZone As String = ""

        ' The stopwatch times only the XML parse. Each contact branch stops it and writes its
        ' milliseconds to the debug log; the Restart just after StartNew resets it to zero inside
        ' the Try.
        Dim JTStopwatch2 As Stopwatch = Stopwatch.StartNew
        Try
            JTStopwatch2.Restart()

            ' Parse the XML data and update the log
            If DebugEnabled Then DebugLog("ImportN1MMUDPString Top of Routine", aStr)
            ' LogRecord is a form-level field that ProcessADIFString later reads, so it is cleared
            ' first to keep a record from an earlier message out of this one.
            LogRecord = ""

            ' While the configuration window is shown, the raw message is echoed into its text
            ' box, with a "------" line separating one message from the next.
            If ConfigurationsOSH IsNot Nothing And ConfigurationsOSH.Visible Then
                ConfigurationsOSH.TextBox1.Cursor = Cursors.Arrow
                ConfigurationsOSH.TextBox1.WordWrap = True
                ConfigurationsOSH.TextBox1.SelectionLength = 1
                ConfigurationsOSH.TextBox1.HideSelection = False
                ' The caret is moved to the end of the existing text so the appended message lands
                ' after it and stays in view. HideSelection False keeps the selection shown even
                ' when the box has no focus.
                ConfigurationsOSH.TextBox1.SelectionStart = ConfigurationsOSH.TextBox1.Text.Length
                ConfigurationsOSH.TextBox1.AppendText(aStr & vbCr & "------" & vbCr)
            End If


            ' aStr has a contact or a call in it, parse it
            Using readX As XmlReader = XmlReader.Create(New StringReader(aStr), New XmlReaderSettings With {.CheckCharacters = False})

                ' ****************************************************************************************
                '
                ' Find the root element of aStr
                '
                ' ****************************************************************************************

                While readX.Read()
                    ' Reads node by node until the first element; its name, such as "contactinfo",
                    ' picks the branch below. The reader is created with character checking turned
                    ' off, so characters that are invalid in XML do not stop the read; every value
                    ' read afterwards goes through CleanInvalidXmlChars instead.
                    Select Case readX.NodeType
                        Case XmlNodeType.Element
                            element = readX.Name
                    End Select
                    ' Stopping at the first element leaves the reader positioned on the root, so
                    ' the branch loops below continue from its children.
                    If element <> "" Then
                        Exit While
                    End If

                End While

                ' ****************************************************************************************
                '
                ' aStr contains just callsign information
                '
                ' ****************************************************************************************

                If element = "lookupinfo" Then
                    ' Every start element named call triggers its own lookup; all other children
                    ' are read past. The readX.Read() that follows each name moves onto the
                    ' element's content, whose Value is the text; an empty element gives an empty
                    ' Value.
                    While readX.Read()
                        If readX.IsStartElement Then
                            Select Case readX.Name
                                Case "call"
                                    readX.Read()
                                    recvstr = CleanInvalidXmlChars(readX.Value)
                                    btnRefresh_Click(Me, New System.EventArgs)
                                    sSleep(500)
                                    ' An empty call value keeps callsign at its previous value,
                                    ' which is empty for the first call element, and the lookup
                                    ' still runs with that value.
                                    If Len(recvstr) > 0 Then
                                        callsign = recvstr
                                    End If
                                    ' The existing session is reused only when a session key is
                                    ' present and DateDiff reports less than one hour since
                                    ' SessionTime. Otherwise HamQTHLogin runs before DoLookup.
                                    If Len(SessionKey) > 0 And DateDiff("h", SessionTime, Now) < 1 Then
                                        DoLookup(callsign)
                                    Else
                                        'Login to HamQTH
                                        HamQTHLogin()
                                        DoLookup(callsign)
                                    End If
                                    ' The looked-up call is shown in txtOPCALL after each lookup.
                                    txtOPCALL.Text = callsign
                            End Select
                        End If
                    End While
                    ' Lookup messages change no log rows. Leaving here disposes the reader through
                    ' the Using block and skips all of the database work below.
                    Exit Sub
                End If

                ' ****************************************************************************************
                '
                ' aStr contains information about removing a contact from this log
                '
                ' ****************************************************************************************

                If element = "contactdelete" Then
                    ' Collects the key of the contact to remove: the timestamp supplies dateRec
                    ' and qsoTime, and the call supplies callsign.
                    While readX.Read()
                        If readX.IsStartElement Then
                            Select Case readX.Name
                                Case "timestamp"
                                    readX.Read()
                                    recvstr = CleanInvalidXmlChars(readX.Value)
                                    ' The timestamp is read as a date followed by a time. The
                                    ' first 10 characters with dashes removed give an eight-digit
                                    ' date; the last 8 characters with colons removed give a
                                    ' six-digit time, so "13:45:30" becomes "134530". These
                                    ' strings must equal the stored QSO_DATE and TimeON exactly
                                    ' for the delete to find the row.
                                    dateRec = Replace(Microsoft.VisualBasic.Left(recvstr, 10), "-", "")
                                    qsoTime = Replace(Microsoft.VisualBasic.Right(recvstr, 8), ":", "")
                                Case "call"
                                    readX.Read()
                                    recvstr = CleanInvalidXmlChars(readX.Value)
                                    If Len(recvstr) > 0 Then
                                        callsign = recvstr
                                    End If
                            End Select
                        End If
                    End While
                    ' The parse timing is stopped here, before the jump, so the logged figure
                    ' covers only reading this message.
                    JTStopwatch2.Stop()
                    If DebugEnabled Then DebugLog("ImportN1MMUDPString Parse xml (contactdelete)", CStr(JTStopwatch2.Elapsed.TotalMilliseconds) & "ms")
                    ' Jumps to the end of the Using block so the reader is closed before the
                    ' delete runs, and the remaining branch tests are skipped.
                    GoTo DoneParsingXML
                End If

                ' ****************************************************************************************
                '
                ' aStr contains information about contact information for this contact
                '
                ' ****************************************************************************************
                If element = "contactinfo" Then
                    ' Starts an empty record. Each recognised child becomes one AppendField call,
                    ' in the order the elements arrive; children with other names are read past
                    ' and ignored.
                    LogRecord = ""
                    While readX.Read()
                        If readX.IsStartElement Then
                            Select Case readX.Name
                                Case "timestamp"
                                    readX.Read()
                                    recvstr = CleanInvalidXmlChars(readX.Value)
                                    ' The message carries a single timestamp, so the same
                                    ' six-digit time is passed as both TIME_ON and TIME_OFF.
                                    AppendField("QSO_DATE", Replace(Microsoft.VisualBasic.Left(recvstr, 10), "-", ""))
                                    AppendField("TIME_ON", Replace(Microsoft.VisualBasic.Right(recvstr, 8), ":", ""))
                                    AppendField("TIME_OFF", Replace(Microsoft.VisualBasic.Right(recvstr, 8), ":", ""))
                                Case "mycall"
                                    readX.Read()
                                    recvstr = CleanInvalidXmlChars(readX.Value)
                                    If Len(recvstr) > 0 Then
                                        AppendField("OPERATOR", recvstr)
                                    End If
                                Case "txfreq"
                                    readX.Read()
                                    recvstr = CleanInvalidXmlChars(readX.Value)
                                    ' txFreq keeps the raw value, before the zero is appended, for
                                    ' the comparison in the rxfreq case.
                                    txFreq = recvstr
                                    ' Appending "0" multiplies the value by ten before the digits
                                    ' are regrouped. For example, "1420000" becomes "14200000",
                                    ' which has eight characters, so the Case 8 branch builds "14"
                                    ' & thousandSeparator & "200" & decimalSeparator & "000".
                                    recvstr = recvstr & "0"
                                    thestring = recvstr
                                    ' Only lengths 7 to 9 are regrouped with the separators for
                                    ' GetBandForFrequency; any other length is passed through
                                    ' unchanged. If no band comes back, no BAND field is written.
                                    Select Case Len(thestring)
                                        ' With seven characters, for example "3500000" from a raw
                                        ' "350000", the result is "3", separator, "500", decimal
                                        ' separator, "000".
                                        Case 7
                                            thestring = Microsoft.VisualBasic.Left(thestring, 1) & thousandSeparator & Mid(thestring, 2, 3) & decimalSeparator & Microsoft.VisualBasic.Right(thestring, 3)
                                        Case 8
                                            thestring = Microsoft.VisualBasic.Left(thestring, 2) & thousandSeparator & Mid(thestring, 3, 3) & decimalSeparator & Microsoft.VisualBasic.Right(thestring, 3)
                                        Case 9
                                            thestring = Microsoft.VisualBasic.Left(thestring, 3) & thousandSeparator & Mid(thestring, 4, 3) & decimalSeparator & Microsoft.VisualBasic.Right(thestring, 3)
                                    End Select
                                    band = GetBandForFrequency(thestring)
                                    If Len(band) > 0 Then
                                        AppendField("BAND", band)
                                    End If
                                    ' FREQ always uses a plain "." and splits off six digits from
                                    ' the right, whatever separators the band lookup used. So
                                    ' "14200000" gives "14.200000". The result is never empty
                                    ' because it always contains the dot.
                                    freq = Microsoft.VisualBasic.Left(recvstr, Len(recvstr) - 6) & "." & Microsoft.VisualBasic.Right(recvstr, 6)
                                    If Len(freq) > 0 Then
                                        AppendField("FREQ", freq)
                                    End If
                                Case "rxfreq"
                                    readX.Read()
                                    recvstr = CleanInvalidXmlChars(readX.Value)
                                    ' FREQ_RX is written only when the raw receive value differs
                                    ' from the raw transmit value. This relies on txfreq arriving
                                    ' before rxfreq: if rxfreq comes first, txFreq is still empty,
                                    ' so any non-empty receive value is written.
                                    If txFreq <> recvstr Then
                                        recvstr = recvstr & "0"
                                        freqRX = Microsoft.VisualBasic.Left(recvstr, Len(recvstr) - 6) & "." & Microsoft.VisualBasic.Right(recvstr, 6)
                                        If Len(freqRX) > 0 Then
                                            AppendField("FREQ_RX", freqRX)
                                        End If
                                    End If
                                Case "mode"
                                    readX.Read()
                                    recvstr = CleanInvalidXmlChars(readX.Value)
                                    If Len(recvstr) > 0 Then
                                        AppendField("MODE", recvstr)
                                    End If
                                Case "call"
                                    readX.Read()
                                    recvstr = CleanInvalidXmlChars(readX.Value)
                                    If Len(recvstr) > 0 Then
                                        AppendField("CALL", recvstr)
                                    End If
                                    ' contactCall is kept even when empty; the country lookup
                                    ' after the loop runs only if it is non-empty.
                                    contactCall = recvstr
                                Case "wpxprefix"
                                    readX.Read()
                                    recvstr = CleanInvalidXmlChars(readX.Value)
                                    If Len(recvstr) > 0 Then
                                        AppendField("PFX", recvstr)
                                    End If
                                Case "stationprefix"
                                    readX.Read()
                                    recvstr = CleanInvalidXmlChars(readX.Value)
                                    If Len(recvstr) > 0 Then
                                        AppendField("STATION_CALLSIGN", recvstr)
                                    End If
                                Case "continent"
                                    readX.Read()
                                    recvstr = CleanInvalidXmlChars(readX.Value)
                                    If Len(recvstr) > 0 Then
                                        AppendField("CONT", recvstr)
                                    End If
                                Case "contestname"
                                    readX.Read()
                                    recvstr = CleanInvalidXmlChars(readX.Value)
                                    If Len(recvstr) > 0 Then
                                        AppendField("CONTEST_ID", recvstr)
                                    End If
                                Case "snt"
                                    readX.Read()
                                    recvstr = CleanInvalidXmlChars(readX.Value)
                                    ' RstSent is remembered because the section case reads it. The
                                    ' snt element must come before section for that test to see
                                    ' the value.
                                    RstSent = recvstr
                                    If Len(recvstr) > 0 Then
                                        AppendField("RST_SENT", recvstr)
                                    End If
                                Case "sntnr"
                                    readX.Read()
                                    recvstr = CleanInvalidXmlChars(readX.Value)
                                    If Len(recvstr) > 0 Then
                                        AppendField("STX", recvstr)
                                    End If
                                Case "rcv"
                                    readX.Read()
                                    recvstr = CleanInvalidXmlChars(readX.Value)
                                    If Len(recvstr) > 0 Then
                                        AppendField("RST_RCVD", recvstr)
                                    End If
                                Case "rcvnr"
                                    readX.Read()
                                    recvstr = CleanInvalidXmlChars(readX.Value)
                                    ' A received serial number of "0" is treated as absent, so no
                                    ' SRX field is written for it.
                                    If Len(recvstr) > 0 And recvstr <> "0" Then
                                        AppendField("SRX", recvstr)
                                    End If
                                Case "gridsquare"
                                    readX.Read()
                                    recvstr = CleanInvalidXmlChars(readX.Value)
                                    If Len(recvstr) > 0 Then
                                        AppendField("GRIDSQUARE", recvstr)
                                    End If
                                Case "section"
                                    readX.Read()
                                    recvstr = CleanInvalidXmlChars(readX.Value)
                                    ' When the sent report is exactly "NA", the section value is
                                    ' checked against three lists: ARRLSects indices 0 to 84,
                                    ' USStates 0 to 49 and VEProvs 0 to 15. Each list yields at
                                    ' most one field, but a value found in several lists yields
                                    ' one field per list, for example both ARRL_SECT and STATE. A
                                    ' value found in none of them yields nothing. With any other
                                    ' sent report, the section goes to SRX_STRING instead.
                                    If RstSent = "NA" And Len(recvstr) > 0 Then
                                        For itemp = 0 To 84
                                            If recvstr = ARRLSects(itemp) Then
                                                If Len(recvstr) > 0 Then
                                                    AppendField("ARRL_SECT", recvstr)
                                                End If
                                                Exit For
                                            End If
                                        Next
                                        For itemp = 0 To 49
                                            If recvstr = USStates(itemp) Then
                                                If Len(recvstr) > 0 Then
                                                    AppendField("STATE", recvstr)
                                                End If
                                                Exit For
                                            End If
                                        Next
                                        For itemp = 0 To 15
                                            If recvstr = VEProvs(itemp) Then
                                                If Len(recvstr) > 0 Then
                                                    AppendField("VE_PROV", recvstr)
                                                End If
                                                Exit For
                                            End If
                                        Next
                                    Else
                                        If Len(recvstr) > 0 Then
                                            AppendField("SRX_STRING", recvstr)
                                        End If
                                    End If
                                ' This is the comment carried by the message; the note box can add
                                ' a second COMMENT after the loop.
                                Case "comment"
                                    readX.Read()
                                    recvstr = CleanInvalidXmlChars(readX.Value)
                                    If Len(recvstr) > 0 Then
                                        AppendField("COMMENT", recvstr)
                                    End If
                                Case "qth"
                                    readX.Read()
                                    recvstr = CleanInvalidXmlChars(readX.Value)
                                    If Len(recvstr) > 0 Then
                                        AppendField("QTH", recvstr)
                                    End If
                                Case "name"
                                    readX.Read()
                                    recvstr = CleanInvalidXmlChars(readX.Value)
                                    If Len(recvstr) > 0 Then
                                        AppendField("NAME", recvstr)
                                    End If
                                Case "power"
                                    readX.Read()
                                    recvstr = CleanInvalidXmlChars(readX.Value)
                                    If Len(recvstr) > 0 Then
                                        AppendField("TX_PWR", recvstr)
                                    End If
                                Case "zone"
                                    readX.Read()
                                    recvstr = CleanInvalidXmlChars(readX.Value)
                                    If Len(recvstr) > 0 Then
                                        AppendField("CQZ", recvstr)
                                    End If
                                Case "prec"
                                    readX.Read()
                                    recvstr = CleanInvalidXmlChars(readX.Value)
                                    If Len(recvstr) > 0 Then
                                        AppendField("PRECEDENCE", recvstr)
                                    End If
                                Case "ck"
                                    readX.Read()
                                    recvstr = CleanInvalidXmlChars(readX.Value)
                                    ' A check value of "0" is treated as absent, the same way as
                                    ' rcvnr.
                                    If Len(recvstr) > 0 And recvstr <> "0" Then
                                        AppendField("CHECK", recvstr)
                                    End If
                                ' The exchange1, misctext and section cases can all call
                                ' AppendField with SRX_STRING, so one record may receive that
                                ' field name up to three times.
                                Case "exchange1"
                                    readX.Read()
                                    recvstr = CleanInvalidXmlChars(readX.Value)
                                    If Len(recvstr) > 0 Then
                                        AppendField("SRX_STRING", recvstr)
                                    End If
                                Case "misctext"
                                    readX.Read()
                                    recvstr = CleanInvalidXmlChars(readX.Value)
                                    If Len(recvstr) > 0 Then
                                        AppendField("SRX_STRING", recvstr)
                                    End If
                            End Select
                        End If
                    End While
                    ' After all children are read, FindCountry runs on the uppercase contact call,
                    ' and the zone is read from Country.IARUZone straight afterwards. ITUZ is
                    ' written only when that zone is non-empty.
                    If Len(contactCall) > 0 Then
                        FindCountry(UCase(contactCall))

                        ITUZone = Country.IARUZone

                        If Len(ITUZone) > 0 Then
                            AppendField("ITUZ", ITUZone)
                        End If
                    End If

                    ' The form's note text is flattened to one line, with each CRLF turned into a
                    ' comma, and added as another COMMENT. The text box itself is rewritten as
                    ' well, so the flattened text stays on screen.
                    If Len(TXTNote.Text) > 0 Then
                        TXTNote.Text = Replace(TXTNote.Text, vbCrLf, ",")
                        AppendField("COMMENT", TXTNote.Text)
                    End If
                    ' "<EOR>" closes the record. ProcessADIFString receives it only after the
                    ' reader has been disposed.
                    LogRecord = LogRecord & "<EOR>"
                    JTStopwatch2.Stop()
                    If DebugEnabled Then DebugLog("ImportN1MMUDPString Parse xml Finished (contactinfo)", CStr(JTStopwatch2.Elapsed.TotalMilliseconds) & "ms")
                    ' Same jump as in the delete branch: the reader closes before the record is
                    ' stored.
                    GoTo DoneParsingXML
                End If

                ' ****************************************************************************************
                '
                ' aStr contains information about replacing a contact from this log
                '
                ' ****************************************************************************************

                If element = "contactreplace" Then
                    ' The new contact is built the same way as in contactinfo, but this branch has
                    ' no contestname case, so the record carries no CONTEST_ID. The oldtimestamp
                    ' and oldcall elements supply the key of the row to remove.
                    LogRecord = ""
                    While readX.Read()
                        If readX.IsStartElement Then
                            Select Case readX.Name
                                Case "timestamp"
                                    readX.Read()
                                    recvstr = CleanInvalidXmlChars(readX.Value)
                                    AppendField("QSO_DATE", Replace(Microsoft.VisualBasic.Left(recvstr, 10), "-", ""))
                                    AppendField("TIME_ON", Replace(Microsoft.VisualBasic.Right(recvstr, 8), ":", ""))
                                    AppendField("TIME_OFF", Replace(Microsoft.VisualBasic.Right(recvstr, 8), ":", ""))
                                Case "mycall"
                                    readX.Read()
                                    recvstr = CleanInvalidXmlChars(readX.Value)
                                    If Len(recvstr) > 0 Then
                                        AppendField("OPERATOR", recvstr)
                                    End If
                                Case "txfreq"
                                    readX.Read()
                                    recvstr = CleanInvalidXmlChars(readX.Value)
                                    txFreq = recvstr
                                    recvstr = recvstr & "0"
                                    thestring = recvstr
                                    Select Case Len(thestring)
                                        Case 7
                                            thestring = Microsoft.VisualBasic.Left(thestring, 1) & thousandSeparator & Mid(thestring, 2, 3) & decimalSeparator & Microsoft.VisualBasic.Right(thestring, 3)
                                        Case 8
                                            thestring = Microsoft.VisualBasic.Left(thestring, 2) & thousandSeparator & Mid(thestring, 3, 3) & decimalSeparator & Microsoft.VisualBasic.Right(thestring, 3)
                                        Case 9
                                            thestring = Microsoft.VisualBasic.Left(thestring, 3) & thousandSeparator & Mid(thestring, 4, 3) & decimalSeparator & Microsoft.VisualBasic.Right(thestring, 3)
                                    End Select
                                    band = GetBandForFrequency(thestring)
                                    If Len(band) > 0 Then
                                        AppendField("BAND", band)
                                    End If
                                    freq = Microsoft.VisualBasic.Left(recvstr, Len(recvstr) - 6) & "." & Microsoft.VisualBasic.Right(recvstr, 6)
                                    If Len(freq) > 0 Then
                                        AppendField("FREQ", freq)
                                    End If
                                Case "rxfreq"
                                    readX.Read()
                                    recvstr = CleanInvalidXmlChars(readX.Value)
                                    If txFreq <> recvstr Then
                                        recvstr = recvstr & "0"
                                        freqRX = Microsoft.VisualBasic.Left(recvstr, Len(recvstr) - 6) & "." & Microsoft.VisualBasic.Right(recvstr, 6)
                                        If Len(freqRX) > 0 Then
                                            AppendField("FREQ_RX", freqRX)
                                        End If
                                    End If
                                Case "mode"
                                    readX.Read()
                                    recvstr = CleanInvalidXmlChars(readX.Value)
                                    If Len(recvstr) > 0 Then
                                        AppendField("MODE", recvstr)
                                    End If
                                Case "call"
                                    readX.Read()
                                    recvstr = CleanInvalidXmlChars(readX.Value)
                                    If Len(recvstr) > 0 Then
                                        AppendField("CALL", recvstr)
                                    End If
                                    contactCall = recvstr
                                Case "wpxprefix"
                                    readX.Read()
                                    recvstr = CleanInvalidXmlChars(readX.Value)
                                    If Len(recvstr) > 0 Then
                                        AppendField("PFX", recvstr)
                                    End If
                                Case "stationprefix"
                                    readX.Read()
                                    recvstr = CleanInvalidXmlChars(readX.Value)
                                    If Len(recvstr) > 0 Then
                                        AppendField("STATION_CALLSIGN", recvstr)
                                    End If
                                Case "continent"
                                    readX.Read()
                                    recvstr = CleanInvalidXmlChars(readX.Value)
                                    If Len(recvstr) > 0 Then
                                        AppendField("CONT", recvstr)
                                    End If
                                Case "snt"
                                    readX.Read()
                                    recvstr = CleanInvalidXmlChars(readX.Value)
                                    RstSent = recvstr
                                    If Len(recvstr) > 0 Then
                                        AppendField("RST_SENT", recvstr)
                                    End If
                                Case "sntnr"
                                    readX.Read()
                                    recvstr = CleanInvalidXmlChars(readX.Value)
                                    If Len(recvstr) > 0 Then
                                        AppendField("STX", recvstr)
                                    End If
                                Case "rcv"
                                    readX.Read()
                                    recvstr = CleanInvalidXmlChars(readX.Value)
                                    If Len(recvstr) > 0 Then
                                        AppendField("RST_RCVD", recvstr)
                                    End If
                                Case "rcvnr"
                                    readX.Read()
                                    recvstr = CleanInvalidXmlChars(readX.Value)
                                    If Len(recvstr) > 0 And recvstr <> "0" Then
                                        AppendField("SRX", recvstr)
                                    End If
                                Case "gridsquare"
                                    readX.Read()
                                    recvstr = CleanInvalidXmlChars(readX.Value)
                                    If Len(recvstr) > 0 Then
                                        AppendField("GRIDSQUARE", recvstr)
                                    End If
                                Case "section"
                                    readX.Read()
                                    recvstr = CleanInvalidXmlChars(readX.Value)
                                    If RstSent = "NA" And Len(recvstr) > 0 Then
                                        For itemp = 0 To 84
                                            If recvstr = ARRLSects(itemp) Then
                                                If Len(recvstr) > 0 Then
                                                    AppendField("ARRL_SECT", recvstr)
                                                End If
                                                Exit For
                                            End If
                                        Next
                                        For itemp = 0 To 49
                                            If recvstr = USStates(itemp) Then
                                                If Len(recvstr) > 0 Then
                                                    AppendField("STATE", recvstr)
                                                End If
                                                Exit For
                                            End If
                                        Next
                                        For itemp = 0 To 15
                                            If recvstr = VEProvs(itemp) Then
                                                If Len(recvstr) > 0 Then
                                                    AppendField("VE_PROV", recvstr)
                                                End If
                                                Exit For
                                            End If
                                        Next
                                    Else
                                        If Len(recvstr) > 0 Then
                                            AppendField("SRX_STRING", recvstr)
                                        End If
                                    End If
                                Case "comment"
                                    readX.Read()
                                    recvstr = CleanInvalidXmlChars(readX.Value)
                                    If Len(recvstr) > 0 Then
                                        AppendField("COMMENT", recvstr)
                                    End If
                                Case "qth"
                                    readX.Read()
                                    recvstr = CleanInvalidXmlChars(readX.Value)
                                    If Len(recvstr) > 0 Then
                                        AppendField("QTH", recvstr)
                                    End If
                                Case "name"
                                    readX.Read()
                                    recvstr = CleanInvalidXmlChars(readX.Value)
                                    If Len(recvstr) > 0 Then
                                        AppendField("NAME", recvstr)
                                    End If
                                Case "power"
                                    readX.Read()
                                    recvstr = CleanInvalidXmlChars(readX.Value)
                                    If Len(recvstr) > 0 Then
                                        AppendField("TX_PWR", recvstr)
                                    End If
                                Case "zone"
                                    readX.Read()
                                    recvstr = CleanInvalidXmlChars(readX.Value)
                                    If Len(recvstr) > 0 Then
                                        AppendField("CQZ", recvstr)
                                    End If
                                Case "prec"
                                    readX.Read()
                                    recvstr = CleanInvalidXmlChars(readX.Value)
                                    If Len(recvstr) > 0 Then
                                        AppendField("PRECEDENCE", recvstr)
                                    End If
                                Case "ck"
                                    readX.Read()
                                    recvstr = CleanInvalidXmlChars(readX.Value)
                                    If Len(recvstr) > 0 And recvstr <> "0" Then
                                        AppendField("CHECK", recvstr)
                                    End If
                                Case "exchange1"
                                    readX.Read()
                                    recvstr = CleanInvalidXmlChars(readX.Value)
                                    If Len(recvstr) > 0 Then
                                        AppendField("SRX_STRING", recvstr)
                                    End If
                                Case "misctext"
                                    readX.Read()
                                    recvstr = CleanInvalidXmlChars(readX.Value)
                                    If Len(recvstr) > 0 Then
                                        AppendField("SRX_STRING", recvstr)
                                    End If
                                Case "oldtimestamp"
                                    readX.Read()
                                    recvstr = CleanInvalidXmlChars(readX.Value)
                                    ' The old timestamp is split the same way as the delete
                                    ' timestamp, giving the eight-digit date and six-digit time of
                                    ' the row to replace.
                                    dateRec = Replace(Microsoft.VisualBasic.Left(recvstr, 10), "-", "")
                                    qsoTime = Replace(Microsoft.VisualBasic.Right(recvstr, 8), ":", "")
                                Case "oldcall"
                                    readX.Read()
                                    recvstr = CleanInvalidXmlChars(readX.Value)
                                    If Len(recvstr) > 0 Then
                                        ' If oldcall is empty, callsign stays empty, and the
                                        ' delete then matches only rows with an empty OPCall.
                                        callsign = recvstr
                                    End If
                            End Select
                        End If
                    End While
                    If Len(contactCall) > 0 Then
                        FindCountry(UCase(contactCall))

                        ITUZone = Country.IARUZone

                        If Len(ITUZone) > 0 Then
                            AppendField("ITUZ", ITUZone)
                        End If
                    End If

                    If Len(TXTNote.Text) > 0 Then
                        TXTNote.Text = Replace(TXTNote.Text, vbCrLf, ",")
                        AppendField("COMMENT", TXTNote.Text)
                    End If
                    LogRecord = LogRecord & "<EOR>"
                    JTStopwatch2.Stop()
                    If DebugEnabled Then DebugLog("ImportN1MMUDPString Parse xml Finished (contactreplace)", CStr(JTStopwatch2.Elapsed.TotalMilliseconds) & "ms")

                End If

' Both the delete and the contactinfo branches jump to this label, so End Using disposes the
' reader on every path that gets here.
DoneParsingXML:
            End Using

            ' ****************************************************************************************
            '
            ' aStr contains a contact to delete, remove it from the log
            '
            ' ****************************************************************************************
            If element = "contactdelete" Then
                ' connection and command are shared form fields. The connection is opened only
                ' when it is closed, and it is left open afterwards.
                If connection.State = ConnectionState.Closed Then
                    connection.Open()
                End If

                ' dbCommand and sql are form-level fields, so they are overwritten here with this
                ' delete statement.
                dbCommand = "DELETE"
                sql = "DELETE FROM TBLNewLog WHERE OPCall = @OpCall AND TimeON = @TimeON and QSO_DATE = @QSO_DATE"

                ' Because command is shared, its parameters are cleared first; otherwise the
                ' parameters of an earlier statement would still be attached.
                command.Parameters.Clear()
                command.CommandText = sql
                command.Parameters.AddWithValue("@OpCall", callsign)
                command.Parameters.AddWithValue("@TimeON", qsoTime)
                command.Parameters.AddWithValue("@QSO_DATE", dateRec)
                ' ExecuteNonQuery returns the number of rows deleted. Exactly one row logs as
                ' found. Zero rows, or several rows sharing the same call, date and time, log as
                ' not found, even though every matching row has been removed.
                Dim i = command.ExecuteNonQuery()

                If i = 1 Then
                    If DebugEnabled Then DebugLog("ContactReplace - QSO found in Db - Deleted", callsign & " - " & dateRec & " - " & qsoTime)
                Else
                    If DebugEnabled Then DebugLog("ContactReplace - QSO not in Db - No Delete", callsign & " - " & dateRec & " - " & qsoTime)
                End If
            End If
            ' ****************************************************************************************
            '
            ' aStr contains contact information, add it to the log
            '
            ' ****************************************************************************************

            If element = "contactinfo" Then
                ' A new contact goes straight to ProcessADIFString with the finished record.
                ProcessADIFString(LogRecord)
            End If

            ' ****************************************************************************************
            '
            ' aStr contains contact information, replace record in log
            '
            ' ****************************************************************************************

            If element = "contactreplace" Then
                ' The old row is removed by its old call, date and time, and then the new record
                ' is stored. If no old row matched, the new record is still stored, so replacing
                ' an unknown contact behaves like adding one.
                If connection.State = ConnectionState.Closed Then
                    connection.Open()
                End If

                dbCommand = "DELETE"
                sql = "DELETE FROM TBLNewLog WHERE OPCall = @OpCall AND TimeON = @TimeON and QSO_DATE = @QSO_DATE"

                command.Parameters.Clear()
                command.CommandText = sql
                command.Parameters.AddWithValue("@OpCall", callsign)
                command.Parameters.AddWithValue("@TimeON", qsoTime)
                command.Parameters.AddWithValue("@QSO_DATE", dateRec)
                Dim i = command.ExecuteNonQuery()

                If i = 1 Then
                    If DebugEnabled Then DebugLog("ContactReplace - QSO found in Db - Deleted", callsign & " - " & dateRec & " - " & qsoTime)
                Else
                    If DebugEnabled Then DebugLog("ContactReplace - QSO not in Db - No Delete", callsign & " - " & dateRec & " - " & qsoTime)
                End If
                ' Because the store runs after the delete, a new record that keeps the old call,
                ' date and time is not removed by that delete.
                ProcessADIFString(LogRecord)
            End If

        Catch ex As Exception
            ' Any exception, from malformed XML to a database failure, is logged whether or not
            ' DebugEnabled is set, and is then swallowed, so the caller never sees it. Work
            ' finished before the failure, such as a completed delete during a replace, is not
            ' undone.
            DebugLog("ImportN1MMUDPString Error=>", ex.ToString)
        End Try
    End Sub


End Class
