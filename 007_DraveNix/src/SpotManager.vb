''' <summary>
''' Keeps an in-memory list of Spot objects mirroring the SQLite Spots table, reached through the
''' shared Miscconnection and Misccommand. CreateSpotRow turns raw fields into a Spot, drops stale
''' ones and fills in location data. AddSpottoDB stores that spot with ToRow, then Refresh rebuilds
''' _InnerList from the whole table. Initialize must run first: it opens the connection, resets mCol
''' and purges spots older than MaxSpotAge minutes. Refresh closes the connection when it finishes,
''' so every other database method reopens it whenever it finds it closed.
''' </summary>
Friend Class SpotManager
    Implements ICollection(Of Spot)
    Public SMan As SpotManager
    Public Delegate Sub SpotsAddedEventHandler()
    Public Event SpotsAdded As SpotsAddedEventHandler
    Public SQL As String
    Private _InnerList As List(Of Spot) = New List(Of Spot)
    Private _QuedSpots As List(Of Spot) = New List(Of Spot)
    Private dbCommand As String = ""
    Private bindingSrc As BindingSource

    Private Sub InitializeDb()
        ' Opens only from the Closed state, so calling it while the connection is already open
        ' does nothing.
        If Miscconnection.State = ConnectionState.Closed Then Miscconnection.Open()
    End Sub
    Private Sub CloseDb()
        Miscconnection.Close()
    End Sub

    Public Sub Initialize()
        Call InitializeDb()
        ' mCol starts as a fresh empty list until Add or AddSpottoDB points it at _InnerList.
        mCol = New List(Of Spot)
        DeleteAllSpotsByMaxAge()
    End Sub
    Public Sub DeleteAllSpots()

        If Miscconnection.State = ConnectionState.Closed Then Miscconnection.Open()
        ' Empties the table only; _InnerList keeps its spots until the next Refresh or Clear.
        Misccommand.CommandText = "delete FROM Spots "
        Dim reccount As Integer = Misccommand.ExecuteNonQuery

    End Sub
    Public Sub EnqueSpots()

    End Sub

    ''' <summary>
    ''' Returns Nothing when CreateSpotRow rejects the input or ToRow does not return True. On
    ''' success it returns the new Spot after the list has been reloaded from the table.
    ''' </summary>
    Public Function AddSpottoDB(ByVal c As String, ByVal ts As DateTime, ByVal f As String, ByVal cm As String, ByVal qsx As Double,
                 ByVal sp As String, ByVal Mode As String, ByVal Grid As String,
                 ByVal AudF As String, ByVal Dupe As Boolean, ByVal spotType As String, ByVal radiomode As String, ByVal DataStr As String) As Spot
        Dim Added As Boolean = False

        Dim result = False
        Dim s = CreateSpotRow(c, ts, f, cm, qsx, sp, Mode, Grid, AudF, Dupe, spotType, radiomode, DataStr)
        If s IsNot Nothing Then result = s.ToRow()
        If result = True Then
            ' The new spot reaches the list only by this full reload, whose rows arrive in the
            ' query's Freq order. mCol then refers to the same List object as _InnerList, so later
            ' changes to one show in the other.
            Refresh(True)
            mCol = _InnerList
            AddSpottoDB = s

            If s Is Nothing Then

            End If
        End If


    End Function
    Public Function CreateSpotRow(ByVal c As String, ByVal ts As DateTime, ByVal f As String, ByVal cm As String, ByVal qsx As Double,
                              ByVal sp As String, ByVal Mode As String, ByVal Grid As String,
                              ByVal AudF As String, ByVal Dupe As Boolean, ByVal spotType As String, ByVal radiomode As String, ByVal DataStr As String) As Spot
        Dim newSpot As Spot = Nothing
        Dim tMe As Long = timeGetTime()
        CreateSpotRow = Nothing

        Try
            ' An empty callsign is rejected before any spot is built.
            If c = "" Then Exit Function
            ' Staleness test, for example: with MaxSpotAge 30 and ts 10:00, the limit is 10:30.
            ' When GMTNow is 10:31 the spot is dropped.
            If DateAdd(DateInterval.Minute, MaxSpotAge, ts) < GMTNow() Then
                DebugLog(" SpotManager Create Spot Row - Old Spot by Time Not adding to Db", c & " - " & ts & " - " & MaxSpotAge)
                Exit Function
            End If
            ' DateDiff counts hour boundaries crossed. With GMTNow 23:50 on day 1 and ts 01:10 on
            ' day 2 the count is 2, so ts moves back to 01:10 on day 1.
            If DateDiff("h", GMTNow(), ts) > 1 Then
                ts = DateAdd("h", -24, ts)
            End If
            newSpot = New Spot
            ' Only "S" and "W" set Type; any other spotType leaves the Spot's default Type.
            Select Case spotType
                Case "S"
                    newSpot.Type = "S"
                Case "W"
                    newSpot.Type = "W"
            End Select

            With newSpot
                CreateSpotRow = newSpot
                ' The callsign is trimmed and limited to 20 characters before prefix and country
                ' lookup use it.
                .CallSign = Mid(Trim(c), 1, 20)
                .SetWPXPrefix()
                ' FindCountry fills the shared Country object, and the fields below copy name,
                ' continent, prefix and fallback coordinates from it.
                Country.FindCountry(.CallSign)
                .Country = Country
                If Len(Grid) > 3 Then
                    .GridSquare = Grid
                End If
                .CountryName = Country.Name
                .Continent = Country.Continent
                .CountryPrefix = Country.CountryPrefix
                ' Coordinates come from the grid when one of at least 4 characters was supplied,
                ' otherwise from the country. They are set before the two grid fallbacks below,
                ' which therefore fill only GridSquare.
                If Len(.GridSquare) > 3 Then
                    .Latitude = LatFromGrid(.GridSquare)
                    .Longitude = LongFromGrid(.GridSquare)
                Else
                    .Latitude = Country.Latitude
                    .Longitude = Country.Longitude
                End If
                ' Without a usable grid argument, a grid found in the comment is tried, then one
                ' derived from the country's coordinates.
                If .GridSquare.Length < 4 Then
                    .GridSquare = GridSquareName(cm)
                End If                         'GridSquare in Comment    
                If .GridSquare = "" Then
                    .GridSquare = GridfromLatLon(Country.Latitude, Country.Longitude)
                End If
                ' A timestamp still in the future after the day shift above is clamped to the
                ' current time.
                If ts < GMTNow() Then
                    .Timestamp = ts
                Else
                    .Timestamp = GMTNow()
                End If
                .Freq = f
                .AudioFreq = AudF
                .Comment = Left(cm & " ", 28)
                ' A QSX equal to the frequency becomes 0. A nonzero value under 1000 is added to
                ' BandFor(f) times 1000. For example, if BandFor(f) returned 14, a qsx of 25 would
                ' become 14025. Larger values are kept as given.
                If qsx <> f Then
                    If qsx < 1000 And qsx <> 0 Then
                        .QSXFreq = qsx + BandFor((f)) * 1000
                    Else
                        .QSXFreq = qsx
                    End If
                Else
                    .QSXFreq = 0
                End If
                ' The spotter is cut to its first 15 characters and trimmed.
                .Spotter = Trim(Mid(sp & " ", 1, 15))
                .Comment = cm
                ' Mode and RadioMode are overwritten only when non-empty, otherwise the Spot keeps
                ' its defaults.
                If Len(Mode) > 0 Then
                    .Mode = Mode
                End If
                If Len(radiomode) > 0 Then
                    .RadioMode = radiomode
                End If
                .IsDupe = Dupe
                .DataStr = DataStr

                If DebugEnabled Then DebugLog("Spotmanager.CreateSpotRow Row added to Spots Dictionary array.", .CallSign & " - " & .Freq & " - " & .Mode)
            End With
            CreateSpotRow = newSpot

        Catch ex As Exception
            DebugLog("SpotManager-CreateRow", ex.Message & vbCrLf & ex.StackTrace & vbCrLf & "Spot:   " & newSpot.CallSign)
            MsgBox("Error # " & Err().Number & " - " & Err().Description & "Spot:   " & newSpot.CallSign & vbCrLf, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Telnet Error")
        End Try

    End Function
    ''' <summary>
    ''' Scans a free-text comment for a 4- or 6-character token that IsValidGridCheck accepts. An
    ''' exception yields an empty result.
    ''' </summary>
    Friend Function GridSquareName(ByVal Comment As String) As String
        Try
            If Comment = "" Then Exit Function
            GridSquareName = "" ''Check comment for Grid Square
            Dim balText As String = Comment.Trim()
            If balText.Length = 0 Then Exit Function
            ' Quotes, angle brackets and hyphens become spaces and runs of whitespace collapse to
            ' one, so "<FN31>-x" splits into "FN31" and "x".
            balText = balText.Replace("'", " ")
            balText = balText.Replace("""", " ")
            balText = balText.Replace("<", " ")
            balText = balText.Replace(">", " ")
            balText = balText.Replace("-", " ")
            balText = Text.RegularExpressions.Regex.Replace(balText, "\s{2,}", " ")
            balText = balText.Trim()
            If balText.Length = 0 Then Exit Function
            Dim bals() As String = Split(balText, " ")
            Dim i As Int16
            For i = 0 To UBound(bals)
                balText = bals(i)
                If balText.Length = 4 OrElse balText.Length = 6 Then
                    If IsValidGridCheck(balText, balText.Length) = True Then
                        ' A valid token replaces the result only when its first four characters
                        ' differ from the current result's. "FN31 FN31pr" keeps "FN31", but "FN31
                        ' JO22" ends as "JO22", so the last distinct square wins.
                        If Left(GridSquareName, 4) <> Left(balText, 4) Then
                            GridSquareName = balText
                        End If

                    End If
                End If
            Next
        Catch ex As Exception
            GridSquareName = ""
            DebugLog("SpotManager.GridSquareName Error", ex.Message & vbCrLf & ex.StackTrace)
        End Try
    End Function

    ''' <summary>
    ''' Rejects the item when it Equals any spot already held and appends it otherwise. The same
    ''' pass adjusts existing spots.
    ''' </summary>
    Public Sub Add(ByVal item As Spot) Implements ICollection(Of Spot).Add

        Dim BalloonSpot As Spot

        For balloonCount = Count - 1 To 0 Step -1
            BalloonSpot = Me.Spot(balloonCount)
            ' The equality test runs before the staleness check, so every held spot, stale or not,
            ' can reject the incoming one.
            If item.Equals(Me.Spot(balloonCount)) Then
                Exit Sub ' Dupe Ignore incoming spot.
            End If
            ' Stale existing spots are only logged and skipped here; nothing is removed from the
            ' list.
            If DateAdd(DateInterval.Minute, MaxSpotAge, BalloonSpot.Timestamp) < GMTNow() Then
                DebugLog(" SpotManager Add Spot Row - Old Spot by Time Not adding to Db", GMTNow() & " - " & BalloonSpot.Timestamp & " - " & MaxSpotAge)
                Continue For
            End If
            ' Existing spots more than one hour boundary ahead of now are moved back 24 hours, as
            ' CreateSpotRow does for new input.
            If DateDiff("h", GMTNow(), BalloonSpot.Timestamp) > 1 Then
                BalloonSpot.Timestamp = DateAdd("h", -24, BalloonSpot.Timestamp)
            End If

        Next
        _InnerList.Add(item)
        mCol = _InnerList


    End Sub

    ''' <summary>
    ''' Skips the duplicate check of the other Add and re-sorts the whole list after each insert.
    ''' </summary>
    Public Sub Add(ByVal item As Spot, ByVal order As SortOrder)
        _InnerList.Add(item)
        Me.Sort(order)

    End Sub

    Public Sub Clear() Implements ICollection(Of Spot).Clear

        _InnerList.Clear()

    End Sub

    Default Public ReadOnly Property Spot(ByVal Key As Integer) As Spot
        Get
            ' Indexes the list directly, so an out-of-range key throws, unlike Item, which returns
            ' Nothing.
            Return _InnerList(Key)
        End Get
    End Property

    Public Function Contains(ByVal item As Spot) As Boolean Implements ICollection(Of Spot).Contains

        Return _InnerList.Contains(item)

    End Function

    Public Sub CopyTo(ByVal array() As Spot, ByVal arrayIndex As Integer) Implements ICollection(Of Spot).CopyTo

        _InnerList.CopyTo(array, arrayIndex)

    End Sub

    Public ReadOnly Property Count() As Integer Implements ICollection(Of Spot).Count

        Get
            Return _InnerList.Count

        End Get

    End Property

    Public Function GetEnumerator() As IEnumerator(Of Spot) Implements IEnumerable(Of Spot).GetEnumerator

        Return _InnerList.GetEnumerator()

    End Function

    Protected Function GetEnumerator1() As System.Collections.IEnumerator Implements IEnumerable.GetEnumerator

        Return Me.GetEnumerator()

    End Function

    Public Function IndexOf(ByVal item As Spot) As Integer
        Return _InnerList.IndexOf(item)
    End Function

    Public Function IndexOf(ByVal item As Spot, ByVal index As Integer) As Integer
        Return _InnerList.IndexOf(item, index)
    End Function

    Public ReadOnly Property IsReadOnly() As Boolean Implements ICollection(Of Spot).IsReadOnly

        Get
            Return False

        End Get

    End Property

    Public ReadOnly Property Item(ByVal index As Integer) As Spot
        Get
            ' Out-of-range indexes, including negatives, return Nothing instead of throwing.
            If index > -1 AndAlso index < _InnerList.Count Then
                Return _InnerList.Item(index)
            Else
                Return Nothing
            End If
        End Get
    End Property

    Public Function Remove(ByVal item As Spot) As Boolean Implements ICollection(Of Spot).Remove

        Return _InnerList.Remove(item)

    End Function

    Public Sub RemoveAt(ByVal index As Integer)

        ' Out-of-range indexes are silently ignored.
        If index > -1 AndAlso index < _InnerList.Count Then
            _InnerList.RemoveAt(index)
        End If

    End Sub

    Public Sub Sort()
        Call Sort(SortOrder.Ascending)
    End Sub

    Public Sub Sort(ByVal order As SortOrder)

        Select Case order
            Case sortOrder.Ascending
                ' List.Sort() uses Spot's default comparer, so Spot must be comparable for this to
                ' succeed.
                _InnerList.Sort()
            Case sortOrder.Descending
                ' Descending is an ascending sort followed by a reverse. Any other SortOrder value
                ' leaves the order unchanged.
                _InnerList.Sort()
                _InnerList.Reverse()
        End Select

    End Sub


    Public Sub Refresh(Optional ByVal Sort As Boolean = True)

        If DebugEnabled Then DebugLog("Spotmanager.Refresh Spot Collection Started.", "")
        ' Empties the list from the end by removing each spot by value before the reload.
        For MyListAount As Integer = Me.Count - 1 To 0 Step -1
            Me.Remove(Me(MyListAount))
        Next

        If Miscconnection.State = ConnectionState.Closed Then Miscconnection.Open()
        Using myCommand As New SQLite.SQLiteCommand(Miscconnection)

            Dim CL As Spot

            ' The row order, and therefore the list order after loading, is set here by Freq.
            myCommand.CommandText = "SELECT * FROM Spots ORDER by Freq"

            Dim oAdapt As SQLite.SQLiteDataAdapter = New SQLite.SQLiteDataAdapter(myCommand)
            Dim ds As DataSet = New DataSet
            Dim MyCount As Integer
            oAdapt.Fill(ds, "Spots")
            Dim dt As DataTable = ds.Tables("Spots")

            Try

                For MyCount = 0 To dt.Rows.Count - 1
                    CL = New Spot
                    ' Every column is copied only when it is neither DBNull nor empty after
                    ' conversion to String, so a missing value leaves the Spot's default for that
                    ' field.
                    If Not IsDBNull(dt.Rows(MyCount).Item("Callsign")) Then
                        If Not String.IsNullOrEmpty(dt.Rows(MyCount).Item("Callsign")) Then
                            CL.CallSign = dt.Rows(MyCount).Item("Callsign")
                        End If
                    End If
                    If Not IsDBNull(dt.Rows(MyCount).Item("Freq")) Then
                        If Not String.IsNullOrEmpty(dt.Rows(MyCount).Item("Freq")) Then
                            CL.Freq = Convert.ToString(dt.Rows(MyCount).Item("Freq"), Globalization.CultureInfo.InvariantCulture)
                        End If
                    End If
                    If Not IsDBNull(dt.Rows(MyCount).Item("AudioFreq")) Then
                        If Not String.IsNullOrEmpty(dt.Rows(MyCount).Item("AudioFreq")) Then
                            CL.AudioFreq = dt.Rows(MyCount).Item("AudioFreq")
                        End If
                    End If
                    If Not IsDBNull(dt.Rows(MyCount).Item("Mode")) Then
                        If Not String.IsNullOrEmpty(dt.Rows(MyCount).Item("Mode")) Then
                            CL.Mode = dt.Rows(MyCount).Item("Mode")
                        End If
                    End If
                    If Not IsDBNull(dt.Rows(MyCount).Item("Band")) Then
                        If Not String.IsNullOrEmpty(dt.Rows(MyCount).Item("Band")) Then
                            CL.Band = Convert.ToSingle(dt.Rows(MyCount).Item("Band"), Globalization.CultureInfo.InvariantCulture)
                        End If
                    End If
                    If Not IsDBNull(dt.Rows(MyCount).Item("TimeStamp")) Then
                        If Not String.IsNullOrEmpty(dt.Rows(MyCount).Item("TimeStamp")) Then
                            CL.Timestamp = dt.Rows(MyCount).Item("TimeStamp")
                        End If
                    End If
                    If Not IsDBNull(dt.Rows(MyCount).Item("QSXFreq")) Then
                        If Not String.IsNullOrEmpty(dt.Rows(MyCount).Item("QSXFreq")) Then
                            CL.QSXFreq = dt.Rows(MyCount).Item("QSXFreq")
                        End If
                    End If
                    If Not IsDBNull(dt.Rows(MyCount).Item("Comment")) Then
                        If Not String.IsNullOrEmpty(dt.Rows(MyCount).Item("Comment")) Then
                            CL.Comment = dt.Rows(MyCount).Item("Comment")
                        End If
                    End If
                    If Not IsDBNull(dt.Rows(MyCount).Item("Spotter")) Then
                        If Not String.IsNullOrEmpty(dt.Rows(MyCount).Item("Spotter")) Then
                            CL.Spotter = dt.Rows(MyCount).Item("Spotter")
                        End If
                    End If
                    If Not IsDBNull(dt.Rows(MyCount).Item("GridSquare")) Then
                        If Not String.IsNullOrEmpty(dt.Rows(MyCount).Item("GridSquare")) Then
                            CL.GridSquare = dt.Rows(MyCount).Item("GridSquare")
                        End If
                    End If
                    If Not IsDBNull(dt.Rows(MyCount).Item("CountryName")) Then
                        If Not String.IsNullOrEmpty(dt.Rows(MyCount).Item("CountryName")) Then
                            CL.CountryName = dt.Rows(MyCount).Item("CountryName")
                        End If
                    End If
                    If Not IsDBNull(dt.Rows(MyCount).Item("Continent")) Then
                        If Not String.IsNullOrEmpty(dt.Rows(MyCount).Item("Continent")) Then
                            CL.Continent = dt.Rows(MyCount).Item("Continent")
                        End If
                    End If
                    If Not IsDBNull(dt.Rows(MyCount).Item("CountryPrefix")) Then
                        If Not String.IsNullOrEmpty(dt.Rows(MyCount).Item("CountryPrefix")) Then
                            CL.CountryPrefix = dt.Rows(MyCount).Item("CountryPrefix")
                        End If
                    End If
                    If Not IsDBNull(dt.Rows(MyCount).Item("Latitude")) Then
                        If Not String.IsNullOrEmpty(dt.Rows(MyCount).Item("Latitude")) Then
                            CL.Latitude = dt.Rows(MyCount).Item("Latitude")
                        End If
                    End If
                    If Not IsDBNull(dt.Rows(MyCount).Item("Longitude")) Then
                        If Not String.IsNullOrEmpty(dt.Rows(MyCount).Item("Longitude")) Then
                            CL.Longitude = dt.Rows(MyCount).Item("Longitude")
                        End If
                    End If
                    If Not IsDBNull(dt.Rows(MyCount).Item("IsDupe")) Then
                        If Not String.IsNullOrEmpty(dt.Rows(MyCount).Item("IsDupe")) Then
                            CL.IsDupe = dt.Rows(MyCount).Item("IsDupe")
                        End If
                    End If
                    If Not IsDBNull(dt.Rows(MyCount).Item("Type")) Then
                        If Not String.IsNullOrEmpty(dt.Rows(MyCount).Item("Type")) Then
                            CL.Type = dt.Rows(MyCount).Item("Type")
                        End If
                    End If
                    If Not IsDBNull(dt.Rows(MyCount).Item("RadioMode")) Then
                        If Not String.IsNullOrEmpty(dt.Rows(MyCount).Item("RadioMode")) Then
                            CL.RadioMode = dt.Rows(MyCount).Item("RadioMode")
                        End If
                    End If
                    If Not IsDBNull(dt.Rows(MyCount).Item("DataStr")) Then
                        If Not String.IsNullOrEmpty(dt.Rows(MyCount).Item("DataStr")) Then
                            CL.DataStr = dt.Rows(MyCount).Item("DataStr")
                        End If
                    End If
                    ' Loading goes through the duplicate-checking Add, so a row that Equals an
                    ' already loaded spot is not added.
                    Me.Add(CL)
                Next

                If DebugEnabled Then DebugLog("Spotmanager.Refresh Spot Collection Ended.", "")
            Catch asa As OleDb.OleDbException
                DebugLog("SpotManager-Refresh", asa.Message & vbCrLf & asa.StackTrace)
                MsgBox("Refresh -" & asa.ToString)


            Finally
                ' The connection is closed on every exit from the Try, including after Initialize
                ' opened it, so later callers must reopen it.
                Miscconnection.Close()
            End Try
        End Using

    End Sub

    Public Sub DeleteAllSpotsByMaxAge()
        ' The cutoff is now minus MaxSpotAge minutes; with MaxSpotAge 60 at 12:00, rows stamped
        ' before 11:00 are deleted.
        DeleteAllSpotsOlderThanFromSpots(DateAdd(DateInterval.Minute, -MaxSpotAge, GMTNow))
    End Sub

    Friend Sub DeleteAllSpotsOlderThanFromSpots(ByVal OldestSpotToKeep As DateTime)
        Try
            If Miscconnection.State = ConnectionState.Closed Then Miscconnection.Open()
            ' The cutoff is formatted by uTS and compared as a quoted literal, so rows match
            ' correctly only when the stored TimeStamp values use the same form.
            Dim sql As String = String.Format("delete from Spots where (TimeStamp < '{0}')", uTS(OldestSpotToKeep))

            Misccommand.CommandText = sql
            Dim reccount As Integer = Misccommand.ExecuteNonQuery
        Catch exp As Exception
            ' Failures are logged and swallowed, so callers such as Initialize continue even if
            ' the purge did not run.
            DebugLog("DeleteAllSpotsOlderThanFromSpots Error", exp.Message & vbCrLf & exp.StackTrace)
        End Try
    End Sub

End Class
