' Runs a one-shot update when the form loads. It waits until no window titled with "NewLog by
' N0CALL" remains, pauses five seconds, opens the bundled .msi and waits for it to exit. It then
' waits until such a window appears again and closes itself, logging each step to DebugFile.txt
' through DebugLog.
Imports System.IO
Imports System.Text

Public Class Main
    Dim LookupHwnd As Integer
    Dim fname As String = ""
    Dim Count As Int16
    Dim FiletoDelete As String = ""
    Dim DebugLogFilename As String = ""
    Private Sub Main_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim result As String = ""
        Me.BringToFront()
        Me.Visible = True

        Me.Label1.Text = "Updating....."
        Application.DoEvents()

        'Set the global variables
        AppPath = Application.StartupPath
        Workingpath = AppPath
        DebugLogFilename = AppPath & "\DebugFile.txt"

        DebugLog("NewLogUpdater-Application Started..", "")

        LookupHwnd = FindWindowContaining("NewLog by N0CALL")
        DebugLog("NewLogUpdater-LookupHwnd", LookupHwnd)
        ' Busy-polls with DoEvents and no timeout, so this loop ends only once the matching
        ' program has closed.
        While (LookupHwnd > 0)
            Application.DoEvents()
            LookupHwnd = FindWindowContaining("NewLog by N0CALL")
            DebugLog("NewLogUpdater-LookupHwndLoop", LookupHwnd)
        End While
        sSleep(5000)
        Dim myProcess As New Process
        Me.WindowState = FormWindowState.Minimized
        myProcess.StartInfo.Arguments = ""
        myProcess.StartInfo.WorkingDirectory = AppPath
        myProcess.StartInfo.FileName = AppPath & "\NewLogOSHUpdate2.msi"
        myProcess.Start()
        DebugLog("NewLogUpdater-Loading Installer", myProcess.StartInfo.FileName)
        myProcess.WaitForExit()

        DebugLog("NewLogUpdaterReturned", result)
        Me.WindowState = FormWindowState.Normal

        LookupHwnd = FindWindowContaining("NewLog by N0CALL")
        DebugLog("NewLogUpdater-LookupHwnd", LookupHwnd)
        ' Ends only when a matching window title is seen again.
        While (LookupHwnd = 0)
            Application.DoEvents()
            LookupHwnd = FindWindowContaining("NewLog by N0CALL")
        End While
        DebugLog("NewLogUpdater-Update msi has completed. Closing Updater", "")
        Me.Close()
    End Sub
    Public Sub DebugLog(ByVal Title As String, ByVal Setting As String)

        'Writes title and results of code to Debugfile.txt in executable directory
        Try
            ' Opens the file in append mode on each call. ASCII encoding turns non-ASCII
            ' characters into '?'.
            Dim writer As New StreamWriter(DebugLogFilename, True, System.Text.Encoding.ASCII)
            writer.WriteLine(String.Format("{0} - {1} = {2}{3}", DateTime.Now.ToString, Title, Setting, ""))
            writer.Close()
        Catch
            Debug.Print(Err.Description)

        End Try


    End Sub
End Class
