' Stand-in for CWType, the outside CW sender program that 002 CWGetInterface and 007 ComPortCWw start
' from their CWTypePath setting. It keys no radio: it takes what the caller queues in the DXSOFTEX
' transmit queue (stubs/win32/dxsoftex.c), one symbol every 50 ms, and appends it to CWTypeStandIn.sent.txt
' beside this program. It answers as the callers expect, with the "CwType_Message" window message sent
' to every form (HWND_BROADCAST, stubs/win32/user32.c): after "~[tx]" TX_ON (wParam 111, lParam 0),
' after the closing "}" (or "~[rx]", "~[ab]" while sending) TX_OFF (wParam 110, lParam 0).
' Field messages: each line "FIELD text" of CWTypeStandIn.fields.txt beside this program (or of the file
' named by the first argument) is sent after a 3 s wait, one every 700 ms: the text is put on the
' clipboard and the message carries the field's code in lParam (CALL 4, NAME 128, NUMBER 1048576, RST 64,
' QTH 256, STATE 4096, GRID 2048, IOTA 8192, QSLVIA 512, NOTES 1024, MODE 8, N 129, CLEAR 164, or a number);
' PAUSE_ON, PAUSE_OFF, TX_ON, TX_OFF send that control code in wParam with lParam 0.
' It joins the CW programs that window handle 0 stands for, logs the "AAL_CW" echoes and closes on
' WM_CLOSE. Log: CWTypeStandIn.log beside this program.
Module Program

    Public Const HWND_BROADCAST As Integer = &HFFFF
    Declare Function Win32StubJoin Lib "user32" (ByVal hWnd As IntPtr) As Integer
    Declare Function RegisterWindowMessage Lib "user32" Alias "RegisterWindowMessageA" (ByVal lpString As String) As UInteger
    Declare Function PostMessage Lib "user32" Alias "PostMessageA" (ByVal hWnd As IntPtr, ByVal Msg As UInteger, ByVal wParam As IntPtr, ByVal lParam As IntPtr) As Boolean
    <DllImport("DXSOFTEX.dll", EntryPoint:="_DxsoftGetSymFromTxBuffer", CallingConvention:=CallingConvention.Cdecl)>
    Function DxsoftGetSymFromTxBuffer() As Integer
    End Function

    <STAThread>
    Sub Main(args As String())
        Application.Run(New SenderForm(args))
    End Sub

End Module

Public Class SenderForm
    Inherits Form

    Private Shared ReadOnly FieldCodes As New Dictionary(Of String, Integer)(StringComparer.OrdinalIgnoreCase) From {
        {"CALL", 4}, {"NAME", 128}, {"NUMBER", 1048576}, {"RST", 64}, {"QTH", 256}, {"STATE", 4096}, {"GRID", 2048},
        {"IOTA", 8192}, {"QSLVIA", 512}, {"NOTES", 1024}, {"MODE", 8}, {"N", 129}, {"CLEAR", 164}}
    Private Shared ReadOnly ControlCodes As New Dictionary(Of String, Integer)(StringComparer.OrdinalIgnoreCase) From {
        {"TX_OFF", 110}, {"TX_ON", 111}, {"PAUSE_OFF", 100}, {"PAUSE_ON", 101}}

    Private ReadOnly txtLog As New TextBox With {.Multiline = True, .Dock = DockStyle.Fill, .ScrollBars = ScrollBars.Vertical}
    Private WithEvents PollTimer As New Timer With {.Interval = 50}
    Private WithEvents FieldTimer As New Timer With {.Interval = 3000}
    Private ReadOnly sentFile As String = Path.Combine(Application.StartupPath, "CWTypeStandIn.sent.txt")
    Private ReadOnly logFile As String = Path.Combine(Application.StartupPath, "CWTypeStandIn.log")
    Private ReadOnly fields As New Queue(Of String)
    Private cwMsg, echoMsg As Integer
    Private received As String = ""
    Private transmitting As Boolean
    Private pending As Action

    Public Sub New(args As String())
        Dim fieldFile = If(args.Length > 0, args(0), Path.Combine(Application.StartupPath, "CWTypeStandIn.fields.txt"))
        If File.Exists(fieldFile) Then
            For Each line In File.ReadAllLines(fieldFile)
                If line.Trim() <> "" Then fields.Enqueue(line.Trim())
            Next
        End If
        Text = "CwType stand-in"
        StartPosition = FormStartPosition.Manual
        Location = New Point(440, 620)
        ClientSize = New Size(420, 200)
        Controls.Add(txtLog)
    End Sub

    Private Sub Log(line As String)
        txtLog.AppendText(line & vbCrLf)
        File.AppendAllText(logFile, DateTime.Now.ToString("HH:mm:ss.fff") & " " & line & Environment.NewLine)
    End Sub

    Private Sub Notify(wParam As Integer, lParam As Integer, what As String)
        PostMessage(New IntPtr(HWND_BROADCAST), CUInt(cwMsg), New IntPtr(wParam), New IntPtr(lParam))
        Log("sent " & what & ": wParam " & wParam & " lParam " & lParam)
    End Sub

    Protected Overrides Sub OnLoad(e As EventArgs)
        MyBase.OnLoad(e)
        Win32StubJoin(Handle)
        cwMsg = CInt(RegisterWindowMessage("CwType_Message"))
        echoMsg = CInt(RegisterWindowMessage("AAL_CW"))
        Log("started, " & fields.Count & " field messages to send")
        PollTimer.Start()
        If fields.Count > 0 Then FieldTimer.Start()
    End Sub

    Private Sub PollTimer_Tick(sender As Object, e As EventArgs) Handles PollTimer.Tick
        Dim c As Integer = DxsoftGetSymFromTxBuffer()
        If c = -1 Then Return
        received &= ChrW(c)
        File.AppendAllText(sentFile, ChrW(c) & If(c = AscW("}"c), Environment.NewLine, ""))
        If received.EndsWith("~[tx]") Then
            transmitting = True
            Notify(111, 0, "TX_ON")
        ElseIf transmitting AndAlso (c = AscW("}"c) OrElse received.EndsWith("~[rx]") OrElse received.EndsWith("~[ab]")) Then
            transmitting = False
            Notify(110, 0, "TX_OFF")
        End If
        If received.Length > 64 Then received = received.Substring(received.Length - 8)
    End Sub

    Private Sub FieldTimer_Tick(sender As Object, e As EventArgs) Handles FieldTimer.Tick
        ' A field's text goes on the clipboard one tick before its message.
        FieldTimer.Interval = 350
        If pending IsNot Nothing Then
            pending()
            pending = Nothing
            Return
        End If
        If fields.Count = 0 Then
            FieldTimer.Stop()
            Return
        End If
        Dim line = fields.Dequeue()
        Dim name = line.Split(" "c)(0)
        Dim value = line.Substring(name.Length).Trim()
        Dim code As Integer
        If ControlCodes.ContainsKey(name) Then
            pending = Sub() Notify(ControlCodes(name), 0, name)
        ElseIf FieldCodes.TryGetValue(name, code) OrElse Integer.TryParse(name, code) Then
            If value <> "" Then Clipboard.SetText(value) Else Clipboard.Clear()
            pending = Sub() Notify(0, code, name & " """ & value & """")
        Else
            Log("unknown field " & name)
        End If
    End Sub

    Protected Overrides Sub WndProc(ByRef m As Message)
        If m.Msg = echoMsg AndAlso echoMsg <> 0 Then Log("AAL_CW echo: wParam " & m.WParam.ToString() & " lParam " & m.LParam.ToString())
        If m.Msg = &H10 Then Log("WM_CLOSE received")
        MyBase.WndProc(m)
    End Sub

    Protected Overrides Sub OnFormClosed(e As FormClosedEventArgs)
        Log("closed")
        MyBase.OnFormClosed(e)
    End Sub

End Class
