' Local stand-in servers for the online services DraveNix calls (QRZ XML and logbook API, HamQTH, LoTW,
' eQSL, Club Log, the update and country-file downloads) and for a DX cluster (telnet-style line server).
' They listen on 127.0.0.1 only and answer from the request, from the data folder they are given
' (accounts.txt, callbook.txt, spots.txt, files to download) and from what was uploaded to them (store\).
'
'   mono OnlineServices.exe [--data DIR] [--http PORT] [--cluster PORT] [--spot-interval MS]
'
' Defaults: data = current folder, http 8880, cluster 7300, one spot a second.
Public Module Program

    Public DataDir As String = Directory.GetCurrentDirectory()
    Public StoreDir As String

    Sub Main(args As String())
        Dim httpPort As Integer = 8880, clusterPort As Integer = 7300, spotInterval As Integer = 1000
        For i As Integer = 0 To args.Length - 2
            Select Case args(i)
                Case "--data" : DataDir = Path.GetFullPath(args(i + 1))
                Case "--http" : httpPort = CInt(args(i + 1))
                Case "--cluster" : clusterPort = CInt(args(i + 1))
                Case "--spot-interval" : spotInterval = CInt(args(i + 1))
            End Select
        Next
        StoreDir = Path.Combine(DataDir, "store")
        Directory.CreateDirectory(StoreDir)

        Dim cluster As New ClusterServer(clusterPort, Path.Combine(DataDir, "spots.txt"), spotInterval)
        cluster.Start()
        Dim web As New WebServices(httpPort)
        web.Start()
        Console.WriteLine("HTTP services on http://127.0.0.1:" & httpPort & "/  DX cluster on 127.0.0.1:" & clusterPort & "  data: " & DataDir)
        Threading.Thread.Sleep(Threading.Timeout.Infinite)
    End Sub

    ''' <summary>accounts.txt: "user password" per line. Without the file any user with a password is let in.</summary>
    Public Function CheckLogin(user As String, password As String) As Boolean
        If String.IsNullOrEmpty(user) Then Return False
        Dim f As String = Path.Combine(DataDir, "accounts.txt")
        If Not File.Exists(f) Then Return Not String.IsNullOrEmpty(password)
        For Each line In File.ReadAllLines(f)
            Dim p() As String = line.Trim().Split({" "c, ControlChars.Tab}, StringSplitOptions.RemoveEmptyEntries)
            If p.Length >= 2 AndAlso String.Equals(p(0), user, StringComparison.OrdinalIgnoreCase) AndAlso p(1) = password Then Return True
        Next
        Return False
    End Function

    ''' <summary>True when accounts.txt names the user (the cluster then asks for a password).</summary>
    Public Function HasAccount(user As String) As Boolean
        Dim f As String = Path.Combine(DataDir, "accounts.txt")
        If Not File.Exists(f) Then Return False
        Return File.ReadAllLines(f).Any(Function(l) l.Trim().Split(" "c)(0).Equals(user, StringComparison.OrdinalIgnoreCase))
    End Function

    ''' <summary>False where nothing reads the console (servers started inside a test run).</summary>
    Public LogToConsole As Boolean = True

    Public Sub Log(text As String)
        If Not LogToConsole Then Exit Sub
        SyncLock StoreDir
            Console.WriteLine(Date.UtcNow.ToString("HH:mm:ss") & " " & text)
        End SyncLock
    End Sub
End Module
