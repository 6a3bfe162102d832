' Lets the user pick and store the waterfall display's colors, drag six vertical level markers
' along a strip, and set the receive text font, the receive text color and a main background color
' that is pushed onto other forms. Each color label click opens the shared ColorDialog and then
' calls SaveColors, which writes all 18 waterfall colors as Win32 color integers under the keys
' WaterfallColor0 to WaterfallColor17. The markers live in the shared fields SigLevel0 to
' SigLevel5 and are driven by a fixed order of mouse events: MouseDown sets indicator to the
' grabbed marker, MouseMove moves that marker and saves the "A"-separated level string, and
' MouseUp clears indicator. LoadLevelSettings reads that string back and draws the markers on the
' Graphics it is given, and DefaultColors_Click rewrites both the colors and the levels to fixed
' defaults.
Imports System

Partial Public Class ConfigurationsOSH
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads the six marker positions from settings into SigLevel0 to SigLevel5 and draws each one
    ''' as a vertical line on the Graphics from the caller's paint arguments.
    ''' </summary>
    Public Sub LoadLevelSettings(ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim s As String
        Dim DefaultValue As String
        Dim Ar() As String
        
        ' Marker N is drawn with the color of WColor N+1, so WColor1 to WColor6 color the markers
        ' and WColor0 and WColor7 are not used here; pictlevel_MouseMove builds the same pens in
        ' the same order.
        Dim penBlue As New Pen(WColor1.BackColor, 3)
        Dim penblue2 As New Pen(WColor2.BackColor, 3)
        Dim penblue1 As New Pen(WColor3.BackColor, 3)
        Dim penblue4 As New Pen(WColor4.BackColor, 3)
        Dim penbluel As New Pen(WColor5.BackColor, 3)
        Dim penbluell As New Pen(WColor6.BackColor, 3)
        Try
            Dim pt1, pt2 As Point
            s = "WaterfallWaterLevelSettings"
            DefaultValue = "A10A60A134A192A220A240"
            
            s = GetSettings(s, DefaultValue)
            ' The stored string starts with "A", so Split returns an empty first element and the
            ' levels sit at Ar(1) to Ar(6); the default gives "", "10", "60", "134", "192", "220",
            ' "240".
            Ar = Split(s, "A")
            ' The text is converted implicitly on assignment. A stored string with fewer than six
            ' values throws before anything is drawn, and the Catch below logs it, so no marker
            ' appears.
            SigLevel0 = Ar(1)
            SigLevel1 = Ar(2)
            SigLevel2 = Ar(3)
            SigLevel3 = Ar(4)
            SigLevel4 = Ar(5)
            SigLevel5 = Ar(6)

            ' Each marker is a 3-pixel-wide vertical line at x = level, running from y 1 to y 25;
            ' with the default, the first marker is drawn at x 10.
            pt1 = New Point(SigLevel0, 1)
            pt2 = New Point(SigLevel0, 25)
            e.Graphics.DrawLine(penBlue, pt1, pt2)

            pt1 = New Point(SigLevel1, 1)
            pt2 = New Point(SigLevel1, 25)
            e.Graphics.DrawLine(penblue2, pt1, pt2)

            pt1 = New Point(SigLevel2, 1)
            pt2 = New Point(SigLevel2, 25)
            e.Graphics.DrawLine(penblue1, pt1, pt2)
            pt1 = New Point(SigLevel3, 1)
            pt2 = New Point(SigLevel3, 25)
            e.Graphics.DrawLine(penblue4, pt1, pt2)

            pt1 = New Point(SigLevel4, 1)
            pt2 = New Point(SigLevel4, 25)
            e.Graphics.DrawLine(penbluel, pt1, pt2)

            pt1 = New Point(SigLevel5, 1)
            pt2 = New Point(SigLevel5, 25)
            e.Graphics.DrawLine(penbluell, pt1, pt2)

        Catch ex As Exception
            ' The error is logged and not rethrown, so a bad setting never breaks the caller's
            ' paint.
            DebugLog("LoadLevelSettings - Error", ex.Message & " - " & ex.StackTrace)

        Finally
            ' Finally disposes the six pens on both the normal path and the error path.
            penBlue.Dispose()
            penblue2.Dispose()
            penblue1.Dispose()
            penblue4.Dispose()
            penbluel.Dispose()
            penbluell.Dispose()

        End Try
    End Sub
    ''' <summary>
    ''' One handler serves the four MColor labels, and each label's Tag must hold its own index, 0
    ''' to 3, to select the matching case.
    ''' </summary>
    Private Sub MColor0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MColor0.Click, MColor1.Click, _
        MColor2.Click, MColor3.Click

        Dim Mass As System.Windows.Forms.Label
        Dim tag As Integer
        Try
            ' A sender that is not a Label leaves tag at its default 0, which edits MColor0.
            If TypeOf sender Is System.Windows.Forms.Label Then
                Mass = CType(sender, System.Windows.Forms.Label)
                ' CInt of a Tag that is not numeric throws, and the Catch below logs it without
                ' opening the dialog.
                tag = CInt(Mass.Tag)
            End If

            Select Case tag
                Case 0
                    ' The dialog opens on the label's current color, so Cancel leaves the label
                    ' unchanged.
                    Me.ColorDialog.Color = MColor0.BackColor
                    If Me.ColorDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                        MColor0.BackColor = Me.ColorDialog.Color
                    End If
                Case 1
                    Me.ColorDialog.Color = MColor1.BackColor
                    If Me.ColorDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                        MColor1.BackColor = Me.ColorDialog.Color
                    End If
                Case 2
                    Me.ColorDialog.Color = MColor2.BackColor
                    If Me.ColorDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                        MColor2.BackColor = Me.ColorDialog.Color
                    End If
                Case 3
                    Me.ColorDialog.Color = MColor3.BackColor
                    If Me.ColorDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                        MColor3.BackColor = Me.ColorDialog.Color

                    End If

            End Select
            ' Runs after any case, including Cancel or a tag that matched no case, and rewrites
            ' every stored waterfall color from the labels.
            SaveColors()
        Catch ex As Exception
            DebugLog("Mcolor3_Click - Error", ex.Message & " - " & ex.StackTrace)
        End Try

    End Sub
    ''' <summary>
    ''' Same pattern as MColor0_Click for the six SColor labels, whose Tags must be 0 to 5.
    ''' </summary>
    Private Sub SColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SColor0.Click, _
        SColor1.Click, SColor2.Click, SColor3.Click, SColor4.Click, SColor5.Click
        Dim Mass As System.Windows.Forms.Label
        Dim tag As Integer
        Try
            If TypeOf sender Is System.Windows.Forms.Label Then
                Mass = CType(sender, System.Windows.Forms.Label)
                tag = CInt(Mass.Tag)

            End If

            Select Case tag

                Case 0
                    Me.ColorDialog.Color = SColor0.BackColor
                    If Me.ColorDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                        SColor0.BackColor = Me.ColorDialog.Color
                    End If

                Case 1
                    Me.ColorDialog.Color = SColor1.BackColor
                    If Me.ColorDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                        SColor1.BackColor = Me.ColorDialog.Color
                    End If

                Case 2
                    Me.ColorDialog.Color = SColor2.BackColor
                    If Me.ColorDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                        SColor2.BackColor = Me.ColorDialog.Color
                    End If

                Case 3
                    Me.ColorDialog.Color = SColor3.BackColor
                    If Me.ColorDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                        SColor3.BackColor = Me.ColorDialog.Color
                    End If
                Case 4
                    Me.ColorDialog.Color = SColor4.BackColor
                    If Me.ColorDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                        SColor4.BackColor = Me.ColorDialog.Color
                    End If

                Case 5
                    Me.ColorDialog.Color = SColor5.BackColor
                    If Me.ColorDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                        SColor5.BackColor = Me.ColorDialog.Color
                    End If

            End Select
            ' All 18 colors are saved, not just the SColor that was edited.
            SaveColors()

        Catch ex As Exception
            DebugLog("Scolor5_Click - Error", ex.Message & " - " & ex.StackTrace)
        End Try
    End Sub
    ''' <summary>
    ''' Same pattern for the eight WColor labels, whose Tags must be 0 to 7. WColor1 to WColor6 also
    ''' color the level markers, so a change here shows on the level strip at its next repaint.
    ''' </summary>
    Private Sub WColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WColor0.Click, _
        WColor1.Click, WColor2.Click, WColor3.Click, WColor4.Click, WColor5.Click, WColor6.Click, WColor7.Click

        Dim Mass As System.Windows.Forms.Label
        Dim tag As Integer
        Try
            If TypeOf sender Is System.Windows.Forms.Label Then
                Mass = CType(sender, System.Windows.Forms.Label)
                tag = CInt(Mass.Tag)
            End If

            Select Case tag

                Case 0
                    Me.ColorDialog.Color = WColor0.BackColor
                    If Me.ColorDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                        WColor0.BackColor = Me.ColorDialog.Color
                    End If

                Case 1
                    Me.ColorDialog.Color = WColor1.BackColor
                    If Me.ColorDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                        WColor1.BackColor = Me.ColorDialog.Color
                    End If

                Case 2
                    Me.ColorDialog.Color = WColor2.BackColor
                    If Me.ColorDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                        WColor2.BackColor = Me.ColorDialog.Color
                    End If
                Case 3
                    Me.ColorDialog.Color = WColor3.BackColor
                    If Me.ColorDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                        WColor3.BackColor = Me.ColorDialog.Color

                    End If

                Case 4
                    Me.ColorDialog.Color = WColor4.BackColor
                    If Me.ColorDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                        WColor4.BackColor = Me.ColorDialog.Color
                    End If
                Case 5
                    Me.ColorDialog.Color = WColor5.BackColor
                    If Me.ColorDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                        WColor5.BackColor = Me.ColorDialog.Color
                    End If

                Case 6
                    Me.ColorDialog.Color = WColor6.BackColor
                    If Me.ColorDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                        WColor6.BackColor = Me.ColorDialog.Color

                    End If

                Case 7
                    Me.ColorDialog.Color = WColor7.BackColor
                    If Me.ColorDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                        WColor7.BackColor = Me.ColorDialog.Color

                    End If

            End Select
            ' Saves every waterfall color after the edit, whether or not the dialog returned OK.
            SaveColors()
        Catch ex As Exception
            DebugLog("Wcolor7_Click - Error", ex.Message & " - " & ex.StackTrace)
        End Try
    End Sub
    ''' <summary>
    ''' Writes each color label's BackColor to its own WaterfallColor key, so all 18 keys, 0 to 17,
    ''' are written once per call.
    ''' </summary>
    Public Sub SaveColors()
        Dim s As String
        ' Any exception ends the remaining writes and is swallowed by the empty Catch, so keys
        ' written before the failure hold new values and later keys keep their old ones.
        Try


            s = "WaterfallColor0"
            ' ToWin32 packs the color as red in the low byte, then green, then blue, and drops
            ' alpha; pure red gives 255. The Integer is then converted implicitly to the string
            ' that is stored.
            Dim val As String = System.Drawing.ColorTranslator.ToWin32(WColor0.BackColor)
            ModuleCW.SaveSettings(s, val)

            s = "WaterfallColor1"
            val = System.Drawing.ColorTranslator.ToWin32(WColor1.BackColor)
            ModuleCW.SaveSettings(s, val)

            ' The keys do not follow control order. WColor2 to WColor7 go to keys 6 to 11, MColor0
            ' to MColor3 to keys 2 to 5, and SColor0 to SColor5 to keys 12 to 17.
            ' DefaultColors_Click writes the same keys by index.
            s = "WaterfallColor6"
            val = System.Drawing.ColorTranslator.ToWin32(WColor2.BackColor)
            ModuleCW.SaveSettings(s, val)
            s = "WaterfallColor7"
            val = System.Drawing.ColorTranslator.ToWin32(WColor3.BackColor)
            ModuleCW.SaveSettings(s, val)
            s = "WaterfallColor8"
            val = System.Drawing.ColorTranslator.ToWin32(WColor4.BackColor)
            ModuleCW.SaveSettings(s, val)
            s = "WaterfallColor9"
            val = System.Drawing.ColorTranslator.ToWin32(WColor5.BackColor)
            ModuleCW.SaveSettings(s, val)
            s = "WaterfallColor10"
            val = System.Drawing.ColorTranslator.ToWin32(WColor6.BackColor)
            ModuleCW.SaveSettings(s, val)
            s = "WaterfallColor11"
            val = System.Drawing.ColorTranslator.ToWin32(WColor7.BackColor)
            ModuleCW.SaveSettings(s, val)

            s = "WaterfallColor12"
            val = System.Drawing.ColorTranslator.ToWin32(SColor0.BackColor)
            ModuleCW.SaveSettings(s, val)

            s = "WaterfallColor13"
            val = System.Drawing.ColorTranslator.ToWin32(SColor1.BackColor)
            ModuleCW.SaveSettings(s, val)

            s = "WaterfallColor14"
            val = System.Drawing.ColorTranslator.ToWin32(SColor2.BackColor)
            ModuleCW.SaveSettings(s, val)

            s = "WaterfallColor15"
            val = System.Drawing.ColorTranslator.ToWin32(SColor3.BackColor)
            ModuleCW.SaveSettings(s, val)

            s = "WaterfallColor16"
            val = System.Drawing.ColorTranslator.ToWin32(SColor4.BackColor)
            ModuleCW.SaveSettings(s, val)
            s = "WaterfallColor17"
            val = System.Drawing.ColorTranslator.ToWin32(SColor5.BackColor)
            ModuleCW.SaveSettings(s, val)

            s = "WaterfallColor2"
            val = System.Drawing.ColorTranslator.ToWin32(MColor0.BackColor)
            ModuleCW.SaveSettings(s, val)

            s = "WaterfallColor3"
            val = System.Drawing.ColorTranslator.ToWin32(MColor1.BackColor)
            ModuleCW.SaveSettings(s, val)

            s = "WaterfallColor4"
            val = System.Drawing.ColorTranslator.ToWin32(MColor2.BackColor)
            ModuleCW.SaveSettings(s, val)
            s = "WaterfallColor5"
            val = System.Drawing.ColorTranslator.ToWin32(MColor3.BackColor)
            ModuleCW.SaveSettings(s, val)


        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Resets all 18 waterfall colors and the six marker positions in settings, then reloads the
    ''' colors and repaints the level strip.
    ''' </summary>
    Private Sub DefaultColors_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DefaultColors.Click
        Dim s, s1 As String
        Dim i As Integer
        Dim CitM(60) As String
        Dim AR() As String
        Try

            ' Holds 18 Win32 color integers in key order, so the value at index i goes to
            ' WaterfallColor i; for example, index 3 is MColor1's color under SaveColors' mapping.
            CitM(0) = "0, 16776960, 16777215, 255, 16776960, 16711680, 65535, 33023, 8388863, 255, 255, 255, 0, 65280, 16777215, 8421504, 16776960, 16711680"

            AR = Split(CitM(0), ",")
            For i = 0 To 17
                ' Split on "," leaves a leading space on every value after the first, and Trim
                ' removes it.
                s = Trim(AR(i))
                ' Str puts a space before non-negative numbers, so Str(3) is " 3", and Trim makes
                ' the key "WaterfallColor3".
                s1 = "WaterfallColor" & Trim(Str(i))
                ModuleCW.SaveSettings(s1, s)
            Next
            s1 = "WaterfallWaterLevelSettings"
            ' The same string that LoadLevelSettings uses as its default, so a reset puts the
            ' markers at x 10, 60, 134, 192, 220 and 240.
            s = "A10A60A134A192A220A240"
            ModuleCW.SaveSettings(s1, s)
            ' Called only after every key is written, so anything it reads from settings sees the
            ' defaults.
            LoadColors()
            PictLevel.Refresh()
        Catch ex As Exception
            DebugLog("DefaultColors_Click - Error", ex.Message & " - " & ex.StackTrace)
        End Try

       
    End Sub

    ''' <summary>
    ''' While the left button is held, moves the marker chosen in pictlevel_MouseDown to the
    ''' cursor's x, saves all six levels and repaints the strip.
    ''' </summary>
    Private Sub pictlevel_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pictlevel.MouseMove
        Dim penBlue As New Pen(WColor1.BackColor, 3)
        Dim penblue2 As New Pen(WColor2.BackColor, 3)
        Dim penblue1 As New Pen(WColor3.BackColor, 3)
        Dim penblue4 As New Pen(WColor4.BackColor, 3)
        Dim penbluel As New Pen(WColor5.BackColor, 3)
        Dim penbluell As New Pen(WColor6.BackColor, 3)
        Dim pt1, pt2 As Point
        ' CreateGraphics draws straight onto the control outside its Paint event. The Finally
        ' below disposes it along with the pens.
        Dim g As Graphics = pictlevel.CreateGraphics()

        Try
            pictlevel.Refresh()
            If e.Button = Windows.Forms.MouseButtons.Left Then
                ' Keeps markers within x 1 to 253. Exit Sub inside Try still runs the Finally, so
                ' the pens and the Graphics are disposed.
                If e.X > 253 Or e.X < 1 Then Exit Sub
                If e.Button = Windows.Forms.MouseButtons.Left Then
                    ' indicator values 1 to 6 select SigLevel0 to SigLevel5. With 0, set by
                    ' MouseUp or by a MouseDown that hit no marker, no level changes.
                    If indicator = 1 Then
                        SigLevel0 = Int(e.X)
                        pt1 = New Point(SigLevel0, 1)
                        pt2 = New Point(SigLevel0, 25)
                        g.DrawLine(penBlue, pt1, pt2)
                    ElseIf indicator = 2 Then
                        SigLevel1 = Int(e.X)
                        pt1 = New Point(SigLevel1, 1)
                        pt2 = New Point(SigLevel1, 25)
                        g.DrawLine(penblue2, pt1, pt2)
                    ElseIf indicator = 3 Then
                        SigLevel2 = Int(e.X)
                        pt1 = New Point(SigLevel2, 1)
                        pt2 = New Point(SigLevel2, 25)
                        g.DrawLine(penblue1, pt1, pt2)
                    ElseIf indicator = 4 Then
                        SigLevel3 = Int(e.X)
                        pt1 = New Point(SigLevel3, 1)
                        pt2 = New Point(SigLevel3, 25)
                        g.DrawLine(penblue4, pt1, pt2)

                    ElseIf indicator = 5 Then
                        SigLevel4 = Int(e.X)
                        pt1 = New Point(SigLevel4, 1)
                        pt2 = New Point(SigLevel4, 25)
                        g.DrawLine(penbluel, pt1, pt2)

                    ElseIf indicator = 6 Then
                        SigLevel5 = Int(e.X)
                        pt1 = New Point(SigLevel5, 1)
                        pt2 = New Point(SigLevel5, 25)
                        g.DrawLine(penbluell, pt1, pt2)
                    End If
                End If
                Dim s As String = "WaterfallWaterLevelSettings"
                ' Str puts a space before each non-negative number, so levels 10 and 60 give "A
                ' 10A 60…". Splitting on "A" returns " 10" and " 60", and the leading space does
                ' not stop the conversion back. The string is saved on every move while the button
                ' is down, even when indicator is 0.
                Dim vals As String = "A" & Str(SigLevel0) & "A" & Str(SigLevel1) & "A" & Str(SigLevel2) & "A" & Str(SigLevel3) &
                    "A" & Str(SigLevel4) & "A" & Str(SigLevel5)
                ModuleCW.SaveSettings(s, vals)
                ' Repaints the strip after the save.
                pictlevel.Refresh()
            End If
        Catch ex As Exception
            DebugLog("Pictlevel_Click - Error", ex.Message & " - " & ex.StackTrace)
        Finally
            penBlue.Dispose()
            penblue2.Dispose()
            penblue1.Dispose()
            penblue4.Dispose()
            penbluel.Dispose()
            penbluell.Dispose()
            g.Dispose()

        End Try
       

    End Sub
    ''' <summary>
    ''' Releases the drag so later moves with no button held change no level.
    ''' </summary>
    Private Sub pictlevel_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pictlevel.MouseUp
        indicator = 0

    End Sub

    ''' <summary>
    ''' Chooses the marker to drag by hit-testing the click against SigLevel0 to SigLevel5 in that
    ''' order.
    ''' </summary>
    Private Sub pictlevel_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pictlevel.MouseDown

        Try
            ' Clicks outside x 1 to 253 grab nothing, which is the same range MouseMove allows.
            If e.X > 253 Or e.X < 1 Then Exit Sub
            If e.Button = Windows.Forms.MouseButtons.Left Then
                ' A hit is any x strictly within 3 pixels, which is level − 2 to level + 2. With
                ' SigLevel0 = 10, x 12 selects marker 1 and x 13 does not. The first match wins,
                ' so when two markers lie within a few pixels the lower-numbered one is grabbed.
                If (Int(e.X) = SigLevel0 Or (Int(e.X) > SigLevel0 - 3 And Int(e.X) < SigLevel0 + 3)) Then
                    indicator = 1
                ElseIf (Int(e.X) = SigLevel1 Or (Int(e.X) > SigLevel1 - 3 And Int(e.X) < SigLevel1 + 3)) Then
                    indicator = 2
                ElseIf (Int(e.X) = SigLevel2 Or (Int(e.X) > SigLevel2 - 3 And Int(e.X) < SigLevel2 + 3)) Then
                    indicator = 3
                ElseIf (Int(e.X) = SigLevel3 Or (Int(e.X) > SigLevel3 - 3 And Int(e.X) < SigLevel3 + 3)) Then
                    indicator = 4
                ElseIf (Int(e.X) = SigLevel4 Or (Int(e.X) > SigLevel4 - 3 And Int(e.X) < SigLevel4 + 3)) Then
                    indicator = 5
                ElseIf (Int(e.X) = SigLevel5 Or (Int(e.X) > SigLevel5 - 3 And Int(e.X) < SigLevel5 + 3)) Then
                    indicator = 6
                End If

            End If

        Catch ex As Exception
            DebugLog("pictLevel_Mousedown - Error", ex.Message & " - " & ex.StackTrace)
        End Try
    End Sub

    Private Sub CwGetPath2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
       
    End Sub

    ''' <summary>
    ''' Opens a font dialog on the stored receive font, applies the choice to ComPortCWw.RXWindow
    ''' and stores it as "name,size".
    ''' </summary>
    Private Sub BtnFontSize_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFontSize.Click
        Dim f As New FontDialog
        Dim myfont As Font
        Dim getval() As String
        Dim DefaultValue As String
        Dim s As String

        s = "RXTextFont"
        DefaultValue = "Microsoft Sans Serif,12"
        s = GetSettings(s, DefaultValue)
        ' Expects exactly "name,size". There is no Try here, so a stored value without a comma or
        ' with a non-numeric size throws out of this handler.
        getval = Split(s, ",")
        myfont = New Font(getval(0), CSng(getval(1)))
        f.Font = myfont
        If f.ShowDialog = Windows.Forms.DialogResult.OK Then
            ComPortCWw.RXWindow.Font = f.Font

            s = "RXTextFont"
            ' Saved in the same "name,size" form that the reading code above splits.
            Dim val As String = f.Font.Name & "," & f.Font.Size
            ModuleCW.SaveSettings(s, val)
        End If
        f.Dispose()
    End Sub

    ''' <summary>
    ''' Opens the color dialog on the stored receive text color, then applies the result to
    ''' ComPortCWw.RXTextcolor and the button and saves it.
    ''' </summary>
    Private Sub BtnFontColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFontColor.Click
        Dim s As String
        Dim DefaultValue As String

        ' Val turns a stored value that is not a number into 0, which is black, as is the default.
        Me.ColorDialog.Color = System.Drawing.ColorTranslator.FromWin32(CInt(Val(GetSettings("RXTextcolor", "0"))))
        ' The dialog result is not checked, so Cancel returns the preloaded stored color, which is
        ' then reapplied and saved again unchanged.
        ColorDialog.ShowDialog()
        ComPortCWw.RXTextcolor = ColorDialog.Color
        s = "RXTextcolor"
        ' DefaultValue is reused here to hold the chosen color as a Win32 integer string under
        ' "RXTextcolor".
        DefaultValue = System.Drawing.ColorTranslator.ToWin32(ColorDialog.Color)
        ModuleCW.SaveSettings(s, DefaultValue)
        BtnFontColor.BackColor = ColorDialog.Color
    End Sub

    ''' <summary>
    ''' On OK, copies the chosen color to this label and to the background of many controls on other
    ''' forms, then stores it.
    ''' </summary>
    Private Sub MainColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MainColor.Click
        Try
            Me.ColorDialog.Color = MainColor.BackColor
            If Me.ColorDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                MainColor.BackColor = Me.ColorDialog.Color
                ' These are form default instances, so only the instances this program shows
                ' through those names take the new color.
                NewLogSQLite.BackColor = ColorDialog.Color
                NewLogSQLite.Rig1TopPanel.BackColor = ColorDialog.Color
                NewLogSQLite.Rig2TopPanel.BackColor = ColorDialog.Color
                NewLogSQLite.Panel1.BackColor = ColorDialog.Color
                NewLogSQLite.mnuImportADIF.BackColor = ColorDialog.Color
                DigitalContestMode.BackColor = ColorDialog.Color
                Download_NewLogOSH.BackColor = ColorDialog.Color
                EQSL.BackColor = ColorDialog.Color
                LoggerOSH.BackColor = ColorDialog.Color
                LoggerOSH.GroupBox1.BackColor = ColorDialog.Color
                LoggerOSH.Label57.BackColor = ColorDialog.Color
                LoggerOSH.Label1.BackColor = ColorDialog.Color
                LoggerOSH.Label2.BackColor = ColorDialog.Color
                LoggerOSH.Label3.BackColor = ColorDialog.Color
                LoggerOSH.Label4.BackColor = ColorDialog.Color
                LoggerOSH.Label5.BackColor = ColorDialog.Color
                LoggerOSH.Label6.BackColor = ColorDialog.Color
                LoggerOSH.Label56.BackColor = ColorDialog.Color
                LoggerOSH.Label8.BackColor = ColorDialog.Color
                LoggerOSH.Label9.BackColor = ColorDialog.Color
                LoggerOSH.Label14.BackColor = ColorDialog.Color
                LoggerOSH.Label16.BackColor = ColorDialog.Color
                LoggerOSH.Label18.BackColor = ColorDialog.Color
                LoggerOSH.Label15.BackColor = ColorDialog.Color
                LoggerOSH.Label17.BackColor = ColorDialog.Color
                LoggerOSH.Label19.BackColor = ColorDialog.Color
                LoggerOSH.Label21.BackColor = ColorDialog.Color
                LoggerOSH.Label22.BackColor = ColorDialog.Color
                LoggerOSH.Label24.BackColor = ColorDialog.Color
                LoggerOSH.Label26.BackColor = ColorDialog.Color
                LoggerOSH.Label28.BackColor = ColorDialog.Color
                LoggerOSH.Label23.BackColor = ColorDialog.Color
                LoggerOSH.Label25.BackColor = ColorDialog.Color
                LoggerOSH.Label27.BackColor = ColorDialog.Color
                LoggerOSH.Label29.BackColor = ColorDialog.Color
                LoggerOSH.Label13.BackColor = ColorDialog.Color
                LoggerOSH.Label48.BackColor = ColorDialog.Color
                LoggerOSH.Label50.BackColor = ColorDialog.Color
                LoggerOSH.Label51.BackColor = ColorDialog.Color
                LoggerOSH.Label54.BackColor = ColorDialog.Color
                LoggerOSH.Label55.BackColor = ColorDialog.Color
                LoggerOSH.Label33.BackColor = ColorDialog.Color
                LoggerOSH.Label35.BackColor = ColorDialog.Color
                LoggerOSH.Label39.BackColor = ColorDialog.Color
                LoggerOSH.Label44.BackColor = ColorDialog.Color
                LoggerOSH.Label53.BackColor = ColorDialog.Color
                LoggerOSH.Label52.BackColor = ColorDialog.Color
                LoggerOSH.Label46.BackColor = ColorDialog.Color
                LoggerOSH.Label42.BackColor = ColorDialog.Color
                LoggerOSH.Label41.BackColor = ColorDialog.Color
                LoggerOSH.Label37.BackColor = ColorDialog.Color
                LoggerOSH.Label58.BackColor = ColorDialog.Color
                
                LotW.BackColor = ColorDialog.Color
                LOTWImportDif.BackColor = ColorDialog.Color
                Dim sett As String = "MainColor"
                ' Stored as a ToArgb integer, unlike the Win32 integers used for the waterfall and
                ' text colors, and through Module1 rather than ModuleCW, so it must be read back
                ' with Color.FromArgb.
                Dim val As String = ColorDialog.Color.ToArgb.ToString
                Module1.SaveSettings(sett, val)
            End If
        Catch ex As Exception
            DebugLog("MainColo_Click - Error", ex.Message & " - " & ex.StackTrace)
        End Try
    End Sub
End Class
