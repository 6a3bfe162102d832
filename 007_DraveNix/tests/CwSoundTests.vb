Imports System.Reflection
Imports System.Windows.Forms
Imports DraveNix

' The CW window, its macros and the sound setup, through the program's own classes.
' The CW sender's queue is the DXSOFTEX stand-in's, in a folder of this test.
<Collection("WinForms")>
Public Class CwSoundTests

    Private Const Flags As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public

    Private Shared Function Field(Of T)(o As Object, name As String) As T
        Return CType(o.GetType().GetField(name, Flags).GetValue(o), T)
    End Function

    Private Shared Function CallPrivate(o As Object, name As String, ParamArray args As Object()) As Object
        Return o.GetType().GetMethod(name, Flags).Invoke(o, args)
    End Function

    ''' <summary>What the program queued for the CW sender since the last call.</summary>
    Private Shared Function Queued() As String
        Dim s As New Text.StringBuilder
        Do
            Dim c = CW.ModuleCW.DxsoftGetSymFromTxBuffer()
            If c < 0 Then Return s.ToString
            s.Append(ChrW(c))
        Loop
    End Function

    Private Shared Function NewCwWindow(keying As String) As ComPortCWw
        ' The CW window pumps messages while it sends; windows other tests left open (with their
        ' timers) must not run inside these tests.
        For Each other In Application.OpenForms.Cast(Of Form).ToList
            other.Dispose()
        Next
        Environment.SetEnvironmentVariable("WIN32STUB_DIR", MainWindowFixture.NewWorkDir())
        Dim f As New ComPortCWw
        f.GetType().GetField("CWInterface", Flags).SetValue(f, keying)
        Return f
    End Function

    <Fact>
    Public Sub MacroTags_AreExpandedFromStationAndLog()
        Dim f = NewCwWindow("CWType")
        Module1.MMVARIMyCall = "IZ4TST"
        Module1.MMVARIMyName = "ALAN"
        Dim log = DraveNix.My.Forms.NewLogSQLite
        Dim macros = Field(Of String())(f, "BtnMacroStringcw")
        macros(1) = "<CALL> DE <MYCALL> <RST> <RST> NAME <MYNAME><CR>"
        Assert.Equal(log.txtOPCALL.Text & " DE IZ4TST " & log.TXTRSTSENT.Text & " " & log.TXTRSTSENT.Text & " NAME ALAN" & vbCrLf, CallPrivate(f, "CompileMacro", 1))
        Dim file = IO.Path.Combine(MainWindowFixture.NewWorkDir(), "cq.txt")
        IO.File.WriteAllText(file, "CQ CQ TEST")
        macros(2) = "<FILE>" & file & ">"
        Assert.Equal("CQ CQ TEST" & vbCr, CallPrivate(f, "CompileMacro", 2))
        macros(3) = ""
        Assert.Equal("", CallPrivate(f, "CompileMacro", 3))
        f.Dispose()
    End Sub

    <Fact>
    Public Sub MacroButton_QueuesTheMacroForTheCwSenderAndWaitsForTxOff()
        Dim f = NewCwWindow("CWType")
        Module1.MMVARIMyCall = "IZ4TST"
        Field(Of String())(f, "BtnMacroStringcw")(4) = "CQ DE <MYCALL>"
        ' The CW sender answers TX_OFF when it has sent the closing "}".
        Dim t As New Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               t.Stop()
                               CW.ModuleCW.Sending = False
                           End Sub
        t.Start()
        f.SendButton(4)
        Assert.Equal("~[csnt] ~[tx]CQ DE IZ4TST}~[cl] ~[csnt]", Queued())
        Field(Of String())(f, "BtnMacroStringcw")(5) = "Not Set"
        f.SendButton(5)
        Assert.Equal("", Queued())
        f.Dispose()
    End Sub

    <Fact>
    Public Sub TypedText_Enter_And_Esc_GoToTheCwSenderOnlyWhileSending()
        Dim f = NewCwWindow("CWType")
        CW.ModuleCW.Sending = False
        CallPrivate(f, "TXWindow_KeyPress", f.TXWindow, New KeyPressEventArgs("A"c))
        Assert.Equal("", Queued())
        CW.ModuleCW.Sending = True
        CallPrivate(f, "TXWindow_KeyPress", f.TXWindow, New KeyPressEventArgs("A"c))
        CallPrivate(f, "TXWindow_KeyPress", f.TXWindow, New KeyPressEventArgs(ChrW(13)))
        CallPrivate(f, "TXWindow_KeyPress", f.TXWindow, New KeyPressEventArgs(ChrW(27)))
        Assert.Equal("A~[rx]~[ab]", Queued())
        CW.ModuleCW.Sending = False
        f.TXWindow.Text = ""
        f.btnSendCW_Click_1(f.btnSendCW, EventArgs.Empty) ' nothing to send: back to receive
        Assert.Equal("~[rx]", Queued())
        f.Dispose()
    End Sub

    <Fact>
    Public Sub RightClickOnMacroButton_EditsItInMacroCwAndReloads()
        Module1.iniFileName = IO.Path.Combine(MainWindowFixture.NewWorkDir(), "Settings.ini")
        CW.ModuleCW.inifilename = Module1.iniFileName
        Dim f = NewCwWindow("CWType")
        f.Initialize()
        f.LoadButtonMacros()
        ' The user edits the macro in the MacroCW dialog and saves it.
        Dim t As New Timer With {.Interval = 300}
        AddHandler t.Tick, Sub()
                               t.Stop()
                               Dim m = DraveNix.My.Forms.MacroCW
                               Assert.Equal("Not Set", m.TextBoxMacroText.Text)
                               Assert.Equal("Button3", m.TextBoxMacroID.Text)
                               m.TextBoxMacroID.Text = "CQ"
                               m.TextBoxMacroText.Text = "CQ DE <MYCALL>" & vbCrLf
                               m.Button2.PerformClick()
                           End Sub
        t.Start()
        CallPrivate(f, "btnMacro1CW_MouseUp", f.BtnMacro3CW, New MouseEventArgs(MouseButtons.Right, 1, 1, 1, 0))
        Assert.Equal("CQ DE <MYCALL>", Field(Of String())(f, "BtnMacroStringcw")(3))
        Assert.Equal("F3 CQ", f.BtnMacro3CW.Text)
        Assert.Equal("CQ DE <MYCALL>", CW.ModuleCW.GetSettings("CWBtnMacroString3", ""))
        f.Dispose()
    End Sub

    <Fact>
    Public Sub MacroButtonWindow_SendsThroughTheCwWindow()
        NewCwWindow("CWType").Dispose()
        Module1.iniFileName = IO.Path.Combine(MainWindowFixture.NewWorkDir(), "Settings.ini")
        CW.ModuleCW.inifilename = Module1.iniFileName
        CW.ModuleCW.SaveSettings("BtnMacroString2", "TU 73")
        Dim cwWindow = DraveNix.My.Forms.ComPortCWw
        cwWindow.GetType().GetField("CWInterface", Flags).SetValue(cwWindow, "CWType")
        Dim buttons = DraveNix.My.Forms.BtnCwJALNEREL
        buttons.LoadButtonMacros()
        CallPrivate(buttons, "Btn_MouseDown", buttons.Btn2, New MouseEventArgs(MouseButtons.Left, 1, 1, 1, 0))
        Assert.Equal("~[csnt] ~[tx]TU 73 ", Queued())
        CallPrivate(buttons, "Btn_MouseDown", buttons.Btn3, New MouseEventArgs(MouseButtons.Left, 1, 1, 1, 0))
        Assert.Equal("", Queued())
        buttons.Dispose()
        cwWindow.Dispose()
    End Sub

    ''' <summary>Sends one message of the CW programs to the window's WndProc.</summary>
    Private Shared Sub Notify(f As ComPortCWw, wParam As Integer, lParam As Integer)
        Dim m = Message.Create(f.Handle, CW.ModuleCW.cwGmsg, New IntPtr(wParam), New IntPtr(lParam))
        CallPrivate(f, "WndProc", m)
    End Sub

    <Fact>
    Public Sub Notifications_SetSendingAndLogTheFieldByItsCode()
        Dim f = NewCwWindow("CWType")
        CW.ModuleCW.cwGmsg = &HC0F0
        Notify(f, 111, 0)
        Assert.True(CW.ModuleCW.Sending)
        Notify(f, 110, 0)
        Assert.False(CW.ModuleCW.Sending)
        Clipboard.SetText("K1ABC")
        Notify(f, 5, 4)
        Notify(f, 5, 128)
        Notify(f, 5, 1048576)
        Notify(f, 5, 77)
        Dim log = f.txtMessages.Text
        Assert.Contains("TX_ON message", log)
        Assert.Contains("CALL message.  wParam is: 5  lParam is: 4 ... K1ABC", log)
        Assert.Contains("NAME message", log)
        Assert.Contains("NUMBER message", log)
        Assert.Contains("Undefined message.  wParam is: 5  lParam is: 77", log)
        f.Dispose()
    End Sub

    <Fact>
    Public Sub ClickedWord_FillsCallOrZoneOfTheLog()
        Dim f = NewCwWindow("CWType")
        MainWindowFixture.UseDatabase(MainWindowFixture.NewWorkDir())
        Dim log = DraveNix.My.Forms.NewLogSQLite
        For Each word In {"k1abc", "14", "599X"}
            f.GetType().GetField("Txt", Flags).SetValue(f, word)
            CallPrivate(f, "RXWindow_MouseUp", f.RXWindow, New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
        Next
        Assert.Equal("K1ABC", log.txtOPCALL.Text)
        Assert.Equal("14", log.TXTCQZONE.Text)
        f.Dispose()
    End Sub

    <Fact>
    Public Sub PointerOnTheFirstCharacterOfALine_ShowsItsWord()
        Dim f = NewCwWindow("CWType")
        ContestDigitalFixture.Answer("OK")             ' Load asks for the CW decoder's path
        f.Show()
        f.RXWindow.Text = "K1ABC DE IZ4TST" & vbLf & "DL1XYZ K"
        For Each at In {0, 16}
            Dim p = f.RXWindow.GetPositionFromCharIndex(at)
            CallPrivate(f, "RXWindow_MouseMove", f.RXWindow, New MouseEventArgs(MouseButtons.None, 0, p.X + 1, p.Y + 1, 0))
            Assert.Equal(If(at = 0, "K1ABC", "DL1XYZ"), f.ToolTip1.GetToolTip(f.RXWindow))
        Next
        f.Dispose()
    End Sub

    <Fact>
    Public Sub SoundDevices_ListWhatTheSoundSystemReports()
        Dim s As New soundAPI
        Assert.Single(s.DeviceListIn)
        Assert.Single(s.DeviceListOut)
    End Sub

    <Fact>
    Public Sub SoundSetup_SavesStationInfoAndDefaults()
        Dim dir = MainWindowFixture.NewWorkDir()
        Module1.iniFileName = IO.Path.Combine(dir, "Settings.ini")
        CW.ModuleCW.inifilename = Module1.iniFileName
        Dim f As New frmSound
        f.Show()
        f.txtMyCall.Text = "IZ4TST"
        f.txtMyGrid.Text = "JN54"
        f.DefaultColors.PerformClick()
        f.Close()
        Assert.Equal("IZ4TST", Module1.GetSettings("MMVARIMyCall", ""))
        Assert.Equal("JN54", Module1.GetSettings("MMVARIMyGrid", ""))
        ' The default level marks are read back under the key they are saved with.
        Assert.Equal("A10A60A134A192A220A240", Module1.GetSettings("MMVARIWaterfallWaterLevelSettings", ""))
        Assert.Equal("65535", Module1.GetSettings("MMVARIWaterfallColor6", ""))
    End Sub

End Class
