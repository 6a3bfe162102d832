' Drives the sending of keying text through one of two interfaces, picked by the
' "CWKeyingInterface" setting: a serial port ("Winkey") or the external CWType program, reached
' through the Dxsoft DLL calls ("CWType"). On load the form reads its settings, starts CwGet,
' registers window messages and opens the DLL exchange, then either launches CWType or loads the
' serial settings from a text file. The Port, Baudrate, Parity, Format and Stopbit fields are
' shared state: Load_Settings fills them, Update_Setting shows them, and comm_Open applies them
' when Connect is chosen. Send_Text routes TXWindow text to the active interface. For CWType,
' "~[...]" command strings are pushed symbol by symbol into the DLL transmit buffer to switch
' between transmit, receive and abort.
Imports System.IO
Imports System.IO.Ports
Imports System.Data.SqlClient


Partial Public Class ComPortCWw
    Inherits System.Windows.Forms.Form

#Region "Variables"

    'CW Interface property
    Public Property DtrEnable As Boolean

    Public Property RtsEnable As Boolean

    Public Property SelectionColor As System.Drawing.Color

#End Region

#Region "Load Sub"
    'Form Load'
    Private Sub ComPortCWw_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Initialize cached database data
        DbModule.InitializeCachedData()
    End Sub

    'to run the last connected port'
    Private Sub Load_Settings()
        ' Lines are taken by position, blank lines included, so an empty setting never shifts
        ' the fields. At least eight lines are required or lines(7) throws; a missing
        ' file throws too.
        Dim FILE_NAME As String = Application.StartupPath + "\SettingsCWKEYER.txt"
        Dim objReader As New System.IO.StreamReader(FILE_NAME)
        Dim sInput As String = ""
        Dim lines As New ArrayList
        Do
            sInput = objReader.ReadLine()

            If Not sInput Is Nothing Then
                lines.Add(sInput)
            End If
        Loop Until sInput Is Nothing
        objReader.Close()

        ' The first two lines are taken as written. Parity names map to the numeric values of
        ' System.IO.Ports.Parity (None=0 through Space=4). Text that matches no name leaves Parity
        ' unchanged.
        Port = lines(0)
        Baudrate = lines(1)
        'Parity'
        Select Case lines(2)
            Case "None"
                Parity = 0
            Case "Odd"
                Parity = 1
            Case "Even"
                Parity = 2
            Case "Mark"
                Parity = 3
            Case "Space"
                Parity = 4
        End Select
        Format = lines(3)
        Stopbit = lines(4)
        DelayTX = lines(5)
        DelayRX = lines(6)
        RTX = lines(7)
        ' DTR and RTS lines are optional, so an eight-line file still loads. comm_Open enables
        ' each line only when its text is exactly "True".
        If lines.Count > 8 Then LineDTR = lines(8)
        If lines.Count > 9 Then LineRTS = lines(9)
        objReader.Close()
    End Sub

#End Region

#Region "Connect / Save / Update Subroutine"
    ''' <summary>
    ''' Joins the shared fields into one display string. For example, COM3, 1200, parity None (0), 8
    ''' data bits and 1 stop bit give "COM3,1200,0,8,1".
    ''' </summary>
    Private Sub Update_Setting()
        Setting = Port & "," & Baudrate & "," & Parity & "," & Format & "," & Stopbit
        lblSetting.Text = "WinKeyer Setting: " & Setting
    End Sub

#End Region

