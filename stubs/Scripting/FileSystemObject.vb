' Stand-in for the Windows Script Runtime's FileSystemObject (ProgID "Scripting.FileSystemObject"),
' a COM class that does not exist here. It holds only the members the program calls, working on
' this machine's paths: a "\" in a path is read as the directory separator, and the drive of a
' rooted path is its root ("/" here).
Imports System.Runtime.InteropServices

<ComVisible(True), ProgId("Scripting.FileSystemObject")>
Public Class FileSystemObject

    ' The root of the path, or "" when the path has none.
    Public Function GetDriveName(ByVal path As String) As String
        Return IO.Path.GetPathRoot(LocalPath(path))
    End Function

    ' True when the text names a root that exists, as "C:" or "C:\" does on Windows.
    Public Function DriveExists(ByVal drive As String) As Boolean
        Dim p As String = LocalPath(drive)
        Return p <> "" AndAlso IO.Path.GetPathRoot(p) = p AndAlso Directory.Exists(p)
    End Function

    Public Function FolderExists(ByVal folder As String) As Boolean
        Return Directory.Exists(LocalPath(folder))
    End Function

    Private Shared Function LocalPath(ByVal path As String) As String
        Return If(path, "").Replace("\"c, IO.Path.DirectorySeparatorChar)
    End Function
End Class
