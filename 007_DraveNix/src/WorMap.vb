Imports GMap.NET
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.Markers

''' <summary>
''' Utility - "WorMap" window: a world map with the own station (MYInformation latitude/longitude,
''' longitude west positive as stored).
''' </summary>
Public Class WorMap
    Inherits Form

    Friend WithEvents Map As New GMapControl

    Public Sub New()
        Text = "World Map"
        ClientSize = New Size(720, 380)
        Map.Dock = DockStyle.Fill
        Controls.Add(Map)
    End Sub

    Private Sub WorMap_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim overlay As New GMapOverlay()
        Dim own As New GMarkerGoogle(New PointLatLng(MyLatitude, MyLongitude * -1), GMarkerGoogleType.red)
        own.ToolTipText = MyCall
        own.ToolTipMode = MarkerTooltipMode.Always
        overlay.Markers.Add(own)
        Map.Overlays.Add(overlay)
        Map.Position = own.Position
    End Sub
End Class
