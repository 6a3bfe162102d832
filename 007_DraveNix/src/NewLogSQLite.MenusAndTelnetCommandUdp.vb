Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports OmniRig

Partial Public Class NewLogSQLite
    Inherits System.Windows.Forms.Form


    Private Sub CheckforUpdate_Tick(sender As Object, e As EventArgs) Handles CheckforUpdate.Tick

        Dim Astr As String
        Dim Urcert As String
        Dim urlct As String = ""
        Dim UpdateVER As String = ""
        CheckforUpdate.Enabled = False
        urlct = ServiceBaseURL("Update", "https://www.updates.example") & "/Download/" & "NewLogOSHVer.txt"
        Astr = Application.ProductVersion.ToString()
        CurrentVersion = Astr
        SaveSettings("CurrentVersion", CurrentVersion)
        Using client As New WebClient()

            Try
                UpdateVER = client.DownloadString(urlct)
            Catch ex As Exception
                Application.DoEvents()
                UpdateVersion = CurrentVersion
                SaveSettings("UpdateVersion", UpdateVersion)
                Exit Sub
            End Try

            Urcert = UpdateVER
        End Using

        If Urcert <> "" Then
            Urcert = Replace(Urcert, vbLf, "")
            Urcert = Replace(Urcert, vbCr, "")
            UpdateVersion = Urcert
            SaveSettings("UpdateVersion", UpdateVersion)
            Urcert = Trim(Replace(Urcert, ".", ""))
        End If

        Dim NewVer As Version = Nothing
        Dim CurVer As Version = Nothing
        If Not IsNumeric(Urcert) OrElse Not Version.TryParse(Trim(UpdateVersion), NewVer) OrElse Not Version.TryParse(CurrentVersion, CurVer) OrElse NewVer <= CurVer Then Exit Sub


        Dim sp As Short

        sp = MsgBox("There is a New Update available!" & vbCrLf & "Would you like to download it ??",
                MsgBoxStyle.YesNo)

        If sp = vbYes Then
            Download_NewLogOSH.Show()
        Else
            Exit Sub
        End If

    End Sub

    Private Sub DXCCWorkedStatusToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DXCCWorkedStatusToolStripMenuItem.Click
        DXCCLookup.Show()
    End Sub

    Private Sub WorMapAmplifaierToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles WorMapAmplifaierToolStripMenuItem.Click
        WorMap.Show()

    End Sub

    Private Sub mnuOpenPSK_Click(sender As Object, e As EventArgs) Handles mnuOpenPSK.Click
        MMVARITEST.Show()
    End Sub

    Private Sub mnuDebugOn_Click(sender As Object, e As EventArgs) Handles mnuDebugOn.Click
        DebugEnabled = True
        mnuDebugOn.Checked = True
        mnuDebugOff.Checked = False
        SaveSettings("DebugEnabled", True)

    End Sub

    Private Sub mnuDebugOff_Click(sender As Object, e As EventArgs) Handles mnuDebugOff.Click
        DebugEnabled = False
        mnuDebugOn.Checked = False
        mnuDebugOff.Checked = True
        SaveSettings("DebugEnabled", False)

    End Sub

    Private Sub AboutToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AboutToolStripMenuItem.Click
        About.Show()
    End Sub

    Private Sub HelpToolStripMenuItem_Click_1(sender As Object, e As EventArgs) Handles HelpToolStripMenuItem.Click
        HELP.Show()
    End Sub

    Private Sub WA7BNMToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles WA7BNMToolStripMenuItem.Click
        Dim adress As String = "https://www.contestcalendar.com/"
        Process.Start(adress)
    End Sub

    Private Sub VOACAPONLINEToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VOACAPONLINEToolStripMenuItem.Click
        Dim adress As String = "https://www.voacap.com/hf/"
        Process.Start(adress)
    End Sub

    Private Sub HAMSPOTToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HAMSPOTToolStripMenuItem.Click
        Dim adress As String = "https://hamspots.net/"
        Process.Start(adress)
    End Sub

    Private Sub QRZToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles QRZToolStripMenuItem1.Click
        Dim adress As String = "https://www.qrz.com/"
        Process.Start(adress)
    End Sub

    Private Sub PSKREPORTERToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PSKREPORTERToolStripMenuItem.Click
        Dim adress As String = "https://pskreporter.info/pskmap.html"
        Process.Start(adress)
    End Sub

    Private Sub PrintQSLLabelToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PrintQSLLabelToolStripMenuItem.Click
        PrintLabelQSL.Show()
    End Sub

    Public Delegate Sub ShowRigStatusDelegate(RigNumber As Long)

    Public Delegate Sub ShowRigParamsDelegate(RigNumber As Long, Params As Long)

    Private Delegate Sub ImportTelnetSpotClickedDelegate(mode,
                                                     tempfreq,
                                                     callsgn,
                                                     radiomode)


    Public Delegate Sub ImportN1MMUDPStringDelegate(Astr As String)

    Public Delegate Sub ImportTelnetCommandUDPStringDelegate(Astr As String)

    Sub MMVARIToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MMVARIToolStripMenuItem.Click
        MainMMV.Show()
    End Sub

    Private Sub RunForm()

        Application.Run(New MainMMV)
    End Sub

    Public Sub SetTXOn()

        Select Case ActiveRadioNr
            Case 1
                Rig1.Tx = RigParamX.PM_TX
                BtnRXRig1.Text = "TX"
            Case 2
                Rig2.Tx = RigParamX.PM_TX
                BtnRXrig2.Text = "TX"
        End Select


    End Sub

    Public Sub SetTXOff()

        Select Case ActiveRadioNr
            Case 1
                Rig1.Tx = RigParamX.PM_RX
                BtnRXRig1.Text = "RX"
            Case 2
                Rig2.Tx = RigParamX.PM_RX
                BtnRXrig2.Text = "RX"
        End Select

    End Sub

    Private Sub TimerMode_Tick(sender As Object, e As EventArgs) Handles TimerMode.Tick
        FilleModeandTextboxes()
        TXTMODE.Text = TXTMODE.Text
    End Sub

    Private Sub CwReaderToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles CwReaderToolStripMenuItem2.Click
        ComPortCWw.Show()
    End Sub

    Private Sub DigitalExpressToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles DigitalExpressToolStripMenuItem1.Click
        DigitalExpress.Show()
    End Sub

    Private Sub ContestModeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ContestModeToolStripMenuItem.Click
        ContestSetup2.Show()
    End Sub

    Private Sub mnuDisableFrequencyTableLookup_Click_1(sender As Object, e As EventArgs) Handles mnuDisableFrequencyTableLookup.Click

        If DisableFrequencyTableLookup = False Then
            DisableFrequencyTableLookup = True
            mnuDisableFrequencyTableLookup.Checked = True
        Else
            DisableFrequencyTableLookup = False
            mnuDisableFrequencyTableLookup.Checked = False
        End If
        SaveSettings("DisableFrequencyTableLookup", DisableFrequencyTableLookup)

        If ConfigurationsOSH IsNot Nothing Then
            ConfigurationsOSH.mnuDisableFrequencyTableLookup.Checked = DisableFrequencyTableLookup
        End If

        If ContestmodeRTTY IsNot Nothing Then
            ContestmodeRTTY.mnuDisableFrequencyTableLookup.Checked = DisableFrequencyTableLookup
        End If

    End Sub

    Private Sub CHATROOMToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CHATROOMToolStripMenuItem.Click
        Chat.Show()
    End Sub

    Public Sub ConnecttoTelnetcommandUDP()

        Try
            If TelnetCommandUdpClient Is Nothing Then
                TelnetCommandUdpClient = New UdpClient(CInt(Val(TelnetCommandUDPIPPort)))
            End If
            TelnetCommandUdpClient.BeginReceive(New AsyncCallback(AddressOf TelnetCommandUDPListening), TelnetCommandUdpClient)

        Catch ex As SocketException

            If ex.ErrorCode = 10048 Then
                ' Port is in use by another program
                MsgBox("Receiving UDP Socket " & TelnetCommandUDPIPPort & " is already in use", MsgBoxStyle.Exclamation, "N1MM UDP Socket error")
            Else
                MsgBox("Receiving UDP Socket " & TelnetCommandUDPIPPort & " could not be opened: " & ex.Message, MsgBoxStyle.Exclamation, "N1MM UDP Socket error")

            End If
        End Try

    End Sub

    Public Sub TelnetCommandUDPListening(ByVal state As IAsyncResult)

        Dim callist As String = ""
        Dim hisrst As String = ""
        Dim exchange As String = ""

        Dim received() As Byte = New Byte() {}
        Dim RemoteIpEndPoint As IPEndPoint
        Dim IP As System.Net.IPAddress
        Dim result As String
        IP = Net.IPAddress.Parse(TelnetCommandUDPIpAdress)
        RemoteIpEndPoint = New IPEndPoint(IP, CInt(TelnetCommandUDPIPPort))

        If TelnetCommandUdpClient Is Nothing Then Exit Sub
        If TelnetCommandUdpClient.Client Is Nothing Then Exit Sub

        Try
            received = TelnetCommandUdpClient.EndReceive(state, RemoteIpEndPoint)
        Catch ex As ObjectDisposedException
            Exit Sub
        End Try

        result = Encoding.ASCII.GetString(received)

        ImportCommandUDPInvoke(result)

        TelnetCommandUdpClient.BeginReceive(New AsyncCallback(AddressOf TelnetCommandUDPListening), TelnetCommandUdpClient)

    End Sub

    Public Sub ImportCommandUDPInvoke(aStr As String)
        Dim d As New ImportN1MMUDPStringDelegate(AddressOf ImportTelnetCommandUDPString)
        Me.BeginInvoke(d, aStr)
    End Sub

    Public Sub ImportTelnetCommandUDPString(aStrIn As String)

        Try
            Dim Mode As String
            Dim TempFreq As String

            Dim Astr() As String

            Astr = Split(aStrIn, "~")

            Mode = Astr(0)
            TXTMODE.Text = Mode
            ActiveMode = Mode
            TempFreq = Astr(1)

            AdjustFrequencyOutputText(TXTFreqID, TempFreq)

            ProcessFrequency(CStr(Convert.ToDouble(Val(TempFreq))), Astr(3))

            sSleep(1000)

            txtOPCALL.Text = Astr(2)
        Catch ex As Exception
            DebugLog("ImportTelnetCommandUDPString Error=>", ex.ToString)
        End Try

    End Sub

    Public Sub CloseTelnetCommandUDP()
        If TelnetCommandUdpClient IsNot Nothing Then
            TelnetCommandUdpClient.Close()
            TelnetCommandUdpClient = Nothing
        End If
    End Sub

    Private Sub mnuClublog_Click(sender As Object, e As EventArgs) Handles mnuClublog.Click
        ClubLog.Show()
    End Sub

    Private Sub ResetYourToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ResetYourToolStripMenuItem.Click

        Dim Resposta As DialogResult

        Resposta = MsgBox("ATTENTION !! YOU ARE ABOUT TO DELETE THE SETTING.INI FILE IF YOU DELETE THIS FILE YOU WILL HAVE TO RUN YOUR CONFIGURATION AGAIN.---" _
                          & "ATTENZIONE !! STAI PER ELIMINARE IL FILE SETTING.INI SE ELIMINI QUESTO FILE DOVRAI ESEGUIRE NUOVAMENTE LA TUA CONFIGURAZIONE.",
                          MsgBoxStyle.YesNo + MsgBoxStyle.Critical,
                          "DELETE FILE SETTING.INI")

        If Resposta = DialogResult.Yes Then
            If My.Computer.FileSystem.FileExists(iniFileName) Then My.Computer.FileSystem.DeleteFile(iniFileName)
        Else

        End If

    End Sub

End Class
