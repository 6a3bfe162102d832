' Holds one user's station, radio, display, alert and macro settings in memory, and saves them to
' a per-user INI file and a separate macro text file. The field initializers supply the defaults.
' The constructor fixes the file base name, sets the squelch defaults and picks the normal scan
' table. Read must run next: it builds both file paths from a directory and that base name, loads
' the macros, and then loads every INI key, falling back to the current field value when a key is
' missing. Save writes the same keys back to the paths that Read built. The scan tables and the
' transmit frequency are linked, because assigning TXFreq or ScanType recomputes the derived
' transmit channel index.
Imports System.ComponentModel
Imports System.IO

''' <summary>
''' Each setting is a plain property over a private field. Only the TXFreq and ScanType setters do
''' extra work, and they keep TXChannel in step with the current scan table.
''' </summary>
Public Class tsetting
    ' variables
    Dim fdir As String
    ''' <summary>
    ''' String fields that start as empty strings come back empty from Read when the INI file lacks
    ''' their key, because each current value is passed as the fallback.
    ''' </summary>
    Private faddress As String = ""
    Private fcounty As String = ""
    Private femail As String = ""
    Private fepc As String = ""
    Private ffirstname As String = ""
    Private flastname As String = ""
    ''' <summary>
    ''' Default log name, kept when the User section has no Logname key.
    ''' </summary>
    Private flogname As String = "log"
    ''' <summary>
    ''' Thirty macro identifiers, paired by index with fmacrotext. Save and Read both walk indices 0
    ''' to 29 of the two arrays, so any replacement array given through MacroId must keep at least
    ''' 30 elements.
    ''' </summary>
    Private fmacroid(29) As String
    ''' <summary>
    ''' Stored and reloaded as a plain integer, with no range check against the 30 macro slots.
    ''' </summary>
    Private fmacroindex As Integer = 0
    ''' <summary>
    ''' Thirty macro bodies, matched one to one with fmacroid by index.
    ''' </summary>
    Private fmacrotext(29) As String
    Private fp070 As String = ""
    Private fQTH As String = ""
    Private fShowUTC As Boolean = True
    Private fTenTen As String = ""
    ''' <summary>
    ''' Each scan table holds ten ascending edges that bound nine channels. Channel a covers values
    ''' above entry a, up to and including entry a+1.
    ''' </summary>
    Private normalscan() As Integer = {100, 675, 1250, 1350, 1450, 1550, 1650, 1750, 2325, 3000} ' holds default values for Frequency Scan
    ''' <summary>
    ''' Table chosen by ScanType -2. Its lowest edge is 1250, so a transmit frequency at or below
    ''' 1250 falls in no channel.
    ''' </summary>
    Private scanup() As Integer = {1250, 1350, 1450, 1550, 1650, 1750, 2062, 2374, 2686, 3000}
    ''' <summary>
    ''' Table chosen by ScanType 2. Its highest edge is 1750, so a transmit frequency above 1750
    ''' falls in no channel.
    ''' </summary>
    Private scandown() As Integer = {100, 388, 675, 964, 1250, 1350, 1450, 1550, 1650, 1750}
    ''' <summary>
    ''' ScanType and the constructor overwrite this field with a reference to one of the three
    ''' tables, not a copy, so the array allocated here is replaced before use. Writing into the
    ''' array returned by Channels changes the selected table itself.
    ''' </summary>
    Private fchannels() As Integer = New Integer(9) {} ' holds normal or modified values for Frequency Scan
    ''' <summary>
    ''' fchannels follows normalscan from the constructor until something assigns ScanType. Read
    ''' does that after loading, which brings the table in line with the stored scan type.
    ''' </summary>
    Private fscantype As Integer = -2 ' 0 normal everywhere, 2 range increased at lower end, -2 high end
    Private fVP As String = ""
    Private fWebSite As String = ""
    Private fZipcode As String = ""
    Private fstate As String = ""
    Private FilenameUser As String = ""
    Private FilenameMacro As String = ""
    ''' <summary>
    ''' Saved with WriteInteger and reloaded with GetInteger, like most Boolean settings here.
    ''' </summary>
    Private fwatchdogenable As Boolean = True ' if true then wachtdog is active
    Private fwatchdogtime As Integer = 45 ' seconds of no reply or no decode before watchdog kicks in
    ''' <summary>
    ''' Nine levels at indices 0 to 8, which match the loops in Save and Read. The constructor fills
    ''' them with 13, and Read clamps any loaded value outside 0 to 100 back to 13.
    ''' </summary>
    Dim fsquelch(8) As Integer ' squelch Response level 0-100
    Private flivexenable As Boolean = True ' if true then Liveex is active
    Private fpreamble As String = "INFO: https://hf-station.example/"
    Private fpropnetmap As Integer = 12
    Private fwfgain As Integer = 5 ' WF gain
    Private fFFTMode As Integer = 1 ' LOG or Linear mode
    Private fFFTMaxScale As Integer = 100
    Private fFFTClip As Integer = 1
    Private fFFTAverage As Integer = 1
    Private fTCPPort As Integer = 8881 ' TCP port to use for FFT updates, for now all on this port (was 7471)
    Private fSquelchResponse As Integer = 1 ' squelch response mode 0 fast, 1 slow
    ''' <summary>
    ''' Persisted in the Radio section as an integer, so True is stored as -1.
    ''' </summary>
    Private fradioptt As Boolean = False ' bit 0: PTT ON = 1
    Private fHideWaterFall As Boolean = False
    Private fSelfDelay As Integer = 30
    Private fradioautostart As Boolean = False ' automatically start radio server
    Private fradioclientcmdr As String = "C:\DXLab\Commander\CI-V Commander.exe" ' radio client commander location
    Private fradio As Integer = 0 ' ham radio model used by server 
    Private fpalfile As String = "Default" ' palette color file
    ''' <summary>
    ''' Saved through WriteString and reloaded through GetString, so the Single round-trips as text
    ''' in the current culture's number format.
    ''' </summary>
    Private fpalpf As Single = 1 ' floor of color palette
    Private fPSKMode As String = "USB" ' PSK mode of operation
    Private findex As Integer
    ''' <summary>
    ''' This field and the station fields after it have no initializer, so they hold Nothing rather
    ''' than an empty string until Read assigns them.
    ''' </summary>
    Private fCall As String
    Private fgrid As String
    Private fband As Integer = 24
    Private frfoutput As String
    Private fantheight As String
    Private faltitude As String
    Private fantgain As String
    Private fantdir As String = "Omni"
    Private ftxinterval As Integer = 6
    ''' <summary>
    ''' With the constructor's normalscan table, 1500 lies above 1450 and at or below 1550, which
    ''' gives channel 4. The constructor never runs that lookup, so TXChannel reads 0 until TXFreq
    ''' or ScanType is assigned.
    ''' </summary>
    Private ftxfreq As Integer = 1500
    Private fisLurkerMode As Boolean = False
    Private frts As Boolean = False
    Private fdtr As Boolean = False
    ''' <summary>
    ''' The three host and port pairs are saved under the Livex section and restored with these
    ''' values as fallbacks.
    ''' </summary>
    Private fhost1 As String = "https://hf-station.example/"
    Private fhost2 As String = "https://hf-station.example/"
    Private fhost3 As String = "https://hf-station.example/"
    Private fport1 As Integer = 8911
    Private fport2 As Integer = 8911
    Private fport3 As Integer = 8911
    Private fphg As String = "PHG000000"
    Private fAFCWidth As Integer = 25
    Private fwaterfallspeed As Integer = 256
    Private fcwid As String
    ''' <summary>
    ''' Written only by the TXFreq and ScanType setters. It keeps its previous value whenever a
    ''' lookup finds no matching channel.
    ''' </summary>
    Private ftxchannel As Integer
    Private factive As Boolean = False
    Private fradiofreq As String
    ''' <summary>
    ''' Base name without an extension, set by the constructor. Read appends .ini and .macro to it
    ''' after the directory.
    ''' </summary>
    Private fuserconfigfilename As String
    ''' <summary>
    ''' Form position and size defaults, used when the Form section has no entry. Read loads these
    ''' values as stored, with no bounds check.
    ''' </summary>
    Private ftop As Integer = 0
    Private fleft As Integer = 0
    Private fheight As Integer = 650
    Private fwidth As Integer = 910
    Private fwindowstate As Integer = 0
    Private fenablecwid As Boolean = False
    Private fenablecwid_QSO As Boolean = False
    Private ftcphost As String = "localhost"
    Private fMarqueeEnable As Boolean = False
    ''' <summary>
    ''' The INI key for this flag is DCDTXHoldoff, not the property name.
    ''' </summary>
    Private fDCDTXChannel As Boolean = True
    Private fDCDAboveBelow As Boolean = False
    Private fpttPortName As String = "NONE"
    Private mCatEnable As Boolean = False
    Private fstartminimized As Boolean = False
    Private fDeviceIn As Integer = 0
    Private fDeviceOut As Integer = 0
    Private fbusydelay As Integer = 3
    ''' <summary>
    ''' Kept as a packed ARGB integer so that it can pass through WriteInteger and GetInteger
    ''' unchanged.
    ''' </summary>
    Private fBackgroundColor As Integer = SystemColors.Control.ToArgb
    Private fwfheight As Integer = 100
    Private fMixerSize As Boolean = True
    Private fParaMarks As Boolean = True
    ''' <summary>
    ''' Alert settings are saved in their own Alert section. The port and the line flags matter
    ''' alongside the alert type chosen in AlertType.
    ''' </summary>
    Private fAlertType As Integer = 0
    Private fAlertComPort As String = ""
    Private fAlertRTS As Boolean = False
    Private fAlertDTR As Boolean = False
    Private fAlertWaveFile As String = ""
    Property HideWaterfall() As Boolean
        Get
            Return fHideWaterFall
        End Get
        Set(ByVal Value As Boolean)
            fHideWaterFall = Value
        End Set
    End Property
    ''' <summary>
    ''' Returns the full INI path built by Read, whereas ConfigFileName returns only the bare base
    ''' name.
    ''' </summary>
    Public ReadOnly Property FileNameConfig() As String
        Get
            Return FilenameUser
        End Get
    End Property

    Property SelfDelay() As Integer
        Get
            Return fSelfDelay
        End Get
        Set(value As Integer)
            fSelfDelay = value
        End Set
    End Property
    Property RadioAutoStart() As Boolean
        Get
            Return fradioautostart
        End Get
        Set(value As Boolean)
            fradioautostart = value
        End Set
    End Property

    Property RadioClientCmdr() As String
        Get
            Return fradioclientcmdr
        End Get
        Set(value As String)
            fradioclientcmdr = value
        End Set
    End Property

    Property Radio() As Integer
        Get
            Return fradio
        End Get
        Set(value As Integer)
            fradio = value
        End Set
    End Property

    Property PalFile() As String
        Get
            Return fpalfile
        End Get
        Set(value As String)
            fpalfile = value
        End Set
    End Property

    Property RadioPTT() As Boolean
        Get
            Return fradioptt
        End Get
        Set(ByVal Value As Boolean)
            fradioptt = Value
        End Set
    End Property

    Property PalPF() As Single
        Get
            Return fpalpf
        End Get
        Set(value As Single)
            fpalpf = value
        End Set
    End Property

    Property PSKMode() As String
        Get
            Return fPSKMode
        End Get
        Set(value As String)
            fPSKMode = value
        End Set
    End Property


    Property SquelchResponse() As Integer
        Get
            Return fSquelchResponse
        End Get
        Set(value As Integer)
            fSquelchResponse = value
        End Set
    End Property

    Property LivexEnable() As Boolean
        Get
            Return flivexenable
        End Get
        Set(ByVal Value As Boolean)
            flivexenable = Value
        End Set
    End Property

    Property TCPPort() As Integer
        Get
            Return fTCPPort
        End Get
        Set(ByVal Value As Integer)
            fTCPPort = Value
        End Set
    End Property

    Property FFTAverage() As Integer
        Get
            Return fFFTAverage
        End Get
        Set(ByVal Value As Integer)
            fFFTAverage = Value
        End Set
    End Property

    Property FFTClip() As Integer
        Get
            Return fFFTClip
        End Get
        Set(ByVal Value As Integer)
            fFFTClip = Value
        End Set
    End Property

    Property FFTMaxScale() As Integer
        Get
            Return fFFTMaxScale
        End Get
        Set(ByVal Value As Integer)
            fFFTMaxScale = Value
        End Set
    End Property

    Property FFTMode() As Integer
        Get
            Return fFFTMode
        End Get
        Set(ByVal Value As Integer)
            fFFTMode = Value
        End Set
    End Property

    Property WFGain() As Integer
        Get
            Return fwfgain
        End Get
        Set(ByVal Value As Integer)
            fwfgain = Value
        End Set
    End Property

    Property PropNetMap() As Integer
        Get
            Return fpropnetmap
        End Get
        Set(ByVal Value As Integer)
            fpropnetmap = Value
        End Set
    End Property


    Property Preamble() As String
        Get
            Return fpreamble
        End Get
        Set(ByVal Value As String)
            fpreamble = Value
        End Set
    End Property


    ''' <summary>
    ''' The getter hands out the internal array itself, so element changes made by a caller are what
    ''' Save later writes. A replacement array needs at least nine elements for the loops in Save
    ''' and Read.
    ''' </summary>
    Property Squelch() As Integer()
        Get
            Return fsquelch
        End Get
        Set(ByVal Value As Integer())
            fsquelch = Value
        End Set
    End Property

    Property State() As String
        Get
            Return fstate
        End Get
        Set(ByVal Value As String)
            fstate = Value
        End Set
    End Property

    Property WatchDogEnable() As Boolean
        Get
            Return fwatchdogenable
        End Get
        Set(ByVal Value As Boolean)
            fwatchdogenable = Value
        End Set
    End Property

    Property WatchDogTimer() As Integer ' seconds before comm change and watchdog timer activated
        Get
            Return fwatchdogtime
        End Get
        Set(ByVal Value As Integer)
            fwatchdogtime = Value
        End Set
    End Property

    Property Address() As String
        Get
            Return faddress
        End Get
        Set(ByVal Value As String)
            faddress = Value
        End Set
    End Property

    Property County() As String
        Get
            Return fcounty
        End Get
        Set(ByVal Value As String)
            fcounty = Value
        End Set
    End Property

    Property Email() As String
        Get
            Return femail
        End Get
        Set(ByVal Value As String)
            femail = Value
        End Set
    End Property

    Property EPC() As String
        Get
            Return fepc
        End Get
        Set(ByVal Value As String)
            fepc = Value
        End Set
    End Property

    Property FirstName() As String
        Get
            Return ffirstname
        End Get
        Set(ByVal Value As String)
            ffirstname = Value
        End Set
    End Property

    Property LastName() As String
        Get
            Return flastname
        End Get
        Set(ByVal Value As String)
            flastname = Value
        End Set
    End Property

    ''' <summary>
    ''' Save joins each entry with the MacroText entry at the same index, so both arrays should be
    ''' replaced together and keep the same length.
    ''' </summary>
    Property MacroId() As String() ' used in RTF
        Get
            Return fmacroid
        End Get
        Set(ByVal Value As String())
            fmacroid = Value
        End Set
    End Property


    ''' <summary>
    ''' Only the number is persisted. It is not checked against the bounds of MacroId or MacroText.
    ''' </summary>
    Property MacroIndex() As Integer
        Get
            Return fmacroindex
        End Get
        Set(ByVal Value As Integer)
            fmacroindex = Value
        End Set
    End Property

    Property MacroText() As String() ' used in RTF
        Get
            Return fmacrotext
        End Get
        Set(ByVal Value As String())
            fmacrotext = Value
        End Set
    End Property

    Property P070() As String
        Get
            Return fp070
        End Get
        Set(ByVal Value As String)
            fp070 = Value
        End Set
    End Property

    Property QTH() As String
        Get
            Return fQTH
        End Get
        Set(ByVal Value As String)
            fQTH = Value
        End Set
    End Property

    Property ShowUTC() As Boolean
        Get
            Return fShowUTC
        End Get
        Set(ByVal Value As Boolean)
            fShowUTC = Value
        End Set
    End Property

    Property TenTen() As String
        Get
            Return fTenTen
        End Get
        Set(ByVal Value As String)
            fTenTen = Value
        End Set
    End Property

    Property VP() As String
        Get
            Return fVP
        End Get
        Set(ByVal Value As String)
            fVP = Value
        End Set
    End Property

    Property WebSite() As String
        Get
            Return fWebSite
        End Get
        Set(ByVal Value As String)
            fWebSite = Value
        End Set
    End Property

    Property ZipCode() As String
        Get
            Return fZipcode
        End Get
        Set(ByVal Value As String)
            fZipcode = Value
        End Set
    End Property

    Property Logname() As String
        Get
            Return flogname
        End Get
        Set(ByVal Value As String)
            flogname = Value
        End Set
    End Property

    Property Callsign() As String
        Get
            Return fCall
        End Get
        Set(ByVal Value As String)
            fCall = Value
        End Set
    End Property

    Property Grid() As String
        Get
            Return fgrid
        End Get
        Set(ByVal Value As String)
            fgrid = Value
        End Set
    End Property

    Property Band() As Integer
        Get
            Return fband
        End Get
        Set(ByVal Value As Integer)
            fband = Value
        End Set
    End Property

    Property RFOutput() As String
        Get
            Return frfoutput
        End Get
        Set(ByVal Value As String)
            frfoutput = Value
        End Set
    End Property

    Property AntHeight() As String
        Get
            Return fantheight
        End Get
        Set(ByVal Value As String)
            fantheight = Value
        End Set
    End Property

    Property Altitude() As String
        Get
            Return faltitude
        End Get
        Set(ByVal Value As String)
            faltitude = Value
        End Set
    End Property

    Property AntGain() As String
        Get
            Return fantgain
        End Get
        Set(ByVal Value As String)
            fantgain = Value
        End Set
    End Property


    Property AntDir() As String
        Get
            Return fantdir
        End Get
        Set(ByVal Value As String)
            fantdir = Value
        End Set
    End Property

    Property TXinterval() As Integer
        Get
            Return ftxinterval
        End Get
        Set(ByVal Value As Integer)
            ftxinterval = Value
        End Set
    End Property

    ''' <summary>
    ''' The setter stores the value, then scans channels 0 to 8 for the first edge pair whose lower
    ''' edge is below the value and whose upper edge is at or above it. With normalscan, 1600 gives
    ''' channel 5 because 1550 &lt; 1600 &lt;= 1650. A value of 100 or less, or above 3000, matches
    ''' nothing and leaves TXChannel unchanged.
    ''' </summary>
    Property TXFreq() As Integer
        Get
            Return ftxfreq
        End Get
        Set(ByVal Value As Integer)
            Dim a As Integer
            ftxfreq = Value
            For a = 0 To 8
                ' The strict lower bound and inclusive upper bound put an exact edge in the
                ' channel below it, so with normalscan 1550 gives channel 4, not 5.
                If ftxfreq > fchannels(a) And ftxfreq <= fchannels(a + 1) Then
                    ftxchannel = a
                    Exit For
                End If
            Next
        End Set
    End Property

    Property LurkerMode() As Boolean
        Get
            Return fisLurkerMode
        End Get
        Set(ByVal Value As Boolean)
            fisLurkerMode = Value
        End Set
    End Property

    Property RTS() As Boolean
        Get
            Return frts
        End Get
        Set(ByVal Value As Boolean)
            frts = Value
        End Set
    End Property

    Property DTR() As Boolean
        Get
            Return fdtr
        End Get
        Set(ByVal Value As Boolean)
            fdtr = Value
        End Set
    End Property

    Property Host1() As String
        Get
            Return fhost1
        End Get
        Set(ByVal Value As String)
            fhost1 = Value
        End Set
    End Property

    Property Host2() As String
        Get
            Return fhost2
        End Get
        Set(ByVal Value As String)
            fhost2 = Value
        End Set
    End Property


    Property Host3() As String
        Get
            Return fhost3
        End Get
        Set(ByVal Value As String)
            fhost3 = Value
        End Set
    End Property


    Property port1() As Integer
        Get
            Return fport1
        End Get
        Set(ByVal Value As Integer)
            fport1 = Value
        End Set
    End Property

    Property port2() As Integer
        Get
            Return fport2
        End Get
        Set(ByVal Value As Integer)
            fport2 = Value
        End Set
    End Property

    Property port3() As Integer
        Get
            Return fport3
        End Get
        Set(ByVal Value As Integer)
            fport3 = Value
        End Set
    End Property

    Property PHG() As String
        Get
            Return fphg
        End Get
        Set(ByVal Value As String)
            fphg = Value
        End Set
    End Property

    Property AFCWidth() As Integer
        Get
            Return fAFCWidth
        End Get
        Set(ByVal Value As Integer)
            fAFCWidth = Value
        End Set
    End Property

    Property WaterFallSpeed() As Integer
        Get
            Return fwaterfallspeed
        End Get
        Set(ByVal Value As Integer)
            fwaterfallspeed = Value
        End Set
    End Property


    Property CwID() As String
        Get
            Return fcwid
        End Get
        Set(ByVal Value As String)
            fcwid = Value
        End Set
    End Property

    ''' <summary>
    ''' The index is meaningful only against the current Channels table, and it is recalculated
    ''' whenever ScanType swaps tables.
    ''' </summary>
    ReadOnly Property TXChannel() As Integer ' not saved, used for visual display only
        Get
            Return ftxchannel
        End Get
    End Property

    Property Active() As Boolean
        Get
            Return factive
        End Get
        Set(ByVal Value As Boolean)
            factive = Value
        End Set
    End Property

    Property RadioFreq() As String
        Get
            Return fradiofreq
        End Get
        Set(ByVal Value As String)
            fradiofreq = Value
        End Set
    End Property

    ''' <summary>
    ''' Changing this after Read does not move the files, because FilenameUser and FilenameMacro are
    ''' rebuilt only when Read runs again.
    ''' </summary>
    Property UserConfigFileName() As String
        Get
            Return fuserconfigfilename
        End Get
        Set(ByVal Value As String)
            fuserconfigfilename = Value
        End Set
    End Property

    Property Top() As Integer
        Get
            Return ftop
        End Get
        Set(ByVal Value As Integer)
            ftop = Value
        End Set
    End Property

    Property Left() As Integer
        Get
            Return fleft
        End Get
        Set(ByVal Value As Integer)
            fleft = Value
        End Set
    End Property

    Property Height() As Integer
        Get
            Return fheight
        End Get
        Set(ByVal Value As Integer)
            fheight = Value
        End Set
    End Property

    Property Width() As Integer
        Get
            Return fwidth
        End Get
        Set(ByVal Value As Integer)
            fwidth = Value
        End Set
    End Property

    Property WindowState() As Integer
        Get
            Return fwindowstate
        End Get
        Set(ByVal Value As Integer)
            fwindowstate = Value
        End Set
    End Property

    Property EnableCWID() As Boolean
        Get
            Return fenablecwid
        End Get
        Set(ByVal Value As Boolean)
            fenablecwid = Value
        End Set
    End Property

    Property EnableCWID_QSO() As Boolean
        Get
            Return fenablecwid_QSO
        End Get
        Set(ByVal Value As Boolean)
            fenablecwid_QSO = Value
        End Set
    End Property

    Property TCPHost() As String
        Get
            Return ftcphost
        End Get
        Set(ByVal Value As String)
            ftcphost = Value
        End Set
    End Property

    ' read only properties
    ReadOnly Property ConfigFileName() As String
        Get
            Return fuserconfigfilename
        End Get
    End Property

    ''' <summary>
    ''' Returns the live table reference. After ScanType swaps tables, a caller holding an older
    ''' reference still sees the previous table.
    ''' </summary>
    ReadOnly Property Channels() As Integer()
        Get
            Return fchannels
        End Get
    End Property


    ''' <summary>
    ''' The value is stored and saved as given, but any value other than 0, 2 or -2 keeps the
    ''' previous table. After the swap, the transmit channel is recomputed with the same search as
    ''' TXFreq. For a transmit frequency of 1500, normalscan gives 4, scandown gives 6 (1450 &lt;
    ''' 1500 &lt;= 1550) and scanup gives 2.
    ''' </summary>
    Property ScanType() As Integer
        Get
            Return fscantype
        End Get
        Set(ByVal Value As Integer)
            Dim a As Integer
            fscantype = Value
            Select Case fscantype
                Case 0
                    fchannels = normalscan
                Case 2
                    fchannels = scandown
                Case -2
                    fchannels = scanup
            End Select
            ' The search is repeated here because the same frequency maps to a different index
            ' once the edges change.
            For a = 0 To 8
                If ftxfreq > fchannels(a) And ftxfreq <= fchannels(a + 1) Then
                    ftxchannel = a
                    Exit For
                End If
            Next
        End Set
    End Property

    Property MarqueeEnable() As Boolean
        Get
            Return fMarqueeEnable
        End Get
        Set(ByVal Value As Boolean)
            fMarqueeEnable = Value
        End Set
    End Property

    Property DCDTXchannel() As Boolean
        Get
            Return fDCDTXChannel
        End Get
        Set(ByVal Value As Boolean)
            fDCDTXChannel = Value
        End Set
    End Property


    Property DCDAboveBelow() As Boolean
        Get
            Return fDCDAboveBelow
        End Get
        Set(ByVal Value As Boolean)
            fDCDAboveBelow = Value
        End Set
    End Property

    Property PTTPortName() As String
        Get
            Return fpttPortName
        End Get
        Set(value As String)
            fpttPortName = value
        End Set
    End Property
    Property CatEnable() As Boolean
        Get
            Return mCatEnable
        End Get
        Set(ByVal Value As Boolean)
            mCatEnable = Value
        End Set
    End Property

    Property StartMinimized() As Boolean
        Get
            Return fstartminimized
        End Get
        Set(ByVal Value As Boolean)
            fstartminimized = Value
        End Set
    End Property

    Property DeviceIn() As Integer
        Get
            Return fDeviceIn
        End Get
        Set(ByVal Value As Integer)
            fDeviceIn = Value
        End Set
    End Property

    Property DeviceOut() As Integer
        Get
            Return fDeviceOut
        End Get
        Set(ByVal Value As Integer)
            fDeviceOut = Value
        End Set
    End Property

    Property BusyDelay() As Integer
        Get
            Return fbusydelay
        End Get
        Set(ByVal Value As Integer)
            fbusydelay = Value
        End Set
    End Property

    ''' <summary>
    ''' Callers convert a Color with ToArgb to set this value and with Color.FromArgb to use it.
    ''' </summary>
    Property BackgroundColor() As Integer
        Get
            Return fBackgroundColor
        End Get
        Set(ByVal Value As Integer)
            fBackgroundColor = Value
        End Set
    End Property

    Property wfHeight() As Integer
        Get
            Return fwfheight
        End Get
        Set(ByVal Value As Integer)
            fwfheight = Value
        End Set
    End Property

    Property MixerSizeNormal() As Boolean ' 0 = Normal  1 = Expanded
        Get
            Return fMixerSize
        End Get
        Set(ByVal Value As Boolean)
            fMixerSize = Value
        End Set
    End Property

    Property ParaMarks() As Boolean
        Get
            Return fParaMarks
        End Get
        Set(ByVal Value As Boolean)
            fParaMarks = Value
        End Set
    End Property

    Property AlertType() As Integer ' 0 None, 1 ComPort RTS, 2 ComPort DTR,  3 Wav 
        Get
            Return fAlertType
        End Get
        Set(ByVal Value As Integer)
            fAlertType = Value
        End Set
    End Property

    Property AlertComPort() As String
        Get
            Return fAlertComPort
        End Get
        Set(ByVal Value As String)
            fAlertComPort = Value
        End Set
    End Property

    Property AlertRTS() As Boolean
        Get
            Return fAlertRTS
        End Get
        Set(ByVal Value As Boolean)
            fAlertRTS = Value
        End Set
    End Property

    Property AlertDTR() As Boolean
        Get
            Return fAlertDTR
        End Get
        Set(ByVal Value As Boolean)
            fAlertDTR = Value
        End Set
    End Property

    Property AlertWaveFile() As String
        Get
            Return fAlertWaveFile
        End Get
        Set(ByVal Value As String)
            fAlertWaveFile = Value
        End Set
    End Property

    ' subs
    Sub Save()
        ' Scratch buffer for the 30 lines of the macro file, one line per macro slot.
        Dim MacroCtrl(29) As String
        Dim x As Integer
        ' Opens the INI file at the path Read built, so Read must have run first. The Using block
        ' disposes the IniFiles object once every key and the macro file write are done, even if a
        ' write throws.
        Using ini As IniFiles = New IniFiles(FilenameUser)
            ' Boolean fields pass through WriteInteger, so VB converts True to -1 and False to 0.
            ' Read turns any nonzero value back into True.
            ini.WriteInteger("Radio", "PTT", fradioptt)
            ini.WriteString("Radio", "RadioClientCmdr", fradioclientcmdr)
            ' Anchor frequencies live in the shared global object rather than in this class. Their
            ' string form is stored as is, and Read hands it back to SetAnchorFreqs.
            ini.WriteString("Radio", "AnchorFreqs", GlobalStuff.clsGlobal.GetAnchorFreqs())
            ini.WriteString("radio", "PSKMode", fPSKMode)
            ini.WriteInteger("Radio", "Radio", fradio)
            ini.WriteInteger("Radio", "CATEnable", CInt(mCatEnable))
            ini.WriteInteger("User", "TCPPort", fTCPPort)
            ini.WriteString("User", "TCPHost", ftcphost)
            ini.WriteString("User", "Address", faddress)
            ini.WriteString("User", "County", fcounty)
            ini.WriteString("User", "Email", femail)
            ini.WriteString("User", "EPC", fepc)
            ini.WriteString("User", "FirstName", ffirstname)
            ini.WriteString("User", "LastName", flastname)
            ini.WriteString("User", "Logname", flogname)
            ini.WriteInteger("User", "MacroIndex", fmacroindex)
            ini.WriteString("User", "P070", fp070)
            ini.WriteString("User", "QTH", fQTH)
            ini.WriteInteger("User", "ShowUTC", fShowUTC)
            ini.WriteString("User", "TenTen", fTenTen)
            ini.WriteString("User", "VP", fVP)
            ini.WriteString("User", "WebSite", fWebSite)
            ini.WriteString("User", "Zipcode", fZipcode)
            ini.WriteInteger("User", "WatchDogEnable", fwatchdogenable)
            ini.WriteInteger("User", "WatchDogTimer", fwatchdogtime)
            ini.WriteString("User", "State", fstate)
            ' ScanType is written to both the User and Config sections. Read loads the User copy
            ' first and then lets the Config copy override it.
            ini.WriteInteger("User", "ScanType", fscantype)
            ini.WriteInteger("User", "LurkerMode", fisLurkerMode)
            ini.WriteInteger("User", "SquelchResponse", fSquelchResponse)
            ini.WriteString("User", "Preamble", fpreamble)
            ini.WriteInteger("User", "PropNetMap", fpropnetmap)
            ini.WriteBoolean("User", "Paragraph Marks", fParaMarks)
            ' Squelch keys are the digits 0 through 8 under the Squelch section.
            For x = 0 To 8
                ini.WriteInteger("Squelch", x.ToString, fsquelch(x))
            Next
            ini.WriteInteger("Form", "EnableMarquee", fMarqueeEnable)
            ini.WriteInteger("Form", "WFGain", fwfgain)
            ini.WriteInteger("Form", "BackgroundColor", fBackgroundColor)
            ini.WriteInteger("Form", "Top", ftop)
            ini.WriteInteger("Form", "Left", fleft)
            ini.WriteInteger("Form", "Width", fwidth)
            ini.WriteInteger("Form", "Height", fheight)
            ini.WriteInteger("Form", "WindowState", fwindowstate)
            ini.WriteBoolean("Form", "StartMinimized", fstartminimized)
            ini.WriteInteger("FFT", "FFTMode", fFFTMode)
            ini.WriteInteger("FFT", "FFTClip", fFFTClip)
            ini.WriteInteger("FFT", "FFTAverage", fFFTAverage)
            ini.WriteInteger("FFT", "FFTMaxScale", fFFTMaxScale)
            ini.WriteInteger("FFT", "LivexEnable", flivexenable)
            ini.WriteInteger("FFT", "WaterfallSpeed", fwaterfallspeed)
            ini.WriteInteger("FFT", "AFCWidth", fAFCWidth)
            ini.WriteString("FFT", "PALFile", fpalfile)
            ' The Single becomes text using the current culture, and Read parses it back the same
            ' way.
            ini.WriteString("FFT", "PALPF", fpalpf)
            ini.WriteString("Config", "Callsign", fCall)
            ini.WriteString("Config", "CWID", fcwid)
            ini.WriteString("Config", "Grid", fgrid)
            ini.WriteInteger("Config", "Band", fband)
            ini.WriteString("Config", "RFOutput", frfoutput)
            ini.WriteString("Config", "AntHeight", fantheight)
            ini.WriteString("Config", "Altitude", faltitude)
            ini.WriteString("Config", "AntGain", fantgain)
            ini.WriteString("Config", "AntDir", fantdir)
            ini.WriteInteger("Config", "TXRate", ftxinterval)
            ' Only the frequency is stored. The channel index is rebuilt from it when the settings
            ' are loaded.
            ini.WriteInteger("Config", "TXFreq", ftxfreq)
            ini.WriteString("Config", "PTTPortName", fpttPortName)
            ini.WriteInteger("Config", "RTS", frts)
            ini.WriteInteger("Config", "DTR", fdtr)
            ini.WriteInteger("Config", "Active", factive)
            ini.WriteInteger("Config", "DeviceIn", fDeviceIn)
            ini.WriteInteger("Config", "DeviceOut", fDeviceOut)
            ini.WriteString("Config", "PHG", fphg)
            ini.WriteString("Config", "RadioFreq", fradiofreq)
            ini.WriteInteger("Config", "EnableCWID", fenablecwid)
            ini.WriteInteger("Config", "EnableCWID_QSO", fenablecwid_QSO)
            ini.WriteInteger("Config", "ScanType", fscantype)
            ini.WriteBoolean("Config", "RadioAutoStart", fradioautostart)
            ini.WriteBoolean("Config", "DCDTXHoldoff", fDCDTXChannel)
            ini.WriteBoolean("Config", "DCDAboveBelow", fDCDAboveBelow)
            ini.WriteInteger("Config", "WaterFallHeight", fwfheight)
            ini.WriteBoolean("Config", "MixerSizeNormal", fMixerSize)
            ini.WriteInteger("Config", "SelfIDDelay", fSelfDelay)
            ini.WriteInteger("Config", "BusyDelay", fbusydelay)
            ini.WriteBoolean("Config", "HideWaterfall", fHideWaterFall)

            ' Each line is the id, a vertical bar, then the text. Neither part should contain a
            ' bar, because Read splits each line on it and keeps only the first two fields.
            For x = 0 To 29
                MacroCtrl(x) = fmacroid(x) + "|" + fmacrotext(x)
            Next
            ' Replaces the whole macro file with exactly 30 lines, the count that Read expects.
            File.WriteAllLines(FilenameMacro, MacroCtrl)
            ini.WriteString("Livex", "Host1", fhost1)
            ini.WriteString("Livex", "Host2", fhost2)
            ini.WriteString("Livex", "Host3", fhost3)
            ' Ports are written as strings and converted back to Integer when Read assigns them.
            ini.WriteString("Livex", "Port1", fport1)
            ini.WriteString("Livex", "Port2", fport2)
            ini.WriteString("Livex", "Port3", fport3)
            ini.WriteInteger("Alert", "AlertType", fAlertType)
            ini.WriteString("Alert", "AlertComPort", fAlertComPort)
            ini.WriteBoolean("Alert", "AlertRTS", fAlertRTS)
            ini.WriteBoolean("Alert", "AlertDTR", fAlertDTR)
            ini.WriteString("Alert", "AlertWaveFile", fAlertWaveFile)
        End Using
    End Sub
    ''' <summary>
    ''' Builds both file paths by plain concatenation, so dir must end with a path separator. For
    ''' example, dir cfg\ with base name station gives cfg\station.ini and cfg\station.macro. Every
    ''' setting then falls back to its current field value when its key is missing, which is why the
    ''' field initializers and the constructor act as the defaults.
    ''' </summary>
    Sub Read(dir As String)
        Dim x As Integer
        Dim macrodata() As String
        fdir = dir
        FilenameUser = dir + fuserconfigfilename + ".ini"
        FilenameMacro = dir + fuserconfigfilename + ".macro"
        ' Without a macro file, all 30 ids and texts become empty strings, so every slot has a
        ' value before Save joins them.
        If File.Exists(FilenameMacro) = True Then
            ' The file must contain at least 30 lines, each with a bar separator. Lines beyond the
            ' thirtieth are ignored.
            macrodata = File.ReadAllLines(FilenameMacro)
            For x = 0 To 29
                fmacroid(x) = macrodata(x).Split("|")(0)
                fmacrotext(x) = macrodata(x).Split("|")(1)
            Next
        Else ' no user macro file, init macros anyway
            For x = 0 To 29
                fmacroid(x) = ""
                fmacrotext(x) = ""
            Next
        End If
        '=============================================
        Using ini As IniFiles = New IniFiles(FilenameUser)
            fradioclientcmdr = ini.GetString("Radio", "RadioClientCmdr", fradioclientcmdr)
            ' GetInteger's result is assigned to a Boolean field, so 0 becomes False and any other
            ' number becomes True. The -1 that Save writes therefore comes back as True.
            fradioptt = ini.GetInteger("Radio", "PTT", fradioptt)
            ' The current global anchor string is the fallback, so a missing key passes the
            ' existing value back to SetAnchorFreqs unchanged.
            GlobalStuff.clsGlobal.SetAnchorFreqs(ini.GetString("Radio", "AnchorFreqs", GlobalStuff.clsGlobal.GetAnchorFreqs()))
            fPSKMode = ini.GetString("Radio", "PSKMode", fPSKMode)
            fradio = ini.GetInteger("Radio", "Radio", fradio)
            fTCPPort = ini.GetInteger("User", "TCPPort", fTCPPort)
            ftcphost = ini.GetString("User", "TCPHost", ftcphost)
            faddress = ini.GetString("User", "Address", faddress)
            fisLurkerMode = ini.GetInteger("User", "LurkerMode", fisLurkerMode)
            fcounty = ini.GetString("User", "County", fcounty)
            fParaMarks = ini.GetBoolean("User", "Paragraph Marks", fParaMarks)
            femail = ini.GetString("User", "Email", femail)
            fepc = ini.GetString("User", "EPC", fepc)
            ffirstname = ini.GetString("User", "FirstName", ffirstname)
            flastname = ini.GetString("User", "LastName", flastname)
            flogname = ini.GetString("User", "Logname", flogname)
            ' Loaded without a range check against the 30 macro slots.
            fmacroindex = ini.GetInteger("User", "MacroIndex", fmacroindex)
            fp070 = ini.GetString("User", "P070", fp070)
            fQTH = ini.GetString("User", "QTH", fQTH)
            fShowUTC = ini.GetInteger("User", "ShowUTC", fShowUTC)
            fTenTen = ini.GetString("User", "TenTen", fTenTen)
            fVP = ini.GetString("User", "VP", fVP)
            fWebSite = ini.GetString("User", "WebSite", fWebSite)
            fZipcode = ini.GetString("User", "Zipcode", fZipcode)
            fwatchdogenable = ini.GetInteger("User", "WatchDogEnable", fwatchdogenable)
            fwatchdogtime = ini.GetInteger("User", "WatchDogTimer", fwatchdogtime)
            fstate = ini.GetString("User", "State", fstate)
            ' This value is provisional: the Config section's Scantype key, read further down,
            ' replaces it unless that key is absent.
            fscantype = ini.GetInteger("User", "ScanType", fscantype)
            fSquelchResponse = ini.GetInteger("User", "SquelchResponse", fSquelchResponse)
            fpreamble = ini.GetString("User", "Preamble", fpreamble)
            fpropnetmap = ini.GetInteger("User", "PropNetMap", fpropnetmap)
            ' Each squelch key falls back to the value set by the constructor, which is 13 unless
            ' the array was changed through Squelch.
            For x = 0 To 8
                fsquelch(x) = ini.GetInteger("Squelch", x.ToString, fsquelch(x))
                ' Out-of-range entries, for example -5 or 140, fall back to 13, the same level the
                ' constructor sets.
                If fsquelch(x) < 0 Or fsquelch(x) > 100 Then fsquelch(x) = 13
            Next
            ' The colour comes back as the packed ARGB integer that Save wrote.
            fBackgroundColor = ini.GetInteger("Form", "BackgroundColor", fBackgroundColor)
            fwfgain = ini.GetInteger("Form", "WFGain", fwfgain)
            fMarqueeEnable = ini.GetInteger("Form", "EnableMarquee", fMarqueeEnable)
            ' Window geometry is restored exactly as stored, so any adjustment to the visible
            ' screen area has to be done by the caller.
            ftop = ini.GetInteger("Form", "Top", ftop)
            fleft = ini.GetInteger("Form", "Left", fleft)
            fwidth = ini.GetInteger("Form", "Width", fwidth)
            fheight = ini.GetInteger("Form", "Height", fheight)
            fwindowstate = ini.GetInteger("Form", "WindowState", fwindowstate)
            fstartminimized = ini.GetBoolean("Form", "StartMinimized", fstartminimized)
            fAFCWidth = ini.GetInteger("FFT", "AFCWidth", fAFCWidth)
            fFFTMode = ini.GetInteger("FFT", "FFTMode", fFFTMode)
            fFFTAverage = ini.GetInteger("FFT", "FFTAVerage", fFFTAverage)
            fFFTClip = ini.GetInteger("FFT", "FFTClip", fFFTClip)
            fFFTMaxScale = ini.GetInteger("FFT", "FFTMaxScale", fFFTMaxScale)
            flivexenable = ini.GetInteger("FFT", "LivexEnable", flivexenable)
            fwaterfallspeed = ini.GetInteger("FFT", "WaterfallSpeed", fwaterfallspeed)
            fpalfile = ini.GetString("FFT", "PALFile", fpalfile)
            ' The stored text is converted to Single using the current culture's number format.
            fpalpf = ini.GetString("FFT", "PALPF", fpalpf)
            fCall = ini.GetString("Config", "Callsign", fCall)
            fcwid = ini.GetString("Config", "CWID", fcwid)
            fgrid = ini.GetString("Config", "Grid", fgrid)
            fband = ini.GetInteger("Config", "Band", fband)
            frfoutput = ini.GetString("Config", "RFOutput", frfoutput)
            fantheight = ini.GetString("Config", "AntHeight", fantheight)
            faltitude = ini.GetString("Config", "Altitude", faltitude)
            fantgain = ini.GetString("Config", "AntGain", fantgain)
            fantdir = ini.GetString("Config", "AntDir", fantdir)
            ftxinterval = ini.GetInteger("Config", "TXRate", ftxinterval)
            ' Assigned to the field rather than through TXFreq, so TXChannel stays stale until the
            ' ScanType assignment below recomputes it.
            ftxfreq = ini.GetInteger("Config", "TXFreq", ftxfreq)
            fbusydelay = ini.GetInteger("Config", "BusyDelay", fbusydelay)
            fpttPortName = ini.GetString("Config", "PTTPortName", fpttPortName)
            frts = ini.GetInteger("Config", "RTS", frts)
            fdtr = ini.GetInteger("Config", "DTR", fdtr)
            factive = ini.GetInteger("Config", "Active", factive)
            fDeviceIn = ini.GetInteger("Config", "DeviceIn", fDeviceIn)
            fDeviceOut = ini.GetInteger("Config", "DeviceOut", fDeviceOut)
            fphg = ini.GetString("Config", "PHG", fphg)
            fradiofreq = ini.GetString("Config", "RadioFreq", fradiofreq)
            fenablecwid = ini.GetInteger("Config", "EnableCWID", fenablecwid)
            fenablecwid_QSO = ini.GetInteger("Config", "EnableCWID_QSO", fenablecwid_QSO)
            ' Uses the User value loaded above as its fallback, so an INI file that has only the
            ' User key still restores the scan type.
            fscantype = ini.GetInteger("Config", "Scantype", fscantype)
            fradioautostart = ini.GetBoolean("Config", "RadioAutoStart", fradioautostart)
            ' These two fall back to fixed literals instead of the current field values, and the
            ' literals equal the field initializers.
            fDCDTXChannel = ini.GetBoolean("Config", "DCDTXHoldoff", True)
            fDCDAboveBelow = ini.GetBoolean("Config", "DCDAboveBelow", False)
            fwfheight = ini.GetInteger("Config", "WaterFallHeight", fwfheight)
            fMixerSize = ini.GetBoolean("Config", "MixerSizeNormal", fMixerSize)
            fSelfDelay = ini.GetInteger("Config", "SelfIDDelay", fSelfDelay)
            fHideWaterFall = ini.GetBoolean("Config", "HideWaterfall", fHideWaterFall)
            ' Assigning through the property instead of the field selects the matching table and
            ' recomputes TXChannel from the TXFreq just loaded. A stored value other than 0, 2 or
            ' -2 leaves the constructor's normalscan table in place.
            ScanType = fscantype ' get current mode based on updated scan frequency
            fhost1 = ini.GetString("Livex", "Host1", fhost1)
            fhost2 = ini.GetString("Livex", "Host2", fhost2)
            fhost3 = ini.GetString("Livex", "Host3", fhost3)
            ' Ports come back as strings and are converted to Integer on assignment, so
            ' non-numeric text raises a conversion exception.
            fport1 = ini.GetString("Livex", "Port1", fport1)
            fport2 = ini.GetString("Livex", "Port2", fport2)
            fport3 = ini.GetString("Livex", "Port3", fport3)
            ' The alert settings are read last and use their field initializers as fallbacks.
            fAlertType = ini.GetInteger("Alert", "AlertType", fAlertType)
            fAlertComPort = ini.GetString("Alert", "AlertComPort", fAlertComPort)
            fAlertRTS = ini.GetBoolean("Alert", "AlertRTS", fAlertRTS)
            fAlertDTR = ini.GetBoolean("Alert", "AlertDTR", fAlertDTR)
            fAlertWaveFile = ini.GetString("Alert", "AlertWaveFile", fAlertWaveFile)
        End Using
    End Sub

    ''' <summary>
    ''' Must run before Read, because Read builds its file names from the base name stored here.
    ''' </summary>
    Sub New(ByVal user As String)
        Dim x As Integer
        ' init options screen variables
        Dim excephandler As New ThreadExceptionHandler()
        ' Each new instance registers one more handler on the Windows Forms
        ' Application.ThreadException event, and this class never removes it.
        AddHandler Application.ThreadException, AddressOf excephandler.Application_ThreadException
        For x = 0 To 8
            ' Gives all nine squelch levels the value 13 before Read, which uses them as
            ' fallbacks.
            fsquelch(x) = 13
        Next
        fuserconfigfilename = user
        fchannels = normalscan ' intitalize the current scan type to the regular MARS scan
    End Sub
End Class
