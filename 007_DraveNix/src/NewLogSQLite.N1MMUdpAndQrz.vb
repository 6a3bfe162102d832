' Receives N1MM UDP datagrams, queues incoming message text for one-at-a-time parsing, builds
' ADIF-style field strings and fills code tables, and handles form events for QRZ lookups, mode
' entry and menus. On the UDP path, N1MMUDPTimer calls ConnecttoN1MMUDP, which arms
' N1MMUDPListening; each datagram is decoded as ASCII, handed to ImportN1MMUDPInvoke, and then the
' receive is re-armed. MessagelistWorker and WorkProcesser share MessageList and the Processing
' flag, so a new item starts the drain loop only when the flag is clear. CloseN1MMUDP ends
' listening by closing and clearing N1MMUdpClient, and the callback checks for that.
' RealTimeQRZLookup fills the note, grid, name and bearing fields from a QRZ row, and the mode
' handlers keep ActiveMode and the default reports in step with TXTMODE.
#Region "Imports"

Imports System.Data.SQLite
Imports System.Text
Imports Telerik.WinControls

#End Region 'Imports
Partial Public Class NewLogSQLite
    Inherits System.Windows.Forms.Form

#Region "public varsiables"
#End Region


#Region "Dim MsgObjectPts()"

#End Region

#Region "Controls"
#End Region

#Region "N1MM"

 
#Region "Functions"

    ''' <summary>
    ''' Appends one ADIF-style tag to the shared LogRecord, in the form name, colon, data length,
    ''' then the data and a trailing space. For example, AppendField("CALL", "K1ABC") adds
    ''' "&lt;CALL:5&gt;K1ABC ". The length is the character count of theData, so an empty value
    ''' gives "&lt;NAME:0&gt; ".
    ''' </summary>
    Public Sub AppendField(ByVal FieldName As String, ByVal theData As String)

        ' Only QSO_DATE gets the ":D" type marker, so an eight-character date value is written as
        ' "<QSO_DATE:8:D>" followed by the value.
        If FieldName = "QSO_DATE" Then
            LogRecord = LogRecord + "<" + FieldName + ":" + Format(Len(theData), "") + ":D>" + theData + " "
        Else
            LogRecord = LogRecord + "<" + FieldName + ":" + Format(Len(theData), "") + ">" + theData + " "
        End If
    End Sub


