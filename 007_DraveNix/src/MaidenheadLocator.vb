''' <summary>
''' Bearing and distance between two Maidenhead grid squares, through Module1's grid conversions
''' (LatFromGrid, LongFromGrid, Bearing, DistanceFrom). Used by CatchEntity.
''' </summary>
Public Class MaidenheadLocator

    ''' <summary>Bearing in whole degrees from grid1 to grid2.</summary>
    Public Shared Function Azimuth(ByVal grid1 As String, ByVal grid2 As String) As Integer
        Return CInt(Bearing(LatFromGrid(grid1), LongFromGrid(grid1), LatFromGrid(grid2), LongFromGrid(grid2)))
    End Function

    ''' <summary>Distance in whole km from grid1 to grid2.</summary>
    Public Shared Function Distance(ByVal grid1 As String, ByVal grid2 As String) As Integer
        Return CInt(DistanceFrom(LatFromGrid(grid1), LongFromGrid(grid1), LatFromGrid(grid2), LongFromGrid(grid2)))
    End Function

End Class
