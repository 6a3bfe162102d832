' Part of the main form that runs a telnet session to a DX cluster. It connects to and disconnects
' from the configured host, sends typed text, announcements and per-button macros, and closes the
' link when the form shuts. The shared flag TelnetJALNERELConnected gates every send. Connect's
' result sets it, and only a successful Disconnect clears it. TelnetJALNEREL returns TelnetOSH, so
' every connect, send and disconnect here uses that one client. Small string helpers split text on
' delimiters and return an empty string when something goes wrong.
Partial Friend Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents JalnerelTimerCheck As System.Windows.Forms.Timer
    Friend WithEvents TelnetJALNERELCluster As System.Windows.Forms.TabPage
    Friend WithEvents JalnerelRadioModeRTTY As System.Windows.Forms.ComboBox
    Friend WithEvents JALNERELAudioFreqCW As System.Windows.Forms.TextBox
    Public WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip

    ''' <summary>
    ''' Returns the trimmed text up to and including its last delimiter. For example, "abc def ghi"
    ''' gives "abc def ". If no delimiter is found, the result is "".
    ''' </summary>
    Public Function AllButLastToken(aString As String, Optional delimiter As String = " ") As String

        Try

            Dim MyToken, LString, d As String
            Dim I, L As Integer

            ' A Nothing delimiter falls back to a single space.
            If IsNothing(delimiter) Then
                d = " "
            Else
                d = delimiter
            End If

            LString = Trim(aString)


            'Get the total number of Characters in aString
            L = Len(LString)

            MyToken = ""
            'work from the end of the string back to the beginning,
            'looking for the first occurance of a valid delimiter
            '(a space by default)
            For I = L To 2 Step -1
                ' The scan stops at position 2, so a delimiter in the first character is never
                ' matched. An empty string gives L = 0, the loop never runs, and the result is "".
                If Mid(LString, I, 1) = d Then
                    MyToken = Mid(LString, 1, I)
                    '(extract all the characters up to and including
                    'the last valid delimiter)
                    Exit For
                End If
            Next

            'return that token
            AllButLastToken = MyToken

        Catch ex As Exception
            AllButLastToken = ""
            DebugLog("TelnetForm1 -AllButLastToken - Error processing !", ex.Message & vbCrLf & ex.StackTrace)
        End Try

    End Function

    ''' <summary>
    ''' Right-click edits the button's macro and any other button sends it. The Tag holds the
    ''' 1-based button number, so n - 1 indexes BtnMacros; a non-numeric Tag throws and is logged.
    ''' </summary>
    Private Sub Btn1_MouseDown1(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Btn1.MouseDown, Btn2.MouseDown, Btn3.MouseDown, Btn4.MouseDown, Btn5.MouseDown, Btn6.MouseDown, Btn7.MouseDown, Btn8.MouseDown, Btn9.MouseDown, Btn10.MouseDown

        Try

            Dim r As String
            Dim n As Integer
            n = CInt(CStr(CType(sender, Button).Tag))
            If e.Button = Windows.Forms.MouseButtons.Right Then
                r = InputBox("This macro will be used to send data and settings to the connected cluster. A return character will be appended to this text string." & vbCrLf & vbCrLf & "Please enter your macro:", "Macro Editor", BtnMacros(n - 1))
                ' InputBox returns "" on Cancel as well as on blank input, so either leaves the
                ' stored macro unchanged.
                If Not r = "" Then
                    SaveSettings2("Button" & n, r, False)
                    ' Reloading here makes BtnMacros pick up the value just saved before the next
                    ' click uses it.
                    LoadButtonMacros()
                End If
            Else
                r = BtnMacros(n - 1)
                ' When not connected, a left-click does nothing.
                If TelnetJALNERELConnected Then
                    TelnetJALNEREL.Send(r)
                End If
            End If

        Catch ex As Exception
            DebugLog("TelnetForm1 -Btn1_MouseDown - Error !", ex.Message & vbCrLf & ex.StackTrace)
        End Try

    End Sub

    ' One client serves both names: TelnetOSH holds the receive handler.
    Private ReadOnly Property TelnetJALNEREL As TCPClient1
        Get
            Return TelnetOSH
        End Get
    End Property


    Private Sub ClearGridToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ClearGridToolStripMenuItem.Click

        SpotsGrid.Rows.Clear()

    End Sub

    Private Sub cmdClusterConnect_Click(sender As Object, e As EventArgs) Handles cmdClusterConnect.Click
        Dim r As Boolean


        Try

            ' The button caption doubles as the connection state: "Connect" means no session is
            ' open.
            If cmdClusterConnect.Text = "Connect" Then


                With TelnetJALNEREL
                    ' The client's port and address are reset first, so they stay at these values
                    ' when no host is configured.
                    .Port = Nothing
                    .IpAddr = "0"
                End With

                hostport = HostDefaultPort
                hostid = HostAddress

                ' With no host address, the user is told to pick one and no connection is
                ' attempted.
                If Not hostid = "" Then
                    rtfRecievedData.Text = ""
                    status.Text = "Connecting to " & HostName & " on port " & hostport
                    With TelnetJALNEREL
                        .Port = hostport
                        .IpAddr = hostid
                    End With

                    ' Connect's Boolean result drives both the caption and the shared flag.
                    TelnetJALNERELConnected = TelnetJALNEREL.Connect()

                    If TelnetJALNERELConnected Then
                        cmdClusterConnect.Text = "Disconnect"
                        status.Text = "Connected to " & HostName
                    Else
                        cmdClusterConnect.Text = "Connect"
                        status.Text = "Disconnected from " & HostName
                        TelnetJALNERELConnected = False
                    End If
                Else
                    MsgBox("You need to select a cluster to use on the setup page.", vbCritical, "No Cluster Selected!")
                End If
            Else
                If TelnetJALNERELConnected Then
                    ' The goodbye line goes out only over an open session. The 500 pause that
                    ' follows comes before the socket is closed.
                    TelnetJALNEREL.Send("Bye" & vbCrLf)
                End If

                sapiSleep(500)

                r = TelnetJALNEREL.Disconnect()

                ' If Disconnect returns False, the caption and flag still show connected, so the
                ' next click takes this branch again.
                If r = True Then
                    cmdClusterConnect.Text = "Connect"
                    status.Text = "Disconnected from " & HostName
                    TelnetJALNERELConnected = False
                End If
            End If


        Catch ex As Exception
            DebugLog("TelnetForm1 -cmdClusterConnect_Click - Error !", ex.Message & vbCrLf & ex.StackTrace)
        End Try

    End Sub

    Private Sub cmdSendData_Click(sender As Object, e As EventArgs) Handles cmdSendData.Click

        ' The text box is cleared only after a send, so typed text survives while disconnected.
        If TelnetJALNERELConnected Then
            TelnetJALNEREL.Send(txtSendData.Text)
            txtSendData.Text = ""
        End If

    End Sub


    ''' <summary>
    ''' Takes the text after the first StartTag and cuts it at the first EndTag that follows. For
    ''' example, Extract("x &lt;b&gt; y", "&lt;", "&gt;") gives "b". If StartTag is absent, Split
    ''' yields one element, VO(1) raises an error, and L0 returns "".
    ''' </summary>
    Public Function Extract(ByVal TextIN As String, Optional ByVal StartTag As String = " ", Optional ByVal EndTag As String = " ", Optional ByVal CheckCase As Boolean = False) As String
        ' EndTag = " " If omitted or not defined will use a space for end
        On Error GoTo L0
        Extract = ""
        Dim VO As Object
        VO = Split(TextIN, StartTag)
        If IsArray(VO) Then
            Extract = VO(1)
            VO = Split(Extract, EndTag)
            If IsArray(VO) Then
                Extract = VO(0)
            Else
                Extract = ""
            End If
        Else
            Extract = ""
        End If
        Exit Function
L0:
        Extract = ""
    End Function

    Private Sub FilterSetupToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FilterSetupToolStripMenuItem.Click
        Form3.ShowDialog()
    End Sub

    ''' <summary>
    ''' Returns the text before the first delimiter, or the whole string if there is none. With the
    ''' default space, the input is trimmed first, so "  ab cd" gives "ab" rather than "".
    ''' </summary>
    Public Function FirstToken(aString As String, Optional delimiter As String = " ") As String


        Try

            Dim I, L As Long
            Dim SC As String

            'set the temp string that will be manipulated within this function
            SC = aString

            If delimiter = " " Then
                SC = Trim(aString)
            End If

            'Get the total number of Characters in aString
            L = Len(SC)

            'Extract the first token from aString and load it into temp string SC

            For I = 1 To L
                'look at each character in aString, one at a time until the delimiter is found
                If Mid(SC, I, 1) = delimiter Then
                    ' I - 1 leaves the delimiter out, so a delimiter in the first position gives
                    ' "".
                    SC = Mid$(SC, 1, I - 1)
                    Exit For
                End If
            Next


            'Trip temp string of leading and trailing single spaces
            If delimiter = " " Then
                FirstToken = Trim(SC)
            Else
                FirstToken = SC
            End If

        Catch ex As Exception
            FirstToken = ""
            DebugLog("TelnetForm1 -FirstToken - Error !", ex.Message & vbCrLf & ex.StackTrace)
        End Try


    End Function

    ''' <summary>
    ''' Puts back the tabs that the setup menu removed. Spots must go in at index 1 before the
    ''' cluster tab can be inserted at index 2. A live connection overrides the saved tab selection.
    ''' </summary>
    Private Sub JalnerelSetupSave_Click(sender As Object, e As EventArgs)

        TabControl1.TabPages.Insert(1, Spots)
        TabControl1.TabPages.Insert(2, TelnetJALNERELCluster)

        Loading = False

        TabControl1.SelectedIndex = TabPageCurrentIndex

        If TelnetJALNERELConnected Then TabControl1.SelectedTab = TelnetJALNERELCluster

    End Sub

    ''' <summary>
    ''' Hides the spots and cluster tabs and sets Loading while setup is shown. The save handler
    ''' above reverses both.
    ''' </summary>
    Private Sub JalnerelSetupToolStripMenuItem_Click(sender As Object, e As EventArgs)

        Loading = True

        TabControl1.TabPages.Remove(TelnetJALNERELCluster)
        TabControl1.TabPages.Remove(Spots)
    End Sub

    Private Sub Form1_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Dim b As Boolean

        SaveWindowPosition()

        ' The client is disconnected only when it reports itself open. The window position is
        ' saved either way.
        If TelnetJALNEREL.IsOpen Then
            b = TelnetJALNEREL.Disconnect()
        End If

    End Sub

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim s As String
        Dim ss As String

        Try

            ' Loading stays True until every step has run. If a step throws, the catch logs it and
            ' Loading is left True.
            Loading = True
            Initialize()
            SetFontAndColors()


            ss = GetSettings2("DefaultHost", "")
            ' With no default host saved, the cluster setup window opens. Otherwise the cluster
            ' tab is selected when not yet connected.
            If ss = "" Then
                ClusterSetup.Show()
            Else
                If TelnetJALNERELConnected = False Then
                    TabControl1.SelectedTab = TelnetJALNERELCluster
                End If
            End If

            ' The RTTY radio mode defaults to "USB" when nothing has been saved.
            s = GetSettings2("JalnerelRadioModeRTTY", "USB")
            JalnerelRadioModeRTTY.Text = s

            JalnerelTimerCheck.Enabled = True

            status.Text = "DX Cluster for NewLog by CALNELIO v" & Str(My.Application.Info.Version.Major) & "." & Trim(Str(My.Application.Info.Version.Minor)) & "." & Trim(Str(My.Application.Info.Version.Build))
            RestoreWindowPosition()
            Me.WindowState = FormWindowState.Normal
            Me.Visible = True

            ' These WinForms styles make the form paint itself in one double-buffered pass, which
            ' reduces flicker.
            Me.SetStyle(ControlStyles.UserPaint, True)
            Me.SetStyle(ControlStyles.AllPaintingInWmPaint, True)
            Me.SetStyle(ControlStyles.OptimizedDoubleBuffer, True)
            Me.UpdateStyles()

            Loading = False

        Catch ex As Exception
            DebugLog("TelnetForm1 -Form_Load - Error !", ex.Message & vbCrLf & ex.StackTrace)
        End Try

        ' Started outside the Try, so this timer runs even if setup above threw.
        TimerWWv.Start()

    End Sub

    Private Sub FullToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FullToolStripMenuItem.Click
        Dim s As String
        s = InputBox("Enter you announcement:", "Full Network Announcement")
        ' The "announce/full " prefix is added here. An empty or cancelled entry, or a closed
        ' session, sends nothing.
        If TelnetJALNERELConnected AndAlso Not s = "" Then
            TelnetJALNEREL.Send("announce/full " & s)
        End If
    End Sub
End Class
