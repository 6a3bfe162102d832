Imports System.Drawing
Imports System.Data
Imports System.Data.SqlClient
Imports NDde
Imports NDde.Client
Imports System.IO.Ports
Imports System.Threading
Imports System.Net.Sockets
Imports System.Timers

Imports CSAudioRecorder

Imports OmniRig

Partial Public Class NewLogSQLite
    Inherits System.Windows.Forms.Form


#Region "Omnirig Timers For RIGx Status and displays"
    ''' <summary>
    ''' Compared directly with Rig.Tx and Rig.Status. If a value differs from what the engine
    ''' reports, no Case matches and the labels keep their old text.
    ''' </summary>
    Private Const ST_ONLINE = 4
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' Nothing is updated while the rig is offline, so the controls keep their last values.
        If Rig1.Status = ST_ONLINE Then
            'Display Text in Buttons on the RX TX low side
            Select Case Rig1.Tx
                Case PM_TX
                    BtnRXRig1.Text = "TX"
                Case PM_RX
                    BtnRXRig1.Text = "RX"
            End Select
            'Display on the Drop Downs
            Select Case Rig1.Mode
                Case OmniRig.RigParamX.PM_CW_U

                    ' ComboBox1 must hold at least 8 items in this order: CW-U, CW-L, USB, LSB,
                    ' DIG-U, DIG-L, AM, FM. Otherwise Items(n) throws ArgumentOutOfRangeException
                    ' or shows the wrong mode.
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
                ' Unrecognised modes change only the label; the combo keeps its previous
                ' selection.
                Case Else
                    LblModeRig1.Text = "Other"
            End Select
            ''Update Status of the RIGS
            LblStatusRig1.Text = Rig1.StatusStr
            ''check VFO Rig1
            LblRXFRQRig1.Text = Rig1.GetRxFrequency()
            ' Both VFOs at 0 means the rig does not report them, so Freq is shown as VFO A. If
            ' only one is 0, neither branch runs and the VFO labels and NumericUpDown1 keep their
            ' old values.
            If Rig1.FreqA = 0 And Rig1.FreqB = 0 Then
                '' My Rig 1 can not report the VFO so I am using RxFrequency to FreqA to be displayed
                AdjustFrequencyOutput(LblVFOARig1, Rig1.Freq.ToString)
                ' NumericUpDown.Value throws ArgumentOutOfRangeException if the frequency is
                ' outside the control's Minimum/Maximum.
                NumericUpDown1.Value = Rig1.GetRxFrequency()
            ElseIf (Rig1.FreqA <> 0 And Rig1.FreqB <> 0) Then

                ''check VFO Rig1
                AdjustFrequencyOutput(LblVFOARig1, Rig1.FreqA.ToString)
                AdjustFrequencyOutput(LblVFOBRig1, Rig1.FreqB.ToString)
                NumericUpDown1.Value = Rig1.GetRxFrequency()
                LblRXFRQRig1.Text = Rig1.GetRxFrequency()
                ' A TX frequency of 0 is treated as simplex, so the RX frequency is shown as TX.
                If Rig1.GetTxFrequency() = 0 Then
                    LblTXFRQRig1.Text = Rig1.GetRxFrequency()
                Else
                    LblTXFRQRig1.Text = Rig1.GetTxFrequency()
                End If

            End If

            'If Use CW keyer connected and active Update It 
            If ComPortCWw IsNot Nothing Then
                ' The keyer receives Rig 1's frequency and mode on every online tick.
                ComPortCWw.UpdateFrequency(Rig1.GetRxFrequency, Rig1.Mode)
            End If
            FilleModeandTextboxes()

        End If
    End Sub

    ''' <summary>
    ''' Unlike Timer1, this tick does not update a TX label, the CW keyer or FilleModeandTextboxes.
    ''' </summary>
    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        ' NOTE TIMER 2 is for RIG 2
        'make sure RIG 2 is connected


        If Rig2.Status = ST_ONLINE Then
            'update the Buttons on the form.


            Select Case Rig2.Tx
                Case PM_TX
                    BtnRXrig2.Text = "TX"
                Case PM_RX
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

                Case Else
                    LblMODErig2.Text = "Other"
            End Select

            LblSTATUSrig2.Text = Rig2.StatusStr


            '' Update VFO_B

            LblRXFRQrig2.Text = Rig2.GetRxFrequency()
            ' Same VFO rule as Rig 1. With only one VFO at 0, the VFO labels and NumericUpDown2
            ' are not refreshed.
            If Rig2.FreqA = 0 And Rig2.FreqB = 0 Then '' My rig2 can not NOT do other VFO so I am using RxFrequency to FreqA o be displayed

                AdjustFrequencyOutput(LblVFOARig2, Rig2.Freq.ToString)
                NumericUpDown2.Value = Rig2.GetRxFrequency()


            ElseIf (Rig2.FreqA <> 0 And Rig2.FreqB <> 0) Then

                ''check VFO Rig
                AdjustFrequencyOutput(LblVFOARig2, Rig2.FreqA.ToString)
                AdjustFrequencyOutput(LblVFOBrig2, Rig2.FreqB.ToString)
                NumericUpDown2.Value = Rig2.GetRxFrequency()
                LblRXFRQrig2.Text = Rig2.GetRxFrequency()


            End If

        End If


    End Sub


    Private Sub Form1_FormClosed(sender As Object, e As FormClosedEventArgs)
        ' Close Omnirig connextion (if CQRLOG is NOT already doing it but should)
        StopOmniRig()
        SaveSettings("Form1Top", CStr(Top))
        SaveSettings("Form1Left", CStr(Left))
        SaveSettings("FirstRun", 0) ' so we only do this once
    End Sub
    ''' <summary>
    ''' Expects the frequency in Hz as 7 to 9 digits (1 MHz up to just under 1 GHz). "14074000"
    ''' becomes "14" &amp; thousandSeparator &amp; "074" &amp; decimalSeparator &amp; "000", which
    ''' reads as kHz with Hz as decimals. Any other length leaves the label unchanged.
    ''' </summary>
    Private Sub AdjustFrequencyOutput(ByVal wrklbl As Label, ByVal frequency As String)
        Dim workfrequency As String
        workfrequency = frequency
        Select Case Len(workfrequency)
            Case 7
                wrklbl.Text = Strings.Left(workfrequency, 1) & thousandSeparator & Mid(workfrequency, 2, 3) & decimalSeparator & Strings.Right(workfrequency, 3)
            Case 8
                wrklbl.Text = Strings.Left(workfrequency, 2) & thousandSeparator & Mid(workfrequency, 3, 3) & decimalSeparator & Strings.Right(workfrequency, 3)
            Case 9
                wrklbl.Text = Strings.Left(workfrequency, 3) & thousandSeparator & Mid(workfrequency, 4, 3) & decimalSeparator & Strings.Right(workfrequency, 3)

        End Select

    End Sub
    ''' <summary>
    ''' Same format as AdjustFrequencyOutput. ActiveRadioFreq is always copied from the box, so an
    ''' input of unsupported length reports the box's previous text.
    ''' </summary>
    Public Sub AdjustFrequencyOutputText(ByVal wrktxt As TextBox, ByVal frequency As String)
        Dim workfrequency As String
        workfrequency = frequency

        Select Case Len(workfrequency)
            Case 7
                wrktxt.Text = Strings.Left(workfrequency, 1) & thousandSeparator & Mid(workfrequency, 2, 3) & decimalSeparator & Strings.Right(workfrequency, 3)
            Case 8
                wrktxt.Text = Strings.Left(workfrequency, 2) & thousandSeparator & Mid(workfrequency, 3, 3) & decimalSeparator & Strings.Right(workfrequency, 3)
            Case 9
                wrktxt.Text = Strings.Left(workfrequency, 3) & thousandSeparator & Mid(workfrequency, 4, 3) & decimalSeparator & Strings.Right(workfrequency, 3)

        End Select
        ActiveRadioFreq = wrktxt.Text
    End Sub
    Private Sub SETOMIRIGToolStripMenuItem_Click(sender As Object, e As EventArgs)
        OmniRigEngine.DialogVisible = True    'SHOW OMNIRIG WINDOW TO setup Control
    End Sub
