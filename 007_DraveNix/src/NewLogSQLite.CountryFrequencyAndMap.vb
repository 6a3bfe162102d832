' Backs part of the main logging form: it lists earlier contacts with a callsign, resolves a
' callsign to its DXCC country, computes beam headings, tunes the active radio and plots both
' stations on a map. QsoBefore and FindCountry share the SQLite connection and open it if it is
' closed. FindCountry also reuses a shared command, so it replaces that command's text and
' parameters on every query. FindCountry writes its result into the shared Country object and the
' CountryInfo label, and the heading functions read own and other station coordinates held
' elsewhere in the form. Text from the N1MM UDP side reaches the UI thread through BeginInvoke
' before the form handles it.
#Region "Imports"
Imports System.Data.SQLite
Imports System.Net.Sockets
Imports System.Text.RegularExpressions

#End Region

Partial Public Class NewLogSQLite
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The menu handlers here call Show, which returns at once without waiting for the opened form
    ''' to close.
    ''' </summary>
    Private Sub OpenLogOSHToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenLogJALNERELToolStripMenuItem.Click
        LoggerOSH.Show()
    End Sub
    Private Sub btnTimeOn_Click(sender As Object, e As EventArgs) Handles btnTimeOn.Click
        ' GMTNow is written as a 6-digit HHmmss time and an 8-digit yyyyMMdd date, the layouts
        ' QsoBefore later slices apart for display.
        TxtTimeON.Text = Format(GMTNow, "HHmmss")
        txtQSODATE.Text = Format(GMTNow, "yyyyMMdd")
    End Sub
    ''' <summary>
    ''' Fills rtfQsoBefore with a header and one line per logged contact whose OPCALL equals the
    ''' trimmed callsign, ordered by QSO_DATE in the direction given by the PreviousQsosOrder
    ''' setting.
    ''' </summary>
    Public Sub QsoBefore(ByVal Csgn As String)
        Dim CSRead As SQLiteDataReader
        Dim qsoDate As String = ""
        Dim TimeOn As String = ""
        Dim Call1 As String = ""
        Dim Mode As String = ""
        Dim band As String = ""
        Dim LotW As String = ""
        Dim QsoOrder As String = ""
        ' This command is local, so the parameter added below does not stay on the shared command
        ' that FindCountry uses.
        Using command As New SQLiteCommand(connection)
            If connection.State = ConnectionState.Closed Then connection.Open()
            rtfQsoBefore.Text = ""
            rtfQsoBefore.Text = "  Qso-Date         Time On        Mode         Call         BAND     LotwR" & vbCrLf
            QsoOrder = GetSettings("PreviousQsosOrder", "NewestFirst")
            command.Parameters.AddWithValue("@Csgn", Trim(Csgn))
            ' Sorting is by QSO_DATE only, so contacts on the same date come back in whatever
            ' order SQLite returns them.
            Select Case QsoOrder
                Case "NewestFirst"
                    command.CommandText = "SELECT * FROM TBLNewLog WHERE OPCALL= @Csgn ORDER BY QSO_DATE DESC  "
                Case "OldestFirst"
                    command.CommandText = "SELECT * FROM TBLNewLog WHERE OPCALL= @Csgn ORDER BY QSO_DATE ASC  "
            End Select

            CSRead = command.ExecuteReader()
            While (CSRead.Read())
                ' Each row starts from empty fields, so a field missing from it is not shown with
                ' the value of the row before.
                qsoDate = "" : TimeOn = "" : Mode = "" : band = "" : LotW = ""
                ' Call1 is not reset per row. Every row matches the same OPCALL, so once a row has
                ' a non-empty call, Call1 holds the searched callsign.
                If Not IsDBNull(CSRead.Item("OPCALL")) Then
                    If Not String.IsNullOrEmpty(CSRead.Item("OPCALL")) Then Call1 = CSRead.Item("OPCALL")
                End If
                If Not IsDBNull(CSRead.Item("QSO_DATE")) Then
                    If Not String.IsNullOrEmpty(CSRead.Item("QSO_DATE")) Then qsoDate = CSRead.Item("QSO_DATE")
                End If
                If Not IsDBNull(CSRead.Item("TimeON")) Then
                    If Not String.IsNullOrEmpty(CSRead.Item("TimeON")) Then TimeOn = CSRead.Item("TimeOn")
                End If
                If Not IsDBNull(CSRead.Item("MODE")) Then
                    If Not String.IsNullOrEmpty(CSRead.Item("MODE")) Then Mode = CSRead.Item("MODE")
                End If
                ' A NULL BAND stays blank, but a stored empty string is shown as N. LOTWRcvd below
                ' follows the same rule.
                If Not IsDBNull(CSRead.Item("BAND")) Then
                    If Not String.IsNullOrEmpty(CSRead.Item("BAND")) Then band = CSRead.Item("BAND")
                    If band = "" Then band = "N"

                End If
                If Not IsDBNull(CSRead.Item("LOTWRcvd")) Then
                    If Not String.IsNullOrEmpty(CSRead.Item("LOTWRcvd")) Then LotW = CSRead.Item("LOTWRcvd")
                    If LotW = "" Then LotW = "N"
                End If
                rtfQsoBefore.Visible = True
                ' The slicing assumes exactly 8 date digits and 6 time digits: yyyyMMdd becomes
                ' yyyy/MM/dd, and 134502 becomes 13:45:02.
                qsoDate = Microsoft.VisualBasic.Left(qsoDate, 4) + "/" + Mid(qsoDate, 5, 2) + "/" + Microsoft.VisualBasic.Right(qsoDate, 2)
                TimeOn = Microsoft.VisualBasic.Left(TimeOn, 2) + ":" + Mid(TimeOn, 3, 2) + ":" + Microsoft.VisualBasic.Right(TimeOn, 2)
                Dim Prf As String = qsoDate + "   -   " + TimeOn + "   -   " + Mode + "   -   " + Call1 + "    -   " + band + "     -    " + LotW + vbCrLf
                rtfQsoBefore.AppendText(Prf)
            End While
        End Using
    End Sub
    ''' <summary>
    ''' Finds the DXCC entity for a callsign by its longest matching prefix. It then fills Country
    ''' and the status label. Country is cleared first; every Exit Sub before the last step, and
    ''' any exception, leaves the label from the previous lookup.
    ''' </summary>
    Private Sub FindCountry(ByVal CallSign As String)
        Dim CallLen As Integer
        Dim i As Integer
        Dim CmdR As String = ""
        Dim CallBase As String = ""
        Dim AdifPfx As String = ""
        Dim CtyFile As String = ""
        Dim Found As Boolean = False
        Dim CmdR2 As String = ""
        Dim dxccCountryName As String = ""
        Dim Cqz As String = ""
        Dim IaruZone As String = ""

        Try
            Country.ClearProperties()
            If connection.State = ConnectionState.Closed Then connection.Open()
            ' The prefix search runs on the normalized callsign, but the length check below uses
            ' the raw CallSign.
            CallBase = NormalizeCall(CallSign)
            CallLen = Len(CallSign)
            '****************************
            Dim CSRead As SQLiteDataReader = Nothing   ' Declare CSRead before the Using block
            ' Before querying the cty.dat needed values, check if we have the right record
            ' This is conditional in case the record was added manually w/o the cty.dat file
            If CallLen < 2 Then Exit Sub
            Dim lPrfx As DbModule.DbPrefix = Nothing
            Dim CtyDbEntry As DbModule.DbCtyDat
            ' Longest-prefix search: for CallBase EA8ABC the probes are EA8ABC, EA8AB, EA8A, EA8,
            ' EA and E. The first probe whose returned prefix matches stops the loop. A match is
            ' an exact equal, or a leading match where the entry is not flagged as a call or is
            ' its own master prefix. An entry flagged as a call that is not a master prefix
            ' therefore only matches the whole callsign.
            For i = CallBase.Length To 1 Step -1
                Found = False
                AdifPfx = String.Empty
                If DbModule.TryGetPrefix(Microsoft.VisualBasic.Left(CallBase, i), 1, lPrfx) Then
                    AdifPfx = lPrfx.Prefix
                    If AdifPfx <> "" Then
                        If CallBase = AdifPfx Then Found = True
                        If Microsoft.VisualBasic.Left(CallBase, Len(AdifPfx)) = AdifPfx And Not lPrfx.IsCall Then Found = True
                        If Microsoft.VisualBasic.Left(CallBase, Len(AdifPfx)) = AdifPfx And AdifPfx = lPrfx.MasterPrefix Then Found = True
                        If Found = True Then Exit For
                        ' If a returned prefix starts with a different letter than the callsign
                        ' while shorter probes remain, the whole lookup ends with Country left
                        ' cleared.
                        If Microsoft.VisualBasic.Left(CallBase, 1) <> Microsoft.VisualBasic.Left(AdifPfx, 1) And i > 1 Then Exit Sub
                    End If
                End If
            Next i
            ' When the first pass finds nothing, this second pass repeats the search with 0
            ' instead of 1 as TryGetPrefix's second argument, using the same match and early-exit
            ' rules.
            If Not Found Then
                For i = CallBase.Length To 1 Step -1
                    AdifPfx = String.Empty
                    If DbModule.TryGetPrefix(Microsoft.VisualBasic.Left(CallBase, i), 0, lPrfx) Then
                        AdifPfx = lPrfx.Prefix
                        If AdifPfx <> "" Then
                            If CallBase = AdifPfx Then Exit For
                            If Microsoft.VisualBasic.Left(CallBase, Len(AdifPfx)) = AdifPfx And Not lPrfx.IsCall Then Exit For
                            If Microsoft.VisualBasic.Left(CallBase, Len(AdifPfx)) = AdifPfx And AdifPfx = lPrfx.MasterPrefix Then Exit For
                            If Microsoft.VisualBasic.Left(CallBase, 1) <> Microsoft.VisualBasic.Left(AdifPfx, 1) And i > 1 Then Exit Sub
                        End If
                    End If
                Next i
            End If
            If String.IsNullOrEmpty(AdifPfx) Then Exit Sub
            If CtyFile = "K" AndAlso CallLen = 2 Then AdifPfx = "W"
            ' The master prefix of the last prefix entry returned selects both the CTY data row
            ' and the DXCC row.
            CtyFile = lPrfx.MasterPrefix
            CtyDbEntry = Nothing
            ' Read cty.dat equivalent values
            If Not DbModule.TryGetCtyDat(CtyFile, CtyDbEntry) Then
                ' Without a CTY row for that master prefix, the user is warned and Country keeps
                ' only its cleared values.
                MsgBox("Missing CTYDAT row for prefix: " & CtyFile, MsgBoxStyle.Exclamation, "Missing CTY.Dat data")
                Exit Sub
            End If
            ' Try to find Cqz and IaruZone in program database
            CmdR = "Select * from DXCC where MasterPrefix = @MasterPrefix"
            command.CommandText = CmdR
            ' The shared command's parameters are cleared so that only @MasterPrefix is bound for
            ' this query.
            command.Parameters.Clear()
            command.Parameters.AddWithValue("@MasterPrefix", CtyFile)
            CSRead = command.ExecuteReader()
            Using CSRead
                ' Each matching row overwrites the Country fields, so with several DXCC rows the
                ' last one read wins. Cqz and IaruZone keep the previous row's value when a later
                ' row holds NULL.
                While (CSRead.Read())
                    Country.CountryPrefix = CSRead.Item("MasterPrefix")
                    If Not IsDBNull(CSRead.Item("CQZone")) Then Cqz = CSRead.Item("CQZone")
                    Country.CQZone = Cqz
                    If Not IsDBNull(CSRead.Item("IARUZone")) Then IaruZone = CSRead.Item("IARUZone")
                    Country.IARUZone = IaruZone
                    ' Name, Continent, Latitude, Longitude and GMTCorrection are read without a
                    ' NULL check. A NULL in any of them raises an exception that the empty Catch
                    ' swallows, leaving Country partly filled and CountryInfo unchanged.
                    Dim CountryName As String = CSRead.Item("Name")
                    If CountryName = "FED. REP. OF GERMANY" Then CountryName = "FEDERAL REPUBLIC OF GERMANY"
                    Country.Name = CountryName
                    Dim cont = CType(Nothing, String)
                    cont = CSRead.Item("Continent")
                    Country.Continent = cont
                    Dim latitude As Double = CSRead.Item("Latitude")
                    Country.Latitude = latitude
                    Dim longitude As Double = CSRead.Item("Longitude")
                    Country.Longitude = longitude
                    Dim gmterror As Integer = CSRead.Item("GMTCorrection")
                    Country.GMTCorrection = gmterror
                End While
            End Using
            CSRead = Nothing
            ' InStr finds island in any case, but Replace is case-sensitive and only changes
            ' upper-case text. ISLANDS is replaced first, so CANARY ISLANDS becomes CANARY IS
            ' rather than CANARY ISS.
            If InStr(1, Country.Name, "island", vbTextCompare) Then
                Country.Name = Replace(Country.Name, "ISLANDS", "IS")
                Country.Name = Replace(Country.Name, "ISLAND", "IS")
            End If

            '*************
            CmdR = "Select * from DXCCID where CountryName LIKE @CountryName"
            command.CommandText = CmdR
            command.Parameters.Clear()
            ' The shortened name is matched as a substring, so CANARY IS finds any CountryName
            ' containing it, and SQLite's LIKE ignores ASCII case. When several rows match, the
            ' last one read sets DXCCID.
            command.Parameters.AddWithValue("@CountryName", "%" & Country.Name & "%")
            CSRead = command.ExecuteReader()
            Using CSRead
                While (CSRead.Read())
                    Country.DXCCID = CSRead.Item("DxccID")
                    dxccCountryName = CSRead.Item("CountryName")
                    If Not IsDBNull(CSRead.Item("IsDeleted")) Then
                        Dim c As String = CSRead.Item("IsDeleted")
                    End If
                End While
            End Using
            ' The label is written only when every step above has completed.
            CountryInfo.Text = Country.CountryDescription()
            CSRead = Nothing
            Exit Sub
        Catch ex3 As Exception
        End Try
    End Sub

    Private Sub DigitalExpressToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub RotorControlToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RotorControlToolStripMenuItem.Click
        RotatorJALNEREL.Show()
    End Sub
    ''' <summary>
    ''' Short-path bearing from the own station to the other station's stored coordinates.
    ''' </summary>
    Private Function Heading() As Single
        Return BearingTo(MyLatitude, MyLongitude)
    End Function
    Private Function LPHeading() As Single
        ' The long path is the short path turned by 180 degrees, plus 0.5. A short path of 250
        ' gives (180 + 250 + 0.5) Mod 360 = 70.5. Abs keeps the result positive, because VB's Mod
        ' keeps the sign of a negative dividend.
        Return (Math.Abs(((180 + BearingTo(MyLatitude, MyLongitude) + 0.5) Mod 360)))
    End Function
    Private Function BearingTo(ByVal lat As Double, ByVal lon As Double) As Double
        ' The given point is the start, and the other station's HisLatitude and HisLongitude are
        ' the end point.
        Return Bearing(lat, lon, HisLatitude, HisLongitude)
    End Function

    Public Sub ProcessFrequency(ByVal Frequency As String, ByVal Mode As String)

        ' Ensure text entry matches radio displayed frequencies
        AdjustFrequencyOutputText(TXTFreqID, Frequency)

        ' Only radio 1 or 2 is tuned. Any other ActiveRadioNr leaves both rigs unchanged after the
        ' text box has been adjusted.
        Select Case ActiveRadioNr
            Case 1
                ' Radio 1 receives the frequency through Val, which reads the leading number and
                ' stops at the first character it cannot parse.
                Rig1.SetSimplexMode(Val(Frequency))
                ' Mode names must match exactly, and an unknown name leaves the rig's mode as it
                ' was. CW maps to the lower CW mode and CW-R to the upper one.
                Select Case Mode
                    Case "CW"
                        Rig1.Mode = OmniRig.RigParamX.PM_CW_L
                    Case "CW-R"
                        Rig1.Mode = OmniRig.RigParamX.PM_CW_U
                    Case "LSB"
                        Rig1.Mode = OmniRig.RigParamX.PM_SSB_L
                    Case "USB"
                        Rig1.Mode = OmniRig.RigParamX.PM_SSB_U
                    Case "DIG-L"
                        Rig1.Mode = OmniRig.RigParamX.PM_DIG_L
                    Case "DIG-U"
                        Rig1.Mode = OmniRig.RigParamX.PM_DIG_U
                    Case "AM"
                        Rig1.Mode = OmniRig.RigParamX.PM_AM
                    Case "FM"
                        Rig1.Mode = OmniRig.RigParamX.PM_FM
                End Select
            Case 2
                Rig2.SetSimplexMode(Frequency)
                Select Case Mode
                    Case "CW"
                        Rig2.Mode = OmniRig.RigParamX.PM_CW_L
                    Case "CW-R"
                        Rig2.Mode = OmniRig.RigParamX.PM_CW_U
                    Case "LSB"
                        Rig2.Mode = OmniRig.RigParamX.PM_SSB_L
                    Case "USB"
                        Rig2.Mode = OmniRig.RigParamX.PM_SSB_U
                    Case "DIG-L"
                        Rig2.Mode = OmniRig.RigParamX.PM_DIG_L
                    Case "DIG-U"
                        Rig2.Mode = OmniRig.RigParamX.PM_DIG_U
                    Case "AM"
                        Rig2.Mode = OmniRig.RigParamX.PM_AM
                    Case "FM"
                        Rig2.Mode = OmniRig.RigParamX.PM_FM
                End Select
        End Select
    End Sub

    ''' <summary>
    ''' Chooses road or satellite tiles from the GoogleMapView setting. It then adds one overlay
    ''' with a red marker at the own position and another with a blue marker at DXLat and DXLon,
    ''' with both labels always shown.
    ''' </summary>
    Public Sub LoadDXMap(ByVal DXLat As Double, ByVal DXLon As Double, ByVal Callsign As String)
        GMapControl2.Refresh()
        Dim Config As String
        Config = GetSettings("GoogleMapView", 0)
        ' Config is a String compared against numbers, so VB converts it for the comparison. A
        ' value other than 0 or 1 keeps the current provider.
        Select Case Config
            Case 0
                GMapControl2.MapProvider = GMap.NET.MapProviders.GMapProviders.GoogleMap
            Case 1
                GMapControl2.MapProvider = GMap.NET.MapProviders.GMapProviders.GoogleSatelliteMap
        End Select
        Dim omarkers = New GMap.NET.WindowsForms.GMapOverlay()
        ' The own longitude is sign-flipped before plotting, while DXLon is plotted as given.
        Dim OwnCallPosition As New GMap.NET.WindowsForms.Markers.GMarkerGoogle(
                            New GMap.NET.PointLatLng(MyLatitude, MyLongitude * -1), GMap.NET.WindowsForms.Markers.GMarkerGoogleType.red)
        OwnCallPosition.ToolTipText = String.Format("My Position")
        GMapControl2.Overlays.Add(omarkers)
        omarkers.Markers.Add(OwnCallPosition)
        OwnCallPosition.ToolTipMode = GMap.NET.WindowsForms.MarkerTooltipMode.Always

        Dim markers = New GMap.NET.WindowsForms.GMapOverlay()
        Dim Dxposition As New GMap.NET.WindowsForms.Markers.GMarkerGoogle(
                            New GMap.NET.PointLatLng(DXLat, DXLon), GMap.NET.WindowsForms.Markers.GMarkerGoogleType.blue)
        Dxposition.ToolTipText = String.Format("Position DX - " & Callsign)
        GMapControl2.Overlays.Add(markers)
        markers.Markers.Add(Dxposition)
        Dxposition.ToolTipMode = GMap.NET.WindowsForms.MarkerTooltipMode.Always
    End Sub

    Private Sub mnuOpenEqsl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOpenEqsl.Click
        EQSL.Show()
    End Sub

    Private Sub SaveYourDBToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SaveYourDBToolStripMenuItem.Click
        SaveSQLITE_DB.Show()
    End Sub
    Private Sub DownloadNewLogOSHToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DownloadNewLogJALNERELToolStripMenuItem.Click
        Download_NewLogOSH.Show()
    End Sub
    Private Sub DigitalContestModeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DigitalContestModeToolStripMenuItem.Click
        DigitalContestMode.Show()
    End Sub

    Private Sub CwReaderToolStripMenuItem1_Click(sender As Object, e As EventArgs)
    End Sub

    ''' <summary>
    ''' Show returns at once, so the settings read next are those stored before the configuration
    ''' form is edited. A client is created only when the bridge is enabled and none exists yet, so
    ''' repeated clicks do not open a second one.
    ''' </summary>
    Private Sub mnuN1MMUDPBridgeSetup_Click(sender As Object, e As EventArgs)
        ConfigurationsOSH.Show()
        N1MMUDPIpAdress = GetSettings("N1MMUDPPIpAddress", "127.0.0.1")
        N1MMUDPIPPort = GetSettings("N1MMUDPPIpPort", "12060")
        N1MMUDPEnabled = GetSettings("N1MMUDPPEnabled", "False")
        If N1MMUDPEnabled Then
            If N1MMUdpClient Is Nothing Then
                ConnecttoN1MMUDP()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Posts MessagelistWorker to the form's UI thread and returns without waiting, so this can be
    ''' called from a background thread. BeginInvoke needs the form's window handle to exist.
    ''' </summary>
    Public Sub ImportN1MMUDPInvoke(ByVal aStr As String)
        Dim irCp As New ImportN1MMUDPStringDelegate(AddressOf MessagelistWorker)
        Me.BeginInvoke(irCp, New Object() {aStr})
    End Sub
    Public Function CleanInvalidXmlChars(valueOrAttribute As [String]) As String
        ' From xml spec (http://www.w3.org/TR/xml/#charsets)
        ' #x9 | #xA | #xD | [#x20-#xD7FF] | [#xE000-#xFFFD] | [#x10000-#x10FFFF]
        ' any Unicode character, excluding the surrogate blocks, FFFE, and FFFF. A string holds
        ' #x10000-#x10FFFF as surrogate pairs, so the surrogate range keeps them.
        Static m_re As New Regex("[^\x09\x0A\x0D\x20-\uD7FF\uE000-\uFFFD\uD800-\uDFFF]")
        ' Static builds the regex on the first call and reuses it afterwards. Each disallowed
        ' character is removed, so A, U+0001, B becomes AB, while tab, CR and LF stay. A Nothing
        ' input makes Regex.Replace throw ArgumentNullException.
        Return m_re.Replace(valueOrAttribute, "")
    End Function
End Class