#Region "N1MM UDB"
    Public Sub ConnecttoN1MMUDP()

        ' Setup N1MM UDP connection
        '

        Try
            ' The client is created only while the field is Nothing, so repeated calls reuse the
            ' bound socket. CloseN1MMUDP clears the field, so the next call binds a fresh socket.
            ' Val turns a non-numeric port string into 0.
            If (N1MMUdpClient Is Nothing) Then
                N1MMUdpClient = New Net.Sockets.UdpClient(CInt(Val(N1MMUDPIPPort)))
            End If
            ' Arms the first asynchronous receive. Each later receive is armed by N1MMUDPListening
            ' itself after it processes a datagram.
            N1MMUdpClient.BeginReceive(New AsyncCallback(AddressOf N1MMUDPListening), N1MMUdpClient)

        Catch e As Net.Sockets.SocketException
            ' 10048 is the Winsock address-in-use code, returned when another program already
            ' holds the port. Any other socket error shows its own message, and neither case
            ' retries.
            If e.ErrorCode = 10048 Then
                MsgBox("Receiving UDP Socket " & N1MMUDPIPPort & " is already in use", MsgBoxStyle.Exclamation, "N1MM UDP Socket error")
                Return
            Else
                MsgBox("Receiving UDP Socket " & N1MMUDPIPPort & " could not be opened: " & e.Message, MsgBoxStyle.Exclamation, "N1MM UDP Socket error")
            End If
        End Try

    End Sub
    ''' <summary>
    ''' This is the receive callback for the UdpClient, so it runs on a thread-pool thread, not on
    ''' the form's UI thread.
    ''' </summary>
    Public Sub N1MMUDPListening(state As IAsyncResult)
        Dim MyCall, Band, Mode As String
        Dim udpData As String
        Dim data As Byte() = {}
        Dim ipAddress As System.Net.IPAddress = System.Net.IPAddress.Parse(N1MMUDPIpAdress)
        ' localEP is passed ByRef to EndReceive, which overwrites it with the sender's endpoint.
        ' Only its type matters here. IPAddress.Parse throws if N1MMUDPIpAdress is not a valid
        ' address string.
        Dim localEP As New Net.IPEndPoint(ipAddress, N1MMUDPIPPort)

        ' Once the state changes from Receive, UdpClient has stopped listening.
        MyCall = ""
        Band = ""
        Mode = ""

        ' CloseN1MMUDP sets the field to Nothing, so a callback that arrives after shutdown stops
        ' here instead of touching a closed client.
        If N1MMUdpClient Is Nothing Then Exit Sub
        If N1MMUdpClient.Client Is Nothing Then Exit Sub

        Try
            ' When the client has been closed while a receive is pending, EndReceive throws
            ' ObjectDisposedException. The handler below leaves without re-arming, which ends the
            ' receive chain.
            data = N1MMUdpClient.EndReceive(state, localEP)
        Catch ex As ObjectDisposedException
            ' N1MMUdpClient was closed - shut down
            Exit Sub
        End Try
        ' With ASCII decoding, any byte above 127 becomes "?".
        udpData = System.Text.Encoding.ASCII.GetString(data)
        ImportN1MMUDPInvoke(udpData)

        ' Re-arms only after the import call returns, so datagrams are read one at a time in
        ' arrival order.
        N1MMUdpClient.BeginReceive(New AsyncCallback(AddressOf N1MMUDPListening), N1MMUdpClient)

    End Sub

    ''' <summary>
    ''' Empty strings are dropped. Any other text goes to the end of MessageList, and the drain loop
    ''' starts on the caller's thread unless Processing shows that a loop is already running, in
    ''' which case that loop picks up the new item.
    ''' </summary>
    Public Sub MessagelistWorker(temp As String)
        If temp <> "" Then
            MessageList.Enqueue(temp)
            If DebugEnabled Then DebugLog("Added incoming Data to MessageList- Count= " & MessageList.Count, "")
            ' Pauses after enqueuing and before checking Processing, which gives a running
            ' WorkProcesser time to see the new item before a second loop could start.
            sSleep(50)
            If Processing = True Then

            Else
                WorkProcesser()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Drains MessageList in FIFO order, one string per pass, until the queue is empty, and then
    ''' clears Processing. With an empty queue, the flag is set and cleared straight away.
    ''' </summary>
    Public Sub WorkProcesser()
        Dim tempstring As String = ""
        Processing = True
loopback:
        If DebugEnabled Then DebugLog("Workprocessor -Started Processing", Processing & "   " & MessageList.Count)
        If MessageList.Count > 0 Then

            Debug.Print("belowif")
            tempstring = MessageList.Dequeue
            ' Strips NUL characters from the text before it reaches ImportN1MMUDPString.
            tempstring = Replace(tempstring, Chr(0), "")

            ImportN1MMUDPString(tempstring)
            If MessageList.Count > 0 Then
                If DebugEnabled Then DebugLog("Workprocessor Restarting Deque", MessageList.Count)
                ' Jumps back to dequeue the next item. Items added while ImportN1MMUDPString was
                ' running are handled in this same call.
                GoTo loopback
            End If
        Else

        End If
        Processing = False
        If DebugEnabled Then DebugLog("Workprocessor -Finished Processing=", Processing)
    End Sub

    ''' <summary>
    ''' After Close, any pending receive completes through N1MMUDPListening with
    ''' ObjectDisposedException. Setting the field to Nothing lets ConnecttoN1MMUDP create a new
    ''' client later.
    ''' </summary>
    Public Sub CloseN1MMUDP()
        If N1MMUdpClient IsNot Nothing Then
            N1MMUdpClient.Close()
            N1MMUdpClient = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Fills the shared ARRLSects array by fixed index with section abbreviations in alphabetical
    ''' order. The array must allow index 83, or the last assignments throw.
    ''' </summary>
    Public Sub LoadARRLSects()
        ARRLSects(0) = "AB"
        ARRLSects(1) = "AK"
        ARRLSects(2) = "AL"
        ARRLSects(3) = "AR"
        ARRLSects(4) = "AZ"
        ARRLSects(5) = "BC"
        ARRLSects(6) = "CO"
        ARRLSects(7) = "CT"
        ARRLSects(8) = "DE"
        ARRLSects(9) = "EB"
        ARRLSects(10) = "EMA"
        ARRLSects(11) = "ENY"
        ARRLSects(12) = "EPA"
        ARRLSects(13) = "EWA"
        ARRLSects(14) = "GA"
        ARRLSects(15) = "GTA"
        ARRLSects(16) = "IA"
        ARRLSects(17) = "ID"
        ARRLSects(18) = "IL"
        ARRLSects(19) = "IN"
        ARRLSects(20) = "KS"
        ARRLSects(21) = "KY"
        ARRLSects(22) = "LA"
        ARRLSects(23) = "LAX"
        ARRLSects(24) = "MAR"
        ARRLSects(25) = "MB"
        ARRLSects(26) = "MDC"
        ARRLSects(27) = "ME"
        ARRLSects(28) = "MI"
        ARRLSects(29) = "MN"
        ARRLSects(30) = "MO"
        ARRLSects(31) = "MS"
        ARRLSects(32) = "MT"
        ARRLSects(33) = "NC"
        ARRLSects(34) = "ND"
        ARRLSects(35) = "NE"
        ARRLSects(36) = "NFL"
        ARRLSects(37) = "NH"
        ARRLSects(38) = "NL"
        ARRLSects(39) = "NLI"
        ARRLSects(40) = "NM"
        ARRLSects(41) = "NNJ"
        ARRLSects(42) = "NNY"
        ARRLSects(43) = "NT"
        ARRLSects(44) = "NTX"
        ARRLSects(45) = "NV"
        ARRLSects(46) = "OH"
        ARRLSects(47) = "OK"
        ARRLSects(48) = "ONE"
        ARRLSects(49) = "ONN"
        ARRLSects(50) = "ONS"
        ARRLSects(51) = "OR"
        ARRLSects(52) = "ORG"
        ARRLSects(53) = "PAC"
        ARRLSects(54) = "PR"
        ARRLSects(55) = "QC"
        ARRLSects(56) = "RI"
        ARRLSects(57) = "SB"
        ARRLSects(58) = "SC"
        ARRLSects(59) = "SCV"
        ARRLSects(60) = "SD"
        ARRLSects(61) = "SDG"
        ARRLSects(62) = "SF"
        ARRLSects(63) = "SFL"
        ARRLSects(64) = "SJV"
        ARRLSects(65) = "SK"
        ARRLSects(66) = "SNJ"
        ARRLSects(67) = "STX"
        ARRLSects(68) = "SV"
        ARRLSects(69) = "TN"
        ARRLSects(70) = "UT"
        ARRLSects(71) = "VA"
        ARRLSects(72) = "VI"
        ARRLSects(73) = "VT"
        ARRLSects(74) = "WCF"
        ARRLSects(75) = "WI"
        ARRLSects(76) = "WMA"
        ARRLSects(77) = "WNY"
        ARRLSects(78) = "WPA"
        ARRLSects(79) = "WTX"
        ARRLSects(81) = "WV"
        ARRLSects(82) = "WWA"
        ARRLSects(83) = "WY"
    End Sub
    ''' <summary>
    ''' Fills USStates at indexes 0 to 49 with the 50 state codes, ordered by full state name, which
    ''' is why AK comes after AL.
    ''' </summary>
    Public Sub LoadUSStates()
        USStates(0) = "AL"
        USStates(1) = "AK"
        USStates(2) = "AZ"
        USStates(3) = "AR"
        USStates(4) = "CA"
        USStates(5) = "CO"
        USStates(6) = "CT"
        USStates(7) = "DE"
        USStates(8) = "FL"
        USStates(9) = "GA"
        USStates(10) = "HI"
        USStates(11) = "ID"
        USStates(12) = "IL"
        USStates(13) = "IN"
        USStates(14) = "IA"
        USStates(15) = "KS"
        USStates(16) = "KY"
        USStates(17) = "LA"
        USStates(18) = "ME"
        USStates(19) = "MD"
        USStates(20) = "MA"
        USStates(21) = "MI"
        USStates(22) = "MN"
        USStates(23) = "MS"
        USStates(24) = "MO"
        USStates(25) = "MT"
        USStates(26) = "NE"
        USStates(27) = "NV"
        USStates(28) = "NH"
        USStates(29) = "NJ"
        USStates(30) = "NM"
        USStates(31) = "NY"
        USStates(32) = "NC"
        USStates(33) = "ND"
        USStates(34) = "OH"
        USStates(35) = "OK"
        USStates(36) = "OR"
        USStates(37) = "PA"
        USStates(38) = "RI"
        USStates(39) = "SC"
        USStates(40) = "SD"
        USStates(41) = "TN"
        USStates(42) = "TX"
        USStates(43) = "UT"
        USStates(44) = "VT"
        USStates(45) = "VA"
        USStates(46) = "WA"
        USStates(47) = "WV"
        USStates(48) = "WI"
        USStates(49) = "WY"
    End Sub
    ''' <summary>
    ''' Fills VEProvs at indexes 0 to 15. Some provinces appear under two spellings, such as NT and
    ''' NWT, and PE and PEI.
    ''' </summary>
    Public Sub LoadVEProvs()
        VEProvs(0) = "AB"
        VEProvs(1) = "BC"
        VEProvs(2) = "LB"
        VEProvs(3) = "MB"
        VEProvs(4) = "NB"
        VEProvs(5) = "NF"
        VEProvs(6) = "NS"
        VEProvs(7) = "NT"
        VEProvs(8) = "NWT"
        VEProvs(9) = "NU"
        VEProvs(10) = "ON"
        VEProvs(11) = "PE"
        VEProvs(12) = "PEI"
        VEProvs(13) = "QC"
        VEProvs(14) = "SK"
        VEProvs(15) = "YT"
    End Sub

