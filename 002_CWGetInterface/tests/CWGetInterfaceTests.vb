Imports System.Reflection
Imports System.Runtime.InteropServices
Imports System.Windows.Forms

''' <summary>
''' Drives Form1 as the program does, under xvfb. The CW programs' side of the exchange is the
''' DXSOFTEX/user32 stand-in (stubs/win32), in a fresh shared folder for each test.
''' </summary>
Public Class CWGetInterfaceTests
    Implements IDisposable

    <DllImport("libwin32stub.so")>
    Private Shared Function Win32StubJoin(ByVal hWnd As IntPtr) As Integer
    End Function
    <DllImport("libwin32stub.so", EntryPoint:="_DxsoftPutSymToRxBuffer", CharSet:=CharSet.Ansi)>
    Private Shared Function PutRx(ByVal channel As Integer, ByVal c As Char) As Integer
    End Function

    Private ReadOnly dir As String = Path.Combine(Path.GetTempPath(), "cwg" & Guid.NewGuid().ToString("N"))
    Private ReadOnly answers As New Queue(Of String)
    Private WithEvents DialogTimer As New Timer With {.Interval = 100}
    Private ReadOnly form As New Form1

    Public Sub New()
        Directory.CreateDirectory(dir)
        Environment.SetEnvironmentVariable("WIN32STUB_DIR", dir)
        inifilename = Path.Combine(dir, "Settings.ini")
        Sending = False
        DialogTimer.Start()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        DialogTimer.Stop()
        form.Dispose()
        For Each f In Application.OpenForms.Cast(Of Form)().ToList()
            f.Close()
        Next
    End Sub

    Private Sub Ini(ParamArray lines As String())
        File.WriteAllLines(inifilename, {"[Settings]"}.Concat(lines))
    End Sub

    ''' <summary>Answers the next modal dialog (MsgBox, InputBox, file dialog) with text, then OK/Open.</summary>
    Private Sub DialogTimer_Tick(sender As Object, e As EventArgs) Handles DialogTimer.Tick
        Dim dialog = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(f) f.Modal)
        If dialog Is Nothing Then Return
        If answers.Count = 0 Then
            dialog.Close()   ' an unexpected dialog fails the test instead of hanging it
            Return
        End If
        Dim answer = answers.Dequeue()
        Dim all = Descendants(dialog).ToList()
        Dim box = all.FirstOrDefault(Function(c) TypeOf c Is TextBoxBase OrElse
                                         (TypeOf c Is ComboBox AndAlso CType(c, ComboBox).DropDownStyle = ComboBoxStyle.DropDown))
        If box IsNot Nothing AndAlso answer <> "" Then box.Text = answer
        Dim ok = all.OfType(Of Button)().FirstOrDefault(Function(b) {"OK", "Open"}.Contains(b.Text.Replace("&", "")))
        If ok IsNot Nothing Then ok.PerformClick() Else dialog.DialogResult = DialogResult.OK
    End Sub

    Private Shared Function Descendants(c As Control) As IEnumerable(Of Control)
        Return c.Controls.Cast(Of Control)().SelectMany(Function(k) {k}.Concat(Descendants(k)))
    End Function

    Private Shared Sub MouseDown(b As Button, button As MouseButtons)
        GetType(Control).GetMethod("OnMouseDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(b, {New MouseEventArgs(button, 1, 5, 5, 0)})
    End Sub

    Private Sub Deliver(wParam As Integer, lParam As Integer)
        Dim m = Message.Create(IntPtr.Zero, cwGmsg, New IntPtr(wParam), New IntPtr(lParam))
        GetType(Form1).GetMethod("WndProc", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(form, {m})
    End Sub

    Private Sub Tick()
        GetType(Form1).GetMethod("CWGetTimer_Tick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(form, {Nothing, EventArgs.Empty})
    End Sub

    Private Shared Function ReadTx() As String
        Dim s = "", c As Integer = DxsoftGetSymFromTxBuffer()
        While c <> -1
            s &= ChrW(c)
            c = DxsoftGetSymFromTxBuffer()
        End While
        Return s
    End Function

    Private Sub Pump(until As Func(Of Boolean))
        Dim deadline = DateTime.Now.AddSeconds(5)
        While Not until() AndAlso DateTime.Now < deadline
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While
    End Sub

    <Fact>
    Public Sub StartRunsBothProgramsAndLoadsMacrosWithDefaults()
        Ini("CWGetPath=/bin/true", "CWTypePath=/bin/true", "BtnMacroString1=CQ TEST", "BtnMacroCaption1=CQ")
        form.Show()
        Assert.NotEqual(0, cwGmsg)
        Assert.NotEqual(0, SendMsgToCwget)
        Assert.True(form.CWGetTimer.Enabled)
        Assert.Equal("CQ", form.Btn1.Text)
        Assert.Equal("CQ TEST", form.ToolTip1.GetToolTip(form.Btn1))
        Assert.Equal("Button2", form.Btn2.Text)
        Assert.Equal("Not Set", form.ToolTip1.GetToolTip(form.Btn2))
    End Sub

    <Fact>
    Public Sub EmptyCWGetPathShowsTheMessageAndStartsNothing()
        Ini()
        answers.Enqueue("")
        form.Show()
        Assert.Empty(answers)
        Assert.False(form.CWGetTimer.Enabled)
        Assert.Equal("Button1", form.Btn1.Text)
    End Sub

    <Fact>
    Public Sub TimerShowsOneDecodedCharacterPerTick()
        Win32StubJoin(New IntPtr(1))   ' this process stands in for a running CW decoder
        PutRx(1, "C"c)
        PutRx(1, "Q"c)
        Tick()
        Assert.Equal("C", form.txtText.Text)
        Tick()
        Tick()
        Assert.Equal("CQ", form.txtText.Text)
    End Sub

    <Fact>
    Public Sub TimerClosesTheFormWhenTheDecoderIsGone()
        Ini()
        answers.Enqueue("")
        form.Show()
        Tick()
        Assert.False(form.Visible)
    End Sub

    <Theory>
    <InlineData(110, 0, "TX_OFF message")>
    <InlineData(111, 0, "TX_ON message")>
    <InlineData(100, 0, "PAUSE_OFF message")>
    <InlineData(101, 0, "PAUSE_ON message")>
    <InlineData(0, 0, "SAVE message")>
    <InlineData(0, 12, "CALL message")>
    <InlineData(0, 4, "CALL message")>
    <InlineData(0, 128, "NAME message")>
    <InlineData(0, 1048576, "NUMBER message")>
    <InlineData(0, 64, "RST message")>
    <InlineData(0, 256, "QTH message")>
    <InlineData(0, 4096, "STATE message")>
    <InlineData(0, 2048, "GRID message")>
    <InlineData(0, 8192, "IOTA message")>
    <InlineData(0, 512, "QSLVia message")>
    <InlineData(0, 1024, "NOTES message")>
    <InlineData(0, 8, "MODE message")>
    <InlineData(0, 129, "N message")>
    <InlineData(0, 164, "CLEAR FIELDS message")>
    <InlineData(0, 999, "Undefined message")>
    Public Sub MessagesAreLoggedByTheirCode(wParam As Integer, lParam As Integer, logged As String)
        cwGmsg = &HC123
        Clipboard.SetText("DL1ABC")
        Sending = wParam = 110
        Deliver(wParam, lParam)
        Assert.StartsWith(logged, form.txtMessages.Text.Trim())
        If lParam <> 0 AndAlso lParam <> 999 Then Assert.EndsWith("... DL1ABC", form.txtMessages.Text.Trim())
        Assert.Equal(wParam = 111, Sending)
    End Sub

    ''' <summary>A CW program's window that records the lParam of each echo it gets.</summary>
    Private Class EchoReceiver
        Inherits Form
        Public ReadOnly LParams As New List(Of Long)
        Protected Overrides Sub WndProc(ByRef m As Message)
            If m.Msg = SendMsgToCwget Then LParams.Add(m.LParam.ToInt64())
            MyBase.WndProc(m)
        End Sub
    End Class

    <Fact>
    Public Sub EachMessageIsEchoedToCWGetWithLParamOne()
        cwGmsg = &HC123
        SendMsgToCwget = &HC124
        Dim cwGet As New EchoReceiver
        cwGet.Show()
        Win32StubJoin(cwGet.Handle)
        Deliver(111, 0)
        Pump(Function() cwGet.LParams.Count > 0)
        Assert.Equal({1L}, cwGet.LParams)
        cwGet.Dispose()
    End Sub

    <Fact>
    Public Sub LeftClickSendsTheMacroAndWaitsForTxOff()
        Ini("BtnMacroString1=CQ")
        form.LoadButtonMacros()
        cwGmsg = &HC123
        Dim queuedBeforeTxOff As String = Nothing
        Dim sender As New Timer With {.Interval = 300}
        AddHandler sender.Tick, Sub()
                                    sender.Stop()
                                    queuedBeforeTxOff = ReadTx()
                                    Deliver(110, 0)
                                End Sub
        sender.Start()
        MouseDown(form.Btn1, MouseButtons.Left)
        Assert.Equal("~[csnt] ~[tx]CQ}", queuedBeforeTxOff)
        Assert.Equal("~[cl] ~[csnt]", ReadTx())
    End Sub

    <Fact>
    Public Sub NotSetMacroSendsNothing()
        Ini()
        form.LoadButtonMacros()
        Clipboard.SetText("old")
        MouseDown(form.Btn3, MouseButtons.Left)
        Assert.Equal("", ReadTx())
        Assert.False(Clipboard.ContainsText())
    End Sub

    <Theory>
    <InlineData("Test", "Test")>
    <InlineData("TOOLONG8", "Button2")>
    Public Sub RightClickEditsTextAndCaptionOfOneToSevenCharacters(caption As String, shown As String)
        Ini()
        form.LoadButtonMacros()
        answers.Enqueue("TEST DE DL1ABC")
        answers.Enqueue(caption)
        MouseDown(form.Btn2, MouseButtons.Right)
        Assert.Equal("TEST DE DL1ABC", GetSettings("BtnMacroString2", ""))
        Assert.Equal(If(caption.Length < 8, caption, ""), GetSettings("BtnMacroCaption2", ""))
        Assert.Equal(shown, form.Btn2.Text)
    End Sub

    <Fact>
    Public Sub SetCwGetShowsTheSettingsFormWhoseBrowseSavesThePath()
        Dim program = Path.Combine(dir, "decoder.exe")
        File.WriteAllText(program, "")
        form.SetCwGetToolStripMenuItem.PerformClick()
        Dim settings = Application.OpenForms.OfType(Of CWGetPath2)().Single()
        answers.Enqueue(program)
        settings.btnBrowse.PerformClick()
        Assert.Equal(program, GetSettings("CWGetPath", ""))
        Assert.Equal(program, settings.txtCWGetPath.Text)
    End Sub

    <Fact>
    Public Sub ClosingAsksTheCWProgramsToClose()
        Ini()
        answers.Enqueue("")
        form.Show()
        Dim cwProgram As New Form With {.Text = "CW program"}
        cwProgram.Show()
        Win32StubJoin(cwProgram.Handle)
        form.Close()
        Pump(Function() cwProgram.IsDisposed)
        Assert.True(cwProgram.IsDisposed)
    End Sub
End Class
