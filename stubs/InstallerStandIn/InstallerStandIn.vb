' Stand-in for the logger's installer (NewLogOSHUpdate2.msi), an outside program. 007's update window
' downloads it and 003 NewLogUpdater runs it beside itself; Mono runs this assembly whatever its file
' name. It installs nothing: it records that it ran in InstallerStandIn.log in its own folder, waits
' as an install would, and exits with 0.
Module Program

    Function Main(args As String()) As Integer
        Dim me_ As String = Reflection.Assembly.GetEntryAssembly().Location
        Dim log As String = Path.Combine(Path.GetDirectoryName(me_), "InstallerStandIn.log")
        File.AppendAllText(log, DateTime.Now.ToString() & " - installer ran: " & me_ & " " & String.Join(" ", args) & Environment.NewLine)
        Threading.Thread.Sleep(2000)
        File.AppendAllText(log, DateTime.Now.ToString() & " - installer finished" & Environment.NewLine)
        Return 0
    End Function

End Module
