' Stand-in for a Winkey CW keyer on a serial port (the "Winkey" keying of 007 DraveNix's CW window).
' It keys no radio. It opens a pseudo-terminal and makes the port name given as the first argument
' (default /tmp/win32stub-<uid>/winkey) a link to it; that name goes in SettingsCWKEYER.txt's first
' line. Every byte the program writes is appended to WinkeyStandIn.sent.txt beside this program (or
' the file named by the second argument) and, as a Winkey does when it has sent a character, echoed
' back. Mono opens a pseudo-terminal as a serial port only with libptyshim.so preloaded
' (LD_PRELOAD, see ptyshim.c). Runs until killed.
Module Program

    <DllImport("libc", SetLastError:=True)> Private Function posix_openpt(flags As Integer) As Integer
    End Function
    <DllImport("libc")> Private Function grantpt(fd As Integer) As Integer
    End Function
    <DllImport("libc")> Private Function unlockpt(fd As Integer) As Integer
    End Function
    <DllImport("libc")> Private Function ptsname(fd As Integer) As IntPtr
    End Function
    <DllImport("libc", SetLastError:=True)> Private Function read(fd As Integer, buf As Byte(), count As IntPtr) As IntPtr
    End Function
    <DllImport("libc")> Private Function write(fd As Integer, buf As Byte(), count As IntPtr) As IntPtr
    End Function
    <DllImport("libc")> Private Function symlink(target As String, linkpath As String) As Integer
    End Function
    <DllImport("libc")> Private Function getuid() As UInteger
    End Function

    Private Const O_RDWR As Integer = 2
    Private Const O_NOCTTY As Integer = &H100

    Sub Main(args As String())
        Dim port = If(args.Length > 0, args(0), "/tmp/win32stub-" & getuid() & "/winkey")
        Dim sentFile = If(args.Length > 1, args(1), Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "WinkeyStandIn.sent.txt"))
        Dim master = posix_openpt(O_RDWR Or O_NOCTTY)
        If master < 0 OrElse grantpt(master) <> 0 OrElse unlockpt(master) <> 0 Then
            Console.Error.WriteLine("WinkeyStandIn: no pseudo-terminal")
            Environment.Exit(1)
        End If
        Dim slave = Marshal.PtrToStringAnsi(ptsname(master))
        Directory.CreateDirectory(Path.GetDirectoryName(port))
        If File.Exists(port) Then File.Delete(port)
        symlink(slave, port)
        Console.WriteLine("WinkeyStandIn: port " & port & " (" & slave & "), writing " & sentFile)
        Dim buf(255) As Byte
        Do
            Dim n = read(master, buf, New IntPtr(buf.Length)).ToInt32
            If n <= 0 Then
                ' No program has the port open yet.
                Threading.Thread.Sleep(100)
                Continue Do
            End If
            Using f As New FileStream(sentFile, FileMode.Append)
                f.Write(buf, 0, n)
            End Using
            write(master, buf, New IntPtr(n))
        Loop
    End Sub

End Module
