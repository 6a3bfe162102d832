' Declares the designer half of the main window: the controls wired with WithEvents so that their
' events can be bound with Handles clauses, a shared spot-click event, two Win32 imports, and
' form-wide state fields shared across the partial class. The imports bring in the telnet,
' mapping, charting, Telerik grid, SQLite, SQL Server and serial-port namespaces for the class's
' other code.
Imports DraveNix.Telnet
Imports System.Media
Imports System.Threading
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Runtime.InteropServices
Imports GMap.NET
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.Markers
Imports GMap.NET.MapProviders
Imports System.Security.Cryptography
Imports System.Data.SqlClient
Imports System.Data.SQLite
Imports Telerik.WinControls.GridView
Imports Telerik.WinControls
Imports System.IO.Ports
Imports Telerik.WinControls.UI
Imports System.Drawing.Text


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class Form1
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents OSHAudioFreqCW As System.Windows.Forms.TextBox
    Friend WithEvents IZ4DataClusterDataSetBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents IZ4DataClusterDataSet As Global.DraveNix.IZ4DataClusterDataSet
    Friend WithEvents AnnouncementToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAnnounceFull As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAnnounceLocal As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPostDXSpot As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Column objects for a spot grid, one per field of a spot, from callsign through to the extra
    ''' DX information column.
    ''' </summary>
    Friend WithEvents Callsign As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Frequency As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Comment As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DXCC As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Spotter As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Time As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Mode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RadioMode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DXInfo As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' ColorStat plus eight numbered status-strip labels; Color8 is declared ahead of Color7, but
    ''' field declaration order has no effect on where they appear.
    ''' </summary>
    Friend WithEvents ColorStat As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Color1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Color2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Color3 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Color4 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Color5 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Color6 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Color8 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Color7 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabelWWv As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TimerWWv As System.Windows.Forms.Timer
    Friend WithEvents DXCCInfo As System.Windows.Forms.ToolStripStatusLabel

    ''' <summary>
    ''' Because it is Private Shared, this single event belongs to the class rather than to any one
    ''' Form1 instance, and TelnetSpotClickedEventHandler fixes the signature that handlers must
    ''' match.
    ''' </summary>
    Private Shared Event TelnetSpotClicked As TelnetSpotClickedEventHandler
    ''' <summary>
    ''' Declare Auto lets the runtime choose the ANSI or Unicode export of PlaySound from winmm.dll,
    ''' and a nonzero return means the sound was started.
    ''' </summary>
    Private Declare Auto Function PlaySound Lib "winmm.dll" (ByVal lpszSoundName As String, ByVal hModule As Integer, ByVal dwFlags As Integer) As Integer
    Private Declare Function LockWindowUpdate Lib "user32" (ByVal hWnd As Long) As Long
    ''' <summary>
    ''' This dwFlags bit tells PlaySound that lpszSoundName is a file path rather than a system
    ''' alias or resource name.
    ''' </summary>
    Private Const SND_FILENAME As Integer = &H20000
    Public SQL As String
    Public workingFreq As Double
    Dim Btn As Integer
    Public CheckName As Boolean
    Public GetMainFreq As Boolean
    Public GetRadioModes As Boolean
    Public GetRigMode As Boolean
    Public KeyBuffer As String
    Public paused As Boolean
    Public pausedtext As String
    Public RowIndex As Integer
    ''' <summary>
    ''' The values array is declared without a size, so it stays Nothing until assigned, and
    ''' indexing it first raises a NullReferenceException.
    ''' </summary>
    Dim values() As String
    Public oldfreq As Double
    Public OldCQFreq As Double
    Public OldQSXFreq As Double
    Public OldFreqBand As Long
    Dim baseFreq As Double
    Dim MaxFreq As Double
    Dim StepSize As Integer
    Dim LastStepSize As Double
    Dim lastfreq As Double
    Dim LastPainted As Long
    Dim ForceTicks As Boolean
    Public MaxWidth As Integer
    Dim ClickIndex As Integer
    Dim Initializing As Boolean
    Dim myowner As Long
    Dim AlreadyPainting As Boolean
    Dim ShiftDownSo2R As Boolean
    ''' <summary>
    ''' These label arrays also start as Nothing and must be ReDim'd or assigned before any element
    ''' is used.
    ''' </summary>
    Dim FreqLbl() As System.Windows.Forms.Label
    Dim Calllbl() As System.Windows.Forms.Label

    ''' <summary>
    ''' Since this BindingSource field is declared without WithEvents, its events can only be
    ''' handled by attaching handlers with AddHandler.
    ''' </summary>
    Dim bindingSrc As System.Windows.Forms.BindingSource

End Class
