Imports System.Threading

Public Class UpdateJobTests
    ''' <summary>
    ''' Runs NewLogUpdater.exe as 007's update window does, in a folder holding the downloaded installer
    ''' (here a script that records it ran). Mono gives no window titles, so the final wait for the
    ''' logger never ends: the test stops the program once the log shows it is waiting there.
    ''' </summary>
    <Fact>
    Public Sub UpdaterRunsTheDownloadedInstallerAndLogsEachStep()
        Dim dir = Path.Combine(Path.GetTempPath(), "nluJob" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(dir)
        Dim bin = Path.GetDirectoryName(GetType(Main).Assembly.Location)
        For Each f In {"NewLogUpdater.exe", "NewLogUpdater.exe.config", "libwin32stub.so"}
            File.Copy(Path.Combine(bin, f), Path.Combine(dir, f))
        Next
        Dim msi = Path.Combine(dir, "NewLogOSHUpdate2.msi")
        File.WriteAllText(msi, "#!/bin/sh" & vbLf & "echo ran > installed.txt" & vbLf)
        Process.Start("chmod", "+x " & msi).WaitForExit()

        Dim log = Path.Combine(dir, "DebugFile.txt")
        Dim updater = Process.Start(New ProcessStartInfo(Path.Combine(dir, "NewLogUpdater.exe")) With {.UseShellExecute = False, .WorkingDirectory = dir})
        Dim steps As String() = {}
        Try
            Dim deadline = DateTime.Now.AddSeconds(40)
            Do
                Thread.Sleep(500)
                If File.Exists(log) Then
                    Using r As New StreamReader(New FileStream(log, FileMode.Open, FileAccess.Read, FileShare.ReadWrite))
                        steps = r.ReadToEnd().Split({vbCrLf, vbLf}, StringSplitOptions.RemoveEmptyEntries).Where(Function(l) Not l.Contains("WindowHandles")).ToArray()
                    End Using
                End If
            Loop Until steps.Length >= 5 OrElse DateTime.Now > deadline OrElse updater.HasExited
        Finally
            If Not updater.HasExited Then updater.Kill()
        End Try

        Assert.Equal({"NewLogUpdater-Application Started..", "NewLogUpdater-LookupHwnd", "NewLogUpdater-Loading Installer", "NewLogUpdaterReturned", "NewLogUpdater-LookupHwnd"},
                     steps.Take(5).Select(Function(l) l.Split({" - "}, 2, StringSplitOptions.None)(1).Split({" = "}, 2, StringSplitOptions.None)(0)).ToArray())
        Assert.EndsWith("NewLogOSHUpdate2.msi", steps(2))
        Assert.True(File.Exists(Path.Combine(dir, "installed.txt")))
    End Sub
End Class
