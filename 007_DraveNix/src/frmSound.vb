' Settings dialog for the MMVARI sound, keying, colour and station options. Load reads each stored
' value through GetSettings into the controls, and each control's change or click handler writes
' its own value straight back with SaveSettings, so btnOK only closes the form. The AFSK/FSK
' choice decides which controls are enabled, both in Load and in the two radio handlers.
' Waterfall, spectrum and marker colours live as label back colours; LoadColors reads them as a
' set and SaveColors rewrites them as a full set. The level strip pictlevel is painted from stored
' marker positions, which also feed the mouse handlers through the SigLevel fields.
Imports System.IO.Ports

Public Class frmSound

#Region " Common variable declarations "

    ''' <summary>
    ''' Keying line read in Load: "RTS", "DTR" or "None", the last forced when the stored PTT port
    ''' is "None".
    ''' </summary>
    Private SignalLine As String = ""
    ''' <summary>
    ''' Transmit mode read in Load; "AFSK" selects the AFSK layout and any other value the FSK
    ''' layout.
    ''' </summary>
    Private MMVARIType As String = ""
    ''' <summary>
    ''' Index into Sound.DeviceListIn, or -1 for no selection; this is the value stored under
    ''' MMVARIDeviceIn.
    ''' </summary>
    Private DeviceIn As Integer
    Private DeviceOut As Integer
    ''' <summary>
    ''' Name of the chosen PTT serial port, or "None", matching the entry inserted at the top of
    ''' cboMMVARIComport.
    ''' </summary>
    Private portSelection As String
    Private base1 As Long
    Private base12 As Long
    ''' <summary>
    ''' SigLevel0 to SigLevel5 hold the x positions of the six level markers; LoadLevelSettings
    ''' refills them on every paint of pictlevel and pictlevel_MouseDown tests clicks against them.
    ''' </summary>
    Private SigLevel0 As Integer
    Private SigLevel1 As Integer
    Private SigLevel2 As Integer
    Private SigLevel3 As Integer
    Private SigLevel4 As Integer
    Private SigLevel5 As Integer
    ''' <summary>
    ''' Set to 1 to 6 by pictlevel_MouseDown for the marker chosen, and cleared to 0 on mouse up.
    ''' </summary>
    Private indicator As Integer

#End Region

    ''' <summary>
    ''' Stores the list position, not the device name; Load maps a position beyond the current list
    ''' to -1.
    ''' </summary>
    Private Sub cboDeviceOut_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboDeviceOut.SelectedIndexChanged
        DeviceOut = cboDeviceOut.SelectedIndex
        SaveSettings("MMVARIDeviceOut", DeviceOut)
    End Sub

    ''' <summary>
    ''' Saves the item text, either "None" or a name returned by SerialPort.GetPortNames.
    ''' </summary>
    Private Sub cboMMVARIComport_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboMMVARIComport.SelectedIndexChanged
        portSelection = cboMMVARIComport.SelectedItem
        SaveSettings("MMVARIPTTPort", portSelection)
    End Sub

    Private Sub cboDeviceIn_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboDeviceIn.SelectedIndexChanged
        DeviceIn = cboDeviceIn.SelectedIndex
        SaveSettings("MMVARIDeviceIn", DeviceIn)
    End Sub

    ''' <summary>
    ''' Fires on both checking and unchecking, so the Else branch sets the FSK layout when the user
    ''' moves to FSK; only the checked branch saves the mode, since the FSK value is saved by
    ''' rbMMVARIFSK_Click.
    ''' </summary>
    Private Sub rbMMVARIAFSK_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbMMVARIAFSK.CheckedChanged
        If rbMMVARIAFSK.Checked = True Then
            Label3.Enabled = True
            chkMMVARIKeyingLineRTS.Enabled = True
            chkMMVARIKeyingLineDTR.Enabled = True
            cboMMVARIComport.Enabled = True
            Label5.Enabled = True
            cmbMMVARIFSKPortType.Enabled = False
            Label6.Enabled = False
            MMVARIFskTXFreq.Enabled = False
            Label4.Enabled = False
            SaveSettings("MMVARIType", "AFSK")
        Else
            Label3.Enabled = False
            chkMMVARIKeyingLineRTS.Enabled = False
            chkMMVARIKeyingLineDTR.Enabled = False
            Label5.Enabled = False
            Label6.Enabled = True
            cmbMMVARIFSKPortType.Enabled = True
            MMVARIFskTXFreq.Enabled = True
            Label4.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Handles Click rather than CheckedChanged, so it runs for user clicks but not when Load sets
    ''' rbMMVARIFSK.Checked.
    ''' </summary>
    Private Sub rbMMVARIFSK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbMMVARIFSK.Click
        If rbMMVARIFSK.Checked = True Then
            Label6.Enabled = True
            cmbMMVARIFSKPortType.Enabled = True
            SaveSettings("MMVARIType", "FSK")
            ' Index 0 is the "None" entry Load inserts, so choosing FSK stores "None" as the PTT
            ' port; when the index changes this also raises cboMMVARIComport_SelectedIndexChanged,
            ' which saves the same value.
            cboMMVARIComport.SelectedIndex = 0
            SaveSettings("MMVARIPTTPort", cboMMVARIComport.SelectedItem)
            cboMMVARIComport.Enabled = False
            MMVARIFskTXFreq.Enabled = True
            Label4.Enabled = True
        Else
            Label6.Enabled = False
            cmbMMVARIFSKPortType.Enabled = False
            MMVARIFskTXFreq.Enabled = False
            Label4.Enabled = False
        End If
    End Sub

    Private Sub frmSound_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Matches the main window's background.
        BackColor = MainMMV.BackColor
        ' A stored device index beyond the end of the current list becomes -1, which leaves the
        ' combo unselected; e.g. a saved 3 with only two devices (UBound 1) becomes -1.
        DeviceIn = GetSettings("MMVARIDeviceIn", CStr(-1))
        If DeviceIn > UBound(Sound.DeviceListIn) Then DeviceIn = -1
        DeviceOut = GetSettings("MMVARIDeviceOut", CStr(-1))
        If DeviceOut > UBound(Sound.DeviceListOut) Then DeviceOut = -1
        portSelection = GetSettings("MMVARIPTTPort", "None")
        ' Serial port names are added first and "None" is inserted at index 0 after them, the
        ' position rbMMVARIFSK_Click relies on.
        cboMMVARIComport.Items.AddRange(System.IO.Ports.SerialPort.GetPortNames())
        cboMMVARIComport.Items.Insert(0, "None")
        ' Selecting the saved port can raise cboMMVARIComport_SelectedIndexChanged, which writes
        ' the same value back.
        cboMMVARIComport.SelectedItem = portSelection
        ' Each device list is filled before its SelectedIndex is set, because an index other than
        ' -1 on an empty list would throw.
        cboDeviceIn.Items.Clear()
        cboDeviceIn.Items.AddRange(Sound.DeviceListIn)
        cboDeviceIn.SelectedIndex = DeviceIn
        cboDeviceOut.Items.Clear()
        cboDeviceOut.Items.AddRange(Sound.DeviceListOut)
        cboDeviceOut.SelectedIndex = DeviceOut
        ' With no PTT port neither check box is ticked, but the stored keying line itself is left
        ' as it was.
        SignalLine = GetSettings("MMVARIKeyingLine", "RTS")
        If portSelection = "None" Then
            SignalLine = "None"
        End If
        Select Case SignalLine

            Case "RTS"
                ' Checking RTS runs chkMMVARIKeyingLineRTS_CheckedChanged, which saves "RTS" again
                ' and clears DTR.
                chkMMVARIKeyingLineRTS.Checked = True

            Case "DTR"
                chkMMVARIKeyingLineDTR.Checked = True

            Case "None"

        End Select
        ' Only the exact string "AFSK" chooses the AFSK layout; any other stored value, including
        ' "FSK", takes the Else branch.
        MMVARIType = GetSettings("MMVARIType", "AFSK")
        If MMVARIType = "AFSK" Then
            Label3.Enabled = True
            chkMMVARIKeyingLineRTS.Enabled = True
            chkMMVARIKeyingLineDTR.Enabled = True
            cboMMVARIComport.Enabled = True
            Label5.Enabled = True
            cmbMMVARIFSKPortType.Enabled = False
            Label6.Enabled = False
            ' Setting this raises rbMMVARIAFSK_CheckedChanged, which repeats the enabling and
            ' saves "AFSK".
            rbMMVARIAFSK.Checked = True
            MMVARIFskTXFreq.Enabled = False
            Label4.Enabled = False
        Else
            Label3.Enabled = False
            chkMMVARIKeyingLineRTS.Enabled = False
            chkMMVARIKeyingLineDTR.Enabled = False
            Label5.Enabled = False
            cboMMVARIComport.Enabled = False
            Label6.Enabled = True
            cmbMMVARIFSKPortType.Enabled = True
            ' Setting FSK here does not run rbMMVARIFSK_Click, so the port is not reset to "None"
            ' during load.
            rbMMVARIFSK.Checked = True
            MMVARIFskTXFreq.Enabled = True
            Label4.Enabled = True
        End If
        ' Restored by matching the item text saved by cmbMMVARIFSKPortType_SelectedIndexChanged.
        cmbMMVARIFSKPortType.SelectedItem = GetSettings("MMVARIFSKPortType", "Select")
        MMVARIFskTXFreq.Text = GetSettings("MMVARIFSKTXFreqRTTY", "2210")
        ' Window colours are stored as signed ARGB integers from Color.ToArgb and rebuilt with
        ' Color.FromArgb after Val turns the text into a number; the waterfall colours use the
        ' Win32 form instead.
        lblSetMyCallsignColor.BackColor = Color.FromArgb(Val(GetSettings("MMVARIMyCallsignColor", "-65536")))
        lblSetRXBackcolor.BackColor = Color.FromArgb(Val(GetSettings("MMVARIRXWindowBackColor", "-1")))
        lblSetRXTextColor.BackColor = Color.FromArgb(Val(GetSettings("MMVARIRXWindowTextColor", "-16777216")))
        lblSetCallsignColor.BackColor = Color.FromArgb(Val(GetSettings("MMVARICallsignColor", "-65536"))) 'Sets the ColorLabels to the required back color
        lblSetTXBackColor.BackColor = Color.FromArgb(Val(GetSettings("MMVARITXWindowBackColor", "-1")))
        lblSetTXTextColor.BackColor = Color.FromArgb(Val(GetSettings("MMVARITXWindowTextColor", "-16777216")))
        ' The font setting is "name,size": Split gives the name in element 0 and the size text in
        ' element 1, which is converted to the Font size; btnSetMMVARIFont_Click writes the same
        ' format.
        Dim MMVARIWFont As String() = Split(GetSettings("MMVARIWindowFont", "Microsoft Sans Serif,12"), ",")
        Dim MMVARIWFontStyle As New Font(MMVARIWFont(0), MMVARIWFont(1))
        txtRXFontName.Text = GetSettings("MMVARIWindowFont", "Microsoft Sans Serif,12")
        txtRXFontName.Font = MMVARIWFontStyle
        MMVARISpectLowerLimit.Text = GetSettings("MMVARISpectLowerLimit", "250")
        MMVARISpectUpperLimit.Text = GetSettings("MMVARISpectUpperLimit", "2700")
        ' Sets the level-strip tooltip and loads the waterfall, spectrum and marker swatch
        ' colours.
        LoadWaterfallSettings()
        ' Stored channel 0, 1 or 2 selects rbIC1, rbIC2 or rbIC3, the mapping rbIC_Click writes;
        ' any other value leaves all three unchecked.
        Dim ICHAN As Double = Val(GetSettings("MMVARIWaterfallwSoundCH", "0"))
        Select Case ICHAN
            Case 0
                rbIC1.Checked = True
            Case 2
                rbIC3.Checked = True
            Case 1
                rbIC2.Checked = True
        End Select
        ' Each assignment raises that box's TextChanged handler, which saves the same text back.
        txtMyCall.Text = GetSettings("MMVARIMyCall", "")
        txtMyName.Text = GetSettings("MMVARIMyName", "")
        txtMyQTH.Text = GetSettings("MMVARIMyQTH", "")
        txtMyCounty.Text = GetSettings("MMVARIMyCounty", "")
        txtMyGrid.Text = GetSettings("MMVARIMyGrid", "")
        txtMyTenTen.Text = GetSettings("MMVARIMyTenTen", "")
        txtMyVP.Text = GetSettings("MMVARIMyVP", "")
        txtMyEPC.Text = GetSettings("MMVARIMyEPC", "")
        txtMy070.Text = GetSettings("MMVARIMy070", "")
        txtMyEmail.Text = GetSettings("MMVARIMyEmail", "")
        txtMyWeb.Text = GetSettings("MMVARIMyWeb", "")
    End Sub

    ''' <summary>
    ''' RTS and DTR behave as exclusive choices: checking one saves it and unchecks the other.
    ''' Unchecking saves nothing, so the last checked line stays stored even when both boxes end up
    ''' clear.
    ''' </summary>
    Private Sub chkMMVARIKeyingLineRTS_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkMMVARIKeyingLineRTS.CheckedChanged
        If chkMMVARIKeyingLineRTS.Checked = True Then
            SaveSettings("MMVARIKeyingLine", "RTS")
            chkMMVARIKeyingLineDTR.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Handles CheckStateChanged rather than CheckedChanged; for a two-state check box both fire on
    ''' the same changes.
    ''' </summary>
    Private Sub chkMMVARIKeyingLineDTR_CheckStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkMMVARIKeyingLineDTR.CheckStateChanged
        If chkMMVARIKeyingLineDTR.Checked = True Then
            SaveSettings("MMVARIKeyingLine", "DTR")
            chkMMVARIKeyingLineRTS.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Saves on every keystroke, with no check that the text is a number.
    ''' </summary>
    Private Sub MMVARIFskTXFreq_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MMVARIFskTXFreq.TextChanged
        SaveSettings("MMVARIFSKTXFreqRTTY", MMVARIFskTXFreq.Text)
    End Sub

    ''' <summary>
    ''' Cancel leaves both the swatch and the stored value unchanged; OK stores the colour as an
    ''' ARGB integer string, the form Load reads back with FromArgb.
    ''' </summary>
    Private Sub lblSetRXBackcolor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblSetRXBackcolor.Click
        If ColorDialog.ShowDialog = Windows.Forms.DialogResult.Cancel Then Return
        lblSetRXBackcolor.BackColor = ColorDialog.Color
        SaveSettings("MMVARIRXWindowBackColor", ColorDialog.Color.ToArgb.ToString)
    End Sub

    Private Sub lblSetRXTextColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblSetRXTextColor.Click
        If ColorDialog.ShowDialog = Windows.Forms.DialogResult.Cancel Then Return
        lblSetRXTextColor.BackColor = ColorDialog.Color
        SaveSettings("MMVARIRXWindowTextColor", ColorDialog.Color.ToArgb.ToString)
    End Sub

    Private Sub lblSetTXBackColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblSetTXBackColor.Click
        If ColorDialog.ShowDialog = Windows.Forms.DialogResult.Cancel Then Return
        lblSetTXBackColor.BackColor = ColorDialog.Color
        SaveSettings("MMVARITXWindowBackColor", ColorDialog.Color.ToArgb.ToString)
    End Sub

    Private Sub lblSetCallsignColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblSetCallsignColor.Click
        If ColorDialog.ShowDialog = Windows.Forms.DialogResult.Cancel Then Return
        lblSetCallsignColor.BackColor = ColorDialog.Color
        SaveSettings("MMVARICallsignColor", ColorDialog.Color.ToArgb.ToString)
    End Sub

    Private Sub lblSetMyCallsignColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblSetMyCallsignColor.Click
        If ColorDialog.ShowDialog = Windows.Forms.DialogResult.Cancel Then Return
        lblSetMyCallsignColor.BackColor = ColorDialog.Color
        SaveSettings("MMVARIMyCallsignColor", ColorDialog.Color.ToArgb.ToString)
    End Sub

    Private Sub lblSetTXTextColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblSetTXTextColor.Click
        If ColorDialog.ShowDialog = Windows.Forms.DialogResult.Cancel Then Return
        lblSetTXTextColor.BackColor = ColorDialog.Color
        SaveSettings("MMVARITXWindowTextColor", ColorDialog.Color.ToArgb.ToString)
    End Sub

    ' The waterfall (WColor) and spectrum (SColor) swatches are edited like the MColor ones and all
    ' colours saved; WColor1 to WColor6 also colour the level markers.
    Private Sub WColor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles WColor0.Click, WColor1.Click, WColor2.Click, WColor3.Click, WColor4.Click, WColor5.Click, WColor6.Click, WColor7.Click, SColor0.Click, SColor1.Click, SColor2.Click, SColor3.Click, SColor4.Click, SColor5.Click
        ' Every handled control is a Label swatch, so the cast holds; the dialog opens on the
        ' swatch's current colour.
        Dim swatch As Label = CType(sender, Label)
        ColorDialog.Color = swatch.BackColor
        If ColorDialog.ShowDialog = Windows.Forms.DialogResult.OK Then swatch.BackColor = ColorDialog.Color
        ' SaveColors runs even after Cancel, rewriting all eighteen stored colours.
        SaveColors()
        ' Repainting redraws the markers with the WColor1 to WColor6 colours, which may just have
        ' changed.
        pictlevel.Refresh()
    End Sub

    Private Sub btnSetMMVARIFont_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetMMVARIFont.Click
        If FontDialog.ShowDialog = Windows.Forms.DialogResult.Cancel Then Return
        txtRXFontName.Font = FontDialog.Font
        ' Only name and size are kept, joined by a comma in the form Load splits; style and other
        ' font attributes are not stored.
        txtRXFontName.Text = FontDialog.Font.Name & "," & FontDialog.Font.Size
        SaveSettings("MMVARIWindowFont", txtRXFontName.Text)
    End Sub

    Private Sub cmbMMVARIFSKPortType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbMMVARIFSKPortType.SelectedIndexChanged
        ' Saves the item text, which Load restores through SelectedItem.
        SaveSettings("MMVARIFSKPortType", cmbMMVARIFSKPortType.SelectedItem.ToString)
    End Sub

    ''' <summary>
    ''' Chr(13) breaks the tooltip onto a second line; the colours are loaded after the tip is set.
    ''' </summary>
    Public Sub LoadWaterfallSettings()
        'Load the waterfall Color Selections
        Dim tip As String = " This window represents the signal strength of a signal being recieved." _
        & " The colored bars represent the colors shown on the waterfall at varied signal strengths." & Chr(13) _
        & "To change the signal strength for each of the 6 colors click on the color bar and drag it to the setting you want to use."
        ToolTip1.SetToolTip(pictlevel, tip)
        LoadColors()
    End Sub

    ''' <summary>
    ''' Colours are stored in Win32 form via ColorTranslator.ToWin32 and read back with FromWin32.
    ''' Key numbers do not follow swatch numbers: WColor0 and WColor1 use keys 0 and 1, MColor0 to
    ''' MColor3 keys 2 to 5, WColor2 to WColor7 keys 6 to 11, and SColor0 to SColor5 keys 12 to 17;
    ''' SaveColors and DefaultColors_Click use the same mapping.
    ''' </summary>
    Private Sub LoadColors()
        Try
            WColor0.BackColor = ColorTranslator.FromWin32(Val(GetSettings("MMVARIWaterfallColor0", "0")))
            WColor1.BackColor = ColorTranslator.FromWin32(Val(GetSettings("MMVARIWaterfallColor1", "16776960")))
            WColor2.BackColor = ColorTranslator.FromWin32(Val(GetSettings("MMVARIWaterfallColor6", "65535")))
            WColor3.BackColor = ColorTranslator.FromWin32(Val(GetSettings("MMVARIWaterfallColor7", "33023")))
            WColor4.BackColor = ColorTranslator.FromWin32(Val(GetSettings("MMVARIWaterfallColor8", "8388863")))
            WColor5.BackColor = ColorTranslator.FromWin32(Val(GetSettings("MMVARIWaterfallColor9", "255")))
            WColor6.BackColor = ColorTranslator.FromWin32(Val(GetSettings("MMVARIWaterfallColor10", "255")))
            WColor7.BackColor = ColorTranslator.FromWin32(Val(GetSettings("MMVARIWaterfallColor11", "255")))

            SColor0.BackColor = ColorTranslator.FromWin32(Val(GetSettings("MMVARIWaterfallColor12", "0")))
            SColor1.BackColor = ColorTranslator.FromWin32(Val(GetSettings("MMVARIWaterfallColor13", "65280")))
            SColor2.BackColor = ColorTranslator.FromWin32(Val(GetSettings("MMVARIWaterfallColor14", "16777215")))
            SColor3.BackColor = ColorTranslator.FromWin32(Val(GetSettings("MMVARIWaterfallColor15", "8421504")))
            SColor4.BackColor = ColorTranslator.FromWin32(Val(GetSettings("MMVARIWaterfallColor16", "16776960")))
            SColor5.BackColor = ColorTranslator.FromWin32(Val(GetSettings("MMVARIWaterfallColor17", "16711680")))

            MColor0.BackColor = ColorTranslator.FromWin32(Val(GetSettings("MMVARIWaterfallColor2", "16777215")))
            MColor1.BackColor = ColorTranslator.FromWin32(Val(GetSettings("MMVARIWaterfallColor3", "255")))
            MColor2.BackColor = ColorTranslator.FromWin32(Val(GetSettings("MMVARIWaterfallColor4", "16776960")))
            MColor3.BackColor = ColorTranslator.FromWin32(Val(GetSettings("MMVARIWaterfallColor5", "16711680")))
        Catch ex As Exception
            ' An error stops loading at the failing swatch; swatches before it keep their new
            ' colours and those after it their previous ones.
            DebugLog("LoadColors - Error", ex.Message & " - " & ex.StackTrace)
        End Try
    End Sub

    Private Sub pictlevel_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pictlevel.Paint
        ' Markers are drawn on every paint, so they reappear after any redraw and follow each
        ' Refresh of pictlevel.
        LoadLevelSettings(e)
    End Sub

    ''' <summary>
    ''' Reads the six marker positions from a string like "A10A60A134A192A220A240": Split on "A"
    ''' gives an empty element 0 and 10, 60, 134, 192, 220 and 240 in elements 1 to 6, which become
    ''' SigLevel0 to SigLevel5. Each is drawn as a 3-pixel vertical line from y 1 to y 25 in the
    ''' colour of WColor1 to WColor6 in turn.
    ''' </summary>
    Public Sub LoadLevelSettings(ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim penradio1 As New Pen(WColor1.BackColor, 3)
        Dim penradio2 As New Pen(WColor2.BackColor, 3)
        Dim penradio3 As New Pen(WColor3.BackColor, 3)
        Dim penradio4 As New Pen(WColor4.BackColor, 3)
        Dim penradio5 As New Pen(WColor5.BackColor, 3)
        Dim penradio6 As New Pen(WColor6.BackColor, 3)
        Try
            Dim Settings As String = GetSettings("MMVARIWaterfallWaterLevelSettings", "A10A60A134A192A220A240")
            Dim SigCenter() As String = Split(Settings, "A")
            ' The string-to-Integer conversion is implicit; a non-numeric part, or fewer than six
            ' parts, throws before any line is drawn and is logged, while fields assigned earlier
            ' keep their new values.
            SigLevel0 = SigCenter(1)
            SigLevel1 = SigCenter(2)
            SigLevel2 = SigCenter(3)
            SigLevel3 = SigCenter(4)
            SigLevel4 = SigCenter(5)
            SigLevel5 = SigCenter(6)
            Dim d As New Point(SigLevel0, 1)
            Dim f As New Point(SigLevel0, 25)
            e.Graphics.DrawLine(penradio1, d, f)
            d = New Point(SigLevel1, 1)
            f = New Point(SigLevel1, 25)
            e.Graphics.DrawLine(penradio2, d, f)
            d = New Point(SigLevel2, 1)
            f = New Point(SigLevel2, 25)
            e.Graphics.DrawLine(penradio3, d, f)
            d = New Point(SigLevel3, 1)
            f = New Point(SigLevel3, 25)
            e.Graphics.DrawLine(penradio4, d, f)
            d = New Point(SigLevel4, 1)
            f = New Point(SigLevel4, 25)
            e.Graphics.DrawLine(penradio5, d, f)
            d = New Point(SigLevel5, 1)
            f = New Point(SigLevel5, 25)
            e.Graphics.DrawLine(penradio6, d, f)
        Catch ex As Exception
            DebugLog("LoadLevelSettings - Error", ex.Message & " - " & ex.StackTrace)
        Finally
            ' The pens are created before the Try so Finally can dispose all six, also after a
            ' logged error.
            penradio1.Dispose() : penradio2.Dispose() : penradio3.Dispose() : penradio4.Dispose() : penradio5.Dispose() : penradio6.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' The swatch number comes from the label's Tag, expected to be 0 to 3; a sender that is not a
    ''' Label leaves n at 0 and edits MColor0, and a non-numeric Tag throws in CInt and is logged.
    ''' </summary>
    Private Sub MColor0_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MColor0.Click, MColor1.Click, MColor2.Click, MColor3.Click
        Dim mcol As Label
        Dim n As Integer
        Try
            If TypeOf (sender) Is Label Then
                mcol = CType(sender, Label)
                n = CInt(mcol.Tag)
            End If
            Select Case n
                Case 0
                    ColorDialog.Color = MColor0.BackColor
                    If ColorDialog.ShowDialog = Windows.Forms.DialogResult.OK Then MColor0.BackColor = ColorDialog.Color
                Case 1
                    ColorDialog.Color = MColor1.BackColor
                    If ColorDialog.ShowDialog = Windows.Forms.DialogResult.OK Then MColor1.BackColor = ColorDialog.Color
                Case 2
                    ColorDialog.Color = MColor2.BackColor
                    If ColorDialog.ShowDialog = Windows.Forms.DialogResult.OK Then MColor2.BackColor = ColorDialog.Color
                Case 3
                    ColorDialog.Color = MColor3.BackColor
                    If ColorDialog.ShowDialog = Windows.Forms.DialogResult.OK Then MColor3.BackColor = ColorDialog.Color
            End Select
            ' As in WColor_Click, all colours are saved whether or not the dialog was cancelled.
            SaveColors()
        Catch ex As Exception
            DebugLog("Mcolor3_Click - Error", ex.Message & " - " & ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Writes all eighteen swatch colours in Win32 form under the keys LoadColors reads; any error
    ''' is swallowed without logging.
    ''' </summary>
    Public Sub SaveColors()
        Try
            SaveSettings("MMVARIWaterfallColor0", CStr(ColorTranslator.ToWin32(WColor0.BackColor)))
            SaveSettings("MMVARIWaterfallColor1", CStr(ColorTranslator.ToWin32(WColor1.BackColor)))
            SaveSettings("MMVARIWaterfallColor6", CStr(ColorTranslator.ToWin32(WColor2.BackColor)))
            SaveSettings("MMVARIWaterfallColor7", CStr(ColorTranslator.ToWin32(WColor3.BackColor)))
            SaveSettings("MMVARIWaterfallColor8", CStr(ColorTranslator.ToWin32(WColor4.BackColor)))
            SaveSettings("MMVARIWaterfallColor9", CStr(ColorTranslator.ToWin32(WColor5.BackColor)))
            SaveSettings("MMVARIWaterfallColor10", CStr(ColorTranslator.ToWin32(WColor6.BackColor)))
            SaveSettings("MMVARIWaterfallColor11", CStr(ColorTranslator.ToWin32(WColor7.BackColor)))

            SaveSettings("MMVARIWaterfallColor12", CStr(ColorTranslator.ToWin32(SColor0.BackColor)))
            SaveSettings("MMVARIWaterfallColor13", CStr(ColorTranslator.ToWin32(SColor1.BackColor)))
            SaveSettings("MMVARIWaterfallColor14", CStr(ColorTranslator.ToWin32(SColor2.BackColor)))
            SaveSettings("MMVARIWaterfallColor15", CStr(ColorTranslator.ToWin32(SColor3.BackColor)))
            SaveSettings("MMVARIWaterfallColor16", CStr(ColorTranslator.ToWin32(SColor4.BackColor)))
            SaveSettings("MMVARIWaterfallColor17", CStr(ColorTranslator.ToWin32(SColor5.BackColor)))

            SaveSettings("MMVARIWaterfallColor2", CStr(ColorTranslator.ToWin32(MColor0.BackColor)))
            SaveSettings("MMVARIWaterfallColor3", CStr(ColorTranslator.ToWin32(MColor1.BackColor)))
            SaveSettings("MMVARIWaterfallColor4", CStr(ColorTranslator.ToWin32(MColor2.BackColor)))
            SaveSettings("MMVARIWaterfallColor5", CStr(ColorTranslator.ToWin32(MColor3.BackColor)))
        Catch ex As Exception
        End Try
    End Sub

    Private Sub DefaultColors_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DefaultColors.Click
        Dim i As Integer
        Dim d(60) As String
        Try
            ' The defaults are listed in key order, element i going to MMVARIWaterfallColor i;
            ' e.g. element 6, 65535, is saved as MMVARIWaterfallColor6, which LoadColors reads
            ' into WColor2 and which matches LoadColors' own default for that key.
            d(0) = "0, 16776960, 16777215, 255, 16776960, 16711680, 65535, 33023, 8388863, 255, 255, 255, 0, 65280, 16777215, 8421504, 16776960, 16711680"
            Dim dest() As String = Split(d(0), ",")
            For i = 0 To 17
                ' Trim drops the space that follows each comma in the list.
                Dim result As String = Trim(dest(i))
                ' Str puts a leading space before positive numbers, e.g. Str(6) gives " 6", so
                ' Trim is needed to build the key MMVARIWaterfallColor6.
                Dim kk As String = "MMVARIWaterfallColor" & Trim(Str(i))
                SaveSettings(kk, result)
            Next
            ' Marker positions are reset too; the swatches are then reloaded and the strip
            ' repainted from the new settings.
            SaveSettings("MMVARIWaterfallWaterLevelSettings", "A10A60A134A192A220A240")
            LoadColors()
            pictlevel.Refresh()
        Catch ex As Exception
            DebugLog("DefaultColors_Click - Error", ex.Message & " - " & ex.StackTrace)
        End Try
    End Sub

    Private Sub pictlevel_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pictlevel.MouseUp
        ' Ends the marker choice made in pictlevel_MouseDown.
        indicator = 0
    End Sub

    Private Sub pictlevel_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pictlevel.MouseDown
        Try
            ' Clicks outside x 1 to 253 are ignored.
            If e.X > 253 Or e.X < 1 Then Exit Sub
            ' Only the left button chooses a marker; the markers are tested in order from
            ' SigLevel0 to SigLevel5 and the first test that passes sets indicator.
            If e.Button = Windows.Forms.MouseButtons.Left Then
                If Int(e.X) = SigLevel0 Or Int(e.X) < SigLevel0 - 3 Or Int(e.X) < SigLevel0 + 3 Then
                    indicator = 1
                ElseIf Int(e.X) = SigLevel1 Or Int(e.X) < SigLevel1 - 3 Or Int(e.X) < SigLevel1 + 3 Then
                    indicator = 2
                ElseIf Int(e.X) = SigLevel2 Or Int(e.X) < SigLevel2 - 3 Or Int(e.X) < SigLevel2 + 3 Then
                    indicator = 3
                ElseIf Int(e.X) = SigLevel3 Or Int(e.X) < SigLevel3 - 3 Or Int(e.X) < SigLevel3 + 3 Then
                    indicator = 4
                ElseIf Int(e.X) = SigLevel4 Or Int(e.X) < SigLevel4 - 3 Or Int(e.X) < SigLevel4 + 3 Then
                    indicator = 5
                ElseIf Int(e.X) = SigLevel5 Or Int(e.X) < SigLevel5 - 3 Or Int(e.X) < SigLevel5 + 3 Then
                    indicator = 6
                End If
            End If
        Catch ex As Exception
            DebugLog("pictLevel_Mousedown - Error", ex.Message & " - " & ex.StackTrace)
        End Try
    End Sub

    Private Sub txtMyCall_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMyCall.TextChanged
        SaveSettings("MMVARIMyCall", txtMyCall.Text)
    End Sub
    Private Sub txtMyName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMyName.TextChanged
        SaveSettings("MMVARIMyName", txtMyName.Text)
    End Sub

    Private Sub txtMyQTH_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMyQTH.TextChanged
        SaveSettings("MMVARIMyQTH", txtMyQTH.Text)
    End Sub

    Private Sub txtMyCounty_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMyCounty.TextChanged
        SaveSettings("MMVARIMyCounty", txtMyCounty.Text)
    End Sub

    Private Sub txtMyGrid_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMyGrid.TextChanged
        SaveSettings("MMVARIMyGrid", txtMyGrid.Text)
    End Sub

    Private Sub txtMyTenTen_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMyTenTen.TextChanged
        SaveSettings("MMVARIMyTenTen", txtMyTenTen.Text)
    End Sub

    Private Sub txtMyVP_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMyVP.TextChanged
        SaveSettings("MMVARIMyVP", txtMyVP.Text)
    End Sub

    Private Sub txtMyEPC_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMyEPC.TextChanged
        SaveSettings("MMVARIMyEPC", txtMyEPC.Text)
    End Sub

    Private Sub txtMy070_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMy070.TextChanged
        SaveSettings("MMVARIMy070", txtMy070.Text)
    End Sub

    Private Sub txtMyEmail_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMyEmail.TextChanged
        SaveSettings("MMVARIMyEmail", txtMyEmail.Text)
    End Sub

    Private Sub txtMyWeb_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMyWeb.TextChanged
        SaveSettings("MMVARIMyWeb", txtMyWeb.Text)
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Every value is already saved by its own handler, so closing needs no further step.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Select Case True takes the first checked button, so each button maps to one stored channel
    ''' number: rbIC1 to 0, rbIC2 to 1, rbIC3 to 2.
    ''' </summary>
    Private Sub rbIC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbIC2.Click, rbIC3.Click, rbIC1.Click
        Try
            Select Case True
                Case rbIC1.Checked
                    SaveSettings("MMVARIWaterfallwSoundCH", 0)
                Case rbIC2.Checked
                    SaveSettings("MMVARIWaterfallwSoundCH", 1)
                Case rbIC3.Checked
                    SaveSettings("MMVARIWaterfallwSoundCH", 2)
            End Select
        Catch ex As Exception
            DebugLog("rbIC1_Click - Error", ex.Message & " - " & ex.StackTrace)
        End Try
    End Sub

    Private Sub MMVARISpectUpperLimit_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles MMVARISpectUpperLimit.LostFocus
        Try
            ' When the field loses focus, an upper limit below the lower one is reset to 2700
            ' after a message, and the text is saved either way; e.g. lower 250 with upper 200
            ' stores 2700. Val reads text with no leading number as 0.
            If Val(MMVARISpectUpperLimit.Text) < Val(MMVARISpectLowerLimit.Text) Then
                MsgBox("Value must be Higher than Spectrum Lower Limit!")
                MMVARISpectUpperLimit.Text = "2700"
            End If
            SaveSettings("MMVARISpectUpperLimit", MMVARISpectUpperLimit.Text)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub MMVARISpectLowerLimit_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles MMVARISpectLowerLimit.LostFocus
        Try
            ' Mirror of the upper-limit check: a lower limit above the upper one is reset to 250,
            ' e.g. lower 3000 with upper 2700 stores 250. Equal limits pass both checks.
            If Val(MMVARISpectLowerLimit.Text) > Val(MMVARISpectUpperLimit.Text) Then
                MsgBox("Value must be lower than Spectrum Upper Limit!")
                MMVARISpectLowerLimit.Text = "250"
            End If
            SaveSettings("MMVARISpectLowerLimit", MMVARISpectLowerLimit.Text)

        Catch ex As Exception
        End Try
    End Sub
End Class
