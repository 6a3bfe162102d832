' This partial settings form fills its controls from stored settings when it loads, then writes
' each choice back as soon as the user changes it. Form_Load reads colors, coloring flags, network
' addresses and ports, program paths, the radio sideband bases and the CW keying interface, then
' calls loaders such as LoadWaterfallSettings. LoadWaterfallSettings fills the sound-input list
' through DetectSoundcard before it restores the saved device and channel. The click and selection
' handlers save under the same keys Form_Load reads, and several also set shared variables such as
' Radio1ModeBase, so other code sees the change at once.
Imports System.Runtime.InteropServices
Imports OmniRig
Partial Public Class ConfigurationsOSH
    Inherits System.Windows.Forms.Form

    Friend WithEvents txtDelayTX As TextBox
    Friend WithEvents Label54 As Label
    Friend WithEvents GroupBox22 As GroupBox
    Friend WithEvents Button2 As Button

    ''' <summary>
    ''' Runs once when the form opens; every control is set from GetSettings, with the second
    ''' argument as the value used when the key has no stored entry.
    ''' </summary>
    Private Sub Form_Load(sender As Object, e As EventArgs) Handles MyBase.Load


        Dim sSQL As String, string1 As String

        Dim TextRead As String
        Dim b As Boolean

        ' These colors are stored as ARGB integers in text form and rebuilt with FromArgb; the
        ' default is the system color's own ARGB string, so an unset key shows that system color.
        MainColor.BackColor = Color.FromArgb(Val(GetSettings("MainColor", SystemColors.ActiveCaption.ToArgb.ToString)))
        MainText.BackColor = Color.FromArgb(Val(GetSettings("MainTextColor", SystemColors.HotTrack.ToArgb.ToString)))
        TextDigitalcontest.BackColor = Color.FromArgb(Val(GetSettings("DigitalContestMainColor", SystemColors.HotTrack.ToArgb.ToString)))
        ColorStatus0.BackColor = Color.FromArgb(Val(GetSettings("NewCountryColor", SystemColors.HotTrack.ToArgb.ToString)))
        ColorStatus1.BackColor = Color.FromArgb(Val(GetSettings("CountryBandColor", SystemColors.HotTrack.ToArgb.ToString)))
        ColorStatus2.BackColor = Color.FromArgb(Val(GetSettings("CountryModeColor", SystemColors.HotTrack.ToArgb.ToString)))
        ColorStatus3.BackColor = Color.FromArgb(Val(GetSettings("CountryBandModeColor", SystemColors.HotTrack.ToArgb.ToString)))
        ColorStatus4.BackColor = Color.FromArgb(Val(GetSettings("NewBandModeColor", SystemColors.HotTrack.ToArgb.ToString)))
        ColorStatus5.BackColor = Color.FromArgb(Val(GetSettings("NewBandColor", SystemColors.HotTrack.ToArgb.ToString)))
        ColorStatus6.BackColor = Color.FromArgb(Val(GetSettings("NewModeColor", SystemColors.HotTrack.ToArgb.ToString)))
        ColorStatus7.BackColor = Color.FromArgb(Val(GetSettings("DupeWorkedBeforeColor", SystemColors.HotTrack.ToArgb.ToString)))

        chkEnableStationBandModeColoring.Checked = GetSettings("EnableStationBandModeColoring", True)
        chkEnableStationBandColoring.Checked = GetSettings("EnableStationBandColoring", True)
        chkEnableStationModeColoring.Checked = GetSettings("EnableStationModeColoring", True)
        chkEnableCountryModeColoring.Checked = GetSettings("EnableCountryModeColoring", True)
        chkEnableCountryBandColoring.Checked = GetSettings("EnableCountryBandColoring", True)
        chkEnableCountryBandModeColoring.Checked = GetSettings("EnableCountryBandModeColoring", True)

        'JTDX
        txtWSJTMessageUDPPort.Text = Val(GetSettings("WSJTJTDXUDPPort", "2237"))
        txtWSJTMessageUDPIP.Text = GetSettings("WSJTJTDXUDPIP", "127.0.0.1")
        txtExternalLoggingTCPIP.Text = GetSettings("JTDXExternalLoggingTCPIP", "127.0.0.1")
        ' Val keeps only the leading number of the stored text, so "52001" gives 52001 and an
        ' empty or non-numeric entry gives 0.
        txtExternalLoggingTCPPort.Text = Val(GetSettings("JTDXExternalLoggingTCPPort", "52001"))

        'WSJT
        txtWSJTLoggingPort.Text = Val(GetSettings("WSJTLoggingUDPPort", "2333"))
        txtWSJTLoggingIP.Text = GetSettings("WSJTLoggingUDPIP", "127.0.0.1")
        ' The shared flag is set from the stored text, which CBool must be able to read as True or
        ' False, and the checkbox then mirrors the flag.
        EnableWSJTSecondaryLogging = CBool(GetSettings("EnableWSJTSecondaryLogging", "True"))

        ChkEnableWSJTSecondaryLogging.Checked = EnableWSJTSecondaryLogging
        EnableJTDXExternaLogging = CBool(GetSettings("EnableJTDXExternaLogging", "False"))

        ChkEnableJTDXExternalLogging.Checked = EnableJTDXExternaLogging

        DefaultFTProgram = GetSettings("DefaultFTProgram", "WSJT") 'Default program is WSJT-X or JTDX

        ' Only the exact texts "WSJT" and "JTDX" tick a checkbox; any other stored value leaves
        ' both as they were.
        Select Case DefaultFTProgram 'Default program is WSJT-X or JTDX
            Case "WSJT"
                ChkWSJTDefault.Checked = True

            Case "JTDX"
                CHKJTDXDefault.Checked = True
        End Select

        txtWSJTXPath.Text = GetSettings("WSJTXPath", "Not Set")
        txtJTDXPath.Text = GetSettings("JTDXPath", "Not Set")
        ' Button1 is shown only when WSJT is the default program and FTProgram1 is exactly
        ' "WSJT-X"; in every other case it is hidden.
        If DefaultFTProgram = "WSJT" And FTProgram1 = "WSJT-X" Then Button1.Visible = True Else Button1.Visible = False


        'N1MM
        txtIPAddress.Text = GetSettings("N1MMUDPPIpAddress", "127.0.0.1")
        txtPort.Text = GetSettings("N1MMUDPPIpPort", "12060")

        chkEnable.Checked = GetSettings("N1MMUDPPEnabled", False)

        'Frequency

        FrequencyLoadSettings()


        MyInformationLoadSettings()
        ' An empty default means a radio with no saved base falls to Case Else and has both
        ' sideband boxes cleared.
        TextRead = GetSettings("Radio1ModeBase", "")
        Radio1ModeBase = TextRead

        ' USB and LSB are kept mutually exclusive, matching the rule the chkRadio click handlers
        ' enforce when the user changes them.
        Select Case TextRead
            Case "USB"
                chkRadio1USBMode.Checked = True
                chkRadio1LSBMode.Checked = False
            Case "LSB"
                chkRadio1USBMode.Checked = False
                chkRadio1LSBMode.Checked = True
            Case Else
                chkRadio1USBMode.Checked = False
                chkRadio1LSBMode.Checked = False
        End Select

        TextRead = GetSettings("Radio2ModeBase", "")
        Radio2ModeBase = TextRead
        Select Case TextRead
            Case "USB"
                chkRadio2USBMode.Checked = True
                chkRadio2LSBMode.Checked = False
            Case "LSB"
                chkRadio2USBMode.Checked = False
                chkRadio2LSBMode.Checked = True
            Case Else
                chkRadio2USBMode.Checked = False
                chkRadio2LSBMode.Checked = False
        End Select

        ' Save clear WSJT list on Bandchange
        b = GetSettings("ClearWSJTListonBandchange", "False")
        ' The shared ClearWSJTListonBandchange variable is set from the checkbox so it always
        ' matches what the form shows.
        chkClearWSJTListonBandchange.Checked = b
        If chkClearWSJTListonBandchange.Checked Then
            ClearWSJTListonBandchange = True
        Else
            ClearWSJTListonBandchange = False
        End If

        DisableFrequencyTableLookup = GetSettings("DisableFrequencyTableLookup", False)
        mnuDisableFrequencyTableLookup.Checked = DisableFrequencyTableLookup

        ' WATERFALL SETTINGS

        LoadWaterfallSettings()


        ' Unlike the ARGB colors at the top, this color is stored in Win32 form and rebuilt with
        ' FromWin32, so the two kinds of stored value cannot be mixed.
        BtnFontColor.BackColor = ColorTranslator.FromWin32(Val(ModuleCW.GetSettings("RXTextcolor", "0")))


        ' "Winkey" also clears rbInterface1 explicitly; a stored value other than "CWType" or
        ' "Winkey" leaves both interface buttons and both status calls untouched.
        TextRead = GetSettings("CWKeyingInterface", "CWType")

        Select Case TextRead
            Case "CWType"
                rbInterface1.Checked = True
                SetWinkeyStatus(False)
                SetCWTypeStatus(True)
            Case "Winkey"
                rbInterface2.Checked = True
                rbInterface1.Checked = False
                SetCWTypeStatus(False)
                SetWinkeyStatus(True)
        End Select

        Set_Port_Default()
        Load_Settings()

        ButtonSAVESETTING.Text = "Save COM Port Setting"


    End Sub


    ''' <summary>
    ''' With no OmniRig engine created there is nothing to configure, so the click does nothing.
    ''' </summary>
    Private Sub BtnOmniRigSetup_Click(sender As Object, e As EventArgs) Handles BtnOmniRigSetup.Click

        If NewLogSQLite.OmniRigEngine Is Nothing Then
            Exit Sub

        End If

        ' Setting DialogVisible on the OmniRig engine brings up OmniRig's own rig setup dialog.
        NewLogSQLite.OmniRigEngine.DialogVisible = True

    End Sub


    Private Sub mnuDisplayInformation_Click(sender As Object, e As EventArgs) Handles mnuDisplayInformation.Click
        DisplayInformation.Show()
    End Sub

    ''' <summary>
    ''' Click runs after the checkbox has toggled, so the save happens only when the box becomes
    ''' checked; unchecking it leaves the stored value and Radio1ModeBase unchanged.
    ''' </summary>
    Private Sub chkRadio1USBMode_Click(sender As Object, e As EventArgs) Handles chkRadio1USBMode.Click

        If chkRadio1USBMode.Checked = True Then
            chkRadio1LSBMode.Checked = False
            SaveSettings("Radio1ModeBase", "USB")
            Radio1ModeBase = "USB"
        End If

    End Sub

    ''' <summary>
    ''' Mirror of the USB handler: checking LSB clears USB and stores "LSB" for radio 1.
    ''' </summary>
    Private Sub chkRadio1LSBBMode_Click(sender As Object, e As EventArgs) Handles chkRadio1LSBMode.Click
        If chkRadio1LSBMode.Checked = True Then
            chkRadio1USBMode.Checked = False
            SaveSettings("Radio1ModeBase", "LSB")
            Radio1ModeBase = "LSB"
        End If

    End Sub


    ''' <summary>
    ''' Same rule as radio 1, applied to Radio2ModeBase and its own settings key.
    ''' </summary>
    Private Sub chkRadio2USBMode_Click(sender As Object, e As EventArgs) Handles chkRadio2USBMode.Click

        If chkRadio2USBMode.Checked = True Then
            chkRadio2LSBMode.Checked = False
            SaveSettings("Radio2ModeBase", "USB")
            Radio2ModeBase = "USB"
        End If
    End Sub


    ''' <summary>
    ''' Checking LSB for radio 2 clears its USB box and stores "LSB".
    ''' </summary>
    Private Sub chkRadio2LSBBMode_Click(sender As Object, e As EventArgs) Handles chkRadio2LSBMode.Click

        If chkRadio2LSBMode.Checked = True Then
            chkRadio2USBMode.Checked = False
            SaveSettings("Radio2ModeBase", "LSB")
            Radio2ModeBase = "LSB"
        End If
    End Sub


    Private Sub BtnBrowse_Click(sender As Object, e As EventArgs) Handles btnBrowse.Click

        Dim sPath As String
        ' The text before the bar is only the label shown in the dialog; the pattern after it
        ' limits the list to .exe files.
        OpenFileDialog1.Filter = "EXE Files (*.exe*)|*.exe"
        ' The path is shown and saved only when the user confirms with OK; cancelling keeps the
        ' earlier path.
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            sPath = OpenFileDialog1.FileName

            txtCWGetPath.Text = sPath
            ModuleCW.SaveSettings("CWGetPath", sPath)

        End If
    End Sub


    Private Sub BtnBrowsercwType_Click(sender As Object, e As EventArgs) Handles BtnBrowsercwType.Click
        Dim sPath As String
        OpenFileDialog2.Filter = "EXE Files (*.exe*)|*.exe"

        ' Same flow as the CWGet browse button, saved under CWTypePath instead.
        If OpenFileDialog2.ShowDialog() = DialogResult.OK Then
            sPath = OpenFileDialog2.FileName

            TxtCWTypePath.Text = sPath
            ModuleCW.SaveSettings("CWTypePath", sPath)


        End If

    End Sub


    ''' <summary>
    ''' Restores the waterfall colors, the sound-input device and the input channel, in that order.
    ''' </summary>
    Sub LoadWaterfallSettings()

        Dim SndArray() As String
        Dim b As Integer
        Dim c As Integer
        Dim sText As String

        sText = " This window represents the signal strength of a signal being recieved. The colored bars represent the colors shown on the waterfall at varied signal strengths." + Chr(13) +
            "To change the signal strength for each of the 6 colors click on the color bar and drag it to the setting you want to use."

        ToolTip1.SetToolTip(pictlevel, sText)

        LoadColors()
        ' The device list must be filled before SelectedIndex is set further down, or there would
        ' be no item to select.
        DetectSoundcard()


        ' The value may hold one or two numbers; ":" is dropped and "+" becomes a comma, so "1+2"
        ' becomes "1,2" and b is 1, while the single index saved by
        ' CMBInputSound_SelectedIndexChanged, such as "2", gives b 2.
        SndCardnum = ModuleCW.GetSettings("WaterfallSoundCardNum", "0,0")
        SndCardnum = Replace(SndCardnum, ":", "")
        SndCardnum = Replace(SndCardnum, "+", ",")
        SndArray = Split(SndCardnum, ",")
        b = Val(SndArray(0))

        ' A value with no second field gives c 0.
        If SndArray.Length > 1 Then
            c = Val(SndArray(1))
        Else
            c = 0
        End If

        ' An index past the end of the list or past the device count falls back to the first
        ' entry; for example, a stored 3 with two devices becomes 0.
        If b > CMBInputSound.Items.Count - 1 Or b > waveInGetNumDevs() - 1 = True Then
            b = 0
        End If

        ' A stored -1, which is what the selection handler writes when nothing was selected, is
        ' also mapped to the first entry.
        If b = -1 Then
            b = 0
        End If

        ' Setting SelectedIndex raises CMBInputSound_SelectedIndexChanged, which enables the
        ' channel buttons for this device and saves the index again.
        Me.CMBInputSound.SelectedIndex = b

        ' A stored 0 selects rbIC1, 1 selects rbIC2 and 2 selects rbIC3, as rbIC1_Click saves them.
        ' Any other value leaves all three as they were.
        Select Case Val(ModuleCW.GetSettings("WaterfallwSoundCH", 0))
            Case 0
                rbIC1.Checked = True
            Case 1
                rbIC2.Checked = True
            Case 2
                rbIC3.Checked = True
        End Select

    End Sub


    ''' <summary>
    ''' Lists every wave-in device as "index- name (M)" or "index- name (S)", using the channel
    ''' count reported by waveInGetDevCaps to choose mono or stereo.
    ''' </summary>
    Private Sub DetectSoundcard()

        Dim Index As Integer
        Dim waveoutcap As New WAVEOUTCAPS
        Dim waveincap As New WAVEINCAPS

        Dim lpaudiodetails As Integer
        Dim devicename As String = ""

        Try

            CMBInputSound.Items.Clear()

            With CMBInputSound

                For Index = 0 To waveInGetNumDevs() - 1

                    lpaudiodetails = waveInGetDevCaps(Index, waveincap, Marshal.SizeOf(waveincap))

                    If lpaudiodetails = MMSYSERR_NOERROR Then
                        devicename = waveincap.szPname

                        If waveincap.wChannels = 1 Then
                            devicename = devicename & " (M)"
                        Else
                            devicename = devicename & " (S)"
                        End If
                    End If
                    ' Inserting at Index keeps each item's position equal to its device number, so
                    ' the combo's SelectedIndex can be saved and reused directly as the device
                    ' number.
                    .Items.Insert(Index, Index & "- " & devicename)

                Next

                ' The placeholder item is added only when the system reports no input devices, so
                ' the list is never left empty in that case.
                If .Items.Count = 0 Then
                    If waveInGetNumDevs() < 1 Then
                        .Items.Insert(0, "No Input Devices Found!")
                    End If
                End If

            End With

        Catch ex As Exception
            DebugLog("DetectSoundcard - Error", ex.Message & " - " & ex.StackTrace)
        End Try


    End Sub

    ''' <summary>
    ''' The "(S" tag added by DetectSoundcard marks a stereo device, which allows all three channel
    ''' choices; any other device allows only rbIC1.
    ''' </summary>
    Private Sub CMBInputSound_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CMBInputSound.SelectedIndexChanged

        Try

            If InStr(CMBInputSound.Text, "(S") > 0 Then
                rbIC1.Enabled = True
                rbIC2.Enabled = True
                rbIC3.Enabled = True
            Else
                rbIC1.Enabled = True
                rbIC2.Enabled = False
                rbIC3.Enabled = False
            End If

            ' Str puts a leading space before non-negative numbers, so Trim is needed: index 2
            ' becomes " 2" and then "2".
            SndCardnum = Trim(Str(Me.CMBInputSound.SelectedIndex))
            ModuleCW.SaveSettings("WaterfallSoundCardNum", SndCardnum)
        Catch ex As Exception
            DebugLog("CMBOutPutSound-Selectedindexchanged - Error", ex.Message & " - " & ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Shared by all three channel buttons; Select Case True saves the number of the first checked
    ''' button, 0, 1 or 2, which LoadWaterfallSettings reads back.
    ''' </summary>
    Private Sub rbIC1_Click(sender As Object, e As EventArgs) Handles rbIC1.Click, rbIC2.Click, rbIC3.Click
        Try
            Select Case True
                Case rbIC1.Checked = True
                    ModuleCW.SaveSettings("WaterfallwSoundCH", 0)
                Case rbIC2.Checked = True
                    ModuleCW.SaveSettings("WaterfallwSoundCH", 1)
                Case rbIC3.Checked = True
                    ModuleCW.SaveSettings("WaterfallwSoundCH", 2)
            End Select
        Catch ex As Exception
            DebugLog("rbIC1_Click - Error", ex.Message & " - " & ex.StackTrace)
        End Try

    End Sub
    ''' <summary>
    ''' These colors are stored in Win32 form; the key numbers do not follow the control numbers,
    ''' for example WColor2 reads WaterfallColor6, so the pairings must be kept when editing.
    ''' </summary>
    Private Sub LoadColors()

        Try

            WColor0.BackColor = ColorTranslator.FromWin32(Val(ModuleCW.GetSettings("WaterfallColor0", 0))) ' Background
            WColor1.BackColor = ColorTranslator.FromWin32(Val(ModuleCW.GetSettings("WaterfallColor1", vbCyan))) ' CQ
            WColor2.BackColor = ColorTranslator.FromWin32(Val(ModuleCW.GetSettings("WaterfallColor6", vbYellow))) ' > 73 grid
            WColor3.BackColor = ColorTranslator.FromWin32(Val(ModuleCW.GetSettings("WaterfallColor7", 33023))) ' > worked before
            WColor4.BackColor = ColorTranslator.FromWin32(Val(ModuleCW.GetSettings("WaterfallColor8", 8388863))) ' > matches callsign
            WColor5.BackColor = ColorTranslator.FromWin32(Val(ModuleCW.GetSettings("WaterfallColor9", vbRed))) ' QSO
            WColor6.BackColor = ColorTranslator.FromWin32(Val(ModuleCW.GetSettings("WaterfallColor10", vbRed)))
            WColor7.BackColor = ColorTranslator.FromWin32(Val(ModuleCW.GetSettings("WaterfallColor11", vbRed)))

            SColor0.BackColor = ColorTranslator.FromWin32(Val(ModuleCW.GetSettings("WaterfallColor12", 0))) ' Background Star
            SColor1.BackColor = ColorTranslator.FromWin32(Val(ModuleCW.GetSettings("WaterfallColor13", vbGreen))) ' CQ Star
            SColor2.BackColor = ColorTranslator.FromWin32(Val(ModuleCW.GetSettings("WaterfallColor14", vbWhite))) ' > 73 grid Star
            SColor3.BackColor = ColorTranslator.FromWin32(Val(ModuleCW.GetSettings("WaterfallColor15", 8421504))) ' > worked before Star
            SColor4.BackColor = ColorTranslator.FromWin32(Val(ModuleCW.GetSettings("WaterfallColor16", vbCyan))) ' > matches callsign Star
            SColor5.BackColor = ColorTranslator.FromWin32(Val(ModuleCW.GetSettings("WaterfallColor17", vbBlue))) ' QSO Star

            MColor0.BackColor = ColorTranslator.FromWin32(Val(ModuleCW.GetSettings("WaterfallColor2", 16777215))) ' Cursor
            MColor1.BackColor = ColorTranslator.FromWin32(Val(ModuleCW.GetSettings("WaterfallColor3", vbRed)))
            MColor2.BackColor = ColorTranslator.FromWin32(Val(ModuleCW.GetSettings("WaterfallColor4", vbCyan)))
            MColor3.BackColor = ColorTranslator.FromWin32(Val(ModuleCW.GetSettings("WaterfallColor5", vbBlue)))

        Catch ex As Exception
            DebugLog("LoadColors - Error", ex.Message & " - " & ex.StackTrace)
        End Try

    End Sub

    ''' <summary>
    ''' Every repaint of the level picture is drawn by LoadLevelSettings, which receives the paint
    ''' arguments.
    ''' </summary>
    Private Sub pictlevel_Paint(sender As Object, e As PaintEventArgs) Handles pictlevel.Paint
        LoadLevelSettings(e)
    End Sub

End Class
