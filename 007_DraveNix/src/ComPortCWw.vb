' Declares the designer-generated half of a Windows Forms window, holding macro buttons, a
' right-click menu for the receive window, an auto-CQ timer, and TCP listener, client, thread and
' stream fields for external logging. It also declares Win32 user32 entry points for locating and
' messaging other windows, and winmm entry points for counting and describing wave audio devices.
Option Explicit On
Option Strict On

Imports System.Data.SQLite
Imports System.Net.Sockets
Imports System.Runtime.InteropServices

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class ComPortCWw
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents BtnMacro2CW As Button
    Friend WithEvents BtnMacro3CW As Button
    Friend WithEvents BtnMacro4CW As Button
    Friend WithEvents BtnMacro5CW As Button
    Friend WithEvents BtnMacro6CW As Button
    Friend WithEvents BtnMacro7CW As Button
    Friend WithEvents BtnMacro11CW As Button
    Friend WithEvents BtnMacro9CW As Button
    Friend WithEvents BtnMacro10CW As Button
    ''' <summary>
    ''' WithEvents lets Handles clauses bind these menu items' Click events.
    ''' </summary>
    Friend WithEvents mnuRXWindowRtClick As ContextMenuStrip
    Friend WithEvents mnuCMCall As ToolStripMenuItem
    Friend WithEvents mnuCMName As ToolStripMenuItem
    Friend WithEvents mnuCMRSTRcvd As ToolStripMenuItem
    Friend WithEvents mnuCMCQZone As ToolStripMenuItem
    Friend WithEvents mnuCMITUZone As ToolStripMenuItem
    Friend WithEvents mnuCMGridSquare As ToolStripMenuItem
    Friend WithEvents mnuCMState_Prov As ToolStripMenuItem
    Friend WithEvents mnuCMRcvdNr As ToolStripMenuItem
    Friend WithEvents mnuAutoCQ As ToolStripMenuItem
    Friend WithEvents mnuEnableAutoCQ As ToolStripMenuItem
    Friend WithEvents mnuSetAutoCQTime As ToolStripMenuItem
    Friend WithEvents AutoCQTimer As Timer

    Public RXTextcolor As Color

    Public ct As ContestContact
    Private bindingSrc As BindingSource

    Public ExternalLoggingTcpListener As TcpListener 'tcp listener
    Public ExternalLoggingTCPClient As TcpClient 'tcp client
    ''' <summary>
    ''' Windows Forms controls belong to the thread that created them, so code on this thread must
    ''' use Invoke before touching the form.
    ''' </summary>
    Public ExternalLoggingTCPthread As System.Threading.Thread
    Public networkStream As NetworkStream ' client network stream

    '************************************** RS232

    Public AutoCQTime As Integer
    Public CClass As Object
    ''' <summary>
    ''' Win32 close message code. Sending or posting it to a window handle asks that window to
    ''' close.
    ''' </summary>
    Public Const WM_CLOSE As Integer = &H10

    ''' <summary>
    ''' At class level, Dim makes these Private fields, and they stay Nothing until assigned.
    ''' </summary>
    Dim comm As Array
    Dim Even As String   'Default port parameters"
    Dim Odd As String
    Dim None As String
    Dim Mark As String
    Dim Space As String

    Dim Setting As String

    Dim ic7300 As Object

    Private g_dwHandle As Integer

    ''' <summary>
    ''' lParam is passed as a number. SetLastError lets Marshal.GetLastWin32Error report a failure
    ''' after the call.
    ''' </summary>
    <DllImport("user32.dll", CharSet:=CharSet.Auto, SetLastError:=True)>
    Private Shared Function SendMessage(ByVal hWnd As IntPtr, ByVal Msg As UInteger, ByVal wParam As IntPtr, ByVal lParam As IntPtr) As IntPtr
    End Function
    ''' <summary>
    ''' Returns the same message number in every process for the same string, and zero on failure.
    ''' </summary>
    <DllImport("user32.dll", CharSet:=CharSet.Auto)>
    Private Shared Function RegisterWindowMessage(ByVal lpString As String) As UInteger
    End Function
    ''' <summary>
    ''' Queues the message and returns at once, whereas SendMessage waits until the target window
    ''' has handled it.
    ''' </summary>
    Private Declare Auto Function PostMessage Lib "user32.dll" (ByVal hWnd As IntPtr, ByVal Msg As UInteger, ByVal wParam As IntPtr, ByVal lParam As IntPtr) As Boolean
    ''' <summary>
    ''' Returns IntPtr.Zero when no window matches. Passing Nothing for an argument leaves that
    ''' criterion unchecked.
    ''' </summary>
    Public Declare Auto Function FindWindow Lib "user32.dll" (ByVal lpClassName As String, ByVal lpWindowName As String) As IntPtr

    ''' <summary>
    ''' Valid device IDs for the caps calls run from 0 to this count minus 1.
    ''' </summary>
    Declare Function waveInGetNumDevs Lib "winmm" Alias "waveInGetNumDevs" _
        () As UInteger
    Declare Function waveOutGetNumDevs Lib "winmm.dll" Alias "waveOutGetNumDevs" () As UInteger

    ' Declaration API
    Public Declare Auto Function waveOutGetDevCaps Lib "winmm.dll" (ByVal uDeviceID As Integer, ByRef lpCaps As WAVEOUTCAPS, ByVal uSize As Integer) As Integer
    ''' <summary>
    ''' The size argument must be the structure's size, such as Marshal.SizeOf(pwic). A return of
    ''' zero means success.
    ''' </summary>
    Public Declare Auto Function waveInGetDevCaps Lib "winmm.dll" (ByVal uDeviceID As Integer, ByRef pwic As WAVEINCAPS, ByVal cbwic As Integer) As Integer

End Class
