' Stand-in for the PSK core library (pskcoreLib, the program's wrapper of the native PSKCORE.DLL, a
' sound-card PSK31 modem with nine receive channels). A device, so a plain stand-in: it holds what the
' program sets (frequencies, squelch, AFC, modes, PTT port), queues the text it is told to send and
' "sends" it (into SentText, appended to pskcore.sent.txt beside the program) while reporting TX/RX state,
' and turns text fed to it with FeedRx (what the sound card would have decoded) into the core's window
' messages to the registered window. While the sound card runs it receives on channel N (0-8) the text of
' pskcore.rxN.txt beside the program (the file is read, then deleted). Messages:
' &H7E8 data ready, &H7E9 character (wParam = char, lParam = channel), &H7EA status (wParam 1 = TX,
' 0 = RX), &H7EB IMD. Messages are handed to that window's WndProc on its UI thread.
Imports System.Reflection

Public NotInheritable Class pskcoreLib

    Public Const MSG_DATA As Integer = &H7E8
    Public Const MSG_CHAR As Integer = &H7E9
    Public Const MSG_STATUS As Integer = &H7EA

    Private Shared hwnd As IntPtr
    Private Shared ReadOnly rxFreq(8) As Integer
    Private Shared ReadOnly rxEnabled(8) As Boolean
    Private Shared ReadOnly squelch(8) As Integer
    Private Shared ReadOnly afcLimit(8) As Integer
    Private Shared ReadOnly rxMode(8) As Integer
    Private Shared ReadOnly txQueue As New Queue(Of Char)
    Private Shared WithEvents ticker As Timer
    Private Shared stopPending As Boolean
    Private Shared cwidPending As Boolean
    Private Shared ReadOnly Folder As String = AppDomain.CurrentDomain.BaseDirectory

    Public Shared SoundCardRunning As Boolean
    Public Shared IsTransmitting As Boolean
    Public Shared CurrentTXFrequency As Integer
    Public Shared SentText As String = ""
    Public Shared CWIDString As String = ""
    Public Shared ComPort As Integer
    Public Shared ComLines As Integer

    Shared Sub New()
        For i As Integer = 0 To 8
            rxFreq(i) = 500 + 250 * i
            rxEnabled(i) = (i = 0)
        Next
    End Sub

    ''' <summary>Hands one core message to the window registered at start, on its UI thread.</summary>
    Private Shared Sub Post(msg As Integer, wParam As Integer, lParam As Integer)
        Dim ctl As Control = If(hwnd = IntPtr.Zero, Nothing, Control.FromHandle(hwnd))
        If ctl Is Nothing OrElse ctl.IsDisposed Then Return
        Dim m As Message = Message.Create(hwnd, msg, New IntPtr(wParam), New IntPtr(lParam))
        Dim wndProc As MethodInfo = GetType(Control).GetMethod("WndProc", BindingFlags.Instance Or BindingFlags.NonPublic)
        ctl.BeginInvoke(New Action(Sub() wndProc.Invoke(ctl, New Object() {m})))
    End Sub

    Public Shared Function fnStartRXTXSoundCard(handle As IntPtr, deviceIn As Integer, deviceOut As Integer, channels As Integer) As Integer
        hwnd = handle
        SoundCardRunning = True
        If ticker Is Nothing Then ticker = New Timer With {.Interval = 100}
        ticker.Start()
        Return 0
    End Function

    Public Shared Sub fnStopSoundCard()
        SoundCardRunning = False
        If ticker IsNot Nothing Then ticker.Stop()
    End Sub

    ''' <summary>One step of the modem: sends up to 4 queued characters, ends a stopped TX (after a CW ID asked for), reports data ready.</summary>
    Public Shared Sub Pump()
        If IsTransmitting Then
            Dim sent As String = ""
            For i As Integer = 1 To 4
                If txQueue.Count = 0 Then Exit For
                sent &= txQueue.Dequeue()
            Next
            SentText &= sent
            If sent <> "" Then IO.File.AppendAllText(IO.Path.Combine(Folder, "pskcore.sent.txt"), sent)
            If txQueue.Count = 0 AndAlso stopPending Then
                If cwidPending Then fnTransmitCWID() Else EndTX()
            End If
        End If
        Post(MSG_DATA, 0, 0)
    End Sub

    Private Shared Sub ticker_Tick(sender As Object, e As EventArgs) Handles ticker.Tick
        Pump()
        For channel As Integer = 0 To 8
            Dim rxFile As String = IO.Path.Combine(Folder, "pskcore.rx" & channel & ".txt")
            If Not IO.File.Exists(rxFile) Then Continue For
            Dim text As String = IO.File.ReadAllText(rxFile)
            IO.File.Delete(rxFile)
            FeedRx(channel, text)
        Next
    End Sub

    ''' <summary>Text the sound card would have decoded on a channel: one character message each.</summary>
    Public Shared Sub FeedRx(channel As Integer, text As String)
        For Each c As Char In text
            Post(MSG_CHAR, AscW(c), channel)
        Next
    End Sub

    Public Shared Function fnGetFFTData(ByRef first As Integer, start As Integer, [end] As Integer) As Boolean
        Return False ' no signal, no overload
    End Function

    Public Shared Function fnGetVectorData(ByRef first As Integer, channel As Integer) As Integer
        Return 0
    End Function

    Public Shared Function fnGetRXFrequency(channel As Integer) As Integer
        Return rxFreq(Math.Max(0, Math.Min(8, channel)))
    End Function

    Public Shared Sub fnSetRXFrequency(freq As Integer, afc As Integer, channel As Integer)
        If channel >= 0 And channel <= 8 Then rxFreq(channel) = freq
    End Sub

    Public Shared Sub fnSetTXFrequency(freq As Integer)
        CurrentTXFrequency = freq
    End Sub

    Public Shared Function fnGetSignalLevel(channel As Integer) As Integer
        Return 0
    End Function

    Public Shared Function fnGetClosestPeak(lo As Integer, hi As Integer) As Integer
        Return (lo + hi) \ 2
    End Function

    Public Shared Function fnGetNumActiveRXChannels() As Integer
        Dim n As Integer
        For Each b In rxEnabled
            If b Then n += 1
        Next
        Return n
    End Function

    Public Shared Sub fnEnableRXChannel(channel As Integer, state As Integer)
        If channel >= 0 And channel <= 8 Then rxEnabled(channel) = (state <> 0)
    End Sub

    Public Shared Sub fnSetSquelchThreshold(level As Integer, response As Integer, channel As Integer)
        If channel >= 0 And channel <= 8 Then squelch(channel) = level
    End Sub

    Public Shared Sub fnSetAFCLimit(limit As Integer, channel As Integer)
        If channel >= 0 And channel <= 8 Then afcLimit(channel) = limit
    End Sub

    Public Shared Sub fnSetFFTMode(average As Integer, maxScale As Integer, clip As Integer)
    End Sub

    Public Shared Sub fnSetRXPSKMode(mode As Integer, channel As Integer)
        If channel >= 0 And channel <= 8 Then rxMode(channel) = mode
    End Sub

    Public Shared Sub fnSetComPort(port As Integer, lines As Integer)
        ComPort = port : ComLines = lines
    End Sub

    ''' <summary>flag 1 marks a control code: 1 = back to receive when the queue is empty, 2 = send the
    ''' CW ID at the end of the transmission, 3 = no squelch tail. Other control characters (the macro
    ''' markers 3, 4, 5) are not sent as text; backspace, line feed and carriage return are.</summary>
    Public Shared Sub fnSendTXCharacter(c As Integer, flag As Integer)
        If flag <> 0 Then
            If c = 1 Then fnStopTX()
            If c = 2 Then cwidPending = True
            Return
        End If
        If c < 32 AndAlso c <> 8 AndAlso c <> 10 AndAlso c <> 13 Then Return
        txQueue.Enqueue(ChrW(c))
    End Sub

    Public Shared Sub fnSendTXString(text As String)
        For Each c As Char In text
            txQueue.Enqueue(c)
        Next
    End Sub

    Public Shared Function fnGetTXCharsRemaining() As Integer
        Return txQueue.Count
    End Function

    Public Shared Sub fnStartTX(mode As Integer)
        stopPending = False
        If IsTransmitting Then Return
        IsTransmitting = True
        Post(MSG_STATUS, 1, 0)
    End Sub

    ''' <summary>Back to receive once the queued text has gone out.</summary>
    Public Shared Sub fnStopTX()
        If Not IsTransmitting Then Return
        stopPending = True
        If txQueue.Count = 0 AndAlso Not cwidPending Then EndTX()
    End Sub

    Public Shared Sub fnAbortTX()
        txQueue.Clear()
        If IsTransmitting Then EndTX()
    End Sub

    Private Shared Sub EndTX()
        IsTransmitting = False
        stopPending = False
        Post(MSG_STATUS, 0, 0)
    End Sub

    Public Shared Sub fnSetCWIDString(text As String)
        CWIDString = text
    End Sub

    Public Shared Sub fnTransmitCWID()
        cwidPending = False
        If IsTransmitting Then fnSendTXString(" " & CWIDString)
    End Sub

    Public Shared Function fnGetDLLVersion() As Integer
        Return 100
    End Function

End Class
