' Declares the form's shared state and its constructor and disposal: a SQLite connection and
' command, a process snapshot, external-logging and UDP settings, lookup tables and button arrays.
' Field initializers run when the form is constructed, before InitializeComponent, so the
' connection object already exists, though unopened, for the other partial-class members.
Imports System.Data.SQLite
Imports System.Net.Sockets
Imports System.Threading
Imports MMVARILib
Imports Telerik.WinControls
Imports Telerik.WinControls.UI
Imports System.ComponentModel
Imports System.IO.Ports
Imports System.Data.Common
Imports Chilkat
Imports System.Security.Permissions
Imports Microsoft.Win32
Imports GMap.NET.MapProviders


Partial Public Class NewLogSQLite
    Inherits System.Windows.Forms.Form

    Dim dbCommand As String = ""

    ' SQLite

    Dim connection As New SQLiteConnection(conString)
    ''' <summary>
    ''' Bound to the connection with empty text, so it holds no statement until its CommandText is
    ''' set.
    ''' </summary>
    Dim command As New SQLiteCommand("", connection)
    Private sql As String = ""

    Dim startInfo = New ProcessStartInfo
    ''' <summary>
    ''' The list of running processes is captured once at construction and is not refreshed here.
    ''' </summary>
    Private myProcesses As Process() = Process.GetProcesses()


    Public ExternalLoggingTCPIP As String = ""
    Public ExternalLoggingTCPPort As Integer = 0
    Public ExternalLoggingTCPConnection As Boolean = False
    Public ClosingListener As Boolean = False

    ''' <summary>
    ''' VB bounds are inclusive upper bounds, so this is 70 rows by 3 columns.
    ''' </summary>
    Public QsoData(69, 2) As String
    Public Username As String = ""
    Public Password As String = ""
    Public SessionKey As String = ""
    Public ErrorMessage As String = ""

    Dim HamQTHData As New DataSet("HamQTH")
    Private XMLString As String = ""
    Private XMLError As String = ""


    Public N1MMUDPIpAdress As String = ""
    Public N1MMUDPIPPort As String = ""
    Public N1MMUDPEnabled As Boolean = False
    Public N1MMUDPDoLookup As Boolean = False

    ''' <summary>
    ''' Upper bounds give 86, 51 and 17 slots respectively.
    ''' </summary>
    Public ARRLSects(85) As String
    Public USStates(50) As String
    Public VEProvs(16) As String

    Public MessageList As Queue = New Queue

    Public Processing As Boolean = False
    ''' <summary>
    ''' Two slots, indexes 0 and 1.
    ''' </summary>
    Public Threadtask(1) As Threading.Thread

    ''' <summary>
    ''' Both arrays have 14 slots, indexes 0 to 13, so one index can pair a name with a button.
    ''' </summary>
    Public BandButtons(13) As String
    Public Btn(13) As Button

    ''' <summary>
    ''' Two candidate paths to the same executable, one under each Program Files folder.
    ''' </summary>
    Public OmniFileName1 As String = "C:\Program Files\Afreet\OmniRig\OmniRig.EXE"
    Public OmniFileName2 As String = "C:\Program Files (x86)\Afreet\OmniRig\OmniRig.EXE"

    Public TelnetCommandUDPIpAdress As String = "127.0.0.1"
    Public TelnetCommandUDPIPPort As String = "55100"
    Public TelnetCommandUDPEnabled As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Clean up any resources being used.
    ''' </summary>
    ''' <param name="disposing">true if managed resources should be disposed; otherwise, false.</param>
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes the base disposal run even if components.Dispose throws; when disposing is
        ' False, managed components are left untouched.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
