' DX cluster stand-in: a telnet-style line server. It asks "login:" (and "password:" for a call listed in
' accounts.txt), then sends the spots of spots.txt one by one as "DX de" lines, and takes the commands the
' cluster window sends: dx, ann, ann/full, announce, announce/full, sh/dx, bye. Spots and announcements
' go to every connected user. Each command received is written to store\cluster.log.
'
' spots.txt: "spotter|freq kHz|call|comment" per line; any other line (WWV, WCY ...) is sent as it is.
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading

Public Class ClusterServer
    Private ReadOnly mPort As Integer
    Private ReadOnly mSpotsFile As String
    Private ReadOnly mInterval As Integer
    Private ReadOnly mUsers As New List(Of ClusterUser)
    Private ReadOnly mRecent As New List(Of String())   ' freq, call, time, comment, spotter

    Public Sub New(port As Integer, spotsFile As String, interval As Integer)
        mPort = port : mSpotsFile = spotsFile : mInterval = interval
    End Sub

    Public Sub Start()
        Dim listener As New TcpListener(IPAddress.Loopback, mPort)
        listener.Start()
        Dim t As New Thread(Sub()
                                Do
                                    Dim c As TcpClient = listener.AcceptTcpClient()
                                    Dim u As New ClusterUser(Me, c)
                                    Dim ut As New Thread(AddressOf u.Run) With {.IsBackground = True}
                                    ut.Start()
                                Loop
                            End Sub) With {.IsBackground = True}
        t.Start()
    End Sub

    ''' <summary>The "DX de" line in the columns cluster nodes use (comment from column 40, time at 71).</summary>
    Public Shared Function DxLine(spotter As String, freq As String, dxcall As String, comment As String, time As String) As String
        If comment.Length > 30 Then comment = comment.Substring(0, 30)
        Return ("DX de " & spotter & ":").PadRight(16) & freq.PadLeft(8) & "  " & dxcall.PadRight(13) & comment.PadRight(31) & time
    End Function

    Public Sub AddSpot(spotter As String, freq As String, dxcall As String, comment As String)
        Dim time As String = Date.UtcNow.ToString("HHmm") & "Z"
        SyncLock mRecent
            mRecent.Add({freq, dxcall.ToUpperInvariant(), time, comment, spotter})
        End SyncLock
        Broadcast(DxLine(spotter, freq, dxcall.ToUpperInvariant(), comment, time))
    End Sub

    Public Sub Broadcast(line As String)
        Dim users As ClusterUser()
        SyncLock mUsers
            users = mUsers.ToArray()
        End SyncLock
        For Each u In users
            u.SendLine(line)
        Next
    End Sub

    ''' <summary>The last spots as sh/dx lists them: newest first, "freq  call dd-Mon-yyyy hhmmZ comment &lt;spotter&gt;" (time at column 34, comment at 40).</summary>
    Public Function ShowDx(count As Integer) As List(Of String)
        Dim res As New List(Of String)
        SyncLock mRecent
            For i As Integer = mRecent.Count - 1 To Math.Max(0, mRecent.Count - count) Step -1
                Dim s() As String = mRecent(i)
                res.Add(s(0).PadLeft(9) & "  " & s(1).PadRight(12) & Date.UtcNow.ToString("dd-MMM-yyyy", Globalization.CultureInfo.InvariantCulture) & " " & s(2) & " " & s(3).PadRight(30) & "<" & s(4) & ">")
            Next
        End SyncLock
        Return res
    End Function

    Public Sub Join(u As ClusterUser)
        SyncLock mUsers
            mUsers.Add(u)
        End SyncLock
        ' Each user gets the spot file once, from its own thread.
        If File.Exists(mSpotsFile) Then
            For Each line In File.ReadAllLines(mSpotsFile)
                If line.Trim() = "" OrElse line.StartsWith("#") Then Continue For
                Thread.Sleep(mInterval)
                If Not u.IsOpen Then Exit For
                Dim p() As String = line.Split("|"c)
                If p.Length >= 4 Then
                    Dim time As String = Date.UtcNow.ToString("HHmm") & "Z"
                    SyncLock mRecent
                        mRecent.Add({p(1).Trim(), p(2).Trim().ToUpperInvariant(), time, p(3).Trim(), p(0).Trim()})
                    End SyncLock
                    u.SendLine(DxLine(p(0).Trim(), p(1).Trim(), p(2).Trim().ToUpperInvariant(), p(3).Trim(), time))
                Else
                    u.SendLine(line)
                End If
            Next
        End If
    End Sub

    Public Sub Leave(u As ClusterUser)
        SyncLock mUsers
            mUsers.Remove(u)
        End SyncLock
    End Sub

    Public Sub LogCommand(user As String, text As String)
        SyncLock mUsers
            File.AppendAllText(Path.Combine(StoreDir, "cluster.log"), Date.UtcNow.ToString("yyyy-MM-dd HH:mm:ss") & " " & user & " " & text & vbCrLf)
        End SyncLock
        Log("cluster " & user & ": " & text)
    End Sub
