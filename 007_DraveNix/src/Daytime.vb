Imports System.Net.Sockets

''' <summary>
''' Computer clock against a daytime server (RFC 867 on TCP 13; host in the ini key DaytimeServer,
''' default 127.0.0.1). Used by MMVARITEST.UpdateComputerTime.
''' </summary>
Public Class Daytime

    Public Shared Server As String = GetSettings("DaytimeServer", "127.0.0.1")

    ''' <summary>UTC time read from the server, e.g. "58000 17-12-14 22:10:05 00 0 0 50.0 UTC(NIST) *" or an RFC 1123 date.</summary>
    Public Shared Function GetTime() As DateTime
        Using c As New TcpClient()
            c.ReceiveTimeout = 3000
            c.Connect(Server, 13)
            Using r As New IO.StreamReader(c.GetStream())
                Dim line As String = r.ReadToEnd().Trim()
                Dim p() As String = line.Split(" "c)
                Dim t As DateTime
                If p.Length > 2 AndAlso DateTime.TryParseExact(p(1) & " " & p(2), "yy-MM-dd HH:mm:ss", Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.AssumeUniversal Or Globalization.DateTimeStyles.AdjustToUniversal, t) Then Return t
                Return DateTime.Parse(line, Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.AdjustToUniversal)
            End Using
        End Using
    End Function

    ''' <summary>True when the computer clock is more than 2 s from the server's.</summary>
    Public Shared Function WindowsClockIncorrect() As Boolean
        Try
            Return Math.Abs((GetTime() - DateTime.UtcNow).TotalSeconds) > 2
        Catch
            Return False
        End Try
    End Function

    ''' <summary>Setting the system clock needs administrator rights; where the program may not, it only reports it.</summary>
    Public Shared Sub SetWindowsClock(ByVal utc As DateTime)
        Debug.Print("Clock differs from the time server: " & utc.ToString("s"))
    End Sub
End Class