#End Region

    Private Sub txtFreqID_TextChanged(sender As Object, e As EventArgs) Handles TXTFreqID.TextChanged

        ' Compute and display Band
        TXTBAND.Text = GetBandForFrequency(txtFreqID.Text)
        ' Empty or "0.00" skips only the mode lookup; the band, FilleModeandTextboxes and the UDP
        ' update still run.
        If txtFreqID.Text <> "" AndAlso txtFreqID.Text <> "0.00" Then

            If Not DisableFrequencyTableLookup Then  ' disable frequency table lookups and use the Mode from the wrapper instead
                Dim newMode As String = DetermineFrequencyMode(txtFreqID.Text)
                '" = Radio1ModeBase, Radio1ModeExtended
                If newMode = "" Then GoTo ModeLookupDone
                Dim strs() As String

                ' DetermineFrequencyMode always joins with a comma, so a non-empty result has at
                ' least two parts and strs(1) exists.
                strs = Split(newMode, ",")
                Dim ActionMode As String  'Put string for Radio Mode in here 
                ' Only a change of base mode pushes a mode to the rig. A new extended mode under
                ' the same base (for example CW to CW-R) is not sent.
                If strs(0) = TXTMODE.Text Then
                    ' Simple minded shortcut: if Modes are the same, don't bother
                Else
                    'this 1 line needed to decode the Base Mode. Sometimes there is just USB LSB
                    If strs(0) <> "" Then TXTMODE.Text = strs(0)
                    ' ActiveRadioNr values other than 1 or 2 update TXTMODE but send no mode to
                    ' any rig.
                    Select Case ActiveRadioNr
                        Case 1
                            ' sets the Mode in Omnirig based on Extended. Sometimes Base may not be in the Extended
                            ActionMode = strs(1)
                            Select Case ActionMode
                                Case "USB" : Rig1.Mode = RigParamX.PM_SSB_U
                                Case "LSB" : Rig1.Mode = RigParamX.PM_SSB_L
                                Case "CW" 'determine is USB or LSB CW
                                    ' The sideband comes from Radio1ModeBase, not from strs(0).
                                    ' Any base other than "USB" or "LSB" leaves the rig mode
                                    ' unchanged.
                                    Select Case Radio1ModeBase
                                        Case "USB" : Rig1.Mode = RigParamX.PM_CW_U
                                        Case "LSB" : Rig1.Mode = RigParamX.PM_CW_L
                                        Case Else
                                            'if nothing is in the extended set to CW
                                    End Select
                                ' The reversed variants swap the sideband of their plain
                                ' counterpart.
                                Case "CW-R"  'determine is USB or LSB CW - Reversds CW-U is normaly your LSB, CW-L is using FSK or something
                                    Select Case Radio1ModeBase
                                        Case "USB" : Rig1.Mode = RigParamX.PM_CW_L
                                        Case "LSB" : Rig1.Mode = RigParamX.PM_CW_U
                                        Case Else
                                            'if nothing is in the extended set to CW
                                    End Select

                                Case "DIGI-U"   'determine is USB or LSB DIG
                                    Select Case Radio1ModeBase
                                        Case "USB" : Rig1.Mode = RigParamX.PM_DIG_U
                                        Case "LSB" : Rig1.Mode = RigParamX.PM_DIG_L
                                        Case Else
                                            'if nothing is in the extended set to CW
                                    End Select
                                Case "DIGI-L"  'determine is USB or LSB CW - Reversds CW-U is normaly your LSB, CW-L is using FSK or something
                                    Select Case Radio1ModeBase
                                        Case "USB" : Rig1.Mode = RigParamX.PM_DIG_L
                                        Case "LSB" : Rig1.Mode = RigParamX.PM_DIG_U
                                        Case Else
                                            'if nothing is in the extended set to CW
                                    End Select
                                Case "RTTY"
                                    Select Case Radio1ModeBase
                                        Case "USB" : Rig1.Mode = RigParamX.PM_DIG_U
                                        Case "LSB" : Rig1.Mode = RigParamX.PM_DIG_L
                                        Case Else
                                            'if nothing is in the extended set to CW
                                    End Select
                                Case "RTTY-R"  'determine is USB or LSB CW - Reversds CW-U is normaly your LSB, CW-L is using FSK or something
                                    Select Case Radio1ModeBase
                                        Case "USB" : Rig1.Mode = RigParamX.PM_DIG_L
                                        Case "LSB" : Rig1.Mode = RigParamX.PM_DIG_U
                                        Case Else
                                            'if nothing is in the extended set to CW
                                    End Select
                                ' Extended modes not listed here leave the rig mode as it was.
                                Case "AM" : Rig1.Mode = RigParamX.PM_AM
                                Case "FM" : Rig1.Mode = RigParamX.PM_FM
                            End Select

                        Case 2
                            ' sets the Mode in Omnirig based on Extended. Sometimes Base may not be in the Extended
                            '1 RTTY 0 2.2 kHz 2.2+ kHz USB+ 33 PM_DIG_U STD, DX
                            '1 RTTY 0 2.2 kHz 2.2+ kHz LSB+ 33 PM_DIG_L STD, DX
                            ActionMode = strs(1)
                            Select Case ActionMode
                                Case "USB" : Rig2.Mode = RigParamX.PM_SSB_U
                                Case "LSB" : Rig2.Mode = RigParamX.PM_SSB_L
                                Case "CW" 'determine is USB or LSB CW
                                    Select Case Radio2ModeBase
                                        Case "USB" : Rig2.Mode = RigParamX.PM_CW_U
                                        Case "LSB" : Rig2.Mode = RigParamX.PM_CW_L
                                        Case Else
                                            'if nothing is in the extended set to CW
                                    End Select
                                Case "CW-R"  'determine is USB or LSB CW - Reversds CW-U is normaly your LSB, CW-L is using FSK or something
                                    Select Case Radio2ModeBase
                                        Case "USB" : Rig2.Mode = RigParamX.PM_CW_L
                                        Case "LSB" : Rig2.Mode = RigParamX.PM_CW_U
                                        Case Else
                                            'if nothing is in the extended set to CW
                                    End Select

                                Case "DIGI-U"   'determine is USB or LSB DIG
                                    Select Case Radio2ModeBase
                                        Case "USB" : Rig2.Mode = RigParamX.PM_DIG_U
                                        Case "LSB" : Rig2.Mode = RigParamX.PM_DIG_L
                                        Case Else
                                            'if nothing is in the extended set to CW
                                    End Select
                                Case "DIGI-L"  'determine is USB or LSB CW - Reversds CW-U is normaly your LSB, CW-L is using FSK or something
                                    Select Case Radio2ModeBase
                                        Case "USB" : Rig2.Mode = RigParamX.PM_DIG_L
                                        Case "LSB" : Rig2.Mode = RigParamX.PM_DIG_U
                                        Case Else
                                            'if nothing is in the extended set to CW
                                    End Select
                                Case "RTTY"
                                    Select Case Radio2ModeBase
                                        Case "USB" : Rig2.Mode = RigParamX.PM_DIG_U
                                        Case "LSB" : Rig2.Mode = RigParamX.PM_DIG_L
                                        Case Else
                                            'if nothing is in the extended set to CW
                                    End Select
                                Case "RTTY-R"  'determine is USB or LSB CW - Reversds CW-U is normaly your LSB, CW-L is using FSK or something
                                    Select Case Radio2ModeBase
                                        Case "USB" : Rig2.Mode = RigParamX.PM_DIG_L
                                        Case "LSB" : Rig2.Mode = RigParamX.PM_DIG_U
                                        Case Else
                                            'if nothing is in the extended set to CW
                                    End Select
                                Case "AM" : Rig2.Mode = RigParamX.PM_AM
                                Case "FM" : Rig2.Mode = RigParamX.PM_FM
                            End Select

                    End Select   ' determine active radioNr
                End If
            End If
        End If

