' Keys a transmitter for push-to-talk by raising a serial port's RTS and/or DTR line, and passes
' the same port number and line choice to pskcoreLib.fnSetComPort. The PTTType setter and Toggle
' both read COMPort, RTS and DTR, so set those before assigning PTTType or keying. PTTType 0 turns
' off keying in Toggle, and PTTType 1 gives the library port 0.
Imports System.IO.Ports
Public Class PTTPort
    Implements IDisposable
    ''' <summary>
    ''' Open only while transmitting; while it is open, its RtsEnable and DtrEnable settings hold
    ''' the chosen lines high.
    ''' </summary>
    Private ptt As New System.IO.Ports.SerialPort
    Private fPorts() As String = SerialPort.GetPortNames()

    ReadOnly Property Ports() As String()
        Get
            Return fPorts
        End Get
    End Property

    Private fCOMPort As String = "COM1"
    Property COMPort() As String
        Get
            Return fCOMPort
        End Get
        Set(ByVal value As String)
            fCOMPort = value
            If fCOMPort = "NONE" Then
                pskcoreLib.fnSetComPort(0, 0)
            End If
        End Set
    End Property

    Private fRTS As Boolean = True
    Property RTS() As Boolean
        Get
            Return fRTS
        End Get
        Set(ByVal value As Boolean)
            fRTS = value
        End Set
    End Property

    Private fDTR As Boolean = True
    Property DTR() As Boolean
        Get
            Return fDTR
        End Get
        Set(ByVal value As Boolean)
            fDTR = value
        End Set
    End Property

    Private fptttype As Integer
    Property PTTType() As Integer
        Get
            Return fptttype
        End Get
        Set(ByVal value As Integer)
            fptttype = value
            ' Type 1 and port "NONE" both give the library port 0, mode 0.
            If fptttype = 1 Then
                pskcoreLib.fnSetComPort(0, 0)
                Exit Property
            End If
            If fCOMPort = "NONE" Then
                pskcoreLib.fnSetComPort(0, 0)
                Exit Property
            Else
                ' The port number is the name's trailing digits, so "COM4" gives 4 and "/dev/ttyS0" 0.
                Dim txt As Integer = CInt(System.Text.RegularExpressions.Regex.Match(fCOMPort, "\d+$").Value)
                ' The library gets mode 3 for both lines, 2 for DTR only and 1 for RTS only; with
                ' neither line selected, no call is made.
                If fDTR And fRTS Then pskcoreLib.fnSetComPort(txt, 3)
                If fDTR And Not fRTS Then pskcoreLib.fnSetComPort(txt, 2)
                If fRTS And Not fDTR Then pskcoreLib.fnSetComPort(txt, 1)
            End If
        End Set
    End Property

    Sub New()
        Dim th As New ThreadExceptionHandler
        AddHandler Application.ThreadException, AddressOf th.Application_ThreadException

        ptt.RtsEnable = False
        ptt.DtrEnable = False
        ' The sort is alphabetic, so "COM10" comes before "COM2".
        Array.Sort(fPorts)
    End Sub

    Sub Toggle(ByVal state As Boolean)
        If fCOMPort = "NONE" Or fptttype = 0 Then Exit Sub
        If state = True Then
            ' A second key-down while the port is open does nothing, so RTS and DTR changes take
            ' effect only at the next open.
            If ptt.IsOpen Then Exit Sub
            ptt.RtsEnable = fRTS
            ptt.DtrEnable = fDTR
            ptt.PortName = fCOMPort
            ptt.Open()
        Else
            ptt.Close()
        End If
    End Sub

    Protected Overridable Overloads Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            ptt.Dispose()
        End If
    End Sub

    Overloads Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
End Class
