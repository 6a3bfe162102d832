' Keeps one shared SQLite connection and command for the log database and uses them to load a
' cty.dat-style country file into the DXCC, Prefixes and CtyPrefix tables. It also answers
' callsign, worked-before and contest-scoring queries against TBLNewLog and TBLcontest. A reload
' runs LoadCtyData, which passes each line to LoadCtyPrefix, LoadCountry or LoadPrefixes and then
' rebuilds three in-memory dictionaries through InitializeCachedData before it commits.
' FindCountry reads those dictionaries through the TryGet functions to pick the longest accepted
' prefix, then fills the shared Country object from the DXCC and DXCCID tables. AddCmdParameters
' depends on that object when SaveContesttoMainDb copies contest rows into the main log. The
' dictionaries stay empty until InitializeCachedData has run, so lookups made before that find
' nothing.
Imports System.Data.Odbc
Imports System.Data.DataTable
Imports System.Data.OleDb
Imports System.Data.SQLite
Imports System.IO
Imports System.Runtime.InteropServices

Module DbModule
    Public bindingSrc As BindingSource
    Public dbCommand As String = ""
    ''' <summary>
    ''' The trailing semicolon on the file name separates the Data Source value from Version=3 when
    ''' conString is concatenated, so dbPath itself ends with that semicolon.
    ''' </summary>
    Public dbName As String = "newlog.db;"
    ''' <summary>
    ''' Module field initializers run once, so dbPath, conString and connection are fixed from
    ''' dbName's first value; assigning dbName later changes none of them.
    ''' </summary>
    Public dbPath As String = Application.StartupPath & "\" & dbName
    Public conString As String = "Data Source=" & dbPath & "Version=3;New=False;Compress=True;PRAGMA journal_mode=WAL;"
    ''' <summary>
    ''' One connection object serves the whole module; it is created closed, and InitializeDb or the
    ''' State checks in the query functions open it.
    ''' </summary>
    Public connection As New SQLiteConnection(conString)
    ''' <summary>
    ''' The loaders, FindCountry, AddCmdParameters and UpdateDb share this command and each
    ''' overwrites CommandText before executing, so no caller may rely on the text or parameters
    ''' left by an earlier use.
    ''' </summary>
    Public command As New SQLiteCommand("", connection)

    ''' <summary>
    ''' A second connection set, built the same way for newlogSpots.db, with the semicolon in the
    ''' name playing the same separator role.
    ''' </summary>
    Public MiscdbName As String = "newlogSpots.db;"
    Public MiscdbPath As String = Application.StartupPath & "\" & MiscdbName
    Public MiscconString As String = "Data Source=" & MiscdbPath & "Version=3;New=False;Compress=True;PRAGMA journal_mode=WAL;"
    Public Miscconnection As New SQLiteConnection(MiscconString)
    Public Misccommand As New SQLiteCommand("", Miscconnection)

    ''' <summary>
    ''' Uses the same file name as MiscdbName, so Mapiscconnection is a separate connection object
    ''' to the same database file.
    ''' </summary>
    Public MapiscdbName As String = "newlogSpots.db;"
    Public MapiscdbPath As String = Application.StartupPath & "\" & MapiscdbName
    Public MapiscconString As String = "Data Source=" & MapiscdbPath & "Version=3;New=False;Compress=True;PRAGMA journal_mode=WAL;"
    Public Mapiscconnection As New SQLiteConnection(MapiscconString)
    Public Mapisccommand As New SQLiteCommand("", Mapiscconnection)

    ''' <summary>
    ''' Holds the output of FindCountry: each call clears and refills it, and AddCmdParameters reads
    ''' it right after calling FindCountry.
    ''' </summary>
    Public Country As New CountryClass
    ''' <summary>
    ''' Passes the INSERT text from SaveContesttoMainDb, which stores it here, to AddCmdParameters,
    ''' which copies it into the shared command.
    ''' </summary>
    Private sql As String = ""

    ''' <summary>
    ''' The key is the prefix text plus the IsStarred byte, so one prefix can be held once as
    ''' starred (1) and once as unstarred (0); FindCountry searches key 1 before key 0.
    ''' </summary>
    Private DbPrefixDictionary As New Dictionary(Of Tuple(Of String, Byte), DbPrefix)
    ''' <summary>
    ''' Filled from the DXCC table with one entry per MasterPrefix; FindCountry uses it to confirm
    ''' that a matched prefix has a country row.
    ''' </summary>
    Private DbCtyDatDictionary As New Dictionary(Of String, DbCtyDat)
    ''' <summary>
    ''' Has two levels: a master prefix maps to a dictionary of that master's CtyPrefix rows, keyed
    ''' by prefix.
    ''' </summary>
    Private DbCtyPrefixDictionary As New Dictionary(Of String, Dictionary(Of String, DbCtyPrefix))

    ''' <summary>
    ''' Opens the connection only when it is closed, so repeated calls leave an open connection as
    ''' it is.
    ''' </summary>
    Public Sub InitializeDb()

        If connection.State = ConnectionState.Closed Then connection.Open()

    End Sub
    ''' <summary>
    ''' The functions that check State reopen the connection on their own afterwards, but
    ''' LoadCtyData, SaveContesttoMainDb and UpdateDb use it without opening it and need
    ''' InitializeDb to have run first.
    ''' </summary>
    Public Sub CloseDb()

        connection.Close()

    End Sub
    ''' <summary>
    ''' ForceReload skips the file dialog and reads wl_cty.dat from the application folder.
    ''' </summary>
    Public Sub LoadCtyData(Optional ForceReload As Boolean = False)

        'This procedure will clear the CTYPrefix table and reload it from the passed
        'File - It will only support cty.dat standard file formats.
        Dim File As String
        ' Carries the value LoadCountry returned for the latest header line, so every prefix line
        ' that follows is stored under that country until the next header.
        Dim CurrentCountry As String = ""
        Dim FileName As String
        Dim FileNumber As Integer = 1
        ' Stays Nothing until BeginTransaction runs, so the Catch rolls back only when a
        ' transaction was actually started.
        Dim tran As SQLiteTransaction = Nothing

        Try
            'Load the file data. If there is currently data in the table. Delete it along with existing master prefixes
            FileNumber = FreeFile()

            If Not ForceReload Then

                FileName = ChooseFilteredFile("Country Files (*.dat)|*.dat|All files (*.*)|*.*", Application.StartupPath & "\wl_cty.dat",
                                      False, Application.StartupPath, "Choose a File", True, False, False)

                ' An empty name from the dialog ends the load before any file is opened or any row
                ' is deleted.
                If Len(FileName) = 0 Then Exit Sub
                ' Dir returns an empty string for a path that does not exist; that case is
                ' reported and the load ends with the tables untouched.
                If Len(Dir(FileName)) = 0 Then
                    MsgBox("Invalid filename: " & FileName, vbCritical, "File open error")
                    Exit Sub
                End If

            Else
                ' This path gets no existence check: if the file is missing, FileOpen throws while
                ' tran is still Nothing, and the Catch only shows the failure message.
                FileName = Application.StartupPath & "\wl_cty.dat"
            End If

            'We check if the file is cty.dat
            FileOpen(FileNumber, FileName, OpenMode.Input, OpenAccess.Default, OpenShare.Shared)
            ' In the first pass, the file is accepted only if some trimmed line starts with "#",
            ' and reading stops at the first such line.
            Dim CtyDatFileFound As Boolean = False
            Do While Not EOF(FileNumber) And Not CtyDatFileFound
                File = LineInput(FileNumber)
                File = Trim(File).ToUpperInvariant
                If Left(File, 1) = "#" Then
                    CtyDatFileFound = True
                End If
            Loop
            ' Closing here lets the second FileOpen on the same number start again from the first
            ' line.
            FileClose(FileNumber)
            ' A file with no "#" line is rejected before the transaction starts, so the existing
            ' tables stay as they were.
            If Not CtyDatFileFound Then
                MsgBox("Invalid " & FileName & " file", MsgBoxStyle.OkOnly)
                Exit Sub
            End If

            FileOpen(FileNumber, FileName, OpenMode.Input, OpenAccess.Default, OpenShare.Shared)

            ' The deletes, all inserts and the cache rebuild in InitializeCachedData run inside this
            ' transaction on the same connection, so the caches see the new rows before the commit,
            ' and a load that fails is rolled back with the old rows kept.
            tran = connection.BeginTransaction

            'delete existing prefixtable data
            command.CommandText = "Delete from DXCC"
            command.ExecuteNonQuery()

            command.CommandText = "Delete from Prefixes"
            command.ExecuteNonQuery()

            command.CommandText = "Delete from CtyPrefix"
            command.ExecuteNonQuery()

                ' In the second pass, each line is trimmed, uppercased, has its tabs turned into
                ' spaces and its single quotes doubled before it is dispatched.
                Do While Not EOF(FileNumber)  'Keep going until we reach the end of the line.
                    File = LineInput(FileNumber)
                    File = Trim(File).ToUpperInvariant
                    File = ReplaceAll(File, vbTab, " ")
                    ' The three loaders build SQL by placing these values inside single-quoted
                    ' literals, so each quote in the text is doubled here to keep it inside its
                    ' literal.
                    File = Replace(File, "'", "''")

                    'if # is first char then load CTY data
                    If Left(File, 1) = "#" Then
                        ' LoadCtyPrefix reads its own continuation lines from FileNumber until it
                        ' finds a semicolon, so those lines never reach this loop; the "#" line
                        ' itself still goes through the checks below.
                        LoadCtyPrefix(File, FileNumber)
                    End If

                    If Len(File) > 0 Then

                        ' If last char is ":", then begining of country,
                        ' Otherwise, it is a prefix
                        If Right(File, 1) = ":" Then

                            ' A line ending in ":" is a country header. LoadCountry stores it and
                            ' returns the master-prefix field with any leading "*", or an empty
                            ' string if its insert failed.
                            CurrentCountry = LoadCountry(File)
                        Else
                            ' Every other non-blank line, including a "#" line that does not end
                            ' in ":", is split into prefix rows under CurrentCountry; LoadPrefixes
                            ' drops a "#" line's text up to its first colon.
                            LoadPrefixes(File, CurrentCountry)
                        End If
                    End If
                Loop
                InitializeCachedData()
            tran.Commit()

            MsgBox("Reload of " & FileName & " complete. ", vbOKOnly)

        Catch ex As Exception
            If tran IsNot Nothing Then tran.Rollback()
            MsgBox("Reload of " & FileName & " failed. " & ex.Message, vbCritical)
        End Try

        ' Errors in the block above end the load with a message and without a commit. This
        ' block still closes the file. The early exits above return before reaching it, but none
        ' of them leaves the file open.
        Try
            FileClose(FileNumber)
            ChDir(Application.StartupPath)
        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Turns one "#" record into CTYPrefix rows; for "#ABC: A1(5)[8],A2;" it stores
    ''' ('ABC','A1',5,8) and ('ABC','A2',null,null).
    ''' </summary>
    Private Sub LoadCtyPrefix(TextLine As String, FileNumber As Integer)

        Dim LocStr() As String
        Dim PrefixList() As String
        Dim i As Integer
        Dim Prefix As String, str As String, PrefixRecord As String

        Dim sqlCmd As String = ""

        ' Prefix records may span one or more lines. Prefix lines are terminated with a semicolon.
        ' First token is master prefix, delimited by a colon
        LocStr = Split(TextLine, ":")
        ' The master prefix is the text before the first colon with "#" and spaces removed; a line
        ' with no colon makes LocStr(1) throw, which ends the whole load through LoadCtyData's
        ' Catch.
        Prefix = LocStr(0)
        Prefix = RemoveChars(Prefix, "#")
        Prefix = RemoveChars(Prefix, " ")
        ' Only the text between the first and second colon is kept; anything after a second colon
        ' is dropped.
        PrefixRecord = LocStr(1)

        ' Start grabbing prefixes...each prefix, delimited by a comma
        For i = 1 To 1000
            ' Exit if we find a semicolon...we've acquired all dx prefixes for this country
            If InStr(PrefixRecord, ";") > 0 Then Exit For
            ' Continuation lines are appended until the record holds a semicolon, up to 1000 more
            ' lines; reaching end of file first makes LineInput throw, and the load fails.
            str = LineInput(FileNumber)
            PrefixRecord = PrefixRecord & str
        Next i

        ' Whitespace is stripped only after the lines are joined, so "A1, A2" and a record split
        ' after a comma both end up as "A1,A2".
        PrefixRecord = RemoveChars(PrefixRecord, " ")
        PrefixRecord = RemoveChars(PrefixRecord, vbCr)      ' CR
        PrefixRecord = RemoveChars(PrefixRecord, vbLf)      ' LF
        PrefixRecord = RemoveChars(PrefixRecord, vbTab)     ' Horizontal Tab

        ' Strip off the semicolon
        PrefixRecord = RemoveChars(PrefixRecord, ";")
        ' Load prefixes to table from PrefixRecord
        PrefixList = Split(PrefixRecord, ",")

        ' A comma just before the semicolon leaves an empty last element, which is inserted with
        ' an empty Prefix and null zones.
        For i = 0 To UBound(PrefixList)
            ' Insert prefix record to the table (format: prefix, CQZone, IARUZone)
            sqlCmd = "Replace into CTYPrefix (MasterPrefix, Prefix, CQZone, IARUZone) Values ('"
            sqlCmd = sqlCmd & Trim(Prefix) & "', '"

            LocStr = Split(PrefixList(i), "(")
            ' Cutting at "[" handles an IARU zone written before the CQ zone: for "A2[8](5)" the
            ' part "A2[8]" becomes "A2", and the CQ zone 5 is still read from after the "(".
            If InStr(LocStr(0), "[") > 0 Then LocStr(0) = Left(LocStr(0), InStr(LocStr(0), "[") - 1)
            sqlCmd = sqlCmd & Trim(LocStr(0)) & "', "
            ' In this implementation of the .dat format, CQ zones do not appear in the middle of prefix records
            If UBound(LocStr) > 0 Then
                ' CInt takes the text between "(" and ")", which for "5)[8]" is "5"; non-numeric
                ' text throws and fails the whole load.
                sqlCmd = sqlCmd & CInt(Left(LocStr(1), InStr(LocStr(1), ")") - 1)) & ", "
            Else
                sqlCmd = sqlCmd & "null, "
            End If

            LocStr = Split(PrefixList(i), "[")
            If UBound(LocStr) > 0 Then
                ' A fresh split on "[" finds the IARU zone wherever it sits: "A1(5)[8]" gives "8]"
                ' and then 8.
                sqlCmd = sqlCmd & CInt(Left(LocStr(1), InStr(LocStr(1), "]") - 1)) & ")"
            Else
                sqlCmd = sqlCmd & "null)"
            End If

            command.CommandText = sqlCmd
            command.ExecuteNonQuery()
        Next

        TextLine = ""

    End Sub
    ''' <summary>
    ''' Writes one Prefixes row for each comma-separated token of TextLine, under the master prefix
    ''' CurrentPrefix that LoadCountry returned.
    ''' </summary>
    Public Sub LoadPrefixes(TextLine As String, CurrentPrefix As String)

        Dim str As String
        Dim CtyPrefix As String = ""
        Dim msg As String
        Dim PrefixLine As String = ""

        ' Any exception ends this line's loop and is not rethrown, so the remaining tokens of the
        ' line are not stored while LoadCtyData moves on to the next line.
        Try
            str = TextLine
            ' For "#ABC: A1(5)[8],A2;" the colon is at position 5, so Mid from 7 skips the colon
            ' and the space after it, leaving "A1(5)[8],A2;".
            If Mid(str, 1, 1) = "#" Then
                str = Mid(str, InStr(str, ":") + 2)
            End If
            ' A final semicolon becomes a comma so the last token ends with a comma like the
            ' others, and the Mid at the bottom of the loop then leaves an empty string.
            If Mid(str, Len(str)) = ";" Then
                str = Mid(str, 1, Len(str) - 1) & ","
            End If

            While Len(str) > 0

                ' Values are appended in this column order: master prefix, starred flag, IARU
                ' zone, CQ zone, prefix, full-call flag.
                PrefixLine = "Replace into Prefixes (MasterPrefix, IsStarred, IARUZone, CQZone, Prefix, IsCall) Values ("

                ' A master prefix written as "*XY" is stored as XY with IsStarred 1; without the
                ' star, IsStarred is 0.
                If Left(CurrentPrefix, 1) = "*" Then
                    PrefixLine = PrefixLine & "'" & Mid(CurrentPrefix, 2) & "', "
                    PrefixLine = PrefixLine & 1 & ", "
                Else
                    PrefixLine = PrefixLine & "'" & CurrentPrefix & "', "
                    PrefixLine = PrefixLine & 0 & ", "
                End If

                CtyPrefix = Trim(FirstToken(str, ","))
                ' Decode First Token as an alias, CQ Zone override, IARUZone override, or a bare prefix

                If InStr(CtyPrefix, "[") > 0 Then ' we have an IARUZone override specified, don't add it to cache
                    ' Trace for "AB1(3)[9]": "[" is at 7 and "]" at 9, so Mid takes "9]" from
                    ' position 8 and Val reads 9; the length argument is longer than needed, but
                    ' Val stops at "]".
                    PrefixLine = PrefixLine & Val(Mid(CtyPrefix, InStr(CtyPrefix, "[") + 1, InStr(CtyPrefix, "]") - 1)) & ", "
                    ' Everything from "[" on is cut, so the CQ override has to come first:
                    ' "AB1(3)[9]" keeps its "(3)", while in "AB1[9](3)" the "(3)" is lost and
                    ' CQZone goes in as null.
                    CtyPrefix = Mid(CtyPrefix, 1, InStr(CtyPrefix, "[") - 1)
                Else
                    PrefixLine = PrefixLine & "null, "
                End If

                If InStr(CtyPrefix, "(") > 0 Then         ' we have a CQ zone override specified, don't add it to cache
                    ' Continuing the trace, "AB1(3)" has "(" at 4 and ")" at 6, so Mid from 5
                    ' gives "3)", Val reads 3, and the bare prefix AB1 remains.
                    PrefixLine = PrefixLine & Val(Mid(CtyPrefix, InStr(CtyPrefix, "(") + 1, InStr(CtyPrefix, ")") - 1)) & ", "
                    CtyPrefix = Mid(CtyPrefix, 1, InStr(CtyPrefix, "(") - 1)
                Else
                    PrefixLine = PrefixLine & "null, "
                End If

                CtyPrefix = NormalizeCall(Trim(FirstToken(CtyPrefix, ",")))
                ' A token marked with "=" is a full callsign: it is stored without the "=" and
                ' gets IsCall 1 in the next step, so "=AB1CD" becomes prefix AB1CD with IsCall 1.
                PrefixLine = PrefixLine & "'" & Replace(CtyPrefix, "=", "") & "', "

                If InStr(CtyPrefix, "=") > 0 Then
                    PrefixLine = PrefixLine & 1 & ")"
                Else
                    PrefixLine = PrefixLine & 0 & ")"
                End If

                command.CommandText = PrefixLine
                command.ExecuteNonQuery()

                ' Drops the text through the first comma to reach the next token.
                str = Mid(str, InStr(str, ",") + 1) ' Go to the next call.
            End While
        Catch ex As Exception
            ' bogus call
            If Err.Number = 3022 Then
                ' duplicate call
            Else
                msg = "Error loading prefix: " & CtyPrefix & " - bypassed."
            End If
            ' do nothing
        End Try

    End Sub
    ''' <summary>
    ''' Stores one header line as a DXCC row and returns its eighth field; for
    ''' "NAME:14:27:EU:50.0:-10.0:-1.0:*XY:" it writes Name 'NAME', MasterPrefix 'XY', IsStarred 1,
    ''' CQZone 14, IARUZone 27 and Continent 'EU'.
    ''' </summary>
    Friend Function LoadCountry(TextLine As String) As String

        Dim str As String
        Dim msg As String
        Dim CtyMasterPrefix As String
        Dim CtyCQZone As String
        Dim CtyIARUZone As String
        Dim CtyCont As String
        Dim CtyLat As String
        Dim CtyLong As String
        Dim CtyGMTCorrection As String
        Dim CtyIsStarred As String = ""
        Dim sqlCmd As String = ""

        ' Format for each line is:
        ' [masterprefix]:[CqZone]:[IARUZone]:[Continent]:[Latitude]:[Longitude]:[GMTCorrection]:[DXCCPrefix]:
        Try
            str = TextLine
            ' The first field, held in CtyMasterPrefix, is written to the Name column below; the
            ' MasterPrefix column takes the eighth field.
            CtyMasterPrefix = Trim(FirstToken(str, ":"))
            ' Each step drops the text through the next colon, so the fields are read strictly
            ' left to right.
            str = Mid(str, InStr(str, ":") + 1)

            CtyCQZone = Trim(FirstToken(str, ":"))
            str = Mid(str, InStr(str, ":") + 1)

            CtyIARUZone = Trim(FirstToken(str, ":"))
            str = Mid(str, InStr(str, ":") + 1)

            CtyCont = Trim(FirstToken(str, ":"))
            str = Mid(str, InStr(str, ":") + 1)

            CtyLat = Trim(FirstToken(str, ":"))
            str = Mid(str, InStr(str, ":") + 1)
            CtyLong = Trim(FirstToken(str, ":"))
            str = Mid(str, InStr(str, ":") + 1)
            CtyGMTCorrection = Trim(FirstToken(str, ":"))
            str = Mid(str, InStr(str, ":") + 1)
            CtyIsStarred = Trim(FirstToken(str, ":"))

            ' Load countries to table
            sqlCmd = "Replace into DXCC (MasterPrefix, IsStarred, Name, CQZone, IARUZone, Continent, Latitude, Longitude, GMTCorrection) Values ("


            ' Only a leading "*" counts as the star, and it is stripped before the prefix is
            ' stored.
            If Mid(CtyIsStarred, 1, 1) = "*" Then
                sqlCmd = sqlCmd & "'" & Mid(CtyIsStarred, 2) & "', "
                sqlCmd = sqlCmd & 1 & ", "
            Else
                sqlCmd = sqlCmd & "'" & CtyIsStarred & "', "
                sqlCmd = sqlCmd & 0 & ", "
            End If

            ' If the insert below throws, the Catch replaces this return value with an empty
            ' string, and LoadCtyData then passes that empty master prefix to the prefix lines
            ' that follow.
            LoadCountry = CtyIsStarred
            sqlCmd = sqlCmd & "'" & CtyMasterPrefix & "', "
            ' Val turns empty or non-numeric zone text into 0 rather than failing.
            sqlCmd = sqlCmd & Val(CtyCQZone) & ", "
            sqlCmd = sqlCmd & Val(CtyIARUZone) & ", "
            sqlCmd = sqlCmd & "'" & CtyCont & "', "
            sqlCmd = sqlCmd & uNum(Val(CtyLat)) & ", "
            sqlCmd = sqlCmd & uNum(Val(CtyLong)) & ", "
            sqlCmd = sqlCmd & uNum(Val(CtyGMTCorrection)) & ")"
            command.CommandText = sqlCmd
            command.ExecuteNonQuery()

        Catch ex As Exception
            msg = "Err loading country: " & CtyIsStarred & " - skipping."
            LoadCountry = ""   ' Don't bail out, just skip as attempting to load a dupe row, most likely were out of dxcc country, or there are multiple instances of an ITU prefix we do not support.
        End Try

    End Function
    ''' <summary>
    ''' Looks only at the part before the first "/": lengths 3 and 5 return False, any other length
    ''' returns True, and an empty call returns False. For "AB1C/P" the part "AB1C" has 4
    ''' characters, giving True.
    ''' </summary>
    Private Function IsUSCall(CallSign As String) As Boolean

        IsUSCall = False

        If Len(CallSign) = 0 Then Exit Function  'overkill

        Dim parts() As String
        parts = Split(CallSign, "/")
        Select Case Len(parts(0))
            Case 3
            Case 5
            Case Else
                IsUSCall = True
        End Select

    End Function
    ''' <summary>
    ''' Fills the module-level Country with entity data for CallSign by longest-prefix matching
    ''' against the cached Prefixes table. Nothing is returned. Country is cleared first, so a call
    ''' with no match leaves it empty.
    ''' </summary>
    Sub FindCountry(CallSign As String)

        Dim i As Integer

        Dim LenCallsign As Integer
        Dim CountryPrefix As String = ""
        Dim Prefix As String = "" 'Remaining Prefix in the string
        Dim FoundAndGood As Boolean = False

        Dim SqlCmnd As String = ""
        Dim Lookup As String = ""
        Dim DXCCname As String = ""
        Dim Zone As String = ""
        Dim MasterPrefix As String = ""

        'Returns the best matching Country and related data for the call

        'first: check for the usual unexpected
        Dim rdr As SQLiteDataReader = Nothing

        Try
            Country.ClearProperties()
            If connection.State = ConnectionState.Closed Then connection.Open()

            ' Prefix matching runs on the normalized call, while the length check below uses the
            ' raw CallSign.
            CountryPrefix = NormalizeCall(CallSign)
            'We now pass only the callsign to this routine.

            LenCallsign = Len(CallSign)
            ' A call shorter than two characters leaves Country cleared.
            If LenCallsign < 2 Then
                Exit Sub
            End If
            Dim TmpDxcc As DbPrefix = Nothing

            ' The starred pass tries the whole call and then ever shorter leading parts against
            ' entries with IsStarred 1, stopping at the first accepted hit, so the longest
            ' accepted prefix wins.
            For i = CountryPrefix.Length To 1 Step -1
                FoundAndGood = False
                Prefix = String.Empty
                If TryGetPrefix(Left(CountryPrefix, i), 1, TmpDxcc) Then
                    Prefix = TmpDxcc.Prefix
                    If Prefix <> "" Then
                        ' A hit is accepted when it is the whole call, when it is not a full-call
                        ' entry, or when it is its own master prefix; a full-call entry AB1XY is
                        ' passed over for AB1XYZ, and the search goes on with AB1X.
                        If CountryPrefix = Prefix Then FoundAndGood = True
                        If Left(CountryPrefix, Len(Prefix)) = Prefix And
                                TmpDxcc.IsCall = False Then FoundAndGood = True
                        If Left(CountryPrefix, Len(Prefix)) = Prefix And
                                Prefix = TmpDxcc.MasterPrefix Then FoundAndGood = True
                        If FoundAndGood = True Then Exit For
                        If Left(CountryPrefix, 1) <> Left(Prefix, 1) And
                                i > 1 Then Exit Sub
                    End If
                End If

            Next i


            ' The unstarred pass runs only when the starred pass accepted nothing; with unstarred
            ' entries A and AB1, the call AB1CD tries AB1CD and AB1C, then stops at AB1.
            If FoundAndGood = False Then
                For i = CountryPrefix.Length To 1 Step -1
                    Prefix = String.Empty
                    If TryGetPrefix(Left(CountryPrefix, i), 0, TmpDxcc) Then
                        Prefix = TmpDxcc.Prefix
                        If Prefix <> "" Then
                            If CountryPrefix = Prefix Then
                                Exit For
                            End If
                            If Left(CountryPrefix, Len(Prefix)) = Prefix And
                                    TmpDxcc.IsCall = False Then
                                Exit For
                            End If
                            If Left(CountryPrefix, Len(Prefix)) = Prefix And
                                    Prefix = TmpDxcc.MasterPrefix Then
                                Exit For
                            End If
                            If Left(CountryPrefix, 1) <> Left(Prefix, 1) And
                                    i > 1 Then Exit Sub
                        End If
                    End If
                Next i
            End If
            ' With no match, Country stays cleared.
            If String.IsNullOrEmpty(Prefix) Then Exit Sub
            If Lookup = "K" Then
                If LenCallsign = 2 Then Prefix = "W"
            End If
            ' The matched entry's master prefix selects the country, and it has to be present in
            ' the CtyDat cache.
            Lookup = TmpDxcc.MasterPrefix
            Dim Continent As DbCtyDat = Nothing
            ' When the cache has no row for it, the user gets a message box and Country stays
            ' cleared.
            If Not TryGetCtyDat(Lookup, Continent) Then
                MsgBox("Missing CTYDAT row for prefix: " & Lookup, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly,
                       "Missing CTY.Dat data")
                Exit Sub
            End If


            SqlCmnd = "Select * from DXCC where MasterPrefix = @MasterPrefix"
            command.CommandText = SqlCmnd
            ' Parameters are cleared because the shared command can still hold parameters from its
            ' last use.
            command.Parameters.Clear()
            command.Parameters.AddWithValue("@MasterPrefix", Lookup)

            rdr = command.ExecuteReader()
            Using rdr
                While rdr.Read()

                    Country.CountryPrefix = rdr.Item("MasterPrefix")


                    ' Null zones leave the matching Country zone fields empty; both values pass
                    ' through local string variables first.
                    If Not IsDBNull(rdr("CQZone")) Then Zone = rdr("CQZone")
                    Country.CQZone = Zone

                    If Not IsDBNull(rdr("IARUZone")) Then MasterPrefix = rdr("IARUZone")
                    Country.IARUZone = MasterPrefix


                    Dim EntityName As String = rdr.Item("Name")
                    If EntityName = "FED. REP. OF GERMANY" Then EntityName = "FEDERAL REPUBLIC OF GERMANY"
                    Country.Name = EntityName

                    Dim ContinentName As String = Nothing
                    ContinentName = rdr("Continent")
                    Country.Continent = ContinentName

                    ' These conversions need non-null columns; a null throws, and the Catch exits
                    ' with Country filled only up to this point.
                    Dim Latitude As Double = rdr("Latitude")
                    Country.Latitude = Latitude

                    Dim Longitude As Double = rdr("Longitude")
                    Country.Longitude = Longitude

                    Dim iGMTCorrection As Integer = rdr("GMTCorrection")
                    Country.GMTCorrection = iGMTCorrection

                End While
            End Using
            rdr = Nothing

            ' Replace is case-sensitive, so only the uppercase forms are shortened. ISLANDS is
            ' replaced first because replacing ISLAND first would turn "ISLANDS" into "ISS"; "XYZ
            ' ISLANDS" becomes "XYZ IS".
            If InStr(1, Country.Name, "island", vbTextCompare) Then
                Country.Name = Replace(Country.Name, "ISLANDS", "IS")
                Country.Name = Replace(Country.Name, "ISLAND", "IS")
            End If
            ' The name is matched as a substring and SQLite LIKE ignores ASCII case, so several
            ' DXCCID rows can match; each row read overwrites DXCCID, so the last one wins.
            SqlCmnd = "Select * from DXCCID where CountryName LIKE '%' || @CountryName || '%'"
            command.CommandText = SqlCmnd
            command.Parameters.Clear()
            command.Parameters.AddWithValue("@CountryName", Country.Name)
            rdr = command.ExecuteReader()
            Using rdr
                While rdr.Read()

                    Country.DXCCID = rdr.Item("DxccID")
                    DXCCname = rdr.Item("CountryName")
                    If Not IsDBNull(rdr("IsDeleted")) Then
                        Dim IsDeleted As String = rdr("IsDeleted")
                    End If
                End While
            End Using
            rdr = Nothing
        Catch ex As Exception
            ' Any error ends the lookup silently, leaving Country filled as far as it got.
            Exit Sub
        End Try

    End Sub
    ''' <summary>
    ''' Each of the three rebuilds clears its own dictionary and stops at its first failing row, so
    ''' one cache can end up partial while the others are complete.
    ''' </summary>
    Public Sub InitializeCachedData()
        InitializePrefixDictionary()
        InitializeCtyDatDictionary()
        InitializeCtyPrefixDictionary()
    End Sub
    Private Sub InitializePrefixDictionary()

        Dim sqlCmd As String = ""
        Dim rdr As SQLiteDataReader = Nothing

        Try

            'Then we load the hashtable with usefull data from prefixes 
            sqlCmd = "Select * from Prefixes order by prefix"
            command.CommandText = sqlCmd
            rdr = command.ExecuteReader


            ' Clearing and refilling happen under one lock on the dictionary, so another thread
            ' that locks it sees either the old contents or the new.
            SyncLock DbPrefixDictionary
                DbPrefixDictionary.Clear()

                While rdr.Read
                    ' prefix TEXT NOT NULL, masterprefix TEXT NOT NULL, cqzone int2, iaruzone int2, isstarred byte NOT NULL,iscall boolean NOT NULL

                    Dim prefix As String = rdr.Item("Prefix")
                    Dim masterPrefix As String = rdr.Item("MasterPrefix")

                    ' Null zones are cached as 0.
                    Dim cqZone As Byte = 0
                    If Not IsDBNull(rdr("CQZone")) Then
                        cqZone = rdr("CQZone")
                    End If

                    Dim iaruZone As Byte = 0
                    If Not IsDBNull(rdr("IARUZone")) Then
                        iaruZone = rdr("IARUZone")
                    End If

                    Dim isStarred As Byte = rdr("IsStarred")
                    Dim isCall As Boolean = rdr("IsCall")

                    'everything normalized to uppercase!
                    If prefix = "EF6" And isCall Then
                        ' Given dxcc table lacks entity code, causes problems when displaying band map
                    Else
                        'check if already in the hashtable, and check if duplicate vals are equal, if they are different NOT_LOADED!"
                        If DbPrefixDictionary.ContainsKey(Tuple.Create(prefix, isStarred)) Then

                            ' The first row read for a (Prefix, IsStarred) pair is kept and later
                            ' ones are skipped; the query sorts only by prefix, so which of two
                            ' rows with the same prefix comes first is not fixed.
                            Continue While

                        Else
                            DbPrefixDictionary.Add(Tuple.Create(prefix, isStarred),
                                               New DbPrefix(prefix, masterPrefix, cqZone, iaruZone, isStarred, isCall))
                        End If
                    End If
                End While
            End SyncLock

        Catch ex As Exception
            ' A failing row, such as one with a null Prefix, stops the fill; entries added before
            ' it remain, and the Finally still closes the reader.
            Exit Sub
        Finally
            CloseSQLiteDataReader(rdr)
        End Try

    End Sub
    Private Sub InitializeCtyDatDictionary()

        Dim rdr As SQLiteDataReader = Nothing

        Try

            'Then we load the hashtable with usefull data from prefixes 
            Dim sqlCmd As String = "Select * from DXCC"
            command.CommandText = sqlCmd
            rdr = command.ExecuteReader


            SyncLock DbCtyDatDictionary
                DbCtyDatDictionary.Clear()

                While rdr.Read
                    Dim masterPrefix As String = rdr.Item("MasterPrefix")
                    Dim name As String = rdr.Item("Name")
                    ' CQZone and IARUZone are converted without null checks, so a DXCC row with a
                    ' null zone ends this fill.
                    Dim cqZone As Byte = rdr.Item("CQZone")
                    Dim iaruZone As Byte = rdr.Item("IARUZone")
                    Dim continent As String = rdr.Item("Continent")
                    Dim longitude As Double = rdr.Item("Longitude")
                    Dim latitude As Double = rdr.Item("Latitude")
                    Dim gmtCorrection As Integer = rdr.Item("GMTCorrection")
                    Dim isStarred As Byte = rdr.Item("IsStarred")

                    ' Add throws on a repeated MasterPrefix, which also stops the fill at that
                    ' row.
                    DbCtyDatDictionary.Add(masterPrefix, New DbCtyDat(masterPrefix, name, cqZone, iaruZone, continent, latitude, longitude, gmtCorrection, isStarred))
                End While
            End SyncLock

        Catch ex As Exception
            Exit Sub
        Finally
            CloseSQLiteDataReader(rdr)
        End Try

    End Sub
    Private Sub InitializeCtyPrefixDictionary()

        Dim rdr As SQLiteDataReader = Nothing

        Try

            'Then we load the hashtable with usefull data from prefixes 
            Dim sqlCmd As String = "Select * from ctyprefix order by prefix"
            command.CommandText = sqlCmd
            rdr = command.ExecuteReader

            SyncLock DbCtyPrefixDictionary
                DbCtyPrefixDictionary.Clear()

                While rdr.Read()
                    Dim prefix As String = rdr.Item("Prefix")
                    Dim masterPrefix As String = rdr.Item("MasterPrefix")

                    ' Nullable, so a missing zone stays distinct from zone 0, unlike in the
                    ' Prefixes cache.
                    Dim cqZone As Short? = Nothing
                    If Not IsDBNull(rdr.Item("CQZone")) Then
                        cqZone = rdr.Item("CQZone")
                    End If

                    Dim iaruZone As Short? = Nothing
                    If Not IsDBNull(rdr.Item("IARUZone")) Then
                        iaruZone = rdr.Item("IARUZone")
                    End If

                    Dim prefixDict As Dictionary(Of String, DbCtyPrefix) = Nothing
                    ' The inner dictionary is created with the first prefix seen for each master
                    ' prefix.
                    If DbCtyPrefixDictionary.ContainsKey(masterPrefix) Then
                        prefixDict = DbCtyPrefixDictionary(masterPrefix)
                    Else
                        prefixDict = New Dictionary(Of String, DbCtyPrefix)
                        DbCtyPrefixDictionary.Add(masterPrefix, prefixDict)
                    End If

                    ' A prefix repeated under the same master prefix makes Add throw and ends the
                    ' fill.
                    prefixDict.Add(prefix, New DbCtyPrefix(prefix, masterPrefix, cqZone, iaruZone))

                End While
            End SyncLock

        Catch ex As Exception
            Exit Sub
        Finally
            CloseSQLiteDataReader(rdr)
        End Try
    End Sub
    ''' <summary>
    ''' An immutable copy of one Prefixes row; the Friend constructor keeps creation inside this
    ''' assembly.
    ''' </summary>
    Public Class DbPrefix
        Public ReadOnly Property Prefix As String
        Public ReadOnly Property MasterPrefix As String
        Public ReadOnly Property CqZone As Byte
        Public ReadOnly Property IaruZone As Byte
        Public ReadOnly Property IsStarred As Byte
        Public ReadOnly Property IsCall As Boolean

        Friend Sub New(prefix As String, masterPrefix As String, cqZone As Byte, iaruZone As Byte, isStarred As Byte, isCall As Boolean)
            Me.Prefix = prefix
            Me.MasterPrefix = masterPrefix
            Me.CqZone = cqZone
            Me.IaruZone = iaruZone
            Me.IsStarred = isStarred
            Me.IsCall = isCall
        End Sub

    End Class
    ''' <summary>
    ''' An immutable copy of one DXCC row as cached by InitializeCtyDatDictionary.
    ''' </summary>
    Public Class DbCtyDat
        Public ReadOnly Property MasterPrefix As String
        Public ReadOnly Property Name As String
        Public ReadOnly Property CqZone As Byte
        Public ReadOnly Property IaruZone As Byte
        Public ReadOnly Property Continent As String
        Public ReadOnly Property Latitude As Double
        Public ReadOnly Property Longitude As Double
        Public ReadOnly Property GMTCorrection As Integer
        Public ReadOnly Property IsStarred As Byte

        Friend Sub New(masterPrefix As String, name As String, cqZone As Byte, iaruZone As Byte, continent As String, latitude As Double, longitude As Double, gmtCorrection As Integer, isStarred As Byte)
            Me.MasterPrefix = masterPrefix
            Me.Name = name
            Me.CqZone = cqZone
            Me.IaruZone = iaruZone
            Me.Continent = continent
            Me.Longitude = longitude
            Me.Latitude = latitude
            Me.GMTCorrection = gmtCorrection
            Me.IsStarred = isStarred
        End Sub

    End Class
    ''' <summary>
    ''' An immutable copy of one CTYPrefix row; its zones are Nothing where the column was null.
    ''' </summary>
    Public Class DbCtyPrefix
        Public ReadOnly Property Prefix As String
        Public ReadOnly Property MasterPrefix As String
        Public ReadOnly Property CqZone As Short?
        Public ReadOnly Property IaruZone As Short?

        Friend Sub New(prefix As String, masterPrefix As String, cqZone As Short?, iaruZone As Short?)
            Me.Prefix = prefix
            Me.MasterPrefix = masterPrefix
            Me.CqZone = cqZone
            Me.IaruZone = iaruZone
        End Sub
    End Class
    ''' <summary>
    ''' The key must match exactly, both the text and the starred byte; the dictionary compares
    ''' case-sensitively, and LoadCtyData stores prefixes in uppercase.
    ''' </summary>
    Public Function TryGetPrefix(callSign As String, isStarred As Byte, ByRef Value As DbPrefix) As Boolean
        Return DbPrefixDictionary.TryGetValue(Tuple.Create(callSign, isStarred), Value)
    End Function
    Public Function TryGetCtyDat(masterPrefix As String, ByRef Value As DbCtyDat) As Boolean
        Return DbCtyDatDictionary.TryGetValue(masterPrefix, Value)
    End Function
    ''' <summary>
    ''' On success, Value is the cached inner dictionary itself, so changes made through it alter
    ''' the cache.
    ''' </summary>
    Public Function TryGetMasterPrefixToPrefixDictionary(masterPrefixLookupValue As String, ByRef Value As Dictionary(Of String, DbCtyPrefix)) As Boolean
        Return DbCtyPrefixDictionary.TryGetValue(masterPrefixLookupValue, Value)
    End Function
    ''' <summary>
    ''' ByRef lets it clear the caller's variable after closing the reader; a reader that is already
    ''' Nothing is left alone.
    ''' </summary>
    Public Sub CloseSQLiteDataReader(ByRef rdr As SQLiteDataReader)
        If (Not rdr Is Nothing) Then
            rdr.Close()
            rdr = Nothing
        End If
    End Sub
    ''' <summary>
    ''' Runs the given SQL text unchanged and returns True if it yields at least one row; an error
    ''' is logged and reported as False.
    ''' </summary>
    Public Function IsContestDuplicate(DupeSQL As String) As Boolean

        ' Purpose: Checks if the cuurent qso is a duplicate returns true or false.
        '
        Dim rdr As SQLiteDataReader = Nothing
        Dim sqlCmd As String = ""

        Try
            If connection.State = ConnectionState.Closed Then connection.Open()
            Using command As New SQLiteCommand(connection)
                IsContestDuplicate = False
                sqlCmd = DupeSQL
                command.CommandText = sqlCmd
                rdr = command.ExecuteReader
                While rdr.Read()
                    IsContestDuplicate = True
                    command.Dispose()
                    rdr = Nothing
                    Exit Function
                End While
                command.Dispose()
                rdr = Nothing
                IsContestDuplicate = False
            End Using
        Catch ex As Exception
            DebugLog("DBModule.IsContestDuplicate", ex.Message & vbCrLf & ex.StackTrace)
            rdr = Nothing
            IsContestDuplicate = False
            Exit Function
        End Try
    End Function
    Public Function IsDuplicate(Callsgn As String, modeStr As String, Freq As String) As Boolean

        ' Purpose: Checks if the cuurent qso is a duplicate returns true or false.
        '
        Dim rdr As SQLiteDataReader = Nothing
        Dim sqlCmd As String = ""

        Try
            If connection.State = ConnectionState.Closed Then connection.Open()
            Using command As New SQLiteCommand(connection)
                IsDuplicate = False
                ' OPCALL must match exactly, while band and mode are substring matches: an empty
                ' band or mode text matches every non-null value, and "CW" also matches any stored
                ' mode containing CW.
                sqlCmd = "Select * from TBLNewLog where OPCALL = @Callsign and BAND LIKE '%' || @Band || '%' And MODE LIKE '%' || @Mode || '%'"
                command.CommandText = sqlCmd
                command.Parameters.AddWithValue("@Callsign", Callsgn)
                ' The band is the one GetBandForFrequency gives for Freq.
                command.Parameters.AddWithValue("@Band", GetBandForFrequency(Freq))
                command.Parameters.AddWithValue("@Mode", modeStr)
                rdr = command.ExecuteReader
                While rdr.Read()
                    IsDuplicate = True
                    command.Dispose()
                    rdr = Nothing
                    Exit Function
                End While
                command.Dispose()
                rdr = Nothing
                IsDuplicate = False
            End Using
        Catch ex As Exception
            DebugLog("DBModule.IsDuplicate", ex.Message & vbCrLf & ex.StackTrace)
            rdr = Nothing
            IsDuplicate = False
            Exit Function
        End Try
    End Function
    ''' <summary>
    ''' Returns True only when no TBLNewLog row has this DXCC value; a found row and an error both
    ''' return False.
    ''' </summary>
    Public Function IsNewCountry(MP As String) As Boolean
        Dim success As Boolean
        Dim rdr As SQLiteDataReader = Nothing
        Dim sqlCmd As String = ""

        Try
            If connection.State = ConnectionState.Closed Then connection.Open()
            Using command As New SQLiteCommand(connection)
                sqlCmd = "Select * from TBLNewLog where DXCC = @DXCC"
                command.CommandText = sqlCmd
                command.Parameters.AddWithValue("@DXCC", MP)
                rdr = command.ExecuteReader
                While rdr.Read()
                    success = False
                    command.Dispose()
                    rdr = Nothing
                    Exit Function
                End While
                command.Dispose()
                rdr = Nothing
                success = True
            End Using
        Catch ex As Exception
            rdr = Nothing
            success = False
            Exit Function
        End Try
        Return success
    End Function
    ''' <summary>
    ''' Applies the same rule as IsNewCountry, narrowed to rows whose BAND contains the band derived
    ''' from Freq.
    ''' </summary>
    Public Function IsNewCountryBand(MP As String, Freq As String) As Boolean
        Dim success As Boolean
        Dim rdr As SQLiteDataReader = Nothing
        Dim sqlCmd As String = ""

        Try
            If connection.State = ConnectionState.Closed Then connection.Open()
            Using command As New SQLiteCommand(connection)
                sqlCmd = "Select * from TBLNewLog where DXCC = @DXCC and BAND LIKE '%' || @Band || '%'"
                command.CommandText = sqlCmd
                command.Parameters.AddWithValue("@DXCC", MP)
                command.Parameters.AddWithValue("@Band", GetBandForFrequency(Freq))
                rdr = command.ExecuteReader
                While rdr.Read()
                    success = False
                    command.Dispose()
                    rdr = Nothing
                    Exit Function
                End While
                command.Dispose()
                rdr = Nothing
                success = True
            End Using
        Catch ex As Exception
            rdr = Nothing
            success = False
            Exit Function
        End Try
        Return success
    End Function
    ''' <summary>
    ''' Applies the same rule with both band and mode as substring filters.
    ''' </summary>
    Public Function IsNewCountryBandMode(DXCCId As String, modeStr As String, Freq As String) As Boolean
        Dim success As Boolean
        Dim rdr As SQLiteDataReader = Nothing
        Dim sqlCmd As String = ""

        Try
            If connection.State = ConnectionState.Closed Then connection.Open()
            Using command As New SQLiteCommand(connection)
                sqlCmd = "Select * from TBLNewLog where DXCC = @DXCC and BAND LIKE '%' || @Band || '%' And MODE LIKE '%' || @Mode || '%'"
                command.CommandText = sqlCmd
                command.Parameters.AddWithValue("@DXCC", DXCCId)
                command.Parameters.AddWithValue("@Band", GetBandForFrequency(Freq))
                command.Parameters.AddWithValue("@Mode", modeStr)
                rdr = command.ExecuteReader
                While rdr.Read()
                    success = False
                    command.Dispose()
                    rdr = Nothing
                    Exit Function
                End While
                command.Dispose()
                rdr = Nothing
                success = True
            End Using
        Catch ex As Exception
            rdr = Nothing
            success = False
            Exit Function
        End Try
        Return success
    End Function
    ''' <summary>
    ''' Applies the same rule filtered only by a mode substring.
    ''' </summary>
    Public Function IsNewCountryMode(DXCCId As String, Moder As String) As Boolean
        Dim success As Boolean
        Dim rdr As SQLiteDataReader = Nothing
        Dim sqlCmd As String = ""

        Try
            If connection.State = ConnectionState.Closed Then connection.Open()
            Using command As New SQLiteCommand(connection)
                sqlCmd = "Select * from TBLNewLog where DXCC = @DXCC And MODE LIKE '%' || @Mode || '%'"
                command.CommandText = sqlCmd
                command.Parameters.AddWithValue("@DXCC", DXCCId)
                command.Parameters.AddWithValue("@Mode", Moder)
                rdr = command.ExecuteReader
                While rdr.Read()
                    success = False
                    command.Dispose()
                    rdr = Nothing
                    Exit Function
                End While
                command.Dispose()
                rdr = Nothing
                success = True
            End Using
        Catch ex As Exception
            rdr = Nothing
            success = False
            Exit Function
        End Try
        Return success
    End Function
    ''' <summary>
    ''' Follows the same pattern keyed on an exact OPCALL instead of DXCC, with band and mode
    ''' substring filters.
    ''' </summary>
    Public Function IsNewStationBandMode(Callsign As String, modeStr As String, Freq As String) As Boolean
        Dim success As Boolean
        Dim rdr As SQLiteDataReader = Nothing
        Dim sqlCmd As String = ""

        Try
            If connection.State = ConnectionState.Closed Then connection.Open()
            Using command As New SQLiteCommand(connection)
                sqlCmd = "Select * from TBLNewLog where OPCALL = @Callsign And BAND LIKE '%' || @Band || '%' And Mode LIKE '%' || @Mode || '%'"
                command.CommandText = sqlCmd
                command.Parameters.AddWithValue("@Callsign", Callsign)
                command.Parameters.AddWithValue("@Band", GetBandForFrequency(Freq))
                command.Parameters.AddWithValue("@Mode", modeStr)
                rdr = command.ExecuteReader
                While rdr.Read()
                    success = False
                    command.Dispose()
                    rdr = Nothing
                    Exit Function
                End While
                command.Dispose()
                rdr = Nothing
                success = True
            End Using
        Catch ex As Exception
            rdr = Nothing
            success = False
            Exit Function
        End Try
        Return success
    End Function
    ''' <summary>
    ''' Follows the same pattern keyed on an exact OPCALL, filtered only by a band substring.
    ''' </summary>
    Public Function IsNewStationBand(Callsign As String, Freq As String) As Boolean
        Dim success As Boolean
        Dim rdr As SQLiteDataReader = Nothing
        Dim sqlCmd As String = ""

        Try
            If connection.State = ConnectionState.Closed Then connection.Open()
            Using command As New SQLiteCommand(connection)
                sqlCmd = "Select * from TBLNewLog where OPCALL = @Callsign And BAND LIKE '%' || @Band || '%'"
                command.CommandText = sqlCmd
                command.Parameters.AddWithValue("@Callsign", Callsign)
                command.Parameters.AddWithValue("@Band", GetBandForFrequency(Freq))
                rdr = command.ExecuteReader
                While rdr.Read()
                    success = False
                    command.Dispose()
                    rdr = Nothing
                    Exit Function
                End While
                command.Dispose()
                rdr = Nothing
                success = True
            End Using
        Catch ex As Exception
            rdr = Nothing
            success = False
            Exit Function
        End Try
        Return success
    End Function
    ''' <summary>
    ''' Follows the same pattern keyed on an exact OPCALL, filtered only by a mode substring.
    ''' </summary>
    Public Function IsNewStationMode(Callsign As String, modeStr As String) As Boolean
        Dim success As Boolean
        Dim rdr As SQLiteDataReader = Nothing
        Dim sqlCmd As String = ""

        Try
            If connection.State = ConnectionState.Closed Then connection.Open()
            Using command As New SQLiteCommand(connection)
                sqlCmd = "Select * from TBLNewLog where OPCALL = @Callsign And Mode LIKE '%' || @Mode || '%'"
                command.CommandText = sqlCmd
                command.Parameters.AddWithValue("@Callsign", Callsign)
                command.Parameters.AddWithValue("@Mode", modeStr)
                rdr = command.ExecuteReader
                While rdr.Read()
                    success = False
                    command.Dispose()
                    rdr = Nothing
                    Exit Function
                End While
                command.Dispose()
                rdr = Nothing
                success = True
            End Using
        Catch ex As Exception
            rdr = Nothing
            success = False
            Exit Function
        End Try
        Return success
    End Function
    ''' <summary>
    ''' Sums the points over all contest rows, or only over rows whose BAND equals Band exactly;
    ''' when no rows match, the sum is null and the function returns 0.
    ''' </summary>
    Public Function CalculateTotalContestPoints(Optional Band As String = "") As Long

        Dim rdr As SQLiteDataReader = Nothing
        Dim sqlCmd As String = ""
        Dim myLng As Long = 0

        Try
            If connection.State = ConnectionState.Closed Then connection.Open()
            Using command As New SQLiteCommand(connection)
                If Band <> "" Then
                    sqlCmd = "Select Sum(points) as TotPoints from TBLcontest where BAND = @Band"
                    command.Parameters.AddWithValue("@Band", Band)
                Else
                    sqlCmd = "Select Sum(points) as TotPoints from TBLcontest "
                End If
                command.CommandText = sqlCmd
                rdr = command.ExecuteReader
                While rdr.Read()
                    If Not IsDBNull(rdr.Item("TotPoints")) Then
                        ' A Sum with no grouping yields one row, so this runs at most once; Val
                        ' converts the total.
                        myLng = Val(rdr.Item("TotPoints"))
                        CalculateTotalContestPoints = myLng
                    End If
                End While
                command.Dispose()
                rdr = Nothing
            End Using
        Catch ex As Exception
            ' On an error the function returns 0, because the result is assigned only after a
            ' successful read.
            Debug.Print(ex.Message & vbCrLf & ex.StackTrace)
            rdr = Nothing
            Exit Function
        End Try
    End Function
    ''' <summary>
    ''' MultName is placed into the SQL as a column name, so it must name a TBLcontest column;
    ''' distinct non-null, non-empty values are counted, so "A", "A", "B" and "" give 2.
    ''' </summary>
    Public Function CalculateTotalMultCount(MultName As String, Optional Band As String = "") As Long

        Dim rdr As SQLiteDataReader = Nothing
        Dim sqlCmd As String = ""
        Dim myLng As Long = 0

        Try
            If connection.State = ConnectionState.Closed Then connection.Open()
            Using command As New SQLiteCommand(connection)
                If Band <> "" Then
                    sqlCmd = "SELECT DISTINCT " & MultName & " as DXCCnum from TBLcontest where BAND = @Band"
                    command.Parameters.AddWithValue("@Band", Band)
                Else
                    sqlCmd = "SELECT DISTINCT " & MultName & " as DXCCnum from TBLcontest "
                End If
                command.CommandText = sqlCmd
                rdr = command.ExecuteReader

                While rdr.Read()
                    If Not IsDBNull(rdr.Item("DXCCNum")) Then
                        If rdr.Item("DXCCNum") <> "" Then myLng = myLng + 1
                    End If
                End While
                CalculateTotalMultCount = myLng
                command.Dispose()
                rdr = Nothing
            End Using
        Catch ex As Exception
            Debug.Print(ex.Message & vbCrLf & ex.StackTrace)
            rdr = Nothing
            Exit Function
        End Try
    End Function

    ''' <summary>
    ''' Returns the distinct TBLcontest bands, each followed by "~", in descending text order, for
    ''' example "40M~20M~".
    ''' </summary>
    Public Function GetWorkedbands(mode As String) As String

        Dim rdr As SQLiteDataReader = Nothing
        Dim sqlCmd As String = ""
        Dim tempLng As Long = 0
        Dim Bandname As String = ""

        Try
            If connection.State = ConnectionState.Closed Then connection.Open()
            Using command As New SQLiteCommand(connection)

                sqlCmd = "SELECT DISTINCT BAND as Bandname from TBLcontest ORDER BY BAND DESC "
                command.CommandText = sqlCmd
                rdr = command.ExecuteReader
                While rdr.Read()
                    If rdr.Item("Bandname") <> "" Then
                        Bandname += rdr.Item("Bandname") & "~"
                    End If
                End While
                GetWorkedbands = Bandname
                command.Dispose()
                rdr = Nothing
            End Using
        Catch ex As Exception
            Debug.Print(ex.Message & vbCrLf & ex.StackTrace)
            rdr = Nothing
            Exit Function
        End Try
    End Function
    ''' <summary>
    ''' Runs the same distinct query as CalculateTotalMultCount and counts its non-empty values, so
    ''' the result is a count of distinct values, not of rows.
    ''' </summary>
    Public Function CalculateTotalQSOCount(MultName As String, Optional Band As String = "") As Long

        Dim rdr As SQLiteDataReader = Nothing
        Dim sqlCmd As String = ""
        Dim myLng As Long = 0

        Try
            If connection.State = ConnectionState.Closed Then connection.Open()
            Using command As New SQLiteCommand(connection)
                If Band <> "" Then
                    sqlCmd = "SELECT DISTINCT " & MultName & " as DXCCnum from TBLcontest where BAND = @Band"
                    command.Parameters.AddWithValue("@Band", Band)
                Else
                    sqlCmd = "SELECT DISTINCT " & MultName & " as DXCCnum from TBLcontest "
                End If
                command.CommandText = sqlCmd
                rdr = command.ExecuteReader
                While rdr.Read()
                    If rdr.Item("DXCCNum") <> "" Then myLng = myLng + 1
                End While
                CalculateTotalQSOCount = myLng
                command.Dispose()
                rdr = Nothing
            End Using
        Catch ex As Exception
            Debug.Print(ex.Message & vbCrLf & ex.StackTrace)
            rdr = Nothing
            Exit Function
        End Try

    End Function
    ''' <summary>
    ''' MultsPer picks the rule. 1 returns 0. 2 counts the distinct non-empty values on Band, or in
    ''' the whole log when Band is empty. 3 counts a value only when its earliest contact by
    ''' QsoDate was on Band, so "EA" first worked on 20M and later on 40M counts for "20M" only.
    ''' </summary>
    Public Function CalculateTotalMultCountmpc(MultName As String, MultsPer As Int16, Optional Band As String = "") As Long
        Dim rdr As SQLiteDataReader = Nothing
        Dim sqlCmd As String = ""
        Dim Multlng As Long = 0
        ' Holds the distinct non-empty values from the first query; the loop below processes each
        ' one once.
        Dim MultQueue As New Queue
        Dim Mult As String = ""
        Dim FirstQso As Boolean = False
        Dim tot As Long = 0

        Try
            If DebugEnabled Then DebugLog("DBModule.CalculateTotalMultCountmpc Enter Routine", MultName & " - " & MultsPer & " - " & Band)
            If connection.State = ConnectionState.Closed Then connection.Open()
            If DebugEnabled Then
                DebugLog("DBModule.CalculateTotalMultCountmpc Connection Status", connection.State)
            End If
            CalculateTotalMultCountmpc = 0
            Using command As New SQLiteCommand(connection)
                If Band <> "" Then
                    sqlCmd = "SELECT DISTINCT " & MultName & " from TBLcontest where BAND = @Band"
                    command.Parameters.AddWithValue("@Band", Band)
                Else
                    sqlCmd = "SELECT DISTINCT " & MultName & " from TBLcontest "
                End If
                If DebugEnabled Then
                    DebugLog("DBModule.CalculateTotalMultCountmpc SQL String", sqlCmd)
                End If

                command.CommandText = sqlCmd
                rdr = command.ExecuteReader
                If DebugEnabled Then
                    DebugLog("DBModule.CalculateTotalMultCountmpc rs Status", rdr.HasRows)
                End If
                While rdr.Read()
                    If Not IsDBNull(rdr.Item(MultName)) Then
                        If rdr.Item(MultName) <> "" Then
                            MultQueue.Enqueue(rdr.Item(MultName))
                            If DebugEnabled Then DebugLog("DBModule.CalculateTotalMultCountmpc Enque Mult", rdr.Item(MultName))
                        End If
                    Else
                        If DebugEnabled Then DebugLog("DBModule.CalculateTotalMultCountmpc Enque Mult Null Found", rdr.Item(MultName))
                    End If
                End While
                command.Dispose()
                rdr = Nothing
            End Using
            ' The upper bound is read once before the loop starts, so dequeuing inside it does not
            ' shorten the loop.
            For c As Integer = 0 To MultQueue.Count - 1
                Mult = MultQueue.Dequeue()
                If DebugEnabled Then
                    DebugLog("DBModule.CalculateTotalMultCountmpc Deque Mult ", Mult)
                End If
                Select Case MultsPer
                    Case 1
                    ' The distinct query runs again for each queued value and its count is
                    ' assigned each time, so the result is that single count.
                    Case 2
                        Using command As New SQLiteCommand(connection)
                            If Band <> "" Then
                                sqlCmd =
                                    "SELECT DISTINCT " & MultName & " as DXCCnum from TBLcontest where BAND = @Band"
                                command.Parameters.AddWithValue("@Band", Band)
                            Else
                                sqlCmd = "SELECT DISTINCT " & MultName & " as DXCCnum from TBLcontest "
                            End If
                            If DebugEnabled Then
                                DebugLog("DBModule.CalculateTotalMultCountmpc Multper=2 SqlString ", sqlCmd)
                            End If


                            command.CommandText = sqlCmd
                            Multlng = 0
                            rdr = command.ExecuteReader
                            While rdr.Read()
                                If Not IsDBNull(rdr.Item("DXCCNum")) Then
                                    If rdr.Item("DXCCNum") <> "" Then
                                        Multlng = Multlng + 1
                                        If DebugEnabled Then
                                            DebugLog("DBModule.CalculateTotalMultCountmpc Multper=2 Rs Count ",
                                                     rdr.Item("DXCCNum"))
                                        End If
                                    End If
                                End If
                            End While
                            CalculateTotalMultCountmpc = Multlng
                            command.Dispose()
                            rdr = Nothing
                        End Using
                    ' For "EA", the rows for EA on all bands are read oldest QsoDate first, and
                    ' only the first row decides: if its BAND equals Band, tot goes up by one.
                    Case 3
                        Using command As New SQLiteCommand(connection)
                            FirstQso = True
                            ' Rows with the same QsoDate are not ordered further, so if a value
                            ' was first worked on two bands on one date, either row may be taken
                            ' as first.
                            sqlCmd = "Select * from TBLcontest where " & MultName & " = @Mult ORDER BY QsoDate ASC"

                            command.CommandText = sqlCmd
                            command.Parameters.AddWithValue("@Mult", Mult)
                            Multlng = 0
                            rdr = command.ExecuteReader

                            While rdr.Read()
                                If Not IsDBNull(rdr.Item(MultName)) Then
                                    If rdr.Item(MultName) <> "" Then
                                        If DebugEnabled Then
                                            DebugLog(
                                                "DBModule.CalculateTotalMultCountmpc Multsper=3 Read rs.MultName Status",
                                                rdr.Item(MultName) & "   " & rdr.Item("QsoDate") & "    " _
                                                & rdr.Item("TimeOFF") & "    " & rdr.Item("BAND"))
                                        End If
                                        If Multlng = 0 Then
                                            If DebugEnabled Then
                                                DebugLog("DBModule.CalculateTotalMultCountmpc Multper=3 Band Check ",
                                                         Band & " - " & rdr.Item("BAND"))
                                            End If
                                            ' With an empty Band, a value counts only if the BAND
                                            ' of its first contact is itself empty.
                                            If Band = rdr.Item("BAND") Then
                                                FirstQso = False
                                                tot = tot + 1
                                                CalculateTotalMultCountmpc = tot
                                                If DebugEnabled Then
                                                    DebugLog("DBModule.CalculateTotalMultCountmpc Multper=3 Mtot= ", tot)
                                                End If
                                            End If
                                            Multlng = Multlng + 1
                                        Else
                                            'We already have the first one, Now we have to find out cases where
                                            'Another countrypre on contest is set but not on the current Band
                                        End If
                                    End If
                                End If
                                If DebugEnabled Then
                                    DebugLog("DBModule.CalculateTotalMultCountmpc Multper=3 Count= ", Multlng)
                                End If
                            End While
                            command.Dispose()
                            rdr = Nothing
                        End Using
                End Select
            Next

        Catch ex As Exception
            DebugLog("DBModule.CalculateTotalMultCountmpc", ex.Message & vbCrLf & ex.StackTrace)
            Debug.Print(ex.Message & vbCrLf & ex.StackTrace)
            rdr = Nothing
            ' On an error the function returns whatever total was assigned before it.
            Exit Function
        End Try

    End Function
    ''' <summary>
    ''' Returns False when the earliest contact, by QsoDate, with MultString in column MultName was
    ''' on Band; returns True when it was on another band or when there is no contact at all; an
    ''' error returns False.
    ''' </summary>
    Private Function IsDuplicateMultContest(MultName As String, MultString As String, Band As String) As Boolean
        Dim rdr As SQLiteDataReader = Nothing
        Dim sqlCmd As String = ""
        Dim Multlng As Long = 0

        Try

            ' Closing and reopening the shared connection ends anything open on it, including a
            ' transaction such as LoadCtyData's, so this must not run while one is in progress.
            If connection.State = ConnectionState.Open Then connection.Close()

            connection.Open()
            Using command As New SQLiteCommand(connection)
                IsDuplicateMultContest = True
                sqlCmd = "Select * from TBLcontest where " & MultName & " = @MultString ORDER BY QsoDate ASC"

                command.CommandText = sqlCmd
                command.Parameters.AddWithValue("@MultString", MultString)
                Multlng = 0
                rdr = command.ExecuteReader

                While rdr.Read()
                    If rdr.Item(MultName) <> "" Then
                        If Multlng = 0 Then
                            If Band = rdr.Item("BAND") Then
                                IsDuplicateMultContest = False
                            End If
                            Multlng = Multlng + 1
                        Else
                            'We already have the first one, Now we have to find out cases where
                            'Another countrypre on contest is set but not on the current Band
                        End If
                    End If
                End While
                command.Dispose()
                rdr = Nothing
            End Using
        Catch ex As Exception
            rdr = Nothing
            IsDuplicateMultContest = False
            Exit Function
        End Try
    End Function
    ''' <summary>
    ''' Writes every TBLcontest row as one ADIF-style record line to Filename; an existing file is
    ''' appended to, not replaced.
    ''' </summary>
    Public Sub ExportContestADIF(Filename As String)

        Dim rdr As SQLiteDataReader = Nothing
        Dim ExportCount As Integer = 0
        Dim RecCnt As Integer = 0

        Dim datetimenow As String = ""
        Dim HeaderBlock As String = ""
        Dim fld As String = ""
        Dim Value As String = ""


        Dim objWriter As System.IO.StreamWriter = Nothing
        Dim stream As FileStream = Nothing

        If connection.State = ConnectionState.Closed Then connection.Open()
        Using command As New SQLiteCommand(connection)

            'Write data to file

            command.CommandText = "SELECT * FROM TBLcontest"
            rdr = command.ExecuteReader()

            ' A missing file is first created empty and then opened for appending.
            If Not System.IO.File.Exists(Filename) Then
                Try
                    stream = System.IO.File.Create(Filename)
                    stream.Close()
                    objWriter = System.IO.File.AppendText(Filename)
                Catch ex As Exception
                    MsgBox("Error Creating Log File. " & ex.ToString)
                    MessageBox.Show("Tutti i record sono stati creati regolarmente", "Ora puoi aprire la directory dove hai destinato il file.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End Try
            Else
                objWriter = System.IO.File.AppendText(Filename)
            End If

            datetimenow = uTS(Date.UtcNow)
            'Write & Create Header
            HeaderBlock = " SyraVo by N0CALL - Version" & Str(My.Application.Info.Version.Major) & "." & Trim(Str(My.Application.Info.Version.Minor)) & "." & Trim(Str(My.Application.Info.Version.Build)) & vbCr &
            " LOG GENERATE @ " & NewLogSQLite.TXTMYCalsign.Text & vbCr &
            " DATE - " & datetimenow & "Z"

            ' The header and the <EOH> marker begin LogRecord, so they are written together with
            ' the first record; when there are no rows, nothing is written at all.
            LogRecord = HeaderBlock & vbCr & "<EOH>" & vbCr

            While rdr.Read()
                If Not IsDBNull(rdr.Item("OPCALL")) Then
                    If Not String.IsNullOrEmpty(rdr.Item("OPCALL")) Then
                        fld = "CALL"
                        Value = rdr.Item("OPCALL")
                        AppendField(fld, Value)
                    End If
                End If
                If Not IsDBNull(rdr.Item("RSTSENT")) Then
                    If Not String.IsNullOrEmpty(rdr.Item("RSTSENT")) Then
                        Value = "RST_SENT"
                        ' In this block Value holds the tag name and fld the data, and the tag is
                        ' still passed first.
                        fld = rdr.Item("RSTSENT")
                        AppendField(Value, fld)
                    End If
                End If
                If Not IsDBNull(rdr.Item("RSTRCVD")) Then
                    If Not String.IsNullOrEmpty(rdr.Item("RSTRCVD")) Then
                        fld = "RST_RCVD"
                        Value = rdr.Item("RSTRCVD")
                        AppendField(fld, Value)
                    End If
                End If


                If Not IsDBNull(rdr.Item("N_Sent")) Then
                    If Not String.IsNullOrEmpty(rdr.Item("N_Sent")) Then
                        Value = "STX"
                        fld = rdr.Item("N_Sent")
                        AppendField(Value, fld)
                    End If
                End If

                If Not IsDBNull(rdr.Item("N_Rcved")) Then
                    If Not String.IsNullOrEmpty(rdr.Item("N_Rcved")) Then
                        fld = "SRX"
                        Value = rdr.Item("N_Rcved")
                        AppendField(fld, Value)
                    End If
                End If


                If Not IsDBNull(rdr.Item("CQZONE")) Then
                    If Not String.IsNullOrEmpty(rdr.Item("CQZONE")) Then
                        Value = "CQZ"
                        fld = rdr.Item("CQZONE")
                        AppendField(Value, fld)
                    End If
                End If

                If Not IsDBNull(rdr.Item("BAND")) Then
                    If Not String.IsNullOrEmpty(rdr.Item("BAND")) Then
                        fld = "BAND"
                        Value = rdr.Item("BAND")
                        AppendField(fld, Value)
                    End If

                End If

                If Not IsDBNull(rdr.Item("FreqID")) Then

                    Dim FixFreq As String = rdr.Item("FreqID")

                    ' The frequency is normalized to an MHz string with six decimals: "14.02500"
                    ' has five decimals, gets a sixth "0", becomes "14025000" (8 digits) once the
                    ' dot is removed, and is rebuilt as "14.025000".
                    Dim ikdx As Int16 = InStr(FixFreq, ".")
                    Dim DecimalPlaces As String = Right(FixFreq, Len(FixFreq) - ikdx)
                    If Len(DecimalPlaces) = 5 Then
                        FixFreq += "0"
                    End If
                    FixFreq = Replace(FixFreq, ",", "")

                    Dim Freq As String = ""
                    FixFreq = Replace(FixFreq, ".", "")
                    ' Only 7, 8 or 9 digits are rebuilt, with the dot placed after 1, 2 or 3
                    ' digits; any other length, such as "7025" from "7.025", leaves Freq empty.
                    Select Case Len(FixFreq)
                        Case (7)
                            Freq = Left(FixFreq, 1) & "." & Mid(FixFreq, 2)
                        Case (8)
                            Freq = Left(FixFreq, 2) & "." & Mid(FixFreq, 3)
                        Case (9)
                            Freq = Left(FixFreq, 3) & "." & Mid(FixFreq, 4)
                    End Select

                    Value = "FREQ"

                    AppendField(Value, Freq)

                End If


                If Not IsDBNull(rdr.Item("MODE")) Then
                    If Not String.IsNullOrEmpty(rdr.Item("MODE")) Then
                        Value = "MODE"
                        fld = rdr.Item("MODE")
                        AppendField(Value, fld)
                    End If
                End If
                If Not IsDBNull(rdr.Item("TimeOFF")) Then
                    If Not String.IsNullOrEmpty(rdr.Item("TimeOFF")) Then
                        fld = "TIME_OFF"
                        Value = rdr.Item("TimeOFF")
                        AppendField(fld, Value)
                    End If
                End If
                If Not IsDBNull(rdr.Item("TimeON")) Then
                    If Not String.IsNullOrEmpty(rdr.Item("TimeON")) Then
                        Value = "TIME_ON"
                        fld = rdr.Item("TimeON")
                        AppendField(Value, fld)
                    End If
                End If

                If Not IsDBNull(rdr.Item("State_Prov")) Then
                    If Not String.IsNullOrEmpty(rdr.Item("State_Prov")) Then
                        fld = "State"
                        Value = rdr.Item("State_Prov")
                        AppendField(fld, Value)
                    End If
                End If

                If Not IsDBNull(rdr.Item("QsoDate")) Then
                    If Not String.IsNullOrEmpty(rdr.Item("QsoDate")) Then
                        Dim MyDate As String = rdr.Item("QsoDate")
                        ' A date stored as YYYY-MM-DD is written as YYYYMMDD.
                        MyDate = Replace(MyDate, "-", "")
                        Value = "QSO_DATE"
                        AppendField(Value, MyDate)
                    End If
                End If

                If Not IsDBNull(rdr.Item("SentExchange")) Then
                    If Not String.IsNullOrEmpty(rdr.Item("SentExchange")) Then
                        Value = "STX_STRING"
                        fld = rdr.Item("SentExchange")
                        AppendField(Value, fld)
                    End If
                End If
                If Not IsDBNull(rdr.Item("RcvdExchange")) Then
                    If Not String.IsNullOrEmpty(rdr.Item("RcvdExchange")) Then
                        fld = "SRX_STRING"
                        Value = rdr.Item("RcvdExchange")
                        AppendField(fld, Value)
                    End If
                End If

                If Not IsDBNull(rdr.Item("ContestName")) Then

                    If Not String.IsNullOrEmpty(rdr.Item("ContestName")) Then
                        Value = "CONTEST_ID"
                        fld = rdr.Item("ContestName")
                        AppendField(Value, fld)
                    End If
                End If


                If Not IsDBNull(rdr.Item("WPXPrefix")) Then
                    If Not String.IsNullOrEmpty(rdr.Item("WPXPrefix")) Then
                        fld = "PFX"
                        Value = rdr.Item("WPXPrefix")
                        AppendDateField(fld, Value)
                    End If
                End If

                If Not IsDBNull(rdr.Item("Points")) Then

                    If Not String.IsNullOrEmpty(rdr.Item("Points")) Then
                        Value = "APP_SYRAVO_POINTS"
                        fld = rdr.Item("Points")
                        AppendField(Value, fld)
                    End If
                End If
                ' Each record ends with <EOR> and is written as one line, and LogRecord is reset
                ' for the next row.
                LogRecord = LogRecord & "<EOR>"
                objWriter.WriteLine(LogRecord)
                LogRecord = ""
                RecCnt = RecCnt + 1
                ' Lets pending window messages be handled between records during a long export.
                Application.DoEvents()

            End While
            objWriter.Close()
        End Using
        MsgBox("Export has completed successfully.", vbOKOnly, "Export Complete!")

    End Sub
    ''' <summary>
    ''' Copies every TBLcontest row into TBLNewLog, skipping rows that IsImportMainDuplicate
    ''' reports, then shows the inserted and duplicate counts; the connection has to be open
    ''' already.
    ''' </summary>
    Public Sub SaveContesttoMainDb()

        Dim rdr As SQLiteDataReader = Nothing
        Dim sqlCmd As String = ""

        Dim ExportCount As Long = 0
        Dim dupe As Long = 0
        Dim result As Int32

        'SAVE DATA TO LOG

        Using cmd As New SQLiteCommand(connection)

            cmd.CommandText = "SELECT * FROM TBLcontest"
            ' Rows are read through cmd while the inserts go through the shared command, so cmd's
            ' reader keeps its place between inserts.
            rdr = cmd.ExecuteReader()

            While rdr.Read()
                If Not IsDBNull(rdr.Item("OPCALL")) Then
                    ' Each str field is assigned only when its column is non-null and non-empty;
                    ' the reset at the end of the loop keeps a skipped column from carrying the
                    ' previous row's value.
                    If Not String.IsNullOrEmpty(rdr.Item("OPCALL")) Then strOpcall = rdr.Item("OPCALL")
                End If
                If Not IsDBNull(rdr.Item("RSTSENT")) Then
                    If Not String.IsNullOrEmpty(rdr.Item("RSTSENT")) Then strRstSent = rdr.Item("RSTSENT")
                End If

                If Not IsDBNull(rdr.Item("RSTRCVD")) Then
                    If Not String.IsNullOrEmpty(rdr.Item("RSTRCVD")) Then strRstRcvd = rdr.Item("RSTRCVD")
                End If
                If Not IsDBNull(rdr.Item("N_Sent")) Then
                    If Not String.IsNullOrEmpty(rdr.Item("N_Sent")) Then strNSent = rdr.Item("N_Sent")
                End If
                If Not IsDBNull(rdr.Item("N_Rcved")) Then
                    If Not String.IsNullOrEmpty(rdr.Item("N_Rcved")) Then strN_Rcvd = rdr.Item("N_Rcved")
                End If
                If Not IsDBNull(rdr.Item("CQZONE")) Then
                    If Not String.IsNullOrEmpty(rdr.Item("CQZONE")) Then strCQZone = rdr.Item("CQZONE")
                End If
                If Not IsDBNull(rdr.Item("MODE")) Then
                    If Not String.IsNullOrEmpty(rdr.Item("MODE")) Then strMode = rdr.Item("MODE")
                End If
                If Not IsDBNull(rdr.Item("BAND")) Then
                    If Not String.IsNullOrEmpty(rdr.Item("BAND")) Then strBand = rdr.Item("BAND")
                End If
                ' Dots and commas are removed and the dot is put back by digit count, so
                ' "14.025000" becomes "14025000" and then "14.025000"; lengths other than 7 to 9
                ' give an empty frequency.
                If Not IsDBNull(rdr.Item("FreqID")) Then
                    Dim myString As String = rdr.Item("FreqID")
                    myString = Replace(myString, ".", "")
                    myString = Replace(myString, ",", "")
                    Dim NewFreq As String = ""
                    Select Case Len(myString)
                        Case (7)
                            NewFreq = Left(myString, 1) & "." & Mid(myString, 2)
                        Case (8)
                            NewFreq = Left(myString, 2) & "." & Mid(myString, 3)
                        Case (9)
                            NewFreq = Left(myString, 3) & "." & Mid(myString, 4)
                    End Select
                    strFreq = NewFreq
                End If
                If Not IsDBNull(rdr.Item("TimeOFF")) Then
                    If Not String.IsNullOrEmpty(rdr.Item("TimeOFF")) Then strTimeOff = rdr.Item("TimeOFF")
                End If
                If Not IsDBNull(rdr.Item("TimeON")) Then
                    If Not String.IsNullOrEmpty(rdr.Item("TimeON")) Then strTimeOn = rdr.Item("TimeON")
                End If

                If Not IsDBNull(rdr.Item("State_Prov")) Then
                    If Not String.IsNullOrEmpty(rdr.Item("State_Prov")) Then strStateProv = rdr.Item("State_Prov")
                End If
                If Not IsDBNull(rdr.Item("QsoDate")) Then
                    If Not String.IsNullOrEmpty(rdr.Item("QsoDate")) Then strQsoDate = rdr.Item("QsoDate")
                End If

                ' Exchanges
                If Not IsDBNull(rdr.Item("SentExchange")) Then
                    If Not String.IsNullOrEmpty(rdr.Item("SentExchange")) Then strSentExchange = rdr.Item("SentExchange")
                End If
                If Not IsDBNull(rdr.Item("RcvdExchange")) Then
                    If Not String.IsNullOrEmpty(rdr.Item("RcvdExchange")) Then strRcvdExchange = rdr.Item("RcvdExchange")
                End If

                'WPXPrefix
                If Not IsDBNull(rdr.Item("ContestName")) Then
                    If Not String.IsNullOrEmpty(rdr.Item("ContestName")) Then strContestName = rdr.Item("ContestName")
                End If
                If Not IsDBNull(rdr.Item("WPXPrefix")) Then
                    If Not String.IsNullOrEmpty(rdr.Item("WPXPrefix")) Then strWPXPrefix = rdr.Item("WPXPrefix")
                End If

                'duplicate check on overlay        
                If Not IsImportMainDuplicate(strOpcall, strMode, strQsoDate, strTimeOn) Then

                    sql =
                        "INSERT INTO TBLNewLog(OPCALL, OPNAME, CQZONE, ITUZONE, RSTSENT, RSTRCVD, MODE, SUBMODE, FreqID, BAND, GridSquare, Note, MyGridSquare, MyCalsign, TimeON, QSOdataOFF, TimeOFF, STATE, IOTA, QTH, STX, SRX, MY_NAME, MY_CQ_ZONE, MY_IOTA, MY_STATE, MY_COUNTY, MY_ITU_ZONE, SRX_STRING, QSO_DATE, ADDRESS, DXCC, ARRL_SECT, TEN_TEN, AGE, TX_PWR, CNTY, COMMENT, CONT, CONTEST_ID, NOTES, OPERATOR, PFX, PROPMODE, QSLMSG, QSL_VIA, RX_PWR, SAT_MODE, SAT_NAME, VE_PROV, ClubLog_Data, APP_LoTW_MODEGROUP, APP_LoTW_RXQSO, APP_LoTW_QSO_TIMESTAMP, QSLCSend, QSLCSent, QSLCRcvd, QSLCSentDate, QSLCRcvdDate, LOTWSend, LOTWSent, LOTWRcvd, LOTWSentDate, LOTWRcvdDate, eQSLSend, eQSLSent, eQSLRcvd, eQSLSentDate, eQSLRcvdDate, QRZSend, QRZSent, QRZRcvd, QRZSentDate, QRZRcvdDate, STX_STRING) VALUES (@OPCALL, @OPNAME, @CQZONE, @ITUZONE, @RSTSENT, @RSTRCVD, @MODE, @SUBMODE, @FreqID, @BAND, @GridSquare, @Note, @MyGridSquare, @MyCalsign, @TimeON, @QSOdataOFF, @TimeOFF, @STATE, @IOTA, @QTH, @STX, @SRX, @MY_NAME, @MY_CQ_ZONE, @MY_IOTA, @MY_STATE, @MY_COUNTY, @MY_ITU_ZONE, @SRX_STRING, @QSO_DATE, @ADDRESS, @DXCC, @ARRL_SECT, @TEN_TEN, @AGE, @TX_PWR, @CNTY, @COMMENT, @CONT, @CONTEST_ID, @NOTES, @OPERATOR, @PFX, @PROPMODE, @QSLMSG, @QSL_VIA, @RX_PWR, @SAT_MODE, @SAT_NAME, @VE_PROV, @ClubLog_Data, @APP_LoTW_MODEGROUP, @APP_LoTW_RXQSO, @APP_LoTW_QSO_TIMESTAMP, @QSLCSend, @QSLCSent, @QSLCRcvd, @QSLCSentDate, @QSLCRcvdDate, @LOTWSend, @LOTWSent, @LOTWRcvd, @LOTWSentDate, @LOTWRcvdDate, @eQSLSend, @eQSLSent, @eQSLRcvd, @eQSLSentDate, @eQSLRcvdDate, @QRZSend, @QRZSent, @QRZRcvd, @QRZSentDate, @QRZRcvdDate, @STX_STRING)"

                    ' Binds this row's values, with Country data for its call, into the shared
                    ' command that the next line executes.
                    AddCmdParameters()

                    result = command.ExecuteNonQuery()

                    ' Only inserts that affected a row are counted as imported.
                    If result <> 0 Then
                        ExportCount = ExportCount + 1
                    End If
                Else
                    dupe = dupe + 1
                End If

                strOpcall = ""
                strRstSent = ""
                strRstRcvd = ""
                strNSent = ""
                strN_Rcvd = ""
                strCQZone = ""
                strMode = ""
                strBand = ""
                strFreq = ""
                strTimeOff = ""
                strTimeOn = ""
                strStateProv = ""
                strQsoDate = ""
                strSentExchange = ""
                strRcvdExchange = ""
                strWPXPrefix = ""
                strContestName = ""

                Application.DoEvents()

            End While
        End Using

        MsgBox("Import has been completed successfully. " & vbCrLf & ExportCount & " Qso's were imported to the main Db." & vbCrLf & dupe & " qso's were duplicates. ", vbOKOnly, "Export Complete!")

    End Sub
    Private Sub AddCmdParameters()
        Dim dxccID As Short
        Dim Continent As String = ""
        Dim IARUZONE As String = ""

        ' Fills Country for the contact's call; the DXCCID, continent and IARU zone bound below
        ' come from it.
        FindCountry(strOpcall)

        ' Country is module state. When FindCountry exits early (no prefix match, no DXCC cache
        ' row, or an error), it holds the cleared values, and those are bound for this contact.
        dxccID = Country.DXCCID
        Continent = Country.Continent
        IARUZONE = Country.IARUZone

        ' Set only after FindCountry returns, because FindCountry leaves its own query text and
        ' parameters on the same command; clearing first removes them.
        command.Parameters.Clear()
        command.CommandText = sql

        command.Parameters.AddWithValue("@OPCALL", strOpcall)
        command.Parameters.AddWithValue("@OPNAME", "")
        ' Zones are left-padded to two digits, so "5" is stored as "05".
        command.Parameters.AddWithValue("@CQZONE", Trim(strCQZone.PadLeft(2, "0"c)))
        command.Parameters.AddWithValue("@ITUZONE", IARUZONE.PadLeft(2, "0"c))
        command.Parameters.AddWithValue("@RSTSENT", strRstSent)
        command.Parameters.AddWithValue("@RSTRCVD", strRstRcvd)
        command.Parameters.AddWithValue("@MODE", strMode)
        command.Parameters.AddWithValue("@SUBMODE", "")
        command.Parameters.AddWithValue("@FreqID", strFreq)
        command.Parameters.AddWithValue("@BAND", strBand)

        command.Parameters.AddWithValue("@GridSquare", "")
        command.Parameters.AddWithValue("@Note", "")
        command.Parameters.AddWithValue("@MyGridSquare", MyLocator)
        command.Parameters.AddWithValue("@MyCalsign", MyCall)
        command.Parameters.AddWithValue("@TimeON", strTimeOn)
        command.Parameters.AddWithValue("@QSOdataOFF", strQsoDate)
        command.Parameters.AddWithValue("@TimeOFF", strTimeOff)
        ' Only DXCCID 291 gets the state text in STATE, and only DXCCID 1 gets it in VE_PROV;
        ' every other ID stores empty strings in both.
        If dxccID = 291 Then
            command.Parameters.AddWithValue("@STATE", strStateProv)
        Else
            command.Parameters.AddWithValue("@STATE", "")
        End If
        command.Parameters.AddWithValue("@IOTA", "")
        command.Parameters.AddWithValue("@QTH", "")

        command.Parameters.AddWithValue("@STX", strNSent)
        command.Parameters.AddWithValue("@SRX", strN_Rcvd)


        command.Parameters.AddWithValue("@MY_NAME", "")
        command.Parameters.AddWithValue("@MY_CQ_ZONE", "")
        command.Parameters.AddWithValue("@MY_IOTA", "")
        command.Parameters.AddWithValue("@MY_STATE", "")
        command.Parameters.AddWithValue("@MY_COUNTY", "")
        command.Parameters.AddWithValue("@MY_ITU_ZONE", "")
        command.Parameters.AddWithValue("@SRX_STRING", strRcvdExchange)
        command.Parameters.AddWithValue("@QSO_DATE", strQsoDate)
        command.Parameters.AddWithValue("@ADDRESS", "")
        command.Parameters.AddWithValue("@DXCC", dxccID)
        command.Parameters.AddWithValue("@ARRL_SECT", "")
        command.Parameters.AddWithValue("@TEN_TEN", "")
        command.Parameters.AddWithValue("@AGE", "")
        command.Parameters.AddWithValue("@TX_PWR", "")
        command.Parameters.AddWithValue("@CNTY", "")
        command.Parameters.AddWithValue("@COMMENT", "")
        command.Parameters.AddWithValue("@CONT", Continent)
        command.Parameters.AddWithValue("@CONTEST_ID", strContestName)
        command.Parameters.AddWithValue("@NOTES", "")
        command.Parameters.AddWithValue("@OPERATOR", "")
        command.Parameters.AddWithValue("@PFX", strWPXPrefix)
        command.Parameters.AddWithValue("@PROPMODE", "")
        command.Parameters.AddWithValue("@QSLMSG", "")
        command.Parameters.AddWithValue("@QSL_VIA", "")
        command.Parameters.AddWithValue("@RX_PWR", "")
        command.Parameters.AddWithValue("@SAT_MODE", "")
        command.Parameters.AddWithValue("@SAT_NAME", "")
        If dxccID = 1 Then
            command.Parameters.AddWithValue("@VE_PROV", strStateProv)
        Else
            command.Parameters.AddWithValue("@VE_PROV", "")
        End If


        command.Parameters.AddWithValue("@ClubLog_Data", "")
        command.Parameters.AddWithValue("@APP_LoTW_MODEGROUP", "")
        command.Parameters.AddWithValue("@APP_LoTW_RXQSO", "")
        command.Parameters.AddWithValue("@APP_LoTW_QSO_TIMESTAMP", "")

        command.Parameters.AddWithValue("@QSLCSend", "")
        command.Parameters.AddWithValue("@QSLCSent", "")
        command.Parameters.AddWithValue("@QSLCRcvd", "")
        command.Parameters.AddWithValue("@QSLCSentDate", "")
        command.Parameters.AddWithValue("@QSLCRcvdDate", "")

        ' Each of the three send flags is "Y" when its matching setting is on and empty otherwise.
        If AlwaysSendtoLOTW Then
            command.Parameters.AddWithValue("@LOTWSend", "Y")
        Else
            command.Parameters.AddWithValue("@LOTWSend", "")
        End If

        command.Parameters.AddWithValue("@LOTWSent", "")
        command.Parameters.AddWithValue("@LOTWRcvd", "")
        command.Parameters.AddWithValue("@LOTWSentDate", "")
        command.Parameters.AddWithValue("@LOTWRcvdDate", "")

        If AlwayssendtoeQsl Then
            command.Parameters.AddWithValue("@eQSLSend", "Y")
        Else
            command.Parameters.AddWithValue("@eQSLSend", "")
        End If

        command.Parameters.AddWithValue("@eQSLSent", "")
        command.Parameters.AddWithValue("@eQSLRcvd", "")
        command.Parameters.AddWithValue("@eQSLSentDate", "")
        command.Parameters.AddWithValue("@eQSLRcvdDate", "")

        If AlwaysSendtoQRZ Then
            command.Parameters.AddWithValue("@QRZSend", "Y")
        Else
            command.Parameters.AddWithValue("@QRZSend", "")
        End If

        command.Parameters.AddWithValue("@QRZSent", "")
        command.Parameters.AddWithValue("@QRZRcvd", "")
        command.Parameters.AddWithValue("@QRZSentDate", "")
        command.Parameters.AddWithValue("@QRZRcvdDate", "")

        command.Parameters.AddWithValue("@STX_STRING", strSentExchange)
    End Sub
    ''' <summary>
    ''' A row counts as already logged only if call, mode, QSO_DATE and TimeON all match exactly; an
    ''' error returns False, so the contact is then inserted.
    ''' </summary>
    Private Function IsImportMainDuplicate(Callsgn As String, ModeStr As String, QsoDate As String, TimeOn As String) As Boolean

        Dim rdr As SQLiteDataReader = Nothing
        Dim sqlCmd As String = ""

        Try
            If connection.State = ConnectionState.Closed Then connection.Open()
            Using command As New SQLiteCommand(connection)
                IsImportMainDuplicate = False
                sqlCmd = "Select * from TBLNewLog where OPCALL = @Callsign and MODE = @Mode and QSO_DATE = @QsoDate And TimeON = @TimeOn"
                command.CommandText = sqlCmd
                command.Parameters.AddWithValue("@Callsign", Callsgn)
                command.Parameters.AddWithValue("@Mode", ModeStr)
                command.Parameters.AddWithValue("@QsoDate", QsoDate)
                command.Parameters.AddWithValue("@TimeOn", TimeOn)
                rdr = command.ExecuteReader

                While rdr.Read()
                    IsImportMainDuplicate = True
                    command.Dispose()
                    rdr = Nothing
                    Exit Function
                End While
            End Using
            IsImportMainDuplicate = False
        Catch ex As Exception
            rdr = Nothing
            IsImportMainDuplicate = False
            Exit Function
        End Try
    End Function
    ''' <summary>
    ''' Gives the same distinct count as CalculateTotalMultCount but leaves out rows whose
    ''' CountryPrefix is K, VE, VK or JA. LIKE without wildcards acts as an equality test that
    ''' ignores ASCII case, and a null CountryPrefix fails NOT LIKE, so those rows are left out too.
    ''' </summary>
    Public Function CalculateJARTSMultCount(MultName As String, Optional Band As String = "") As Long

        Dim rdr As SQLiteDataReader = Nothing
        Dim sqlCmd As String = ""
        Dim myLng As Long = 0

        Try
            If connection.State = ConnectionState.Closed Then connection.Open()
            Using command As New SQLiteCommand(connection)
                If Band <> "" Then
                    sqlCmd =
                        "SELECT DISTINCT " & MultName & " as DXCCnum from TBLcontest where BAND = @Band" &
                        " AND (CountryPrefix NOT LIKE 'K' AND CountryPrefix NOT LIKE 'VE' AND CountryPrefix NOT LIKE 'VK' AND CountryPrefix NOT LIKE 'JA')"
                    command.Parameters.AddWithValue("@Band", Band)
                Else
                    sqlCmd =
                        "SELECT DISTINCT " & MultName &
                        " as DXCCnum from TBLcontest  Where (CountryPrefix NOT LIKE 'K' AND CountryPrefix NOT LIKE 'VE' AND CountryPrefix NOT LIKE 'VK' AND CountryPrefix NOT LIKE 'JA')"
                End If
                command.CommandText = sqlCmd
                rdr = command.ExecuteReader

                While rdr.Read()
                    If Not IsDBNull(rdr.Item("DXCCNum")) Then
                        If rdr.Item("DXCCNum") <> "" Then myLng = myLng + 1
                    End If
                End While
                CalculateJARTSMultCount = myLng
                command.Dispose()
                rdr = Nothing
            End Using
        Catch ex As Exception
            Debug.Print(ex.Message & vbCrLf & ex.StackTrace)
            rdr = Nothing
            Exit Function
        End Try
    End Function
    ''' <summary>
    ''' Counts distinct country-plus-digit values among K, VE, VK and JA contacts on Band:
    ''' CountryPrefix "JA" with WPXPrefix "JA1" gives "JA1", and "K" with "W6" gives "K6".
    ''' </summary>
    Public Function CalculateJARTSWPXMultCount(Band As String) As Long

        Dim rdr As SQLiteDataReader = Nothing
        Dim sqlCmd As String = ""
        Dim myLng As Long = 0

        Dim Wpxpfx As String = ""
        Dim cntry As String = ""
        Dim MyPrefix As String = ""
        Dim Strarray() As String
        Dim objStrArray(10) As String

        Dim i As Integer, j As Integer


        Try
            If connection.State = ConnectionState.Closed Then connection.Open()
            MyPrefix = ""
            Using command As New SQLiteCommand(connection)

                sqlCmd =
                    "SELECT * from TBLcontest where BAND = @Band" &
                    " AND (CountryPrefix ='K' OR CountryPrefix ='VE' OR CountryPrefix ='VK' OR CountryPrefix ='JA')"
                command.CommandText = sqlCmd
                command.Parameters.AddWithValue("@Band", Band)
                rdr = command.ExecuteReader
                While rdr.Read
                    If Not IsDBNull(rdr.Item("WPXPrefix")) Then
                        Wpxpfx = Trim(rdr.Item("WpxPrefix"))
                        If Not IsDBNull(rdr.Item("CountryPrefix")) Then cntry = Trim(rdr.Item("CountryPrefix"))
                        If cntry = "" Then
                            CalculateJARTSWPXMultCount = 0
                            Exit Function
                        Else
                            ' Appends the last character of the WPX prefix to the country prefix.
                            cntry = cntry + Right(Wpxpfx, 1)
                            MyPrefix = MyPrefix & cntry & "~"
                        End If
                    End If
                End While
                ' The trailing "~" leaves an empty last element, which the loop skips.
                Strarray = Split(MyPrefix, "~")

                'Create an array object the same size as the Strarray object
                ReDim objStrArray(UBound(Strarray) + 1)
                ' Removes duplicates linearly: each value is compared with the filled slots and
                ' stored in the first empty one. Slots fresh from ReDim are Nothing, which VB
                ' string comparison treats as equal to "". For "JA1~JA1~K6~" the slots end as JA1
                ' and K6, giving 2.
                For i = 0 To UBound(Strarray)
                    'Loop through each element of the Strarray object.
                    If Strarray(i) <> "" Then
                        For j = 0 To UBound(objStrArray)
                            'Loop through each element of the objStrarray .
                            If objStrArray(j) = Strarray(i) Then
                                'If the element is already in the object stop looking
                                Exit For
                            ElseIf objStrArray(j) = "" Then
                                'If the element is NOT already in the object add it
                                objStrArray(j) = Strarray(i)
                                Exit For
                            End If
                        Next
                    End If
                Next
                myLng = 0
                For j = 0 To UBound(objStrArray)
                    If Len(objStrArray(j)) > 0 Then
                        myLng = myLng + 1
                    End If
                Next j
                CalculateJARTSWPXMultCount = myLng
                command.Dispose()
                rdr = Nothing
            End Using
        Catch ex As Exception
            Debug.Print(ex.Message & vbCrLf & ex.StackTrace)
            rdr = Nothing
            Exit Function
        End Try
    End Function
    ''' <summary>
    ''' Adds each missing TBLNewLog column. GetSchema("Columns") returns one row per table column,
    ''' and each flag is True when no row names that column in TBLNewLog. Each ALTER is tried
    ''' separately, so a failure is logged and the next one still runs; the connection must already
    ''' be open.
    ''' </summary>
    Public Sub UpdateDb()

        Dim tmptable As DataTable = connection.GetSchema("Columns")
        Dim CreateDataColumn As Boolean = tmptable.Select("COLUMN_NAME='STX_STRING' AND TABLE_NAME='TBLNewLog'").Length = 0
        Dim CreateClubColumn As Boolean = tmptable.Select("COLUMN_NAME='ClublogSend' AND TABLE_NAME='TBLNewLog'").Length = 0
        Dim CreateClubSentColumn As Boolean = tmptable.Select("COLUMN_NAME='ClublogSent' AND TABLE_NAME='TBLNewLog'").Length = 0
        Dim CreateClubSentDateColumn As Boolean = tmptable.Select("COLUMN_NAME='ClublogSentDate' AND TABLE_NAME='TBLNewLog'").Length = 0
        Dim CreateClubRcvdColumn As Boolean = tmptable.Select("COLUMN_NAME='ClublogRcvd' AND TABLE_NAME='TBLNewLog'").Length = 0
        Dim CreateClubRcvdDateColumn As Boolean = tmptable.Select("COLUMN_NAME='ClubLogRcvdDate' AND TABLE_NAME='TBLNewLog'").Length = 0
        Dim CreateHRDColumn As Boolean = tmptable.Select("COLUMN_NAME='HRDLogSend' AND TABLE_NAME='TBLNewLog'").Length = 0
        Dim CreateHRDSentColumn As Boolean = tmptable.Select("COLUMN_NAME='HRDLogSent' AND TABLE_NAME='TBLNewLog'").Length = 0
        Dim CreateHRDSentDateColumn As Boolean = tmptable.Select("COLUMN_NAME='HRDLogSentDate' AND TABLE_NAME='TBLNewLog'").Length = 0
        Dim command1 As String

        If CreateDataColumn Then
            ' not exist
            ' expensive operation, perform only if necessary
            Try
                ' ADD COLUMN leaves the existing rows with NULL in the new column.
                command1 = "ALTER TABLE TBLNewLog ADD COLUMN STX_STRING TEXT"
                command.CommandText = command1
                Dim result As Int32 = command.ExecuteNonQuery()
            Catch ex As Exception
                DebugLog("Update DataColumns Error STX_String", ex.Message & vbCrLf & ex.StackTrace)
            End Try
        End If
        If CreateClubColumn Then
            ' column not exist
            ' expensive operation, perform only if necessary
            Try
                command1 = "ALTER TABLE TBLNewLog ADD COLUMN ClublogSend TEXT"
                command.CommandText = command1
                Dim result As Int32 = command.ExecuteNonQuery()
            Catch ex As Exception
                DebugLog("Update DataColumns Error ClublogSend", ex.Message & vbCrLf & ex.StackTrace)
            End Try
        End If
        If CreateClubSentColumn Then
            ' column not exist
            ' expensive operation, perform only if necessary
            Try
                command1 = "ALTER TABLE TBLNewLog ADD COLUMN ClublogSent TEXT"
                command.CommandText = command1
                Dim result As Int32 = command.ExecuteNonQuery()
            Catch ex As Exception
                DebugLog("Update DataColumns Error ClublogSent", ex.Message & vbCrLf & ex.StackTrace)
            End Try
        End If
        If CreateClubSentDateColumn Then
            ' column not exist
            ' expensive operation, perform only if necessary
            Try
                command1 = "ALTER TABLE TBLNewLog ADD COLUMN ClublogSentDate TEXT"
                command.CommandText = command1
                Dim result As Int32 = command.ExecuteNonQuery()
            Catch ex As Exception
                DebugLog("Update DataColumns Error ClublogSentDate", ex.Message & vbCrLf & ex.StackTrace)
            End Try
        End If

        If CreateClubRcvdColumn Then
            ' column not exist
            ' expensive operation, perform only if necessary
            Try
                command1 = "ALTER TABLE TBLNewLog ADD COLUMN ClublogRcvd TEXT"
                command.CommandText = command1
                Dim result As Int32 = command.ExecuteNonQuery()
            Catch ex As Exception
                DebugLog("Update DataColumns Error ClublogRcvd", ex.Message & vbCrLf & ex.StackTrace)
            End Try
        End If
        If CreateClubRcvdDateColumn Then
            ' column not exist
            ' expensive operation, perform only if necessary
            Try
                command1 = "ALTER TABLE TBLNewLog ADD COLUMN ClublogRcvdDate TEXT"
                command.CommandText = command1
                Dim result As Int32 = command.ExecuteNonQuery()
            Catch ex As Exception
                DebugLog("Update DataColumns Error ClublogRcvdDate", ex.Message & vbCrLf & ex.StackTrace)
            End Try
        End If

        If CreateHRDColumn Then
            ' column not exist
            ' expensive operation, perform only if necessary
            Try
                command1 = "ALTER TABLE TBLNewLog ADD COLUMN HRDLogSend TEXT"
                command.CommandText = command1
                Dim result As Int32 = command.ExecuteNonQuery()
            Catch ex As Exception
                DebugLog("Update DataColumns Error HRDLogSend", ex.Message & vbCrLf & ex.StackTrace)
            End Try
        End If
        If CreateHRDSentColumn Then
            ' column not exist
            ' expensive operation, perform only if necessary
            Try
                command1 = "ALTER TABLE TBLNewLog ADD COLUMN HRDLogSent TEXT"
                command.CommandText = command1
                Dim result As Int32 = command.ExecuteNonQuery()
            Catch ex As Exception
                DebugLog("Update DataColumns Error HRDLogSent", ex.Message & vbCrLf & ex.StackTrace)
            End Try
        End If

        If CreateHRDSentDateColumn Then
            ' column not exist
            ' expensive operation, perform only if necessary
            Try
                command1 = "ALTER TABLE TBLNewLog ADD COLUMN HRDLogSentDate TEXT"
                command.CommandText = command1
                Dim result As Int32 = command.ExecuteNonQuery()
            Catch ex As Exception
                DebugLog("Update DataColumns Error HRDLogSentDate", ex.Message & vbCrLf & ex.StackTrace)
            End Try
        End If
    End Sub

End Module
