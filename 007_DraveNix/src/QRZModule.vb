' Looks up amateur callsigns against the QRZ XML data service and shows or returns the result, and
' also counts records in a log file and appends upload results to a text file. Before any lookup,
' doLogin builds a login URL and obtains a session key, and Initialize does this at start-up when
' credentials are stored. getCallsign and getRTCallsign fill placeholders in a base URL. callQRZ
' or callQRZRT then loads the response into the shared dataset QRZData and updates xmlSession and
' isOnline. When the key is missing or expired, they log in again and retry through QRZLookupcall.
' WriteBox copies the callsign row onto the QRZ form, while callQRZRT hands the row back to its
' caller instead.
Option Strict OFF
Imports System
Imports System.Text
Imports System.Data
Imports System.IO
Imports System.Windows.Forms
Imports System.Data.OleDb
Imports System.Text.RegularExpressions
Imports System.Linq
Imports System.Net
Imports System.Xml


Module QRZModule

    Public QRZLogLogs(10, 3) As String
    Public NumQRZLogbookRecords As Long
    Dim wc As Net.WebClient
    Dim strm As System.IO.Stream
    Dim strm2 As System.IO.Stream
    Public QRZActiveLogbookName As String = ""
    Public QRZActiveLogbookID As String = ""
    Public QRZActiveLogbookKey As String = ""
    Public Uploading As Boolean = False
    Public QRZLogbookFilename As String = ""
    Public QRZNormalUploadSelected As Boolean = False
    Public ErrorTrap As Boolean = False
    Public FoundLoginPage As Boolean = False

    ''' <summary>
    ''' Reads the whole file into memory and counts the regex matches, one per record. For example,
    ''' "&lt;CALL:4&gt;W1AW&lt;BAND:3&gt;20m&lt;EOR&gt;" counts 1, and lower-case tags also count
    ''' because of IgnoreCase. A record with two &lt;CALL tags still counts once, since matches do
    ''' not overlap. On any error it shows a message and returns Nothing, which a Long result turns
    ''' into 0.
    ''' </summary>
    Public Function CountnumRecordsinFile(filename As String) As Long
        Try

            Dim numRecords As Long = 0
            If DebugEnabled Then DebugLog("CountnumRecordsinFile Start-True", filename)

            Dim fileContents As String = File.ReadAllText(filename)

            ' With Singleline, '.' also matches a newline, so a record counts even when its <CALL
            ' tag and the next <EOR> are on different lines. The lookahead starts each match at
            ' <CALL, and the lazy '.+?' ends it at the first <EOR> after that.
            Dim xMatches As MatchCollection = Regex.Matches(fileContents, "(?=<CALL).+?(<EOR>)", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
            CountnumRecordsinFile = xMatches.Count

            If DebugEnabled Then DebugLog("CountnumRecordsinFile Finish Records processed ", Str(CountnumRecordsinFile))
            numRecords = CountnumRecordsinFile
        Catch ex As Exception
            MsgBox("Error- qrz.CountnumRecordsinFile" & vbCrLf & ex.Message & vbCrLf & ex.StackTrace.ToString)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Appends one block to Results.txt in the application folder. ASCII encoding turns non-ASCII
    ''' characters into '?'. With Command True the header names only the service; with False it is a
    ''' real-time upload header that includes the callsign. The empty Catch means a failed write is
    ''' silent.
    ''' </summary>
    Public Sub OutputResults(ByVal results As String, ByVal Service As String, ByVal Uploadcall As String, Optional Command As Boolean = False)

        Dim AppendFile As Boolean = True

        Dim filename As String = Application.StartupPath & "\" & "Results.txt"
        Try
            Select Case Command

                Case True

                    Dim objWriter As New System.IO.StreamWriter(filename, AppendFile, System.Text.Encoding.ASCII)

                    objWriter.WriteLine(String.Format("{0} ------ {1}  Upload/Status Results" & vbCr & "{2}" & vbCr & "-----", DateTime.Now.ToString, Service, results))

                    objWriter.Close()

                Case False

                    Dim objWriter As New System.IO.StreamWriter(filename, AppendFile, System.Text.Encoding.ASCII)

                    objWriter.WriteLine(String.Format("{0} ------ {1} Real Time Upload - Callsign - {2}" & vbCr & " {3} " & vbCr & "-----", DateTime.Now.ToString, Service, Uploadcall, results))

                    objWriter.Close()

            End Select

        Catch
        End Try

    End Sub


    ''' <summary>
    ''' Returns "" when the row's table has no such column. This matters because InferSchema creates
    ''' columns only for elements present in the response, so optional fields can be read without
    ''' checking the schema first.
    ''' </summary>
    Public Function QRZField(ByRef dr As DataRow, ByVal field As String) As String
        If dr.Table.Columns.Contains(field) Then
            Return dr(field).ToString
        Else
            Return ""
        End If
    End Function

    ' High QRZ variables
    Private QRZData As New DataSet("QData")
    ''' <summary>
    ''' Filled by Initialize from settings and substituted into the login URL by doLogin.
    ''' </summary>
    Public QRZUsername As String = "", QRZPassword As String = ""
    ''' <summary>
    ''' In each base URL, xxxxx and yyyyy are placeholders replaced with Replace before the request;
    ''' the host part may also be swapped for ServiceBaseURL's result.
    ''' </summary>
    Public QRZXMLBaseCallsignURL As String = "https://xmldata.qrz.com/xml/current/?s=xxxxx;callsign=yyyyy"
    Public QRZXMLBaseBioURL As String = "https://xmldata.qrz.com/xml/current/?s=xxxxx;html=yyyyy"
    Public QRZXMLBaseLoginURL As String = "https://xmldata.qrz.com/xml/current/?username=xxxxx;password=yyyyy"
    Public SetupOpen As Boolean = False

    ''' <summary>
    ''' Base address of an online service: Settings.ini key &lt;Service&gt;BaseURL, else the service's own
    ''' address. A run points it at the local stand-in servers (http://127.0.0.1:port).
    ''' </summary>
    Public Function ServiceBaseURL(ByVal Service As String, ByVal DefaultURL As String) As String
        ' TrimEnd removes a trailing '/' from a configured value, so that putting it in place of
        ' the host does not produce a double slash before the path.
        Return GetSettings(Service & "BaseURL", DefaultURL).TrimEnd("/"c)
    End Function
    ''' <summary>
    ''' xmlSession holds the current session key, and isOnline is True only while the last response
    ''' carried a non-empty key.
    ''' </summary>
    Public CacheCall As String = "", xmlSession As String = "", isOnline As Boolean = False, xmlError As String = "", xmlMessage As String = ""
    Public QRZLookupcall As String = ""
    Public EnableQRZLogbook As Boolean = False
    ''' <summary>
    ''' Sends one request and applies the response to the QRZ form. This can be a login or a lookup,
    ''' and the Session element is handled the same way for both.
    ''' </summary>
    Sub callQRZ(url As String)
        Try
            ' Clear drops the previous rows but keeps the tables already inferred, so the Rows(0)
            ' reads below see only this response.
            QRZData.Clear()
            Using client As New WebClient()
                Using stream As Stream = client.OpenRead(url)
                    ' InferSchema builds tables from element names, such as QRZDatabase, Session
                    ' and Callsign, and links each to its parent.
                    QRZData.ReadXml(stream, XmlReadMode.InferSchema)
                    Dim test As [String] = QRZData.GetXml()
                    If DebugEnabled Then DebugLog("XML Returned -->" & vbCr, test)
                End Using
            End Using
            If Not (QRZData.Tables.Contains("QRZDatabase")) Then
                MessageBox.Show("Error: failed to receive QRZDatabase object", "XML Server Error")
                Exit Sub
            End If
            Application.DoEvents()

            QRZ.LXMLError.Visible = False


            ' Rows(0) throws when a table has no rows, and the Catch shows that as an "XML Error"
            ' box. Only the Session row is used from here on.
            Dim r As Data.DataRow = QRZData.Tables("QRZDatabase").Rows(0)
            r = QRZData.Tables("Session").Rows(0)
            If DebugEnabled Then DebugLog("QRZField for Key FromDownload  -->", QRZField(r, "Key"))
            xmlSession = QRZField(r, "Key")
            QRZ.LSessionkey.Text = xmlSession

            If DebugEnabled Then DebugLog("XMLSessionFromDownload  -->", xmlSession)
            SaveSettings("QRZXMLSessionKey", xmlSession)
            SaveSettings("QRZXMLSessionTime", Now())

            ' Online state comes only from the key being present, so a failed login that returns
            ' no Key sets isOnline to False.
            If xmlSession.Length > 0 Then isOnline = True Else isOnline = False

            If DebugEnabled Then DebugLog("XMLSession Update  -->", xmlSession & "     isonline= " & Str(isOnline))

            xmlError = QRZField(r, "Error")
            QRZ.LXMLMessage.Text = QRZField(r, "Message")
            QRZ.LSubExp.Text = QRZField(r, "SubExp")

            ' For "Not found:" while the session is live, the display is cleared and marked. When
            ' the key is empty and the error is a timeout or invalid key, it logs in and repeats
            ' the lookup for QRZLookupcall. For example, an expired key gives Error "Session
            ' Timeout" with no Key, so xmlSession is "" and doLogin runs; if that returns a key,
            ' getCallsign runs again. Any other error text is shown as-is.
            If Len(xmlError) > 0 Then
                QRZ.LXMLError.Visible = True
                QRZ.Label36.Visible = True
                QRZ.LXMLError.Text = xmlError
                If xmlSession <> "" And InStr(xmlError, "Not found:") > 0 Then
                    clearGroup()
                    QRZ.Lcall.Text = QRZLookupcall
                    QRZ.Lfullname.Text = "Not found in DataBase!"
                    Exit Sub
                ElseIf xmlSession = "" And InStr(xmlError, "Session Timeout") > 0 Then
                    doLogin()
                    If isOnline Then getCallsign(QRZLookupcall)
                ElseIf xmlSession = "" And InStr(xmlError, "Invalid session key") > 0 Then
                    doLogin()
                    If isOnline Then getCallsign(QRZLookupcall)
                Else
                    MsgBox("QRZ has returned the following Error Message." & vbCrLf & xmlError, MsgBoxStyle.Critical, "Error Message")
                End If
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "XML Error")
        End Try
    End Sub
    ''' <summary>
    ''' Blanks only controls tagged "x" in the three group boxes, so caption labels keep their text.
    ''' Under Option Strict Off, an untagged control's Nothing compares as "" and is skipped.
    ''' </summary>
    Private Sub clearGroup()
        For Each C2 As Control In QRZ.GroupBox6.Controls
            If C2.Tag = "x" Then
                C2.Text = ""
            End If
        Next
        For Each C2 As Control In QRZ.GroupBox7.Controls
            If C2.Tag = "x" Then
                C2.Text = ""
            End If
        Next
        For Each C2 As Control In QRZ.GroupBox8.Controls
            If C2.Tag = "x" Then
                C2.Text = ""
            End If
        Next
        QRZ.Refresh()
    End Sub

    ''' <summary>
    ''' Copies the first Callsign row onto the form and returns silently when there is no such row.
    ''' </summary>
    Private Sub WriteBox()
        Dim flg As String = ""
        Dim fld As String = ""
        Dim buffer As String = ""
        Dim lbuffer As String = ""

        If Not (QRZData.Tables.Contains("Callsign")) Then Exit Sub
        If QRZData.Tables("Callsign").Rows.Count = 0 Then Exit Sub

        Application.DoEvents()
        Dim r As Data.DataRow = QRZData.Tables("Callsign").Rows(0)

        ' qsl status change
        flg = QRZField(r, "mqsl")
        ' Maps the flag so that "1" becomes "Y" and "0" becomes "N"; any other value, including a
        ' missing column (""), shows blank. The same rule repeats for lotw and eqsl.
        If flg <> "1" And flg <> "0" Then
            fld = ""
        Else
            If flg = "1" Then fld = "Y"
            If flg = "0" Then fld = "N"
        End If
        QRZ.Lmqsl.Text = fld

        ' qsl status change
        flg = QRZField(r, "lotw")
        If flg <> "1" And flg <> "0" Then
            fld = ""
        Else
            If flg = "1" Then fld = "Y"
            If flg = "0" Then fld = "N"
        End If
        QRZ.Llotw.Text = fld

        ' qsl status change
        flg = QRZField(r, "eqsl")
        If flg <> "1" And flg <> "0" Then
            fld = ""
        Else
            If flg = "1" Then fld = "Y"
            If flg = "0" Then fld = "N"
        End If
        QRZ.Leqsl.Text = fld

        QRZ.Lcall.Text = UCase(QRZField(r, "call"))

        ' When fname is absent the result starts with a space, because the pieces are joined
        ' unconditionally.
        QRZ.Lfullname.Text = QRZField(r, "fname") & " " & QRZField(r, "name")
        If Len(QRZField(r, "nickname")) > 0 Then
            QRZ.NickName.Text = ""
            ' The nickname is shown wrapped in double quotes.
            QRZ.NickName.Text = ControlChars.Quote & QRZField(r, "nickname") & ControlChars.Quote
        Else
            QRZ.NickName.Text = ""
        End If
        QRZ.Laddr1.Text = QRZField(r, "addr1")
        ' Empty state or zip parts leave extra spaces between the pieces.
        QRZ.Laddr2.Text = QRZField(r, "addr2") & " " & QRZField(r, "state") & " " & QRZField(r, "zip")
        QRZ.Lcountry.Text = QRZField(r, "country")
        QRZ.Llat.Text = QRZField(r, "lat")
        QRZ.Llon.Text = QRZField(r, "lon")
        QRZ.Lgrid.Text = QRZField(r, "grid")
        QRZ.Lcountry.Text = QRZField(r, "country")
        QRZ.Lcounty.Text = QRZField(r, "county")
        QRZ.Lefdate.Text = QRZField(r, "efdate")
        QRZ.Lexpdate.Text = QRZField(r, "expdate")
        QRZ.Lp_call.Text = QRZField(r, "p_call")
        QRZ.Ltrustee.Text = QRZField(r, "trustee")
        QRZ.Lclass.Text = QRZField(r, "class")
        QRZ.Lcodes.Text = QRZField(r, "codes")
        QRZ.Lqslmgr.Text = QRZField(r, "qslmgr")
        QRZ.Lemail.Text = QRZField(r, "email")
        QRZ.Lu_views.Text = QRZField(r, "u_views")
        QRZ.Laliases.Text = QRZField(r, "aliases")
        QRZ.LAreaCode.Text = QRZField(r, "AreaCode")
        QRZ.LTimeZone.Text = QRZField(r, "TimeZone")
        QRZ.LGMTOffset.Text = QRZField(r, "GMTOffset")
        QRZ.LDST.Text = QRZField(r, "DST")
        QRZ.Lcqzone.Text = QRZField(r, "cqzone")
        QRZ.Lituzone.Text = QRZField(r, "ituzone")
        QRZ.Liota.Text = QRZField(r, "iota")

    End Sub
    ''' <summary>
    ''' Downloads the image bytes into a MemoryStream and builds an Image from it. The stream is
    ''' left open, as Image.FromStream needs it for the image's lifetime. On failure it shows an
    ''' error and returns Nothing.
    ''' </summary>
    Private Function GetPicture(ByVal url As String) As Image
        Try
            url = Trim(url)
            Dim wCLient As New WebClient
            Dim mstream As New MemoryStream(wCLient.DownloadData(url))

            GetPicture = Image.FromStream(mstream)
        Catch ex As Exception
            MessageBox.Show("Error downloading picture " & url & Chr(13) & Chr(10) & ex.Message, "Download Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Ignores callsigns shorter than three characters and records cs in QRZLookupcall for the
    ''' retry paths in callQRZ. With key "abc" and cs "W1AW", the query becomes
    ''' "?s=abc;callsign=W1AW". If the lookup leaves the module offline, it logs in and retries only
    ''' when that login sets isOnline, so a failed login ends the recursion.
    ''' </summary>
    Public Sub getCallsign(ByVal cs As String)
        If cs.Length < 3 Then Exit Sub
        QRZLookupcall = cs
        Dim url As String = Replace(QRZXMLBaseCallsignURL, "https://xmldata.qrz.com", ServiceBaseURL("QRZXML", "https://xmldata.qrz.com"))
        url = Replace(url, "xxxxx", xmlSession)
        If DebugEnabled Then DebugLog("GetCallsign xmlsession  -> ", xmlSession)
        url = Replace(url, "yyyyy", cs)
        If DebugEnabled Then DebugLog("GetCallsign URL  -> ", url & "     IsOnline= " & Str(isOnline))
        callQRZ(url)

        If Not isOnline Then
            doLogin()
            If isOnline Then getCallsign(cs)
        Else
            WriteBox()
        End If
    End Sub
    ''' <summary>
    ''' The password is URL-encoded so characters such as ';' or '&amp;' cannot split the query,
    ''' while the username is inserted as-is. callQRZ sets isOnline from the response.
    ''' </summary>
    Public Sub doLogin()
        Dim url As String = Replace(QRZXMLBaseLoginURL, "https://xmldata.qrz.com", ServiceBaseURL("QRZXML", "https://xmldata.qrz.com"))
        url = Replace(url, "xxxxx", QRZUsername)
        url = Replace(url, "yyyyy", WebUtility.UrlEncode(QRZPassword))
        ' The debug line masks the password with asterisks and builds from the unmodified base
        ' URL, so the real password never reaches the log.
        If DebugEnabled Then DebugLog("DoLogin URL  -> ", Replace(Replace(QRZXMLBaseLoginURL, "xxxxx", QRZUsername), "yyyyy", "*****") & "     IsOnline= " & Str(isOnline))
        callQRZ(url)
        If isOnline Then
        End If

    End Sub

    ''' <summary>
    ''' Logs in only when both credentials are non-empty. Option Strict Off converts the stored
    ''' "True"/"False" strings to the flags, and the checkboxes are synced only while QRZ is not
    ''' Nothing.
    ''' </summary>
    Public Sub Initialize()
        QRZUsername = GetSettings("QRZUsername", "")
        QRZPassword = GetSettings("QRZPassword", "")
        If QRZUsername <> "" And QRZPassword <> "" Then
            doLogin()
        End If
        AlwaysSendtoQRZ = GetSettings("AlwaysSendtoQRZ", "False")
        If Not (QRZ Is Nothing) Then
            QRZ.chkAlwaysSendtoQRZ.Checked = AlwaysSendtoQRZ
        End If
        ' The same setting name QRZ's options save.
        AlwaysUseQRZLookup = GetSettings("AlwaysUseQRZLookup", "False")
        If Not (QRZ Is Nothing) Then
            QRZ.chkUseQRZLookup.Checked = AlwaysUseQRZLookup
        End If

    End Sub
    ''' <summary>
    ''' Builds the same lookup URL as getCallsign but returns a DataRow instead of updating the
    ''' form. It returns Nothing for short callsigns or failed lookups. If the module is offline
    ''' afterwards, it logs in and, on success, retries recursively.
    ''' </summary>
    Public Function getRTCallsign(ByVal cs As String) As DataRow
        getRTCallsign = Nothing
        If cs.Length < 3 Then Return Nothing
        QRZLookupcall = cs
        Dim url As String = Replace(QRZXMLBaseCallsignURL, "https://xmldata.qrz.com", ServiceBaseURL("QRZXML", "https://xmldata.qrz.com"))
        url = Replace(url, "xxxxx", xmlSession)
        If DebugEnabled Then DebugLog("GetCallsign xmlsession  -> ", xmlSession)
        url = Replace(url, "yyyyy", cs)
        If DebugEnabled Then DebugLog("GetCallsign URL  -> ", url & "     IsOnline= " & Str(isOnline))
        getRTCallsign = callQRZRT(url)

        If Not isOnline Then
            doLogin()
            If isOnline Then getRTCallsign = getRTCallsign(cs)
            Return getRTCallsign
        Else
            Return getRTCallsign
        End If
    End Function

    ''' <summary>
    ''' Works like callQRZ without touching the form. It returns the Session row for "Not found:",
    ''' the Callsign row on success, and Nothing otherwise. Exceptions go to DebugLog rather than a
    ''' message box.
    ''' </summary>
    Public Function callQRZRT(url As String) As DataRow
        Try
            ' Read the returned XML into this module's dataset and return the callsign row
            QRZData.Clear()
            Using client As New WebClient()
                Using stream As Stream = client.OpenRead(url)
                    QRZData.ReadXml(stream, XmlReadMode.InferSchema)
                    Dim test As [String] = QRZData.GetXml()
                    If DebugEnabled Then DebugLog("XML Returned -->" & vbCr, test)
                End Using
            End Using
            If Not (QRZData.Tables.Contains("QRZDatabase")) Then
                MessageBox.Show("Error: failed to receive QRZDatabase object", "XML Server Error")
                Return Nothing
            End If
            Application.DoEvents()

            Dim r As Data.DataRow = QRZData.Tables("QRZDatabase").Rows(0)
            r = QRZData.Tables("Session").Rows(0)
            If DebugEnabled Then DebugLog("QRZField for Key FromDownload  -->", QRZField(r, "Key"))
            xmlSession = QRZField(r, "Key")

            If DebugEnabled Then DebugLog("XMLSessionFromDownload  -->", xmlSession)
            SaveSettings("QRZXMLSessionKey", xmlSession)
            SaveSettings("QRZXMLSessionTime", Now())


            If xmlSession.Length > 0 Then isOnline = True Else isOnline = False

            If DebugEnabled Then DebugLog("XMLSession Update  -->", xmlSession & "     isonline= " & Str(isOnline))

            xmlError = QRZField(r, "Error")
            If Len(xmlError) > 0 Then
                If xmlSession <> "" And InStr(xmlError, "Not found:") > 0 Then
                    Return r
                ElseIf xmlSession = "" And InStr(xmlError, "Session Timeout") > 0 Then
                    doLogin()
                    ' If this re-login fails, control falls through to the Callsign check. Because
                    ' doLogin's request cleared QRZData and loaded only the login response, there
                    ' is no Callsign row, and the function returns Nothing.
                    If isOnline Then Return getRTCallsign(QRZLookupcall)
                ElseIf xmlSession = "" And InStr(xmlError, "Invalid session key") > 0 Then
                    doLogin()
                    If isOnline Then Return getRTCallsign(QRZLookupcall)
                Else
                    MsgBox("QRZ has returned the following Error Message." & vbCrLf & xmlError, MsgBoxStyle.Critical, "Error Message")
                End If
            End If

            ' A response without a Callsign element, or with an empty one, yields Nothing, so
            ' callers must check for Nothing before reading fields.
            If Not (QRZData.Tables.Contains("Callsign")) Then Return Nothing
            If QRZData.Tables("Callsign").Rows.Count = 0 Then Return Nothing
            Application.DoEvents()
            r = QRZData.Tables("Callsign").Rows(0)
            Return r


        Catch ex As Exception
            DebugLog("QRZModule.CallQRZRTXML Error", ex.Message & vbCrLf & ex.StackTrace)
            Return Nothing
        End Try
    End Function


End Module
