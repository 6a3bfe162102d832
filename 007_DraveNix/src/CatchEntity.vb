''' <summary>
''' Holds one station's grid, PHG text, 24 catch slots and its first and last received times. Only
''' setting Grid updates MyBearing and MyDistance.
''' </summary>
<Serializable> Public Class CatchEntity

    Private fGrid As String
    ''' <summary>
    ''' The string literal becomes a DateTime when the field initializes. Field initializers run in
    ''' declaration order, so this is set before fFirstReceived and fLastReceived copy it.
    ''' </summary>
    Public triggerdate As DateTime = "01-01-1900 00:00:01"
    Private fBearing As Integer
    Private fDistance As Integer
    Private fphg As String
    Private fcatches() As String
    Private fFirstReceived As DateTime = triggerdate
    Private fLastReceived As DateTime = triggerdate

#Region "getters setters"

    Public Property Grid As String
        Set(ByVal Value As String)
            fGrid = Value
            ' Bearing and distance are computed only here, from MySettings.Grid as it stands now,
            ' so a later change of the own grid shows up only after Grid is set again.
            fBearing = MaidenheadLocator.Azimuth(GlobalStuff.clsGlobal.MySettings.Grid, fGrid)
            fDistance = MaidenheadLocator.Distance(GlobalStuff.clsGlobal.MySettings.Grid, fGrid)
        End Set
        Get
            Return fGrid
        End Get
    End Property

    Public ReadOnly Property MyBearing As Integer
        Get
            Return fBearing
        End Get
    End Property

    Public ReadOnly Property MyDistance As Integer
        Get
            Return fDistance
        End Get
    End Property

    Public Property PHG As String
        Set(ByVal Value As String)
            fphg = Value
        End Set
        Get
            Return fphg
        End Get
    End Property

    Public Property Catches As String()
        Set(ByVal Value As String())
            fcatches = Value
        End Set
        Get
            Return fcatches
        End Get
    End Property

    Public Property FirstReceived As DateTime
        ''When was it first spotted ?
        Set(ByVal Value As DateTime)
            fFirstReceived = Value
        End Set
        Get
            Return fFirstReceived
        End Get
    End Property

    Public Property LastReceived As DateTime
        Set(ByVal Value As DateTime)
            fLastReceived = Value
        End Set
        Get
            Return fLastReceived
        End Get
    End Property

#End Region

    Public Sub New()
        ' Upper bound 23 gives 24 elements, indices 0 to 23, each starting as a single space
        ' rather than Nothing.
        fcatches = New String(23) {}
        For i = 0 To 23
            fcatches(i) = " "
        Next

    End Sub

	Public Property MyApplication As Object
End Class
