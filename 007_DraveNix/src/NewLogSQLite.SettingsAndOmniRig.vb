' Loads the operator profile and program options from the SQLite database into form fields and
' labels, loads the band/mode frequency table into the BandModes array, and connects the form to
' OmniRig's two radios. LoadSettings reads the MYInformation row chosen by the ActiveID setting,
' then sets up the active radio, the send flags and the station's country data derived from
' MyCall. LoadBandLimits counts the BandModes rows through NumBandEntries before reading them, and
' both share Misccommand. After StartOmniRig creates the engine, its StatusChange and ParamsChange
' events are passed to the UI thread. There ShowRigStatus and ShowRigParams copy each rig's mode,
' TX state and frequencies into controls and into ActiveRadioFreq and ActiveRadioMode, then call
' FilleModeandTextboxes.
Imports System.Data.SQLite
Imports Telerik.WinControls.UI
Imports NDde.Client

Partial Public Class NewLogSQLite
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the profile fields and station labels from one MYInformation row, then applies the
    ''' stored radio, upload and program options. Any exception goes to the Catch block, so every
    ''' step after the failing one is skipped.
    ''' </summary>
    Public Sub LoadSettings()

        Dim rdr As SQLiteDataReader = Nothing
        Dim sqlquery As String = ""
        Dim strarray() As String
        Dim katnum As String

        Try
            ' The shared connection is opened only if closed, and it is left open afterwards for
            ' other callers.
            If connection.State = ConnectionState.Closed Then connection.Open()
            Using cmd = New SQLiteCommand(connection)
                ' ActiveID is split on "-", and the part after the dash is the row ID. A stored
                ' "X-3" gives ID "3". The default " -0" splits into " " and "0", giving ID "0". A
                ' value with no dash has no index 1, so the method jumps to the Catch block.
                katnum = GetSettings("ActiveID", " -0")
                strarray = Split(katnum, "-")
                sqlquery = "SELECT * FROM MYInformation where ID = @ID"

                cmd.CommandText = sqlquery
                cmd.Parameters.AddWithValue("@ID", strarray(1))
                rdr = cmd.ExecuteReader
                ' Each column is checked for DBNull before the empty-string test. A NULL or empty
                ' column leaves the field or label at its current value. If several rows match,
                ' the last one wins. If none match, nothing changes.
                While rdr.Read()
                    If Not IsDBNull(rdr("MYCALL")) Then
                        If Not String.IsNullOrEmpty(rdr("MYCALL")) Then MyCall = rdr("MYCALL")
                    End If
                    If Not IsDBNull(rdr("MYLOCATORE")) Then
                        If Not String.IsNullOrEmpty(rdr("MYLOCATORE")) Then MyLocator = rdr("MYLOCATORE")
                    End If
                    If Not IsDBNull(rdr("LATITUDINE")) Then
                        If Not String.IsNullOrEmpty(rdr("LATITUDINE")) Then MyLatitude = rdr("LATITUDINE")
                    End If
                    If Not IsDBNull(rdr("LONGITUDINE")) Then
                        If Not String.IsNullOrEmpty(rdr("LONGITUDINE")) Then MyLongitude = rdr("LONGITUDINE")
                    End If
                    If Not IsDBNull(rdr("User")) Then
                        If Not String.IsNullOrEmpty(rdr("User")) Then HamQTHUsername = rdr("User")
                    End If
                    If Not IsDBNull(rdr("Password")) Then
                        If Not String.IsNullOrEmpty(rdr("Password")) Then HamQTHPassword = rdr("Password")
                    End If
                    If Not IsDBNull(rdr("UserLotw")) Then
                        If Not String.IsNullOrEmpty(rdr("UserLotw")) Then LOTWUsername = rdr("UserLotw")
                    End If
                    If Not IsDBNull(rdr("Password_Lotw")) Then
                        If Not String.IsNullOrEmpty(rdr("Password_Lotw")) Then LOTWPassword = rdr("Password_Lotw")
                    End If
                    If Not IsDBNull(rdr("UserEqsl")) Then
                        If Not String.IsNullOrEmpty(rdr("UserEqsl")) Then eQslUsername = rdr("UserEqsl")
                    End If
                    If Not IsDBNull(rdr("Pass_Eqsl")) Then
                        If Not String.IsNullOrEmpty(rdr("Pass_Eqsl")) Then eQslPassword = rdr("Pass_Eqsl")
                    End If


                    If Not IsDBNull(rdr("ANTENNA")) Then
                        If Not String.IsNullOrEmpty(rdr("ANTENNA")) Then LBLaNTENNA.Text = rdr("ANTENNA")
                    End If
                    If Not IsDBNull(rdr("Antenna2")) Then
                        If Not String.IsNullOrEmpty(rdr("Antenna2")) Then LblAntenna2.Text = rdr("Antenna2")
                    End If

                    If Not IsDBNull(rdr("STAZIONERTX1")) Then
                        If Not String.IsNullOrEmpty(rdr("STAZIONERTX1")) Then Lblstazionertx1.Text = rdr("STAZIONERTX1")
                    End If
                    If Not IsDBNull(rdr("STAZIONERTX2")) Then
                        If Not String.IsNullOrEmpty(rdr("STAZIONERTX2")) Then Lblstazionertx2.Text = rdr("STAZIONERTX2")
                    End If


                End While
                rdr = Nothing
            End Using

            ' Falls back to radio 1 when the setting is missing. Values other than 1 or 2 leave
            ' both rig panels and TXTFreqID untouched.
            ActiveRadioNr = CShort(GetSettings("ActiveRadioNr", 1))


            Select Case ActiveRadioNr
                Case 1

                    ActiveRadioNr = 1
                    ' The active rig's panel turns green and the other goes back to the caption
                    ' colour. TXTFreqID then takes the VFO A text already shown for that rig.
                    Rig1Base.BackColor = Color.LimeGreen
                    Rig2Base.BackColor = SystemColors.ActiveCaption

                    Select Case ActiveRadioNr
                        Case 1
                            TXTFreqID.Text = LblVFOARig1.Text
                        Case 2
                            TXTFreqID.Text = LblVFOARig2.Text
                    End Select

                Case 2
                    ActiveRadioNr = 2
                    Rig2Base.BackColor = Color.LimeGreen
                    Rig1Base.BackColor = SystemColors.ActiveCaption
                    Select Case ActiveRadioNr
                        Case 1
                            TXTFreqID.Text = LblVFOARig1.Text
                        Case 2
                            TXTFreqID.Text = LblVFOARig2.Text
                    End Select
            End Select

            SetBandButtons()

            ' Each upload flag defaults to True when no setting is stored.
            AlwaysSendtoLOTW = GetSettings("AlwaysSendtoLOTW", True)
            AlwayssendtoeQsl = GetSettings("AlwaysSendtoeQsl", True)
            AlwaysSendtoClublog = GetSettings("AlwaysSendtoClublog", True)

            ' The button caption follows the setting. A value other than the two handled names
            ' leaves the caption unchanged.
            DefaultFTProgram = GetSettings("DefaultFTProgram", "WSJT")
            Select Case DefaultFTProgram
                Case "WSJT"
                    OpenWSJTJTDX.Text = "Open WSJTX"
                Case "JTDX"
                    OpenWSJTJTDX.Text = "Open JTDX"
            End Select


            ' The own country prefix, continent and CQ/ITU zones are read back from a temporary
            ' Contact whose OPCALL is MyCall. For this reason MyCall must already be loaded from
            ' the database above.
            ct = New Contact

            ct.OPCALL = MyCall
            MyCountryPrefix = ct.CountryPrefix
            MyContinent = ct.Country.Continent
            MyCQZone = ct.Country.CQZone
            myITUZone = ct.Country.IARUZone
            ct = Nothing

        Catch ex As Exception
            cmd.Dispose()
            rdr = Nothing
        End Try


    End Sub
    ''' <summary>
    ''' Rebuilds the BandModes table, one row per database record with columns Band, Mode, LowFreq,
    ''' HighFreq, Report and RadioMode. Errors, including those thrown inside NumBandEntries, are
    ''' only written to DebugLog.
    ''' </summary>
    Public Sub LoadBandLimits()

        Dim sqlquery As String
        Dim indseq As Long
        Dim totrecs As Short
        ' #2 Create a data reader and Execute the command
        Dim rdr As SQLite.SQLiteDataReader = Nothing

        Try
            If Miscconnection.State = ConnectionState.Closed Then Miscconnection.Open()

            ' The count must be read, and its reader closed, before Misccommand is reused for the
            ' data query, because both use the same command object.
            totrecs = NumBandEntries()

            sqlquery = "SELECT * FROM BandModes order by LowFreq  DESC "
            Misccommand.CommandText = sqlquery
            rdr = Misccommand.ExecuteReader()

            ' Starting at -1 with writes to indseq + 1 puts the first record at row 0. Rows arrive
            ' in descending LowFreq order, so row 0 holds the highest band segment.
            indseq = -1
            ' ReDim with an upper bound of totrecs gives totrecs + 1 rows. With 3 records, rows 0
            ' to 2 are filled and row 3 stays Nothing after the clear. Array.Clear uses Length,
            ' which counts every element of both dimensions: 4 × 6 = 24.
            ReDim BandModes(totrecs, 5)
            Array.Clear(BandModes, 0, BandModes.Length)

            Do While rdr.Read()
                BandModes(indseq + 1, 0) = rdr("Band")
                BandModes(indseq + 1, 1) = rdr("Mode")
                BandModes(indseq + 1, 2) = rdr("LowFreq")
                BandModes(indseq + 1, 3) = rdr("HighFreq")
                BandModes(indseq + 1, 4) = rdr("Report")
                BandModes(indseq + 1, 5) = rdr("RadioMode")
                indseq = indseq + 1
            Loop

            rdr.Close()
        Catch ex As Exception
            DebugLog("FrequencySetup-LoadBandLimits Error", ex.Message & vbCrLf & ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the BandModes row count, which is used to size the array. It has no error handling
    ''' of its own, so a failed query or a count above Short's range (32767) makes CShort throw into
    ''' the caller's Catch.
    ''' </summary>
    Private Function NumBandEntries() As Short
        Dim rdr As SQLiteDataReader = Nothing
        Dim sqlite As String
        ' #2 Create a data reader and Execute the command

        sqlite = "Select count(*) as TotRecs FROM BandModes order by LowFreq"
        Misccommand.CommandText = sqlite
        rdr = Misccommand.ExecuteReader()

        rdr.Read()

        NumBandEntries = CShort(rdr("TotRecs"))
        rdr.Close()


    End Function

    Private Sub StartOmniRig()

        ' Runs only once; a second call while the engine exists does nothing.
        If OmniRigEngine IsNot Nothing Then Exit Sub

        ' The engine is created by late binding from its COM ProgID. Interface versions below
        ' &H101 or above &H299 fall through both empty branches to the reset and message below.
        OmniRigEngine = CreateObject("OmniRig.OmniRigX")
        If OmniRigEngine.InterfaceVersion < &H101 Then 'too old
        ElseIf OmniRigEngine.InterfaceVersion > &H299 Then 'too new
        Else
            Rig1 = OmniRigEngine.Rig1
            Rig2 = OmniRigEngine.Rig2
            ' Both rigs are put into simplex with 0 before the method returns with the engine
            ' kept.
            Rig1.SetSimplexMode(0)
            Rig2.SetSimplexMode(0)
            Exit Sub
        End If

        OmniRigEngine = Nothing
        MsgBox("OmniRig Is Not installed Or has a wrong version number")
    End Sub

    ''' <summary>
    ''' Releasing the engine field also stops its Handles-bound events from reaching this form.
    ''' </summary>
    Private Sub StopOmniRig()
        Rig1 = Nothing
        Rig2 = Nothing
        OmniRigEngine = Nothing
    End Sub

    ''' <summary>
    ''' OmniRig events may arrive off the UI thread. Me.Invoke runs ShowRigStatus on the form's
    ''' thread and waits until it finishes, because it touches controls.
    ''' </summary>
    Private Sub OmniRigEngine_StatusChange(ByVal RigNumber As Long) Handles OmniRigEngine.StatusChange
        Me.Invoke(New ShowRigStatusDelegate(AddressOf ShowRigStatus), New Object() {RigNumber})
    End Sub


    ''' <summary>
    ''' VB's And evaluates both sides, so Rig1 and Rig2 must both be set even when only one rig
    ''' raised the event. The status lines further down read both rigs anyway.
    ''' </summary>
    Private Sub ShowRigStatus(ByVal RigNumber As Long)

        If RigNumber = 1 And Rig1.Status = OmniRig.RigStatusX.ST_ONLINE Then
            Select Case Rig1.Tx
                Case OmniRig.RigParamX.PM_TX
                    BtnRXRig1.Text = "TX"
                Case OmniRig.RigParamX.PM_RX
                    BtnRXRig1.Text = "RX"
            End Select

            ' The ComboBox item order must match this mapping: 0 CW upper, 1 CW lower, 2 USB, 3
            ' LSB, 4 DIG upper, 5 DIG lower, 6 AM, 7 FM. Reordering items shows the wrong mode.
            ' Rig 2's block has no Case Else, so an unknown mode leaves its label as it was.
            Select Case Rig1.Mode
                Case OmniRig.RigParamX.PM_CW_U
                    ComboBox1.Text = ComboBox1.GetItemText(ComboBox1.Items(0))
                    LblModeRig1.Text = "CW"
                Case OmniRig.RigParamX.PM_CW_L
                    ComboBox1.Text = ComboBox1.GetItemText(ComboBox1.Items(1))
                    LblModeRig1.Text = "CW"
                Case OmniRig.RigParamX.PM_SSB_U
                    ComboBox1.Text = ComboBox1.GetItemText(ComboBox1.Items(2))
                    LblModeRig1.Text = "USB"
                Case OmniRig.RigParamX.PM_SSB_L
                    ComboBox1.Text = ComboBox1.GetItemText(ComboBox1.Items(3))
                    LblModeRig1.Text = "LSB"
                Case OmniRig.RigParamX.PM_DIG_U
                    ComboBox1.Text = ComboBox1.GetItemText(ComboBox1.Items(4))
                    LblModeRig1.Text = "DIG"
                Case OmniRig.RigParamX.PM_DIG_L
                    ComboBox1.Text = ComboBox1.GetItemText(ComboBox1.Items(5))
                    LblModeRig1.Text = "DIG"
                Case OmniRig.RigParamX.PM_AM
                    ComboBox1.Text = ComboBox1.GetItemText(ComboBox1.Items(6))
                    LblModeRig1.Text = "AM"
                Case OmniRig.RigParamX.PM_FM
                    ComboBox1.Text = ComboBox1.GetItemText(ComboBox1.Items(7))
                    LblModeRig1.Text = "FM"
                Case Else
                    LblModeRig1.Text = "Other"
            End Select

            ' When both VFO readings are 0, the single Freq value is shown as VFO A. When both are
            ' non-zero, A and B are shown separately. If only one is zero, no frequency label
            ' changes.
            If Rig1.FreqA = 0 And Rig1.FreqB = 0 Then
                AdjustFrequencyOutput(LblVFOARig1, Rig1.Freq.ToString())
                NumericUpDown1.Value = Rig1.GetRxFrequency

            ElseIf Rig1.FreqA <> 0 And Rig1.FreqB <> 0 Then
                AdjustFrequencyOutput(LblVFOARig1, Rig1.FreqA.ToString())
                AdjustFrequencyOutput(LblVFOBRig1, Rig1.FreqB.ToString())
                NumericUpDown1.Value = Rig1.GetRxFrequency

                LblRXFRQRig1.Text = Rig1.GetRxFrequency

                ' A TX frequency of 0 is treated as "same as RX", so the TX label then shows the
                ' RX frequency.
                If (Rig1.GetTxFrequency() = 0) Then
                    LblTXFRQRig1.Text = Rig1.GetRxFrequency()
                Else
                    LblTXFRQRig1.Text = Rig1.GetTxFrequency()
                End If
            End If
        End If
        If RigNumber = 2 And Rig2.Status = OmniRig.RigStatusX.ST_ONLINE Then
            Select Case Rig2.Tx
                Case OmniRig.RigParamX.PM_TX
                    BtnRXrig2.Text = "TX"
                Case OmniRig.RigParamX.PM_RX
                    BtnRXrig2.Text = "RX"
            End Select
            Select Case Rig2.Mode
                Case OmniRig.RigParamX.PM_CW_U
                    ComboBox2.Text = ComboBox2.GetItemText(ComboBox2.Items(0))
                    LblMODErig2.Text = "CW"
                Case OmniRig.RigParamX.PM_CW_L
                    ComboBox2.Text = ComboBox2.GetItemText(ComboBox2.Items(1))
                    LblMODErig2.Text = "CW"
                Case OmniRig.RigParamX.PM_SSB_U
                    ComboBox2.Text = ComboBox2.GetItemText(ComboBox2.Items(2))
                    LblMODErig2.Text = "USB"
                Case OmniRig.RigParamX.PM_SSB_L
                    ComboBox2.Text = ComboBox2.GetItemText(ComboBox2.Items(3))
                    LblMODErig2.Text = "LSB"
                Case OmniRig.RigParamX.PM_DIG_U
                    ComboBox2.Text = ComboBox2.GetItemText(ComboBox2.Items(4))
                    LblMODErig2.Text = "DIG"
                Case OmniRig.RigParamX.PM_DIG_L
                    ComboBox2.Text = ComboBox2.GetItemText(ComboBox2.Items(5))
                    LblMODErig2.Text = "DIG"
                Case OmniRig.RigParamX.PM_AM
                    ComboBox2.Text = ComboBox2.GetItemText(ComboBox2.Items(6))
                    LblMODErig2.Text = "AM"
                Case OmniRig.RigParamX.PM_FM
                    ComboBox2.Text = ComboBox2.GetItemText(ComboBox2.Items(7))
                    LblMODErig2.Text = "FM"
            End Select

            If Rig2.FreqA = 0 And Rig2.FreqB = 0 Then
                AdjustFrequencyOutput(LblVFOARig2, Rig2.Freq.ToString())
                NumericUpDown2.Value = Rig2.GetRxFrequency

            ElseIf Rig2.FreqA <> 0 And Rig2.FreqB <> 0 Then
                AdjustFrequencyOutput(LblVFOARig2, Rig2.FreqA.ToString())
                AdjustFrequencyOutput(LblVFOBrig2, Rig2.FreqB.ToString())
                NumericUpDown2.Value = Rig2.GetRxFrequency

                LblRXFRQrig2.Text = Rig2.GetRxFrequency

            End If
        End If

        ' Both status labels refresh on every event, whichever rig raised it. A rig that is not
        ' online gets its timer switched on.
        LblStatusRig1.Text = Rig1.StatusStr
        If Not Rig1.Status = OmniRig.RigStatusX.ST_ONLINE Then
            Timer1.Enabled = True
        End If
        LblSTATUSrig2.Text = Rig2.StatusStr
        If Not Rig2.Status = OmniRig.RigStatusX.ST_ONLINE Then
            Timer2.Enabled = True
        End If

        ' The active frequency and mode follow the rig that raised the event, not ActiveRadioNr.
        Select Case RigNumber
            Case 1
                ActiveRadioFreq = LblVFOARig1.Text
                ActiveRadioMode = LblModeRig1.Text

            Case 2
                ActiveRadioFreq = LblVFOARig2.Text
                ActiveRadioMode = LblMODErig2.Text

        End Select

        FilleModeandTextboxes()

    End Sub

    ''' <summary>
    ''' Passes both the rig number and the changed-parameter mask to the UI thread in the same way
    ''' as the status event.
    ''' </summary>
    Private Sub OmniRigEngine_ParamsChange(ByVal RigNumber As Long, ByVal Params As Long) Handles OmniRigEngine.ParamsChange
        Me.Invoke(New ShowRigParamsDelegate(AddressOf ShowRigParams), New Object() {RigNumber, Params})
    End Sub

    ''' <summary>
    ''' Params is a bit mask, and each If is true when its flag bit is set. Unlike ShowRigStatus,
    ''' there is no online check here. A mask with the SSB upper and TX bits set sets the button to
    ''' "TX", selects item 2 and sets the label to "USB".
    ''' </summary>
    Private Sub ShowRigParams(ByVal RigNumber As Long, ByVal Params As Long)
        If RigNumber = 1 Then
            If Rig1.FreqA = 0 And Rig1.FreqB = 0 Then
                AdjustFrequencyOutput(LblVFOARig1, Rig1.Freq.ToString())

                NumericUpDown1.Value = Rig1.GetRxFrequency

            ElseIf Rig1.FreqA <> 0 And Rig1.FreqB <> 0 Then
                AdjustFrequencyOutput(LblVFOARig1, Rig1.FreqA.ToString())
                AdjustFrequencyOutput(LblVFOBRig1, Rig1.FreqB.ToString())

                NumericUpDown1.Value = Rig1.GetRxFrequency

                LblRXFRQRig1.Text = Rig1.GetRxFrequency

                If (Rig1.GetTxFrequency() = 0) Then
                    LblTXFRQRig1.Text = Rig1.GetRxFrequency()
                Else
                    LblTXFRQRig1.Text = Rig1.GetTxFrequency()
                End If

            End If


            ' If both the XIT-off and TX bits are set, "TX" wins because it is tested later.
            If (Params And OmniRig.RigParamX.PM_XITOFF) Then
                BtnRXRig1.Text = "RX"
            End If
            If (Params And OmniRig.RigParamX.PM_RX) Then
            End If
            If (Params And OmniRig.RigParamX.PM_TX) Then
                BtnRXRig1.Text = "TX"
            End If

            ' If several mode bits are set at once, each later test overwrites the earlier one, so
            ' the last set flag in this order (FM at the end) decides the mode shown.
            If (Params And OmniRig.RigParamX.PM_CW_U) Then
                ComboBox1.Text = ComboBox1.GetItemText(ComboBox1.Items(0))
                LblModeRig1.Text = "CW"
            End If

            If (Params And OmniRig.RigParamX.PM_CW_L) Then
                ComboBox1.Text = ComboBox1.GetItemText(ComboBox1.Items(1))
                LblModeRig1.Text = "CW"
            End If

            If (Params And OmniRig.RigParamX.PM_SSB_U) Then
                ComboBox1.Text = ComboBox1.GetItemText(ComboBox1.Items(2))
                LblModeRig1.Text = "USB"
            End If

            If (Params And OmniRig.RigParamX.PM_SSB_L) Then
                ComboBox1.Text = ComboBox1.GetItemText(ComboBox1.Items(3))
                LblModeRig1.Text = "LSB"
            End If

            If (Params And OmniRig.RigParamX.PM_DIG_U) Then
                ComboBox1.Text = ComboBox1.GetItemText(ComboBox1.Items(4))
                LblModeRig1.Text = "DIG"
            End If

            If (Params And OmniRig.RigParamX.PM_DIG_L) Then
                ComboBox1.Text = ComboBox1.GetItemText(ComboBox1.Items(5))
                LblModeRig1.Text = "DIG"
            End If

            If (Params And OmniRig.RigParamX.PM_AM) Then
                ComboBox1.Text = ComboBox1.GetItemText(ComboBox1.Items(6))
                LblModeRig1.Text = "AM"
            End If

            If (Params And OmniRig.RigParamX.PM_FM) Then
                ComboBox1.Text = ComboBox1.GetItemText(ComboBox1.Items(7))
                LblModeRig1.Text = "FM"
            End If

        End If
        If RigNumber = 2 Then
            If Rig2.FreqA = 0 And Rig2.FreqB = 0 Then

                AdjustFrequencyOutput(LblVFOARig2, Rig2.Freq.ToString())
                NumericUpDown2.Value = Rig2.GetRxFrequency

            ElseIf Rig2.FreqA <> 0 And Rig2.FreqB <> 0 Then
                AdjustFrequencyOutput(LblVFOARig2, Rig2.FreqA.ToString())
                AdjustFrequencyOutput(LblVFOBrig2, Rig2.FreqB.ToString())
                NumericUpDown2.Value = Rig2.GetRxFrequency

                LblRXFRQrig2.Text = Rig2.GetRxFrequency

            End If

            If (Params And OmniRig.RigParamX.PM_RITON) Then
            End If
            If (Params And OmniRig.RigParamX.PM_RITOFF) Then
            End If
            If (Params And OmniRig.RigParamX.PM_XITON) Then
            End If
            If (Params And OmniRig.RigParamX.PM_XITOFF) Then
                BtnRXrig2.Text = "RX"
            End If
            If (Params And OmniRig.RigParamX.PM_RX) Then
            End If
            If (Params And OmniRig.RigParamX.PM_TX) Then
                BtnRXrig2.Text = "TX"
            End If

            If (Params And OmniRig.RigParamX.PM_CW_U) Then
                ComboBox2.Text = ComboBox2.GetItemText(ComboBox2.Items(0))
                LblMODErig2.Text = "CW"
            End If

            If (Params And OmniRig.RigParamX.PM_CW_L) Then
                ComboBox2.Text = ComboBox2.GetItemText(ComboBox2.Items(1))
                LblMODErig2.Text = "CW"
            End If

            If (Params And OmniRig.RigParamX.PM_SSB_U) Then
                ComboBox2.Text = ComboBox2.GetItemText(ComboBox2.Items(2))
                LblMODErig2.Text = "USB"
            End If

            If (Params And OmniRig.RigParamX.PM_SSB_L) Then
                ComboBox2.Text = ComboBox2.GetItemText(ComboBox2.Items(3))
                LblMODErig2.Text = "LSB"
            End If

            If (Params And OmniRig.RigParamX.PM_DIG_U) Then
                ComboBox2.Text = ComboBox2.GetItemText(ComboBox2.Items(4))
                LblMODErig2.Text = "DIG"
            End If

            If (Params And OmniRig.RigParamX.PM_DIG_L) Then
                ComboBox2.Text = ComboBox2.GetItemText(ComboBox2.Items(5))
                LblMODErig2.Text = "DIG"
            End If

            If (Params And OmniRig.RigParamX.PM_AM) Then
                ComboBox2.Text = ComboBox2.GetItemText(ComboBox2.Items(6))
                LblMODErig2.Text = "AM"
            End If

            If (Params And OmniRig.RigParamX.PM_FM) Then
                ComboBox2.Text = ComboBox2.GetItemText(ComboBox2.Items(7))
                LblMODErig2.Text = "FM"
            End If

        End If

        Select Case RigNumber
            Case 1
                ActiveRadioFreq = LblVFOARig1.Text
                ActiveRadioMode = LblModeRig1.Text
                ' When frequency-table lookup is disabled, the radio's reported mode becomes the
                ' logging mode directly.
                If DisableFrequencyTableLookup Then
                    ActiveMode = ActiveRadioMode
                End If

            Case 2
                ActiveRadioFreq = LblVFOARig2.Text
                ActiveRadioMode = LblMODErig2.Text

                If DisableFrequencyTableLookup Then
                    ActiveMode = ActiveRadioMode
                End If

        End Select

        ' Runs after ActiveRadioFreq and ActiveRadioMode are updated, so it sees the values just
        ' read from the rig.
        FilleModeandTextboxes()

    End Sub
    ''' <summary>
    ''' Opens OmniRig's own settings dialog. It returns silently if StartOmniRig has not created the
    ''' engine.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs)

        If OmniRigEngine Is Nothing Then Exit Sub
        OmniRigEngine.DialogVisible = True
    End Sub
End Class
