' Collects native bindings and small helpers used across the program: Cdecl entry points into
' DXSOFTEX.dll that move symbols through its receive and transmit buffers, msvcrt's _controlfp for
' resetting the floating-point control word, user32 calls for replacing and chaining a window
' procedure, and kernel32 profile-string calls. SaveSettings and GetSettings fix the section to
' "Settings" and go through writeIni and ReadIni, against the file named by inifilename. Public
' fields hold handles and flags for exchanging messages with cwget.
Option Explicit On
Imports System.Runtime.InteropServices

' In its own namespace (imported project-wide) so that Module1's same-named settings helpers
' win for unqualified calls; ModuleCW.GetSettings etc. still reach these.
Namespace CW
Module ModuleCW

    'For Subclassing main form, handle WM_COPYDATA messages
    Public Const GWL_WNDPROC As Integer = (-4)
    Public GhW As Long
    Public SendMsgToCwget As Integer ' 1 = Send message to cwget
    Public cwGmsg As Integer ' to cwget
    Public cwGhw As Integer ' cwget handle
    Public cwThw As Integer ' my handle

    'DxSound module
    <DllImport("DXSOFTEX.dll", EntryPoint:="_DxsoftExchangeInit", CharSet:=CharSet.Ansi, CallingConvention:=CallingConvention.Cdecl)>
    Public Function DxsoftExchangeInit(ByVal Canal_number As Integer) As Integer
    End Function
    ''' <summary>
    ''' This overload takes no arguments and has no Alias, so it binds to the export spelled exactly
    ''' as declared. The overload below instead uses the underscore-prefixed entry point and takes a
    ''' channel number.
    ''' </summary>
    Declare Function DxsoftGetSymFromRxBuffer Lib "DXSOFTEX.dll" () As System.IntPtr
    <DllImport("DXSOFTEX.dll", EntryPoint:="_DxsoftGetSymFromRxBuffer", CharSet:=CharSet.Ansi, CallingConvention:=CallingConvention.Cdecl)>
    Public Function DxsoftGetSymFromRxBuffer(ByVal channel_number As Integer) As Integer
    End Function
    <DllImport("DXSOFTEX.dll", EntryPoint:="_DxsoftPutSymToTxBuffer", CharSet:=CharSet.Ansi, CallingConvention:=CallingConvention.Cdecl)>
    Public Function DxsoftPutSymToTxBuffer(ByVal Achr As Char) As Integer
    End Function
    <DllImport("DXSOFTEX.dll", EntryPoint:="_DxsoftGetSymFromTxBuffer", CharSet:=CharSet.Ansi, CallingConvention:=CallingConvention.Cdecl)>
    Public Function DxsoftGetSymFromTxBuffer() As Integer
    End Function

    'Only a limited number of complex floating point instructions are allowed
    <DllImport("msvcrt.dll", EntryPoint:="_controlfp", CallingConvention:=CallingConvention.Cdecl)>
    Public Function _controlfp(ByVal IN_New As UInteger, ByVal IN_Mask As UInteger) As UInteger
    End Function

    Declare Function IsWindow Lib "user32" (ByVal hWnd As System.IntPtr) As System.IntPtr

    Declare Function SetWindowLong Lib "user32" Alias "SetWindowLongA" (ByVal hwnd As System.IntPtr, ByVal nIndex As Integer, ByVal dwNewLong As Integer) As Integer

    Declare Function CallWindowProc Lib "user32" Alias "CallWindowProcA" (ByVal lpPrevWndFunc As System.IntPtr, ByVal hwnd As System.IntPtr, ByVal Msg As Integer, ByVal wParam As System.IntPtr, ByVal lParam As System.IntPtr) As System.IntPtr

    Public Sub ResetFPCR()
        ' _controlfp replaces each bit selected by the mask with the matching bit of the new
        ' value. With this mask, the whole masked control word is set in one call rather than
        ' merged with its current state.
        _controlfp(&H9001F, &HFFFFF)
    End Sub

    '---------------------------------------------------------------------------
    '---------------------------------------------------------------------------
    Declare Unicode Function WritePrivateProfileString Lib "kernel32" Alias "WritePrivateProfileStringW" (
                                        ByVal lpApplicationName As String,
                                        ByVal lpKeyName As String,
                                        ByVal lpString As String,
                                        ByVal lpFileName As String) As Integer

    Declare Unicode Function GetPrivateProfileString Lib "kernel32" Alias "GetPrivateProfileStringW" (
                                          ByVal lpApplicationName As String,
                                          ByVal lpKeyName As String,
                                          ByVal lpDefault As String,
                                          ByVal lpReturnedString As String,
                                          ByVal nSize As Integer,
                                          ByVal lpFileName As String) As Integer
    '---------------------------------------------------------------------------
    '---------------------------------------------------------------------------
    Public Sub sSleep(ByVal lngMilliSec As Long)
        'UPGRADE_WARNING: Sleep()-PlatFormInvokeCall has been changed from Sleep() to System.Threading.Thread.Sleep().
        System.Threading.Thread.Sleep(CInt(lngMilliSec))
    End Sub

    ''' <summary>
    ''' This path is built from the executable's folder when the module initializes. Because it is
    ''' public and writable, reassigning it redirects both SaveSettings and GetSettings.
    ''' </summary>
    Public inifilename As String = Application.StartupPath + "\Settings.ini"
    Public Sending As Boolean = False

    Public Sub SaveSettings(ByRef key As String, ByRef Setting As String)

        writeIni(inifilename, "Settings", key, Setting)
    End Sub

    Public Function GetSettings(ByRef key As String, ByRef defaultsetting As String) As String
        Dim rval As String

        rval = ReadIni(inifilename, "Settings", key, defaultsetting)
        ' ReadIni already passes defaultsetting as the API default for a missing key. A key that
        ' is present with an empty value, e.g. "Key=", returns zero characters, and this line maps
        ' that case to the default as well.
        If rval = "" Then rval = defaultsetting
        GetSettings = rval

    End Function

    Sub writeIni(ByVal iniFileName As String,
                     ByVal Section As String,
                     ByVal ParamName As String,
                     ByVal ParamVal As String)

        Dim RVal As Integer
        ' The arguments are reordered into the API's order: section, key, value, file.
        RVal = WritePrivateProfileString(Section, ParamName, ParamVal, iniFileName)
    End Sub
    Function ReadIni(ByVal IniFileName As String,
                    ByVal Section As String,
                    ByVal ParamName As String,
                    ByVal ParamDefault As String) As String

        ' The API writes into this preallocated 1024-character string. It returns the number of
        ' characters copied, excluding the terminator, so longer values are cut to 1023
        ' characters.
        Dim tmp As String = Space(1024)
        Dim RVal As Long
        RVal = GetPrivateProfileString(Section, ParamName, ParamDefault, tmp, Len(tmp), IniFileName)
        ' Left keeps only the copied characters and drops the leftover padding spaces. A count of
        ' 0 gives an empty string.
        ReadIni = Left(tmp, CInt(RVal))
    End Function

End Module
End Namespace
