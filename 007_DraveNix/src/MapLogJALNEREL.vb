' Shows a world map in PictureBox1 on which each spot from mCol becomes a 5x5 Label marker.
' Markers are placed by an equirectangular mapping: x grows with longitude from -180 to 180, and y
' grows as latitude falls from 90 to -90. Timer1 drives the cycle: it ages out old spots, posts
' the rest to mapcoords or mapcoords1 through BeginInvoke, recomputes the subsolar point and
' forces a repaint, and PaintMap then draws the equator, meridian, home mark, gray line shade and
' sun onto the picture box. Resizing and each menu toggle go through CallTimer, which removes all
' markers and restarts Timer1 with a short interval so the map is rebuilt. Markers share the
' SpotMarker array and the SN counter, and display options, colours, window position and spot
' timeout persist through GetSettings and SaveSettings.
Imports System.ComponentModel
Imports System.Data.SqlTypes
Imports System.Drawing.Drawing2D

Public Class MapLogJALNEREL
    Dim lat As Double
    Dim lon As Double
    Dim latdx As Double
    Dim londx As Double
    Dim SSpotColor As Color
    Dim WSpotColor As Color
    ''' <summary>
    ''' Spot store that Timer1_Tick ages out with DeleteAllSpotsByMaxAge and refreshes when
    ''' WSJTJTDXConnected is false.
    ''' </summary>
    Public SMan = New SpotManager
    ''' <summary>
    ''' Marker labels in slots 0 to 500 (501 slots); SN is the next slot to fill and slots 0 to SN-1
    ''' are the live markers.
    ''' </summary>
    Dim SpotMarker(500) As Label
    ''' <summary>
    ''' SN wraps to 0 after slot 500 is used; SunLat and SunLon are the subsolar point in degrees,
    ''' set by PlotSunCoords and read by PaintMap.
    ''' </summary>
    Dim SN As Integer, SunLon, SunLat As Single
    Dim ShowSun, ShowMeridian, ShowEquator, ShowHome, ShowGrayLine, ShowSType, ShowWType As Boolean
    Public NumberofMapSpots As Short = 200
    ''' <summary>
    ''' Degrees per radian, 180 divided by pi.
    ''' </summary>
    Const RtoD As Double = 57.29577951308238
    ''' <summary>
    ''' Whole hours between UTC and local time, set once in Load and added to the local clock in
    ''' PlotSunCoords.
    ''' </summary>
    Dim tzOffset As Short
    Dim homeLatitude As Double
    Dim homeLongitude As Double
    ''' <summary>
    ''' Home position in picture box pixels, recomputed from homeLatitude and homeLongitude on every
    ''' ResizeEnd.
    ''' </summary>
    Dim homelatPlot As Double
    Dim homelongPlot As Double
    Dim IsFormLoaded As Boolean = False
    Dim FormIsClosing As Boolean = False
    Public CachedHandle As IntPtr = 0 ' Initialize the cached handle

    ' Reusable objects for drawing
    Dim SpotColor As Color
    Dim DuplicateColor As Color
    ''' <summary>
    ''' Drawing objects are created once and disposed in the Closing handler; shadePen is
    ''' translucent and 2 pixels wide so gray line columns drawn every other pixel leave no gaps.
    ''' </summary>
    Dim shadePen As New Pen(Color.FromArgb(90, 23, 56, 78), 2)
    Dim terminatorpen As New Pen(Brushes.Black, 1)
    Dim sunpen As New Pen(Brushes.Yellow, 4)
    Dim sunBrush = New SolidBrush(Color.Yellow)
    Dim Homepen = New Pen(Brushes.Red, 1)
    ''' <summary>
    ''' PaintMap draws only while this is True and clears it on entry, so only repaints requested by
    ''' Timer1_Tick or ClearAllSpots_Click draw the overlay.
    ''' </summary>
    Dim IntentionalRefresh As Boolean = True
    ''' <summary>
    ''' Culture separators that Spotmarker_Click strips out of a spot frequency.
    ''' </summary>
    Public decimalSeparator As String = Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator
    Public thousandSeparator As String = Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberGroupSeparator
    'Spot Parsing Dictionary
    Public dict = New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
    'Spot Parsing Dictionary End
    Private Sub MapLogJALNEREL_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Top is read here, but RestoreWindowPosition below sets it again from the same setting.
        Me.Top = CInt(GetSettings("MapTop", 50))
        MaxSpotAge = Val(GetSettings("MaxSpotAge", "30"))
        Me.ShowSun = CBool(GetSettings("ShowSun", "True"))
        ShowSunToolStripMenuItem.Checked = Me.ShowSun
        Me.ShowMeridian = CBool(GetSettings("ShowMeridian", "False"))
        ShowMeridianToolStripMenuItem.Checked = Me.ShowMeridian
        Me.ShowEquator = CBool(GetSettings("ShowEquator", "False"))
        ShowEquatorToolStripMenuItem.Checked = Me.ShowEquator
        Me.ShowHome = CBool(GetSettings("ShowHome", "False"))
        ShowHomeToolStripMenuItem.Checked = Me.ShowHome
        Me.ShowSType = CBool(GetSettings("ShowSType", "True"))
        TelnetToolStripMenuItem.Checked = Me.ShowSType
        Me.ShowWType = CBool(GetSettings("ShowWType", "True"))
        WSJTXToolStripMenuItem.Checked = Me.ShowWType
        ' Colours are stored as Win32 colour integers and converted back with
        ' ColorTranslator.FromWin32.
        Me.SSpotColor = ColorTranslator.FromWin32(Val(GetSettings("SSpotColor", "65535")))
        Me.WSpotColor = ColorTranslator.FromWin32(Val(GetSettings("WSpotColor", "65535")))
        Me.DuplicateColor = ColorTranslator.FromWin32(Val(GetSettings("DuplicateColor", CStr(-8355712))))
        Me.ShowGrayLine = CBool(GetSettings("ShowGrayLine", "False"))
        ShowGrayLineToolStripMenuItem.Checked = Me.ShowGrayLine
        homeLatitude = MyLatitude ' Get values from form
        ' Longitudes are sign-flipped before plotting, here and for every spot in SpotsAdded, so
        ' the x formula always works on the flipped value.
        homeLongitude = MyLongitude * -1 ' Get values from form
        Dim gmtTime As DateTime = GMTNow() ' Get GMT time
        Dim localTime As DateTime = Now 'local time
        ' UTC minus local time, rounded to whole hours into tzOffset: 4 h 45 m gives 5 and 4 h 15
        ' m gives 4, while a minutes part of exactly 30 matches neither test and leaves tzOffset
        ' unchanged.
        Dim timeDiff As TimeSpan = gmtTime - localTime
        If timeDiff.Minutes > 30 Then tzOffset = CShort(timeDiff.Hours + 1)
        If timeDiff.Minutes < 30 Then tzOffset = CShort(timeDiff.Hours)
        RestoreWindowPosition()
        Call SManager.Initialize()
        Timer1.Enabled = True
        ClearTimer.Enabled = True
        ' Calling ResizeBegin then ResizeEnd by hand computes the sun and home positions for the
        ' current size and schedules the first Timer1 tick 150 ms later.
        MapLogJALNEREL_ResizeBegin(Me, New EventArgs)
        MapLogJALNEREL_ResizeEnd(Me, New EventArgs())
        ' Cleared again in the Closing handler.
        MapisLoaded = True
    End Sub
    Sub RestoreWindowPosition()
        ' These defaults apply until a position has been saved.
        Me.Top = CInt(Val(GetSettings("MapTop", 195)))
        Me.Left = CInt(Val(GetSettings("MapLeft", 105)))
        Me.Height = CInt(Val(GetSettings("MapHeight", 430)))
        Me.Width = CInt(Val(GetSettings("MapWidth", 514)))
    End Sub
    Sub SaveWindowPosition()
        ' Skipped while hidden or minimized so those states never overwrite the saved layout; Top
        ' and Left are saved only when positive.
        If Not Me.Visible Then Exit Sub
        If Me.WindowState = FormWindowState.Minimized Then Exit Sub
        If Me.Top > 0 Then SaveSettings("MapTop", CStr(Me.Top))
        If Me.Left > 0 Then SaveSettings("MapLeft", CStr(Me.Left))
        SaveSettings("MapHeight", CStr(Me.Height))
        SaveSettings("MapWidth", CStr(Me.Width))

    End Sub
    Private Sub MapLogJALNEREL_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing
        ' Dispose of any objects at FormClosing event
        shadePen.Dispose()
        terminatorpen.Dispose()
        sunpen.Dispose()
        sunBrush.Dispose()
        Homepen.Dispose()
        ' The position is saved here, before Closed disposes the form.
        MapisLoaded = False
        SaveWindowPosition()
    End Sub
    Public Sub SpotsAdded()
        Dim TempCount As Integer = 0
        ' State 0 is ConnectionState.Closed, so the connection is opened only when it is closed.
        If Mapiscconnection.State = 0 Then Mapiscconnection.Open()
        If DebugEnabled Then DebugLog("Map.Telnet SpotsAdded ", CStr(mCol.Count))
        ' DoEvents lets pending messages run; Timer1_Tick disables Timer1 first, so a tick cannot
        ' re-enter this method through it.
        Application.DoEvents()
        DoWhileSuspendLayout(Me, New Action(
                 Sub()
                     ' Exit Sub inside these lambdas only leaves the lambda: here it ends the
                     ' pass, and inside the ForEach body it skips just the current spot, like a
                     ' continue.
                     If mCol.Count = 0 Then Exit Sub ' If there are no spots to post then exit
                     mCol.ForEach(New Action(Of Spot)(
                    Sub(ps As Spot)
                        Dim CallsignStr As String = ""
                        Dim SpotDesc As String = ""
                        Dim RadioMode As String = ""
                        Dim Latitude As Double = 0
                        Dim Longitude As Double = 0
                        ' Only types S and W are placed; a spot of any other type gets no marker.
                        Select Case ps.Type
                            Case "S" 'Telnet Spots
                                If Not ShowSType Then Exit Sub
                                Latitude = ps.Latitude
                                Longitude = -ps.Longitude
                                CallsignStr = ps.CallSign
                                SpotDesc = ps.Freq & vbCrLf & ps.Comment
                                RadioMode = ps.RadioMode
                                Dim Sc As Color = SetSpotColor(ps)
                                Dim do_mapcoords As New mapcoordDelegate(AddressOf mapcoords)
                                ' BeginInvoke queues mapcoords on the form's thread, so markers
                                ' are created after this pass returns, in the order the spots were
                                ' queued.
                                Me.BeginInvoke(do_mapcoords, Latitude, Longitude, CallsignStr, SpotDesc, RadioMode, Sc)

                            Case "W"
                                If Not ShowWType Then Exit Sub
                                Latitude = ps.Latitude
                                Longitude = -ps.Longitude
                                CallsignStr = ps.CallSign
                                ' The W description packs frequency, audio offset, mode, comment
                                ' and country into three lines; its first line holds a dash, which
                                ' Spotmarker_Click uses to tell W markers from S markers.
                                SpotDesc = ps.Freq & " - " & ps.AudioFreq & "Hz" _
                                         & vbCrLf & ps.Mode & " -" & ps.Comment _
                                         & vbCrLf & ps.CountryName
                                Dim Sc As Color = SetSpotColor(ps)
                                Dim DataStr = ps.DataStr
                                Dim do_mapcoords1 As New mapcoord1Delegate(AddressOf mapcoords1)
                                ' DataStr travels to mapcoords1, which stores it in the marker Tag
                                ' so a click can send it back.
                                Me.BeginInvoke(do_mapcoords1, Latitude, Longitude, CallsignStr, SpotDesc, Sc, DataStr)

                        End Select
                    End Sub))
                 End Sub))
        If DebugEnabled Then DebugLog("Adding Spots to Map Begin", "")
        Application.DoEvents()
    End Sub
    ''' <summary>
    ''' Reads or sets ToolTip1's text for any control, the same tooltip the markers use.
    ''' </summary>
    Public Property ToolTipText(ByVal c As Control) As String
        Get
            Return ToolTip1.GetToolTip(c)
        End Get
        Set(ByVal value As String)
            ToolTip1.SetToolTip(c, value)
        End Set
    End Property
    ''' <summary>
    ''' Delegate signatures match mapcoords and mapcoords1 so BeginInvoke can carry their arguments.
    ''' </summary>
    Private Delegate Sub mapcoordDelegate(ByVal latitude As Double,
                                   ByVal longitude As Double,
                                   ByVal Callsign As String,
                                   ByVal spotdesc As String,
                                   ByVal radiomode As String,
                                   ByVal Sc As Color)
    ''' <summary>
    ''' Places one S spot as a marker in slot SN. The spot is dropped when its coordinate text is
    ''' found inside the Tag of any live marker, so two spots at one position share the first marker
    ''' and its tooltip. Pixel example: a 720 by 360 picture box with latitude 40 and plotted
    ''' longitude -75 gives y = 2 x (90 - 40) = 100 and x = 2 x (180 - 75) = 210, and the label's
    ''' corner goes at (209, 99).
    ''' </summary>
    Public Sub mapcoords(ByVal latitude As Double,
                         ByVal longitude As Double,
                         ByVal CallsignStr As String,
                         ByVal SpotDesc As String,
                         ByVal RadioMode As String,
                         ByVal Sc As Color)
        Dim s As String
        ' Str puts a leading space before non-negative numbers and always uses a period, so this
        ' text matches the start of the Tag built below.
        s = Str(latitude) & "," & Str(longitude)
        If Not SN = 0 Then
            For i As Integer = 0 To SN - 1
                If InStr(SpotMarker(i).Tag, s) > 0 Then Exit Sub
            Next
        End If
        Dim ynew As Double = PictureBox1.Height / 180 * (90 - latitude)
        Dim xnew As Double = PictureBox1.Width / 360 * (180 + longitude)
        ' A slot's label is reused while it exists; a new label is added to PictureBox1.Controls
        ' only when the slot is empty.
        If SpotMarker(SN) Is Nothing Then
            SpotMarker(SN) = New Label
            PictureBox1.Controls.Add(SpotMarker(SN))
        End If
        With SpotMarker(SN)
            AddHandler SpotMarker(SN).Click, AddressOf Spotmarker_Click 'addhandler for click on spotmarker
            .AutoSize = False
            ' Tag holds latitude, longitude and slot index; Name holds the text that
            ' Spotmarker_Click splits at its first dash.
            .Tag = Str(latitude) & "," & Str(longitude) & "," & CStr(SN)
            .Name = CallsignStr & " - " & SpotDesc & " - " & RadioMode
            .Visible = True
            .Size = New Size(5, 5)
            .Location = New Point(CLng(xnew) - 1, CLng(ynew) - 1)
            .BackColor = Sc
            Me.ToolTip1.SetToolTip(SpotMarker(SN), .Name)
            ' Balloon style applies to every tooltip ToolTip1 shows.
            Me.ToolTip1.IsBalloon = True
        End With
        SN += 1
        ' After slot 500 is filled SN returns to 0, so later spots overwrite the oldest labels and
        ' the duplicate check covers only slots below the new SN.
        If SN > 500 Then SN = 0
    End Sub
    Private Delegate Sub mapcoord1Delegate(ByVal latitude As Double,
                                   ByVal longitude As Double,
                                   ByVal Callsign As String,
                                   ByVal spotdesc As String,
                                   ByVal Sc As Color,
                                   ByVal DataStr As String)
    ''' <summary>
    ''' Same placement as mapcoords for W spots, with DataStr added as a fourth Tag field and errors
    ''' logged instead of raised.
    ''' </summary>
    Public Sub mapcoords1(ByVal latitude As Double,
                         ByVal longitude As Double,
                         ByVal CallsignStr As String,
                         ByVal SpotDesc As String,
                         ByVal Sc As Color,
                         ByVal DataStr As String)
        Try
            Dim s As String
            s = Str(latitude) & "," & Str(longitude)
            If SN <> 0 Then
                For i As Integer = 0 To SN - 1
                    If InStr(SpotMarker(i).Tag, s) > 0 Then Exit Sub
                Next
            End If
            Dim ynew As Double = PictureBox1.Height / 180 * (90 - latitude)
            Dim xnew As Double = PictureBox1.Width / 360 * (180 + longitude)
            If SpotMarker(SN) Is Nothing Then
                SpotMarker(SN) = New Label
                PictureBox1.Controls.Add(SpotMarker(SN))
            End If
            With SpotMarker(SN)
                AddHandler SpotMarker(SN).Click, AddressOf Spotmarker_Click 'addhandler for click on spotmarker
                .AutoSize = False
                ' The fourth field is what Spotmarker_Click sends to WSJTCode; because the click
                ' handler splits with a limit of 4, commas inside DataStr stay in that field.
                .Tag = Str(latitude) & "," & Str(longitude) & "," & CStr(SN) & "," & DataStr
                .Name = CallsignStr & " - " & SpotDesc
                .Visible = True
                .Size = New Size(5, 5)
                .Location = New Point(CLng(xnew) - 1, CLng(ynew) - 1)
                .BackColor = Sc
                Me.ToolTip1.SetToolTip(SpotMarker(SN), .Name)
                Me.ToolTip1.IsBalloon = True
            End With

            SN += 1
            If SN > 500 Then SN = 0
        Catch ex As Exception
            DebugLog("Mapcoords1 Error", ex.Message & vbCrLf & ex.StackTrace)
        End Try

    End Sub
    ''' <summary>
    ''' Moves live markers to the pixel position for the current picture box size, using the
    ''' coordinates read back from each Tag with Val. A marker is moved only when its Tag splits
    ''' into exactly two fields.
    ''' </summary>
    Private Sub PlotSpots()
        Dim strings() As String
        If SN = 0 Then Exit Sub
        For i As Integer = 0 To SN - 1
            strings = Split(SpotMarker(i).Tag, ",", 4, vbTextCompare)
            If UBound(strings) = 1 Then
                Dim lat As Double = Val(strings(0))
                Dim lon As Double = Val(strings(1))
                Dim yn As Double = PictureBox1.Height / 180 * (90 - lat)
                Dim xn As Double = PictureBox1.Width / 360 * (180 + lon)
                SpotMarker(i).Location = New Point(CLng(xn) - 1, CLng(yn) - 1)
                SpotMarker(i).Visible = True
            End If
        Next
    End Sub
    ''' <summary>
    ''' Works from the clicked label's Name and Tag. For an S marker, the line after the callsign is
    ''' a bare frequency, which is turned into a digit string and passed with the mode to
    ''' NewLogSQLite.ProcessFrequency. For a W marker that line holds a dash, so control falls
    ''' through and the Tag's fourth field goes to WSJTCode.
    ''' </summary>
    Private Sub Spotmarker_Click(sender As Object, e As EventArgs)
        Dim c As String = ""
        Dim cs() As String
        Dim c1 As String
        Dim cf() As String
        Dim Freq As String = ""
        Dim str1 As String
        Dim str2() As String
        Dim fr As String
        Dim fr1() As String
        Dim FreqStr As String
        Dim FreqTrim As String
        Dim n As Integer
        Dim s1 As String = ""

        Dim l As Label = CType(sender, Label)
        ' Split at the first dash only: cs(0) is the callsign with its trailing space, and cs(1)
        ' is the rest of the description.
        cs = Split(l.Name, "-", 2, vbTextCompare)
        cf = Split(CStr(l.Tag), ",", 4, vbTextCompare)
        ' Only a four-field Tag, as written by mapcoords1, yields the data sent at the end.
        If UBound(cf) = 3 Then
            n = CInt(Val(cf(2)))
            c = cf(3)
        End If
        If UBound(cs) = 1 Then
            c1 = cs(0)
            ' The callsign goes into the log form even when neither later step runs.
            NewLogSQLite.txtOPCALL.Text = c1
            str1 = cs(1) 'Extract Freq & Band from Cluster Spot
            str2 = Split(str1, vbCrLf)
            If InStr(str2(0), "-") = 0 Then
                fr = str2(0)
                FreqStr = fr
                ' With a period as decimal separator, ' 14074.5' becomes ' 140745' plus '00',
                ' giving 14074500 after trimming. ' 14074' has no separator and gets '000', giving
                ' 14074000.
                If InStr(FreqStr, decimalSeparator) > 0 Or InStr(FreqStr, thousandSeparator) > 0 Then
                    FreqStr = Replace(FreqStr, thousandSeparator, "")
                    FreqStr = Replace(FreqStr, decimalSeparator, "")
                    FreqStr &= "00"
                Else
                    FreqStr = Replace(FreqStr, thousandSeparator, "")
                    FreqStr = Replace(FreqStr, decimalSeparator, "")
                    FreqStr &= "000"
                End If
                FreqTrim = Trim(FreqStr)
                ' The second line is the comment, ' - ', and the radio mode; Freq is the text
                ' between its first and second dash, trimmed.
                fr1 = Split(str2(1), "-")
                Freq = Trim(fr1(1))
                NewLogSQLite.ProcessFrequency(FreqTrim, Freq)
                ' Leaving here means an S marker never reaches the WSJTCode step.
                Exit Sub
            End If
        End If

        If c <> "" Then
            WSJTCode.SendMessage4toWSJT(c)
        End If
    End Sub
    ''' <summary>
    ''' Stops Timer1 and recomputes the sun, markers and home pixel position for the new size;
    ''' CallTimer then clears all markers and ticks Timer1 after 150 ms to post them again.
    ''' </summary>
    Private Sub MapLogJALNEREL_ResizeEnd(sender As Object, e As EventArgs) Handles MyBase.ResizeEnd
        Timer1.Stop()
        PlotSunCoords()
        PlotSpots()
        homelatPlot = PictureBox1.Height / 180 * (90 - homeLatitude)
        homelongPlot = PictureBox1.Width / 360 * (180 + homeLongitude)
        CallTimer(150)
    End Sub
    ''' <summary>
    ''' Approximates the subsolar point from the UTC date and the local clock. meanAnomaly uses a
    ''' zero-based month, so June 21 gives 0.0172 x (10 + 152 + 21) = 3.148; its cosine is about -1,
    ''' giving a declination near 0.409 rad, or 23.4 degrees north. SunLon works out to -15 degrees
    ''' per hour of gmt minus Rightascension, so gmt 18 with Rightascension 12 puts the sun at -90.
    ''' </summary>
    Sub PlotSunCoords() 'Find the subsolar latitude and longitude
        Dim meanAnomaly As Object, declination As Object, day, month As UInteger, gmt As Object, Rightascension As Object, time As String
        time = TimeString
        month = CUInt(Date.UtcNow.Month - 1)
        day = CUInt(Date.UtcNow.Day)
        ' Val stops at the first colon, so '14:30:00' gives hour 14, and Mid from position 4 gives
        ' minute 30. Seconds are ignored, and the sum is wrapped into 0 to 24 below.
        gmt = Val(time) + tzOffset + Val(Mid(time, 4)) / 60
        If (gmt) > 24 Then gmt = gmt - 24
        If (gmt) < 0 Then gmt = gmt + 24
        meanAnomaly = 0.0172 * (10 + 30.4 * month + day)
        declination = -0.409 * Math.Cos(meanAnomaly)
        Rightascension = 12 + 0.13 * Math.Sin(meanAnomaly) + 0.156 * Math.Sin(2 * meanAnomaly)
        SunLat = CSng(declination * RtoD)
        SunLon = CSng((-6.28318530717958 * (gmt - Rightascension) / 24) * RtoD)
    End Sub
    ''' <summary>
    ''' Timer1 is disabled during the tick because SpotsAdded calls DoEvents, and the interval goes
    ''' back to 10 seconds after any short interval set by CallTimer.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Timer1.Enabled = False
        Timer1.Interval = 10000
        SMan.DeleteAllSpotsByMaxAge()
        If Not WSJTJTDXConnected Then SMan.refresh()
        SpotsAdded()
        PlotSunCoords()
        'Draw the overlay
        IntentionalRefresh = True
        ' IntentionalRefresh is set first so the Paint event this Refresh raises draws the
        ' overlay.
        PictureBox1.Refresh()
        Timer1.Enabled = True
    End Sub
    ''' <summary>
    ''' Draws the overlay with the Graphics of a PictureBox1 Paint event. The static Working flag
    ''' stops a second paint, raised by DoEvents in the gray line loop, from drawing over the first.
    ''' centerLon is SunLon negated, so the sun is drawn at centerX plus SunLon times the pixels per
    ''' degree.
    ''' </summary>
    Private Sub PaintMap(g As Graphics)
        Dim pxPerDegreeLon As Double
        Dim pxPerDegreeLat As Double
        Dim centerLat As Double
        Dim centerLon As Single
        Dim PlotSunLon As Double
        Dim latRadians As Double
        Dim longRadians As Double
        Static Working As Boolean
        ' Radians per degree: multiplying degrees by it gives radians.
        Dim latSlope As Double = 0.017453292519943295
        Dim centerY As Integer = CInt(PictureBox1.Height / 2)
        Dim centerX As Integer = CInt(PictureBox1.Width / 2)
        Dim x As Integer
        Dim startLon As Double
        Dim startY As Integer
        Dim endY As Integer
        Dim SeqCount As Integer
        Dim sw As New Stopwatch

        Try
            If Not IntentionalRefresh Then Exit Sub
            IntentionalRefresh = False
            If FormIsClosing Then Exit Sub
            If Working Then Exit Sub
            Working = True
            sw.Start()

            DoWhileSuspendLayout(Me, New Action(Sub()
                                                    pxPerDegreeLon = PictureBox1.Width / 360
                                                    pxPerDegreeLat = PictureBox1.Height / 180
                                                    centerLat = SunLat
                                                    ' A SunLon of exactly 0 leaves centerLon at its
                                                    ' initial 0.
                                                    If SunLon < 0 Then
                                                        centerLon = Math.Abs(SunLon)
                                                    End If
                                                    If SunLon > 0 Then
                                                        centerLon = SunLon * -1
                                                    End If
                                                    PlotSunLon = centerLon
                                                    If ShowEquator Then
                                                        ' draw the equator
                                                        g.DrawLine(terminatorpen, 0, centerY, PictureBox1.Width, centerY)
                                                    End If
                                                    If ShowMeridian Then
                                                        ' draw the 0/180th degree meridian
                                                        g.DrawLine(terminatorpen, centerX, 0, centerX, CInt(centerY * 2))
                                                    End If

                                                    If ShowHome Then
                                                        g.DrawEllipse(Homepen, CInt(homelongPlot) - 1, CInt(homelatPlot) - 1, 4, 4)
                                                    End If

                                                    ' draw the gray line shadow
                                                    If ShowGrayLine Then
                                                        ' Each column's terminator latitude is
                                                        ' atan(-cos(dLon) / tan(SunLat)), where dLon is that
                                                        ' column's longitude minus the sun's. With SunLat
                                                        ' 23.4, the column under the sun gives atan(-1 /
                                                        ' 0.433), about -66.6 degrees, and a column 90
                                                        ' degrees away gives 0, the equator.
                                                        SeqCount = 0
                                                        For x = -centerX + 1 To centerX
                                                            If FormIsClosing Then  '<<--------------This line prevents an applicaton access violation when closing the app.
                                                                Exit Sub           '
                                                            End If                 '
                                                            ' x / pxPerDegreeLon is the column's longitude, and
                                                            ' adding PlotSunLon (SunLon negated) gives its
                                                            ' offset from the subsolar meridian.
                                                            startLon = x / pxPerDegreeLon + PlotSunLon
                                                            latRadians = -Math.Cos(startLon * latSlope) / Math.Tan(centerLat * latSlope)
                                                            longRadians = Math.Atan(latRadians) / latSlope ' convert to degrees
                                                            startY = CInt(centerY - Math.Round(longRadians * pxPerDegreeLat))
                                                            startLon = startLon + 1 / pxPerDegreeLon
                                                            latRadians = -Math.Cos(startLon * latSlope) / Math.Tan(centerLat * latSlope)
                                                            longRadians = Math.Atan(latRadians) / latSlope
                                                            endY = CInt(centerY - Math.Round(longRadians * pxPerDegreeLat))
                                                            SeqCount += 1
                                                            ' DoEvents every 100 columns keeps the window
                                                            ' responsive during the loop.
                                                            If SeqCount Mod 100 = 0 Then Application.DoEvents()
                                                            ' With the sun north of the equator the shade runs
                                                            ' from the curve to the bottom edge; otherwise it
                                                            ' runs to the top edge.
                                                            If centerLat > 0 Then
                                                                g.DrawLine(shadePen, centerX + x, startY, centerX + x, PictureBox1.Height)
                                                            Else
                                                                g.DrawLine(shadePen, centerX + x, startY, centerX + x, 0)
                                                            End If
                                                            ' Together with the For step this advances x by 2,
                                                            ' so every other column is drawn and the 2-pixel
                                                            ' shadePen covers the column skipped.
                                                            x += 1
                                                        Next
                                                    End If
                                                    If ShowSun Then
                                                        ' draw the subsolar point
                                                        g.DrawEllipse(sunpen, CInt(centerX - Math.Round(PlotSunLon * pxPerDegreeLon) - 5), CInt(centerY - Math.Round(centerLat * pxPerDegreeLat) - 5), 10, 10)
                                                        g.FillEllipse(sunBrush, CInt(centerX - Math.Round(PlotSunLon * pxPerDegreeLon) - 5), CInt(centerY - Math.Round(centerLat * pxPerDegreeLat) - 5), 10, 10)
                                                    End If
                                                    Working = False
                                                End Sub))
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Every caller gets its markers cleared here. Timer1 then ticks after the given number of
    ''' milliseconds, reposts spots and repaints, and then returns to the 10-second interval.
    ''' </summary>
    Private Sub CallTimer(ByVal interval As Integer)
        ClearAllSpots_Click(Me, New EventArgs)
        Timer1.Stop()
        Timer1.Interval = interval
        Timer1.Start()
    End Sub
    Private Sub PictureBox1_Paint(sender As Object, e As PaintEventArgs) Handles PictureBox1.Paint
        PaintMap(e.Graphics)
    End Sub
    ''' <summary>
    ''' Fires repeatedly while sizing; each call clears the markers and pushes the next tick 50 ms
    ''' further out.
    ''' </summary>
    Private Sub MapLogJALNEREL_Resize(sender As Object, e As EventArgs) Handles MyBase.Resize
        CallTimer(50)
    End Sub
    ''' <summary>
    ''' Picks a marker colour from callsign, mode and frequency instead of a Spot: IsDuplicate
    ''' decides the duplicate colour, otherwise the type picks SSpotColor or WSpotColor. A type
    ''' other than S or W returns whatever SpotColor last held.
    ''' </summary>
    Private Function SetSpotColor1(callsgn As String, ModeStr As String, freq As String, Type As String) As Color
        If IsDuplicate(callsgn, ModeStr, freq) Then
            SpotColor = DuplicateColor
            Return SpotColor
        End If
        Select Case Type
            Case "S"
                SpotColor = Me.SSpotColor
            Case "W"
                SpotColor = Me.WSpotColor
        End Select
        Return SpotColor
    End Function
    ''' <summary>
    ''' Same choice as SetSpotColor1, with the spot's own IsDupe flag deciding duplicates; SpotColor
    ''' keeps the result, and the colour dialogs open on it.
    ''' </summary>
    Private Function SetSpotColor(ByRef ps As Spot) As Color ' for passing the spot object
        If ps.IsDupe Then
            SpotColor = DuplicateColor
            Return SpotColor
        End If
        Select Case ps.Type
            Case "S"
                SpotColor = Me.SSpotColor
            Case "W"
                SpotColor = Me.WSpotColor
        End Select
        Return SpotColor
    End Function
    ''' <summary>
    ''' Each display toggle flips its check mark and flag, saves the new value and calls
    ''' CallTimer(20), so the map is cleared and redrawn within 20 ms.
    ''' </summary>
    Private Sub ShowSunToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ShowSunToolStripMenuItem.Click
        If ShowSunToolStripMenuItem.Checked Then
            ShowSunToolStripMenuItem.Checked = False
            Me.ShowSun = False
        Else
            ShowSunToolStripMenuItem.Checked = True
            Me.ShowSun = True
        End If
        SaveSettings("ShowSun", CStr(Me.ShowSun))
        CallTimer(20)
    End Sub
    Private Sub ShowEquatorToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ShowEquatorToolStripMenuItem.Click
        If ShowEquatorToolStripMenuItem.Checked Then
            ShowEquatorToolStripMenuItem.Checked = False
            Me.ShowEquator = False
        Else
            ShowEquatorToolStripMenuItem.Checked = True
            Me.ShowEquator = True
        End If
        SaveSettings("ShowEquator", CStr(Me.ShowEquator))
        CallTimer(20)
    End Sub
    Private Sub ShowMeridianToolStripMenuItem_Click1(sender As Object, e As EventArgs) Handles ShowMeridianToolStripMenuItem.Click
        If ShowMeridianToolStripMenuItem.Checked Then
            ShowMeridianToolStripMenuItem.Checked = False
            Me.ShowMeridian = False
        Else
            ShowMeridianToolStripMenuItem.Checked = True
            Me.ShowMeridian = True
        End If
        SaveSettings("ShowMeridian", CStr(Me.ShowMeridian))
        CallTimer(20)
    End Sub
    Private Sub ShowHomeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ShowHomeToolStripMenuItem.Click
        If ShowHomeToolStripMenuItem.Checked Then
            ShowHomeToolStripMenuItem.Checked = False
            Me.ShowHome = False
        Else
            ShowHomeToolStripMenuItem.Checked = True
            Me.ShowHome = True
        End If
        SaveSettings("ShowHome", CStr(Me.ShowHome))
        CallTimer(20)
    End Sub
    Private Sub ShowGrayLineToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ShowGrayLineToolStripMenuItem.Click
        If ShowGrayLineToolStripMenuItem.Checked Then
            ShowGrayLineToolStripMenuItem.Checked = False
            Me.ShowGrayLine = False
        Else
            ShowGrayLineToolStripMenuItem.Checked = True
            Me.ShowGrayLine = True
        End If
        SaveSettings("ShowGrayLine", CStr(Me.ShowGrayLine))
        CallTimer(20)
    End Sub
    ''' <summary>
    ''' The dialog opens on the last colour SetSpotColor handed out, not on SSpotColor; the setting
    ''' is written even on Cancel, with the unchanged value. Placed markers keep their old colour
    ''' until they are cleared and recreated.
    ''' </summary>
    Private Sub SSpotColors_Click(sender As Object, e As EventArgs) Handles TelnetSpotColorToolStripMenuItem.Click
        ColorDialog1.Color = SpotColor
        If ColorDialog1.ShowDialog = DialogResult.OK Then
            Me.SSpotColor = ColorDialog1.Color
        End If
        SaveSettings("SSpotColor", CStr(ColorTranslator.ToWin32(Me.SSpotColor)))
    End Sub
    Private Sub WSpotColors_Click(sender As Object, e As EventArgs) Handles WSJTXSpotColorToolStripMenuItem.Click
        ColorDialog1.Color = SpotColor
        If ColorDialog1.ShowDialog = DialogResult.OK Then
            Me.WSpotColor = ColorDialog1.Color
        End If
        SaveSettings("WSpotColor", CStr(ColorTranslator.ToWin32(Me.WSpotColor)))
    End Sub
    ''' <summary>
    ''' Disposes markers from SN-1 down to 0. Disposing a child removes it from
    ''' PictureBox1.Controls, so working downward keeps lower indices in place. It expects
    ''' Controls(i) to be the label in SpotMarker(i), as when markers are the picture box's only
    ''' children and were added in slot order.
    ''' </summary>
    Private Sub ClearAllSpots_Click(sender As Object, e As EventArgs) Handles ClearMapToolStripMenuItem.Click
        DoWhileSuspendLayout(Me, New Action(Sub()
                                                Dim i As Short
                                                For i = CShort(SN - 1) To 0 Step -1
                                                    SpotMarker(i).Visible = False
                                                    SpotMarker(i) = Nothing
                                                    PictureBox1.Controls(i).Dispose()
                                                Next
                                                ' Emptied slots make the next mapcoords call create
                                                ' fresh labels, and IntentionalRefresh lets the next
                                                ' paint redraw the overlay.
                                                SN = 0
                                                IntentionalRefresh = True
                                            End Sub))
    End Sub
    ''' <summary>
    ''' Markers are only hidden during a drag; ResizeEnd and the tick that follows rebuild them.
    ''' </summary>
    Private Sub MapLogJALNEREL_ResizeBegin(sender As Object, e As EventArgs) Handles MyBase.ResizeBegin
        Dim i As Integer
        For i = SN - 1 To 0 Step -1 'clear spotmarker array on resize
            SpotMarker(i).Visible = False
        Next
    End Sub
    ''' <summary>
    ''' Already placed markers go with the clear in CallTimer, and only spots of the shown types
    ''' come back on the next tick.
    ''' </summary>
    Private Sub WSJTXToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles WSJTXToolStripMenuItem.Click
        If WSJTXToolStripMenuItem.Checked Then
            WSJTXToolStripMenuItem.Checked = False
            ShowWType = False
        Else
            WSJTXToolStripMenuItem.Checked = True
            ShowWType = True
        End If
        SaveSettings("ShowWType", CStr(ShowWType))
        CallTimer(20)
    End Sub
    Private Sub TelnetToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TelnetToolStripMenuItem.Click
        If TelnetToolStripMenuItem.Checked Then
            TelnetToolStripMenuItem.Checked = False
            ShowSType = False
        Else
            TelnetToolStripMenuItem.Checked = True
            ShowSType = True
        End If
        SaveSettings("ShowSType", CStr(ShowSType))
        CallTimer(20)
    End Sub
    ''' <summary>
    ''' The current value is shown as the dialog title, and an empty answer, which Cancel also
    ''' returns, keeps the setting. The answer is saved as typed; MaxSpotAge itself is not changed
    ''' here and is read again from settings in Load.
    ''' </summary>
    Private Sub SpotTimeoutToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SpotTimeoutToolStripMenuItem.Click
        Dim response As String
        MaxSpotAge = Val(GetSettings("MaxSpotAge", "30"))
        response = InputBox("Enter Spot Timeout in Minutes.", CStr(MaxSpotAge) & " Minutes.")
        If response = "" Then Exit Sub
        SaveSettings("MaxSpotAge", response)
    End Sub

    ''' <summary>
    ''' Brings the map window to the front when the pointer enters the form or the picture box.
    ''' </summary>
    Private Sub MapLogJALNEREL_MouseEnter(sender As Object, e As EventArgs) Handles Me.MouseEnter
        SetForegroundWindow(CInt(Me.Handle))
    End Sub

    Private Sub PictureBox1_MouseEnter(sender As Object, e As EventArgs) Handles PictureBox1.MouseEnter
        SetForegroundWindow(CInt(Me.Handle))
    End Sub

    Private Sub DupeColorToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DupeColorToolStripMenuItem.Click
        ColorDialog1.Color = DuplicateColor
        If ColorDialog1.ShowDialog = DialogResult.OK Then
            Me.DuplicateColor = ColorDialog1.Color
        End If
        SaveSettings("DuplicateColor", CStr(ColorTranslator.ToWin32(Me.DuplicateColor)))
    End Sub
    ''' <summary>
    ''' Each ClearTimer tick removes all markers; the next Timer1 tick posts the current spots
    ''' again.
    ''' </summary>
    Private Sub ClearTimer_Tick(sender As Object, e As EventArgs) Handles ClearTimer.Tick
        ClearAllSpots_Click(Me, New EventArgs)
    End Sub

    ''' <summary>
    ''' Closing has already disposed the drawing objects and saved the position; this releases the
    ''' form itself.
    ''' </summary>
    Private Sub MapLogJALNEREL_Closed(sender As Object, e As EventArgs) Handles MyBase.Closed
        Dispose()
    End Sub
End Class
