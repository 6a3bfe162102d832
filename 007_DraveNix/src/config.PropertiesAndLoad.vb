' Fills a settings dialog from the shared clsGlobal.MySettings object when the form loads, and
' exposes two change flags that callers can read afterwards. config_Load raises isLoading, resets
' the flags, fills each list control (serial ports, mixer devices, band table) and only then sets
' its selection, so stored values match populated items. Stored values that fall outside a
' control's range are replaced by the control minimum, by no selection, or by a default, instead
' of being assigned as they are. isLoading is cleared only after every control has been set.
Imports DraveNix.GlobalStuff

Partial Public Class config
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Wraps fDeviceChange, which config_Load resets to False each time the form loads.
    ''' </summary>
    Public Property DeviceChanged As Boolean
        Get
            Return fDeviceChange
        End Get
        Set(value As Boolean)
            fDeviceChange = value
        End Set
    End Property

    ''' <summary>
    ''' Wraps fbandChange, which config_Load sets to True on every load, not False.
    ''' </summary>
    Public Property BandChanged As Boolean
        Get
            Return fbandChange
        End Get
        Set(value As Boolean)
            fbandChange = value
        End Set
    End Property

    Private Sub config_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' isLoading stays True until the last line of this handler.
        isLoading = True
        fDeviceChange = False
        fbandChange = True

        ChangeColors(Color.FromArgb(clsGlobal.MySettings.BackgroundColor))

        ' Centres the dialog over MMVARITEST; for a parent 600 high at Top 100 and a dialog 400
        ' high, Top becomes (600 - 400) / 2 + 100 = 200.
        Me.Top = ((MMVARITEST.Height - Me.Height) / 2) + MMVARITEST.Top
        Me.Left = ((MMVARITEST.Width - Me.Width) / 2) + MMVARITEST.Left

        DoAnchorFreq()

        gbRadio.Enabled = Not clsGlobal.MySettings.CatEnable
        SetComboboxIndex(cboWebMap, clsGlobal.MySettings.PropNetMap)
        ' The PTT list gets the port names first, then "NONE" at index 0; the alert port list gets
        ' no "NONE" entry.
        cboPTT1.Items.Clear()
        cboPTT1.Items.AddRange(IO.Ports.SerialPort.GetPortNames())

        cboPal.SelectedItem = clsGlobal.MySettings.PalFile
        udPALPF.Value = clsGlobal.MySettings.PalPF

        cboAlertComPort.Items.Clear()
        cboAlertComPort.Items.AddRange(IO.Ports.SerialPort.GetPortNames())
        cboPTT1.Items.Insert(0, "NONE")

        ' Runs after the "NONE" insert so a stored PTT name of "NONE" can find its item.
        cboPTT1.SelectedItem = clsGlobal.MySettings.PTTPortName
        cbStartMinimized.Checked = clsGlobal.MySettings.StartMinimized


        ' A waterfall speed of exactly 256 means slow and any other value means fast; the same
        ' mapping is applied again further down.
        If clsGlobal.MySettings.WaterFallSpeed = 256 Then
            rbWFSlow.Checked = True
        Else
            rbWFFast.Checked = True
        End If


        ' Only Radio = 0 checks a button here; other values leave the radio choice as the designer
        ' set it.
        If clsGlobal.MySettings.Radio = 0 Then
            rbCommander.Checked = True
        Else

        End If

        txtCommander.Text = clsGlobal.MySettings.RadioClientCmdr
        cbAutoStart.Checked = clsGlobal.MySettings.RadioAutoStart
        cbActivePTT.Checked = clsGlobal.MySettings.RadioPTT

        ' On Vista the mixer size choice is hidden, but both buttons are still set from
        ' MixerSizeNormal.
        Label30.Visible = Not clsGlobal.isVista
        rbMixerNormal.Visible = Not clsGlobal.isVista
        rbMixerSmall.Visible = Not clsGlobal.isVista
        rbMixerNormal.Checked = clsGlobal.MySettings.MixerSizeNormal
        rbMixerSmall.Checked = Not clsGlobal.MySettings.MixerSizeNormal
        udAFCWdith.Value = clsGlobal.MySettings.AFCWidth
        udbusy.Value = clsGlobal.MySettings.BusyDelay
        Dim x As Integer

        cboDeviceIn1.Items.Clear()
        cboDeviceIn1.Items.AddRange(clsGlobal.mymixer.DeviceListIn)
        cboDeviceOut1.Items.Clear()
        cboDeviceOut1.Items.AddRange(clsGlobal.mymixer.DeviceListOut)

        ' The band list is filled only when empty, so reloading the form adds no duplicates; each
        ' entry is tband(x) & "-" & tband1(x), which needs tband1 to be at least as long as tband.
        If cboBand1.Items.Count = 0 Then
            For x = 0 To clsGlobal.tband.Length - 1
                cboBand1.Items.Add(clsGlobal.tband(x) & "-" & clsGlobal.tband1(x))
            Next
        End If

        cbDCD.Checked = clsGlobal.MySettings.DCDAboveBelow

        ' QSO Information
        edFirstName.Text = clsGlobal.MySettings.FirstName
        edLastName.Text = clsGlobal.MySettings.LastName
        edAddress.Text = clsGlobal.MySettings.Address
        edCounty.Text = clsGlobal.MySettings.County
        edCity.Text = clsGlobal.MySettings.QTH
        edState.Text = clsGlobal.MySettings.State
        edZip.Text = clsGlobal.MySettings.ZipCode
        edTenTen.Text = clsGlobal.MySettings.TenTen
        edVP.Text = clsGlobal.MySettings.VP
        edEPC.Text = clsGlobal.MySettings.EPC
        edP070.Text = clsGlobal.MySettings.P070
        edEmail.Text = clsGlobal.MySettings.Email
        edWeb.Text = clsGlobal.MySettings.WebSite
        cbEnableMarquee.Checked = clsGlobal.MySettings.MarqueeEnable

        edcall.Text = clsGlobal.MySettings.Callsign
        edcwid.Text = clsGlobal.MySettings.CwID
        cbShowUTC.Checked = clsGlobal.MySettings.ShowUTC

        upwatchdog.Value = clsGlobal.MySettings.WatchDogTimer
        cbwatchdog.Checked = clsGlobal.MySettings.WatchDogEnable
        udSelfDelay.Value = clsGlobal.MySettings.SelfDelay
        udwfheight.Value = clsGlobal.MySettings.wfHeight

        cbEnableCWID.Checked = clsGlobal.MySettings.EnableCWID
        cbEnableCWID_QSO.Checked = clsGlobal.MySettings.EnableCWID_QSO

        ' Guards against a device list that has shrunk since the index was saved; an index equal
        ' to or above the item count selects nothing.
        If clsGlobal.MySettings.DeviceIn < cboDeviceIn1.Items.Count Then
            cboDeviceIn1.SelectedIndex = clsGlobal.MySettings.DeviceIn
        Else
            cboDeviceIn1.SelectedIndex = -1
        End If

        If clsGlobal.MySettings.DeviceOut < cboDeviceOut1.Items.Count Then
            cboDeviceOut1.SelectedIndex = clsGlobal.MySettings.DeviceOut
        Else
            cboDeviceOut1.SelectedIndex = -1
        End If

        rbWFSlow.Checked = (clsGlobal.MySettings.WaterFallSpeed = 256)
        rbWFFast.Checked = Not (clsGlobal.MySettings.WaterFallSpeed = 256)


        ' Both RTS and DTR give index 2, RTS alone gives 0, and DTR alone or neither gives 1.
        If clsGlobal.MySettings.RTS And clsGlobal.MySettings.DTR Then
            cboRTSDTR.SelectedIndex = 2
        ElseIf clsGlobal.MySettings.RTS Then
            cboRTSDTR.SelectedIndex = 0
        Else
            cboRTSDTR.SelectedIndex = 1
        End If

        ' Only the upper bound is checked; a stored interval above the maximum falls back to the
        ' minimum.
        If Not clsGlobal.MySettings.TXinterval > udTXRate1.Maximum Then
            udTXRate1.Value = clsGlobal.MySettings.TXinterval
        Else
            udTXRate1.Value = udTXRate1.Minimum
        End If


        ' An out-of-range frequency is written back to the shared settings as 1500, so that
        ' correction stays in MySettings even if the dialog is cancelled.
        If clsGlobal.MySettings.TXFreq < udTxFreq.Minimum Or clsGlobal.MySettings.TXFreq > udTxFreq.Maximum Then
            clsGlobal.MySettings.TXFreq = 1500
        End If
        udTxFreq.Value = clsGlobal.MySettings.TXFreq

        cboAntDir1.SelectedItem = clsGlobal.MySettings.AntDir
        txtGain1.Text = clsGlobal.MySettings.AntGain
        txtAntHeight1.Text = clsGlobal.MySettings.AntHeight
        txtAltitude1.Text = clsGlobal.MySettings.Altitude
        txtrfout1.Text = clsGlobal.MySettings.RFOutput
        SetComboboxIndex(cboBand1, clsGlobal.MySettings.Band)

        txtgrid1.Text = clsGlobal.MySettings.Grid

        Select Case clsGlobal.MySettings.ScanType
            Case 0
                rbNormalScan.Checked = True
            Case 2
                rbScanLower.Checked = True
            Case Else
                rbScanUpper.Checked = True
        End Select
        ' Mode 1 is logarithmic with clipping enabled and a scale limit of 100; any other mode is
        ' root, with clipping disabled and zeroed and a limit of 2500.
        If clsGlobal.MySettings.FFTMode = 1 Then
            spnClip.Enabled = True
            spnMaxScale.Maximum = 100
            If clsGlobal.MySettings.FFTClip <= spnClip.Maximum Then
                spnClip.Value = clsGlobal.MySettings.FFTClip
            Else
                spnClip.Value = spnClip.Minimum
            End If
            rbLog.Checked = True
        Else
            spnClip.Enabled = False
            spnMaxScale.Maximum = 2500
            spnClip.Value = 0
            rbRoot.Checked = True
        End If
        If clsGlobal.MySettings.FFTAverage <= spnAverage.Maximum Then
            spnAverage.Value = clsGlobal.MySettings.FFTAverage
        Else
            spnAverage.Value = spnAverage.Minimum
        End If


        ' Depends on the Maximum set above; for example a stored scale of 500 in log mode exceeds
        ' 100 and becomes the minimum.
        If clsGlobal.MySettings.FFTMaxScale <= spnMaxScale.Maximum Then
            spnMaxScale.Value = clsGlobal.MySettings.FFTMaxScale
        Else
            spnMaxScale.Value = spnMaxScale.Minimum
        End If

        ' 0 is fast and 1 is slow; any other value selects medium and is also loaded as the
        ' numeric response, so 5 gives medium with 5.
        Select Case clsGlobal.MySettings.SquelchResponse

            Case 0
                rbFastSQ.Checked = True
            Case 1
                rbSlowSQ.Checked = True
            Case Else
                rbMediumSQ.Checked = True
                udSquelchResponse.Value = clsGlobal.MySettings.SquelchResponse

        End Select


        Using ini As New IniFiles(clsGlobal.MySettings.FileNameConfig)

        End Using
        txtAlertWaveFile.Text = clsGlobal.MySettings.AlertWaveFile
        cboAlertComPort.SelectedItem = clsGlobal.MySettings.AlertComPort
        cbAlertDTR.Checked = clsGlobal.MySettings.AlertDTR
        cbAlertRTS.Checked = clsGlobal.MySettings.AlertRTS

        ' Each alert type checks its button and calls rbSpeaker_Click with that button as sender,
        ' the same handler a click reaches; a type outside 0 to 4 checks nothing and makes no
        ' call.
        Select Case clsGlobal.MySettings.AlertType
            Case 0
                rbNone.Checked = True
                rbSpeaker_Click(rbNone, Nothing)

            Case 1

                rbWaveFile.Checked = True
                rbSpeaker_Click(rbWaveFile, Nothing)
            Case 2
                rbMessageBox.Checked = True
                rbSpeaker_Click(rbMessageBox, Nothing)
            Case 3

                rbComPort.Checked = True
                rbSpeaker_Click(rbComPort, Nothing)
            Case 4

                rbSpeaker.Checked = True
                rbSpeaker_Click(rbSpeaker, Nothing)

        End Select

        ' Cleared last, so every control assignment above ran with isLoading True.
        isLoading = False
    End Sub

End Class