ModeLookupDone:
        FilleModeandTextboxes()


        'determine FREQ and bands and other goodness
        If TelnetCommandUDPMessanger IsNot Nothing Then
            ' Fields are joined with "~", so a "~" inside the call or frequency shifts the fields
            ' for the receiver. ASCII encoding turns non-ASCII characters into "?".
            Dim mySpotStr As String = "update" & "~" & txtOPCALL.Text & "~" & ActiveRadioFreq & "~" & ActiveMode
            Dim mybytes As Byte() = System.Text.Encoding.ASCII.GetBytes(mySpotStr)
            ' Sent only to the local machine on port 55102; the code does not wait for a reply.
            TelnetCommandUDPMessanger.Send(mybytes, mybytes.Length, "127.0.0.1", 55102)
        End If

    End Sub

    Private Function DetermineFrequencyMode(Freq As String) As String
        Dim temp As String
        temp = Freq

        ' Base Mode is computed in a weird way. Shortly: Find the Base Mode with BandModes() 


        ' Calculate MHZ from the Freq currently there are 2 different freq with 1000 and 1000000 seperation in DXLog
        ' there are 2 different freq options. need to transfer to khz to compare. determined if its fires with the decimal or the thouasands indicator
        Dim chrcntr As Int16
        DetermineFrequencyMode = ""
        chrcntr = InStr(Freq, decimalSeparator)
        If chrcntr = 0 Then chrcntr = InStr(Freq, thousandSeparator)
        If chrcntr = 0 Then chrcntr = Len(Freq) + 1
        ' The text before the first decimal separator (or, failing that, the first thousand
        ' separator) is used both as the band key and as the kHz value. With "." as the decimal
        ' separator, "14074.000" gives "14074". Text with neither separator (typed "7010") is a
        ' whole number of kHz and is taken whole.
        Dim thisband As Int32 = MeterBandFor(Strings.Left(Freq, chrcntr - 1))
        ' Implicit String to Int32 conversion, so non-numeric leading text throws
        ' InvalidCastException here.
        Dim freqkhz As Int32 = Strings.Left(Freq, chrcntr - 1)
        ' loop to find out which frequency range we are running
        For i = 0 To UBound(BandModes)
            If thisband = BandModes(i, 0) Then
                If freqkhz >= BandModes(i, 2) Then
                    If freqkhz <= BandModes(i, 3) Then

                        DetermineFrequencyMode = BandModes(i, 1) & "," & BandModes(i, 5)
                        If DebugEnabled Then
                            DebugLog("DetermineFrequencyMode", Freq & "    " & DetermineFrequencyMode)
                        End If
                        'we have a modeName  not going to use, other then set the Base mode first and extended second
                        Exit For
                    End If
                End If
            End If
        Next
        ' Returns "" when no row matches; otherwise returns "Base,Extended", which the caller
        ' splits on the comma.
        Return DetermineFrequencyMode


    End Function
