' Stand-in for GMap.NET's Windows Forms map control. The real control downloads map tiles from
' online map servers (none reachable here). This one is a plain control that holds the overlays
' and markers the program adds and draws them on a blank world grid (longitude/latitude lines),
' each marker as a dot with its tooltip text. Only the members the program uses are present.

Public Structure PointLatLng
    Private _lat As Double
    Private _lng As Double
    Public Sub New(ByVal lat As Double, ByVal lng As Double)
        _lat = lat
        _lng = lng
    End Sub
    Public Property Lat As Double
        Get
            Return _lat
        End Get
        Set(ByVal value As Double)
            _lat = value
        End Set
    End Property
    Public Property Lng As Double
        Get
            Return _lng
        End Get
        Set(ByVal value As Double)
            _lng = value
        End Set
    End Property
End Structure

Public Enum MouseWheelZoomType
    MousePositionAndCenter
    MousePositionWithoutCenter
    ViewCenter
End Enum

Namespace MapProviders
    Public Class GMapProvider
        Private ReadOnly _name As String
        Friend Sub New(ByVal name As String)
            _name = name
        End Sub
        Public ReadOnly Property Name As String
            Get
                Return _name
            End Get
        End Property
    End Class

    Public NotInheritable Class GMapProviders
        Private Sub New()
        End Sub
        Public Shared ReadOnly EmptyProvider As New GMapProvider("None")
        Public Shared ReadOnly GoogleMap As New GMapProvider("GoogleMap")
        Public Shared ReadOnly GoogleSatelliteMap As New GMapProvider("GoogleSatelliteMap")
    End Class
End Namespace

Namespace WindowsForms
    Public Enum HelperLineOptions
        DontShow
        DontShowHelperLines = DontShow
        ShowAlways
        ShowOnModifierKey
    End Enum

    Public Enum ScaleModes
        [Integer]
        Fractional
        Dynamic
        ScaleUp
    End Enum

    Public Enum MarkerTooltipMode
        OnMouseOver
        Never
        Always
    End Enum

    Public MustInherit Class GMapMarker
        Private _position As PointLatLng
        Protected Sub New(ByVal p As PointLatLng)
            _position = p
        End Sub
        Public Property Position As PointLatLng
            Get
                Return _position
            End Get
            Set(ByVal value As PointLatLng)
                _position = value
            End Set
        End Property
        Public Property ToolTipText As String
        Public Property ToolTipMode As MarkerTooltipMode = MarkerTooltipMode.OnMouseOver
        Public Property IsVisible As Boolean = True
        Friend MustOverride ReadOnly Property Color As Color
    End Class

    Public Class GMapOverlay
        Public ReadOnly Property Markers As New List(Of GMapMarker)
    End Class

    Public Class GMapControl
        Inherits UserControl

        Public ReadOnly Property Overlays As New List(Of GMapOverlay)
        Public Property MapProvider As MapProviders.GMapProvider = MapProviders.GMapProviders.EmptyProvider
        Public Property Position As PointLatLng
        Public Property Zoom As Double = 2
        Public Property MinZoom As Integer
        Public Property MaxZoom As Integer = 17
        Public Property Bearing As Single
        Public Property CanDragMap As Boolean = True
        Public Property DragButton As MouseButtons = MouseButtons.Right
        Public Property EmptyTileColor As Color = Color.Navy
        Public Property GrayScaleMode As Boolean
        Public Property NegativeMode As Boolean
        Public Property HelperLineOption As HelperLineOptions
        Public Property LevelsKeepInMemory As Integer
        Public Property MarkersEnabled As Boolean = True
        Public Property PolygonsEnabled As Boolean = True
        Public Property RoutesEnabled As Boolean = True
        Public Property MouseWheelZoomEnabled As Boolean = True
        Public Property MouseWheelZoomType As MouseWheelZoomType
        Public Property RetryLoadTile As Integer
        Public Property ScaleMode As ScaleModes
        Public Property SelectedAreaFillColor As Color
        Public Property ShowTileGridLines As Boolean

        Public Sub New()
            DoubleBuffered = True
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g As Graphics = e.Graphics
            Dim w As Integer = ClientSize.Width, h As Integer = ClientSize.Height
            If w <= 0 OrElse h <= 0 Then Return
            Using grid As New Pen(Color.FromArgb(80, ForeColor))
                For lon As Integer = -180 To 180 Step 30
                    Dim x As Single = CSng((lon + 180) / 360.0 * w)
                    g.DrawLine(grid, x, 0, x, h)
                Next
                For lat As Integer = -90 To 90 Step 30
                    Dim y As Single = CSng((90 - lat) / 180.0 * h)
                    g.DrawLine(grid, 0, y, w, y)
                Next
            End Using
            If Not MarkersEnabled Then Return
            For Each o As GMapOverlay In Overlays
                For Each m As GMapMarker In o.Markers
                    If Not m.IsVisible Then Continue For
                    Dim x As Single = CSng((m.Position.Lng + 180) / 360.0 * w)
                    Dim y As Single = CSng((90 - m.Position.Lat) / 180.0 * h)
                    Using b As New SolidBrush(m.Color)
                        g.FillEllipse(b, x - 4, y - 4, 8, 8)
                    End Using
                    If m.ToolTipMode = MarkerTooltipMode.Always AndAlso Not String.IsNullOrEmpty(m.ToolTipText) Then
                        g.DrawString(m.ToolTipText, Font, Brushes.Black, x + 5, y - 6)
                    End If
                Next
            Next
        End Sub
    End Class
End Namespace

Namespace WindowsForms.Markers
    Public Enum GMarkerGoogleType
        none = 0
        blue
        green
        red
    End Enum

    Public Class GMarkerGoogle
        Inherits GMapMarker
        Private ReadOnly _type As GMarkerGoogleType
        Public Sub New(ByVal p As PointLatLng, ByVal type As GMarkerGoogleType)
            MyBase.New(p)
            _type = type
        End Sub
        Friend Overrides ReadOnly Property Color As Color
            Get
                Select Case _type
                    Case GMarkerGoogleType.red : Return Drawing.Color.Red
                    Case GMarkerGoogleType.blue : Return Drawing.Color.Blue
                    Case GMarkerGoogleType.green : Return Drawing.Color.Green
                    Case Else : Return Drawing.Color.Black
                End Select
            End Get
        End Property
    End Class
End Namespace
