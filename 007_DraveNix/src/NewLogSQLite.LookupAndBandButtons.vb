' Looks up a callsign on the HamQTH XML service and fills the contact form with the station's
' name, address, grid square, map position, bearing and distance. It also handles typing in the
' callsign box: it fills zones and country-level position, stamps the date and time, checks
' earlier QSOs and the worked grid, and notifies a telnet window over local UDP. Band buttons each
' store a frequency that tunes the active rig, and two panels choose which rig is active. The
' country-level values set while typing come first, and a later DoLookup replaces them with the
' station's own position when HamQTH returns one. Shared fields such as SessionKey, HamQTHData,
' HisLatitude, HisLongitude, HisHeading, ActiveRadioNr and the BandButtons/Btn arrays carry state
' between these handlers.
Imports System.Data.SQLite
Imports System.IO
Imports System.Media
Imports System.Net.WebRequestMethods
Imports System.Security.Cryptography
Imports GMap.NET
Imports GMap.NET.MapProviders
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.Markers

Partial Public Class NewLogSQLite
    Inherits Form


#Region "QRZ XML Logbook Lookup"
#Region "HamQTH.Session"

    ''' <summary>
    ''' Sends one HamQTH query with the current SessionKey and writes the reply into the form. The
    ''' reply is classified by searching its regenerated XML text: a "session" reply carries errors,
    ''' and a "search" reply carries station data. An expired session triggers HamQTHLogin, but this
    ''' call still exits without retrying, so the lookup must be repeated.
    ''' </summary>
    Public Sub DoLookup(Callsgn As String)
        Dim WSXML As String
        ' The URL is a template whose yyyyyy and zzzzz placeholders are swapped for the session
        ' key and the callsign below; ServiceBaseURL supplies the host, with the public HamQTH
        ' address as its fallback.
        WSXML = ServiceBaseURL("HamQTH", "https://www.hamqth.com") & "/xml.php?id=yyyyyy&callsign=zzzzz&prg=NewLog-CALNELIO"

        Try
            'Load Persons Info
            WSXML = Replace(WSXML, "yyyyyy", SessionKey)
            WSXML = Replace(WSXML, "zzzzz", UCase(Callsgn))

            Debug.Print(WSXML)
            ' ReadXml adds tables to whatever the DataSet already holds, so clearing first stops
            ' an earlier reply's tables and rows from leaking into GetXml and the table lookups
            ' below.
            HamQTHData.Clear()

            'Make the Connection
            Using wc As New System.Net.WebClient
                Using stream As System.IO.Stream = wc.OpenRead(WSXML)

                    HamQTHData.ReadXml(stream, XmlReadMode.InferSchema)

                    ' XMLString is rebuilt from the loaded DataSet rather than taken from the raw
                    ' stream, and the substring tests below run on this text.
                    XMLString = HamQTHData.GetXml

                    Debug.Print(XMLString)
                End Using
            End Using


            If Len(XMLString) > 0 Then
                ' Select Case True takes the first case whose test is True, so a reply whose XML
                ' contains "session" anywhere is handled as a session reply even if it also
                ' contains "search".
                Select Case True
                    Case InStr(XMLString, "session") > 0
                        ' Rows(0) assumes the session table has at least one row; an exception
                        ' here falls to the Catch at the end, which shows the message.
                        Dim HamQTRow As DataRow = HamQTHData.Tables("session").Rows(0)
                        If InStr(XMLString, "error") > 0 Then
                            XMLError = HamQTHField(HamQTRow, "error")
                            If Len(XMLError) > 0 Then
                                If InStr(XMLError, "Wrong user name or password") > 0 Then
                                    MsgBox("Check your username and password")
                                    Exit Sub
                                ElseIf InStr(XMLError, "Session does not exist or expired") > 0 Then
                                    ' Only a login is done here; the Exit Sub below still ends
                                    ' this lookup.
                                    HamQTHLogin()
                                ElseIf InStr(XMLError, "Callsign not found") > 0 Then
                                    ' A missing callsign is reported in the note box instead of in
                                    ' a dialog.
                                    TXTNote.Text = "Callsign Not in Database!"
                                Else
                                    MsgBox("HamQTH has returned the following Error Message." & vbCrLf & XMLError, MsgBoxStyle.Critical, "Error Message")
                                End If
                                Exit Sub
                            End If
                        End If

                    Case InStr(XMLString, "search") > 0
                        ' All station fields below are read from this first row of the "search"
                        ' table.
                        Dim HamQTRow As DataRow = HamQTHData.Tables("search").Rows(0)
                        If InStr(XMLString, "error") > 0 Then
                            XMLError = HamQTHField(HamQTRow, "error")
                            If Len(XMLError) > 0 Then
                                If InStr(XMLError, "Wrong user name or password") > 0 Then
                                    MsgBox("Check your username and password")
                                    Exit Sub
                                ElseIf InStr(XMLError, "Session does not exist or expired") > 0 Then
                                    HamQTHLogin()
                                ElseIf InStr(XMLError, "Callsign not found") > 0 Then
                                Else
                                    MsgBox("HamQTH has returned the following Error Message." & vbCrLf & XMLError, MsgBoxStyle.Critical, "Error Message")
                                End If
                                Exit Sub
                            End If
                        End If
                        If Not HamQTHData.Tables.Contains("search") Then
                            MsgBox("Search Database results were not returned")
                            Exit Sub
                        End If
                        If HamQTHData.Tables("search").Rows.Count = 0 Then
                            MsgBox("Search Database results were not returned")
                            Exit Sub
                        End If

                        If InStr(XMLString, "error") > 0 Then
                            XMLError = HamQTHField(HamQTRow, "error")
                            If Len(XMLError) > 0 Then
                                If InStr(XMLError, "Callsign not found") > 0 Then
                                End If
                                Exit Sub
                            End If
                        End If

                        'Return what data we can

                        TXTNote.Text = UCase(HamQTHField(HamQTRow, "callsign")) & vbCrLf
                        ' Each field takes one line of the note; HamQTHField returns an empty
                        ' string for absent columns, so missing fields leave blank lines and keep
                        ' the line positions fixed.
                        TXTNote.Text += HamQTHField(HamQTRow, "adr_name") & vbCrLf
                        TXTNote.Text += HamQTHField(HamQTRow, "nick") & vbCrLf
                        TXTNote.Text += HamQTHField(HamQTRow, "adr_street1") & vbCrLf
                        TXTNote.Text += HamQTHField(HamQTRow, "adr_city") & vbCrLf
                        TXTNote.Text += HamQTHField(HamQTRow, "us_state") & vbCrLf
                        TXTNote.Text += HamQTHField(HamQTRow, "adr_zip") & vbCrLf
                        TXTNote.Text += HamQTHField(HamQTRow, "country") & vbCrLf
                        ' The grid square written here decides the branch below, so it must be set
                        ' before the position is worked out.
                        TXTGRIDSQUARE.Text = HamQTHField(HamQTRow, "grid")

                        ' The nickname is preferred for the operator name; an empty nickname falls
                        ' back to the address name, and either one is passed through FirstToken
                        ' with a space delimiter.
                        Select Case HamQTHField(HamQTRow, "nick")
                            Case ""
                                TXTOPNAME.Text = FirstToken(HamQTHField(HamQTRow, "adr_name"), " ")
                            Case Else
                                TXTOPNAME.Text = FirstToken(HamQTHField(HamQTRow, "nick"), " ")
                        End Select

                        ' HisLat/HisLong hold the position in the sign convention the map gets,
                        ' while HisNewLatitude/HisNewLongitude hold the values stored for heading
                        ' and distance; the longitudes of the two pairs differ in sign.
                        Dim HisLat As Double = 0
                        Dim HisLong As Double = 0
                        Dim HisNewLatitude As Double = 0
                        Dim HisNewLongitude As Double = 0

                        Dim YLat As String
                        Dim YLata As String
                        Dim YLong As String
                        Dim YLonga As String
                        Dim Parts() As String


                        Dim HisLatitudeText = HamQTHField(HamQTRow, "latitude")
                        Dim HisLongitudeText = HamQTHField(HamQTRow, "longitude")

                        ' If There is a grid square available HamQth should have provided it
                        ' Some grid square are wrong and we have better source for grid squares so if
                        ' If a database record exsist and supplys a grid square we will use that.

                        If Not TXTGRIDSQUARE.Text = "" Then
                            ' LongFromGrid's result is already in the stored convention, so only
                            ' the map copy is negated here; in the text branches below it is the
                            ' other way round.
                            HisNewLatitude = LatFromGrid(TXTGRIDSQUARE.Text)
                            HisNewLongitude = LongFromGrid(TXTGRIDSQUARE.Text)
                            HisLat = HisNewLatitude
                            HisLong = HisNewLongitude * -1
                        Else
                            ' InStr returns positions, and Or combines them bitwise; any nonzero
                            ' result counts as True, so this branch runs when either coordinate
                            ' text contains a period.
                            If InStr(HisLatitudeText, ".") Or InStr(HisLongitudeText, ".") Then
                                ' Val always parses with a period, so a zero or non-numeric text
                                ' leaves that coordinate at 0.
                                If Not Val(HisLatitudeText) = 0 Then
                                    If InStr(HisLatitudeText, ".") Then
                                        ' The fraction is cut to six digits and rejoined with
                                        ' decimalSeparator so that CDbl parses it under the
                                        ' current culture. For example, "45.12345678" becomes
                                        ' "45", the separator and "123456", giving 45.123456.
                                        Parts = Split(HisLatitudeText, ".")
                                        YLata = Parts(1)
                                        If Len(YLata) > 6 Then
                                            YLata = Strings.Left(YLata, 6)
                                        End If
                                        YLat = Parts(0) & decimalSeparator & YLata
                                        HisNewLatitude = CDbl(YLat)
                                    Else
                                        HisNewLatitude = CDbl(HisLatitudeText)
                                    End If
                                End If
                                If Not Val(HisLongitudeText) = 0 Then
                                    If InStr(HisLongitudeText, ".") Then
                                        Parts = Split(HisLongitudeText, ".")
                                        YLonga = Parts(1)
                                        If Len(YLonga) > 6 Then
                                            YLonga = Strings.Left(YLonga, 6)
                                        End If
                                        YLong = Parts(0) & decimalSeparator & YLonga
                                        HisNewLongitude = CDbl(YLong)
                                    Else
                                        HisNewLongitude = CDbl(HisLongitudeText)
                                    End If
                                End If
                                HisLat = HisNewLatitude
                                HisLong = HisNewLongitude
                                ' The map keeps the value as HamQTH sent it and the stored
                                ' longitude is negated; for example, "-80.5" sends -80.5 to the
                                ' map and stores 80.5.
                                HisNewLongitude = HisNewLongitude * -1
                            ElseIf HisLatitudeText = "" Or HisLongitudeText = "" Then
                                ' Without a position the country-level values set earlier are kept.
                                Exit Sub
                            Else
                                ' Whole-number coordinates with no period reach this branch only
                                ' when both texts are non-empty, and they are converted directly.
                                HisLat = CDbl(HisLatitudeText)
                                HisLong = CDbl(HisLongitudeText)
                                HisNewLatitude = CDbl(HisLatitudeText)
                                HisNewLongitude = (CDbl(HisLongitudeText) * -1)
                            End If
                        End If

                        ' The map receives HisLat/HisLong, which carry the map's sign convention,
                        ' not the stored longitude.
                        LoadDXMap(HisLat, HisLong, txtOPCALL.Text)

                        ' These shared fields are assigned before Heading and LPHeading run, and
                        ' those functions take no arguments.
                        HisLatitude = HisNewLatitude
                        HisLongitude = HisNewLongitude

                        HisHeading = Heading()
                        HisLPHeading = LPHeading()

                        Dim miles_away As Double
                        miles_away = DistanceFrom(MyLatitude, MyLongitude, HisLatitude, HisLongitude)
                        ' DistanceFrom's result is treated as kilometres. MilePerKM
                        ' converts it to miles, so 1000 km shows as 621 mi, and both are rounded
                        ' to whole numbers.
                        lblBearing.Text = "Bearing (SP/LP): " & Format(HisHeading, "0") & Chr(176) & " / " & Format(HisLPHeading, "0") & Chr(176) & "     " & "Distance: " & Format(miles_away * MilePerKM, "####0") & "mi / " & Format(miles_away, "####0") & "km "

                        ' An open rotator window gets the callsign and the short-path heading
                        ' rounded to whole degrees.
                        If Not RotatorJALNEREL Is Nothing Then
                            RotatorJALNEREL.TextBoxcCALL.Text = txtOPCALL.Text
                            RotatorJALNEREL.TextBoxcCALL.Refresh()
                        End If

                        If Not RotatorJALNEREL Is Nothing Then
                            RotatorJALNEREL.TxtGradi.Text = Format(HisHeading, "0")
                            RotatorJALNEREL.TxtGradi.Refresh()
                        End If

                        If Not QRZ Is Nothing Then
                            QRZ.TextBox1.Text = txtOPCALL.Text
                        End If

                End Select

            End If


        Catch ex As Exception
            ' Any failure, including a network error or a missing table or row, ends the lookup
            ' with a dialog that shows the message and stack trace.
            MsgBox(ex.Message & vbCrLf & ex.StackTrace)
        End Try
    End Sub
    ''' <summary>
    ''' Reads one column by name and returns an empty string when the reply has no such column; a
    ''' DBNull value also converts to an empty string.
    ''' </summary>
    Public Function HamQTHField(ByRef dr As DataRow, ByVal field As String) As String
        If dr.Table.Columns.Contains(field) Then
            Return dr(field).ToString
        Else
            Return ""
        End If
    End Function

