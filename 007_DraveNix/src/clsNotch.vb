''' <summary>
''' Holds a notch as a centre frequency and a width, derives its lower and upper edges from them,
''' and keeps two flags. Each setter of CenterFreq or WidthFreq recomputes both edges, so the edges
''' stay centred on the notch. Until one of those setters runs, LowerFreq and UpperFreq stay 0
''' whatever the default width.
''' </summary>
Public Class clsNotch
    Private fUpperFreq As Integer
    Private fLowerFreq As Integer = 0

    Private fCenterFreq As Integer = 0
    ''' <summary>
    ''' This default width only affects the edges once a setter runs.
    ''' </summary>
    Private fWidthFreq As Integer = 16
    Private fEnabled As Boolean = False
    Private fScanUp As Boolean = False

    Public ReadOnly Property UpperFreq As Integer
        Get
            Return fUpperFreq
        End Get
    End Property

    Public ReadOnly Property LowerFreq As Integer
        Get
            Return fLowerFreq
        End Get
    End Property

    Public Property CenterFreq As Integer
        Get
            Return fCenterFreq
        End Get
        Set(value As Integer)
            fCenterFreq = value
            ' Integer division halves the width: a centre of 1000 with a width of 16 gives edges
            ' of 992 and 1008.
            fLowerFreq = fCenterFreq - fWidthFreq \ 2
            fUpperFreq = CenterFreq + fWidthFreq \ 2
        End Set
    End Property

    Public Property WidthFreq As Integer
        Get
            Return fWidthFreq
        End Get
        Set(value As Integer)
            fWidthFreq = value
            ' When IsOdd reports the width as odd, it is raised by one so it splits evenly on
            ' either side; for example, 15 becomes 16.
            If GlobalStuff.clsGlobal.IsOdd(value) Then
                fWidthFreq += 1
            End If
            fLowerFreq = fCenterFreq - fWidthFreq \ 2
            fUpperFreq = CenterFreq + fWidthFreq \ 2
        End Set
    End Property

    Public Property Enabled As Boolean
        Get
            Return fEnabled
        End Get
        Set(value As Boolean)
            ' The value is only stored; nothing in this class reads Enabled or ScanUp.
            fEnabled = value

        End Set
    End Property

    Public Property ScanUp As Boolean
        Get
            Return fScanUp
        End Get
        Set(value As Boolean)
            fScanUp = value

        End Set
    End Property


End Class
