' Sets up the main logging form at startup. Form1_Load makes sure the database file exists, then
' loads data and settings, colors the controls, fills the radio mode lists, creates the OmniRig
' engine and opens the external TCP and UDP links, in a fixed order. Settings come back from
' GetSettings, which is given a key and a fallback default. Colors are stored as signed ARGB
' integers and rebuilt with Val and Color.FromArgb. Timer4 redraws the clock and version labels on
' every tick, and the window bounds are saved and restored under the MainJALNEREL_ keys.
Imports System.Data.SQLite
Imports System.IO
Imports OmniRig
Imports System.Net.Sockets
Imports System.Threading


Partial Public Class NewLogSQLite
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared WithEvents so any handler with a Handles clause on it attaches once an instance is
    ''' assigned. It stays Nothing until assigned, and Form1_Load tests that after StartOmniRig
    ''' before it reads the rig status.
    ''' </summary>
    Public WithEvents OmniRigEngine As OmniRigX


    ''' <summary>
    ''' Rebuilds all clock labels on every tick, so each label shows the current time and no state
    ''' is kept between ticks.
    ''' </summary>
    Private Sub Timer4_Tick(sender As Object, e As EventArgs) Handles Timer4.Tick
        Dim CURRENTTIME, UCTTime As String
        Dim GETTimeZone As TimeZone
        ' TimeString gives the local time of day, while UCTTime below is formatted from UtcNow in
        ' 24-hour HH:mm:ss.
        CURRENTTIME = TimeString
        Dim now1 As Date = Date.Now
        Dim zuludateTime As Date = Date.UtcNow

        LblOra.Text = CURRENTTIME
        GETTimeZone = TimeZone.CurrentTimeZone

        UCTTime = zuludateTime.ToString("HH:mm:ss")

        Lblzone.Text = GETTimeZone.StandardName
        LblMese.Text = now1.ToString("MMMM")
        Lblgiorno.Text = now1.ToString("dddd")
        Lbldata.Text = now1.ToString("dd")
        LblUTC.Text = UCTTime
        ' Str puts a leading space before a positive number, so only Minor and Build are trimmed.
        ' For version 1.2.3 this gives "v 1.2.3", with a space left after the v.
        LblINFOPROGRAM.Text = " SyraVo by CALNELIO v" & Str(My.Application.Info.Version.Major) & "." & Trim(Str(My.Application.Info.Version.Minor)) & "." & Trim(Str(My.Application.Info.Version.Build))
        ' The "G" format is the culture's short date plus long time, so its layout follows the
        ' machine's regional settings.
        LBLTIME.Text = now1.ToString("G")
    End Sub



    ''' <summary>
    ''' Applies the stored theme colors. It runs after LoadSettings in Form1_Load.
    ''' </summary>
    Private Sub LoadColors()

        ' The stored value is the signed ARGB integer written as text. For example, "-16777216"
        ' passes through Val to -16777216, which is 0xFF000000, so FromArgb gives opaque black. If
        ' nothing is stored, the fallback is the ActiveCaption system color.
        BackColor = Color.FromArgb(Val(GetSettings("MainColor", SystemColors.ActiveCaption.ToArgb().ToString())))

        ' Every themed panel, button and text box copies the form's BackColor just set, so a
        ' single setting drives them all.
        Rig1TopPanel.BackColor = BackColor
        Rig2TopPanel.BackColor = BackColor
        Panel1.BackColor = BackColor
        mnuImportADIF.BackColor = BackColor

        BtnCallLookup.BackColor = BackColor

        NumericUpDown2.BackColor = BackColor
        NumericUpDown1.BackColor = BackColor
        BtnSETRig1.BackColor = BackColor
        ButtonSETrig2.BackColor = BackColor

        txtOPCALL.BackColor = BackColor
        TXTOPNAME.BackColor = BackColor
        TXTCQZONE.BackColor = BackColor
        TXTITUZONE.BackColor = BackColor
        TXTRSTSENT.BackColor = BackColor
        TXTRSTRCVD.BackColor = BackColor
        TXTMODE.BackColor = BackColor
        TXTSUBMODE.BackColor = BackColor
        TXTFreqID.BackColor = BackColor
        TXTBAND.BackColor = BackColor
        TXTNote.BackColor = BackColor
        TxtTimeON.BackColor = BackColor
        TxtTimeOFF.BackColor = BackColor
        txtQSODATE.BackColor = BackColor
        TxtQSOdataOFF.BackColor = BackColor
        TXTMYCalsign.BackColor = BackColor
        TXTMYGRIDSQUARE.BackColor = BackColor
        TXTGRIDSQUARE.BackColor = BackColor

        btnSave.BackColor = BackColor
        btnRefresh.BackColor = BackColor
        ButtonEXIT.BackColor = BackColor

        BtnRXRig1.BackColor = BackColor
        BtnRXrig2.BackColor = BackColor
        BtnUSB1.BackColor = BackColor
        BtnUSB.BackColor = BackColor
        BtnLSB1.BackColor = BackColor
        BtnLSB.BackColor = BackColor
        BtnRTTY1.BackColor = BackColor
        BtnRTTY.BackColor = BackColor
        BtnCW1.BackColor = BackColor
        BtnCW.BackColor = BackColor
        BtnAM1.BackColor = BackColor
        BtnAM.BackColor = BackColor
        BtnFM1.BackColor = BackColor
        BtnFM.BackColor = BackColor

        btn160m.BackColor = BackColor
        Btn80m.BackColor = BackColor
        btn40m.BackColor = BackColor
        Btn30m.BackColor = BackColor
        btn20m.BackColor = BackColor
        Btn17m.BackColor = BackColor
        Btn15m.BackColor = BackColor
        Btn12m.BackColor = BackColor
        Btn10m.BackColor = BackColor
        Btn6m.BackColor = BackColor
        Btn2m.BackColor = BackColor
        Btnuhf.BackColor = BackColor

        'settings colors
        Label2.ForeColor = Color.FromArgb(Val(GetSettings("MainTextColor", SystemColors.HotTrack.ToArgb().ToString())))

        ' Label2's ForeColor, set from MainTextColor just above, serves as the source for every
        ' other text color. It must be assigned before these copies.
        Label3.ForeColor = Label2.ForeColor
        Label4.ForeColor = Label2.ForeColor
        Label5.ForeColor = Label2.ForeColor
        Label6.ForeColor = Label2.ForeColor
        Label7.ForeColor = Label2.ForeColor
        Label8.ForeColor = Label2.ForeColor
        Label9.ForeColor = Label2.ForeColor
        Label10.ForeColor = Label2.ForeColor
        Label11.ForeColor = Label2.ForeColor
        Label12.ForeColor = Label2.ForeColor
        btnTimeOn.ForeColor = Label2.ForeColor
        Label16.ForeColor = Label2.ForeColor
        Label1.ForeColor = Label2.ForeColor
        Label18.ForeColor = Label2.ForeColor
        Label15.ForeColor = Label2.ForeColor
        Label14.ForeColor = Label2.ForeColor
        Label13.ForeColor = Label2.ForeColor
        LblModeRig1.ForeColor = Label2.ForeColor
        Label35.ForeColor = Label2.ForeColor
        LblMODErig2.ForeColor = Label2.ForeColor
        Label36.ForeColor = Label2.ForeColor
        Lblgiorno.ForeColor = Label2.ForeColor
        Lbldata.ForeColor = Label2.ForeColor
        LblMese.ForeColor = Label2.ForeColor
        LblOra.ForeColor = Label2.ForeColor
        Lblzone.ForeColor = Label2.ForeColor
        LBLaNTENNA.ForeColor = Label2.ForeColor
        LblAntenna2.ForeColor = Label2.ForeColor
        Label37.ForeColor = Label2.ForeColor
        LblUTC.ForeColor = Label2.ForeColor
        Label63.ForeColor = Label2.ForeColor
        Label62.ForeColor = Label2.ForeColor
        Label17.ForeColor = Label2.ForeColor
        Label60.ForeColor = Label2.ForeColor

        GroupBox3.ForeColor = Label2.ForeColor
        GroupBox1.ForeColor = Label2.ForeColor

        Band.ForeColor = Label2.ForeColor
        GroupBox6.ForeColor = Label2.ForeColor
        GroupBox8.ForeColor = Label2.ForeColor
        GroupBox5.ForeColor = Label2.ForeColor
        GroupBox4.ForeColor = Label2.ForeColor

        BtnCallLookup.ForeColor = Label2.ForeColor
        btnSave.ForeColor = Label2.ForeColor
        btnRefresh.ForeColor = Label2.ForeColor
        ButtonEXIT.ForeColor = Label2.ForeColor
        BtnRXRig1.ForeColor = Label2.ForeColor
        BtnRXrig2.ForeColor = Label2.ForeColor
        BtnUSB1.ForeColor = Label2.ForeColor
        BtnUSB.ForeColor = Label2.ForeColor
        BtnLSB1.ForeColor = Label2.ForeColor
        BtnLSB.ForeColor = Label2.ForeColor
        BtnRTTY1.ForeColor = Label2.ForeColor
        BtnRTTY.ForeColor = Label2.ForeColor
        BtnCW1.ForeColor = Label2.ForeColor
        BtnCW.ForeColor = Label2.ForeColor
        BtnAM1.ForeColor = Label2.ForeColor
        BtnAM.ForeColor = Label2.ForeColor
        BtnFM1.ForeColor = Label2.ForeColor
        BtnFM.ForeColor = Label2.ForeColor


        mnuImportADIF.ForeColor = Label2.ForeColor

    End Sub
    ''' <summary>
    ''' Creates newlog.db in the program folder by copying newlogFirstRun.db, but only when
    ''' newlog.db is absent, so an existing log is never overwritten. FileCopy raises an error if
    ''' the template file is not there.
    ''' </summary>
    Private Sub CheckDatabase()
        'copy db case  no present in the Executable directory
        Dim sourceDB As String = Application.StartupPath & "\newlogFirstRun.db"
        Dim destinationDB As String = Application.StartupPath & "\newlog.db"
        If Dir(destinationDB) = "" Then
            FileCopy(sourceDB, destinationDB)
        End If
    End Sub

    ''' <summary>
    ''' The order matters. The database file is created before InitializeDb, settings are loaded
    ''' before the colors, the call sign and the locator are read, and OmniRig is started before its
    ''' status is read.
    ''' </summary>
    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Dim Response As Boolean
        Dim Response1 As Boolean

        Response1 = True


        CheckDatabase()

        'Load Current Time
        Timer3.Start()
        ' Both timers start before the database loads, so the clock labels update during the rest
        ' of startup.
        Timer4.Start()

        'Load Database
        InitializeDb()
        InitializeCachedData()

        'Initialize QRZ Interactions
        Initialize()

        'Update DB Schema
        UpdateDb()

        'Load other settings
        LoadSettings()
        LoadBandLimits()
        ' MapLogJALNEREL is shown before the window bounds are restored.
        MapLogJALNEREL.Show()
        RestoreWindowPosition()

        If File.Exists(iniFileName) = True Then

        Else

        End If

        LoadColors()

        LoadARRLSects()
        LoadUSStates()
        LoadVEProvs()

        ' The N1MM UDP address, port and flags come from settings with local defaults. The N1MM
        ' timer is switched on only when the enabled flag is True and is left as it is otherwise.
        N1MMUDPIpAdress = GetSettings("N1MMUDPPIpAddress", "127.0.0.1")
        N1MMUDPIPPort = GetSettings("N1MMUDPPIpPort", "12060")
        N1MMUDPEnabled = GetSettings("N1MMUDPPEnabled", "False")
        N1MMUDPDoLookup = GetSettings("N1MMUDPPDoLookup", False)
        If N1MMUDPEnabled = True Then
            N1MMUDPTimer.Enabled = True
        End If

        If File.Exists(OmniFileName1) = True Or File.Exists(OmniFileName2) = True Then

        Else

        End If


        ' Both rigs get the same eight mode entries. DropDownList stops free typing, and the Text
        ' is set to the first entry, CW_U.
        ComboBox1.Items.Add("CW_U")
        ComboBox1.Items.Add("CW_L")
        ComboBox1.Items.Add("SSB_U")
        ComboBox1.Items.Add("SSB_L")

        ComboBox1.Items.Add("DIG_U")
        ComboBox1.Items.Add("DIG_L")

        ComboBox1.Items.Add("AM")
        ComboBox1.Items.Add("FM")
        ComboBox1.DropDownStyle = ComboBoxStyle.DropDownList
        ComboBox1.Text = ComboBox1.GetItemText(ComboBox1.Items(0))
        NumericUpDown1.ThousandsSeparator = True


        ComboBox2.Items.Add("CW_U")
        ComboBox2.Items.Add("CW_L")
        ComboBox2.Items.Add("SSB_U")
        ComboBox2.Items.Add("SSB_L")

        ComboBox2.Items.Add("DIG_U")
        ComboBox2.Items.Add("DIG_L")

        ComboBox2.Items.Add("AM")
        ComboBox2.Items.Add("FM")
        ComboBox2.DropDownStyle = ComboBoxStyle.DropDownList
        ComboBox2.Text = ComboBox2.GetItemText(ComboBox2.Items(0))
        NumericUpDown2.ThousandsSeparator = True

        'I create an OmniRig Engine
        StartOmniRig()


        ' I enable the timers of update label status
        Timer1.Enabled = True
        Timer2.Enabled = True
        ' The rig status labels are filled only when StartOmniRig left an engine, so Rig1 and Rig2
        ' are not read without one.
        If OmniRigEngine Is Nothing Then

        Else
            LblStatusRig1.Text = Rig1.StatusStr
            LblSTATUSrig2.Text = Rig2.StatusStr
        End If


        ' Each QSL status list is set to its first entry. Every one of these combo boxes must
        ' already hold at least one item, or setting SelectedIndex to 0 throws.
        cmbLOTWRcvd.SelectedIndex = 0
        cmbLOTWSend.SelectedIndex = 0
        cmbLOTWSent.SelectedIndex = 0
        cmbQSLCRcvd.SelectedIndex = 0
        cmbQSLCSend.SelectedIndex = 0
        cmbQSLCSent.SelectedIndex = 0
        cmbeQSLRcvd.SelectedIndex = 0
        cmbeQSLSend.SelectedIndex = 0
        cmbeQSLSent.SelectedIndex = 0
        cmbQRZRcvd.SelectedIndex = 0
        cmbQRZSend.SelectedIndex = 0
        cmbQRZSent.SelectedIndex = 0
        ' MyCall and MyLocator are read here, after LoadSettings has run earlier in this method.
        TXTMYCalsign.Text = MyCall
        TXTMYGRIDSQUARE.Text = MyLocator
        'modulo connessioni e comandi Esterni
        ExternalLoggingTCPConnectionSetup()
        rtfQsoBefore.Visible = False
        rtfQsoBefore.Text = ""

        ' Each of the eight highlight colors is rebuilt from its stored ARGB text the same way as
        ' the theme colors, with HotTrack as the fallback.
        NewCountryColor = Color.FromArgb(Val(GetSettings("NewCountryColor", SystemColors.HotTrack.ToArgb().ToString())))
        CountryBandColor = Color.FromArgb(Val(GetSettings("CountryBandColor", SystemColors.HotTrack.ToArgb().ToString())))
        CountryModeColor = Color.FromArgb(Val(GetSettings("CountryModeColor", SystemColors.HotTrack.ToArgb().ToString())))
        CountryBandModeColor = Color.FromArgb(Val(GetSettings("CountryBandModeColor", SystemColors.HotTrack.ToArgb().ToString())))
        NewBandModeColor = Color.FromArgb(Val(GetSettings("NewBandModeColor", SystemColors.HotTrack.ToArgb().ToString())))
        NewBandColor = Color.FromArgb(Val(GetSettings("NewBandColor", SystemColors.HotTrack.ToArgb().ToString())))
        NewModeColor = Color.FromArgb(Val(GetSettings("NewModeColor", SystemColors.HotTrack.ToArgb().ToString())))
        DupeWorkedBeforeColor = Color.FromArgb(Val(GetSettings("DupeWorkedBeforeColor", SystemColors.HotTrack.ToArgb().ToString())))

        'Load Color Setting Flags
        EnableStationBandModeColoring = GetSettings("EnableStationBandModeColoring", True)
        EnableStationBandColoring = GetSettings("EnableStationBandColoring", True)
        EnableStationModeColoring = GetSettings("EnableStationModeColoring", True)
        EnableCountryModeColoring = GetSettings("EnableCountryModeColoring", True)
        EnableCountryBandColoring = GetSettings("EnableCountryBandColoring", True)
        EnableCountryBandModeColoring = GetSettings("EnableCountryBandModeColoring", True)

        'Set Frequency Table Lookup Flag
        DisableFrequencyTableLookup = GetSettings("DisableFrequencyTableLookup", False)
        mnuDisableFrequencyTableLookup.Checked = DisableFrequencyTableLookup

        'Set Previous QSOs order
        Dim previousQsosOrder As String = GetSettings("PreviousQsosOrder", "NewestFirst")
        ' Only the two known values change the menu checks. Any other stored string leaves both
        ' items as they were.
        Select Case previousQsosOrder
            Case "NewestFirst"
                mnuPreviousQsosNewestFirst.Checked = True
                mnuPreviousQsosOldestFirst.Checked = False
            Case "OldestFirst"
                mnuPreviousQsosNewestFirst.Checked = False
                mnuPreviousQsosOldestFirst.Checked = True
        End Select

        'This Checks for a Program Update
        CheckforUpdate.Enabled = True

        ' Radio Base Setting
        Radio1ModeBase = GetSettings("Radio1ModeBase", "")
        Radio2ModeBase = GetSettings("Radio2ModeBase", "")

        'this is for the debug
        Response = GetSettings("DebugEnabled", False)
        ' Response is Boolean, and Response1 is always True here, so exactly one case runs. It
        ' sets both menu checks and DebugEnabled so that they agree.
        Select Case Response
            Case False
                mnuDebugOn.Checked = False
                mnuDebugOff.Checked = True
                DebugEnabled = False
            Case Response1
                mnuDebugOn.Checked = True
                mnuDebugOff.Checked = False
                DebugEnabled = True
        End Select


        ConnecttoTelnetcommandUDP()
        ' If TelnetCommandUDPMessanger is still Nothing after ConnecttoTelnetcommandUDP, an
        ' unbound client is created. ReuseAddress is set before any bind so that other sockets can
        ' share the same local address.
        If TelnetCommandUDPMessanger Is Nothing Then
            TelnetCommandUDPMessanger = New UdpClient
            TelnetCommandUDPMessanger.Client.SetSocketOption(SocketOptionLevel.Socket, SocketOptionName.ReuseAddress, True)
        End If

    End Sub

    ''' <summary>
    ''' Val turns each stored string into a number. The defaults put the form at 2,1 with a size of
    ''' 1240 by 569.
    ''' </summary>
    Public Sub RestoreWindowPosition()


        Me.Top = Val(GetSettings("MainJALNEREL_Top", "1"))
        Me.Left = Val(GetSettings("MainJALNEREL_Left", "2"))
        Me.Width = Val(GetSettings("MainJALNEREL_Width", "1240"))
        Me.Height = Val(GetSettings("MainJALNEREL_Height", "569"))

    End Sub
    Public Sub SaveWindowPosition()

        ' Nothing is saved while the form is hidden or minimized, so the bounds of a minimized
        ' window never replace the stored ones.
        If Not Visible Then Return
        If WindowState = FormWindowState.Minimized Then Return

        ' Top and Left are saved only when greater than zero. A window at or past the top or left
        ' screen edge keeps its last stored position, while Height and Width are always saved.
        If Me.Top > 0 Then
            SaveSettings("MainJALNEREL_Top", Me.Top)
        End If
        If Me.Left > 0 Then
            SaveSettings("MainJALNEREL_Left", Me.Left)
        End If

        SaveSettings("MainJALNEREL_Height", Me.Height)
        SaveSettings("MainJALNEREL_Width", Me.Width)

    End Sub
End Class
