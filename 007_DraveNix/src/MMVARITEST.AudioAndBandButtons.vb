' Drives the rig-facing controls of the MMVARITEST form: the band buttons, the audio mixer menus,
' the transmit/receive button and the choice of active rig. The shared ActiveRadioNr field is set
' by the two rig radio buttons and saved to settings, and it decides whether a band click tunes
' Rig1 or Rig2. Band frequencies are kept in settings under BandButtonPSK1 to BandButtonPSK12.
' SetBandButtonsrtx1 reloads them into BandButtonsrtx1 and the tooltips, and the mouse handler
' reads them by each button's Tag. A timer keeps this form's frequency, mode and band labels in
' step with the NewLogSQLite form and pushes the RST fields back to it.
Imports System.IO
Imports Microsoft.Win32
Imports System.Drawing.Drawing2D
Imports System.Data.SqlClient
Imports VB = Microsoft.VisualBasic
Imports AxMMVARILib

Imports System.Data.OleDb
Imports System.Data.SQLite
Imports System.Threading.Thread
Imports DraveNix.GlobalStuff
Imports CSAudioRecorder
Imports GMap.NET
Imports GMap.NET.MapProviders
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.Markers
Imports System.Windows.Forms.DataVisualization.Charting

Partial Public Class MMVARITEST
    Inherits System.Windows.Forms.Form


    Public Structure TLabelStatus
        Public xcvr As String
        Public Stream As String
        Public rate As String
        Public power As String
        Public gain As String
        Public ant As String
        Public Alt As String
    End Structure

    Private Sub BtnrxRTX_Click(sender As Object, e As EventArgs) Handles BtnrxRTX.Click
        Dim mode As Boolean = False
        ' Always passes False as the mode flag, together with the TX frequency from the saved
        ' settings.
        Call clsGlobal.TXRX(mode, clsGlobal.MySettings.TXFreq)

    End Sub


    Private Sub ImputAudioToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ImputAudioToolStripMenuItem.Click
        Dim Size As String
        ' Size becomes the sndvol32 window-size switch: n when the normal mixer size is set, s
        ' otherwise.
        If clsGlobal.MySettings.MixerSizeNormal = True Then
            Size = "n"
        Else
            Size = "s"
        End If
        If clsGlobal.isVista = True Then
            ' When isVista is set, the Sound control panel opens at tab index 1, and the device
            ' and size are not used.
            Process.Start("Control.exe", "mmsys.cpl,,1")
        Else
            ' Builds arguments such as " /d2 /r /n" for input device 2 at normal size.
            Process.Start("sndvol32.exe", " /d" & CStr(clsGlobal.MySettings.DeviceIn) & " /r /" & Size)
        End If
    End Sub

    Private Sub OtputAudioToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OtputAudioToolStripMenuItem.Click
        Dim Size As String
        If clsGlobal.MySettings.MixerSizeNormal = True Then
            Size = "n"
        Else
            Size = "s"
        End If
        If clsGlobal.isVista = True Then
            Process.Start("Control.exe", "mmsys.cpl,,0")
        Else
            ' Same as the input menu, but with the output device and /p; for example " /d0 /p /s"
            ' for device 0 at small size.
            Process.Start("sndvol32.exe", " /d" & CStr(clsGlobal.MySettings.DeviceOut) & " /p /" & Size)
        End If
    End Sub

    Private Sub MultiRXToolStripMenuItem_Click(sender As Object, e As EventArgs)
        Form3.Show()
    End Sub

    Private Sub TimerRIGControl_Tick(sender As Object, e As EventArgs) Handles TimerRIGControl.Tick

        ' On every tick, the log form supplies frequency, mode and band, while this form supplies
        ' the two RST reports. RST text typed here reaches the log, and anything typed directly in
        ' the log's RST boxes is overwritten on the next tick.
        lblfreq.Text = NewLogSQLite.LblVFOARig1.Text
        lblfreq2.Text = NewLogSQLite.LblVFOARig2.Text

        lblMode.Text = NewLogSQLite.TXTMODE.Text

        cboBand.Text = NewLogSQLite.TXTBAND.Text

        NewLogSQLite.TXTRSTSENT.Text = edrstsnt.Text
        NewLogSQLite.TXTRSTRCVD.Text = edrstrcvd.Text


    End Sub

    Private Sub RadioButton1_CheckedChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub RadioButton2_CheckedChanged(sender As Object, e As EventArgs)

    End Sub

    Public Function ScrubSelectedData(ByVal sBuf As String) As String
        ' Removes every CR and LF, including ones inside the text, then trims outer spaces and
        ' uppercases. For example, " cq dx" & vbCrLf becomes "CQ DX", and "ab" & vbCrLf & "cd"
        ' becomes "ABCD".
        sBuf = Replace(sBuf, Chr(13), "")
        sBuf = Replace(sBuf, Chr(10), "")
        Return UCase(Trim(sBuf))
    End Function


    Private Sub BandRTX1_Enter(sender As Object, e As EventArgs) Handles BandRTX1.Enter

        ' Resets every Button directly inside BandRTX1 first, so at most one button stays green
        ' after the Select below. Band text matching no case leaves all of them at ActiveCaption.
        For Each c As Control In BandRTX1.Controls
            ' DONT USE CASE since c is a Control and not a specific type
            If TypeOf c Is Button Then
                Dim b As Button = c
                b.BackColor = SystemColors.ActiveCaption
            End If
        Next

        Select Case BandRTX1.Text
            Case Is = "160M"
                btn160m.BackColor = Color.LightGreen
            Case Is = "80M"
                Btn80m.BackColor = Color.LightGreen
            Case Is = "40M"
                btn40m.BackColor = Color.LightGreen
            Case Is = "30M"
                Btn30m.BackColor = Color.LightGreen
            Case Is = "20M"
                btn20m.BackColor = Color.LightGreen
            Case Is = "17M"
                Btn17m.BackColor = Color.LightGreen
            Case Is = "15M"
                Btn15m.BackColor = Color.LightGreen
            Case Is = "12M"
                Btn12m.BackColor = Color.LightGreen
            Case Is = "10M"
                Btn10m.BackColor = Color.LightGreen
            Case Is = "6M"
                Btn6m.BackColor = Color.LightGreen
            Case Is = "2M"
                Btn2m.BackColor = Color.LightGreen
            Case Is = "70CM"
                Btnuhf.BackColor = Color.LightGreen

        End Select
    End Sub


    Private Sub BtnBand_MouseDownrtx1(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles _
        btn160m.MouseDown, _
        Btn80m.MouseDown, _
        btn40m.MouseDown, _
        Btn30m.MouseDown, _
        btn20m.MouseDown, _
        Btn17m.MouseDown, _
        Btn15m.MouseDown, _
        Btn12m.MouseDown, _
        Btn10m.MouseDown, _
        Btn6m.MouseDown, _
        Btn2m.MouseDown, _
        Btnuhf.MouseDown

        ' Stays 0 when sender is not a Button. CInt gives 0 for a Nothing Tag and throws if a Tag
        ' holds non-numeric text.
        Dim cBandNum As Integer

        If TypeOf sender Is Button Then
            Dim b As Button = CType(sender, Button)
            cBandNum = CInt(b.Tag)
        End If

        ' Only integer text is sent to the rig, as on a left click below.
        If Not BandButtonsrtx1(cBandNum) = "Not Set" AndAlso Integer.TryParse(BandButtonsrtx1(cBandNum), Nothing) Then
            Select Case ActiveRadioNr
                Case 1
                    Rig1.SetSimplexMode(CInt(BandButtonsrtx1(cBandNum)))
                Case 2
                    Rig2.SetSimplexMode(CInt(BandButtonsrtx1(cBandNum)))
            End Select

        End If


        ' Reloads all twelve slots from settings before the mouse button is examined, so the
        ' left-click branch reads the latest saved values.
        Call SetBandButtonsrtx1()

        Select Case e.Button
            Case Windows.Forms.MouseButtons.Left

                ' A slot holding the "Not Set" sentinel, or text that is not a whole number,
                ' does nothing on left click. An ActiveRadioNr other than 1 or 2 also leaves both
                ' rigs alone.
                If Not BandButtonsrtx1(cBandNum) = "Not Set" AndAlso Integer.TryParse(BandButtonsrtx1(cBandNum), Nothing) Then
                    Select Case ActiveRadioNr
                        Case 1
                            Rig1.SetSimplexMode(CInt(BandButtonsrtx1(cBandNum)))
                        Case 2
                            Rig2.SetSimplexMode(CInt(BandButtonsrtx1(cBandNum)))
                    End Select

                End If


            Case Windows.Forms.MouseButtons.Right

                ' InputBox returns an empty string both on Cancel and on an empty entry, so either
                ' case leaves the saved value unchanged. Any other text is saved as typed; text
                ' that is not a whole number is then skipped by the TryParse check on left clicks.
                Dim ret As String = InputBox("Please enter the frequency that this band will switch to. (ex.14250000)", "Enter Frequency.")
                If ret = "" Then Exit Sub
                SaveSettings("BandButtonPSK" & CStr(cBandNum), ret)
                ' Refreshes at once so the new slot value and tooltip take effect without another
                ' click.
                Call SetBandButtonsrtx1()

        End Select

    End Sub

    Public Sub SetBandButtonsrtx1()


        ' Slots 1 to 12 run from 160M to 70CM. Each button's Tag must carry its slot number,
        ' because the mouse handler builds the setting key from BandButtonPSK plus the Tag.
        Btn(1) = btn160m
        Btn(2) = Btn80m
        Btn(3) = btn40m
        Btn(4) = Btn30m
        Btn(5) = btn20m
        Btn(6) = Btn17m
        Btn(7) = Btn15m
        Btn(8) = Btn12m
        Btn(9) = Btn10m
        Btn(10) = Btn6m
        Btn(11) = Btn2m
        Btn(12) = Btnuhf

        For i As Integer = 1 To 12
            ' A missing key comes back as the "Not Set" sentinel, which the tooltip line below and
            ' the mouse handler test before using the value.
            BandButtonsrtx1(i) = GetSettings("BandButtonPSK" & CStr(i), "Not Set")
            If Not BandButtonsrtx1(i) = "Not Set" Then
                ToolTip.SetToolTip(Btn(i), AdjustFreqOutput(BandButtonsrtx1(i)))
            Else
                ToolTip.SetToolTip(Btn(i), "Right Click to configure.")
            End If
        Next

    End Sub

    Private Sub RadioButton4_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton4.CheckedChanged

        RadioButton4.BackColor = System.Drawing.Color.YellowGreen
        RadioButton4.BackColor = SystemColors.ActiveCaption
        RadioButton4.Enabled = True
        ' ActiveRadioNr selects which rig the band buttons tune, and it is saved under the
        ' ActiveRadioNr settings key.
        ActiveRadioNr = 1

        NewLogSQLite.Rig1Base.BackColor = Color.LimeGreen
        NewLogSQLite.Rig2Base.BackColor = SystemColors.ActiveCaption
        NewLogSQLite.LBLaNTENNA.BackColor = Color.LimeGreen
        NewLogSQLite.LblAntenna2.BackColor = SystemColors.ActiveCaption
        Select Case ActiveRadioNr
            Case Is = 1
                ' TXTFreqID in the log form is refilled from rig 1's VFO A label.
                NewLogSQLite.TXTFreqID.Text = NewLogSQLite.LblVFOARig1.Text
            Case Is = 2
                NewLogSQLite.TXTFreqID.Text = NewLogSQLite.LblVFOARig2.Text
        End Select
        SaveSettings("ActiveRadioNr", ActiveRadioNr)
        RadioButton1.BackColor = Color.Transparent
    End Sub


    Private Sub RadioButton5_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton5.CheckedChanged

        RadioButton5.BackColor = System.Drawing.Color.YellowGreen
        RadioButton5.BackColor = SystemColors.ActiveCaption
        ' Mirrors RadioButton4 for rig 2: Rig2Base is highlighted, and TXTFreqID takes rig 2's VFO
        ' A label.
        ActiveRadioNr = 2

        NewLogSQLite.Rig2Base.BackColor = Color.LimeGreen
        NewLogSQLite.Rig1Base.BackColor = SystemColors.ActiveCaption
        NewLogSQLite.LBLaNTENNA.BackColor = Color.LimeGreen
        NewLogSQLite.LblAntenna2.BackColor = SystemColors.ActiveCaption
        Select Case ActiveRadioNr
            Case Is = 1
                NewLogSQLite.TXTFreqID.Text = NewLogSQLite.LblVFOARig1.Text
            Case Is = 2
                NewLogSQLite.TXTFreqID.Text = NewLogSQLite.LblVFOARig2.Text
        End Select
        SaveSettings("ActiveRadioNr", ActiveRadioNr)

    End Sub

End Class
