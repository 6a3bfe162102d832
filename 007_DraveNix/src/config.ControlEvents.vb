' Event handlers for a settings dialog that copy values from the form's controls into the shared
' MySettings object, and push some of them straight to live components. The OK handler runs two
' validation passes and builds a PHG string from the station fields through the Calc helpers. It
' then copies every field, applies waterfall, PTT and FFT settings, saves, and only after that
' sets DialogResult to OK. Many other handlers write a single setting to MySettings as soon as
' their control changes, without waiting for OK. Leave handlers reset the salmon colour that
' Validation paints on a failing field, and the isLoading flag keeps several handlers from acting
' while the form is being filled.
Imports DraveNix.GlobalStuff
Imports DraveNix.GlobalStuff.clsGlobal
Imports DraveNix.pskcoreLib
Imports System.Text.RegularExpressions
Imports System.Drawing.Printing
Partial Public Class config
    Inherits System.Windows.Forms.Form
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles btnOK.Click
        Dim msg As String = ""
        ' Setting None first keeps the dialog open when validation fails; only the success path
        ' below switches it to OK.
        DialogResult = System.Windows.Forms.DialogResult.None

        ' handle the various edit boxes

        If Validation(msg) = True And phgValidation() = True Then
            MySettings.AFCWidth = udAFCWdith.Value

            MySettings.BusyDelay = udbusy.Value
            MySettings.FirstName = edFirstName.Text
            MySettings.LastName = edLastName.Text
            MySettings.Address = edAddress.Text
            MySettings.County = edCounty.Text
            MySettings.QTH = edCity.Text
            MySettings.State = edState.Text
            MySettings.ZipCode = edZip.Text
            MySettings.TenTen = edTenTen.Text
            MySettings.VP = edVP.Text
            MySettings.EPC = edEPC.Text
            MySettings.P070 = edP070.Text
            MySettings.Email = edEmail.Text
            MySettings.WebSite = edWeb.Text
            MySettings.MarqueeEnable = cbEnableMarquee.Checked
            MySettings.WatchDogEnable = cbwatchdog.Checked
            MySettings.WatchDogTimer = upwatchdog.Value
            MySettings.DCDAboveBelow = cbDCD.Checked

            ' The PHG text is built from the same text boxes copied just below, so it always
            ' matches the values being saved with it.
            MySettings.PHG = ComputePHG()

            If rbMixerNormal.Checked = True Then
                MySettings.MixerSizeNormal = True
            Else
                MySettings.MixerSizeNormal = False
            End If


            MySettings.Callsign = edcall.Text

            MySettings.SelfDelay = udSelfDelay.Value

            MySettings.PTTPortName = cboPTT1.SelectedItem

            ' Maps the three line choices: index 0 sets RTS only, index 1 sets DTR only, and any
            ' other index sets both lines.
            If cboRTSDTR.SelectedIndex = 0 Then
                MySettings.RTS = True
                MySettings.DTR = False
            ElseIf cboRTSDTR.SelectedIndex = 1 Then
                MySettings.RTS = False
                MySettings.DTR = True
            Else
                MySettings.RTS = True
                MySettings.DTR = True
            End If

            MySettings.TXinterval = udTXRate1.Value

            MySettings.TXFreq = udTxFreq.Value


            MySettings.AntGain = txtGain1.Text
            MySettings.AntHeight = txtAntHeight1.Text
            MySettings.Altitude = txtAltitude1.Text
            MySettings.RFOutput = txtrfout1.Text
            MySettings.Band = cboBand1.SelectedIndex

            MySettings.Grid = txtgrid1.Text
            MySettings.AntDir = cboAntDir1.SelectedItem

            MySettings.CwID = edcwid.Text
            MySettings.EnableCWID = cbEnableCWID.Checked
            MySettings.EnableCWID_QSO = cbEnableCWID_QSO.Checked


            MySettings.ShowUTC = cbShowUTC.Checked
            MySettings.FFTMaxScale = spnMaxScale.Value
            MySettings.FFTAverage = spnAverage.Value
            MySettings.FFTClip = spnClip.Value

            MySettings.PropNetMap = cboWebMap.SelectedIndex

            ' Fast and slow store fixed codes 0 and 1; only the third choice stores the spinner's
            ' own value as the response.
            If rbFastSQ.Checked = True Then
                MySettings.SquelchResponse = 0
            ElseIf rbSlowSQ.Checked = True Then
                MySettings.SquelchResponse = 1
            Else
                MySettings.SquelchResponse = udSquelchResponse.Value
            End If

            ' Scan direction codes: normal gives 0, lower gives 2, and the remaining option gives
            ' -2.
            If rbNormalScan.Checked = True Then
                MySettings.ScanType = 0
            ElseIf rbScanLower.Checked = True Then
                MySettings.ScanType = 2
            Else
                MySettings.ScanType = -2
            End If

            ' The waterfall height is applied to the running display at once and also stored, so
            ' it takes effect without a restart.
            MMVARITEST.SetWaterfallHeight(udwfheight.Value)
            MySettings.wfHeight = udwfheight.Value

            ' SetPTT and the FFT mode call run only after every field is assigned, and Save comes
            ' last, so the stored file holds the complete set.
            SetPTT()

            fnSetFFTMode(MySettings.FFTAverage, MySettings.FFTMaxScale, MySettings.FFTClip)

            MySettings.Save()

            DialogResult = System.Windows.Forms.DialogResult.OK
        Else
            MessageBox.Show("Validation of the basic setup paramters has failed." & vbNewLine & msg, "Configuration Error", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If

        ' This block opens the configuration file named in MySettings and disposes it straight
        ' away, and it runs whether or not validation passed.
        Using iniff As New IniFiles(MySettings.FileNameConfig)

        End Using
    End Sub

    Private Sub rbRoot_Click(sender As Object, e As EventArgs) Handles rbRoot.Click
        spnClip.Enabled = False
        ' Maximum is raised before Value is set to 500, because a NumericUpDown rejects a Value
        ' above its current Maximum, which may still be 100 from log mode.
        spnMaxScale.Maximum = 2500
        spnMaxScale.Value = 500
        MySettings.FFTMode = 0
        spnClip.Value = 0
    End Sub

    ''' <summary>
    ''' Log mode enables clip. Value is lowered to 100 before Maximum drops to 100, so Value never
    ''' lies outside the range.
    ''' </summary>
    Private Sub rbLog_Click(sender As Object, e As EventArgs) Handles rbLog.Click
        spnClip.Enabled = True
        spnMaxScale.Value = 100
        spnMaxScale.Maximum = 100
        MySettings.FFTMode = 1
        spnClip.Value = 1
    End Sub

    ''' <summary>
    ''' The manual squelch spinner is editable only while the medium option is checked; the fast and
    ''' slow options disable it.
    ''' </summary>
    Private Sub rbMediumSQ_CheckedChanged(sender As Object, e As EventArgs) Handles rbMediumSQ.CheckedChanged
        If rbMediumSQ.Checked = True Then
            udSquelchResponse.Enabled = rbMediumSQ.Checked
        Else
            udSquelchResponse.Enabled = False
        End If
    End Sub

    Private Sub rbSlowSQ_CheckedChanged(sender As Object, e As EventArgs) Handles rbSlowSQ.CheckedChanged
        If rbSlowSQ.Checked = True Then
            ' Setting the spinner here fires its ValueChanged handler, but that handler stores
            ' nothing unless medium is checked.
            udSquelchResponse.Value = 75
        End If
    End Sub

    Private Sub udSquelchResponse_ValueChanged(sender As Object, e As EventArgs) Handles udSquelchResponse.ValueChanged
        ' Live edits reach MySettings only in medium mode; fast and slow are stored as fixed codes
        ' by the OK handler.
        If rbMediumSQ.Checked = True Then
            MySettings.SquelchResponse = udSquelchResponse.Value
        End If
    End Sub

    ''' <summary>
    ''' Appends six single-character codes to "PHG": power, antenna height, gain, direction index,
    ''' rate per hour and altitude. Example: RF 25, height 80, gain 6, direction index 0, rate 12
    ''' and altitude 40 give "PHG5360C2".
    ''' </summary>
    Function ComputePHG() As String
        Dim myPHG As String = "PHG"
        ' Power
        myPHG = myPHG & (CalcPower(txtrfout1.Text))
        ' Height
        myPHG = myPHG & (CalcHeight(txtAntHeight1.Text))
        'gain
        myPHG = myPHG & (CalcGain(txtGain1.Text))
        ' direction
        myPHG = myPHG & (CalcDirection(cboAntDir1.SelectedIndex))
        'time on
        myPHG = myPHG & (CalcPerHour(udTXRate1.Value.ToString))
        ' Altitude over average
        myPHG = myPHG & (CalcHeight(txtAltitude1.Text))


        Return myPHG

    End Function

    Private Function CalcDirection(value As Integer) As String
        ' The direction digit is simply the combo's selected index, so the item order in
        ' cboAntDir1 decides the code.
        Return value.ToString
    End Function

    ''' <summary>
    ''' Clamps the gain to one digit. 12 becomes "9", -3 becomes "0", and 6 stays "6".
    ''' </summary>
    Private Function CalcGain(value As Integer) As String
        If value > 9 Then Return "9"
        If value < 0 Then Return "0"
        Return value.ToString

    End Function

    ''' <summary>
    ''' Counts the doublings above 10 and truncates. 80 gives log2(8) = 3, so "3"; 25 gives
    ''' log2(2.5) = 1.32, so "1"; anything below 10 gives "0".
    ''' </summary>
    Private Function CalcHeight(value As Integer) As String
        Dim coded_height As Integer

        If value < 10 Then
            coded_height = 0
        Else
            coded_height = Int(Math.Log(value / 10, 2))
        End If

        Return coded_height.ToString()

    End Function

    ''' <summary>
    ''' Writes the rate as one hex digit and caps it at "F". 12 gives "C", and 20 gives "F".
    ''' </summary>
    Private Function CalcPerHour(value As Integer) As String
        Dim thischar As String
        If value > 15 Then
            thischar = "F"
        Else
            thischar = value.ToString("X")
        End If

        Return thischar

    End Function

    ''' <summary>
    ''' Takes the square root of the power, rounded by CInt. Roots 0 to 9 are written as digits and
    ''' larger roots as letters from Chr(55 + n): 25 gives "5", 100 gives 10, so "A", and 144 gives
    ''' 12, so "C".
    ''' </summary>
    Private Function CalcPower(value As Integer) As String
        Dim hex As Integer
        Dim thischar As String

        ' Input is capped at 1296, so the root never exceeds 36.
        If value > 1296 Then value = 1296

        hex = CInt(Math.Sqrt(value))

        If (hex < 10) Then
            thischar = hex.ToString()
        Else
            thischar = Chr(55 + hex)
        End If

        Return thischar

    End Function

    Private Sub cboDeviceIn1_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cboDeviceIn1.SelectedIndexChanged
        ' Ignored while the form is being filled, so loading the saved index does not count as a
        ' user change.
        If isLoading Then Exit Sub

        MySettings.DeviceIn = cboDeviceIn1.SelectedIndex
        ' Marks that an audio device changed, for whoever reads this form's fDeviceChange flag.
        fDeviceChange = True


    End Sub

    Private Sub cboDeviceOut1_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cboDeviceOut1.SelectedIndexChanged
        If isLoading Then Exit Sub

        MySettings.DeviceOut = cboDeviceOut1.SelectedIndex
        fDeviceChange = True


    End Sub

    Private Sub edcall_Leave(sender As System.Object, e As System.EventArgs) Handles edcall.Leave
        ' A "/" suffix is refused. The field turns red and focus returns to it, so the user cannot
        ' tab away with a portable suffix.
        If edcall.Text.Contains("/") Then
            MessageBox.Show("Callsign can not contain a portable.  If you must use a portable, then append it to the CW ID and turn on the CW ID to conform with legal requirements")
            edcall.Focus()
            edcall.BackColor = Color.Red
            Exit Sub
        End If
        ' Every accepted callsign overwrites the CW ID with "de " plus the call, so a call of
        ' "ABC" gives "de ABC". Any manual CW ID text is replaced.
        edcwid.Text = "de " & edcall.Text
        edcall.BackColor = Color.White
    End Sub

    ''' <summary>
    ''' Checks only that the PHG inputs are non-empty and the rate is not negative; numeric checks
    ''' are left to Validation.
    ''' </summary>
    Private Function phgValidation() As Boolean
        Dim cond As Boolean
        cond = ((txtrfout1.Text <> "") And (txtAntHeight1.Text <> "") _
        And (txtAltitude1.Text <> "") And (cboAntDir1.SelectedItem <> "") _
        And (txtGain1.Text <> "") And (udTXRate1.Value >= 0))
        Return cond
    End Function

    Private Sub lblCalculateGrid_Enter(sender As Object, e As EventArgs) Handles lblEstimateGrid.MouseEnter, lblCalculateGrid.MouseEnter
        Me.Cursor = Cursors.Hand
    End Sub

    Private Sub lblCalculateGrid_Leave(sender As Object, e As EventArgs) Handles lblEstimateGrid.MouseLeave, lblCalculateGrid.MouseLeave
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub lblEstimateGrid_Click(sender As Object, e As EventArgs) Handles lblEstimateGrid.Click
        ' The lookup runs on its own thread, so the click handler returns at once while the
        ' browser starts.
        Dim thread As New System.Threading.Thread(AddressOf DoQRZ)
        thread.Name = "QRZ Background Thread"
        thread.Start()



    End Sub

    Private Sub DoQRZ()
        Dim this As String
        ' Builds a public callsign-lookup page address from the current callsign and opens it with
        ' the default handler for web links.
        this = "http://www.qrz.com/db/" + edcall.Text
        System.Diagnostics.Process.Start(this)
    End Sub

    Private Sub lblCalculateGrid_Click(sender As Object, e As EventArgs) Handles lblCalculateGrid.Click
        ' The latitude/longitude dialog's grid is copied only when that dialog closes with OK.
        Dim retVal As DialogResult = frmLatLon.ShowDialog()

        If retVal = DialogResult.OK Then
            txtgrid1.Text = frmLatLon.grid
        End If
    End Sub

    Private Sub cbReportEnable_CheckedChanged(sender As System.Object, e As EventArgs)

    End Sub

    Private Sub rbFastSQ_CheckedChanged(sender As Object, e As EventArgs) Handles rbFastSQ.CheckedChanged
        If rbFastSQ.Checked = True Then
            udSquelchResponse.Value = 20
        End If

    End Sub

    ''' <summary>
    ''' Falls back to index 0 when the index is past the end. A negative index is passed through,
    ''' and the fallback needs the combo to hold at least one item.
    ''' </summary>
    Private Sub SetComboboxIndex(ByRef cbo As ComboBox, idx As Integer)
        If idx < cbo.Items.Count Then
            cbo.SelectedIndex = idx
        Else
            cbo.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' Checks fields in a fixed order and stops at the first failure. Each failure switches to the
    ''' first tab, paints the field salmon, focuses it and puts the reason in msg for the OK
    ''' handler's message box.
    ''' </summary>
    Private Function Validation(ByRef msg As String) As Boolean
        ' returns true is all is good
        If edcall.Text = "" Then
            TabControl1.SelectedIndex = 0
            edcall.BackColor = Color.Salmon
            edcall.Focus()
            msg = "You must enter a vaild callsign or unique indetifier"
            Return False
        End If

        If edcwid.Text = "" Then
            edcwid.BackColor = Color.Salmon
            TabControl1.SelectedIndex = 0
            edcwid.Focus()
            msg = "Enter text for your CWID as required by your licensing authority"
            Return False
        End If

        ' The grid is checked before the numeric fields, so a bad grid is reported even when other
        ' fields are also wrong.
        If VaildGrid() = False Then
            txtgrid1.BackColor = Color.Salmon
            TabControl1.SelectedIndex = 0
            txtgrid1.Focus()
            msg = txtgrid1.Text & " is not a vaild grid locator"
            Return False
        End If

        If IsNumeric(txtAltitude1.Text) = False Then
            txtAltitude1.BackColor = Color.Salmon
            TabControl1.SelectedIndex = 0
            txtAltitude1.Focus()
            msg = "Ground altitude must be a numeric number representing your station elevation in feet above sea level"
            Return False
        End If


        If IsNumeric(txtAntHeight1.Text) = False Then
            txtAntHeight1.BackColor = Color.Salmon
            TabControl1.SelectedIndex = 0
            txtAntHeight1.Focus()
            msg = "Antenna height must be a numeric number representing your station antenna height in feet above ground level"
            Return False
        End If


        If cboAntDir1.SelectedIndex < 0 Then
            cboAntDir1.BackColor = Color.Salmon
            TabControl1.SelectedIndex = 0
            cboAntDir1.Focus()
            msg = "Select a direction from the drop down box"
            Return False
        End If


        If IsNumeric(txtGain1.Text) = False Then
            txtGain1.BackColor = Color.Salmon
            TabControl1.SelectedIndex = 0
            txtGain1.Focus()
            msg = "Enter a gain figure as a numeric value"
            Return False
        End If

        If cboBand1.SelectedIndex < 0 Then
            cboBand1.BackColor = Color.Salmon
            TabControl1.SelectedIndex = 0
            cboBand1.Focus()
            msg = "Select a band from the drop down box"
            Return False
        End If

        If IsNumeric(txtrfout1.Text) = False Then
            txtrfout1.BackColor = Color.Salmon
            TabControl1.SelectedIndex = 0
            txtrfout1.Focus()
            msg = "Enter a number representing the amount of RF ouput power"
            Return False
        End If


        If udTxFreq.Value < 0 Then
            udTxFreq.BackColor = Color.Salmon
            TabControl1.SelectedIndex = 0
            udTxFreq.Focus()
            msg = "Select a frequency from the drop down box"
            Return False
        End If

        Return True

    End Function

    Private Function VaildGrid() As Boolean
        Dim mystring As String = txtgrid1.Text.ToUpper
        ' The text is upper-cased first, so lower-case input passes. The pattern is not anchored,
        ' so it only needs six matching characters somewhere in the text: "ab12cd" passes as
        ' "AB12CD".
        Dim pattern As New Regex("[A-R][A-R][0-9][0-9][A-Z][A-Z]")
        Return pattern.IsMatch(mystring)
    End Function

    Private Sub edcwid_Leave(sender As Object, e As EventArgs) Handles edcwid.Leave
        edcwid.BackColor = Color.White
    End Sub

    Private Sub txtgrid1_Leave(sender As Object, e As EventArgs) Handles txtgrid1.Leave
        ' Any length of 4 or more is normalised to 6 characters: "AB12" becomes "AB12LL", "AB12C"
        ' becomes "AB12CL", and longer text is cut to its first six characters. Shorter text only
        ' triggers the message, and the colour is reset in every case.
        If txtgrid1.Text.Length < 4 Then
            MessageBox.Show("Grid square must be 6 characters in length")
            txtgrid1.Focus()
        ElseIf txtgrid1.Text.Length = 5 Then
            txtgrid1.Text = txtgrid1.Text & "L"
        ElseIf txtgrid1.Text.Length = 4 Then
            txtgrid1.Text = txtgrid1.Text & "LL"
        Else
            txtgrid1.Text = txtgrid1.Text.Substring(0, 6)
        End If
        txtgrid1.BackColor = Color.White

    End Sub

    Private Sub txtAltitude1_Leave(sender As Object, e As EventArgs) Handles txtAltitude1.Leave
        txtAltitude1.BackColor = Color.White
    End Sub

    Private Sub txtAntHeight1_Leave_1(sender As Object, e As EventArgs) Handles txtAntHeight1.Leave
        txtAntHeight1.BackColor = Color.White
    End Sub

    Private Sub cboAntDir1_Leave(sender As Object, e As EventArgs) Handles cboAntDir1.Leave
        cboAntDir1.BackColor = Color.White
    End Sub

    Private Sub txtGain1_Leave(sender As Object, e As EventArgs) Handles txtGain1.Leave
        txtGain1.BackColor = Color.White
    End Sub

    Private Sub cboBand1_Leave(sender As Object, e As EventArgs) Handles cboBand1.Leave
        cboBand1.BackColor = Color.White
    End Sub

    Private Sub txtrfout1_Leave(sender As Object, e As EventArgs) Handles txtrfout1.Leave
        txtrfout1.BackColor = Color.White
    End Sub

    Private Sub cboTXFreq1_Leave(sender As Object, e As EventArgs)
        udTxFreq.BackColor = Color.White
    End Sub

    ''' <summary>
    ''' Applies one colour to the form and to all five named tab pages, so they stay uniform.
    ''' </summary>
    Private Sub ChangeColors(mycolor As Color)
        BackColor = mycolor
        TabPageAdvanced.BackColor = mycolor
        TabPagePersonal.BackColor = mycolor
        TabPageBasic.BackColor = mycolor
        TabPageAlert.BackColor = mycolor
        TabPageAnchor.BackColor = mycolor

    End Sub

    Private Sub txtHost1_Leave(sender As Object, e As EventArgs)

    End Sub

    Private Sub txtHost2_Leave(sender As Object, e As EventArgs)

    End Sub

    Private Sub txtHost3_Leave(sender As Object, e As EventArgs)

    End Sub

    Private Sub cbEmailError_CheckedChanged(sender As Object, e As EventArgs)

    End Sub


    Private Sub rbMycall1_Click(sender As Object, e As EventArgs)
        Dim rb As RadioButton = CType(sender, RadioButton)

    End Sub

    Private Sub rbDxCall2_Click(sender As Object, e As EventArgs)
        Dim rb As RadioButton = CType(sender, RadioButton)
    End Sub

    Private Sub CheckBox1_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub rbIMDOpt_Click(sender As Object, e As EventArgs)
        Dim rb As RadioButton = CType(sender, RadioButton)

    End Sub

    Private Sub QRUPeriod_ValueChanged(sender As Object, e As EventArgs)
        If isLoading Then Exit Sub

    End Sub

    Private Sub txtRobotPreamble_Leave(sender As Object, e As EventArgs)

    End Sub

    Private Sub txtTXDelay_Leave(sender As Object, e As EventArgs)
        MessageBox.Show("Must be a numeric value between 1000 - 4000 milliseconds")
    End Sub

    Private Sub Button1_Click_1(sender As Object, e As EventArgs)
    End Sub

    Private Sub rbWFSlow_Click(sender As Object, e As EventArgs) Handles rbWFSlow.Click
        ' Slow and fast waterfall store 256 and 128 directly, without waiting for OK.
        MySettings.WaterFallSpeed = 256

    End Sub

    Private Sub rbWFFast_Click(sender As Object, e As EventArgs) Handles rbWFFast.Click
        MySettings.WaterFallSpeed = 128

    End Sub

    Private Sub Button1_Click_2(sender As Object, e As EventArgs)
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs)
    End Sub

    Private Sub sbShowDebug_Click(sender As Object, e As EventArgs)
    End Sub

    ''' <summary>
    ''' One handler serves all five alert radio buttons; each button's Tag holds its alert type
    ''' number.
    ''' </summary>
    Private Sub rbSpeaker_Click(sender As Object, e As EventArgs) Handles rbComPort.Click, rbNone.Click, rbWaveFile.Click, rbMessageBox.Click, rbSpeaker.Click
        Dim rb As RadioButton = CType(sender, RadioButton)
        MySettings.AlertType = rb.Tag
        ' The COM-port group is usable only for type 3 and the wave-file group only for type 1;
        ' every other type disables both.
        gbComPort.Enabled = (MySettings.AlertType = 3)
        gbWaveFile.Enabled = (MySettings.AlertType = 1)
    End Sub

    Private Sub cboAlertComPort_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboAlertComPort.SelectedIndexChanged
        ' Each alert handler writes to MySettings only when the control differs from the stored
        ' value.
        If cboAlertComPort.SelectedItem <> MySettings.AlertComPort Then
            MySettings.AlertComPort = cboAlertComPort.SelectedItem
        End If
    End Sub

    Private Sub cbAlertRTS_CheckedChanged(sender As Object, e As EventArgs) Handles cbAlertRTS.CheckedChanged
        If cbAlertRTS.Checked <> MySettings.AlertRTS Then
            MySettings.AlertRTS = cbAlertRTS.Checked
        End If
    End Sub

    Private Sub cbAlertDTR_CheckedChanged(sender As Object, e As EventArgs) Handles cbAlertDTR.CheckedChanged
        If cbAlertDTR.Checked <> MySettings.AlertDTR Then
            MySettings.AlertDTR = cbAlertDTR.Checked
        End If

    End Sub

    Private Sub btnBrowse_Click(sender As Object, e As EventArgs) Handles btnBrowse.Click
        Dim theDialog As New OpenFileDialog
        theDialog.Filter = "Wave Files|*.wav|Midi Files|*.mdi|All Files|*.*"
        theDialog.Title = "Fetch a wave file"
        ' FilterIndex is 1-based, so wave files are the filter shown first.
        theDialog.FilterIndex = 1
        If theDialog.ShowDialog() = DialogResult.OK Then
            txtAlertWaveFile.Text = theDialog.FileName
            MySettings.AlertWaveFile = theDialog.FileName
        End If
    End Sub

    Private Sub btnTest_Click(sender As Object, e As EventArgs) Handles btnTest.Click
    End Sub

    ''' <summary>
    ''' The handler instance lives as long as the form, and the constructor subscribes it to
    ''' Application.ThreadException.
    ''' </summary>
    Dim handler As New ThreadExceptionHandler
    Sub New()

        ' InitializeComponent must run first, because the array slots below are filled with
        ' controls it creates.
        Me.InitializeComponent()

        ' Collects the 24 numbered frequency labels into an array, so code can index them 0 to 23
        ' instead of naming each one.
        lblFreq(0) = lblfreq0
        lblFreq(1) = lblfreq1
        lblFreq(2) = lblfreq2
        lblFreq(3) = lblfreq3
        lblFreq(4) = lblfreq4
        lblFreq(5) = lblfreq5
        lblFreq(6) = lblfreq6
        lblFreq(7) = lblfreq7
        lblFreq(8) = lblfreq8
        lblFreq(9) = lblfreq9
        lblFreq(10) = lblfreq10
        lblFreq(11) = lblfreq11
        lblFreq(12) = lblfreq12
        lblFreq(13) = lblfreq13
        lblFreq(14) = lblfreq14
        lblFreq(15) = lblfreq15
        lblFreq(16) = lblfreq16
        lblFreq(17) = lblfreq17
        lblFreq(18) = lblfreq18
        lblFreq(19) = lblfreq19
        lblFreq(20) = lblfreq20
        lblFreq(21) = lblfreq21
        lblFreq(22) = lblfreq22
        lblFreq(23) = lblfreq23


        ' txtBand slot i holds the box numbered i + 1, so slot 23 holds txtBand24.
        txtBand(23) = txtBand24
        txtBand(0) = txtBand1
        txtBand(1) = txtBand2
        txtBand(2) = txtBand3
        txtBand(3) = txtBand4
        txtBand(4) = txtBand5
        txtBand(5) = txtBand6
        txtBand(6) = txtBand7
        txtBand(7) = txtBand8
        txtBand(8) = txtBand9
        txtBand(9) = txtBand10
        txtBand(10) = txtBand11
        txtBand(11) = txtBand12
        txtBand(12) = txtBand13
        txtBand(13) = txtBand14
        txtBand(14) = txtBand15
        txtBand(15) = txtBand16
        txtBand(16) = txtBand17
        txtBand(17) = txtBand18
        txtBand(18) = txtBand19
        txtBand(19) = txtBand20
        txtBand(20) = txtBand21
        txtBand(21) = txtBand22
        txtBand(22) = txtBand23

        AddHandler Application.ThreadException, AddressOf handler.Application_ThreadException


    End Sub

    ''' <summary>
    ''' Dim(23) in VB gives 24 elements, indices 0 to 23, matching the 24 controls assigned in the
    ''' constructor.
    ''' </summary>
    Dim lblFreq(23) As System.Windows.Forms.Label
    Dim txtBand(23) As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Set when either audio device combo changes after loading.
    ''' </summary>
    Dim fDeviceChange As Boolean = False

    Private Sub rbCommander_Click(sender As Object, e As EventArgs) Handles rbCommander.Click
        ' Choosing this radio type also stores the current client path, so the path is never left
        ' unset for it.
        MySettings.Radio = BaseSettings.RADIO.COMMANDER
        MySettings.RadioClientCmdr = txtCommander.Text


    End Sub


    Private Sub rbHRD_Click(sender As Object, e As EventArgs)
        MySettings.Radio = BaseSettings.RADIO.HRD

    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Dim theDialog As New OpenFileDialog()
        ' The file dialog opens on the currently entered client path, and a chosen file updates
        ' both the text box and MySettings.
        theDialog.FileName = txtCommander.Text
        If theDialog.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            txtCommander.Text = theDialog.FileName
            MySettings.RadioClientCmdr = theDialog.FileName
        End If
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs)
        Dim theDialog As New OpenFileDialog()
        If theDialog.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
        End If

    End Sub

    ''' <summary>
    ''' Holds tab pages taken off the tab control, keyed by page name, so the page objects stay
    ''' reachable after removal.
    ''' </summary>
    Dim colRemovedTabs As New Collection
    ''' <summary>
    ''' True while the selected band differs from the saved band index.
    ''' </summary>
    Dim fbandChange As Boolean = False

    Private Sub cbActivePTT_CheckedChanged(sender As Object, e As EventArgs) Handles cbActivePTT.CheckedChanged
        MySettings.RadioPTT = cbActivePTT.Checked

    End Sub


    Private Sub cbAutoStart_CheckedChanged(sender As Object, e As EventArgs) Handles cbAutoStart.CheckedChanged
        MySettings.RadioAutoStart = cbAutoStart.Checked

    End Sub

    Private Sub txtCommander_Leave(sender As Object, e As EventArgs) Handles txtCommander.Leave
        MySettings.RadioClientCmdr = txtCommander.Text

    End Sub

    Private Sub txtHRD_Leave(sender As Object, e As EventArgs)
    End Sub

    Private Sub cboBand1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboBand1.SelectedIndexChanged
        fbandChange = (cboBand1.SelectedIndex <> MySettings.Band)
    End Sub


    Private Sub DoAnchorFreq()

        ' The page is stored under its name before removal. A second call would try to add the
        ' same key again, which Collection rejects.
        colRemovedTabs.Add(TabPageAnchor, TabPageAnchor.Name)
        TabControl1.Controls.Remove(TabPageAnchor)

    End Sub

    ''' <summary>
    ''' Double-clicking any of the 24 band boxes fills that box with the frequency read from the rig
    ''' object.
    ''' </summary>
    Private Sub txtBand1_DoubleClick(sender As Object, e As EventArgs) Handles txtBand1.DoubleClick, txtBand10.DoubleClick, txtBand17.DoubleClick, txtBand16.DoubleClick, txtBand15.DoubleClick, txtBand14.DoubleClick, txtBand13.DoubleClick, txtBand12.DoubleClick, txtBand11.DoubleClick, txtBand9.DoubleClick, txtBand8.DoubleClick, txtBand7.DoubleClick, txtBand6.DoubleClick, txtBand5.DoubleClick, txtBand4.DoubleClick, txtBand3.DoubleClick, txtBand24.DoubleClick, txtBand23.DoubleClick, txtBand22.DoubleClick, txtBand21.DoubleClick, txtBand20.DoubleClick, txtBand19.DoubleClick, txtBand18.DoubleClick, txtBand2.DoubleClick
        Dim tb As TextBox = CType(sender, TextBox)
        tb.Text = MMVARITEST.myrig.GetFreq
    End Sub

    Private Sub cboPal_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboPal.SelectedIndexChanged
        If isLoading Then Exit Sub
        ' The palette file name is stored before the reload, so LoadPaletteFile runs with the new
        ' selection.
        MySettings.PalFile = cboPal.SelectedItem
        LoadPaletteFile()
    End Sub

    Private Sub udPALPF_ValueChanged(sender As Object, e As EventArgs) Handles udPALPF.ValueChanged
        If isLoading Then Exit Sub
        ' The spinner value is stored first and the palette reloaded, so the display follows the
        ' control.
        MySettings.PalPF = udPALPF.Value
        LoadPalette()
    End Sub

    Private Sub btnUpdate_Click(sender As Object, e As EventArgs) Handles btnUpdate.Click

        ' Copies all 24 band boxes into taFreq by index, then saves at once, apart from the OK
        ' handler's save.
        For i = 0 To 23
            taFreq(i) = txtBand(i).Text
        Next
        MySettings.PSKMode = cboModes.SelectedItem
        MySettings.Save()
    End Sub

    Private Sub cbStartMinimized_Click(sender As Object, e As EventArgs) Handles cbStartMinimized.Click
        MySettings.StartMinimized = cbStartMinimized.Checked
    End Sub

End Class
