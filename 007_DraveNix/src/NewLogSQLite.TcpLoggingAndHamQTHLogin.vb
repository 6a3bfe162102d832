' Writes QSO records to the SQLite log and accepts contacts logged by other programs over a local
' TCP socket. AddLogCmdParameters binds column 1 of QsoData to the shared command whose text is
' sql, filling in defaults for the upload flags. ExternalLoggingTCPConnectionSetup starts
' LoggingTCPListening on a new thread. That thread passes each ADIF record it receives to
' ImportExternalADIFStringInvoke and replies ACK; CloseExternalLoggingTCPConnection, or a later
' setup call, makes it end. The rest handles menu actions, the country-file download and import,
' form shutdown, and a HamQTH login whose XML reply ParseSessionXML turns into a session key or an
' error message.
Imports System.Data.SQLite
Imports System.Net
Imports System.Net.Sockets
Imports System.IO
Imports System.Text
Imports System.Threading
Imports System.Xml
Imports System.Net.Mail
Imports System.Data.OleDb
Imports Microsoft.VisualBasic.FileIO
Imports System.Runtime.InteropServices


Partial Public Class NewLogSQLite
    Inherits Form

    'RIT0 and XIT0 Xiegu X5105 Commands


    Private Sub AddLogCmdParameters()
        Try
            ' Parameters left on the shared command by an earlier call are cleared, and its text
            ' is taken from sql, so the caller must set sql first. Each value comes from column 1
            ' of QsoData at a fixed row; for example, row 0 feeds @OPCALL and row 9 feeds @BAND.
            command.Parameters.Clear()
            command.CommandText = sql
            command.Parameters.AddWithValue("@OPCALL", QsoData(0, 1))
            command.Parameters.AddWithValue("@OPNAME", QsoData(1, 1))
            command.Parameters.AddWithValue("@CQZONE", QsoData(2, 1))
            command.Parameters.AddWithValue("@ITUZONE", QsoData(3, 1))
            command.Parameters.AddWithValue("@RSTSENT", QsoData(4, 1))
            command.Parameters.AddWithValue("@RSTRCVD", QsoData(5, 1))
            ' LSB and USB, in upper or lower case, are stored as SSB. The replacement is written
            ' back into QsoData, so code that reads row 6 afterwards also sees SSB.
            If QsoData(6, 1) = "LSB" Or QsoData(6, 1) = "lsb" Or QsoData(6, 1) = "USB" Or QsoData(6, 1) = "usb" Then QsoData(6, 1) = "SSB"
            command.Parameters.AddWithValue("@MODE", QsoData(6, 1))
            command.Parameters.AddWithValue("@SUBMODE", QsoData(7, 1))
            command.Parameters.AddWithValue("@FreqID", QsoData(8, 1))
            command.Parameters.AddWithValue("@BAND", UCase(QsoData(9, 1)))
            command.Parameters.AddWithValue("@GridSquare", UCase(QsoData(10, 1)))
            command.Parameters.AddWithValue("@Note", QsoData(11, 1))
            command.Parameters.AddWithValue("@MyGridSquare", QsoData(12, 1))
            ' An empty own-call row falls back to MyCall, and this value is also written back into
            ' QsoData.
            If QsoData(13, 1) = "" Then QsoData(13, 1) = MyCall
            command.Parameters.AddWithValue("@MyCalsign", QsoData(13, 1))
            command.Parameters.AddWithValue("@TimeON", QsoData(14, 1))
            command.Parameters.AddWithValue("@QSOdataOFF", QsoData(15, 1))
            command.Parameters.AddWithValue("@TimeOFF", QsoData(16, 1))
            command.Parameters.AddWithValue("@STATE", QsoData(17, 1))
            command.Parameters.AddWithValue("@IOTA", QsoData(18, 1))
            command.Parameters.AddWithValue("@QTH", QsoData(19, 1))
            command.Parameters.AddWithValue("@STX", QsoData(20, 1))
            command.Parameters.AddWithValue("@SRX", QsoData(21, 1))
            command.Parameters.AddWithValue("@MY_NAME", QsoData(22, 1))
            command.Parameters.AddWithValue("@MY_CQ_ZONE", QsoData(23, 1))
            command.Parameters.AddWithValue("@MY_IOTA", QsoData(24, 1))
            command.Parameters.AddWithValue("@MY_STATE", QsoData(25, 1))
            command.Parameters.AddWithValue("@MY_COUNTY", QsoData(26, 1))
            command.Parameters.AddWithValue("@MY_ITU_ZONE", QsoData(27, 1))
            command.Parameters.AddWithValue("@SRX_STRING", QsoData(28, 1))
            command.Parameters.AddWithValue("@QSO_DATE", QsoData(29, 1))
            command.Parameters.AddWithValue("@ADDRESS", QsoData(30, 1))
            command.Parameters.AddWithValue("@DXCC", QsoData(31, 1))
            command.Parameters.AddWithValue("@ARRL_SECT", QsoData(32, 1))
            command.Parameters.AddWithValue("@TEN_TEN", QsoData(33, 1))
            command.Parameters.AddWithValue("@AGE", QsoData(34, 1))
            command.Parameters.AddWithValue("@TX_PWR", QsoData(35, 1))
            command.Parameters.AddWithValue("@CNTY", UCase(QsoData(36, 1)))
            command.Parameters.AddWithValue("@COMMENT", QsoData(37, 1))
            command.Parameters.AddWithValue("@CONT", QsoData(38, 1))
            command.Parameters.AddWithValue("@CONTEST_ID", QsoData(39, 1))
            command.Parameters.AddWithValue("@NOTES", QsoData(40, 1))
            command.Parameters.AddWithValue("@OPERATOR", QsoData(41, 1))
            command.Parameters.AddWithValue("@PFX", QsoData(42, 1))
            command.Parameters.AddWithValue("@PROPMODE", QsoData(43, 1))
            command.Parameters.AddWithValue("@QSLMSG", QsoData(44, 1))
            command.Parameters.AddWithValue("@QSL_VIA", QsoData(49, 1))
            command.Parameters.AddWithValue("@RX_PWR", QsoData(50, 1))
            command.Parameters.AddWithValue("@SAT_MODE", QsoData(51, 1))
            command.Parameters.AddWithValue("@SAT_NAME", QsoData(52, 1))
            command.Parameters.AddWithValue("@VE_PROV", QsoData(53, 1))
            command.Parameters.AddWithValue("@ClubLog_Data", QsoData(54, 1))
            ' The QSL card rows are bound in reverse order: @QSLCSent comes from row 48, down to
            ' @QSLCRcvdDate from row 45. The card send flag is always N.
            command.Parameters.AddWithValue("@QSLCSend", "N")
            command.Parameters.AddWithValue("@QSLCSent", QsoData(48, 1))
            command.Parameters.AddWithValue("@QSLCRcvd", QsoData(47, 1))
            command.Parameters.AddWithValue("@QSLCSentDate", QsoData(46, 1))
            command.Parameters.AddWithValue("@QSLCRcvdDate", QsoData(45, 1))
            ' Each service gets a Send flag of Y or N from its Always setting. For LoTW, eQSL and
            ' QRZ, an empty sent or received row is stored as N, and any other value is passed
            ' through unchanged, as are the dates.
            If AlwaysSendtoLOTW Then
                command.Parameters.AddWithValue("@LOTWSend", "Y")
            Else
                command.Parameters.AddWithValue("@LOTWSend", "N")
            End If

            If QsoData(55, 1) = "" Then
                command.Parameters.AddWithValue("@LOTWSent", "N")
            Else
                command.Parameters.AddWithValue("@LOTWSent", QsoData(55, 1))
            End If

            If QsoData(56, 1) = "" Then
                command.Parameters.AddWithValue("@LOTWRcvd", "N")
            Else
                command.Parameters.AddWithValue("@LOTWRcvd", QsoData(56, 1))
            End If

            command.Parameters.AddWithValue("@LOTWSentDate", QsoData(57, 1))
            command.Parameters.AddWithValue("@LOTWRcvdDate", QsoData(58, 1))
            If AlwayssendtoeQsl Then
                command.Parameters.AddWithValue("@eQSLSend", "Y")
            Else
                command.Parameters.AddWithValue("@eQSLSend", "N")
            End If

            If QsoData(59, 1) = "" Then
                command.Parameters.AddWithValue("@eQSLSent", "N")
            Else
                command.Parameters.AddWithValue("@eQSLSent", QsoData(59, 1))
            End If

            If QsoData(60, 1) = "" Then
                command.Parameters.AddWithValue("@eQSLRcvd", "N")
            Else
                command.Parameters.AddWithValue("@eQSLRcvd", QsoData(60, 1))
            End If

            command.Parameters.AddWithValue("@eQSLSentDate", QsoData(61, 1))
            command.Parameters.AddWithValue("@eQSLRcvdDate", QsoData(62, 1))
            If AlwaysSendtoQRZ Then
                command.Parameters.AddWithValue("@QRZSend", "Y")
            Else
                command.Parameters.AddWithValue("@QRZSend", "N")
            End If
            ' QRZ takes sent and received from rows 63 and 66, and its dates from rows 64 and 65.
            If QsoData(63, 1) = "" Then
                command.Parameters.AddWithValue("@QRZSent", "N")
            Else
                command.Parameters.AddWithValue("@QRZSent", QsoData(63, 1))

            End If
            If QsoData(66, 1) = "" Then
                command.Parameters.AddWithValue("@QRZRcvd", "N")
            Else
                command.Parameters.AddWithValue("@QRZRcvd", QsoData(66, 1))

            End If
            command.Parameters.AddWithValue("@QRZSentDate", QsoData(64, 1))
            command.Parameters.AddWithValue("@QRZRcvdDate", QsoData(65, 1))
            If AlwaysSendtoClublog Then
                command.Parameters.AddWithValue("@ClublogSend", "Y")
            Else
                command.Parameters.AddWithValue("@ClublogSend", "N")
            End If
        Catch ex As Exception
            ' An exception stops the binding part-way and is only logged, so the parameters added
            ' before the failure stay on the command.
            DebugLog("Error AddLogCmdParams", ex.Message & "-" & ex.StackTrace)
        End Try

    End Sub

    ''' <summary>
    ''' Refreshes LoggerOSH's data binding when that object exists; the cmd argument is not read.
    ''' </summary>
    Private Sub UpdateLogDataBiding(Optional ByVal cmd As SQLiteCommand = Nothing)
        If LoggerOSH IsNot Nothing Then
            LoggerOSH.UpdateDataBiding()
        End If
    End Sub

    Private Sub TelnetToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TelnetToolStripMenuItem.Click
        ' The cluster window (Form1, "DX Cluster for NewLog") is part of this program; it hands clicked
        ' spots back over UDP (TelnetCommandUDPIPPort).
        Form1.Show()
    End Sub

    Public Sub ExternalLoggingTCPConnectionSetup()

        Try
            ' The new thread is recorded before the old listener stops, so the old thread sees it
            ' has been replaced and ends instead of listening again.
            ExternalLoggingTCPthread = New Thread(AddressOf LoggingTCPListening)
            ' Stopping the listener makes a blocked AcceptTcpClient in the old thread throw. Its
            ' catch block jumps back to StartListening, where the thread check ends it. Clearing
            ' the field makes the new thread create a fresh listener.
            If ExternalLoggingTcpListener IsNot Nothing Then
                ExternalLoggingTcpListener.Stop()
                ExternalLoggingTcpListener = Nothing
            End If
            ExternalLoggingTCPthread.Start()
        Catch ex As Exception

        End Try
    End Sub

    Public Sub CloseExternalLoggingTCPConnection()
        If Not ExternalLoggingTcpListener Is Nothing Then
            ' ClosingListener is set before Stop, so when the pending accept fails the listener
            ' thread returns from its catch block instead of listening again.
            ClosingListener = True
            ExternalLoggingTcpListener.Stop()
            ExternalLoggingTcpListener = Nothing

            Try
            Catch exabort As ThreadAbortException
                DebugLog("CloseLoggingListener Error -", exabort.StackTrace)
                Debug.Print(exabort.Message)
            End Try
        End If

    End Sub

    Private Sub LoggingTCPListening()
        Dim texto As String = ""
        Dim ServerResponse As String
        Dim DataLength As Int16
        Dim BigBuffer As String = ""
        Dim ToBeDisplayed As String = ""


StartListening:
        ' Every restart through GoTo passes this check, so the thread stops once closing is
        ' requested or once a newer thread has replaced it in ExternalLoggingTCPthread.
        If ClosingListener OrElse Thread.CurrentThread IsNot ExternalLoggingTCPthread Then Exit Sub

        If ExternalLoggingTcpListener Is Nothing Then
            ' The listener binds to loopback port 52001, so only programs on this machine can
            ' connect. ReuseAddress lets a new listener bind the port soon after the old one
            ' stopped. The listener is created only when none exists, so a restart after a client
            ' leaves keeps the same one.
            ExternalLoggingTcpListener = New TcpListener(System.Net.IPAddress.Parse("127.0.0.1"), 52001)
            ExternalLoggingTcpListener.Server.SetSocketOption(SocketOptionLevel.Socket, SocketOptionName.ReuseAddress, 1)
            ExternalLoggingTcpListener.Start()
        End If


        Dim client As TcpClient = Nothing
        Try

            Dim Response As String = ""

            ' Only one client is served at a time. When it disconnects, the method goes back to
            ' wait for the next one.
            client = ExternalLoggingTcpListener.AcceptTcpClient()
            Do
                networkStream = client.GetStream
                ' A VB array bound is the upper index, so the buffer holds ReceiveBufferSize + 1
                ' bytes. Each Read takes whatever has arrived, so text split across two reads is
                ' handled as two separate messages.
                Dim serverbuffer(client.ReceiveBufferSize) As Byte
                networkStream.Read(serverbuffer, 0, client.ReceiveBufferSize)
                Dim Serverdataget As String = System.Text.Encoding.ASCII.GetString(serverbuffer)
                ' The unused tail of the fresh buffer is zero bytes, and removing every null
                ' leaves only the received text. A read of 0 bytes, which means the client closed
                ' the connection, gives an empty string and ends the loop.
                Serverdataget = Replace(Serverdataget, vbNullChar, "", 1)
                Dim ClientResponse As String

                If Serverdataget = "" Then Exit Do

                ' The first character is dropped, and the trimmed text Extract returns between ">"
                ' and "<" must be Log. The value Extract returns for "<parameters:" and ">"
                ' becomes DataLength: a value of 120 takes the last 120 characters as the record.
                ' A value that cannot convert to Int16 throws, and the catch block drops the
                ' client.
                If InStr(Serverdataget, "<command") Then 'a log is issued
                    ToBeDisplayed = Serverdataget
                    ToBeDisplayed = Microsoft.VisualBasic.Right(Serverdataget, Len(Serverdataget) - 1) 'We delete the first space
                    texto = Trim(Extract(ToBeDisplayed, ">", "<"))
                    DataLength = Extract(Serverdataget, "<parameters:", ">")
                    If texto = "Log" Then
                        ADIFStr = Microsoft.VisualBasic.Right(Serverdataget, DataLength)
                        ' The <EOH> prefix makes the record read as the body following an ADIF
                        ' header.
                        ADIFStr = "<EOH>" & ADIFStr
                        ' On this path ACK is written before the import starts.
                        ServerResponse = "ACK"
                        Dim serverdata As [Byte]() = System.Text.Encoding.ASCII.GetBytes(ServerResponse)
                        networkStream.Write(serverdata, 0, serverdata.Length)
                        ImportExternalADIFStringInvoke(ADIFStr)
                    End If
                Else
                    'ADIF String
                    If Len(Serverdataget) > 0 And InStr(1, Serverdataget, "<eor>", CompareMethod.Text) > 0 And InStr(1, Serverdataget, "<call:", CompareMethod.Text) > 0 Then
                        'it's an ADIF register
                        If InStr(Serverdataget, "<EOH>") = 0 Then
                            Serverdataget = "<EOH>" & Serverdataget
                        End If
                        'this seems to be a log
                        ImportExternalADIFStringInvoke(Serverdataget)
                        ' On this path ACK follows the import, so it is sent only if
                        ' ImportExternalADIFStringInvoke returns without throwing. A message
                        ' matching neither form gets no reply.
                        ServerResponse = "ACK"
                        Dim serverdata As [Byte]() = System.Text.Encoding.ASCII.GetBytes(ServerResponse)
                        networkStream.Write(serverdata, 0, serverdata.Length)

                    End If
                End If

            Loop
            ' Once the client disconnects, the same listener waits for the next connection.
            client.Close()
            GoTo StartListening

        Catch ex As Exception
            ' Any failure, including an accept interrupted by Stop, closes the current client. The
            ' thread then ends if closing was requested; otherwise it starts over, and a replaced
            ' thread ends at that check.
            If client IsNot Nothing Then client.Close()
            If ClosingListener Then Exit Sub
            GoTo StartListening
        End Try
    End Sub
    Private Sub NewLogSQLite_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Dim Windowhandle As Int64
        Dim index As Int16 = 0
        ' The TCP listener and the UDP listeners are shut down before the window position is
        ' saved.
        CloseExternalLoggingTCPConnection()
        If N1MMUDPEnabled Then CloseN1MMUDP()
        CloseTelnetCommandUDP()
        SaveWindowPosition()
        ' close Dxcatcat

        Windowhandle = FindWindowContaining("DX Cluster for", False)
        ' Each pass posts WM_CLOSE to a window whose title contains "DX Cluster for" and then
        ' searches again. The counter caps this at 10 attempts, so a window that does not close
        ' cannot keep the loop running.
        Do While Windowhandle > 0 AndAlso index < 10
            PostMessage(Windowhandle, WM_CLOSE, 0, 0)
            Windowhandle = FindWindowContaining("DX Cluster for", False)
            index = index + 1
        Loop
        index = 0

    End Sub

    Private Sub mnuImportwlfile_Click(sender As Object, e As EventArgs) Handles mnuImportwlfile.Click
        ' Imports the wl_cty.dat already on disk with LoadCtyData(False); the database is open
        ' only during the import.
        InitializeDb()
        LoadCtyData(False)
        CloseDb()

    End Sub
    Private Sub mnuDownloadwlfile_Click(sender As Object, e As EventArgs) Handles mnuDownloadwlfile.Click
        Try
            Dim webClient As New System.Net.WebClient
            Dim Builder As New UriBuilder(ServiceBaseURL("CountryFile", "http://www.country-files.com") & "/cty/wl_cty.dat")

            'convert the UriBuilder to an Uri to use in downloading the file 
            Dim uri As Uri = Builder.Uri
            'download the file asynchronously into the startup folder, with an eventhandler to notify of completion 
            AddHandler webClient.DownloadFileCompleted, Sub(s, ev)
                                                            ' The import with LoadCtyData(True) runs only when
                                                            ' the download finished without error and was not
                                                            ' cancelled.
                                                            If ev.Error Is Nothing AndAlso Not ev.Cancelled Then
                                                                Download_wlcty_completed()
                                                            Else
                                                                MsgBox("An error occured during the download", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation)
                                                            End If
                                                        End Sub
            ' The file goes to wl_cty.dat in the startup folder, and the call returns at once.
            ' Later download errors reach the handler above, while the catch block below sees only
            ' failures raised while starting.
            webClient.DownloadFileAsync(uri, Application.StartupPath & "\wl_cty.dat")
        Catch ex As Exception
            MsgBox("An error occured during the download" & vbCrLf & ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation)
        End Try
    End Sub

    Private Sub Download_wlcty_completed()
        InitializeDb()
        LoadCtyData(True)
        CloseDb()
    End Sub

    Private Sub HamQTHToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HamQTHToolStripMenuItem.Click
        HamQTH.Show()
    End Sub

    Public Sub HamQTHLogin()
        Try
            ' The xxxxx and yyyyy placeholders are replaced by the URL-escaped username and
            ' password, so characters such as & or spaces do not break the query string.
            Dim myXmlLink As String = ServiceBaseURL("HamQTH", "https://www.hamqth.com") & "/xml.php?u=xxxxx&p=yyyyy"
            myXmlLink = Replace(myXmlLink, "xxxxx", Uri.EscapeDataString(HamQTHUsername))
            myXmlLink = Replace(myXmlLink, "yyyyy", Uri.EscapeDataString(HamQTHPassword))
            ' Because InferSchema builds tables from the reply's element names, the DataSet is
            ' cleared first so that tables from an earlier reply cannot be mistaken for this one.
            HamQTHData.Clear()
            Using client As New WebClient()
                Using stream = client.OpenRead(myXmlLink)
                    ' Read the Stream that contains XML in a DataSet or a DataTable.
                    HamQTHData.ReadXml(stream, XmlReadMode.InferSchema)
                    XMLString = HamQTHData.GetXml()
                    Debug.Print(XMLString)
                End Using
            End Using
            ' Without a HamQTH table the reply is not used. Otherwise the XML text of the whole
            ' DataSet, not the raw reply, goes to ParseSessionXML.
            If Not HamQTHData.Tables.Contains("HamQTH") Then
                MessageBox.Show("Error: failed to receive HamQTH Database object", "XML Server Error")
                Exit Sub
            End If
            If Len(XMLString) > 0 Then
                ParseSessionXML(XMLString)
            End If
        Catch ex As Exception
            MsgBox(ex.Message & vbNewLine & ex.StackTrace)
        End Try
    End Sub

    Private Sub ParseSessionXML(xMLString As String)
        Dim row As DataRow
        Dim UTC As String
        ' Row 0 of the HamQTH table is read before any check; a table without rows throws here.
        row = HamQTHData.Tables("HamQTH").Rows.Item(0)

        If InStr(xMLString, "session") > 0 Then
            ' The checks use InStr on the whole XML text, so they match element names as well as
            ' values. Select Case True runs only the first case that holds, so a reply containing
            ' session_id counts as a success even if "error" also appears.
            Select Case True
                Case InStr(xMLString, "session_id") > 0
                    row = HamQTHData.Tables("session").Rows.Item(0)
                    SessionKey = HamQTHField(row, "session_id")
                    ' SessionTime holds the local time at which the key was received.
                    SessionTime = Now
                Case InStr(xMLString, "error") > 0
                    row = HamQTHData.Tables("session").Rows.Item(0)
                    XMLError = HamQTHField(row, "error")
                    If Len(XMLError) > 0 Then
                        If InStr(XMLError, "Wrong user name or password") > 0 Then
                            MsgBox("Check your username and password")
                            Exit Sub
                        Else
                            ' An expired session starts a fresh login, which sends a new request
                            ' and parses its reply again.
                            If InStr(XMLError, "Session does not exist or expired") > 0 Then
                                HamQTHLogin()
                            Else
                                MsgBox("HamQTH has returned the following Error Message." & vbNewLine & XMLError, vbCritical, "Error Message")
                            End If
                        End If
                    End If
                Case Else
                    'do nothing 
            End Select
        End If
    End Sub

End Class
