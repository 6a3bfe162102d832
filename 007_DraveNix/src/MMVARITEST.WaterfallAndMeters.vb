' Drives the receive side of the form: the spectrum or waterfall display, its frequency scale, the
' per-channel level meters, a round-robin channel retuner, the robot log's ADIF export, and
' picking callsigns out of the receive text. Timer_SigLvel_Tick samples each channel's level and
' frequency from pskcoreLib into SigArray and FreqArray. Timer1_Tick reads those arrays to retune
' one channel per tick, and the meter Paint handler draws from SigArray. wftimer_Tick repaints the
' scale and the waterfall from clsGlobal.FFTData, and these timer paths do nothing once
' PerformExitFunctions clears appenabled. rtfText_MouseMove stores the hovered word in Txt, and
' rtfText_MouseUp later reads it.
Option Explicit On

Imports NDde
Imports System.Timers
Imports System.IO
Imports AxMMVARILib.AxMMControl
Imports System.Runtime.InteropServices
Imports Microsoft.Win32
Imports VB = Microsoft.VisualBasic
Imports System.Data.OleDb
Imports System.Globalization.CultureInfo
Imports DraveNix.GlobalStuff


Partial Public Class MMVARITEST
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Draws a 50-pixel round scope with eight yellow spokes from its centre, one per consecutive
    ''' pair of the 16 values from fnGetVectorData. Each pair is an x and a y component scaled so
    ''' that 1000 reaches the 25-pixel radius; a pair of (1000, 0) ends at (49, 24).
    ''' </summary>
    Private Sub PictureBox1_Paint(sender As System.Object, e As System.Windows.Forms.PaintEventArgs) Handles PictureBox1.Paint
        Dim data(15) As Integer
        pskcoreLib.fnGetVectorData(data(0), 0)
        e.Graphics.FillEllipse(Brushes.Black, 2, 2, 48, 48)
        e.Graphics.DrawEllipse(Pens.Red, 1, 1, 49, 49)
        e.Graphics.DrawEllipse(Pens.Red, 2, 2, 48, 48)

        Dim x As Integer = 24
        Dim y As Integer = 24
        Dim x1 As Single = 0
        Dim y1 As Single = 0
        Dim r As Single = 25.0
        Dim i As Integer
        i = 0
        Do While i <= 15
            x1 = x + r * data(i) / 1000.0F
            ' The y component is subtracted because screen y grows downward. The highest i is 14,
            ' so i + 1 never goes past data(15).
            y1 = y - r * data(i + 1) / 1000.0F
            e.Graphics.DrawLine(Pens.Yellow, x, y, x1, y1)
            i += 2
        Loop
    End Sub
    Private Sub mnuOptionsHideWaterFall_Click(sender As Object, e As EventArgs) Handles mnuOptionsHideWaterFall.Click
        clsGlobal.MySettings.HideWaterfall = Not clsGlobal.MySettings.HideWaterfall
        mnuOptionsHideWaterFall.Checked = clsGlobal.MySettings.HideWaterfall
        ' Hiding pnlDisplay also stops the waterfall painting, because wftimer_Tick repaints only
        ' while this panel is visible.
        pnlDisplay.Visible = Not clsGlobal.MySettings.HideWaterfall
        If clsGlobal.MySettings.HideWaterfall Then
            mnuOptionsHideWaterFall.Text = "Show Waterfall"
        Else
            mnuOptionsHideWaterFall.Text = "Hide Waterfall"
        End If
    End Sub
    ''' <summary>
    ''' Each tick services a single channel, ChanCtr, and then moves on to the next, so N active
    ''' channels are each revisited every N ticks. Nothing runs while appenabled is off, while
    ''' transmitting, or while Enablepropnet is off. Channels(ChanCtr) and Channels(ChanCtr + 1) are
    ''' the channel's lower and upper edges, so Channels needs one more entry than there are
    ''' channels.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerTrasmit.Tick
        Dim ChanTarget As Integer
        If Not appenabled Then Exit Sub
        If clsGlobal.Transmitting Then Exit Sub
        If Not clsGlobal.Enablepropnet Then Exit Sub
        dcd(ChanCtr) = CBool(SigArray(ChanCtr) > clsGlobal.MySettings.Squelch(ChanCtr))
        ' A channel whose level is below squelch has no signal, so it is moved to the nearest
        ' spectral peak inside its own band.
        If SigArray(ChanCtr) < clsGlobal.MySettings.Squelch(ChanCtr) Then
            If Not clsGlobal.Notches(ChanCtr).Enabled Then
                ChanTarget = pskcoreLib.fnGetClosestPeak(clsGlobal.MySettings.Channels(ChanCtr), clsGlobal.MySettings.Channels(ChanCtr + 1))
            Else
                ' With a notch enabled, a coin flip picks the search side. ScanUp searches from 10
                ' above the notch's top up to the channel's upper edge. Otherwise the search runs
                ' from the channel's lower edge to 10 below the notch's bottom, so the notched
                ' span itself is never chosen.
                clsGlobal.Notches(ChanCtr).ScanUp = clsGlobal.RandomBoolean()
                If clsGlobal.Notches(ChanCtr).ScanUp Then
                    ChanTarget = pskcoreLib.fnGetClosestPeak(clsGlobal.Notches(ChanCtr).UpperFreq + 10, clsGlobal.MySettings.Channels(ChanCtr + 1))
                Else
                    ChanTarget = pskcoreLib.fnGetClosestPeak(clsGlobal.MySettings.Channels(ChanCtr), clsGlobal.Notches(ChanCtr).LowerFreq - 10)
                End If
            End If
            pskcoreLib.fnSetRXFrequency(ChanTarget, clsGlobal.MySettings.AFCWidth, ChanCtr)
        Else
            ' A decoder that has drifted outside its band is put back at 50 above the lower edge.
            ' With edges of 1000 and 1500, a decoder at 1600 is reset to 1050.
            If FreqArray(ChanCtr) < clsGlobal.MySettings.Channels(ChanCtr) Or FreqArray(ChanCtr) >= clsGlobal.MySettings.Channels(ChanCtr + 1) Then
                pskcoreLib.fnSetRXFrequency(clsGlobal.MySettings.Channels(ChanCtr) + 50, clsGlobal.MySettings.AFCWidth, ChanCtr)
            End If
            If clsGlobal.Notches(ChanCtr).Enabled Then
                If FreqArray(ChanCtr) >= clsGlobal.Notches(ChanCtr).LowerFreq And FreqArray(ChanCtr) <= clsGlobal.Notches(ChanCtr).UpperFreq Then
                    ' A signal sitting inside an enabled notch is pushed below it, to LowerFreq
                    ' minus the AFC width, and this call uses a fixed width of 25.
                    pskcoreLib.fnSetRXFrequency(clsGlobal.Notches(ChanCtr).LowerFreq - clsGlobal.MySettings.AFCWidth, 25, ChanCtr)
                End If
            End If
        End If
        ChanCtr = (ChanCtr + 1) Mod pskcoreLib.fnGetNumActiveRXChannels()

    End Sub

    Private Sub ParagraphMarkersToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs)
        clsGlobal.MySettings.ParaMarks = Not clsGlobal.MySettings.ParaMarks
    End Sub

    Private Sub TextBoxEx2_OnClipboardPaste() Handles TextBoxEx2.OnClipboardPaste
        Dim a As String = Clipboard.GetText()
        SendMacro(a.ToCharArray())
    End Sub

    Private Sub ClearRXBufferToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs)
        rtfText.Clear()
    End Sub

    Private Sub ClearTXBufferToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs)
        TextBoxEx2.Clear()
    End Sub

    Private Sub mnuEnableRobot_Click(sender As System.Object, e As System.EventArgs)
        DoPskOSHStatus()
    End Sub

    Private Sub PaintWaterfall()

        ' The static flag stays set for the whole repaint, so a second call that arrives before
        ' the first finishes returns at once instead of drawing over a half-built frame.
        Static al As Boolean
        Dim X As Int32
        Dim Xx As Int32
        Dim Y As Int32
        Dim Channel As Int32
        Dim raw_Freq As Int32 ' raw frequency
        Dim Y1 As Int32
        If al Then Exit Sub
        al = True
        Dim w As Integer = waterfall.Width
        Dim h As Integer = waterfall.Height

        Dim bounds = New Rectangle(0, 0, w, h - 1)

        Dim points(0 To w - 1) As Point

        Using bmp As Bitmap = New Bitmap(w, h)
            Using g As Graphics = Graphics.FromImage(bmp)


                ' Draw the spectrum as a line
                If Not WaterfallPaintType Then
                    g.Clear(Color.Black)
                    For X = 0 To w - 1
                        ' Maps a pixel column to an audio frequency across wfBandWidth. With w =
                        ' 1000 and wfBandWidth = 3000, column 500 becomes 1500.
                        raw_Freq = (X * clsGlobal.wfBandWidth) / w
                        ' Columns inside an enabled notch of their channel are drawn at zero, at
                        ' the bottom in line mode and with palette entry 0 in waterfall mode.
                        Channel = clsGlobal.GetChannel(raw_Freq)
                        If clsGlobal.Notches(Channel).Enabled And raw_Freq >= clsGlobal.Notches(Channel).LowerFreq And raw_Freq <= clsGlobal.Notches(Channel).UpperFreq Then
                            points(X).Y = h
                        Else
                            ' FFTData is indexed at frequency × 2048 / 8000, so 1500 reads index
                            ' 384. Its values are treated as percentages of the height, so a value
                            ' of 50 with h = 200 puts the point at y = 100.
                            points(X).Y = h - (clsGlobal.FFTData(CInt(raw_Freq) * 2048 / 8000) * h / 100)
                        End If
                        points(X).X = X
                    Next
                    g.DrawLines(Pens.LimeGreen, points)
                    points = Nothing
                    Dim oldImage As Image = waterfall.Image
                    ' bmp is disposed when the Using block ends, so the PictureBox gets a clone.
                    ' The image it held before is disposed only after the swap, so the control is
                    ' never left showing a disposed image.
                    waterfall.Image = bmp.Clone
                    If oldImage IsNot Nothing Then oldImage.Dispose()
                Else
                    ' Scroll the waterfall down and draw the new top row using the colour palette
                    g.DrawImage(waterfall.Image, 0, 0)
                    Dim BytesRGB24 = New BitmapBytesRGB24(bmp)
                    BytesRGB24.LockBitmap()

                    Dim RowOffsetCurrent As Int32
                    Dim RowOffsetPrevious As Int32
                    ' Rows are copied bottom-up, each one from the row above, so every source row
                    ' is read before it is overwritten. The loop starts at h - 2, so the last row
                    ' keeps what DrawImage put there.
                    For Y = h - 2 To 1 Step -1
                        ' RowSizeBytes is the stride of one row, and each pixel takes 3 bytes,
                        ' which is why the inner loop advances both offsets three times per
                        ' column.
                        RowOffsetCurrent = Y * BytesRGB24.RowSizeBytes
                        RowOffsetPrevious = (Y - 1) * BytesRGB24.RowSizeBytes
                        For Xx = 0 To w - 1
                            BytesRGB24.ImageBytes(RowOffsetCurrent) = BytesRGB24.ImageBytes(RowOffsetPrevious)
                            RowOffsetCurrent += 1
                            RowOffsetPrevious += 1
                            BytesRGB24.ImageBytes(RowOffsetCurrent) = BytesRGB24.ImageBytes(RowOffsetPrevious)
                            RowOffsetCurrent += 1
                            RowOffsetPrevious += 1
                            BytesRGB24.ImageBytes(RowOffsetCurrent) = BytesRGB24.ImageBytes(RowOffsetPrevious)
                            RowOffsetCurrent += 1
                            RowOffsetPrevious += 1
                        Next
                    Next

                    ' Row 0 is the newest line of the waterfall. It is filled with palette colours
                    ' for the current FFT frame.
                    RowOffsetCurrent = 0
                    For Xx = 0 To w - 1
                        raw_Freq = (Xx * clsGlobal.wfBandWidth) / w
                        Channel = clsGlobal.GetChannel(raw_Freq)
                        If clsGlobal.Notches(Channel).Enabled And raw_Freq >= clsGlobal.Notches(Channel).LowerFreq And raw_Freq <= clsGlobal.Notches(Channel).UpperFreq Then
                            Y1 = 0
                        Else
                            ' Scales the percentage to a palette index from 0 to 255, so 40 gives
                            ' 102. Values over 100 are clipped to 255 on the next line.
                            Y1 = clsGlobal.FFTData(CInt(raw_Freq) * 2048 / 8000) * 255 / 100
                        End If
                        If Y1 > 255 Then Y1 = 255
                        ' The bytes are written in blue, green, red order, the layout of a 24-bit
                        ' bitmap row.
                        BytesRGB24.ImageBytes(RowOffsetCurrent) = clsGlobal.WaterPalette(Y1).B
                        RowOffsetCurrent += 1
                        BytesRGB24.ImageBytes(RowOffsetCurrent) = clsGlobal.WaterPalette(Y1).G
                        RowOffsetCurrent += 1
                        BytesRGB24.ImageBytes(RowOffsetCurrent) = clsGlobal.WaterPalette(Y1).R
                        RowOffsetCurrent += 1
                    Next

                    ' The pixel changes are committed before the bitmap is cloned, so the clone
                    ' carries the scrolled rows and the new top row.
                    BytesRGB24.UnlockBitmap()
                    Dim oldImage As Image = waterfall.Image
                    waterfall.Image = bmp.Clone
                    If oldImage IsNot Nothing Then oldImage.Dispose()
                    RowOffsetCurrent = 0
                    RowOffsetPrevious = 0
                    BytesRGB24 = Nothing
                End If
            End Using
        End Using
        points = Nothing
        bounds = Nothing
        w = 0 : h = 0 : Channel = 0 : Xx = 0 : raw_Freq = 0 : Y1 = 0

        al = False
    End Sub
    ''' <summary>
    ''' Shows or hides all nine channel meters and resizes the meter and text columns of
    ''' MultiTred.layout2. Each meter and text pair sums to 40 in both states (10 + 30 or 1 + 39),
    ''' so the freed width goes to the text column and columns 2, 5 and 8 keep their size.
    ''' </summary>
    Private Sub show_meters(state As Boolean)
        Dim i As Integer
        For i = 0 To 8
            MMLevel(i).Visible = state
        Next
        If state Then
            MultiTred.layout2.ColumnStyles(0).Width = 10
            MultiTred.layout2.ColumnStyles(1).Width = 30
            MultiTred.layout2.ColumnStyles(3).Width = 10
            MultiTred.layout2.ColumnStyles(4).Width = 30
            MultiTred.layout2.ColumnStyles(6).Width = 10
            MultiTred.layout2.ColumnStyles(7).Width = 30
        Else
            MultiTred.layout2.ColumnStyles(0).Width = 1
            MultiTred.layout2.ColumnStyles(1).Width = 39
            MultiTred.layout2.ColumnStyles(3).Width = 1
            MultiTred.layout2.ColumnStyles(4).Width = 39
            MultiTred.layout2.ColumnStyles(6).Width = 1
            MultiTred.layout2.ColumnStyles(7).Width = 39
        End If
    End Sub
    Private Sub ShowLevelMetersToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ShowLevelMetersToolStripMenuItem.Click
        ' ShowMeters also controls whether Timer_SigLvel_Tick refreshes the meters, so hidden
        ' meters are not repainted.
        ShowMeters = Not ShowMeters
        ShowLevelMetersToolStripMenuItem.Checked = ShowMeters
        show_meters(ShowMeters)
    End Sub
    Private Sub btnRobot_Click(sender As System.Object, e As System.EventArgs)
        DoPskOSHStatus()
    End Sub

    Private Sub wftimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles wftimer.Tick

        ' The scale is refreshed on every waterfall tick so that the channel arrows follow each
        ' decoder's current frequency.
        If appenabled And pnlDisplay.Visible Then
            scalebox.Refresh()
            PaintWaterfall()
        End If
    End Sub
    ''' <summary>
    ''' Converts the robot log into ADIF records written next to it with an .adif extension. The
    ''' header line is recognised by the text "Date/Time" and skipped. Every other line must have at
    ''' least five comma-separated fields: a date and time joined by "T", the call, the band key, an
    ''' unused fourth field and the QSO number.
    ''' </summary>
    Private Sub ExportADIF()
        ' Export log to ADIF format.
        Dim LogFile As String = clsGlobal.MyDocuments & "\" & clsGlobal.MySettings.Callsign & "_Robot_Log.txt"
        Dim lines() As String = File.ReadAllLines(LogFile)
        Dim ReportDate As String
        Dim ReportedCall As String
        Dim RST_SENT As String = "599"
        Dim RST_RCVD As String = "599"
        Dim mode As String = "PSK"
        Dim STime As String = ""
        Dim SNText As String
        Dim Num As Integer
        Dim Temp As String
        Dim band As String
        Dim adifextflog As String = LogFile.Replace(".txt", ".adif")
        Dim adiflgcont As New List(Of String)

        adiflgcont.Add("ADIF Export from PskOSH Version " + My.Application.Info.Version.ToString)
        adiflgcont.Add("<ADIF_VER:4>1.00")
        adiflgcont.Add("<EOH>")

        For Each line In lines
            If Not line.Contains("Date/Time") Then
                Dim SNLine() As String = line.Split(New Char() {","})
                ReportDate = SNLine(0).Split(New Char() {"T"})(0)
                STime = SNLine(0).Split(New Char() {"T"})(1)
                ReportedCall = SNLine(1)
                ' tband and tband1 are parallel arrays. The log's band text is looked up in tband,
                ' and the entry at the same position in tband1 is exported.
                band = clsGlobal.tband1(Array.IndexOf(clsGlobal.tband, SNLine(2), 0))
                SNText = "Unique QSO Number " + SNLine(4)
                Temp = ""
                Temp = "<qso_date:8:d>" + ReportDate.Replace("-", "")
                ' The colons are stripped from the time, so "12:34:56" becomes "123456". Its
                ' length, 6, becomes the field length in "<time_on:6>".
                STime = STime.Replace(":", "")
                Num = STime.Length()
                Temp = Temp + " <time_on:" + Num.ToString + ">" + STime
                Num = ReportedCall.Length()
                ' Each ADIF field carries its value's length in the tag, so call K1ABC is written
                ' as "<call:5>K1ABC". Reports are fixed at 599 and the mode at PSK.
                Temp = Temp + " <call:" + Num.ToString + ">" + ReportedCall
                Num = RST_RCVD.Length()
                Temp = Temp + " <rst_rcvd:" + Num.ToString + ">" + RST_RCVD
                Num = RST_SENT.Length()
                Temp = Temp + " <rst_sent:" + Num.ToString + ">" + RST_SENT
                Num = band.Length()
                Temp = Temp + " <band:" + Num.ToString + ">" + band
                Num = mode.Length()
                Temp = Temp + " <mode:" + Num.ToString + ">" + mode
                Num = SNText.Length()
                Temp = Temp + " <comment:" + Num.ToString + ">" + SNText
                Temp = Temp + " <eor>"
                adiflgcont.Add(Temp)
            End If
        Next
        File.WriteAllLines(adifextflog, adiflgcont.ToArray)
        MessageBox.Show("ADIF file saved as: " & adifextflog)


    End Sub
    ''' <summary>
    ''' The panel's Tag holds the channel index, which picks both its SigArray level and its MMLevel
    ''' control. The static flag blocks re-entry while drawing, and the flag is set only after the
    ''' visibility check, so hidden panels never lock it.
    ''' </summary>
    Private Sub smeter0_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles smeter9.Paint
        Static mylock As Boolean
        If mylock Then Exit Sub
        Try
            Dim PnlMLevel As Panel = CType(sender, Panel)
            If Not PnlMLevel.Visible Then Exit Sub
            mylock = True
            Dim i As Integer = CInt(PnlMLevel.Tag)
            Dim SignalLevel As Integer = SigArray(i)
            Dim rectangleHeight As Integer = MMLevel(i).DisplayRectangle.Height
            ' The level is a percentage of the meter's height, measured from the bottom. A height
            ' of 100 and a level of 30 gives a bar top of 70.
            Dim levelTop As Integer = CInt(MMLevel(i).DisplayRectangle.Height - (MMLevel(i).DisplayRectangle.Height * SignalLevel / 100))
            Dim rectangleWidth As Integer = MMLevel(i).DisplayRectangle.Width

            Using myBrush As New SolidBrush(Color.Yellow)
                e.Graphics.Clear(Color.Black)
                e.Graphics.FillRectangle(myBrush, 0, levelTop, rectangleWidth, rectangleHeight)
                Dim lineLeft As Single = 0
                Dim lineRight As Single = rectangleWidth
                ' The squelch threshold is drawn as a 2-pixel red line at the same percentage
                ' scale, and Timer1_Tick compares levels against this same value.
                Dim squelchTop As Single = rectangleHeight - (rectangleHeight * clsGlobal.MySettings.Squelch(i) / 100)
                e.Graphics.DrawLine(Pens.Red, lineLeft, squelchTop, lineRight, squelchTop) ' Draw Squelch Line.
                e.Graphics.DrawLine(Pens.Red, lineLeft, squelchTop + 1, lineRight, squelchTop + 1) ' Draw Squelch Line.
                lineLeft = 0 : lineRight = 0 : squelchTop = 0
            End Using

            i = 0 : SignalLevel = 0 : rectangleHeight = 0 : levelTop = 0 : rectangleWidth = 0
            mylock = False
        Catch ex As Exception
            ' On failure, the error text is appended to whatever the clipboard already holds
            ' rather than replacing it. The lock is then released so that later paints can run.
            Dim errtxt As String = Clipboard.GetText()
            Dim errmsg As String = DateTime.Now.ToString("s") & " Exception has occured drawing "
            errmsg = errmsg & sender.ToString & vbCrLf
            errmsg = errmsg & "Message: " & ex.Message & vbCrLf
            errmsg = errmsg & "Trace: " & ex.StackTrace & vbCrLf
            errmsg = errmsg & "This message has been added to the Windows Clipboard"
            Clipboard.SetText(errtxt & vbCrLf & errmsg & vbCrLf)
            mylock = False
        End Try
    End Sub

    Private Sub scalebox_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles scalebox.Paint

        Static al As Boolean
        If al Then Exit Sub
        al = True
        Dim Num_Marks As Integer
        Dim x As Integer
        Dim the_freq As Integer
        Dim y As Integer
        Dim i As Integer
        Dim wwidth As Integer = scalebox.Width
        Dim hheight As Integer = scalebox.Height

        Using myPen As New Pen(Color.White, 1)
            e.Graphics.FillRectangle(Drawing.Brushes.Black, 0, 0, wwidth, hheight)
            For i = 1 To 30
                ' Places 30 evenly spaced ticks. The bandwidth cancels out, leaving i × width /
                ' 30, so each tick falls at a fixed fraction of the width. Even ticks are 10
                ' pixels tall and odd ticks 5.
                x = CInt(i * clsGlobal.wfBandWidth / 30 / (CInt(clsGlobal.wfBandWidth) / wwidth))
                y = hheight
                If i Mod 2 = 0 Then
                    e.Graphics.DrawLine(myPen, x, y, x, y - 10)
                Else
                    e.Graphics.DrawLine(myPen, x, y, x, y - 5)
                End If
            Next i

            For Num_Marks = 1 To 14
                ' Labels go on the even ticks, shifted 14 pixels left in total. The text is always
                ' Num_Marks × 200, which matches the tick's frequency when wfBandWidth is 3000.
                x = CInt(2 * Num_Marks * (clsGlobal.wfBandWidth / 30) / (CInt(clsGlobal.wfBandWidth) / wwidth) - 10)
                the_freq = CInt(Num_Marks * 200)
                e.Graphics.DrawString(CStr(the_freq), Me.Font, Brushes.AntiqueWhite, CInt(x - 4), 3)
            Next

            ' Draw an arrow for each active RX channel
            For i = 0 To pskcoreLib.fnGetNumActiveRXChannels() - 1
                ' Num_Marks is reused here as the pixel x of the channel's frequency. The arrow is
                ' drawn 5 pixels to its left and 18 pixels above the bottom edge.
                Num_Marks = CInt((pskcoreLib.fnGetRXFrequency(i) * wwidth) / clsGlobal.wfBandWidth) ' The Frequency. 
                DrawArrow(e.Graphics, Num_Marks - 5, hheight - 18, i)
            Next


        End Using
        al = False
    End Sub

    Private Sub Timer_SigLvel_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer_SigLvel.Tick

        Dim i As Integer
        ' Timer1_Tick reads SigArray and FreqArray, so they are sampled even while meters are
        ' hidden.
        For i = 0 To 8
            SigArray(i) = pskcoreLib.fnGetSignalLevel(i)
            FreqArray(i) = pskcoreLib.fnGetRXFrequency(i)
            ' The FreqBuffer text boxes show each of the nine channels' current receive frequency
            ' on every tick.
            FreqBuffer(i).Text = FreqArray(i).ToString
            ' Refresh forces an immediate repaint of the meter, which draws from the SigArray
            ' value just stored.
            If ShowMeters Then MMLevel(i).Refresh()
        Next
    End Sub

    Private Sub Rig_RadioMode(ByVal model As String, ByVal client As String) Handles myrig.OnRadioModel

    End Sub

    Private Sub ClearLogFileToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ClearLogFileToolStripMenuItem.Click
        ' Empties the robot log that the ADIF export reads.
        Dim LogFile As String = clsGlobal.MyDocuments & "\" & clsGlobal.MySettings.Callsign & "_Robot_Log.txt"
        If IO.File.Exists(LogFile) Then IO.File.WriteAllText(LogFile, "")
    End Sub
    Private Sub PerformExitFunctions()
        ' Cleared first, so the transmit-scan timer and the waterfall timer stop their work before
        ' settings are saved and the sound card is stopped.
        appenabled = False



        ' When isAbort is set, neither the settings nor the cache is saved, but the sound card is
        ' still stopped.
        If Not isAbort Then


            clsGlobal.MySettings.WindowState = WindowState
            ' A minimized form's own position and size do not describe its normal window, so
            ' RestoreBounds is saved instead. The next start can then restore a usable size.
            If WindowState = FormWindowState.Minimized Then
                clsGlobal.MySettings.Top = RestoreBounds.Top
                clsGlobal.MySettings.Left = RestoreBounds.Left
                clsGlobal.MySettings.Width = RestoreBounds.Width
                clsGlobal.MySettings.Height = RestoreBounds.Height
            Else
                clsGlobal.MySettings.Top = Top
                clsGlobal.MySettings.Left = Left
                clsGlobal.MySettings.Width = Width
                clsGlobal.MySettings.Height = Height
            End If
            clsGlobal.MySettings.Save()
            clsGlobal.SaveArrayList((clsGlobal.UserDir & clsGlobal.MySettings.UserConfigFileName & "\LivexCache"), clsGlobal.CatchCache)

        End If
        pskcoreLib.fnStopSoundCard()
    End Sub
    Private Sub Form1_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown
        ' Applies the saved window state only on the first Shown event. StartMinimized hides the
        ' form even if it was last closed maximized-free, normal or minimized.
        If FirstRun Then
            If clsGlobal.MySettings.WindowState = FormWindowState.Maximized Then
                WindowState = FormWindowState.Maximized
            ElseIf clsGlobal.MySettings.WindowState = FormWindowState.Minimized Or clsGlobal.MySettings.StartMinimized Then
                Hide()
                WindowState = FormWindowState.Minimized
            End If
            FirstRun = False
        End If
    End Sub

    Private Sub rtfText_MouseMove(sender As Object, e As MouseEventArgs) Handles rtfText.MouseMove
        Dim i As Integer
        Dim TextAry(0 To 24) As String
        Dim WordText As String = ""
        Dim rtfBox As RichTextBox
        Dim LastPoint As Point
        Dim position As Short
        If Loading Then Exit Sub
        Try
            If TypeOf sender Is RichTextBox Then
                rtfBox = CType(sender, RichTextBox)
                position = CShort(rtfBox.Tag)
            End If

            LastPoint.X = e.X
            LastPoint.Y = e.Y
            Me.Cursor = Cursors.Arrow
            ' The hovered word is kept in Txt for rtfText_MouseUp.
            Txt = Trim(GetWordUnderMouse(rtfText, e.X, e.Y))
            Txt = Replace(Txt, vbCrLf, "")
            Txt = Replace(Txt, vbLf, "")
            Txt = Replace(Txt, Chr(34), "")
            ' Removes characters $ through comma, which are $ % & ' ( ) * + and the comma itself,
            ' along with quotes, line breaks and periods, so a word such as "K1ABC," becomes
            ' "K1ABC".
            For i = CInt(Asc("$")) To 44 ' Strip the characters from $ to the comma.
                Txt = Replace(Txt, Chr(i), "")
            Next i
            Txt = Replace(Txt, ".", "")

            ToolTip1.SetToolTip(rtfText, Txt)
            Me.Cursor = Cursors.Arrow
        Catch ex As Exception
        End Try
    End Sub

    Private Sub rtfText_MouseUp(sender As Object, e As MouseEventArgs) Handles rtfText.MouseUp
        Try
            If Loading Then Exit Sub
            Dim rtfbox As RichTextBox
            ' Txt is upper-cased before it is checked, so any mixed case in the receive text is
            ' copied to the log's call field in capitals.
            Dim Sndr As String = UCase(Txt)
            Dim i As Integer
            If TypeOf sender Is RichTextBox Then
                rtfbox = CType(sender, RichTextBox)
                i = CInt(rtfbox.Tag)
            End If
            Me.Focus()

            Me.Cursor = Cursors.Arrow
            If e.Button = MouseButtons.Right Then
            End If
            If Len(Sndr) <= 0 Then Exit Sub
            If e.Button = MouseButtons.Left Then
                ' A left click on text that passes IsValidCall copies it into the log form's
                ' operator-call box.
                If IsValidCall(Sndr) = True Then
                    NewLogSQLite.txtOPCALL.Text = Sndr
                    Exit Sub
                End If
                If e.Button = MouseButtons.Left Then
                    If IsValidCall(Sndr) = True Then Exit Sub
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Loosely screens a word as a callsign: it rejects anything numeric, anything shorter than 3
    ''' or longer than 15 characters, "5NN", and anything containing "599". For example, "599" and
    ''' "73" return False, while "K1ABC" returns True.
    ''' </summary>
    Function IsValidCall(ByVal SCall As String) As Boolean
        Dim FreqMode As String = ""
        Dim ValidLPFreq As String = ""
        IsValidCall = False
        If IsNumeric(SCall) Then Exit Function
        If Len(SCall) > 15 Then Exit Function
        If Len(SCall) < 3 Then Exit Function
        If SCall = "5NN" Or SCall = "5nn" Or InStr(SCall, "599") > 0 Then Exit Function
        Return True
    End Function
    ''' <summary>
    ''' Returns the run of text around the mouse, bounded by spaces, line breaks, brackets, commas
    ''' and periods. A slash is not a boundary here, so a call like K1ABC/P stays whole. The result
    ''' is "" when the mouse is over a line break.
    ''' </summary>
    Function GetWordUnderMouse(ByRef Rtf As RichTextBox, ByVal X As Integer, ByVal Y As Integer) As String
        Dim CharUnderMouse As Point
        CharUnderMouse.X = X
        CharUnderMouse.Y = Y
        Dim cursorPosition As Integer
        Dim ch As String
        Dim TextLength As Integer
        Dim myText As String
        Dim i As Long
        Dim j As Long
        Dim InWord As Boolean = False


        GetWordUnderMouse = Nothing
        With Rtf
            If .Text Is Nothing Then GetWordUnderMouse = "" : Exit Function
            TextLength = Len(.Text)
            myText = .Text
            ' The returned index is 0-based while Mid is 1-based, so
            ' Mid(.Text, cursorPosition + 1, 1) is the character under the mouse.
            cursorPosition = Rtf.GetCharIndexFromPosition(CharUnderMouse)
            If cursorPosition > 0 Then If Mid(.Text, cursorPosition + 1, 1) = vbLf Or Mid(.Text, cursorPosition + 1, 1) = vbCr Then GetWordUnderMouse = "" : Exit Function
            If cursorPosition < 0 Then Exit Function
            ' Scans left from the character under the mouse until it reaches a boundary. In "CQ DE
            ' K1ABC" with the mouse on A (index 8), the scan stops at the space at position 6.
            For i = cursorPosition + 1 To 1 Step -1
                ch = Mid(Rtf.Text, i, 1)
                Select Case True
                    Case InWord
                        If (ch = " " Or ch = Chr(13) Or ch = Chr(10) Or ch = "(" Or ch = ")" Or ch = "," Or ch = "." Or ch = "/") Then Exit For
                    Case Else
                        If (ch = " " Or ch = Chr(13) Or ch = Chr(10) Or ch = "(" Or ch = ")" Or ch = "," Or ch = ".") Then Exit For
                End Select
            Next i
            ' When no boundary is found before the start of the text, the word begins at position
            ' 1. Otherwise it begins one past the boundary, 7 in the example.
            If i <= 1 Then i = 0
            'Add the beginning part of the string 
            i += 1
            ' Scans right to the next boundary. If none is found, j ends one past the text length,
            ' and the decrement below brings it back to the last character, so the example returns
            ' Mid(text, 7, 5) = "K1ABC".
            For j = cursorPosition + 1 To TextLength
                ch = Mid(myText, j, 1)
                Select Case True
                    Case InWord
                        If (ch = " " Or ch = Chr(13) Or ch = Chr(10) Or ch = "(" Or ch = ")" Or ch = "," Or ch = "/" Or ch = ".") Then Exit For
                    Case Else
                        If (ch = " " Or ch = Chr(13) Or ch = Chr(10) Or ch = "(" Or ch = ")" Or ch = "," Or ch = ".") Then Exit For
                End Select
            Next j
            j -= 1
            ' Add the ending part of the string to get the whole string
            If i <= j Then GetWordUnderMouse = Trim(Mid(myText, i, j - i + 1))
        End With
        If Len(GetWordUnderMouse) > 0 Then ScrubSelectedData(GetWordUnderMouse)
    End Function

    Private Sub BtnCliarRX_Click(sender As System.Object, e As System.EventArgs) Handles BtnCliarRX.Click
        rtfText.Clear()
    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles BtnCliaer.Click
        TextBoxEx2.Clear()
    End Sub

    Private Sub BtnStopTX_Click(sender As System.Object, e As System.EventArgs) Handles BtnStopTX.Click
        ' Aborts the transmission in the sound core, then calls StatusChange(0, 0) so the display
        ' reflects the stopped state.
        pskcoreLib.fnAbortTX()
        StatusChange(0, 0)
    End Sub

    Private Sub BtntxRTX_Click(sender As System.Object, e As System.EventArgs) Handles BtntxRTX.Click
        clsGlobal.TXRX(True, clsGlobal.MySettings.TXFreq)
    End Sub

End Class
