' Stand-in for the OmniRig COM server (ProgID "OmniRig.OmniRigX"), which drives real radios over
' a serial port on Windows and is not available here. It holds two rigs in memory: each keeps the
' frequency, mode and TX state the program sets, reads them back, and raises ParamsChange
' on the engine as the real server does when a value changes. No radio is driven.
Imports System.Runtime.InteropServices

Public Enum RigParamX
    PM_UNKNOWN = &H1
    PM_FREQ = &H2
    PM_FREQA = &H4
    PM_FREQB = &H8
    PM_PITCH = &H10
    PM_RITOFFSET = &H20
    PM_RIT0 = &H40
    PM_VFOAA = &H80
    PM_VFOAB = &H100
    PM_VFOBA = &H200
    PM_VFOBB = &H400
    PM_VFOA = &H800
    PM_VFOB = &H1000
    PM_VFOEQUAL = &H2000
    PM_VFOSWAP = &H4000
    PM_SPLITON = &H8000
    PM_SPLITOFF = &H10000
    PM_RITON = &H20000
    PM_RITOFF = &H40000
    PM_XITON = &H80000
    PM_XITOFF = &H100000
    PM_RX = &H200000
    PM_TX = &H400000
    PM_CW_U = &H800000
    PM_CW_L = &H1000000
    PM_SSB_U = &H2000000
    PM_SSB_L = &H4000000
    PM_DIG_U = &H8000000
    PM_DIG_L = &H10000000
    PM_AM = &H20000000
    PM_FM = &H40000000
End Enum

Public Enum RigStatusX
    ST_NOTCONFIGURED = 0
    ST_DISABLED = 1
    ST_PORTBUSY = 2
    ST_NOTRESPONDING = 3
    ST_ONLINE = 4
End Enum

<ComVisible(True), ProgId("OmniRig.OmniRigX")>
Public Class OmniRigX
    Public Event StatusChange(ByVal RigNumber As Integer)
    Public Event ParamsChange(ByVal RigNumber As Integer, ByVal Params As Integer)

    Private ReadOnly _rig1 As RigX
    Private ReadOnly _rig2 As RigX

    Public Sub New()
        _rig1 = New RigX(Me, 1)
        _rig2 = New RigX(Me, 2)
    End Sub

    Public ReadOnly Property InterfaceVersion As Integer
        Get
            Return &H101
        End Get
    End Property

    Public ReadOnly Property Rig1 As RigX
        Get
            Return _rig1
        End Get
    End Property

    Public ReadOnly Property Rig2 As RigX
        Get
            Return _rig2
        End Get
    End Property

    ' The real server shows its setup dialog; the stand-in only keeps the flag.
    Public Property DialogVisible As Boolean

    Friend Sub OnParamsChange(ByVal rigNumber As Integer, ByVal params As Integer)
        RaiseEvent ParamsChange(rigNumber, params)
    End Sub
End Class

<ComVisible(True)>
Public Class RigX
    Private ReadOnly _engine As OmniRigX
    Private ReadOnly _number As Integer
    Private _freqA As Integer = 14074000
    Private _freqB As Integer = 14074000
    Private _mode As RigParamX = RigParamX.PM_SSB_U
    Private _tx As RigParamX = RigParamX.PM_RX
    Private _status As RigStatusX = RigStatusX.ST_ONLINE

    Friend Sub New(ByVal engine As OmniRigX, ByVal number As Integer)
        _engine = engine
        _number = number
    End Sub

    Public ReadOnly Property Status As RigStatusX
        Get
            Return _status
        End Get
    End Property

    Public ReadOnly Property StatusStr As String
        Get
            Select Case _status
                Case RigStatusX.ST_ONLINE : Return "On-line"
                Case RigStatusX.ST_NOTCONFIGURED : Return "Rig is not configured"
                Case RigStatusX.ST_DISABLED : Return "Rig is disabled"
                Case RigStatusX.ST_PORTBUSY : Return "Port is not available"
                Case Else : Return "Rig is not responding"
            End Select
        End Get
    End Property

    Public Property Freq As Integer
        Get
            Return _freqA
        End Get
        Set(ByVal value As Integer)
            _freqA = value
            Changed(RigParamX.PM_FREQ)
        End Set
    End Property

    Public Property FreqA As Integer
        Get
            Return _freqA
        End Get
        Set(ByVal value As Integer)
            _freqA = value
            Changed(RigParamX.PM_FREQA)
        End Set
    End Property

    Public Property FreqB As Integer
        Get
            Return _freqB
        End Get
        Set(ByVal value As Integer)
            _freqB = value
            Changed(RigParamX.PM_FREQB)
        End Set
    End Property

    Public Property Mode As RigParamX
        Get
            Return _mode
        End Get
        Set(ByVal value As RigParamX)
            _mode = value
            Changed(value)
        End Set
    End Property

    Public Property Tx As RigParamX
        Get
            Return _tx
        End Get
        Set(ByVal value As RigParamX)
            _tx = value
            Changed(value)
        End Set
    End Property

    Public Function GetRxFrequency() As Integer
        Return _freqA
    End Function

    Public Function GetTxFrequency() As Integer
        Return _freqA
    End Function

    ' Sets both VFOs to the frequency (split off); 0 keeps the frequency.
    Public Sub SetSimplexMode(ByVal freq As Integer)
        If freq <> 0 Then
            _freqA = freq
            _freqB = freq
        End If
        Changed(RigParamX.PM_FREQ Or RigParamX.PM_SPLITOFF)
    End Sub

    Private Sub Changed(ByVal params As Integer)
        _engine.OnParamsChange(_number, params)
    End Sub
End Class