End Class

Public Class ClusterUser
    Private ReadOnly mServer As ClusterServer
    Private ReadOnly mClient As TcpClient
    Private mStream As NetworkStream
    Private mCall As String = ""

    Public Sub New(server As ClusterServer, client As TcpClient)
        mServer = server : mClient = client
    End Sub

    Public ReadOnly Property IsOpen As Boolean
        Get
            Return mClient.Connected
        End Get
    End Property

    Public Sub Send(text As String)
        Try
            Dim b() As Byte = Encoding.ASCII.GetBytes(text)
            SyncLock mClient
                mStream.Write(b, 0, b.Length)
            End SyncLock
        Catch
        End Try
    End Sub

    Public Sub SendLine(text As String)
        Send(text & vbCrLf)
    End Sub

    Private Function ReadLine(reader As StreamReader) As String
        Dim line As String = reader.ReadLine()
        If line Is Nothing Then Return Nothing
        Return line.Replace(vbCr, "").Trim()
    End Function

    Public Sub Run()
        Try
            mStream = mClient.GetStream()
            Dim reader As New StreamReader(mStream, Encoding.ASCII)
            Dim line As String
            ' Blank lines (keep-alives) before the call are skipped.
            Do
                Send("login: ")
                line = ReadLine(reader)
                If line Is Nothing Then Exit Sub
            Loop While line = ""
            mCall = line.ToUpperInvariant()
            mServer.LogCommand(mCall, "login")
            If HasAccount(mCall) Then
                Send("password: ")
                Dim pw As String = ReadLine(reader)
                If pw Is Nothing OrElse Not CheckLogin(mCall, pw) Then
                    SendLine("Sorry, wrong password.")
                    mClient.Close()
                    Exit Sub
                End If
            End If
            SendLine("Hello " & mCall & ", this is the DX cluster stand-in on 127.0.0.1")
            SendLine(mCall & " de STANDIN " & Date.UtcNow.ToString("dd-MMM-yyyy HHmm", Globalization.CultureInfo.InvariantCulture) & "Z >")
            Dim spots As New Threading.Thread(Sub() mServer.Join(Me)) With {.IsBackground = True}
            spots.Start()
            Do
                line = ReadLine(reader)
                If line Is Nothing Then Exit Do
                If line = "" Then Continue Do
                mServer.LogCommand(mCall, line)
                Dim cmd As String = line.Split(" "c)(0).ToLowerInvariant()
                Dim rest As String = If(line.Contains(" "), line.Substring(line.IndexOf(" "c) + 1).Trim(), "")
                Select Case cmd
                    Case "bye", "quit", "b", "q"
                        SendLine("73 de STANDIN")
                        Exit Do
                    Case "dx"
                        ' dx <freq kHz> <call> <comment>
                        Dim p() As String = rest.Split({" "c}, 3, StringSplitOptions.RemoveEmptyEntries)
                        If p.Length >= 2 AndAlso IsNumeric(p(0)) Then
                            mServer.AddSpot(mCall, p(0), p(1), If(p.Length > 2, p(2), ""))
                        Else
                            SendLine("Error: usage dx <freq> <call> <comment>")
                        End If
                    Case "ann", "announce", "ann/full", "announce/full"
                        mServer.Broadcast("To ALL de " & mCall & ": " & rest)
                    Case "sh/dx", "show/dx"
                        For Each s In mServer.ShowDx(If(IsNumeric(rest), CInt(rest), 10))
                            SendLine(s)
                        Next
                    Case Else
                        SendLine("Sorry, " & cmd & " is not a command here")
                End Select
                SendLine(mCall & " de STANDIN >")
            Loop
        Catch ex As Exception
            Log("cluster user " & mCall & ": " & ex.Message)
        Finally
            mServer.Leave(Me)
            mClient.Close()
        End Try
    End Sub
End Class