#Region "Menu"
    'Menu'
    Private Sub LoadSettingsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub SaveSettingsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' The port is closed before the form. FormClosing repeats the same steps, and its IsOpen guard
    ''' makes that second pass do nothing.
    ''' </summary>
    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        If SerialPort1.IsOpen Then
            SerialPort1.DiscardOutBuffer()
            SerialPort1.DiscardInBuffer()
            SerialPort1.Close()
        End If
        Me.Close()
    End Sub


    ''' <summary>
    ''' The Boolean from comm_Open is not used; the menu and combobox state follows
    ''' SerialPort1.IsOpen instead. Both branches refresh the setting label, so a failed open still
    ''' shows the values that were tried.
    ''' </summary>
    Private Sub ConnectToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConnectToolStripMenuItem.Click

        'connect serial port'
        comm_Open()

        If SerialPort1.IsOpen Then
            ConnectToolStripMenuItem.Enabled = False
            DisconnectToolStripMenuItem.Enabled = True
            ' Locks the port comboboxes while connected, so the shared fields cannot change under
            ' an open port.
            Disable_All_Comboboxes()
            TXWindow.Enabled = True
            TXWindow.Focus()

            Setting = Port & "," & Baudrate & "," & Parity & "," & Format & "," & Stopbit
            lblSetting.Text = "WinKeyer Setting: " & Setting
            lblStatus.Text = "   Status: CONNECTED"
        Else
            ConnectToolStripMenuItem.Enabled = True
            DisconnectToolStripMenuItem.Enabled = False
            Enable_All_Comboboxes()
            TXWindow.Enabled = False

            Setting = Port & "," & Baudrate & "," & Parity & "," & Format & "," & Stopbit
            lblSetting.Text = "WinKeyer Setting: " & Setting
            lblStatus.Text = "   Status: Disconnected"
        End If

    End Sub

    Private Sub DisconnectToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DisconnectToolStripMenuItem.Click

        If SerialPort1.IsOpen Then
            SerialPort1.DiscardInBuffer()
            SerialPort1.Close()
            ConnectToolStripMenuItem.Enabled = True
            DisconnectToolStripMenuItem.Enabled = False
            Enable_All_Comboboxes()
            TXWindow.Enabled = False
            lblStatus.Text = "   Status: Disconnected"
        End If

    End Sub

    Private Sub ClearBufferToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearBufferToolStripMenuItem.Click
        RXWindow.Clear()
    End Sub

    Private Sub rtbDisplay_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If RXWindow.Text <> "" Then
            ClearBufferToolStripMenuItem.Enabled = True
        Else
            ClearBufferToolStripMenuItem.Enabled = False
        End If
    End Sub

    Private Sub Enable_All_Comboboxes()
        Dim GrpBox3 As Control
        ' Only direct children of GroupBox18 on ConfigurationsOSH are visited; a combobox nested
        ' in another container inside it is not affected.
        For Each GrpBox3 In ConfigurationsOSH.GroupBox18.Controls
            If TypeOf GrpBox3 Is ComboBox Then
                GrpBox3.Enabled = True
            End If
        Next
    End Sub

    Private Sub Disable_All_Comboboxes()
        Dim GrpBox3 As Control
        For Each GrpBox3 In ConfigurationsOSH.GroupBox18.Controls
            If TypeOf GrpBox3 Is ComboBox Then
                GrpBox3.Enabled = False
            End If
        Next
    End Sub


#End Region

#Region "Comboboxes"


    Private Sub cboPort_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Update_Setting()
    End Sub

    Private Sub cboBaudrate_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Update_Setting()
    End Sub

    Private Sub cboParity_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Update_Setting()
    End Sub

    Private Sub cboFormat_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Update_Setting()
    End Sub

    Private Sub cboStopbit_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Update_Setting()
    End Sub

#End Region

#Region "Send Macros etc"

    ''' <summary>
    ''' This second Load handler sets up the whole form: interface choice, CwGet, CWType or serial
    ''' settings, receive font and window layout.
    ''' </summary>
    Private Sub ComPortconnect_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Exchange As String = ""
        Dim CWTypeFolder As String
        Dim i As Integer
        Dim k As Integer
        Dim Parts() As String
        Dim Fnt As Font

        'CW Interface setting used by Winkey or CWType
        CWInterface = Module1.GetSettings("CWKeyingInterface", "CWType")

        TXWindow.CharacterCasing = CharacterCasing.Upper

        DisconnectToolStripMenuItem.Enabled = False
        ClearBufferToolStripMenuItem.Enabled = False
        TXWindow.Enabled = True

        ' Checking RadioButton1 raises its CheckedChanged handler, which sets TXWindow's starting
        ' length limit to 32767.
        RadioButton1.Checked = True

        TimeGetTime.Start()
        'Initialize serial port used by WinKeyer Setup
        Initialize()
        'LOAD IARU BUTTON MACROS'
        Call LoadButtonMacros()

        'Set up CW Interface
        Dim CwStartInfo As New ProcessStartInfo

        'Initialize CwGet variables
        CWTypeFolder = ModuleCW.GetSettings("CWGetPath", "")
        ' RegisterWindowMessage returns the same message id to every process that registers the
        ' same string, so these ids can be exchanged with the external programs.
        cwGmsg = RegisterWindowMessage("CwType_Message")
        SendMsgToCwget = RegisterWindowMessage("AAL_CW")
        ' Dir returns "" when the path names no existing file. Either case skips CwGet entirely,
        ' leaving CWGetTimer in its designer state.
        If (CWTypeFolder = "") Or (Dir(CWTypeFolder) = "") Then
            MsgBox("Set path to CWGet and then re-run this program", , "Set CWGet path")
        Else
            CwStartInfo.FileName = CWTypeFolder
            Dim MyCwGetProcess = Process.Start(CwStartInfo)
            ' Waits one second so the started process can create its main window; MainWindowHandle
            ' is zero until a window exists.
            sSleep(1000)
            cwGhw = MyCwGetProcess.MainWindowHandle.ToInt32
            ' Try/Finally makes ResetFPCR run even when the DLL initialisation throws.
            Try
                i = DxsoftExchangeInit(1)
            Finally
                ResetFPCR()
            End Try
            If (i = 0) Then
                MsgBox("Error connecting to DLL")
                CWGetTimer.Enabled = False
            Else
                ' Reads 2500 symbols from the receive buffer and keeps none of them, so anything
                ' already buffered is read away before CWGetTimer is enabled.
                For j = 1 To 2500
                    k = DxsoftGetSymFromRxBuffer(1)
                Next
                CWGetTimer.Enabled = True
            End If
        End If

        'Initialize CwType variables'
        Select Case CWInterface
            ' On a DLL failure, Exit Sub skips the font, colour and window-position setup below as
            ' well.
            Case "CWType"
                ' CW Interface
                Dim CWTypePath = ModuleCW.GetSettings("CWTypePath", "")

                If (CWTypePath = "") Or (Dir(CWTypePath) = "") Then
                    MsgBox("Set path to CWType and then re-run this program", , "Set CWType path")
                Else
                    CwStartInfo.FileName = CWTypePath
                    Dim MySSDRProcess = Process.Start(CwStartInfo)
                    sSleep(1000)
                    cwThw = MySSDRProcess.MainWindowHandle.ToInt32
                    Try
                        i = DxsoftExchangeInit(1)
                    Finally
                        ResetFPCR()
                    End Try
                    If (i = 0) Then
                        MsgBox("Error connecting to DLL")
                        Exit Sub
                    End If
                End If
            Case "Winkey"
                'Set up serial Port for Winkey'
                Load_Settings()
                lblStatus.Text = "   Status: Disconnected"
                Update_Setting()
            Case Else
                'CW Interface is not defined
        End Select
        ' The colour is stored as a Win32 integer; the default "0" gives black.
        RXTextcolor = System.Drawing.ColorTranslator.FromWin32(Val(ModuleCW.GetSettings("RXTextcolor", "0")))
        Dim AA As String = ModuleCW.GetSettings("RXTextFont", "Microsoft Sans Serif,12")
        ' The font setting is "name,size". For example, the default splits into "Microsoft Sans
        ' Serif" and "12", and the size string is converted to a number for the Font constructor.
        ' A value without a comma throws on Parts(1).
        Parts = Split(AA, ",")
        Fnt = New Font(Parts(0), Parts(1))
        RXWindow.Font = Fnt

        SaveWindowPosition()
        LoadWaterfallSettings()
        RestoreWindowPosition()

    End Sub

    Private Sub frmMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        If SerialPort1.IsOpen Then
            SerialPort1.DiscardOutBuffer()
            SerialPort1.DiscardInBuffer()
            SerialPort1.Close()
        End If
    End Sub

    Public Sub btnSendCW_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSendCW.Click
        Send_Text()
    End Sub

    Private Sub RadioButton1_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RadioButton1.CheckedChanged
        ' Each radio button sets how many characters TXWindow accepts: 32767 for the first, 3 for
        ' the second and fourth, and 1 for the third.
        TXWindow.MaxLength = 32767
        TXWindow.Focus()
    End Sub

    Private Sub RadioButton2_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RadioButton2.CheckedChanged
        TXWindow.MaxLength = 3
        TXWindow.Focus()
    End Sub

    Private Sub RadioButton3_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RadioButton3.CheckedChanged
        TXWindow.MaxLength = 1
        TXWindow.Focus()
    End Sub

    Private Sub RadioButton4_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RadioButton4.CheckedChanged
        TXWindow.MaxLength = 3
        TXWindow.Focus()
    End Sub

    ''' <summary>
    ''' Returns True only when Open succeeds. The numeric fields are cast straight to the port
    ''' enums; for example, Stopbit "1" becomes StopBits.One.
    ''' </summary>
    Private Function comm_Open() As Boolean
        ''connect serial Port'
        Try
            With SerialPort1
                .PortName = Port
                .BaudRate = CInt(Baudrate)
                .Parity = CInt(Parity)
                .DataBits = CInt(Format)
                .StopBits = CInt(Stopbit)
                ' These only ever set DTR and RTS on; nothing here turns them off again for a
                ' later connection on the same SerialPort1.
                If LineDTR = "True" Then .DtrEnable = True
                If LineRTS = "True" Then .RtsEnable = True
                .Encoding = System.Text.Encoding.UTF8 ' using utf8 encoding'
                ' connect to com port if it is not open
                If .IsOpen Then .Close()
                .Open()

            End With
            Update_Setting()
            Return True
        Catch ex As Exception
            MsgBox(Port & " Port access denied", MsgBoxStyle.Critical, "Error")

            Return False
        End Try
    End Function

    'Sending from winkeyer '
    Private Sub Send_Text()

        Select Case CWInterface
            Case "Winkey"
                Try
                    ' The text is sent with CRLF appended, then echoed in black into RXWindow so
                    ' the sent text appears in the receive log.
                    SerialPort1.Write(TXWindow.Text & vbCrLf)

                    With RXWindow
                        .SelectionColor = System.Drawing.Color.Black
                        .AppendText(TXWindow.Text & vbCrLf)
                        .ScrollToCaret()
                    End With

                    'clear sending window'
                    TXWindow.Text = New String(Linq.Enumerable.ToArray(String.Empty))
                    TXWindow.Focus()

                Catch ex As Exception
                    MsgBox(ex.Message, vbInformation, "Info")
                End Try

            Case "CWType"
                ' With text present, the caret moves to the end, CWTx switches CWType to transmit,
                ' and each character is passed to SendCW as its UTF-16 code. Pressing Send with an
                ' empty box instead calls CWRx, which switches back to receive.
                If Len(TXWindow.Text) > 0 Then
                    TXWindow.SelectionStart = Len(TXWindow.Text)
                    CWTx() ' set TXZone to text area '
                    For i = 1 To Len(TXWindow.Text)
                        SendCW(AscW(Mid$(TXWindow.Text, i, 1)))
                    Next i
                    TXWindow.Focus()
                Else
                    CWRx() 'Change to receive mode'
                    TXWindow.Text = "" ' empty the TXWindow '
                    TXWindow.Focus()
                End If

            Case Else
                'CW interface not defined
        End Select
    End Sub

    ''' <summary>
    ''' Clears the clipboard, then feeds the command string into the DLL transmit buffer one
    ''' character at a time. Sending is set True for the caller to read.
    ''' </summary>
    Private Sub CWTx()
        Dim RetVal As Int32, i As Short
        Dim SendingText As String
        Clipboard.Clear()

        SendingText = "~[csnt] ~[tx]"

        For i = 1 To Len(SendingText)
            RetVal = DxsoftPutSymToTxBuffer(Chr(Asc(Mid$(SendingText, i, 1))))
            Sending = True
        Next i
    End Sub

    ''' <summary>
    ''' For Winkey, abort only clears the text box; nothing is written to the serial port. For
    ''' CWType, the abort command is queued in the DLL buffer the same way CWTx queues its command.
    ''' </summary>
    Public Sub AbortCW()
        Select Case CWInterface
            Case "Winkey"
                TXWindow.Text = ""
            Case "CWType"
                Dim RetVal As Int32, i As Short
                Dim SendingText As String

                SendingText = "~[ab]"
                For i = 1 To Len(SendingText)
                    RetVal = DxsoftPutSymToTxBuffer(Chr(Asc(Mid$(SendingText, i, 1))))
                Next i

                TXWindow.Text = ""
            Case Else
                'CW interface not defined'
        End Select

    End Sub

    ''' <summary>
    ''' Queues the receive command through the DLL buffer, then clears TXWindow. Send_Text calls
    ''' this when Send is pressed with nothing to send.
    ''' </summary>
    Public Sub CWRx()
        Dim RetVal As Int32, i As Short
        Dim SendingText As String

        SendingText = "~[rx]"
        For i = 1 To Len(SendingText)
            RetVal = DxsoftPutSymToTxBuffer(Chr(Asc(Mid$(SendingText, i, 1))))
        Next i
        TXWindow.Text = ""
    End Sub

#End Region

End Class
