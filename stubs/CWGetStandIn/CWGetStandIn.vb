' Stand-in for CWGet, the outside CW decoder program that 002 CWGetInterface and 007 ComPortCWw start
' from their CWGetPath setting. It decodes no audio: it "decodes" a text file, putting its characters one
' by one into the DXSOFTEX receive queue of channel 1 (stubs/win32/dxsoftex.c), as a decoder would at
' its pace. It joins the CW programs that window handle 0 stands for (stubs/win32/user32.c), logs the
' "AAL_CW" echoes it receives and closes on WM_CLOSE.
' Input: the file named by the first argument, else CWGetStandIn.txt beside this program.
' The second argument is the wait in ms before decoding starts (default 3000), so that the caller's
' start-up drain of the queue is over. Log: CWGetStandIn.log beside this program.
Module Program

    Declare Function Win32StubJoin Lib "user32" (ByVal hWnd As IntPtr) As Integer
    Declare Function RegisterWindowMessage Lib "user32" Alias "RegisterWindowMessageA" (ByVal lpString As String) As UInteger
    <DllImport("DXSOFTEX.dll", EntryPoint:="_DxsoftPutSymToRxBuffer", CharSet:=CharSet.Ansi, CallingConvention:=CallingConvention.Cdecl)>
    Function DxsoftPutSymToRxBuffer(ByVal channel As Integer, ByVal c As Char) As Integer
    End Function

    <STAThread>
    Sub Main(args As String())
        Application.Run(New DecoderForm(args))
    End Sub

End Module

Public Class DecoderForm
    Inherits Form

    Private ReadOnly txtLog As New TextBox With {.Multiline = True, .Dock = DockStyle.Fill, .ScrollBars = ScrollBars.Vertical}
    Private WithEvents FeedTimer As New Timer With {.Interval = 100}
    Private ReadOnly textFile As String
    Private ReadOnly startDelay As Integer = 3000
    Private ReadOnly logFile As String = Path.Combine(Application.StartupPath, "CWGetStandIn.log")
    Private decoded As String = ""
    Private pos As Integer
    Private echoMsg As Integer

    Public Sub New(args As String())
        textFile = If(args.Length > 0, args(0), Path.Combine(Application.StartupPath, "CWGetStandIn.txt"))
        If args.Length > 1 Then startDelay = CInt(args(1))
        Text = "CwGet stand-in"
        StartPosition = FormStartPosition.Manual
        Location = New Point(0, 620)
        ClientSize = New Size(420, 200)
        Controls.Add(txtLog)
    End Sub

    Private Sub Log(line As String)
        txtLog.AppendText(line & vbCrLf)
        File.AppendAllText(logFile, DateTime.Now.ToString("HH:mm:ss.fff") & " " & line & Environment.NewLine)
    End Sub

    Protected Overrides Sub OnLoad(e As EventArgs)
        MyBase.OnLoad(e)
        Win32StubJoin(Handle)
        echoMsg = CInt(RegisterWindowMessage("AAL_CW"))
        If File.Exists(textFile) Then decoded = File.ReadAllText(textFile).Replace(vbCrLf, " ").Replace(vbLf, " ")
        Log("started, decoding " & decoded.Length & " characters of " & textFile)
        FeedTimer.Interval = Math.Max(1, startDelay)
        FeedTimer.Start()
    End Sub

    Private Sub FeedTimer_Tick(sender As Object, e As EventArgs) Handles FeedTimer.Tick
        FeedTimer.Interval = 100
        If pos >= decoded.Length Then
            FeedTimer.Stop()
            Log("decoded " & pos & " characters")
            Return
        End If
        DxsoftPutSymToRxBuffer(1, decoded(pos))
        pos += 1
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
