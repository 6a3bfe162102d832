' Declares the designer-side part of the RTTY contest form. It holds the menu, label and entry
' controls, a SQLite connection with a reusable command, and fields for a TCP listener, client,
' stream and worker thread that receive external logging data. It also keeps counters for ADIF
' import. Field initializers run when the form is constructed, before InitializeComponent, so the
' connection and the process snapshot exist before any control does.
Option Explicit On
Imports System
Imports MMVARILib
Imports System.Data.SQLite
Imports System.Math
Imports System.Threading
Imports System.Net.Sockets
Imports System.Data.OleDb
Imports Telerik.WinControls
Imports Telerik.WinControls.UI
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ContestmodeRTTY
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form is disposed even if disposing the component
        ' container throws, and the Nothing check skips that step when no container exists.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    Friend WithEvents mnuImportADIFFile As Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelp As Windows.Forms.ToolStripMenuItem
    Friend WithEvents EnglishManualToolStripMenuItem As Windows.Forms.ToolStripMenuItem
    Friend WithEvents ItalianManualToolStripMenuItem As Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label3 As Windows.Forms.Label
    Friend WithEvents lblDupe As Windows.Forms.Label
    Friend WithEvents ProgressBar1 As Windows.Forms.ProgressBar
    Friend WithEvents mnuOpenContestSetup As Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDisableFrequencyTableLookup As Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblMiscExch As Windows.Forms.Label
    Friend WithEvents txtMiscExch As Windows.Forms.TextBox
    Friend WithEvents ImportRecordToolStripMenuItem As Windows.Forms.ToolStripMenuItem

    Public IsLoaded As Boolean = False
    Public ct As ContestContact 'contains the object for contestmode
    ' di predisposizione alla connessione
    Dim dbCommand As String = ""
    Dim bindingSrc As BindingSource
    Dim dbName As String = "newlog.db;"
    Dim dbPath As String = Application.StartupPath & "\" & dbName
    Dim conString As String = DbModule.conString

    ''' <summary>
    ''' Built from the shared DbModule connection string rather than from dbPath, and only
    ''' constructed here, not opened. The command below shares this connection and starts with empty
    ''' text, so CommandText must be set before each execution.
    ''' </summary>
    Dim connection As New SQLiteConnection(conString)
    Dim command As New SQLiteCommand("", connection)
    'END
    ' start
    Public WrkingSentExchange As String = ""
    Dim sql As String = ""
    Dim startInfo As Object = New System.Diagnostics.ProcessStartInfo()
    ''' <summary>
    ''' Snapshot of running processes taken once at form construction, so it does not reflect
    ''' processes started later.
    ''' </summary>
    Dim myProcesses() As Process = Process.GetProcesses
    Public ExternalLoggingTCPIP As String = "" 'Contains the IP of client connected
    ''' <summary>
    ''' Starts at 0, with the connection flag False, meaning no external client is recorded yet.
    ''' </summary>
    Public ExternalLoggingTCPPort As Integer = 0 'Contains the port 
    Public ExternalLoggingTCPConnection As Boolean = False ' status of conneciotn
    Public ExternalLoggingTcpListener As TcpListener 'dichairiation of listener
    Public ExternalLoggingTCPClient As TcpClient 'client dichararion
    Public ExternalLoggingTCPthread As System.Threading.Thread 'thread creation to manage tcp ip external
    Public ClosingListener As Boolean = False
    Public networkStream As NetworkStream 'to receive data
    ' end
    Public DupeStatus As Boolean = False
    ''' <summary>
    ''' VB upper bounds are inclusive, so this array holds 68 rows by 3 columns, 204 slots in all.
    ''' </summary>
    Private QsoData(67, 2) As Object 'RTL for Qso Check 

    'declarations for importing ADIF
    Public ImportedQsos As Integer = 0
    Public DuplicateQsos As Integer = 0
    Private C1 As New clsCQWWRTTY
    Private C2 As New clsCQWPXRTTY
    Private c3 As New clsJARTSRTTY
    Private C4 As New clsCQWWCW
    Private c5 As New clsDX1
    Public CClass As Object

    ''' <summary>
    ''' Field initializers above run before InitializeComponent, so the WithEvents controls are
    ''' assigned only after them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
End Class