#End Region '"N1MM UDB"


#End Region 'Functions


#End Region 'N1MM
#Region "Control Events"

    Private Sub N1MMUDPTimer_Tick(sender As System.Object, e As System.EventArgs) Handles N1MMUDPTimer.Tick
        'Sub to Open Port
        ' One-shot: the timer is disabled before the first attempt, whether or not the port opens,
        ' so it does not tick again while an error box is open.
        N1MMUDPTimer.Enabled = False
        ConnecttoN1MMUDP()
    End Sub
    Private Sub mnuColorSetup_Click(sender As Object, e As EventArgs) Handles mnuColorSetup.Click
        ConfigurationsOSH.Show()
    End Sub
    Private Sub QRZToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles QRZToolStripMenuItem.Click
        QRZ.Show()
    End Sub
    Private Sub RealTimeQRZLookup(Callsign As String)
        ' Initialize runs before every lookup. getRTCallsign returns a row, and the name of the
        ' row's table decides what is shown: "Session" holds the error data and "Callsign" holds
        ' the station data.
        Initialize()
        Dim dr As DataRow = getRTCallsign(Callsign)
        Select Case True
            Case dr Is Nothing
                Debug.Print("dr is not here")
            Case dr IsNot Nothing
                Debug.Print("dr is here")
                Select Case dr.Table.TableName
                    Case "Session"
                        xmlSession = QRZField(dr, "Key")
                        XMLError = QRZField(dr, "Error")
                        Dim message As String = QRZField(dr, "Message")
                        ' "Not found:" is reported as a friendly message only when a session key
                        ' came back. Any other non-empty error text is shown as it is, and an
                        ' empty error leaves TXTNote unchanged.
                        If xmlSession <> "" And InStr(XMLError, "Not found:") > 0 Then
                            TXTNote.Text = "Callsign Not found!"
                        ElseIf XMLError <> "" Then
                            TXTNote.Text = XMLError
                        End If
                    Case "Callsign"
                        ' Builds a multi-line note from call, name, address, state, zip and
                        ' country, each line ending in CR LF. Empty fields still add a blank line.
                        TXTNote.Text = UCase(QRZField(dr, "call")) & Chr(13) & Chr(10)

                        If QRZField(dr, "nickname") = "" Then
                            TXTNote.Text += QRZField(dr, "fname") & " " & QRZField(dr, "name") & Chr(13) & Chr(10)
                        Else
                            TXTNote.Text += QRZField(dr, "fname") & " " & Chr(34) & QRZField(dr, "nickname") & Chr(34) & " " & QRZField(dr, "name") & Chr(13) & Chr(10)
                        End If

                        TXTNote.Text += QRZField(dr, "addr1") & Chr(13) & Chr(10)
                        TXTNote.Text += QRZField(dr, "addr2") & Chr(13) & Chr(10)
                        TXTNote.Text += QRZField(dr, "state") & Chr(13) & Chr(10)
                        TXTNote.Text += QRZField(dr, "zip") & Chr(13) & Chr(10)
                        TXTNote.Text += QRZField(dr, "country") & Chr(13) & Chr(10)

                        TXTGRIDSQUARE.Text = QRZField(dr, "grid")

                        ' The operator name is the first word of the nickname when one exists,
                        ' otherwise the first word of the first name.
                        Select Case QRZField(dr, "nickname")
                            Case <> ""
                                TXTOPNAME.Text = FirstToken(QRZField(dr, "nickname"), " ")
                            Case Else
                                TXTOPNAME.Text = FirstToken(QRZField(dr, "fname"), " ")
                        End Select
                        Dim lon As Double = 0
                        Dim lat As Double = 0
                        Dim dxLong As Double = 0
                        Dim dxLat As Double = 0
                        Dim lat1 = QRZField(dr, "lat")
                        Dim long1 = QRZField(dr, "lon")
                        ' Source order for position: the grid square first, then the lat/lon
                        ' fields that contain a dot, then whole-number lat/lon strings, and
                        ' otherwise zeros. In every branch, the longitude sent to LoadDXMap and
                        ' the one kept in HisLongitude have opposite signs.
                        If TXTGRIDSQUARE.Text <> "" Then
                            lat = LatFromGrid(TXTGRIDSQUARE.Text)
                            lon = LongFromGrid(TXTGRIDSQUARE.Text)
                            dxLat = lat
                            dxLong = lon * -1
                        Else
                            If InStr(lat1, ".") <> 0 Or InStr(long1, ".") <> 0 Then
                                ' When both values evaluate to zero, lat and lon stay 0 but still
                                ' flow into the assignments below.
                                If Val(lat1) <> 0 Or Val(long1) <> 0 Then
                                    Dim strArray As String() = Split(lat1, ".")
                                    Dim lt As String = If(strArray.Length > 1, strArray(1), "0")

                                    If Len(lt) > 6 Then lt = Strings.Left(lt, 6)
                                    ' Rejoins the whole and fractional parts with decimalSeparator
                                    ' so that CDbl parses the text under the current culture. For
                                    ' example, "41.7654321" becomes 41, separator, 765432, which
                                    ' is 41.765432. A value with no dot, such as "41", becomes 41
                                    ' with a fraction of "0".
                                    Dim t As String = strArray(0) & decimalSeparator & lt
                                    lat = CDbl(t)

                                    strArray = Split(long1, ".")
                                    lt = If(strArray.Length > 1, strArray(1), "0")
                                    If Len(lt) > 6 Then lt = Strings.Left(lt, 6)
                                    t = strArray(0) & decimalSeparator & lt
                                    lon = CDbl(t)
                                End If
                                dxLat = lat
                                dxLong = lon
                                lon = lon * -1
                            ElseIf lat1 <> "" AndAlso long1 <> "" Then
                                ' Reached when neither string has a dot but both are non-empty, so
                                ' CDbl parses them directly as whole numbers.
                                dxLat = CDbl(lat1)
                                dxLong = CDbl(long1)
                                lat = CDbl(lat1)
                                lon = CDbl(long1) * -1
                            End If
                        End If
                        LoadDXMap(dxLat, dxLong, txtOPCALL.Text)
                        ' HisLatitude and HisLongitude are set before Heading and LPHeading are
                        ' called; both take no arguments.
                        HisLatitude = lat
                        HisLongitude = lon
                        HisHeading = Heading()
                        HisLPHeading = LPHeading()

                        Dim distance = DistanceFrom(MyLatitude, MyLongitude, HisLatitude, HisLongitude)
                        ' MilePerKM converts km to miles, so 1000 km shows as 621mi.
                        ' Chr(176) is the degree sign.
                        lblBearing.Text = "Bearing (SP/LP): " & Format(HisHeading, "0") & Chr(176) & " / " & Format(HisLPHeading, "0") & Chr(176) & "     Distance: " & Format(distance * MilePerKM, "####0") & "mi / " & Format(distance, "####0") & "km "
                        ' The rotator form is optional. When it exists, it receives the call and
                        ' the short-path heading rounded to whole degrees.
                        If RotatorJALNEREL IsNot Nothing Then
                            RotatorJALNEREL.TextBoxcCALL.Text = txtOPCALL.Text
                            RotatorJALNEREL.TextBoxcCALL.Refresh()
                        End If
                        If RotatorJALNEREL IsNot Nothing Then
                            RotatorJALNEREL.TxtGradi.Text = Format(HisHeading, "0")
                            RotatorJALNEREL.TxtGradi.Refresh()
                        End If

                End Select
        End Select

    End Sub

