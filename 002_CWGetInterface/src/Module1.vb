' Holds the program's shared state and native declarations: the callback window handle, the
' DXSOFTEX.dll symbol-buffer entry points, the window-procedure calls, and an INI-file settings
' store. The callback form's Load handler calls LoadCallback, which records the form's handle in
' GhW. Settings go through SaveSettings to writeIni and come back through GetSettings and ReadIni,
' always under the "Settings" section of Settings.ini in the startup folder.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.Strings
Imports System
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Threading
Module Module1

    Public GhW As Long    ' Fenêtre
    ''' <summary>
    ''' Index passed to SetWindowLong to replace a window's procedure; CallWindowProc then hands
    ''' messages on to the previous procedure.
    ''' </summary>
    Public Const GWL_WNDPROC = -4



    ''' <summary>
    ''' In VB.NET one As clause types every name in the list, so all four are Integer.
    ''' </summary>
    Public SendMsgToCwget, cwGmsg, cwGhw, cwThw As Integer     ' Message, Handle Cwget, HandleThread

    ''' <summary>
    ''' These entry points use Cdecl and names with a leading underscore.
    ''' </summary>
    <DllImport("DXSOFTEX.dll", EntryPoint:="_DxsoftExchangeInit", CharSet:=CharSet.Ansi, CallingConvention:=CallingConvention.Cdecl)>
    Public Function DxsoftExchangeInit(ByVal Canal_number As Integer) As Integer
    End Function
    Declare Function DxsoftGetSymFromRxBuffer Lib "DXSOFTEX.dll" () As IntPtr
    <DllImport("DXSOFTEX.dll", EntryPoint:="_DxsoftGetSymFromRxBuffer", CharSet:=CharSet.Ansi, CallingConvention:=CallingConvention.Cdecl)>
    Public Function DxsoftGetSymFromRxBuffer(ByVal channel_number As Integer) As Integer
    End Function
    <DllImport("DXSOFTEX.dll", EntryPoint:="_DxsoftPutSymToTxBuffer", CharSet:=CharSet.Ansi, CallingConvention:=CallingConvention.Cdecl)>
    Public Function DxsoftPutSymToTxBuffer(ByVal Achr As Char) As Integer
    End Function
    <DllImport("DXSOFTEX.dll", EntryPoint:="_DxsoftGetSymFromTxBuffer", CharSet:=CharSet.Ansi, CallingConvention:=CallingConvention.Cdecl)>
    Public Function DxsoftGetSymFromTxBuffer() As Integer
    End Function


    <DllImport("msvcrt.dll", EntryPoint:="_controlfp", CallingConvention:=CallingConvention.Cdecl)>
    Public Function _controlfp(ByVal IN_New As UInteger, ByVal IN_Mask As UInteger) As UInteger
    End Function
    ''' <summary>
    ''' Sets the floating-point control word through _controlfp with a fixed value and mask.
    ''' </summary>
    Public Sub ResetFPCR()
        _controlfp(&H9001F, &HFFFFF)
    End Sub
    Declare Function IsWindow Lib "user32" (ByVal hWnd As IntPtr) As IntPtr

    Declare Function SetWindowLong Lib "user32" Alias "SetWindowLongA" (ByVal hwnd As Integer, ByVal nIndex As Integer, ByVal dwNewLong As Integer) As Integer

    Declare Function CallWindowProc Lib "user32" Alias "CallWindowProcA" (ByVal lpPrevWndFunc As Integer, ByVal hwnd As Integer, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer



    Public Declare Unicode Function WritePrivateProfileString Lib "kernel32" Alias "WritePrivateProfileStringW" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpString As String, ByVal lpFileName As String) As Integer
    Public Declare Unicode Function GetPrivateProfileString Lib "kernel32" Alias "GetPrivateProfileStringW" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpDefault As String, ByVal lpReturnedString As String, ByVal nSize As Integer, ByVal lpFileName As String) As Integer
    ''' <summary>
    ''' Registers frm as the program's callback window: its handle is kept in GhW.
    ''' </summary>
    Public Sub LoadCallback(ByVal frm As System.Windows.Forms.Form)
        ' The form's handle is stored as a 64-bit number in GhW.
        GhW = frm.Handle.ToInt64()
    End Sub
    Public Sending As Boolean = False
    ''' <summary>
    ''' Evaluated once, when the module is first used.
    ''' </summary>
    Public inifilename As String = Application.StartupPath & "\Settings.ini"
    ''' <summary>
    ''' Blocks the calling thread; with Option Strict Off the Long narrows to Integer, so a value
    ''' outside the Integer range raises an overflow.
    ''' </summary>
    Public Sub sSleep(ByVal lngMilliSec As Long)
        System.Threading.Thread.Sleep(lngMilliSec)

    End Sub

    Public Sub SaveSettings(ByRef key As String, ByRef Setting As String)
        ' local declarations
        Dim File1 As String ' The name of the ini file

        File1 = inifilename
        writeIni(File1, "Settings", key, Setting)
    End Sub

    Public Function GetSettings(ByRef key As String, ByRef defaultsetting As String) As String
        ' local declarations
        Dim IniFile As String
        Dim Setting As String

        IniFile = inifilename
        Setting = ReadIni(IniFile, "Settings", key, defaultsetting)
        ' Also covers a key that is present but blank, which ReadIni returns as an empty string.
        If Setting = "" Then Setting = defaultsetting
        GetSettings = Setting
    End Function

    Public Sub writeIni(ByVal iniFileName As String, ByVal Section As String, ByVal ParamName As String, ByVal ParamVal As String)

        Dim RetVal As Integer
        ' The API creates the file, section and key when they do not exist.
        RetVal = WritePrivateProfileString(Section, ParamName, ParamVal, iniFileName)
    End Sub

    Public Function ReadIni(ByVal IniFileName As String, ByVal Section As String, ByVal ParamName As String, ByVal ParamDefault As String) As String

        Dim sResult As String
        Dim lRet As Long


        'Initialise la valeur renvoyer par le win32api
        sResult = Space$(1024)
        'Appel de la fonction qui lit le contenu de la cles du fichier ini.
        lRet& = GetPrivateProfileString(Section, ParamName, ParamDefault, sResult, Len(sResult), IniFileName)
        'Retourne le resultat
        ReadIni = Left$(sResult, lRet&)

    End Function

End Module
