Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading

''' <summary>
''' Link to WSJT-X / JTDX (Digital Ways - Open WSJT). It listens for the programs' UDP messages (Settings.ini WSJTJTDXUDPIP /
''' WSJTJTDXUDPPort, default 127.0.0.1:2237; WSJT-X "NetworkMessage" format, big-endian): a Status
''' message sets the mode, a Decode message goes into the WSJTList window. A click in the list or on
''' the map sends a Reply back, and each listed call is coloured in WSJT-X with HighlightCallsign.
''' The JTDX external logging TCP listener hands received ADIF records to the main window's log.
''' </summary>
Public Class WSJTCode
    Inherits Form

    Public StrWSJTXPath As String = GetSettings("WSJTXPath", "")
    Public StrJTDXPath As String = GetSettings("JTDXPath", "")
    Public JTDXExternalLoggingTcpListener As TcpListener

    Private Const Magic As UInteger = &HADBCCBDAUI
    Private Udp As UdpClient
    Private LogUdp As UdpClient
    Private WSJTEndPoint As IPEndPoint
    Private WSJTId As String = "WSJT-X"
    Private StatusMode As String = ""

    Public Sub New()
        Text = "WSJT-X / JTDX link"
        ShowInTaskbar = False
    End Sub

    Private Sub WSJTCode_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If Udp IsNot Nothing Then Exit Sub
        Try
            Dim ip = IPAddress.Parse(GetSettings("WSJTJTDXUDPIP", "127.0.0.1"))
            Udp = New UdpClient(New IPEndPoint(ip, CInt(Val(GetSettings("WSJTJTDXUDPPort", "2237")))))
            Udp.BeginReceive(AddressOf UdpReceived, Udp)
            ' WSJT secondary logging: logged QSOs come on the WSJT logging port instead.
            If CBool(GetSettings("EnableWSJTSecondaryLogging", "True")) Then
                LogUdp = New UdpClient(New IPEndPoint(IPAddress.Parse(GetSettings("WSJTLoggingUDPIP", "127.0.0.1")), CInt(Val(GetSettings("WSJTLoggingUDPPort", "2333")))))
                LogUdp.BeginReceive(AddressOf UdpReceived, LogUdp)
            End If
        Catch ex As Exception
            DebugLog("WSJTCode UDP listen error", ex.Message)
        End Try
    End Sub

    Private Sub UdpReceived(ar As IAsyncResult)
        Dim remote As New IPEndPoint(IPAddress.Any, 0)
        Dim data As Byte()
        Dim u = CType(ar.AsyncState, UdpClient)
        Try
            data = u.EndReceive(ar, remote)
        Catch ex As ObjectDisposedException
            Exit Sub
        End Try
        If u Is Udp Then WSJTEndPoint = remote
        Try
            Dim d = ParseMessage(data, u Is LogUdp OrElse LogUdp Is Nothing)
            If d IsNot Nothing AndAlso WSJTBandDetails1 IsNot Nothing Then
                WSJTBandDetails1.BeginInvoke(Sub() WSJTBandDetails1.SetWSJTBandmap(d(0), CShort(d(1)), d(2), d(3), d(4), d(5), d(6), d(7), d(8)))
            End If
        Catch ex As Exception
            DebugLog("WSJTCode message error", ex.Message)
        End Try
        u.BeginReceive(AddressOf UdpReceived, u)
    End Sub

    ''' <summary>
    ''' Reads one WSJT-X message. For a Decode it returns the SetWSJTBandmap arguments: time, background
    ''' (0 for a CQ), call, audio offset, message, data string (what a Reply sends back), grid, mode,
    ''' SNR. Status messages only keep the mode; other types return Nothing. Where logging is set, a
    ''' Logged ADIF (type 12), or plain ADIF as WSJT-X broadcasts to the logging port, goes to the log.
    ''' </summary>
    Public Function ParseMessage(data As Byte(), Optional logging As Boolean = False) As String()
        Using r As New BinaryReader(New MemoryStream(data))
            If ReadUInt32(r) <> Magic Then
                If logging Then LogAdif(Encoding.UTF8.GetString(data))
                Return Nothing
            End If
            ReadUInt32(r) ' schema
            Dim type = ReadUInt32(r)
            WSJTId = ReadUtf8(r)
            Select Case type
                Case 1 ' Status
                    r.ReadBytes(8) ' dial frequency
                    StatusMode = ReadUtf8(r)
                    Return Nothing
                Case 2 ' Decode
                    r.ReadByte() ' new
                    Dim ms = ReadUInt32(r)
                    Dim snr = BitConverter.ToInt32(BitConverter.GetBytes(ReadUInt32(r)), 0)
                    Dim dt = BitConverter.ToDouble(BitConverter.GetBytes(ReadUInt64(r)), 0)
                    Dim df = ReadUInt32(r)
                    Dim mode = ReadUtf8(r)
                    Dim msg = ReadUtf8(r)
                    Dim lowConfidence = r.ReadByte()
                    Dim words = msg.Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)
                    Dim isCQ = words.Length > 1 AndAlso words(0) = "CQ"
                    Dim callsgn As String = ""
                    If isCQ Then
                        ' "CQ K1ABC FN42" or "CQ DX K1ABC FN42"
                        callsgn = If(words.Length > 3, words(2), words(1))
                    ElseIf words.Length > 1 Then
                        callsgn = words(1)
                    End If
                    Dim grid As String = ""
                    If words.Length > 2 AndAlso words(words.Length - 1) Like "[A-R][A-R]##" AndAlso words(words.Length - 1) <> "RR73" Then grid = words(words.Length - 1)
                    Dim stime = TimeSpan.FromMilliseconds(ms).ToString("hhmmss")
                    ' Tab-separated: FT8's mode code is "~".
                    Dim dataString = String.Join(vbTab, ms, snr, dt.ToString(Globalization.CultureInfo.InvariantCulture), df, mode, msg, lowConfidence)
                    Return New String() {stime, If(isCQ, "0", "1"), callsgn, CStr(df), msg, dataString, grid, If(StatusMode = "", mode, StatusMode), CStr(snr)}
                Case 12 ' Logged ADIF
                    If logging Then LogAdif(ReadUtf8(r))
            End Select
        End Using
        Return Nothing
    End Function

    ' Called on the receiving thread: the main window's log is reached from this form's UI thread.
    Private Sub LogAdif(adif As String)
        If InStr(1, adif, "<eor>", CompareMethod.Text) = 0 Then Exit Sub
        If InStr(1, adif, "<EOH>", CompareMethod.Text) = 0 Then adif = "<EOH>" & adif
        BeginInvoke(Sub() NewLogSQLite.ImportExternalADIFStringInvoke(adif))
    End Sub

    ''' <summary>
    ''' Sends a Reply (type 4) for the decode held in the data string, as if it were double-clicked
    ''' in WSJT-X.
    ''' </summary>
    Public Sub SendMessage4toWSJT(dataString As String)
        Dim f = dataString.Split(ControlChars.Tab)

        If f.Length < 7 Then Exit Sub
        Dim w = NewMessage(4)
        WriteUInt32(w, CUInt(f(0)))
        WriteBytes(w, BitConverter.GetBytes(CInt(f(1))))
        WriteBytes(w, BitConverter.GetBytes(Double.Parse(f(2), Globalization.CultureInfo.InvariantCulture)))
        WriteUInt32(w, CUInt(f(3)))
        WriteUtf8(w, f(4))
        WriteUtf8(w, f(5))
        w.Write(CByte(f(6)))
        w.Write(CByte(0)) ' modifiers
        Send(w)
    End Sub

    ''' <summary>
    ''' Colours a call in WSJT-X (HighlightCallsign, type 13): worked before (-1) gets DupeColor,
    ''' otherwise QColor.
    ''' </summary>
    Public Sub SendColorMessage(mult As Integer, callsgn As String)
        Dim w = NewMessage(13)
        WriteUtf8(w, callsgn)
        WriteColor(w, If(mult = -1, DupeColor, QColor))
        WriteColor(w, Color.Black)
        w.Write(CByte(1)) ' highlight last only
        Send(w)
    End Sub

    Public Sub JTDXExternalLoggingTCPConnectionSetup()
        Try
            Dim ip = IPAddress.Parse(GetSettings("JTDXExternalLoggingTCPIP", "127.0.0.1"))
            JTDXExternalLoggingTcpListener = New TcpListener(ip, CInt(Val(GetSettings("JTDXExternalLoggingTCPPort", "52001"))))
            JTDXExternalLoggingTcpListener.Start()
            Dim t As New Thread(AddressOf JTDXListening) With {.IsBackground = True}
            t.Start(JTDXExternalLoggingTcpListener)
        Catch ex As Exception
            JTDXExternalLoggingTcpListener = Nothing
            DebugLog("JTDX logging listen error", ex.Message)
        End Try
    End Sub

    Public Sub CloseJTDXExternalLoggingTCPConnection()
        If JTDXExternalLoggingTcpListener IsNot Nothing Then JTDXExternalLoggingTcpListener.Stop()
        JTDXExternalLoggingTcpListener = Nothing
    End Sub

    ' Each connection carries ADIF text; complete records go to the main window's log.
    Private Sub JTDXListening(listener As Object)
        Try
            Do
                Using client = CType(listener, TcpListener).AcceptTcpClient(), reader As New StreamReader(client.GetStream(), Encoding.ASCII)
                    Dim adif = reader.ReadToEnd()
                    If InStr(1, adif, "<eor>", CompareMethod.Text) > 0 Then
                        LoggedviaJTDXTCP = True
                        If InStr(1, adif, "<EOH>", CompareMethod.Text) = 0 Then adif = "<EOH>" & adif
                        NewLogSQLite.ImportExternalADIFStringInvoke(adif)
                    End If
                End Using
            Loop
        Catch ex As SocketException
            ' listener stopped
        Catch ex As ObjectDisposedException
        End Try
    End Sub

    Private Sub WSJTCode_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        If Udp IsNot Nothing Then Udp.Close()
        If LogUdp IsNot Nothing Then LogUdp.Close()
        Udp = Nothing
        LogUdp = Nothing
    End Sub

#Region "QDataStream (big-endian) reading and writing"
    Private Function ReadUInt32(r As BinaryReader) As UInteger
        Dim b = r.ReadBytes(4)
        Array.Reverse(b)
        Return BitConverter.ToUInt32(b, 0)
    End Function

    Private Function ReadUInt64(r As BinaryReader) As ULong
        Dim b = r.ReadBytes(8)
        Array.Reverse(b)
        Return BitConverter.ToUInt64(b, 0)
    End Function

    Private Function ReadUtf8(r As BinaryReader) As String
        Dim n = ReadUInt32(r)
        If n = &HFFFFFFFFUI Then Return ""
        Return Encoding.UTF8.GetString(r.ReadBytes(CInt(n)))
    End Function

    ' Writes little-endian bytes in network order.
    Private Sub WriteBytes(w As BinaryWriter, b As Byte())
        Array.Reverse(b)
        w.Write(b)
    End Sub

    Private Sub WriteUInt32(w As BinaryWriter, v As UInteger)
        WriteBytes(w, BitConverter.GetBytes(v))
    End Sub

    Private Sub WriteUtf8(w As BinaryWriter, s As String)
        Dim b = Encoding.UTF8.GetBytes(s)
        WriteUInt32(w, CUInt(b.Length))
        w.Write(b)
    End Sub

    Private Sub WriteUInt16(w As BinaryWriter, v As Integer)
        w.Write(CByte((v >> 8) And &HFF))
        w.Write(CByte(v And &HFF))
    End Sub

    ' QColor: spec 1 (RGB), then alpha, red, green, blue as 16-bit values, then padding.
    Private Sub WriteColor(w As BinaryWriter, c As Color)
        w.Write(CByte(1))
        WriteUInt16(w, c.A * 257)
        WriteUInt16(w, c.R * 257)
        WriteUInt16(w, c.G * 257)
        WriteUInt16(w, c.B * 257)
        WriteUInt16(w, 0)
    End Sub

    Private Function NewMessage(type As UInteger) As BinaryWriter
        Dim w As New BinaryWriter(New MemoryStream())
        WriteUInt32(w, Magic)
        WriteUInt32(w, 2)
        WriteUInt32(w, type)
        WriteUtf8(w, WSJTId)
        Return w
    End Function

    Private Sub Send(w As BinaryWriter)
        If WSJTEndPoint Is Nothing OrElse Udp Is Nothing Then Exit Sub
        Dim data = CType(w.BaseStream, MemoryStream).ToArray()
        Udp.Send(data, data.Length, WSJTEndPoint)
    End Sub
#End Region
End Class
