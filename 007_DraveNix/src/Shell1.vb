Module Shell1

    Declare Function ShellExecute Lib "shell32.dll" Alias "ShellExecuteA" _
        (ByVal hwnd As Integer, ByVal lpOperation As String, ByVal lpFile As String, _
        ByVal lpParameters As String, ByVal lpDirectory As String, _
        ByVal nShowCmd As Integer) As Integer

    Public Enum StartWindowState
        START_HIDDEN = 0
        START_NORMAL = 4
        START_MINIMIZED = 2
        START_MAXIMIZED = 3
    End Enum

    ''' <summary>
    ''' The default window state is START_HIDDEN, so callers that want a visible window must pass a
    ''' state explicitly.
    ''' </summary>
    Public Function ShellDocument(ByRef sDocName As String, _
            Optional ByVal Action As String = "Open", _
            Optional ByVal Parameters As String = vbNullString, _
            Optional ByVal Directory As String = vbNullString, _
            Optional ByVal WindowState As StartWindowState = StartWindowState.START_HIDDEN) As Boolean

        ' The ANSI entry point converts the strings to the system code page before the call.
        Dim out As Object = ShellExecute(0, Action, sDocName, Parameters, Directory, WindowState)

        ' ShellExecute returns a value above 32 on success, and 32 or less is an error code, so
        ' any error maps to False.
        Select Case out
            Case Is < 33
                ShellDocument = False
            Case Else ' >32
                ShellDocument = True
        End Select


    End Function
End Module
