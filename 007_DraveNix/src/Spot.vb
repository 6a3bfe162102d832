''' <summary>
''' Represents a DX Spot
''' </summary>
Public Class Spot
    Private mvarCallSign As String = "" 'local copy
    ''' <summary>
    ''' No initializer, so Freq reads back as Nothing until first set. VB string equality treats
    ''' Nothing and "" as equal, so assigning "" to a new spot takes the early exit in the Freq
    ''' setter and leaves Band at 0.
    ''' </summary>
    Private mvarFreq As String 'local copy
    Private mvarAudioFreq As String = "" 'local copy
    Private mvarMode As String = "" 'local copy
    Private mvarTimeStamp As Date 'local copy
    Private mvarQSXFreq As Double = 0 'local copy
    Private mvarComment As String = "" 'local copy
    Private mvarSpotter As String = "" 'local copy
    Private mvarGridSquare As String = "" 'local copy
    Private mvarContinent As String = "" 'local copy
    ''' <summary>
    ''' Created by Class_Initialize_Renamed during construction. The CallSign setter calls into it
    ''' on every change, so it must not be Nothing when a callsign is assigned.
    ''' </summary>
    Private mvarCountry As CountryClass 'local copy
    Private mvarCountryPrefix As String = "" 'local copy
    Private mvarCountryName As String = "" 'local copy
    Private mvarCountryDescription As String = "" 'local copy
    Private mvarLatitude As Double = 0 'local copy
    Private mvarLongitude As Double = 0 'local copy
    Private mvarType As String = "" 'local copy
    Private mvarWPXPrefix As String = "" 'local copy
    ''' <summary>
    ''' Nothing converts to False for a Boolean, so a new spot starts as not a dupe.
    ''' </summary>
    Private mvarIsDupe As Boolean = Nothing 'local copy
    Private mvarRadioMode As String = "" 'local copy
    Private mvarDataStr As String = "" 'local copy
    Private mvarDXCC As String = ""
    Private mvarCQZone As String = ""
    Private mvarITUZone As String = ""
    Private mvarSpotTime As String = ""
    Private mvarDXInfo As String = ""
    ''' <summary>
    ''' Derived from Freq by BandFor each time the Freq text changes. It can still be set directly,
    ''' and ToRow writes whatever value it holds.
    ''' </summary>
    Public Property Band As Single = 0

    ''' <summary>
    ''' Usually filled by the CallSign setter as a summary of the country lookup. A later direct
    ''' assignment overwrites that summary until the callsign changes again.
    ''' </summary>
    Public Property DXInfo As String
        Get
            DXInfo = mvarDXInfo
        End Get

        Set(value As String)
            mvarDxInfo = value
        End Set
    End Property

    Public Property RadioMode As String
        Get
            RadioMode = mvarRadioMode
        End Get

        Set(value As String)
            mvarRadioMode = value
        End Set
    End Property

    ''' <summary>
    ''' Spotted Station CallSign
    ''' </summary>
    ''' <returns></returns>
    Public Property CallSign As String
        Get
            CallSign = mvarCallSign
        End Get

        Set(value As String)
            ' Assigning the same callsign again skips the country lookup and leaves every derived
            ' field as it is. Because Nothing equals "" here, setting "" on a new spot also exits,
            ' so the country fields stay empty.
            If mvarCallSign = value Then Exit Property
            ' The field must be updated first, because SetWPXPrefix reads the callsign back
            ' through the CallSign property.
            mvarCallSign = value
            ' Reset derived fields whenever callsign is set
            SetWPXPrefix()
            ' The lookup runs before the following reads, so each derived property is copied from
            ' the state Country holds after FindCountry has processed the new callsign. A Nothing
            ' Country throws here, after mvarCallSign has already changed.
            Country.FindCountry(value)
            CountryPrefix = Country.CountryPrefix
            DXCC = Country.DXCCID
            CQZone = Country.CQZone
            ITUZone = Country.IARUZone
            Continent = Country.Continent
            CountryName = Country.Name
            CountryDescription = Country.CountryDescription()
            ' Built from the values just copied. For example, a name of X, continent EU, CQ zone
            ' 14 and ITU zone 27 give "X - EU - 14 - 27". Empty parts still keep their " - "
            ' separators.
            DXinfo = CountryName & " - " & Continent & " - " & CQZone & " - " & ITUZone
        End Set
    End Property

    Public Property SpotTime As String
        Get
            SpotTime = mvarSpotTime
        End Get

        Set(value As String)
            mvarSpotTime = value
        End Set
    End Property

    Public Property ITUZone As String
        Get
            ITUZone = mvarITUZone
        End Get

        Set(value As String)
            mvarITUzone = value
        End Set
    End Property

    Public Property CountryDescription As String
        Get
            CountryDescription = mvarCountryDescription
        End Get

        Set(value As String)
            mvarCountryDescription = value
        End Set
    End Property

    Public Property DataStr As String
        Get
            DataStr = mvarDataStr
        End Get

        Set(value As String)
            mvarDataStr = value
        End Set
    End Property

    Public Property DXCC As String
        Get
            DXCC = mvarDXCC
        End Get

        Set(value As String)
            mvarDXCC = value
        End Set
    End Property

    Public Property CQZone As String
        Get
            CQZone = mvarCQZone
        End Get

        Set(value As String)
            mvarCQZone = value
        End Set
    End Property

    Public Property Freq As String
        Get
            Freq = mvarFreq
        End Get

        Set(value As String)
            If value = mvarFreq Then Exit Property
            mvarFreq = value
            ' Band is only recomputed when the text changes. Parsing uses the invariant culture and
            ' throws on empty or non-numeric text, after mvarFreq has already been updated.
            Band = BandFor(Double.Parse(value, Globalization.CultureInfo.InvariantCulture))
        End Set
    End Property

    Public Property AudioFreq As String
        Get
            AudioFreq = mvarAudioFreq
        End Get

        Set(value As String)
            mvarAudioFreq = value
        End Set
    End Property

    Public Property Mode As String
        Get
            Mode = mvarMode
        End Get

        Set(value As String)
            mvarMode = value
        End Set
    End Property

    Public Property Timestamp As Date
        Get
            Timestamp = mvarTimeStamp
        End Get

        Set(value As Date)
            mvarTimeStamp = value
        End Set
    End Property

    ''' <summary>
    ''' IsIdenticalTo compares this value exactly, with no tolerance, unlike Freq.
    ''' </summary>
    Public Property QSXFreq As Double
        Get
            QSXFreq = mvarQSXFreq
        End Get

        Set(value As Double)
            mvarQSXFreq = value
        End Set
    End Property

    Public Property Comment As String
        Get
            Comment = mvarComment
        End Get

        Set(value As String)
            mvarComment = value
        End Set
    End Property

    Public Property Spotter As String
        Get
            Spotter = mvarSpotter
        End Get

        Set(value As String)
            mvarSpotter = value
        End Set
    End Property

    Public Property GridSquare As String
        Get
            GridSquare = mvarGridSquare
        End Get

        Set(value As String)
            mvarGridSquare = value
        End Set
    End Property

    ''' <summary>
    ''' Overwritten by SetWPXPrefix whenever the callsign changes, so a direct assignment only lasts
    ''' until the next new callsign.
    ''' </summary>
    Public Property WPXPrefix As String
        Get
            WPXPrefix = mvarWPXPrefix
        End Get

        Set(value As String)
            mvarWPXPrefix = value
        End Set
    End Property

    Public Property Continent As String
        Get
            Continent = mvarContinent
        End Get

        Set(value As String)
            mvarContinent = value
        End Set
    End Property

    Public Property CountryPrefix As String
        Get
            CountryPrefix = mvarCountryPrefix
        End Get

        Set(value As String)
            mvarCountryPrefix = value
        End Set
    End Property

    Public Property Latitude As Double
        Get
            Latitude = mvarLatitude
        End Get

        Set(value As Double)
            mvarLatitude = value
        End Set
    End Property

    Public Property Longitude As Double
        Get
            Longitude = mvarLongitude
        End Get

        Set(value As Double)
            mvarLongitude = value
        End Set
    End Property


    ''' <summary>
    ''' Replacing this object changes where the next callsign lookup goes. Setting it to Nothing
    ''' makes the next CallSign change throw.
    ''' </summary>
    Public Property Country As CountryClass
        Get
            Country = mvarCountry
        End Get

        Set(value As CountryClass)
            mvarCountry = value
        End Set
    End Property

    ''' <summary>
    ''' Sets the WPX prefix from the current callsign
    ''' </summary>
    Sub SetWPXPrefix()



        ' Reads CallSign, so it reflects whatever callsign is stored at the moment of the call.
        WPXPrefix = WpxPrefixFromCall(CallSign)

    End Sub

    Public Property Type As String
        Get
            Type = mvarType
        End Get

        Set(value As String)
            mvarType = value
        End Set
    End Property

    ''' <summary>
    ''' Only stored and written to the database by ToRow. IsIdenticalTo returns its result and does
    ''' not update this flag.
    ''' </summary>
    Public Property IsDupe As Boolean
        Get
            IsDupe = mvarIsDupe
        End Get

        Set(value As Boolean)
            mvarIsDupe = value
        End Set
    End Property

    Public Property CountryName As String
        Get
            CountryName = mvarCountryName
        End Get

        Set(value As String)
            mvarCountryName = value
        End Set
    End Property

    ''' <summary>
    ''' Compares to spots to identify duplicates and similar spots
    ''' </summary>
    ''' <param name="ps">The spot to compare to</param>
    ''' <returns></returns>
    Function IsIdenticalTo(ByRef ps As Spot) As Boolean
        ' Every test below must pass for a True result. Each Exit Function leaves the function's
        ' default value, which is False, so the first mismatch ends the comparison. The order is
        ' callsign, time gap, frequency gap, QSX frequency, then mode.
        Dim IsDupecc As Boolean = False

        Dim cs As Long ' Time difference
        With ps
            'Sometimes different cluster servers report the same spot with a different frequency.
            ' So test for slightly different freqs which is okay as the later spot picks up the TX
            ' in fact, what was a long TX on one spot will become the QRG
            If CallSign <> .CallSign Then Exit Function
            ' Less than 30 seconds difference in spot times?
            cs = Math.Abs(DateDiff(DateInterval.Second, Timestamp, .Timestamp))
            ' DateDiff counts whole seconds and Math.Abs makes the order of the two spots
            ' irrelevant. A gap of 25 seconds passes, 30 still passes, and 31 fails.
            If cs > 30 Then Exit Function

            ' Both Freq texts are converted with CDbl, so non-numeric or empty text throws here
            ' instead of returning False. Example: 14025.0 against 14025.1 differs by about 0.1
            ' and passes, while 14025.0 against 14025.2 fails.
            If Math.Abs(CDbl(Freq) - CDbl(.Freq)) > 0.11 Then Exit Function
            ' An exact match is required, so two spots with no QSX frequency match only if both
            ' hold the same value, such as 0.
            If QSXFreq <> .QSXFreq Then Exit Function

            If Mode <> .Mode Then Exit Function   ' Mode is also part of pull

        End With
        ' Reached only when every earlier test passed.
        IsDupecc = True
        Return IsDupecc
    End Function

    ''' <summary>
    ''' SQLite's REPLACE INTO removes any existing row that conflicts on a unique constraint and
    ''' then inserts this one, so a repeated key overwrites the stored spot instead of failing.
    ''' </summary>
    Public Function ToRow() As Boolean
        'Adds this spot to the database, or replaces it if it already existed. Returns true on success

        ' Replace or insert a spot
        Dim sqlstring As String = "REPLACE INTO Spots (Callsign, TimeStamp, Freq, AudioFreq, Mode, Band, QSXFreq, Comment, Spotter, GridSquare, CountryName, Continent, CountryPrefix, " &
        "Latitude, Longitude, IsDupe, Type, RadioMode, " &
        "DataStr) VALUES (@Callsign, @TimeStamp, @Freq, @AudioFreq, @Mode, @Band, @QSXFreq, @Comment, @Spotter, @GridSquare, @CountryName, @Continent, @CountryPrefix, " &
        "@Latitude, @Longitude, @IsDupe, @Type, @RadioMode, " &
        "@DataStr)"

        Try
            ' The connection is opened on demand and closed again when the call ends.
            If connection.State = ConnectionState.Closed Then connection.Open()
            ' The command object belongs to this spot and is reused on every call, so parameters
            ' from an earlier call must be removed before the new set is added.
            command.Parameters.Clear()

            command.CommandText = sqlstring

            command.Parameters.AddWithValue("@Callsign", CallSign)
            command.Parameters.AddWithValue("@Freq", Freq)
            command.Parameters.AddWithValue("@AudioFreq", AudioFreq)
            command.Parameters.AddWithValue("@Mode", Mode)
            command.Parameters.AddWithValue("@Band", Band)

            command.Parameters.AddWithValue("@TimeStamp", uTS(Timestamp))
            command.Parameters.AddWithValue("@QSXFreq", QSXFreq)
            ' Comments longer than 28 characters are stored cut down to their first 28 characters.
            command.Parameters.AddWithValue("@Comment", Left(Comment, 28))
            command.Parameters.AddWithValue("@Spotter", Spotter)
            command.Parameters.AddWithValue("@GridSquare", GridSquare)
            command.Parameters.AddWithValue("@CountryName", CountryName)
            command.Parameters.AddWithValue("@Continent", Continent)
            command.Parameters.AddWithValue("@CountryPrefix", CountryPrefix)
            command.Parameters.AddWithValue("@Latitude", Latitude)
            command.Parameters.AddWithValue("@Longitude", Longitude)
            command.Parameters.AddWithValue("@IsDupe", IsDupe)
            command.Parameters.AddWithValue("@Type", Type)
            command.Parameters.AddWithValue("@RadioMode", RadioMode)
            command.Parameters.AddWithValue("@DataStr", DataStr)

            Dim rowUpdated As Integer = command.ExecuteNonQuery()

            ' Only a return of -1 counts as failure. Any other row count, including 0, leads to
            ' the success path.
            If rowUpdated = -1 Then
                If DebugEnabled Then DebugLog("PacketSpot.ToRow Spot not added to db", sqlstring)
                Return False
            End If
            DebugLog("PacketSpot.ToRow Spot added to db successfully.", sqlstring)
            Return True
        Catch e As Exception
            DebugLog("Spot.ToRow Error Writting to DB", e.Message & vbNewLine & e.StackTrace)
            Return False
        Finally
            ' Runs after both returns and after the catch, so the connection is closed whether the
            ' write succeeded, reported -1 or threw.
            connection.Close()
        End Try
    End Function

    ''' <summary>
    ''' Picks one display colour from database checks, in strict priority. A duplicate (callsign,
    ''' AM, ARF) comes first, then a new DXCC country. After that come the country band, mode and
    ''' band-mode checks, then the station band, mode and band-mode checks. ARF is passed to the
    ''' Band queries and AM to the Mode queries. Each band, mode and band-mode check runs only when
    ''' its Enable setting is True. The result is the default Color if nothing applies.
    ''' </summary>
    Public Function GetWorkedStatus(Callsgn As String, DXCCId As String, AM As String, ARF As String) As System.Drawing.Color
        ''First check for Dupes, if dupe then display or leave aside
        Dim NCf As Boolean = False
        Dim NCBf As Boolean = False
        Dim NCMf As Boolean = False
        Dim NSBMf As Boolean = False
        Dim NSBf As Boolean = False
        Dim NSMf As Boolean = False
        Dim NCBMf As Boolean = False
        Dim ColorTelnet As System.Drawing.Color
        Dim ColorNC As System.Drawing.Color
        Dim ColorNCB As System.Drawing.Color
        Dim ColorNCM As System.Drawing.Color
        Dim ColorNCBM As System.Drawing.Color
        Dim ColorNSB As System.Drawing.Color
        Dim ColorNSM As System.Drawing.Color
        Dim ColorNSBM As System.Drawing.Color
        Dim Dupe As Boolean = False
        Dim NCBf2 As Boolean = False
        Dim NCMf2 As Boolean = False
        Dim NCBMf2 As Boolean = False


        ' Checked first because a dupe returns immediately, so none of the later queries run for
        ' it.
        Dupe = DbModule.IsDuplicate(Callsgn, AM, ARF)

        If Dupe Then

            ColorTelnet = DupeWorkedBeforeColor
            If DebugEnabled Then DebugLog("Telnet Dupe Coloring for ", Callsgn & "cDxcc#- " & DXCCId & vbNewLine & "D-" & Dupe & vbNewLine & "AM - " & AM & vbNewLine & "ARF - " & ARF)

            Return ColorTelnet
        Else

            If DebugEnabled Then DebugLog("Telnet Dupe Coloring for ", Callsgn & "cDxcc#- " & DXCCId & vbNewLine & "D-" & Dupe & vbNewLine & "AM - " & AM & vbNewLine & "ARF - " & ARF)

            ' A new country returns at once, so the band and mode flag assignments in this branch
            ' have no effect on the result.
            If DbModule.IsNewCountry(DXCCId) Then
                NCf = True
                NCBf = False
                NCBMf = False
                NCMf = False


                If DebugEnabled Then DebugLog("Telnet  Coloring for ", Callsgn & "cDxcc#- " & DXCCId & vbNewLine & "NC-" & NCf & vbNewLine & "AM - " & AM & vbNewLine & "ARF - " & ARF)

                ColorNC = NewCountryColor
                Return ColorNC

            Else
                NCf = False
            End If

            'Countries
            If EnableCountryBandColoring = True Then
                If DbModule.IsNewCountryBand(DXCCId, ARF) Then
                    NCBf = True
                    If DebugEnabled Then DebugLog("Telnet Coloring for ", Callsgn & " Dxcc#- " & DXCC & vbNewLine & "Country- NCB-" & NCBf)
                Else
                    NCBf = False

                End If
            Else
                NCBf = False
            End If

            If EnableCountryModeColoring = True Then

                If DbModule.IsNewCountryMode(DXCCId, AM) Then
                    NCMf = True
                    If DebugEnabled Then DebugLog("Telnet Coloring for ", Callsgn & " Dxcc#- " & DXCC & vbNewLine & "Country- NCM-" & NCMf)
                Else
                    NCMf = False
                End If
            Else
                NCMf = False
            End If
            If EnableCountryBandModeColoring = True Then
                ' When the band-mode check succeeds it clears the band and mode flags. For
                ' example, with all three checks enabled and all three queries true, only NCBMf
                ' survives and the result is CountryBandModeColor rather than CountryBandColor.
                If DbModule.IsNewCountryBandMode(DXCCId, AM, ARF) Then
                    NCBMf = True
                    NCBf = False
                    NCMf = False
                Else
                    NCBMf = False
                End If
            Else
                NCBMf = False
            End If

            'Stations
            If EnableStationBandColoring = True Then

                If DbModule.IsNewStationBand(Callsgn, ARF) Then
                    NSBf = True
                    If DebugEnabled Then DebugLog("Telnet Coloring for ", Callsgn & " Dxcc#- " & DXCC & vbNewLine & "Station- NSB-" & NSBf)

                Else
                    NSBf = False
                End If
            Else
                NSBf = False
            End If
            If EnableStationModeColoring = True Then
                'Station Mode
                If DbModule.IsNewStationMode(Callsgn, AM) Then
                    NSMf = True
                    If DebugEnabled Then DebugLog("Telnet Coloring for ", Callsgn & " Dxcc#- " & DXCC & vbNewLine & "Station- NSM-" & NSMf)
                Else
                    NSMf = False
                End If
            Else
                NSMf = False
            End If
            If EnableStationBandModeColoring = True Then
                'Station BM
                If DbModule.IsNewStationBandMode(Callsgn, AM, ARF) Then
                    NSBMf = True
                    NSBf = False
                    NSMf = False

                Else
                    NSBMf = False
                End If
            Else
                NSBMf = False
            End If


            If DebugEnabled Then DebugLog("Telnet Coloring for ", Callsgn & " Dxcc#- " & DXCC & vbNewLine & "Country- NCBM-" & NCBMf & " - NCB-" & NCBf & " - NCM-" & NCMf & " - NC-" & NCf & vbNewLine & "Station- NSBM-" & NSBMf & " - NSB-" & NSBf & " - NSM-" & NSMf & vbNewLine & "AM - " & AM & vbNewLine & "ARF - " & ARF)

            ' At most one of the three country colours is assigned, with band first, then mode,
            ' then band-mode. Any country-level colour beats every station-level colour below.
            If NCBf Then
                ColorNCB = CountryBandColor
            Else
                If NCMf Then
                    ColorNCM = CountryModeColor
                Else
                    If NCBMf Then
                        ColorNCBM = CountryBandModeColor
                    End If
                End If
            End If
            ' Left at its default value, which is Color.Empty. It marks "no colour chosen". If a
            ' configured colour setting equals that default, it counts as unset and the search
            ' falls through to the next level.
            Dim cp As System.Drawing.Color

            If ColorNCB <> cp Then

                If DebugEnabled Then DebugLog("Telnet Color Returned", Val(ColorNCB.ToArgb))
                Return ColorNCB
            Else
                If ColorNCM <> cp Then

                    If DebugEnabled Then DebugLog("Telnet Color Returned", Val(ColorNCM.ToArgb))
                    Return ColorNCM
                Else
                    If ColorNCBM <> cp Then

                        If DebugEnabled Then DebugLog("Telnet Color Returned", Val(ColorNCBM.ToArgb))
                        Return ColorNCBM
                    Else

                        If NSBf Then
                            ColorNSB = NewBandColor
                        Else
                            If NSMf Then
                                ColorNSM = NewModeColor
                            Else
                                If NSBMf Then
                                    ColorNSBM = NewBandModeColor
                                End If
                            End If
                        End If
                        If ColorNSB <> cp Then

                            If DebugEnabled Then DebugLog("Telnet Color Returned", Val(ColorNSB.ToArgb))
                            Return ColorNSB
                        Else
                            If ColorNSM <> cp Then
                                If DebugEnabled Then DebugLog("Telnet Color Returned", Val(ColorNSM.ToArgb))
                                Return ColorNSM
                            Else
                                If ColorNSBM <> cp Then
                                    If DebugEnabled Then DebugLog("Telnet Color Returned", Val(ColorNSBM.ToArgb))
                                    Return ColorNSBM
                                Else
                                    ' Reached when no flag produced a colour. ColorNSBM is still
                                    ' the default here, so the caller receives the same default
                                    ' Color that cp holds.
                                    Return ColorNSBM
                                End If
                            End If
                        End If

                    End If

                End If

            End If
        End If

    End Function

    ''' <summary>
    ''' Each spot owns its own connection and command. They are created in New and reused by every
    ''' ToRow call on that instance.
    ''' </summary>
    Private ReadOnly connection As SQLite.SQLiteConnection
    Private ReadOnly command As SQLite.SQLiteCommand

    ''' <summary>
    ''' Gives the spot a fresh CountryClass. The CallSign setter depends on this object existing.
    ''' </summary>
    Private Sub Class_Initialize_Renamed()
        Country = New CountryClass
    End Sub


    ''' <summary>
    ''' Field initializers, including conString, run before this body, so the connection string is
    ''' complete when the connection is created. The Country object is only created after the
    ''' connection and command.
    ''' </summary>
    Public Sub New()
        connection = New SQLite.SQLiteConnection(conString)
        command = New SQLite.SQLiteCommand("", connection)
        Class_Initialize_Renamed()
    End Sub

    ''' <summary>
    ''' Declaration order matters: dbPath uses dbName and conString uses dbPath. The trailing
    ''' semicolon on the file name ends the Data Source entry.
    ''' </summary>
    Private ReadOnly dbName As String = "newlogSpots.db;"
    Private ReadOnly dbPath As String = Application.StartupPath & "\" & dbName
    Private ReadOnly conString As String = "Data Source=" & dbPath & "Version=3;New=False;Compress=True;PRAGMA journal_mode=WAL;"

End Class
