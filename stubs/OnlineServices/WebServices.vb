' HTTP stand-ins, one listener on 127.0.0.1, routed by path:
'   /xml/current/            QRZ XML callbook (login -> session key; lookup from callbook.txt)
'   /api                     QRZ logbook API (STATUS, INSERT; keys from logbooks.txt)
'   /xml.php                 HamQTH XML (login -> session id; lookup from callbook.txt)
'   /lotw/upload             what the tqsl stand-in sends (the signed log)
'   /lotwuser/lotwreport.adi LoTW report of the uploaded QSOs with their confirmations
'   /qslcard/ImportADIF.cfm  eQSL upload;  /qslcard/DownloadInBox.cfm + /qslcard/downloadedfiles/X  eQSL inbox
'   /putlogs.php             Club Log upload;  /getmatches.php  Club Log matches (JSON)
'   anything else            the file of that path under the data folder (update version text, installers,
'                            cty/wl_cty.dat ...), else 404.
' callbook.txt: a header line of field names (call|fname|name|addr1|addr2|state|zip|country|grid|lat|lon|...)
' then one line per station. logbooks.txt: "KEY|CALLSIGN|BOOK NAME" per line (without it any key is taken).
Imports System.Net
Imports System.Security
Imports System.Web

Public Class WebServices
    Private ReadOnly mPort As Integer
    Private ReadOnly mSessions As New Dictionary(Of String, String)   ' key -> user
    Private ReadOnly mQrzBook As New RecordStore("qrzlogbook")
    Private ReadOnly mLotw As New RecordStore("lotw")
    Private ReadOnly mEqsl As New RecordStore("eqsl")
    Private ReadOnly mClublog As New RecordStore("clublog")

    Public Sub New(port As Integer)
        mPort = port
    End Sub

    Public Sub Start()
        Dim l As New HttpListener()
        l.Prefixes.Add("http://127.0.0.1:" & mPort & "/")
        l.Start()
        Dim t As New Threading.Thread(Sub()
                                          Do
                                              Dim ctx As HttpListenerContext = l.GetContext()
                                              Threading.ThreadPool.QueueUserWorkItem(Sub() Handle(ctx))
                                          Loop
                                      End Sub) With {.IsBackground = True}
        t.Start()
    End Sub

    Private Sub Handle(ctx As HttpListenerContext)
        Dim status As Integer = 200, body As String = "", contentType As String = "text/plain"
        Dim bytes() As Byte = Nothing
        Try
            Dim req As HttpListenerRequest = ctx.Request
            Dim p As String = req.Url.AbsolutePath
            Dim q As Dictionary(Of String, String) = Query(req.Url.Query.TrimStart("?"c))
            Dim form As Dictionary(Of String, String) = Nothing, files As Dictionary(Of String, String) = Nothing
            If req.HttpMethod = "POST" Then ReadBody(req, form, files)
            Log(req.HttpMethod & " " & p)
            Select Case p.ToLowerInvariant()
                Case "/xml/current/", "/xml/current" : contentType = "text/xml" : body = QrzXml(q)
                Case "/api" : body = QrzLogbook(form)
                Case "/xml.php" : contentType = "text/xml" : body = HamQth(q)
                Case "/lotw/upload" : body = LotwUpload(q, form)
                Case "/lotwuser/lotwreport.adi" : body = LotwReport(q)
                Case "/qslcard/importadif.cfm" : contentType = "text/html" : body = EqslUpload(form, files)
                Case "/qslcard/downloadinbox.cfm" : contentType = "text/html" : body = EqslInbox(q)
                Case "/putlogs.php" : body = ClublogUpload(form, files, status)
                Case "/getmatches.php" : contentType = "application/json" : body = ClublogMatches(q, status)
                Case Else
                    Dim f As String = Path.Combine(If(p.StartsWith("/qslcard/downloadedfiles/"), StoreDir, DataDir), p.Replace("/qslcard/", "").TrimStart("/"c).Replace("/"c, Path.DirectorySeparatorChar))
                    If File.Exists(f) AndAlso Path.GetFullPath(f).StartsWith(DataDir) Then
                        bytes = File.ReadAllBytes(f) : contentType = "application/octet-stream"
                    Else
                        status = 404 : body = "Not found"
                    End If
            End Select
        Catch ex As Exception
            status = 500 : body = "Error: " & ex.Message
            Log(ex.ToString())
        End Try
        Try
            If bytes Is Nothing Then bytes = Encoding.UTF8.GetBytes(body)
            ctx.Response.StatusCode = status
            ' One request per connection: clients do not reuse a socket the listener has closed.
            ctx.Response.KeepAlive = False
            ctx.Response.ContentType = contentType
            ctx.Response.ContentLength64 = bytes.Length
            ctx.Response.OutputStream.Write(bytes, 0, bytes.Length)
            ctx.Response.Close()
        Catch
        End Try
    End Sub

    ''' <summary>Query or form text: "&amp;" or ";" separated, URL-decoded, keys case-insensitive.</summary>
    Private Shared Function Query(text As String) As Dictionary(Of String, String)
        Dim d As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        For Each part In text.Split({"&"c, ";"c}, StringSplitOptions.RemoveEmptyEntries)
            Dim i As Integer = part.IndexOf("="c)
            Dim k As String = If(i < 0, part, part.Substring(0, i))
            d(HttpUtility.UrlDecode(k)) = If(i < 0, "", HttpUtility.UrlDecode(part.Substring(i + 1)))
        Next
        Return d
    End Function

    ''' <summary>Form fields of a url-encoded or multipart body; files come back as their text.</summary>
    Private Shared Sub ReadBody(req As HttpListenerRequest, ByRef form As Dictionary(Of String, String), ByRef files As Dictionary(Of String, String))
        Dim raw As String
        Using r As New StreamReader(req.InputStream, Encoding.UTF8)
            raw = r.ReadToEnd()
        End Using
        files = New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        Dim ct As String = If(req.ContentType, "")
        If ct.StartsWith("multipart/form-data", StringComparison.OrdinalIgnoreCase) Then
            form = New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
            Dim boundary As String = "--" & ct.Substring(ct.IndexOf("boundary=", StringComparison.OrdinalIgnoreCase) + 9).Trim(""""c)
            For Each part In raw.Split({boundary}, StringSplitOptions.None)
                Dim hdrEnd As Integer = part.IndexOf(vbCrLf & vbCrLf)
                If hdrEnd < 0 Then Continue For
                Dim headers As String = part.Substring(0, hdrEnd)
                Dim value As String = part.Substring(hdrEnd + 4)
                If value.EndsWith(vbCrLf) Then value = value.Substring(0, value.Length - 2)
                Dim m = RegularExpressions.Regex.Match(headers, "name=""?([^"";\r\n]+)""?")
                If Not m.Success Then Continue For
                If headers.Contains("filename=") Then files(m.Groups(1).Value) = value Else form(m.Groups(1).Value) = value
            Next
        Else
            form = Query(raw)
        End If
    End Sub

    Private Shared Function Xml(text As String) As String
        Return SecurityElement.Escape(If(text, ""))
    End Function

    Private Function NewSession(user As String) As String
        Dim key As String = Guid.NewGuid().ToString("N")
        SyncLock mSessions
            mSessions(key) = user
        End SyncLock
        Return key
    End Function

    Private Function SessionUser(key As String) As String
        SyncLock mSessions
            Return If(key IsNot Nothing AndAlso mSessions.ContainsKey(key), mSessions(key), Nothing)
        End SyncLock
    End Function

    ''' <summary>callbook.txt row for a call as field name -> value, or Nothing.</summary>
    Private Shared Function Callbook(dxcall As String) As Dictionary(Of String, String)
        Dim f As String = Path.Combine(DataDir, "callbook.txt")
        If Not File.Exists(f) Then Return Nothing
        Dim lines() As String = File.ReadAllLines(f)
        If lines.Length < 2 Then Return Nothing
        Dim names() As String = lines(0).Split("|"c)
        For Each line In lines.Skip(1)
            Dim v() As String = line.Split("|"c)
            If v(0).Trim().Equals(dxcall.Trim(), StringComparison.OrdinalIgnoreCase) Then
                Dim d As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
                For i As Integer = 0 To names.Length - 1
                    d(names(i).Trim()) = If(i < v.Length, v(i).Trim(), "")
                Next
                Return d
            End If
        Next
        Return Nothing
    End Function

    ' ---- QRZ XML ----
    Private Function QrzXml(q As Dictionary(Of String, String)) As String
        Dim inner As String
        If q.ContainsKey("username") Then
            If CheckLogin(q("username"), If(q.ContainsKey("password"), q("password"), "")) Then
                inner = "<Session><Key>" & NewSession(q("username")) & "</Key><Count>0</Count><SubExp>non-subscriber</SubExp><GMTime>" & Date.UtcNow.ToString("R") & "</GMTime></Session>"
            Else
                inner = "<Session><Error>Username/password incorrect</Error><GMTime>" & Date.UtcNow.ToString("R") & "</GMTime></Session>"
            End If
        ElseIf SessionUser(If(q.ContainsKey("s"), q("s"), Nothing)) Is Nothing Then
            inner = "<Session><Error>Invalid session key</Error><GMTime>" & Date.UtcNow.ToString("R") & "</GMTime></Session>"
        Else
            Dim dxcall As String = If(q.ContainsKey("callsign"), q("callsign"), "")
            Dim row = Callbook(dxcall)
            If row Is Nothing Then
                inner = "<Session><Key>" & q("s") & "</Key><Error>Not found: " & Xml(dxcall.ToUpperInvariant()) & "</Error></Session>"
            Else
                Dim sb As New StringBuilder("<Callsign>")
                For Each kv In row
                    sb.Append("<" & kv.Key & ">" & Xml(kv.Value) & "</" & kv.Key & ">")
                Next
                inner = sb.Append("</Callsign><Session><Key>" & q("s") & "</Key></Session>").ToString()
            End If
        End If
        Return "<?xml version=""1.0"" ?><QRZDatabase version=""1.34"">" & inner & "</QRZDatabase>"
    End Function

    ' ---- QRZ logbook API ----
    Private Function Logbook(key As String) As String()
        Dim f As String = Path.Combine(DataDir, "logbooks.txt")
        If String.IsNullOrEmpty(key) Then Return Nothing
        If Not File.Exists(f) Then Return {key, "", "Logbook"}
        For Each line In File.ReadAllLines(f)
            Dim p() As String = line.Split("|"c)
            If p(0).Trim() = key Then Return {key, If(p.Length > 1, p(1).Trim(), ""), If(p.Length > 2, p(2).Trim(), "")}
        Next
        Return Nothing
    End Function

    Private Function QrzLogbook(form As Dictionary(Of String, String)) As String
        If form Is Nothing Then Return "RESULT=FAIL&REASON=no data"
        Dim book() As String = Logbook(If(form.ContainsKey("KEY"), form("KEY"), ""))
        If book Is Nothing Then Return "RESULT=AUTH&REASON=invalid api key"
        Dim action As String = If(form.ContainsKey("ACTION"), form("ACTION").ToUpperInvariant(), "")
        Dim mine = mQrzBook.All().Where(Function(r) r("APP_QRZLOG_KEY") = book(0)).ToList()
        Select Case action
            Case "STATUS"
                Dim dates = mine.Select(Function(r) r("QSO_DATE")).Where(Function(d) d <> "").OrderBy(Function(d) d).ToList()
                Return "RESULT=OK&ACTION=STATUS&BOOKID=" & Math.Abs(book(0).GetHashCode() Mod 100000) & "&CALLSIGN=" & book(1) & "&OWNER=" & book(1) &
                    "&BOOK_NAME=" & book(2) & "&COUNT=" & mine.Count & "&CONFIRMED=0&DXCC_COUNT=" & mine.Select(Function(r) r("DXCC")).Where(Function(d) d <> "").Distinct().Count() &
                    "&START_DATE=" & If(dates.Count > 0, dates.First(), "") & "&END_DATE=" & If(dates.Count > 0, dates.Last(), "")
            Case "INSERT"
                Dim recs = AdifRecord.Parse(If(form.ContainsKey("ADIF"), form("ADIF"), ""))
                If recs.Count = 0 Then Return "RESULT=FAIL&REASON=missing <EOR> or no ADIF fields"
                Dim r As AdifRecord = recs(0)
                For Each need In {"CALL", "QSO_DATE", "TIME_ON", "BAND", "MODE"}
                    If r(need) = "" Then Return "RESULT=FAIL&REASON=missing " & need & "&EXTENDED="
                Next
                If mine.Any(Function(o) o.SameQso(r)) Then Return "RESULT=FAIL&REASON=Unable to add QSO to database: duplicate&EXTENDED="
                r("APP_QRZLOG_KEY") = book(0)
                mQrzBook.Add(r)
                Return "RESULT=OK&LOGID=" & (mine.Count + 1) & "&COUNT=1"
            Case Else
                Return "RESULT=FAIL&REASON=invalid action"
        End Select
    End Function

    ' ---- HamQTH ----
    Private Function HamQth(q As Dictionary(Of String, String)) As String
        Dim inner As String
        If q.ContainsKey("u") Then
            If CheckLogin(q("u"), If(q.ContainsKey("p"), q("p"), "")) Then
                inner = "<session><session_id>" & NewSession(q("u")) & "</session_id></session>"
            Else
                inner = "<session><error>Wrong user name or password</error></session>"
            End If
        ElseIf SessionUser(If(q.ContainsKey("id"), q("id"), Nothing)) Is Nothing Then
            inner = "<session><error>Session does not exist or expired</error></session>"
        Else
            Dim row = Callbook(If(q.ContainsKey("callsign"), q("callsign"), ""))
            If row Is Nothing Then
                inner = "<session><error>Callsign not found</error></session>"
            Else
                Dim g = Function(k As String) If(row.ContainsKey(k), Xml(row(k)), "")
                inner = "<search><callsign>" & g("call").ToLowerInvariant() & "</callsign><nick>" & g("nickname") & "</nick><adr_name>" & Trim(g("fname") & " " & g("name")) &
                    "</adr_name><adr_street1>" & g("addr1") & "</adr_street1><adr_city>" & g("addr2") & "</adr_city><us_state>" & g("state") & "</us_state><adr_zip>" & g("zip") &
                    "</adr_zip><country>" & g("country") & "</country><grid>" & g("grid") & "</grid><latitude>" & g("lat") & "</latitude><longitude>" & g("lon") & "</longitude></search>"
            End If
        End If
        Return "<?xml version=""1.0""?><HamQTH version=""2.7"" xmlns=""https://www.hamqth.com"">" & inner & "</HamQTH>"
    End Function

    ' ---- LoTW ----
    Private Function LotwUpload(q As Dictionary(Of String, String), form As Dictionary(Of String, String)) As String
        ' The tqsl stand-in posts the log as form field "log" with the station location's call in "owncall".
        Dim owncall As String = If(form IsNot Nothing AndAlso form.ContainsKey("owncall"), form("owncall"), "").ToUpperInvariant()
        Dim recs = AdifRecord.Parse(If(form IsNot Nothing AndAlso form.ContainsKey("log"), form("log"), ""))
        Dim stored = mLotw.All()
        Dim added As Integer = 0, dupes As Integer = 0
        For Each r In recs
            r("STATION_CALLSIGN") = owncall
            If stored.Any(Function(o) o("STATION_CALLSIGN") = owncall AndAlso o.SameQso(r)) Then dupes += 1 : Continue For
            r("APP_LOTW_RXQSO") = Date.UtcNow.ToString("yyyy-MM-dd HH:mm:ss")
            mLotw.Add(r) : stored.Add(r) : added += 1
        Next
        Return "Log accepted for " & owncall & ": " & added & " QSOs added, " & dupes & " duplicates"
    End Function

    Private Function LotwReport(q As Dictionary(Of String, String)) As String
        If Not CheckLogin(If(q.ContainsKey("login"), q("login"), ""), If(q.ContainsKey("password"), q("password"), "")) Then
            Return "<HTML><BODY>Username/password incorrect</BODY></HTML>"
        End If
        Dim owncall As String = If(q.ContainsKey("qso_owncall"), q("qso_owncall"), "").ToUpperInvariant()
        Dim since As String = If(q.ContainsKey("qso_qslsince"), q("qso_qslsince"), "")
        ' Every QSO the LoTW stand-in was sent counts as confirmed on the day it arrived.
        Dim recs = mLotw.All().Where(Function(r) (owncall = "" OrElse r("STATION_CALLSIGN") = owncall) AndAlso
                                          (since = "" OrElse String.CompareOrdinal(Left(r("APP_LOTW_RXQSO"), 10), since) >= 0)).ToList()
        Dim sb As New StringBuilder()
        sb.Append("ARRL Logbook of the World Status Report (stand-in)" & vbLf & "Generated at " & Date.UtcNow.ToString("yyyy-MM-dd HH:mm:ss") & vbLf & "<PROGRAMID:4>LoTW" & vbLf)
        sb.Append("<APP_LoTW_NUMREC:" & recs.Count.ToString().Length & ">" & recs.Count & vbLf & vbLf & "<eoh>" & vbLf)
        For Each r In recs
            Dim rx As String = r("APP_LOTW_RXQSO")
            Dim t As String = r("TIME_ON").PadRight(6, "0"c)
            Dim stamp As String = r("QSO_DATE").Substring(0, 4) & "-" & r("QSO_DATE").Substring(4, 2) & "-" & r("QSO_DATE").Substring(6, 2) & "T" & t.Substring(0, 2) & ":" & t.Substring(2, 2) & ":" & t.Substring(4, 2) & "Z"
            For Each line In {AdifRecord.Field("APP_LoTW_OWNCALL", r("STATION_CALLSIGN")), AdifRecord.Field("STATION_CALLSIGN", r("STATION_CALLSIGN")),
                              AdifRecord.Field("CALL", r("CALL")), AdifRecord.Field("BAND", r("BAND")), AdifRecord.Field("FREQ", r("FREQ")),
                              AdifRecord.Field("MODE", r("MODE")), AdifRecord.Field("APP_LoTW_MODEGROUP", ModeGroup(r("MODE"))),
                              AdifRecord.Field("QSO_DATE", r("QSO_DATE")), AdifRecord.Field("TIME_ON", t),
                              AdifRecord.Field("APP_LoTW_QSO_TIMESTAMP", stamp) & " // QSO Date & Time; ISO-8601",
                              AdifRecord.Field("APP_LoTW_RXQSO", rx) & " // QSO record inserted/modified at LoTW",
                              AdifRecord.Field("QSL_RCVD", "Y"), AdifRecord.Field("QSLRDATE", Left(rx, 10).Replace("-", ""))}
                sb.Append(line & vbLf)
            Next
            If r("SUBMODE") <> "" Then sb.Append(AdifRecord.Field("SUBMODE", r("SUBMODE")) & vbLf)
            If r("DXCC") <> "" Then sb.Append(AdifRecord.Field("DXCC", r("DXCC")) & vbLf)
            If r("GRIDSQUARE") <> "" Then sb.Append(AdifRecord.Field("GRIDSQUARE", r("GRIDSQUARE")) & vbLf)
            sb.Append("<eor>" & vbLf & vbLf)
        Next
        Return sb.Append("<APP_LoTW_EOF>" & vbLf & vbLf).ToString()
    End Function

    Private Shared Function ModeGroup(mode As String) As String
        Select Case mode.ToUpperInvariant()
            Case "CW" : Return "CW"
            Case "SSB", "AM", "FM", "USB", "LSB" : Return "PHONE"
            Case Else : Return "DATA"
        End Select
    End Function

    ' ---- eQSL ----
    Private Function EqslUpload(form As Dictionary(Of String, String), files As Dictionary(Of String, String)) As String
        Dim user As String = If(form IsNot Nothing AndAlso form.ContainsKey("EQSL_USER"), form("EQSL_USER"), "")
        If Not CheckLogin(user, If(form.ContainsKey("EQSL_PSWD"), form("EQSL_PSWD"), "")) Then
            Return "<HTML><BODY><CENTER>Error: No such Username/Password found</CENTER></BODY></HTML>"
        End If
        Dim text As String = If(files.ContainsKey("Filename"), files("Filename"), "")
        Dim recs = AdifRecord.Parse(text)
        Dim stored = mEqsl.All().Where(Function(o) o("APP_EQSL_USER").Equals(user, StringComparison.OrdinalIgnoreCase)).ToList()
        Dim added As Integer = 0
        Dim warn As New StringBuilder()
        For Each r In recs
            If stored.Any(Function(o) o.SameQso(r)) Then
                warn.Append("Warning: Bad record: Duplicate " & r("CALL") & " " & r("QSO_DATE") & " " & r("TIME_ON") & "<BR>")
                Continue For
            End If
            r("APP_EQSL_USER") = user
            r("APP_EQSL_RCVD") = Date.UtcNow.ToString("yyyyMMdd")
            mEqsl.Add(r) : stored.Add(r) : added += 1
        Next
        Return "<HTML><BODY><CENTER>Received " & Encoding.UTF8.GetByteCount(text) & " bytes<BR>Result: " & added & " out of " & recs.Count & " records added<BR>" & warn.ToString() & "</CENTER></BODY></HTML>"
    End Function

    Private Function EqslInbox(q As Dictionary(Of String, String)) As String
        Dim user As String = If(q.ContainsKey("UserName"), q("UserName"), "")
        If Not CheckLogin(user, If(q.ContainsKey("Password"), q("Password"), "")) Then
            Return "<HTML><BODY>Error: No such Username/Password found</BODY></HTML>"
        End If
        Dim since As String = If(q.ContainsKey("RcvdSince"), q("RcvdSince"), "")
        Dim nick As String = If(q.ContainsKey("QTHNickname"), q("QTHNickname"), "")
        ' The inbox holds a confirmation for every QSO the user uploaded, dated the day it arrived.
        Dim recs = mEqsl.All().Where(Function(r) r("APP_EQSL_USER").Equals(user, StringComparison.OrdinalIgnoreCase) AndAlso
                                          (since = "" OrElse String.CompareOrdinal(r("APP_EQSL_RCVD"), since) >= 0) AndAlso
                                          (nick = "" OrElse r("APP_EQSL_QTH_NICKNAME") = "" OrElse r("APP_EQSL_QTH_NICKNAME") = nick)).ToList()
        If recs.Count = 0 Then Return "<HTML><BODY><H3>You have no log entries</H3></BODY></HTML>"
        Dim name As String = "downloadedfiles/" & user.ToLowerInvariant() & Date.UtcNow.ToString("yyyyMMddHHmmss") & ".adi"
        Dim sb As New StringBuilder("Generated by the eQSL stand-in" & vbCrLf & "<PROGRAMID:5>eQSL " & vbCrLf & "<EOH>" & vbCrLf)
        For Each r In recs
            Dim o As New AdifRecord
            For Each tag In {"CALL", "QSO_DATE", "TIME_ON", "BAND", "MODE", "SUBMODE", "RST_SENT", "CONTEST_ID", "GRIDSQUARE"}
                If r(tag) <> "" Then o(tag) = r(tag)
            Next
            o("QSL_SENT") = "Y"
            o("QSLMSG") = "TNX QSO 73 de " & r("CALL")
            sb.Append(o.ToLine() & vbCrLf)
        Next
        Dim f As String = Path.Combine(StoreDir, name.Replace("/"c, Path.DirectorySeparatorChar))
        Directory.CreateDirectory(Path.GetDirectoryName(f))
        File.WriteAllText(f, sb.ToString())
        Return "<HTML><BODY>Your ADIF log file has been built: " & recs.Count & " records<BR><UL><LI><A HREF=""" & name & """>.ADI file</A></UL></BODY></HTML>"
    End Function

    ' ---- Club Log ----
    Private Function ClublogUpload(form As Dictionary(Of String, String), files As Dictionary(Of String, String), ByRef status As Integer) As String
        If form Is Nothing OrElse Not CheckLogin(If(form.ContainsKey("email"), form("email"), ""), If(form.ContainsKey("password"), form("password"), "")) Then
            status = 403 : Return "Login rejected"
        End If
        Dim owncall As String = If(form.ContainsKey("callsign"), form("callsign"), "").ToUpperInvariant()
        Dim recs = AdifRecord.Parse(If(files.ContainsKey("file"), files("file"), ""))
        Dim stored = mClublog.All().Where(Function(o) o("APP_CLUBLOG_OWNCALL") = owncall).ToList()
        Dim added As Integer = 0
        For Each r In recs
            If stored.Any(Function(o) o.SameQso(r)) Then Continue For
            r("APP_CLUBLOG_OWNCALL") = owncall
            mClublog.Add(r) : stored.Add(r) : added += 1
        Next
        Return "OK: " & added & " of " & recs.Count & " QSOs added for " & owncall
    End Function

    Private Function ClublogMatches(q As Dictionary(Of String, String), ByRef status As Integer) As String
        If Not CheckLogin(If(q.ContainsKey("email"), q("email"), ""), If(q.ContainsKey("password"), q("password"), "")) Then
            status = 403 : Return "Login rejected"
        End If
        Dim owncall As String = If(q.ContainsKey("callsign"), q("callsign"), "").ToUpperInvariant()
        ' The matches are the uploaded QSOs: [call, dxcc, "yyyy-MM-dd HH:mm:ss", band in metres, mode].
        Dim items = mClublog.All().Where(Function(r) r("APP_CLUBLOG_OWNCALL") = owncall).Select(Function(r)
                Dim d As String = r("QSO_DATE"), t As String = r("TIME_ON").PadRight(6, "0"c)
                Return "[""" & r("CALL") & """," & If(r("DXCC") = "", "0", r("DXCC")) & ",""" & d.Substring(0, 4) & "-" & d.Substring(4, 2) & "-" & d.Substring(6, 2) & " " &
                    t.Substring(0, 2) & ":" & t.Substring(2, 2) & ":" & t.Substring(4, 2) & """," & r("BAND").ToUpperInvariant().Replace("M", "") & ",""" & r("MODE") & """]"
            End Function)
        Return "[" & String.Join(",", items) & "]"
    End Function
End Class
