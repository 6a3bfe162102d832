' Lets the user configure a signal waterfall display. Input devices are listed through winmm, and
' the saved device index and channel choice are restored. Eighteen colors are read from settings
' into labels and written back as Win32 color integers. Six draggable level markers on pictlevel
' are stored as one "A"-delimited string. On Load, LoadWaterfallSettings runs LoadColors and
' DetectSoundcard before it selects a device. Each paint of pictlevel calls LoadLevelSettings,
' which reloads the SigLevel fields from settings, so the stored string rather than the fields is
' the real marker state. MouseDown picks a marker, MouseMove moves and saves it, and MouseUp
' releases it.
Imports System.Windows.Forms.DataVisualization
Imports System.Data.SQLite
Imports System.Runtime.InteropServices
Public Class DigitalContestSET

    ''' <summary>
    ''' Holds the selected input device index as text, which is the same value saved under
    ''' "WaterfallSoundCardNum".
    ''' </summary>
    Public SndCardnum As String = ""

    Private base1 As Long
    Private base12 As Long

    ''' <summary>
    ''' Declare Auto binds to the ANSI or Unicode entry point to match the CharSet.Auto layout of
    ''' the structures passed by reference.
    ''' </summary>
    Public Declare Auto Function waveOutGetDevCaps Lib "winmm.dll" (ByVal uDeviceID As Integer, ByRef lpCaps As WAVEOUTCAPS, ByVal uSize As Integer) As Integer

    ''' <summary>
    ''' Returns the device count as UInteger; subtracting the Integer 1 widens the result to Long,
    ''' so zero devices gives -1 rather than wrapping.
    ''' </summary>
    Public Declare Function waveOutGetNumDevs Lib "winmm.dll" Alias "waveOutGetNumDevs" () As UInteger

    ''' <summary>
    ''' Fills pwic for one device ID and returns 0 on success; cbwic must be the marshalled size of
    ''' the structure.
    ''' </summary>
    Public Declare Auto Function waveInGetDevCaps Lib "winmm.dll" (ByVal uDeviceID As Integer, ByRef pwic As WAVEINCAPS, ByVal cbwic As Integer) As Integer

    ''' <summary>
    ''' Device IDs are 0 to count-1, and DetectSoundcard relies on this to make the combo index
    ''' equal the device ID.
    ''' </summary>
    Public Declare Function waveInGetNumDevs Lib "winmm" () As UInteger

    ''' <summary>
    ''' The order matters: colors and the device list must be filled before an index is selected,
    ''' because the selection raises the change handler that enables channel buttons and saves the
    ''' index.
    ''' </summary>
    Public Sub LoadWaterfallSettings()

        Dim ToolTip As String
        Dim arrData() As String

        ' Chr(13) breaks the tooltip text onto a second line.
        ToolTip = " This window represents the signal strength of a signal being recieved. The colored bars represent the colors shown on the waterfall at varied signal strengths." & Chr(13) & "To change the signal strength for each of the 6 colors click on the color bar and drag it to the setting you want to use."
        ToolTip1.SetToolTip(pictlevel, ToolTip)
        LoadColors()
        DetectSoundcard()

        ' With no saved value, the default "0,0" selects device 0.
        SndCardnum = GetSettings("WaterfallSoundCardNum", "0,0")


        ' The stored text is normalised so ":" disappears and "+" acts as a separator; "1+2"
        ' becomes "1,2", giving i1 = 1 and i2 = 2.
        SndCardnum = Replace(SndCardnum, ":", "")
        SndCardnum = Replace(SndCardnum, "+", ",")


        arrData = Split(SndCardnum, ",")
        ' Val returns 0 for text that does not start with a number, so an empty or garbled setting
        ' falls back to device 0.
        Dim i1 As Integer = Val(arrData(0))
        Dim i2 As Integer

        If arrData.Length > 1 Then
            i2 = Val(arrData(1))
        Else
            i2 = 0
        End If


        ' The index is clamped to both the combo entries and the live device count. The count
        ' comparison runs in Long, so with no devices the bound is -1 and i1 becomes 0, which
        ' selects the "No Input Devices Found!" placeholder.
        If i1 > (CMBInputSound.Items.Count - 1) Or i1 > (waveInGetNumDevs() - 1) Or i1 = -1 Then
            i1 = 0
        End If


        ' Setting SelectedIndex raises CMBInputSound_SelectedIndexChanged. That enables the right
        ' channel buttons and saves the index back, so the stored value is rewritten as a plain
        ' number.
        CMBInputSound.SelectedIndex = i1


        ' Channel 0, 1 or 2 checks the matching radio button; any other stored value leaves all
        ' three as they are.
        Dim isettings As Double = Val(GetSettings("WaterfallwSoundCH", 0))

        If isettings = 0 Then
            rbIC1.Checked = True
        ElseIf isettings = 1 Then
            rbIC2.Checked = True
        ElseIf isettings = 2 Then
            rbIC3.Checked = True
        End If

    End Sub


    ''' <summary>
    ''' Rebuilds CMBInputSound so that entry n is device ID n, labelled "n- Name (M)" for mono or
    ''' "n- Name (S)" for stereo. The "(S" text is what the selection handler checks.
    ''' </summary>
    Private Sub DetectSoundcard()
        'We will enumerate the Wave Input device(s) and populate the combo box
        Dim lLoop As Integer
        Dim mWaveOutCaps As New WAVEOUTCAPS
        Dim mWaveInCaps As New WAVEINCAPS
        Dim ret As Integer
        Dim strName As String = ""

        Try
            CMBInputSound.Items.Clear()

            With CMBInputSound
                ' The upper bound is computed in Long, so a count of zero gives -1 and the loop
                ' body never runs.
                For lLoop = 0 To waveInGetNumDevs() - 1

                    ' Marshal.SizeOf supplies the byte size of the marshalled WAVEINCAPS that the
                    ' API expects in its size argument.
                    ret = waveInGetDevCaps(lLoop, mWaveInCaps, System.Runtime.InteropServices.Marshal.SizeOf(mWaveInCaps))

                    ' A return of 0 is the winmm success code; only then are the name and channel
                    ' count read from the structure.
                    If ret = 0 Then
                        strName = mWaveInCaps.szPname
                        'Test if we have stereo or mono input device(s)
                        If mWaveInCaps.wChannels = 1 Then
                            strName = strName & " (M)"
                        Else
                            strName = strName & " (S)"
                        End If
                    End If

                    'Add entry to the sound capture drop down list
                    .Items.Insert(lLoop, lLoop & "- " & strName)
                Next

                ' The placeholder is added only when both the list and the device count are empty,
                ' so it can never shift real device indexes.
                If .Items.Count = 0 AndAlso waveInGetNumDevs() < 1 Then
                    .Items.Insert(0, "No Input Devices Found!")
                End If

            End With


        Catch ex As Exception
            DebugLog("DetectSoundcard - Error", ex.Message & " - " & ex.StackTrace)
        End Try

    End Sub

    ''' <summary>
    ''' Enables channel choices according to the selected entry's suffix, then persists the index.
    ''' Selecting the placeholder or a mono device leaves only rbIC1 usable.
    ''' </summary>
    Private Sub CMBInputSound_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CMBInputSound.SelectedIndexChanged
        Try

            ' InStr returns a 1-based position or 0, so any "(S" in the entry text, including
            ' "(S)", enables all three channel buttons.
            If InStr(CMBInputSound.Text, "(S") > 0 Then
                rbIC1.Enabled = True
                rbIC2.Enabled = True
                rbIC3.Enabled = True
            Else
                rbIC1.Enabled = True
                rbIC2.Enabled = False
                rbIC3.Enabled = False
            End If

            ' Str puts a leading space before non-negative numbers, and Trim removes it, so index
            ' 2 is saved as "2"; no selection gives "-1".
            SndCardnum = Trim(Str(CMBInputSound.SelectedIndex))

            SaveSettings("WaterfallSoundCardNum", SndCardnum)

        Catch ex As Exception
            DebugLog("CMBOutPutSound-Selectedindexchanged - Error", ex.Message & " - " & ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' One handler serves all three channel buttons. Select Case True takes the first checked
    ''' button and saves its number, 0 to 2, which is the value LoadWaterfallSettings maps back.
    ''' </summary>
    Private Sub rbIC1_Click(sender As Object, e As EventArgs) Handles rbIC1.Click, rbIC2.Click, rbIC3.Click

        Try
            Select Case True
                Case rbIC1.Checked = True
                    SaveSettings("WaterfallwSoundCH", 0)

                Case rbIC2.Checked = True
                    SaveSettings("WaterfallwSoundCH", 1)
                Case rbIC3.Checked = True
                    SaveSettings("WaterfallwSoundCH", 2)
            End Select


        Catch ex As Exception
            DebugLog("rbIC1_Click - Error", ex.Message & " - " & ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Each label gets its color from a settings key, using the listed value as the default. The
    ''' keys are not in label order: WColor0-1 use keys 0-1, MColor0-3 use 2-5, WColor2-7 use 6-11
    ''' and SColor0-5 use 12-17. SaveColors and DefaultColors_Click must keep this same mapping.
    ''' </summary>
    Private Sub LoadColors()

        Try
            ' FromWin32 reads the integer as 0x00BBGGRR, so 255 gives pure red and 16711680 gives
            ' pure blue.
            WColor0.BackColor = System.Drawing.ColorTranslator.FromWin32(Val(GetSettings("WaterfallColor0", "0")))  'WaterfallColor0 - 0(Black)
            WColor1.BackColor = System.Drawing.ColorTranslator.FromWin32(Val(GetSettings("WaterfallColor1", "16776960"))) 'WaterfallColor1 - 16776960 (Aqua)
            WColor2.BackColor = System.Drawing.ColorTranslator.FromWin32(Val(GetSettings("WaterfallColor6", "65535"))) 'WaterfallColor6 - 65535 (Yellow)
            WColor3.BackColor = System.Drawing.ColorTranslator.FromWin32(Val(GetSettings("WaterfallColor7", "33023"))) 'WaterfallColor7 - 33023 (Orange)
            WColor4.BackColor = System.Drawing.ColorTranslator.FromWin32(Val(GetSettings("WaterfallColor8", "8388863"))) 'WaterfallColor8 - 8388863 (Pink)
            WColor5.BackColor = System.Drawing.ColorTranslator.FromWin32(Val(GetSettings("WaterfallColor9", "255"))) 'WaterfallColor9 - 255 (Red)
            WColor6.BackColor = System.Drawing.ColorTranslator.FromWin32(Val(GetSettings("WaterfallColor10", "255"))) 'WaterfallColor10 - 255 (Deep Red)
            WColor7.BackColor = System.Drawing.ColorTranslator.FromWin32(Val(GetSettings("WaterfallColor11", "255"))) 'WaterfallColor11 - 255 (Dark Red)

            SColor0.BackColor = System.Drawing.ColorTranslator.FromWin32(Val(GetSettings("WaterfallColor12", "0"))) 'WaterfallColor12 - 0 (Black)
            SColor1.BackColor = System.Drawing.ColorTranslator.FromWin32(Val(GetSettings("WaterfallColor13", "65280"))) 'WaterfallColor13 - 65280 (Green)
            SColor2.BackColor = System.Drawing.ColorTranslator.FromWin32(Val(GetSettings("WaterfallColor14", "16777215"))) 'WaterfallColor14- 16777215 (White)
            SColor3.BackColor = System.Drawing.ColorTranslator.FromWin32(Val(GetSettings("WaterfallColor15", "8421504"))) 'WaterfallColor15 - 8421504 (Gray)
            SColor4.BackColor = System.Drawing.ColorTranslator.FromWin32(Val(GetSettings("WaterfallColor16", "16776960"))) 'WaterfallColor16 - 16776960 (Aqua)
            SColor5.BackColor = System.Drawing.ColorTranslator.FromWin32(Val(GetSettings("WaterfallColor17", "16711680"))) 'WaterfallColor17 - 16711680 (Blue)

            MColor0.BackColor = System.Drawing.ColorTranslator.FromWin32(Val(GetSettings("WaterfallColor2", "16777215"))) 'WaterfallColor2 - 16777215 (White)
            MColor1.BackColor = System.Drawing.ColorTranslator.FromWin32(Val(GetSettings("WaterfallColor3", "255"))) 'WaterfallColor3 - 255 (Red)
            MColor2.BackColor = System.Drawing.ColorTranslator.FromWin32(Val(GetSettings("WaterfallColor4", "16776960"))) 'WaterfallColor4 - 16776960 (Aqua)
            MColor3.BackColor = System.Drawing.ColorTranslator.FromWin32(Val(GetSettings("WaterfallColor5", "16711680"))) 'WaterfallColor5 - 16711680 (Blue)
        Catch ex As Exception
            DebugLog("LoadColors - Error", ex.Message & " - " & ex.StackTrace)
        End Try

    End Sub

    ''' <summary>
    ''' Markers are redrawn from settings on every paint, so anything that refreshes pictlevel shows
    ''' the last saved positions.
    ''' </summary>
    Private Sub pictlevel_Paint(sender As Object, e As PaintEventArgs) Handles pictlevel.Paint

        LoadLevelSettings(e)

    End Sub

    ''' <summary>
    ''' The four MColor labels share this handler, and each label's Tag holds its number, 0 to 3. A
    ''' sender that is not a Label leaves MyListing at 0 and edits MColor0.
    ''' </summary>
    Private Sub MColor0_Click(sender As Object, e As EventArgs) Handles MColor0.Click, MColor3.Click, MColor2.Click, MColor1.Click

        Dim MyTag As Label
        Dim MyListing As Integer

        Try
            If TypeOf (sender) Is Label Then
                MyTag = CType(sender, Label)
                ' Tag is converted implicitly to Integer; a Tag that is not numeric throws and is
                ' logged by the Catch below.
                MyListing = MyTag.Tag
            End If


            Select Case MyListing
                Case 0
                    ColorDialog.Color = MColor0.BackColor
                    If ColorDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                        MColor0.BackColor = ColorDialog.Color
                    End If
                Case 1
                    ColorDialog.Color = MColor1.BackColor
                    If ColorDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                        MColor1.BackColor = ColorDialog.Color
                    End If
                Case 2
                    ColorDialog.Color = MColor2.BackColor
                    If ColorDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                        MColor2.BackColor = ColorDialog.Color
                    End If
                Case 3
                    ColorDialog.Color = MColor3.BackColor
                    If ColorDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                        MColor3.BackColor = ColorDialog.Color
                    End If
            End Select

            ' All colors are written back whether or not the dialog was confirmed, so a cancelled
            ' dialog simply re-saves the current values.
            SaveColors()
        Catch ex As Exception
            DebugLog("Mcolor3_Click - Error", ex.Message & " - " & ex.StackTrace)
        End Try

    End Sub


    ''' <summary>
    ''' Works the same way as the MColor handler for the six SColor labels, whose Tags are 0 to 5.
    ''' </summary>
    Private Sub SColor_Click(sender As Object, e As EventArgs) Handles SColor0.Click, _
    SColor1.Click, _
    SColor2.Click, _
    SColor3.Click, _
    SColor4.Click, _
    SColor5.Click

        Dim MyTag As Label
        Dim MyListing As Integer
        Try
            If TypeOf (sender) Is Label Then
                MyTag = CType(sender, Label)
                MyListing = MyTag.Tag
            End If

            Select Case MyListing
                Case 0
                    ColorDialog.Color = SColor0.BackColor
                    If ColorDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                        SColor0.BackColor = ColorDialog.Color
                    End If
                Case 1
                    ColorDialog.Color = SColor1.BackColor
                    If ColorDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                        SColor1.BackColor = ColorDialog.Color
                    End If
                Case 2
                    ColorDialog.Color = SColor2.BackColor
                    If ColorDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                        SColor2.BackColor = ColorDialog.Color
                    End If
                Case 3
                    ColorDialog.Color = SColor3.BackColor
                    If ColorDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                        SColor3.BackColor = ColorDialog.Color
                    End If
                Case 4
                    ColorDialog.Color = SColor4.BackColor
                    If ColorDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                        SColor4.BackColor = ColorDialog.Color
                    End If
                Case 5
                    ColorDialog.Color = SColor5.BackColor
                    If ColorDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                        SColor5.BackColor = ColorDialog.Color
                    End If
            End Select
            ' The save runs after the dialog for every click, even when nothing changed.
            SaveColors()
        Catch ex As Exception
            DebugLog("Scolor5_Click - Error", ex.Message & " - " & ex.StackTrace)
        End Try

    End Sub

    ''' <summary>
    ''' Works the same way as the MColor handler for the eight WColor labels, whose Tags are 0 to 7.
    ''' WColor1 to WColor6 also colour the six level markers on pictlevel.
    ''' </summary>
    Private Sub WColor_Click(sender As Object, e As EventArgs) Handles WColor0.Click, _
    WColor1.Click, _
    WColor2.Click, _
    WColor3.Click, _
    WColor4.Click, _
    WColor5.Click, _
    WColor6.Click, _
    WColor7.Click

        Dim MyTag As Label
        Dim MyListing As Integer

        Try
            If TypeOf (sender) Is Label Then
                MyTag = CType(sender, Label)
                MyListing = MyTag.Tag
            End If

            Select Case MyListing
                Case 0
                    ColorDialog.Color = WColor0.BackColor
                    If ColorDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                        WColor0.BackColor = ColorDialog.Color
                    End If
                Case 1
                    ColorDialog.Color = WColor1.BackColor
                    If ColorDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                        WColor1.BackColor = ColorDialog.Color
                    End If
                Case 2
                    ColorDialog.Color = WColor2.BackColor
                    If ColorDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                        WColor2.BackColor = ColorDialog.Color
                    End If
                Case 3
                    ColorDialog.Color = WColor3.BackColor
                    If ColorDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                        WColor3.BackColor = ColorDialog.Color
                    End If
                Case 4
                    ColorDialog.Color = WColor4.BackColor
                    If ColorDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                        WColor4.BackColor = ColorDialog.Color
                    End If
                Case 5
                    ColorDialog.Color = WColor5.BackColor
                    If ColorDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                        WColor5.BackColor = ColorDialog.Color
                    End If
                Case 6
                    ColorDialog.Color = WColor6.BackColor
                    If ColorDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                        WColor6.BackColor = ColorDialog.Color
                    End If
                Case 7
                    ColorDialog.Color = WColor7.BackColor
                    If ColorDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                        WColor7.BackColor = ColorDialog.Color
                    End If
            End Select
            ' The next paint of pictlevel creates its marker pens from the WColor colors at that
            ' moment.
            SaveColors()
        Catch ex As Exception
            DebugLog("Wcolor7_Click - Error", ex.Message & " - " & ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Writes every label color through ToWin32 under the same keys that LoadColors reads. Because
    ''' this class converts all of them in both directions, only the 0x00BBGGRR value is stored;
    ''' alpha is not kept.
    ''' </summary>
    Public Sub SaveColors()
        Try
            SaveSettings("WaterfallColor0", System.Drawing.ColorTranslator.ToWin32(WColor0.BackColor)) 'WaterfallColor0 - 0(Black)
            SaveSettings("WaterfallColor1", System.Drawing.ColorTranslator.ToWin32(WColor1.BackColor)) 'WaterfallColor1 - 16776960 (Aqua)
            SaveSettings("WaterfallColor6", System.Drawing.ColorTranslator.ToWin32(WColor2.BackColor)) 'WaterfallColor6 - 65535 (Yellow)
            SaveSettings("WaterfallColor7", System.Drawing.ColorTranslator.ToWin32(WColor3.BackColor)) 'WaterfallColor7 - 33023 (Orange)
            SaveSettings("WaterfallColor8", System.Drawing.ColorTranslator.ToWin32(WColor4.BackColor)) 'WaterfallColor8 - 8388863 (Pink)
            SaveSettings("WaterfallColor9", System.Drawing.ColorTranslator.ToWin32(WColor5.BackColor)) 'WaterfallColor9 - 255 (Red)
            SaveSettings("WaterfallColor10", System.Drawing.ColorTranslator.ToWin32(WColor6.BackColor)) 'WaterfallColor10 - 255 (Deep Red)
            SaveSettings("WaterfallColor11", System.Drawing.ColorTranslator.ToWin32(WColor7.BackColor)) 'WaterfallColor11 - 255 (Dark Red)

            SaveSettings("WaterfallColor12", System.Drawing.ColorTranslator.ToWin32(SColor0.BackColor)) 'WaterfallColor12 - 0 (Black)
            SaveSettings("WaterfallColor13", System.Drawing.ColorTranslator.ToWin32(SColor1.BackColor)) 'WaterfallColor13 - 65280 (Green)
            SaveSettings("WaterfallColor14", System.Drawing.ColorTranslator.ToWin32(SColor2.BackColor)) 'WaterfallColor14 - 16777215 (White)
            SaveSettings("WaterfallColor15", System.Drawing.ColorTranslator.ToWin32(SColor3.BackColor)) 'WaterfallColor15 - 8421504 (Gray)
            SaveSettings("WaterfallColor16", System.Drawing.ColorTranslator.ToWin32(SColor4.BackColor)) 'WaterfallColor16 - 16776960 (Aqua)
            SaveSettings("WaterfallColor17", System.Drawing.ColorTranslator.ToWin32(SColor5.BackColor)) 'WaterfallColor17 - 16711680 (Blue)

            SaveSettings("WaterfallColor2", System.Drawing.ColorTranslator.ToWin32(MColor0.BackColor)) 'WaterfallColor2 - 16777215 (White)
            SaveSettings("WaterfallColor3", System.Drawing.ColorTranslator.ToWin32(MColor1.BackColor)) 'WaterfallColor3 - 255 (Red)
            SaveSettings("WaterfallColor4", System.Drawing.ColorTranslator.ToWin32(MColor2.BackColor)) 'WaterfallColor4 - 16776960 (Aqua)
            ' Any exception here is caught without logging, so a failed write stops the remaining
            ' saves without any message.
            SaveSettings("WaterfallColor5", System.Drawing.ColorTranslator.ToWin32(MColor3.BackColor)) 'WaterfallColor5 - 16711680 (Blue)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Restores all eighteen colors and the marker positions, then reloads the labels and repaints
    ''' the markers so the UI matches what was stored.
    ''' </summary>
    Private Sub DefaultColors_Click(sender As Object, e As EventArgs) Handles DefaultColors.Click
        Dim arrData() As String
        Dim Params(60) As String
        ' 0(Black), 16776960(Aqua),65535 (Yellow), 33023 (Orange), 8388863(Pink), 255(Red), 255(DeepRred), 255(DarkRed),0(Black), 65280(Green), 16777215(White), 8421504(Gray), 16776960(Aqua), 16711680(Blue), 16777215(White), 255(Red), 16776960(Aqua),16711680(Blue)


        Try
            ' Entry i is saved under "WaterfallColor" & i, so the list is in key order rather than
            ' label order. For example, the 7th value 65535 goes to WaterfallColor6, which is
            ' WColor2's key.
            Params(0) = "0, 16776960, 16777215, 255, 16776960, 16711680, 65535, 33023, 8388863, 255, 255, 255, 0, 65280, 16777215, 8421504, 16776960, 16711680"
            arrData = Split(Params(0), ",")
            ' The loop runs exactly from 0 to 17, so the string must hold at least 18
            ' comma-separated values; Trim removes the space after each comma.
            For i As Integer = 0 To 17
                Dim par As String = Trim(arrData(i))
                Dim User As String = "WaterfallColor" & Trim(Str(i))
                SaveSettings(User, par)
            Next
            ' These default marker positions match the fallback in LoadLevelSettings.
            SaveSettings("WaterfallWaterLevelSettings", "A10A60A134A192A220A240")
            LoadColors()
            pictlevel.Refresh()
        Catch ex As Exception
            DebugLog("DefaultColors_Click - Error", ex.Message & " - " & ex.StackTrace)
        End Try


    End Sub

    ''' <summary>
    ''' Moves the grabbed marker while the left button is down. Each Refresh repaints through
    ''' LoadLevelSettings, which reloads the SigLevel fields from settings. The new X is assigned
    ''' after that reload and saved before the final Refresh, and this order keeps the drag from
    ''' snapping back.
    ''' </summary>
    Private Sub pictlevel_MouseMove(sender As Object, e As MouseEventArgs) Handles pictlevel.MouseMove
        Dim G As Graphics
        Dim pen1 As New Pen(WColor1.BackColor, 3)
        Dim pen2 As New Pen(WColor2.BackColor, 3)
        Dim pen3 As New Pen(WColor3.BackColor, 3)
        Dim pen4 As New Pen(WColor4.BackColor, 3)
        Dim pen5 As New Pen(WColor5.BackColor, 3)
        Dim pen6 As New Pen(WColor6.BackColor, 3)
        Dim p1 As Point
        Dim p2 As Point

        ' The Graphics object from CreateGraphics is released in Finally, which also runs when
        ' Exit Sub leaves early.
        G = pictlevel.CreateGraphics
        Try
            pictlevel.Refresh()
            If (e.Button = Windows.Forms.MouseButtons.Left) Then
                ' Dragging is limited to X from 1 to 253; a point outside this range is ignored
                ' and nothing is saved.
                If e.X > 253 Or e.X < 1 Then Exit Sub
                If (e.Button = Windows.Forms.MouseButtons.Left) Then
                    ' indicator n moves SigLevel(n-1) and draws it with the pen built from WColor
                    ' n, matching the pens used in LoadLevelSettings.
                    If indicator = 1 Then
                        SigLevel0 = Int(e.X)
                        p1 = New Point(SigLevel0, 1)
                        p2 = New Point(SigLevel0, 25)
                        G.DrawLine(pen1, p1, p2)
                    ElseIf indicator = 2 Then
                        SigLevel1 = Int(e.X)
                        p1 = New Point(SigLevel1, 1)
                        p2 = New Point(SigLevel1, 25)
                        G.DrawLine(pen2, p1, p2)
                    ElseIf indicator = 3 Then
                        SigLevel2 = Int(e.X)
                        p1 = New Point(SigLevel2, 1)
                        p2 = New Point(SigLevel2, 25)
                        G.DrawLine(pen3, p1, p2)
                    ElseIf indicator = 4 Then
                        SigLevel3 = Int(e.X)
                        p1 = New Point(SigLevel3, 1)
                        p2 = New Point(SigLevel3, 25)
                        G.DrawLine(pen4, p1, p2)
                    ElseIf indicator = 5 Then
                        SigLevel4 = Int(e.X)
                        p1 = New Point(SigLevel4, 1)
                        p2 = New Point(SigLevel4, 25)
                        G.DrawLine(pen5, p1, p2)
                    ElseIf indicator = 6 Then
                        SigLevel5 = Int(e.X)
                        p1 = New Point(SigLevel5, 1)
                        p2 = New Point(SigLevel5, 25)
                        G.DrawLine(pen6, p1, p2)
                    End If
                End If
            End If
            ' The string is saved on every mouse move, even with no button pressed. Str adds a
            ' leading space, so values are saved as "A 10A 60...", which still converts back to
            ' integers when read.
            SaveSettings("WaterfallWaterLevelSettings", "A" & Str(SigLevel0) & "A" & Str(SigLevel1) & "A" & Str(SigLevel2) & "A" & Str(SigLevel3) & "A" & Str(SigLevel4) & "A" & Str(SigLevel5))
            pictlevel.Refresh()
        Catch ex As Exception
            DebugLog("Pictlevel_Click - Error", ex.Message & " - " & ex.StackTrace)

        Finally
            pen1.Dispose()
            pen2.Dispose()
            pen3.Dispose()
            pen4.Dispose()
            pen5.Dispose()
            pen6.Dispose()
            G.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Clearing indicator releases the marker, so later moves only re-save the current positions.
    ''' </summary>
    Private Sub pictlevel_MouseUp(sender As Object, e As MouseEventArgs) Handles pictlevel.MouseUp
        indicator = 0
    End Sub
    ''' <summary>
    ''' 0 means no marker is held; 1 to 6 name the marker chosen in MouseDown.
    ''' </summary>
    Private indicator As Integer
    ''' <summary>
    ''' Hit-tests the six markers in order. And binds tighter than Or, so each test means an exact
    ''' match or within 2 pixels either side. With SigLevel1 = 60, a click at X = 62 passes 62 &gt;
    ''' 57 and 62 &lt; 63 and sets indicator 2; if two markers overlap, the lower-numbered one wins.
    ''' </summary>
    Private Sub pictlevel_MouseDown(sender As Object, e As MouseEventArgs) Handles pictlevel.MouseDown

        Try
            If e.X > 253 Or e.X < 1 Then Exit Sub
            If e.Button = Windows.Forms.MouseButtons.Left Then
                If Int(e.X) = SigLevel0 Or Int(e.X) > SigLevel0 - 3 And Int(e.X) < SigLevel0 + 3 Then
                    indicator = 1
                ElseIf Int(e.X) = SigLevel1 Or Int(e.X) > SigLevel1 - 3 And Int(e.X) < SigLevel1 + 3 Then
                    indicator = 2
                ElseIf Int(e.X) = SigLevel2 Or Int(e.X) > SigLevel2 - 3 And Int(e.X) < SigLevel2 + 3 Then
                    indicator = 3
                ElseIf Int(e.X) = SigLevel3 Or Int(e.X) > SigLevel3 - 3 And Int(e.X) < SigLevel3 + 3 Then
                    indicator = 4
                ElseIf Int(e.X) = SigLevel4 Or Int(e.X) > SigLevel4 - 3 And Int(e.X) < SigLevel4 + 3 Then
                    indicator = 5
                ElseIf Int(e.X) = SigLevel5 Or Int(e.X) > SigLevel5 - 3 And Int(e.X) < SigLevel5 + 3 Then
                    indicator = 6
                End If
            End If
        Catch ex As Exception
            DebugLog("pictLevel_Mousedown - Error", ex.Message & " - " & ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' X pixel positions of the six markers, filled from settings by LoadLevelSettings on each
    ''' paint; MouseDown depends on a paint having happened first.
    ''' </summary>
    Private SigLevel0 As Integer
    Private SigLevel1 As Integer
    Private SigLevel2 As Integer
    Private SigLevel3 As Integer
    Private SigLevel4 As Integer
    Private SigLevel5 As Integer

    ''' <summary>
    ''' Loading settings here ensures the device list, colors and channel choice are ready before
    ''' the form is shown.
    ''' </summary>
    Private Sub CwGetPath2_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LoadWaterfallSettings()
    End Sub

    Private Sub CwGetPath2_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
    End Sub

    ''' <summary>
    ''' Lets the user browse for an executable and stores the chosen path under "fldigiPath", also
    ''' showing it in TxtOpenfldigi; a cancelled dialog changes nothing.
    ''' </summary>
    Private Sub BtnOpenFLDG_Click(sender As Object, e As EventArgs) Handles BtnOpenFLDG.Click
        OpenFldigidialog.Filter = "EXE Files (*.exe*)|*.exe"
        If OpenFldigidialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim BrowseName As String = OpenFldigidialog.FileName
            TxtOpenfldigi.Text = BrowseName
            SaveSettings("fldigiPath", BrowseName)

        End If
    End Sub

    ''' <summary>
    ''' Parses the saved marker string and draws each marker as a 3-pixel vertical line from y = 1
    ''' to y = 25 on the paint surface. It also leaves the SigLevel fields set for the mouse
    ''' handlers. The Graphics object belongs to the paint event, so only the pens are disposed
    ''' here.
    ''' </summary>
    Public Sub LoadLevelSettings(ByVal e As PaintEventArgs)
        Dim SigLevels As String
        Dim arrData() As String
        Dim pen1 As New Pen(WColor1.BackColor, 3)
        Dim pen2 As New Pen(WColor2.BackColor, 3)
        Dim pen3 As New Pen(WColor3.BackColor, 3)
        Dim pen4 As New Pen(WColor4.BackColor, 3)
        Dim pen5 As New Pen(WColor5.BackColor, 3)
        Dim pen6 As New Pen(WColor6.BackColor, 3)

        Try

            SigLevels = GetSettings("WaterfallWaterLevelSettings", "A10A60A134A192A220A240")


            ' Because the string starts with "A", element 0 is empty. "A10A60A134A192A220A240"
            ' splits into "", "10", "60", "134", "192", "220", "240", so the markers take elements
            ' 1 to 6.
            arrData = Split(SigLevels, "A")

            ' Each piece is converted implicitly to Integer. If a piece is not numeric or the
            ' string has fewer than seven parts, an exception is thrown and logged, and the lines
            ' after it are not drawn.
            SigLevel0 = arrData(1)
            SigLevel1 = arrData(2)
            SigLevel2 = arrData(3)
            SigLevel3 = arrData(4)
            SigLevel4 = arrData(5)
            SigLevel5 = arrData(6)

            Dim p1 As New Point(SigLevel0, 1)
            Dim p2 As New Point(SigLevel0, 25)
            e.Graphics.DrawLine(pen1, p1, p2)

            p1 = New Point(SigLevel1, 1)
            p2 = New Point(SigLevel1, 25)
            e.Graphics.DrawLine(pen2, p1, p2)

            p1 = New Point(SigLevel2, 1)
            p2 = New Point(SigLevel2, 25)
            e.Graphics.DrawLine(pen3, p1, p2)

            p1 = New Point(SigLevel3, 1)
            p2 = New Point(SigLevel3, 25)
            e.Graphics.DrawLine(pen4, p1, p2)

            p1 = New Point(SigLevel4, 1)
            p2 = New Point(SigLevel4, 25)
            e.Graphics.DrawLine(pen5, p1, p2)

            p1 = New Point(SigLevel5, 1)
            p2 = New Point(SigLevel5, 25)
            e.Graphics.DrawLine(pen6, p1, p2)
        Catch ex As Exception
            DebugLog("LoadLevelSettings - Error", ex.Message & " - " & ex.StackTrace)
        Finally
            pen1.Dispose()
            pen2.Dispose()
            pen3.Dispose()
            pen4.Dispose()
            pen5.Dispose()
            pen6.Dispose()

        End Try

    End Sub


    ' Declare the WAVEINCAPS structure
    '    - wMid          : Manufacturer identifier of the device driver for the WAVEIN out device.
    '    - wPid          : Product identifier of the WAVEIN output device.
    '    - vDriverVersion: Version number of the devide driver for the WAVEIN output device.
    '    - szPname       : Product name of WAVEIN output device.
    '    - dwFormats     : Standard formats that are supported.
    '    - wChannels     : Number of source channels supported.
    '    - wReserved     : Packing structure for alignment
    <StructLayout(LayoutKind.Sequential, CharSet:=CharSet.Auto)> _
Public Structure WAVEINCAPS
        ''' <summary>
        ''' LayoutKind.Sequential makes the fields marshal in declaration order, so their order and
        ''' sizes must match the native device-caps structure. szPname is a fixed 32-character
        ''' buffer whose character width follows CharSet.Auto, as the Declare Auto calls do.
        ''' </summary>
        Dim wMid As Short
        Dim wPid As Short
        Dim vDriverVersion As Integer
        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=32)> Public szPname As String
        Dim dwFormats As Integer
        ''' <summary>
        ''' DetectSoundcard reads this value to label a device "(M)" when it is 1 and "(S)"
        ''' otherwise.
        ''' </summary>
        Dim wChannels As Short
        Dim wReserved1 As Short
    End Structure

    ' Declare the WAVEOUTCAPS structure
    '    - wMid          : Manufacturer identifier of the device driver for the WAVEOUT out device.
    '    - wPid          : Product identifier of the WAVEOUT output device.
    '    - vDriverVersion: Version number of the devide driver for the WAVEOUT output device.
    '    - szPname       : Product name of WAVEOUT output device.
    '    - dwFormats     : Standard formats that are supported.
    '    - wChannels     : Number of source channels supported.
    '    - wReserved     : Packing structure for alignment
    '    - dwSupport     : Functionality supported by the driver.
    <StructLayout(LayoutKind.Sequential, CharSet:=CharSet.Auto)> _
Public Structure WAVEOUTCAPS
        ''' <summary>
        ''' Follows the same sequential layout rule as WAVEINCAPS, with an extra trailing dwSupport
        ''' field. It is the structure type taken by waveOutGetDevCaps.
        ''' </summary>
        Dim wMid As Short
        Dim wPid As Short
        Dim vDriverVersion As Integer
        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=32)> Public szPname As String
        Dim dwFormats As Integer
        Dim wChannels As Short
        Dim wReserved As Short
        Dim dwSupport As Integer
    End Structure

End Class
