' Provides the updater's shared helpers: settings stored in Settings.ini beside the executable, a
' millisecond sleep, and a search of running processes by main window title. GetSettings and
' SaveSettings go through ReadIni and writeIni, which call the Windows private-profile functions
' on the "Settings" section of iniFilename. AppPath must be set before any settings call, because
' iniFilename is built from it.
Imports System.Runtime.InteropServices


Module Common
    Public AppPath As String
    Public Workingpath As String
    'Used for writing/reading Settings from Inifile
    Declare Unicode Function WritePrivateProfileString Lib "kernel32" Alias "WritePrivateProfileStringW" (ByVal lpApplicationName As String, _
                    ByVal lpKeyName As String, _
                    ByVal lpString As String, _
                    ByVal lpFileName As String) As Integer

    Declare Unicode Function GetPrivateProfileString Lib "kernel32" Alias "GetPrivateProfileStringW" (ByVal lpApplicationName As String, _
                    ByVal lpKeyName As String, _
                    ByVal lpDefault As String, _
                    ByVal lpReturnedString As String, _
                    ByVal nSize As Integer, _
                    ByVal lpFileName As String) As Integer

    ''' <summary>
    ''' Rebuilt on every access, so while AppPath is still Nothing the result is just
    ''' "\Settings.ini".
    ''' </summary>
    Public ReadOnly Property iniFilename As String
        Get
            Return AppPath & "\Settings.ini"
        End Get
    End Property

    <DllImport("user32.dll", CharSet:=CharSet.Auto, SetLastError:=True)>
    Public Function FindWindow(ByVal lpClassName As String, ByVal lpWindowName As String) As IntPtr
    End Function
    ''' <summary>
    ''' A key that is missing and a key stored with an empty value both come back as defaultsetting;
    ''' for example, an absent key with default "5" returns "5".
    ''' </summary>
    Public Function GetSettings(ByRef key As String, ByRef defaultsetting As String) As String

        Dim Settingvalue As String

        Settingvalue = ReadIni(iniFilename, "Settings", key, defaultsetting)

        'If key is not defined  - return default value
        If Settingvalue = "" Then
            Settingvalue = defaultsetting
        End If
        Return Settingvalue

    End Function

    Public Function ReadIni(ByVal IniFileName As String, ByVal Section As String, _
                     ByVal ParamName As String, _
                     ByVal ParamDefault As String) As String
        'This code reads a string from an INI file using the GetPrivateProfileString API function.

        Dim strReader As String = Space(1024)
        Dim lLen As Long

        ' The API copies at most 1023 characters plus a null into the 1024-space buffer and
        ' returns the count without the null, so Left drops the padding and longer values arrive
        ' cut short.
        lLen = GetPrivateProfileString(Section, ParamName, ParamDefault, _
                                     strReader, Len(strReader), IniFileName)

        Return Left(strReader, lLen)


    End Function

    Public Sub SaveSettings(ByRef key As String, ByRef Setting As String)
        writeIni(iniFilename, "Settings", key, Setting)

    End Sub

    Public Sub writeIni(ByVal iniFileName As String, ByVal Section As String, ByVal ParamName As String, ByVal ParamVal As String)
        'This code writes a string to an INI file using the WritePrivateProfileString API function.
        Dim k As Integer

        k = WritePrivateProfileString(Section, ParamName, ParamVal, iniFileName)

    End Sub

    Public Sub sSleep(ByVal lngMilliSec As Long)
        'Performs a sleep in milli seconds

        System.Threading.Thread.Sleep(lngMilliSec)

    End Sub
    ''' <summary>
    ''' Returns the process Handle of the first process, in GetProcesses order, whose main window
    ''' title contains fname (case-sensitive), or 0 if none matches.
    ''' </summary>
    Function FindWindowContaining(fname As String) As Int32
        FindWindowContaining = 0
        Dim processlist As Process() = Process.GetProcesses()
        For Each theprocess As Process In processlist
            If theprocess.MainWindowTitle.ToString <> "" Then
                ' Each call logs every non-empty title, so the polling loops in Main write many
                ' lines.
                Main.DebugLog("WindowHandles", theprocess.MainWindowTitle.ToString)
            End If
            Debug.Print(theprocess.MainWindowTitle.ToString)
            If theprocess.MainWindowTitle.Contains(fname) Then
                FindWindowContaining = theprocess.Handle
                Exit Function
            End If
        Next
    End Function

End Module