#End Region

#End Region
    ''' <summary>
    ''' Runs on every edit of the callsign box and does nothing until the text is at least three
    ''' characters long.
    ''' </summary>
    Private Sub txtOPCALL_TextChanged(sender As Object, e As EventArgs) Handles txtOPCALL.TextChanged


        If Len(txtOPCALL.Text) > 2 Then

            ' A new Contact is built for each change, and its country data fills the zones,
            ' position and headings at once, before any online lookup.
            ct = New Contact
            ct.OPCALL = txtOPCALL.Text
            ActiveCallsign = txtOPCALL.Text

            TXTCQZONE.Text = ct.CQZONE
            TXTITUZONE.Text = ct.ITUZONE

            ' This is the country-level position, which DoLookup overwrites with the station's own
            ' coordinates when they are found.
            HisLatitude = ct.Country.Latitude
            HisLongitude = ct.Country.Longitude

            HisHeading = ct.Country.Heading
            HisLPHeading = ct.Country.LPHeading

            Dim miles_away As Double
            miles_away = DistanceFrom(MyLatitude, MyLongitude, HisLatitude, HisLongitude)
            lblBearing.Text = "Bearing (SP/LP) " & Format(HisHeading, "0") & Chr(176) & " / " & Format(HisLPHeading, "0") & Chr(176) & "     " & Format(miles_away * MilePerKM, "####0") & "mi / " & Format(miles_away, "####0") & "km "

            ' The QSO date and start time are set from GMTNow on each qualifying edit, so they
            ' reflect the last change to the callsign.
            txtQSODATE.Text = Format(GMTNow, "yyyyMMdd")
            TxtTimeON.Text = Format(GMTNow, "HHmmss")


            ' Assigning a different text raises TextChanged again, so lowercase input runs this
            ' handler a second time with the uppercased call. The outer run then restores the
            ' caret and stops.
            If txtOPCALL.Text <> UCase(txtOPCALL.Text) Then
                Dim CaretPos As Integer = txtOPCALL.SelectionStart
                txtOPCALL.Text = UCase(txtOPCALL.Text)
                txtOPCALL.SelectionStart = CaretPos
                Exit Sub
            End If

            ' This check is reached only once the text is fully uppercase, so QsoBefore and
            ' everything below run a single time per edit, with the final callsign.
            QsoBefore(txtOPCALL.Text)

            If Not RotatorJALNEREL Is Nothing Then
                RotatorJALNEREL.TextBoxcCALL.Text = txtOPCALL.Text
                RotatorJALNEREL.TextBoxcCALL.Refresh()
            End If

            If Not RotatorJALNEREL Is Nothing Then
                RotatorJALNEREL.TxtGradi.Text = Format(HisHeading, "0")
                RotatorJALNEREL.TxtGradi.Refresh()
            End If

            CountryInfo.Text = ct.CountryDescription

            If Not txtOPCALL.Text = "" Then

                ' The worked status depends on the active mode and the active radio's frequency as
                ' well as on the call and its DXCC entity.
                ct.GetWorkedStatus(ct.OPCALL, ct.DXCC, ActiveMode, ActiveRadioFreq)

                If Not DXCCLookup Is Nothing Then
                    ' The grid is emptied first so that marks from the previous entity do not
                    ' remain when the new one is filled in.
                    DXCCLookup.ClearGrid()
                End If

                If Not DXCCLookup Is Nothing Then
                    LookupWorkedDXCCStatus(ct.DXCC, ct.Country.Name)
                End If
                ' If the telnet client window is open then update it with the call and frequency.
                If Not TelnetCommandUDPMessanger Is Nothing Then
                    ' The message is four tilde-separated fields, "update", the callsign, the
                    ' frequency and the mode, sent as ASCII to port 55102 on the local machine.
                    Dim TelnetCommand As String = "update~" & txtOPCALL.Text & "~" & ActiveRadioFreq & "~" & ActiveMode
                    Dim Data3() As Byte = System.Text.Encoding.ASCII.GetBytes(TelnetCommand)
                    TelnetCommandUDPMessanger.Send(Data3, Data3.Length, "127.0.0.1", 55102)
                End If
            End If

        End If

    End Sub

    ''' <summary>
    ''' Puts an "X" in the DXCC lookup grid for every logged QSO with the given entity. A row is
    ''' matched by the mode through DXCCRows, and a column by the band through DXCCColumns. Repeated
    ''' QSOs on the same band and mode simply mark the same cell again.
    ''' </summary>
    Public Sub LookupWorkedDXCCStatus(DXCCiD As String, CntryName As String)
        Dim SReader As SQLiteDataReader
        Dim SQLQuery As String = ""

        Dim cNr As Integer
        Dim bNr As Integer

        Try

            ' The shared connection is opened only when it is closed, and it is left open
            ' afterwards.
            If connection.State = ConnectionState.Closed Then
                connection.Open()
            End If

            DXCCLookup.lblCountry.Text = CntryName & " - " & DXCCiD
            ' Lookup this ENTITY worked status
            Using SCommand As New SQLiteCommand(connection)
                SQLQuery = "Select * from TBLNewLog where DXCC = @DXCC"
                SCommand.CommandText = SQLQuery
                ' The entity ID is passed as a parameter instead of being placed in the SQL text.
                SCommand.Parameters.AddWithValue("@DXCC", DXCCiD)
                SReader = SCommand.ExecuteReader()

                Do While SReader.Read()
                    If Not DXCCLookup Is Nothing Then

                        Dim ModeX As String = ""
                        Dim BandX As String = ""
                        cNr = -1
                        bNr = -1

                        ' A null MODE or BAND stays an empty string, and then marks a cell only if
                        ' the lookup arrays contain an empty entry.
                        If Not IsDBNull(SReader("MODE")) Then
                            ModeX = SReader("MODE")
                        End If
                        If Not IsDBNull(SReader("BAND")) Then
                            BandX = SReader("BAND")
                        End If
                        For RowNr As Integer = 0 To DXCCLookup.CountryGrid.Rows.Count - 1
                            If DXCCRows(RowNr) = ModeX Then
                                cNr = RowNr
                                Exit For
                            End If
                        Next

                        ' Column 0 is never matched, because the search starts at column 1.
                        For ColNr As Integer = 1 To DXCCLookup.CountryGrid.Columns.Count - 1
                            If DXCCColumns(ColNr) = BandX Then
                                bNr = ColNr
                                Exit For
                            End If
                        Next
                        ' A cell is marked only when both the mode row and the band column were
                        ' found; otherwise the QSO is skipped.
                        If cNr >= 0 And bNr >= 0 Then
                            DXCCLookup.CountryGrid.Rows(cNr).Cells(bNr).Value = "X"
                        End If
                    End If
                Loop

                ' The reader is closed explicitly, because only the command is covered by the
                ' Using block.
                SReader.Close()
                SCommand.Dispose()
                SReader = Nothing
            End Using

        Catch ex As Exception
            ' Errors are written to the debug log instead of being shown to the user, and the
            ' reader is closed if it was opened.
            DebugLog("LookupWorkedDXCCStatus", ex.Message & vbCrLf & ex.StackTrace)
            If Not SReader Is Nothing Then SReader.Close()
            SReader = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' The lookup uses QRZ when AlwaysUseQRZLookup is set; otherwise it uses HamQTH. A new HamQTH
    ''' login is done first when there is no session key, or when DateDiff counts an hour or more
    ''' since SessionTime.
    ''' </summary>
    Private Sub BtnCallLookup_Click(sender As Object, e As EventArgs) Handles BtnCallLookup.Click

        If AlwaysUseQRZLookup = True Then
            RealTimeQRZLookup(txtOPCALL.Text)
        Else

            If Len(SessionKey) > 0 And (DateDiff("h", SessionTime, Now) < 1) Then
                DoLookup(txtOPCALL.Text)
            Else
                HamQTHLogin()
                DoLookup(txtOPCALL.Text)
            End If
        End If

        ' This runs after either route and uses whatever callsign is in the QRZ form's TextBox1 at
        ' that moment; DoLookup fills that box only when that form is already open.
        QRZModule.getCallsign(My.Forms.QRZ.TextBox1.Text)
    End Sub

    Private Sub MapToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MapToolStripMenuItem.Click
        My.Forms.MapLogJALNEREL.Show()
    End Sub


    Private Sub DataGridView1_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs)

    End Sub

    ''' <summary>
    ''' When the map control loads, it restores the form's top edge and chooses the map style from
    ''' settings: 0 gives the road map, 1 gives satellite, and any other value leaves the provider
    ''' unchanged.
    ''' </summary>
    Private Sub GMapControl2_Load(sender As Object, e As EventArgs) Handles GMapControl2.Load

        Me.Top = Val(GetSettings("MainJALNEREL_Top", "1"))

        Select Case GetSettings("GoogleMapView", 0)
            Case 0
                GMapControl2.MapProvider = GMapProviders.GoogleMap

            Case 1
                GMapControl2.MapProvider = GMapProviders.GoogleSatelliteMap

        End Select

        ' map center
        GMapControl2.Position = New PointLatLng(34.736272, -41.776416)

        ' The map is panned by dragging with the left mouse button.
        GMapControl2.DragButton = MouseButtons.Left


    End Sub


    Private Sub mnuOpenLOTW_Click(sender As Object, e As EventArgs) Handles mnuOpenLOTW.Click
        My.Forms.LotW.Show()

    End Sub

    ''' <summary>
    ''' Either rig's VFO label can raise this, but only the active radio's label is copied, so a
    ''' change on the inactive rig rewrites the same value.
    ''' </summary>
    Private Sub LblVFO_TextChanged(sender As Object, e As EventArgs) Handles LblVFOARig2.TextChanged, LblVFOARig1.TextChanged


        Select Case ActiveRadioNr
            Case 1
                TXTFreqID.Text = LblVFOARig1.Text

            Case 2
                TXTFreqID.Text = LblVFOARig2.Text

        End Select

    End Sub

    Private Sub TXTBAND_TextChanged(sender As Object, e As EventArgs) Handles TXTBAND.TextChanged

        Dim colorButton As Button
        ' Every button in the Band container is reset first, so that only the current band stays
        ' highlighted; a band text that matches no case leaves none highlighted.
        For Each colorButton In Band.Controls.OfType(Of Button)()
            colorButton.BackColor = SystemColors.ActiveCaption
        Next colorButton

        ' The match is exact and case-sensitive, so the band text must look like "20M" or "70CM".
        Select Case TXTBAND.Text
            Case "160M"
                btn160m.BackColor = Color.LightGreen
            Case "80M"
                Btn80m.BackColor = Color.LightGreen
            Case "40M"
                btn40m.BackColor = Color.LightGreen
            Case "30M"
                Btn30m.BackColor = Color.LightGreen
            Case "20M"
                btn20m.BackColor = Color.LightGreen
            Case "17M"
                Btn17m.BackColor = Color.LightGreen
            Case "15M"
                Btn15m.BackColor = Color.LightGreen
            Case "12M"
                Btn12m.BackColor = Color.LightGreen
            Case "10M"
                Btn10m.BackColor = Color.LightGreen
            Case "6M"
                Btn6m.BackColor = Color.LightGreen
            Case "2M"
                Btn2m.BackColor = Color.LightGreen
            Case "70CM"
                Btnuhf.BackColor = Color.LightGreen
        End Select

    End Sub
    ''' <summary>
    ''' Each band button's Tag holds its index from 1 to 12, in the same order as SetBandButtons'
    ''' Btn array. A left click tunes the active rig to the stored frequency, and a right click
    ''' stores a new one. If the sender is not a Button, BNr stays 0.
    ''' </summary>
    Private Sub BtnBand_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Btnuhf.MouseDown, Btn10m.MouseDown, Btn17m.MouseDown, btn40m.MouseDown, Btn2m.MouseDown, Btn6m.MouseDown, Btn12m.MouseDown, Btn15m.MouseDown, btn20m.MouseDown, Btn30m.MouseDown, Btn80m.MouseDown, btn160m.MouseDown
        Dim Band As Button
        Dim BNr As Integer
        If TypeOf sender Is Button Then
            Band = CType(sender, Button)
            BNr = Band.Tag
        End If
        ' The stored frequencies are reloaded on every click, so a value saved by an earlier right
        ' click is picked up at once.
        SetBandButtons()
        Select Case e.Button
            Case MouseButtons.Left
                If Not BandButtons(BNr) = "Not Set" Then
                    Dim Sfrequence As Integer
                    ' Only text that parses as an Integer tunes the rig; for example, "14250000"
                    ' passes 14250000 to SetSimplexMode, while "Not Set" or non-numeric text does
                    ' nothing.
                    If Integer.TryParse(BandButtons(BNr), Sfrequence) Then
                        Select Case ActiveRadioNr
                            Case 1
                                Rig1.SetSimplexMode(Sfrequence)
                            Case 2
                                Rig2.SetSimplexMode(Sfrequence)
                        End Select
                    End If
                End If
            Case MouseButtons.Right
                Dim SFrequency As String = InputBox("Please enter the frequency that this band will switch to. (ex.14250000)", "Enter Frequency.")
                ' Cancelling the prompt or entering nothing returns an empty string and leaves the
                ' saved value unchanged.
                If SFrequency = "" Then Exit Sub
                SaveSettings("BandButton" & BNr, SFrequency)
                SetBandButtons()
        End Select

    End Sub

    ''' <summary>
    ''' Rebuilds the index-to-button map and reloads each button's stored frequency from the
    ''' settings keys BandButton1 to BandButton12. The tooltip shows the frequency through
    ''' AdjustFreqOutput, or a hint to configure the button when none is stored.
    ''' </summary>
    Public Sub SetBandButtons()

        Btn(1) = btn160m
        Btn(2) = Btn80m
        Btn(3) = btn40m
        Btn(4) = Btn30m
        Btn(5) = btn20m
        Btn(6) = Btn17m
        Btn(7) = Btn15m
        Btn(8) = Btn12m
        Btn(9) = Btn10m
        Btn(10) = Btn6m
        Btn(11) = Btn2m
        Btn(12) = Btnuhf

        For i = 1 To 12
            BandButtons(i) = GetSettings("BandButton" & i, "Not Set")
            If Not BandButtons(i) = "Not Set" Then
                ToolTip.SetToolTip(Btn(i), AdjustFreqOutput(BandButtons(i)))
            Else
                ToolTip.SetToolTip(Btn(i), "Right Click to configure.")
            End If
        Next


    End Sub

    ''' <summary>
    ''' Makes rig 1 the active radio, highlights its panel and antenna label, copies its VFO into
    ''' the frequency box and saves the choice to settings.
    ''' </summary>
    Private Sub Rig1TopPanel_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Rig1TopPanel.MouseDown
        ActiveRadioNr = 1
        Rig1Base.BackColor = Color.LimeGreen
        Rig2Base.BackColor = SystemColors.ActiveCaption
        LBLaNTENNA.BackColor = Color.LimeGreen
        LblAntenna2.BackColor = SystemColors.ActiveCaption
        Select Case ActiveRadioNr
            Case 1
                TXTFreqID.Text = LblVFOARig1.Text

            Case 2
                TXTFreqID.Text = LblVFOARig2.Text

        End Select
        SaveSettings("ActiveRadioNr", ActiveRadioNr)
    End Sub

    ''' <summary>
    ''' Mirrors the rig 1 handler for rig 2, swapping the highlight colours and copying rig 2's VFO.
    ''' </summary>
    Private Sub Rig2TopPanel_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Rig2TopPanel.MouseDown
        ActiveRadioNr = 2
        Rig2Base.BackColor = Color.LimeGreen
        Rig1Base.BackColor = SystemColors.ActiveCaption
        LBLaNTENNA.BackColor = SystemColors.ActiveCaption
        LblAntenna2.BackColor = Color.LimeGreen
        Select Case ActiveRadioNr
            Case 1
                TXTFreqID.Text = LblVFOARig1.Text

            Case 2
                TXTFreqID.Text = LblVFOARig2.Text

        End Select
        SaveSettings("ActiveRadioNr", ActiveRadioNr)
    End Sub

End Class
