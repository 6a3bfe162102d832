' Stand-in for tqsl, the LoTW signing program (an outside program). It signs nothing: it takes the command line
' the logger uses (-a all|compliant -d -x -u -l <station location> "<file.adi>" [-p <key password>], or -v),
' looks up the station location's call in %APPDATA%\TrustedQSL\station_data, posts the ADIF file to the LoTW
' stand-in server (environment TQSL_UPLOAD_URL, default http://127.0.0.1:8880/lotw/upload) and reports on
' stderr the way tqsl does ("Final Status: ..."; -v prints the version in square brackets).
Imports System.Collections.Generic
Imports System.Net.Http
Imports System.Xml

Module TqslStandIn
    Function Main(args As String()) As Integer
        Dim station As String = "", file As String = ""
        Dim upload As Boolean = False
        Dim i As Integer = 0
        While i < args.Length
            Select Case args(i)
                Case "-v"
                    Console.Error.WriteLine("TQSL Version 2.7.3 [2.7.3] (stand-in)")
                    Return 0
                Case "-l" : i += 1 : If i < args.Length Then station = args(i)
                Case "-a", "-p", "-c", "-b", "-e", "-o", "-t", "-i" : i += 1
                Case "-u" : upload = True
                Case "-d", "-x", "-q", "-s", "-n"
                Case Else : file = args(i)
            End Select
            i += 1
        End While
        If Not IO.File.Exists(file) Then file = file.Replace("\"c, "/"c)
        If Not IO.File.Exists(file) Then
            Console.Error.WriteLine("Input file not found: " & file)
            Console.Error.WriteLine("Final Status: Command syntax error(6)")
            Return 6
        End If
        Dim owncall As String = StationCall(station)
        If owncall = "" Then
            Console.Error.WriteLine("Station location not found: " & station)
            Console.Error.WriteLine("Final Status: No QSOs were uploaded(8)")
            Return 8
        End If
        Console.Error.WriteLine("Signing using Callsign " & owncall & ", station location " & station)
        If Not upload Then
            Console.Error.WriteLine("Final Status: Success(0)")
            Return 0
        End If
        Try
            Dim url As String = Environment.GetEnvironmentVariable("TQSL_UPLOAD_URL")
            If String.IsNullOrEmpty(url) Then url = "http://127.0.0.1:8880/lotw/upload"
            Using client As New HttpClient()
                Dim form As New FormUrlEncodedContent(New Dictionary(Of String, String) From {{"owncall", owncall}, {"log", IO.File.ReadAllText(file)}})
                Dim resp As HttpResponseMessage = client.PostAsync(url, form).Result
                Dim text As String = resp.Content.ReadAsStringAsync().Result
                Console.Error.WriteLine("Attempting to upload " & IO.Path.GetFileName(file))
                Console.Error.WriteLine(text)
                If Not resp.IsSuccessStatusCode Then
                    Console.Error.WriteLine("Final Status: Upload failed(11)")
                    Return 11
                End If
            End Using
        Catch ex As Exception
            Console.Error.WriteLine("Upload failed: " & ex.Message)
            Console.Error.WriteLine("Final Status: Unable to connect to the server(11)")
            Return 11
        End Try
        Console.Error.WriteLine("Final Status: Success(0)")
        Return 0
    End Function

    ''' <summary>CALL of &lt;StationData name="..."&gt; in the station_data file, or "".</summary>
    Function StationCall(station As String) As String
        Dim f As String = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "TrustedQSL", "station_data")
        If Not IO.File.Exists(f) Then Return ""
        Dim doc As New XmlDocument()
        doc.Load(f)
        For Each n As XmlElement In doc.GetElementsByTagName("StationData")
            If n.GetAttribute("name").Trim().Equals(station.Trim(), StringComparison.OrdinalIgnoreCase) Then
                Dim c As XmlNode = n.SelectSingleNode("CALL")
                If c IsNot Nothing Then Return c.InnerText.Trim().ToUpperInvariant()
            End If
        Next
        Return ""
    End Function
End Module
