' Declares the shared state of a Windows Forms window: a SQLite connection to a log database in
' the startup folder, serial-port and CW interface settings kept as strings, external TCP logging
' settings, QSO import counters and CW macro button arrays. Field initializers run before the
' constructor builds the controls, and Dispose releases the designer components.
Imports System.IO.Ports
Imports Telerik.WinControls
Imports System.Data.SQLite
Imports System.Threading.Thread
Imports System.ComponentModel
Imports System.Management
Imports System.Net.Sockets
Imports Microsoft.VisualBasic.ApplicationServices

Partial Public Class ComPortCWw
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Dim Txt As String = ""
    Public IsLoaded As Boolean = False
    Dim dbCommand As String = ""
    ''' <summary>
    ''' The trailing semicolon ends the Data Source key, so after concatenation conString reads
    ''' "...\newlog.db;Version=3;...".
    ''' </summary>
    Dim dbName As String = "newlog.db;"
    Dim dbPath As String = Application.StartupPath & "\" & dbName
    Dim conString As String = "Data Source=" & dbPath & "Version=3;New=False;Compress=True;"
    ''' <summary>
    ''' The connection is created here but not opened, so it must be opened before command is
    ''' executed.
    ''' </summary>
    Dim connection As New SQLiteConnection(conString)
    Dim command As New SQLiteCommand("", connection)
    Public WrkingSentExchange As String = ""
    Dim sql As String = ""
    Dim startInfo = New ProcessStartInfo()
    Dim myProcesses As Process() = Process.GetProcesses
    Public ExternalLoggingTCPIP As String = ""
    Public ExternalLoggingTCPPort As Integer = 0
    Public ExternalLoggingTCPConnection As Boolean = False
    Public ClosingListener As Boolean = False
    Public DupeStatus As Boolean = False
    ''' <summary>
    ''' VB array bounds are inclusive, so this holds 68 rows by 3 columns.
    ''' </summary>
    Private QsoData(67, 2) As Object
    Public ImportedQsos As Integer = 0
    Public DuplicateQsos As Integer = 0
    Public Port As String = ""
    Public Baudrate As String = ""
    Public Parity As String = ""
    Public Format As String = ""

    Public Stopbit As String = ""
    Public DelayTX As String = ""
    Public DelayRX As String = ""
    Public LineDTR As String = ""
    Public LineRTS As String = ""
    Public RTX As String = ""
    ''' <summary>
    ''' Each macro array has 14 slots, indices 0 through 13.
    ''' </summary>
    Private MacroButtonsCW(13) As Windows.Forms.Button
    Private BtnMacroStringcw(13) As String
    Private BtnMacroCaptionCW(13) As String
    Public AutoCQ As Boolean = False
    Public CWInterface As String = ""
    Private C1 As New clsCQWWCW
    Public SndCardnum As String = ""

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base form dispose even if releasing the components throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