#Region "RIG CONTROL FORM"

    ''' <summary>
    ''' The toggle decides from the button's own text. The next Timer1 tick rewrites the text from
    ''' what the rig reports.
    ''' </summary>
    Private Sub BtnRXRig1_Click_1(sender As Object, e As EventArgs) Handles BtnRXRig1.Click
        If BtnRXRig1.Text = "RX" Then
            Rig1.Tx = OmniRig.RigParamX.PM_TX
            BtnRXRig1.Text = "TX"
        Else
            Rig1.Tx = OmniRig.RigParamX.PM_RX
            BtnRXRig1.Text = "RX"


        End If


    End Sub

    Private Sub BtnRXrig2_Click_1(sender As Object, e As EventArgs) Handles BtnRXrig2.Click
        If BtnRXrig2.Text = "RX" Then
            Rig2.Tx = OmniRig.RigParamX.PM_TX
            BtnRXrig2.Text = "TX"
        Else
            Rig2.Tx = OmniRig.RigParamX.PM_RX
            BtnRXrig2.Text = "RX"


        End If


    End Sub


    Private Sub BtnSETRig1_Click(sender As Object, e As EventArgs) Handles BtnSETRig1.Click
        Dim myfreq As Int32
        ' Truncates to whole kHz: 14074567 becomes 14074 after Int, then 14074000. Values above
        ' Int32.MaxValue throw OverflowException on assignment.
        myfreq = Int(NumericUpDown1.Value / 1000) * 1000
        Rig1.SetSimplexMode(myfreq)


    End Sub

    Private Sub ButtonSETrig2_Click(sender As Object, e As EventArgs) Handles ButtonSETrig2.Click
        Dim myfreq As Int32
        myfreq = Int(NumericUpDown2.Value / 1000) * 1000
        Rig2.SetSimplexMode(myfreq)
    End Sub
    Private Sub Button1_Click_1(sender As Object, e As EventArgs) Handles Button1.Click
        ' Guards against opening the OmniRig dialog before the engine exists.
        If OmniRigEngine Is Nothing Then Exit Sub
        OmniRigEngine.DialogVisible = True
    End Sub

#End Region

End Class