#Region " UDP Stuff"
    ''' <summary>
    ''' Typing "SSB" is replaced by ActiveRadioMode when the radio has reported one, for example
    ''' "USB", so the mapping below sees the sideband.
    ''' </summary>
    Private Sub TXTMODE_TextChanged(sender As System.Object, e As System.EventArgs) Handles TXTMODE.TextChanged
        ActiveMode = TXTMODE.Text
        If ActiveMode = "SSB" Then
            If ActiveRadioMode <> "" Then
                ActiveMode = ActiveRadioMode
            End If
        End If
        ' FilleModeandTextboxes may rewrite TXTMODE.Text. A different value raises this handler
        ' again, for example "CW-R" becomes "CW", and that second pass maps "CW" to itself.
        FilleModeandTextboxes()

    End Sub

    ''' <summary>
    ''' Maps ActiveMode to the displayed mode and the default sent and received reports: 599 for CW
    ''' and digital modes, and 59 for SSB, AM and FM. USB, LSB and SSB all display as "SSB". DIG,
    ''' RTTY and FT4 set only the reports and leave TXTMODE as it is. Unknown modes change nothing.
    ''' </summary>
    Public Sub FilleModeandTextboxes()
        Select Case ActiveMode


            Case "CW", "CW-R"
                TXTMODE.Text = "CW"
                TXTRSTSENT.Text = "599"
                TXTRSTRCVD.Text = "599"
            Case "USB", "LSB", "SSB"
                TXTMODE.Text = "SSB"
                TXTRSTSENT.Text = "59"
                TXTRSTRCVD.Text = "59"
            Case "AM"
                TXTMODE.Text = "AM"
                TXTRSTSENT.Text = "59"
                TXTRSTRCVD.Text = "59"
            Case "FM"
                TXTMODE.Text = "FM"
                TXTRSTSENT.Text = "59"
                TXTRSTRCVD.Text = "59"

            Case "DIG"
                TXTRSTSENT.Text = "599"
                TXTRSTRCVD.Text = "599"
            Case "RTTY"
                TXTRSTSENT.Text = "599"
                TXTRSTRCVD.Text = "599"
            Case "FT8"
                TXTMODE.Text = "FT8"
                TXTRSTSENT.Text = "599"
                TXTRSTRCVD.Text = "599"
            Case "FT4"
                TXTRSTSENT.Text = "599"
                TXTRSTRCVD.Text = "599"
            Case "PSK31"
                TXTMODE.Text = "PSK31"
                TXTRSTSENT.Text = "599"
                TXTRSTRCVD.Text = "599"
            Case "PSK63"
                TXTMODE.Text = "PSK63"
                TXTRSTSENT.Text = "599"
                TXTRSTRCVD.Text = "599"
            Case "PSK125"
                TXTMODE.Text = "PSK125"
                TXTRSTSENT.Text = "599"
                TXTRSTRCVD.Text = "599"
            Case "PSK250"
                TXTMODE.Text = "PSK250"
                TXTRSTSENT.Text = "599"
                TXTRSTRCVD.Text = "599"
            Case "QPSK31"
                TXTMODE.Text = "QPSK31"
                TXTRSTSENT.Text = "599"
                TXTRSTRCVD.Text = "599"
            Case "QPSK63"
                TXTMODE.Text = "QPSK63"
                TXTRSTSENT.Text = "599"
                TXTRSTRCVD.Text = "599"
            Case "QPSK125"
                TXTMODE.Text = "QPSK125"
                TXTRSTSENT.Text = "599"
                TXTRSTRCVD.Text = "599"
            Case "QPSK250"
                TXTMODE.Text = "QPSK250"
                TXTRSTSENT.Text = "599"
                TXTRSTRCVD.Text = "599"
            Case "MFSK4"
                TXTMODE.Text = "MFSK4"
                TXTRSTSENT.Text = "599"
                TXTRSTRCVD.Text = "599"
            Case "MFSK8"
                TXTMODE.Text = "MFSK8"
                TXTRSTSENT.Text = "599"
                TXTRSTRCVD.Text = "599"
            Case "MFSK11"
                TXTMODE.Text = "MFSK11"
                TXTRSTSENT.Text = "599"
                TXTRSTRCVD.Text = "599"
            Case "MFSK16"
                TXTMODE.Text = "MFSK16"
                TXTRSTSENT.Text = "599"
                TXTRSTRCVD.Text = "599"
            Case "MFSK22"
                TXTMODE.Text = "MFSK22"
                TXTRSTSENT.Text = "599"
                TXTRSTRCVD.Text = "599"
            Case "MFSK31"
                TXTMODE.Text = "MFSK31"
                TXTRSTSENT.Text = "599"
                TXTRSTRCVD.Text = "599"
            Case "MFSK32"
                TXTMODE.Text = "MFSK32"
                TXTRSTSENT.Text = "599"
                TXTRSTRCVD.Text = "599"
            Case "MFSK64"
                TXTMODE.Text = "MFSK64"
                TXTRSTSENT.Text = "599"
                TXTRSTRCVD.Text = "599"
            Case Else
                'do nothing
        End Select
    End Sub

#End Region 'UDP Stuff

    ''' <summary>
    ''' The submode becomes ActiveMode only while TXTMODE has text. Here "SSB" is replaced by
    ''' ActiveRadioMode even when ActiveRadioMode is empty, and the mode boxes are not refilled.
    ''' </summary>
    Private Sub TXTSUBMODE_TextChanged(sender As Object, e As EventArgs) Handles TXTSUBMODE.TextChanged
        If TXTMODE.Text <> "" Then

            ActiveMode = TXTSUBMODE.Text
        End If
        If ActiveMode = "SSB" Then
            ActiveMode = ActiveRadioMode
        End If

    End Sub

    Private Sub txtOPCALL_LostFocus(sender As Object, e As EventArgs) Handles txtOPCALL.LostFocus
        If txtOPCALL.Text <> "" Then
            ' The call box's text only gates this call. The arguments are ct.OPCALL and ct.DXCC,
            ' together with the current mode and radio frequency.
            ct.GetWorkedStatus(ct.OPCALL, ct.DXCC, ActiveMode, ActiveRadioFreq)
        End If
    End Sub

#End Region '"Control Events"

#Region "Previous Qso"


    ''' <summary>
    ''' Both order menu items share this handler, and each item's Tag selects the order: 1 is newest
    ''' first and 2 is oldest first. CInt throws if the Tag is not numeric. When the sender is not a
    ''' ToolStripMenuItem, SelectedOrder stays 0, so no check state or setting changes.
    ''' </summary>
    Private Sub mnuPreviousQsosNewestFirst_Click(sender As Object, e As EventArgs) Handles mnuPreviousQsosNewestFirst.Click, mnuPreviousQsosOldestFirst.Click
        Dim menuItem As ToolStripMenuItem
        Dim SelectedOrder As Integer
        If TypeOf sender Is ToolStripMenuItem Then
            menuItem = DirectCast(sender, ToolStripMenuItem)
            SelectedOrder = CInt(menuItem.Tag)
        End If
        Select Case SelectedOrder
            Case 1
                mnuPreviousQsosNewestFirst.Checked = True
                mnuPreviousQsosOldestFirst.Checked = False
                SaveSettings("PreviousQsosOrder", "NewestFirst")

            Case 2
                mnuPreviousQsosNewestFirst.Checked = False
                mnuPreviousQsosOldestFirst.Checked = True
                SaveSettings("PreviousQsosOrder", "OldestFirst")

        End Select
        ' After the order is saved, QsoBefore runs again for the current call, but only when one
        ' has been entered.
        If Len(txtOPCALL.Text) > 0 Then
            QsoBefore(txtOPCALL.Text)
        End If

    End Sub
#End Region '"Previous Qso"

#Region "Debug"

    Private Sub AudioRecorderToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AudioRecorderToolStripMenuItem.Click
        SoundRecorder.Show()

    End Sub


#End Region 'Debug

End Class
