Option Strict Off
Option Explicit On

Imports System.Data.SQLite
Imports System.Windows.Forms
Imports System.Text.RegularExpressions

''' <summary>
''' Holds the result for one entity. FindCountry overwrites the properties in place, so one instance
''' serves one lookup at a time.
''' </summary>
Public Class CountryClass

    '
    '***************************************************************************************
    '
    '    COUNTRY CLASS
    '
    '   Requires the following tables:
    '
    '       Main Country Table: 'DXCC'
    '       Columns:
    '           MasterPrefix    (Text)  e.g. K, JA, VE, VK, etc.
    '           Name            (Text)
    '           CQZone          (Int)
    '           IARUZone        (Int)
    '           ITUZone         (Int)
    '           Continent       (Text)  2 digit ISO abbreviation
    '           Latitude        (number)
    '           Longitude       (number)    NOTE: South and West are positive
    '                                             rather than north and East being positive!
    '           GMTCorrection   (Int)   GMT = LocalTime + GMTCorrection
    '
    '       DXCCID Table 'DXCCID'
    '       Columns             (Text)
    '           CountryName     (Text)
    '           DXCCID          (Int)
    '
    '   Properties:
    '       CountryPrefix       Unique prefix associated with a particular entity. 
    '                           A country contains one or more specific Prefixes.
    '       Name                The name of a particular entity
    '       CQZone              The CQ Zone stored in the database (default value)
    '       IARUZone            The IARU Zone stored in the database (default value)
    '       DXCCID              The ID assigned by the ARRL
    '       Continent           2 digit abbreviation for continent, from ISO-3166-1
    '                               AF  Africa
    '                               AN  Antartica
    '                               AS  Asia
    '                               EU  Europe
    '                               NA  North America
    '                               OC  Oceana
    '                               SA  South America
    '       GMTCorrection       GMT = LocalTime + GMTCorrection
    '
    '   Methods
    '       FindCountry         Given a callsgn in CallSign, finds the longest matching prefix
    '                           and then finds a matching Country entity
    '                           Returns a populated country class 
    '       DefaultCQZone       Given a callsgn in Callsgn, chooses the appropriate CQ Zone.
    '                           This is only needed for the United States
    '       DefaultIARUZone     Given a callsgn in Callsgn, chooses the appropriate IARU Zone.
    '                           This is only needed for the United States
    '***************************************************************************************
    '

    ' database name
    Private dbName As String = "newlog.db;"
    ''' <summary>
    ''' The trailing semicolon in dbName ends the Data Source value, because conString appends
    ''' "Version=3" straight after dbPath. Without it the path and the next key run together into
    ''' one value.
    ''' </summary>
    Private dbPath As String = Application.StartupPath & "\" & dbName
    Private conString As String = "Data Source=" & dbPath & "Version=3;New=False;Compress=True;PRAGMA journal_mode=WAL;"

    ''' <summary>
    ''' Each instance owns one connection and one command. The connection is opened on the first
    ''' FindCountry and left open, and every query reuses the command.
    ''' </summary>
    Private connection As New SQLiteConnection(conString)
    Private command As New SQLiteCommand("", connection)

    ' Local copies of properties
    ' String properties
    Private mvarName As String                  ' Entity name
    Private mvarCQZone As String                ' CQ Zone
    Private mvarIARUZone As String              ' IARU Zone
    Private mvarContinent As String             ' Continent
    Private mvarGMTCorrection As Integer        ' GMT = LocalTime + GMTCorrection
    Private mvarIsSpecificCQZone As Boolean
    Private mvarIsSpecificIARUZone As Boolean
    Private mvarIsStarred As Boolean            ' NOT USED
    Private mvarLatitude As Double
    Private mvarLongitude As Double
    Private mvarCountryPrefix As String

    ' Public read write properites
    ' Provide public access to local variables
    ' Short CQZone name from Country file
    ' Short IARUZone name from Country file
    ' Short Continent from Country file
    ' GMT correction from Country file
    ' Boolean to indicate specific CQ Zone
    ' Boolean to indictae specific IARUZone
    ' Boolean to indictae asterisk. 
    ' True if CQ zone specified in Call table

    ' Add WPXPrefix support
    Private mvarWPXPrefix As String             ' ARRL WPX Prefix
    Public Property CountryPrefix() As String
        Get
            CountryPrefix = mvarCountryPrefix
        End Get
        Set(ByVal Value As String)
            mvarCountryPrefix = Value
        End Set
    End Property

    Public Property Latitude() As Double
        Get
            Latitude = mvarLatitude
        End Get
        Set(ByVal Value As Double)

            mvarLatitude = Value
        End Set
    End Property

    Public Property Longitude() As Double
        Get
            Longitude = mvarLongitude
        End Get
        Set(ByVal Value As Double)
            mvarLongitude = Value
        End Set
    End Property

    Public Property IsStarred() As Boolean
        Get
            IsStarred = mvarIsStarred
        End Get
        Set(ByVal Value As Boolean)
            mvarIsStarred = Value
        End Set
    End Property

    Public Property IsSpecificIARUZone() As Boolean
        ' Indicates a specific value from the Call table
        Get
            IsSpecificIARUZone = mvarIsSpecificIARUZone
        End Get
        Set(ByVal Value As Boolean)
            mvarIsSpecificIARUZone = Value
        End Set
    End Property

    Public Property IsSpecificCQZone() As Boolean
        ' Indicates a specific value from the Call table
        Get
            IsSpecificCQZone = mvarIsSpecificCQZone
        End Get

        Set(ByVal Value As Boolean)
            mvarIsSpecificCQZone = Value
        End Set
    End Property

    Public Property GMTCorrection() As Integer
        ' Value to be added to the local time to get GMT
        Get
            GMTCorrection = mvarGMTCorrection
        End Get

        Set(ByVal Value As Integer)
            mvarGMTCorrection = Value
        End Set
    End Property

    Public Property Continent() As String
        Get
            Continent = mvarContinent
        End Get

        Set(ByVal Value As String)
            mvarContinent = Value
        End Set
    End Property


    Public Property IARUZone() As String
        ' Get/Set IARUZone
        Get
            IARUZone = mvarIARUZone
        End Get
        Set(ByVal Value As String)
            mvarIARUZone = Value
        End Set
    End Property

    Public Property CQZone() As String
        ' The default CQ zone for the entity
        Get
            CQZone = mvarCQZone
        End Get
        Set(ByVal Value As String)
            mvarCQZone = Value
        End Set
    End Property

    Public Property Name() As String
        ' Return the Country that this entity represents. 
        Get
            Name = mvarName
        End Get
        Set(ByVal Value As String)
            mvarName = Value
        End Set
    End Property

    Public Property WPXPrefix() As String
        Get
            WPXPrefix = mvarWPXPrefix
        End Get
        Set(ByVal Value As String)
            mvarWPXPrefix = Value
        End Set
    End Property

    Public Property DXCCID() As Integer
        ' Return the DXCC ID for the entity
        Get
            DXCCID = mvarDXCCID
        End Get
        Set(ByVal Value As Integer)
            mvarDXCCID = Value
        End Set
    End Property

    Private mvarDXCCID As Integer

    Public Sub New()
        ' Init variables
        ClearProperties()
    End Sub

    Public Sub Init()
    End Sub

    Public Function CountryDescription() As String
        ' Debugging function, returns a string containing the basic information

        Dim strServ As String = ""

        ' An empty CountryPrefix is taken to mean no lookup has succeeded.
        If CountryPrefix = "" Then
            strServ = "Country Info not available!"
        Else
            strServ = CountryPrefix & ": " & Continent & "/" & Name
            strServ = strServ & ", Zn " & CQZone & ", DXCC: " & DXCCID
        End If
        CountryDescription = strServ

    End Function

    ''' <summary>
    ''' The zones are set to 0 through their String properties, so they hold "0", not "". WPXPrefix,
    ''' IsStarred and the IsSpecific flags are not touched.
    ''' </summary>
    Public Sub ClearProperties()
        ' Clear the local variables

        CountryPrefix = ""
        Name = ""
        CQZone = 0
        IARUZone = 0
        Continent = ""
        Latitude = 0.0
        Longitude = 0.0
        GMTCorrection = 0
        DXCCID = 0

    End Sub

    ''' <summary>
    ''' The Double bearing is narrowed to Single.
    ''' </summary>
    Public Function Heading() As Single
        ' Initial bearing from current location to CountryClass
        Heading = BearingTo(MyLatitude, MyLongitude)
    End Function

    Public Function LPHeading() As Single
        ' 180 is added for the opposite direction, plus half a degree, before Mod 360. Mod on
        ' Double keeps the fraction, so a short-path bearing of 200 gives 20.5.
        LPHeading = Math.Abs((180 + BearingTo(MyLatitude, MyLongitude) + 0.5) Mod 360)
    End Function

    Public Function BearingTo(ByVal lat As Double, ByVal lon As Double) As Double
        ' Return the initial bearing to remote coordinates
        BearingTo = Bearing(lat, lon, Latitude, Longitude)
    End Function

    ''' <summary>
    ''' Properties are cleared at the start. Every early exit (short call, no prefix, letter mismatch,
    ''' missing CTY row, an exception) leaves the values of ClearProperties.
    ''' </summary>
    Public Sub FindCountry(ByVal CallSign As String)
        ' Find the most likely Country class given a Call Sign
        ' Set the Country values to closest match for call

        Dim j As Integer
        Dim CS As String = ""
        Dim strCountryPrefix As String = ""
        Dim strMasterPrefix As String = ""
        Dim match As Boolean = False
        Dim StrSQL As String = ""
        Dim strCountryName As String = ""

        Try
            ClearProperties()

            If connection.State = ConnectionState.Closed Then
                connection.Open()
            End If

            ' j measures the trimmed call as given, not the normalized CS. A call shorter than two
            ' characters ends the lookup with every property cleared.
            CallSign = Trim(CallSign)
            ' Obtain a NORMALIZED call
            CS = NormalizeCall(CallSign)

            ' How long is the call? 
            j = Len(CallSign)

            Dim reader As Data.SQLite.SQLiteDataReader = Nothing

            If j < 2 Then
                Exit Sub ' Illegal/Impossible call
            End If
            Dim pref As DbPrefix = Nothing
            Dim tmpDat As DbCtyDat
            Dim i0 As Integer
            Dim strKey As String
            ' Keys run from the whole normalized call down to its first character, so the longest
            ' prefix in the table is tried first. A six-character call gives keys of length 6, 5,
            ' 4, 3, 2 and 1.
            For i0 = CS.Length To 1 Step -1
                match = False
                strCountryPrefix = String.Empty
                strKey = Left(CS, i0)
                If TryGetPrefix(strKey, 1, pref) Then
                    strCountryPrefix = pref.Prefix
                    If strCountryPrefix <> "" Then
                        If CS = strCountryPrefix Then
                            match = True
                        End If
                        ' A prefix match is accepted when the entry is not an exact-call entry
                        ' (IsCall False) or is the master prefix itself. Any other exact-call
                        ' entry needs the whole call to be equal.
                        If Left(CS, Len(strCountryPrefix)) = strCountryPrefix And pref.IsCall = False Then
                            match = True
                        End If
                        If Left(CS, Len(strCountryPrefix)) = strCountryPrefix And strCountryPrefix = pref.MasterPrefix Then
                            match = True
                        End If
                        If match = True Then GoTo AfterMatch
                        ' Once a found prefix starts with a different letter than the call, no
                        ' shorter key is tried and the lookup ends with no result. At i0 = 1 the
                        ' loop just finishes instead.
                        If Left(CS, 1) <> Left(strCountryPrefix, 1) And i0 > 1 Then
                            Exit Sub
                        End If
                    End If
                End If
            Next i0
AfterMatch:
            ' The second pass passes 0 instead of 1. It runs only when the first pass found no
            ' match and did not exit.
            If match = False Then
                For i0 = CS.Length To 1 Step -1
                    strCountryPrefix = String.Empty
                    strKey = Left(CS, i0)
                    If TryGetPrefix(strKey, 0, pref) Then
                        strCountryPrefix = pref.Prefix
                        If strCountryPrefix <> "" Then
                            If CS = strCountryPrefix Then GoTo LoopWePut
                            If Left(CS, Len(strCountryPrefix)) = strCountryPrefix And pref.IsCall = False Then GoTo LoopWePut
                            If Left(CS, Len(strCountryPrefix)) = strCountryPrefix And strCountryPrefix = pref.MasterPrefix Then GoTo LoopWePut
                            If Left(CS, 1) <> Left(strCountryPrefix, 1) And i0 > 1 Then Exit Sub
                        End If
                    End If
                Next i0
            End If
LoopWePut:
            If String.IsNullOrEmpty(strCountryPrefix) Then
                Exit Sub
            End If
            ' Special case for KG4 starred calls
            If strMasterPrefix = "K" AndAlso j = 2 Then
                strCountryPrefix = "W"
            End If

            ' pref is the entry from the last successful TryGetPrefix. Its MasterPrefix selects
            ' both the CTY row and the DXCC row.
            strMasterPrefix = pref.MasterPrefix

            tmpDat = Nothing
            ' A missing CTY row raises a modal message box and ends the lookup before any property
            ' of this call is set.
            If Not TryGetCtyDat(strMasterPrefix, tmpDat) Then
                MsgBox("Missing CTYDAT row for prefix: " & strMasterPrefix, MsgBoxStyle.Exclamation, "Missing CTY.Dat data")
                Exit Sub
            End If

            ' Have the "FinalPrefix" (e.g. VE7)
            ' Now get the detailed information from the call table
            StrSQL = "Select * from " & "DXCC" & " where MasterPrefix = @MasterPrefix"
            command.CommandText = StrSQL
            command.Parameters.Clear()
            command.Parameters.AddWithValue("@MasterPrefix", strMasterPrefix)
            reader = command.ExecuteReader
            Using reader
                ' When several DXCC rows share one master prefix, the last row read wins. A NULL
                ' column throws on conversion, and the Catch below then ends the lookup with the
                ' properties cleared.
                While reader.Read
                    CountryPrefix = reader.Item("MasterPrefix")
                    Dim strCQZone As String = reader.Item("CQZone")
                    CQZone = strCQZone
                    Dim strIARUZone As String = reader.Item("IARUZone")
                    IARUZone = strIARUZone
                    Dim _Name As String = reader.Item("Name")
                    'Fix for entity like DE and USA
                    If _Name = "FED. REP. OF GERMANY" Then _Name = "FEDERAL REPUBLIC OF GERMANY"
                    Name = _Name
                    Dim strContinent As String = Nothing
                    strContinent = reader.Item("Continent")
                    Continent = strContinent
                    Dim dblLat As Double = reader.Item("Latitude")
                    Latitude = dblLat
                    Dim dblLon As Double = reader.Item("Longitude")
                    Longitude = dblLon
                    Dim intGMT As Integer = reader.Item("GMTCorrection")
                    GMTCorrection = intGMT
                End While
            End Using
            ' The command is reset before the same command runs the next query.
            command.Reset()
            reader = Nothing

            ' Set default zones for K and VE
            If CountryPrefix = "K" Or CountryPrefix = "VE" Then
                CQZone = DefaultCQZone(CallSign)
                IARUZone = DefaultIARUZone(CallSign)
            End If

            ' Exact-call entries override the district defaults only when both zones are nonzero.
            ' If either is 0, both defaults stay.
            If pref.IsCall Then
                If pref.CqZone = 0 Or pref.IaruZone = 0 Then

                Else
                    CQZone = pref.CqZone
                    IARUZone = pref.IaruZone

                End If
            End If

            ' Handle case of K1CA/KG4
            If strCountryPrefix = "KG4" And IsUSCall(CallSign) And CallSign <> strCountryPrefix Then
                ' Small US Island we are working from the mainland
                ' Reset from K to K4 - This resets 1CA to CQ Zone 5, IARU Zone 8
                If TryGetCtyDat("K", tmpDat) Then
                    ' strMasterPrefix only steers the Select Case below. "K" and "K4" match no
                    ' case there, so the fixed zones 5 and 8 are final.
                    strMasterPrefix = "K"
                Else
                    strMasterPrefix = "K4"
                End If
                CQZone = 5
                IARUZone = 8
            End If

            ' Fix some unusual districts
            Select Case strMasterPrefix
                Case "TA" ' Turkey -- first character is assigned to Asia
                    ' Check if special call with TA1 prefix
                    Select Case WpxPrefixFromCall(CS)
                        Case "TA1", "TB1", "TC1", "YM1"
                            Continent = "EU"
                        Case Else
                            'nop
                    End Select
                    ' Check if Special Event Station for Euro Games
                    ' Special Callsigns for Turkey Event PB02
                    Select Case CS
                        Case "TC100A", "TC100GLB", "TC100GP", "TC100GS", "TC100KT", "TC100VKZL"
                            Continent = "EU"
                        Case Else
                            'nop
                    End Select
                Case "UA", "UA9", "RA", "RA9"
                    SetSpecialPrefixZones(CS, strMasterPrefix)
                Case "VK"
                    SetSpecialPrefixZones(CS, strMasterPrefix)
                Case "BY"
                    SetSpecialPrefixZones(CS, strMasterPrefix)
                Case Else
                    'nop
            End Select

            ' Fix the names so they print correctly
            If InStr(1, Name, " - ", CompareMethod.Text) Then Name = Replace(Name, " - ", "-")
            If InStr(1, Name, "SICILY", CompareMethod.Text) Then Name = "ITALY"
            If InStr(1, Name, "island", CompareMethod.Text) Then
                ' Replace here has no compare argument, so it is case-sensitive and only
                ' upper-case ISLANDS/ISLAND is shortened, although the test above ignores case.
                ' ISLANDS must be replaced before ISLAND, or "ISLANDS" would become "IS.S".
                Name = Replace(Name, "ISLANDS", "IS.")
                Name = Replace(Name, "ISLAND", "IS.")
            End If
            If InStr(1, Name, "TURKEY", CompareMethod.Text) Then Name = "TURKEY"
            ' These checks run after the shortening, so searching for "X IS" matches both forms:
            ' "WAKE ISLAND" becomes "WAKE IS." above and "WAKE I." here. The final Name is the key
            ' for the exact DXCCID lookup below, so it must equal the CountryName text stored
            ' there.
            If InStr(1, Name, "AVES IS", CompareMethod.Text) Then Name = "AVES I."                      ' Special case
            If InStr(1, Name, "CHRISTMAS IS", CompareMethod.Text) Then Name = "CHRISTMAS I."            ' Special case
            If InStr(1, Name, "CLIPPERTON IS", CompareMethod.Text) Then Name = "CLIPPERTON I."          ' Special case
            If InStr(1, Name, "COCOS IS", CompareMethod.Text) Then Name = "COCOS I."                    ' Special case
            If InStr(1, Name, "CROZET IS", CompareMethod.Text) Then Name = "CROZET I."                  ' Special case
            If InStr(1, Name, "DESECHEO IS", CompareMethod.Text) Then Name = "DESECHEO I."              ' Special case
            If InStr(1, Name, "EASTER IS", CompareMethod.Text) Then Name = "EASTER I."                  ' Special case
            If InStr(1, Name, "HEARD IS", CompareMethod.Text) Then Name = "HEARD I."                    ' Special case
            If InStr(1, Name, "JOHNSTON IS", CompareMethod.Text) Then Name = "JOHNSTON I."              ' Special case
            If InStr(1, Name, "KURE IS", CompareMethod.Text) Then Name = "KURE I."                      ' Special case
            If InStr(1, Name, "LORD HOWE IS", CompareMethod.Text) Then Name = "LORD HOWE I."            ' Special case
            If InStr(1, Name, "MACQUARIE IS", CompareMethod.Text) Then Name = "MACQUARIE I."            ' Special case
            If InStr(1, Name, "MALPELO IS", CompareMethod.Text) Then Name = "MALPELO I."                ' Special case
            If InStr(1, Name, "PITCAIRN IS", CompareMethod.Text) Then Name = "PITCAIRN I."              ' Special case
            If InStr(1, Name, "MIDWAY IS", CompareMethod.Text) Then Name = "MIDWAY I."                  ' Special case
            If InStr(1, Name, "NAVASSA IS", CompareMethod.Text) Then Name = "NAVASSA I."                ' Special case
            If InStr(1, Name, "NORFOLK IS", CompareMethod.Text) Then Name = "NORFOLK I."                ' Special case
            If InStr(1, Name, "ANNOBON IS", CompareMethod.Text) Then Name = "ANNOBON I."                ' Special case
            If InStr(1, Name, "PETER 1 IS", CompareMethod.Text) Then Name = "PETER 1 I."                ' Special case
            If InStr(1, Name, "ASCENSION IS", CompareMethod.Text) Then Name = "ASCENSION I."            ' Special case
            If InStr(1, Name, "RODRIGUEZ IS", CompareMethod.Text) Then Name = "RODRIGUEZ I."            ' Special case
            If InStr(1, Name, "SABEL IS", CompareMethod.Text) Then Name = "SABEL I."                    ' Special case
            If InStr(1, Name, "SOUTH GEORGIA IS", CompareMethod.Text) Then Name = "SOUTH GEORGIA I."    ' Special case
            If InStr(1, Name, "ST PAUL IS", CompareMethod.Text) Then Name = "ST PAUL I."                ' Special case
            If InStr(1, Name, "TROMELIN IS", CompareMethod.Text) Then Name = "TROMELIN I."              ' Special case
            If InStr(1, Name, "WAKE IS", CompareMethod.Text) Then Name = "WAKE I."                      ' Special case
            If InStr(1, Name, "WILLIS IS", CompareMethod.Text) Then Name = "WILLIS I."                  ' Special case
            If InStr(1, Name, "REUNION IS", CompareMethod.Text) Then Name = "REUNION I."                ' Special case
            If InStr(1, Name, "ROTUMA IS", CompareMethod.Text) Then Name = "ROTUMA I."                  ' Special case
            If InStr(1, Name, "BANABA IS", CompareMethod.Text) Then Name = "BANABA I."                  ' Special case
            If InStr(1, Name, "PRATES IS", CompareMethod.Text) Then Name = "PRATAS I."                  ' Special case
            If InStr(1, Name, "AUSTRAL IS", CompareMethod.Text) Then Name = "AUSTRAL I."                ' Special Case
            If InStr(1, Name, "DUCIE IS", CompareMethod.Text) Then Name = "DUCIE I."                    ' Special case
            If InStr(1, Name, "SWAINS IS", CompareMethod.Text) Then Name = "SWAINS I."                  ' Special case
            If InStr(1, Name, "VIETNAM", CompareMethod.Text) Then Name = "VIET NAM"                       ' NEW DXCC CONFORMACE

            ' Exact match on the rewritten Name. If several rows match, the last one wins. If none
            ' match, DXCCID keeps the value it had.
            StrSQL = "Select * from " & "DXCCID" & " where CountryName = @CountryName"
            command.CommandText = StrSQL
            command.Parameters.Clear()
            command.Parameters.AddWithValue("@CountryName", Name)
            reader = command.ExecuteReader
            While reader.Read
                Dim intDX As Integer = reader.Item("DxccID")
                DXCCID = intDX
                strCountryName = reader.Item("CountryName")
            End While
            reader.Close()
            command.Reset()
            reader = Nothing

            ' try rough
            If DXCCID = 0 Then
                ' The pattern matches any CountryName that contains Name. SQLite LIKE ignores
                ' ASCII case, a % or _ inside Name acts as a wildcard, and an empty Name matches
                ' every row. With several hits the last row read wins.
                StrSQL = "Select * from " & "DXCCID" & " where CountryName LIKE '%' || @CountryName || '%'"
                command.CommandText = StrSQL
                command.Parameters.Clear()
                command.Parameters.AddWithValue("@CountryName", Name)
                reader = command.ExecuteReader
                If reader.HasRows Then
                    While reader.Read
                        Dim intDX As Integer = reader.Item("DxccID")
                        DXCCID = intDX
                        strCountryName = reader.Item("CountryName")
                    End While
                End If
                reader.Close()
                command.Reset()
                reader = Nothing
            End If

            If DebugEnabled Then
                DebugLog("Country.FindCountry Return", "Name= " & Name & "   " &
                         "DXCCID= " & DXCCID & "   " &
                         "CountryName=" & strCountryName)
            End If
        Catch ex As Exception
            ' Errors are logged and not rethrown. Callers see cleared properties.
            DebugLog("Country.FindCountry Error", ex.Message & vbNewLine & ex.StackTrace)
            command.Dispose()
            command = New SQLiteCommand("", connection)
            ClearProperties()
        End Try
    End Sub

    Function DefaultCQZone(ByVal callsgn As String) As Integer
        ' Return the default cq zone for a country. This is only necessary for the United States & VE

        Dim CqZoneStr As Integer

        ' Set the initial zone
        CqZoneStr = CQZone

        ' Determine the "WPX Prefix for the end
        WPXPrefix = WpxPrefixFromCall(callsgn)

        ' The last character of the WPX prefix selects the US zone: 1 to 4 give 5; 5, 8, 9 and 0
        ' give 4; anything else, including 6, 7 or a letter, gives 3. Calling this also overwrites
        ' WPXPrefix.
        If CountryPrefix = "K" And Len(WPXPrefix) > 0 Then
            ' US Call, check for W0/W6 special case
            Select Case Mid(WPXPrefix, Len(WPXPrefix))
                Case "1"
                    CqZoneStr = 5
                Case "2"
                    CqZoneStr = 5
                Case "3"
                    CqZoneStr = 5
                Case "4"
                    CqZoneStr = 5
                Case "5"
                    CqZoneStr = 4
                Case "8"
                    CqZoneStr = 4
                Case "9"
                    CqZoneStr = 4
                Case "0"
                    CqZoneStr = 4
                Case Else
                    CqZoneStr = 3
            End Select
        ElseIf CountryPrefix = "VE" And Not IsSpecificCQZone Then
            ' Reached only when IsSpecificCQZone is False. With it True, a VE call keeps the
            ' CQZone already set.
            DefaultCQZone = VeZoneFromCall(callsgn)
            Exit Function
        End If
        DefaultCQZone = CqZoneStr
    End Function

    ''' <summary>
    ''' Returns 0 when the base prefix is not listed, including the empty string that
    ''' VEBasePrefixPrim gives for other prefix letters.
    ''' </summary>
    Function VeZoneFromCall(ByVal szCall As String) As Integer
        Const ZoneVE19 As Integer = 5
        Const ZoneVE2 As Integer = 5
        Const ZoneVE3456 As Integer = 4
        Const ZoneVE7 As Integer = 3
        Const ZoneVE8 As Integer = 1
        Const ZoneVO2 As Integer = 2
        Const ZoneVY0 As Integer = 2
        Const ZoneVY1 As Integer = 1
        Dim nZone As Integer
        Dim VEPrefix As String
        Dim pref As String

        pref = WpxPrefixFromCall(szCall)

        VEPrefix = VEBasePrefixPrim(pref) ' Brings every Ve1XYZ to VE1
        nZone = 0
        Select Case VEPrefix
            Case "VE1", "VE9", "VO1", "VY2"
                nZone = ZoneVE19
            Case "VE2"
                nZone = ZoneVE2
            Case "VE0", "VE3", "VE4", "VE5", "VE6"
                nZone = ZoneVE3456
            Case "VE7"
                nZone = ZoneVE7
            Case "VE8"
                nZone = ZoneVE8
            Case "VO2"
                nZone = ZoneVO2
            Case "VY0"
                nZone = ZoneVY0
            Case "VY1"
                nZone = ZoneVY1
        End Select
        VeZoneFromCall = nZone
    End Function

    Function DefaultIARUZone(ByVal Callsgn As Object) As Integer
        ' Return the default IARU zone for a country. This is only necessary for the United States, Canada, & VE
        DefaultIARUZone = IARUZone

        ' With IsSpecificIARUZone True, the current IARUZone is returned unchanged for every
        ' country. Otherwise this also overwrites WPXPrefix.
        If Not IsSpecificIARUZone Then
            ' Determine the "WPX Prefix for the end
            WPXPrefix = WpxPrefixFromCall(Callsgn)
            ' Last character of the WPX prefix: 1 to 4, 8 and 9 give 8; 5 and 0 give 7; anything
            ' else gives 6.
            If CountryPrefix = "K" And Len(WPXPrefix) > 0 Then
                ' US Call, Check for W0 or W6 exception to the Uruguay Amendment
                Select Case Mid(WPXPrefix, Len(WPXPrefix))
                    Case "1"
                        DefaultIARUZone = 8
                    Case "2"
                        DefaultIARUZone = 8
                    Case "3"
                        DefaultIARUZone = 8
                    Case "4"
                        DefaultIARUZone = 8
                    Case "8"
                        DefaultIARUZone = 8
                    Case "9"
                        DefaultIARUZone = 8
                    Case "5"
                        DefaultIARUZone = 7
                    Case "0"
                        DefaultIARUZone = 7
                    Case Else
                        DefaultIARUZone = 6
                End Select
            ElseIf CountryPrefix = "VE" Then
                DefaultIARUZone = VeIARUZoneFromCall(Callsgn)
                Exit Function
            End If
        End If
    End Function

    Function VeIARUZoneFromCall(ByVal szCall As String) As Integer
        Const ZoneVE3 As Integer = 4
        Const ZoneVE458 As Integer = 3
        Const ZoneEast As Integer = 9
        Dim strCan As String
        Dim pref As String

        pref = WpxPrefixFromCall(szCall)
        strCan = VEBasePrefixPrim(pref)
        Select Case strCan
            Case "VE6", "VE7", "VY1"
                VeIARUZoneFromCall = 2
            Case "VE0", "VE4", "VE5", "VE8"
                VeIARUZoneFromCall = ZoneVE458
            Case "VE3", "VY0"
                VeIARUZoneFromCall = ZoneVE3
            Case "VE1", "VE2", "VY2", "VO1", "VO2"
                VeIARUZoneFromCall = ZoneEast

            ' Nothing is assigned here, so an unlisted base prefix returns 0, the Integer default.
            Case Else

        End Select

    End Function

    ''' <summary>
    ''' Maps any prefix of the listed two-letter series onto VE, VY or VO and keeps the rest: "VA3"
    ''' gives "VE3" and "CY0" gives "VO0". Any other first two letters give "".
    ''' </summary>
    Function VEBasePrefixPrim(prefix As String) As String
        ' Works only with callsign with "VE" e "VY"
        ' Gives back for each call the corrisponding Exam Point
        ' Last updated [2013-05-18]
        '
        Dim Pref2 As String   ' Save returning result
        Dim SubPref As String ' Prefix without numbers

        Pref2 = ""

        SubPref = Left(prefix, 2)
        Select Case SubPref
            Case "VE", "VA", "VB", "VG", "VC", "CF", "CG", "CJ", "CK", "XM", "XL", "VX"
                Pref2 = "VE" & Mid(prefix, 3)
            Case "CI", "CZ", "VY", "VF", "XK", "XO"
                Pref2 = "VY" & Mid(prefix, 3)
            Case "VO", "VD", "XJ", "XN", "CH", "CY"
                Pref2 = "VO" & Mid(prefix, 3)
        End Select

        Return Pref2
    End Function

    ''' <summary>
    ''' Only the part before the first "/" is measured. An empty call and base calls of three or
    ''' five characters give False; all other lengths give True.
    ''' </summary>
    Private Function IsUSCall(CallSign As String) As Boolean
        Dim tmpCall() As String

        IsUSCall = False
        If Len(CallSign) = 0 Then
            Exit Function
        End If

        ' Strip any portable designator
        tmpCall = Split(CallSign, "/")

        If Len(tmpCall(0)) = 3 Then Exit Function
        If Len(tmpCall(0)) = 5 Then Exit Function
        IsUSCall = True
    End Function

    Private Sub SetSpecialPrefixZones(CallSign As String, MasterPrefix As String)
        ' Find the relevant entries in the CTYdatDictionary and set the correct Zones
        Dim pfxOfCall As String
        Dim pfx1 As String = Nothing

        Dim i As Integer
        Dim strCQ As String
        Dim strIARUZone As String

        ' A call with no WPX prefix leaves the zones as they are.
        i = Len(WpxPrefixFromCall(CallSign))
        If i = 0 Then Exit Sub

        Select Case MasterPrefix
            Case "UA9"
                ' pfx1 rebuilds the call on the first two letters of the master prefix and keeps
                ' the call from position i onward. With a three-character WPX prefix, RW9XYZ under
                ' master UA9 gives Mid from 3 = "9XYZ", so pfx1 = "UA9XYZ".
                pfx1 = Left(MasterPrefix, 2) & Mid(CallSign, i)
                ' For UA9 and RA9 the dictionary key is the first three characters of pfx1, so the
                ' character at position i of the call picks the prefix list. Other masters use
                ' MasterPrefix itself.
                pfxOfCall = Left(pfx1, 3)
            Case "RA9"
                pfx1 = Left(MasterPrefix, 2) & Mid(CallSign, i)
                pfxOfCall = Left(pfx1, 3)
            Case Else
                pfx1 = Left(MasterPrefix, 2) & Mid(CallSign, i)
                pfxOfCall = MasterPrefix
        End Select

        ' Get list of prefixes for this master prefix
        Dim plist As Dictionary(Of String, DbCtyPrefix) = Nothing
        If TryGetMasterPrefixToPrefixDictionary(pfxOfCall, plist) Then
            ' The first entry whose trimmed prefix begins pfx1 wins, in the dictionary's
            ' enumeration order. It need not be the longest such entry.
            For Each pfx As DbCtyPrefix In plist.Values
                If Trim(pfx.Prefix) = Left(pfx1, Len(Trim(pfx.Prefix))) Then
                    If pfx.CqZone.HasValue Then
                        strCQ = CInt(pfx.CqZone.Value)
                        CQZone = strCQ
                    End If
                    If pfx.IaruZone.HasValue Then
                        strIARUZone = CInt(pfx.IaruZone.Value)
                        IARUZone = strIARUZone
                    End If
                    ' Returns after the first matching entry even when that entry carries neither
                    ' zone, so later entries are never consulted.
                    Return ' job done, exit
                End If
            Next
        End If
    End Sub
End Class
