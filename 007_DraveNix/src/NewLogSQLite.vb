' Declares part of the NewLogSQLite form: its menu items and group box, plus the network,
' web-session and rig-control state that the form's methods share. Declaring the controls
' WithEvents lets any method of the class handle their events with a Handles clause. The TCP
' listener, client, thread and stream are Public, so code outside the form can reach the same
' external-logging connection objects. The OmniRig region gives named bit flags and status codes
' in place of raw numbers.
Imports System.Threading
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports System.Data.SQLite
Imports System.Data.OleDb
Imports System.Net
Imports System.Net.Sockets
Imports System.IO.Ports
Imports System.Runtime.InteropServices
Imports System.IO
Imports System.Data.SqlClient
Imports System.ComponentModel
Imports GMap.NET
Imports GMap.NET.MapProviders
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.Markers
Imports Telerik.WinControls.Data
Imports NewLogOSH.MainHelper

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class NewLogSQLite
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents UTILITIToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WorMapAmplifaierToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOpenPSK As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDebug As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDebugOn As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDebugOff As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WA7BNMToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VOACAPONLINEToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HAMSPOTToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents QRZToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintQSLLabelToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MMVARIToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CwReaderToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DigitalExpressToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContestModeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PSKREPORTERToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDisableFrequencyTableLookup As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CHATROOMToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuClublog As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents ResetYourToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HRDLogNETToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    Private bindingSrc As BindingSource


    ''' <summary>
    ''' These four are Public and belong together: a listener that accepts a client, the client's
    ''' stream, and a thread that can run the connection off the UI thread.
    ''' </summary>
    Public ExternalLoggingTcpListener As System.Net.Sockets.TcpListener
    Public ExternalLoggingTCPClient As System.Net.Sockets.TcpClient
    Public ExternalLoggingTCPthread As Thread
    Public networkStream As System.Net.Sockets.NetworkStream
#Region "VARIABILI QRZ"
    Private wc As WebClient
    Private strm As Stream
    Private SessionTime As Date
    Private ct As Contact
#End Region

    Public N1MMUdpClient As UdpClient
#Region "Worldmap Variables"


#End Region
    ''' <summary>
    ''' This Private UdpClient is separate from the Public TelnetCommandUdpClient further down, so
    ''' the two can be bound or disposed independently.
    ''' </summary>
    Private TelnetCommandUDPMessanger As System.Net.Sockets.UdpClient
#Region "Band Buttons"
#End Region
#Region "OMNIRIG"
    Private OurRigNo As Integer
    ''' <summary>
    ''' Each PM_ value is a distinct power of two, from 1 up to 4194304, so values can be combined
    ''' with Or and tested with And. For example, PM_FREQA Or PM_FREQB gives 12, and 12 And PM_FREQB
    ''' gives 8, which is nonzero, so that flag is set.
    ''' </summary>
    Const PM_UNKNOWN = 1
    Const PM_FREQ = 2
    Const PM_FREQA = 4
    Const PM_FREQB = 8
    Const PM_PITCH = 16
    Const PM_RITOFFSET = 32
    Const PM_RIT0 = 64
    Const PM_VFOAA = 128
    Const PM_VFOAB = 256
    Const PM_VFOBA = 512
    Const PM_VFOBB = 1024
    Const PM_VFOA = 2048
    Const PM_VFOB = 4096
    Const PM_VFOEQUAL = 8192
    Const PM_VFOSWAP = 16384
    Const PM_SPLITON = 32768
    Const PM_SPLITOFF = 65536
    Const PM_RITON = 131072
    Const PM_RITOFF = 262144
    Const PM_XITON = 524288
    Const PM_XITOFF = 1048576
    Const PM_RX = 2097152
    Const PM_TX = 4194304
    ''' <summary>
    ''' The ST_ values run 0 to 3 and overlap as bits, for example 3 is 1 Or 2. Compare them with =
    ''' and not with And.
    ''' </summary>
    Const ST_NOTCONFIGURED = 0
    Const ST_DISABLED = 1
    Const ST_PORTBUSY = 2
    Const ST_NOTRESPONDING = 3
    ''' <summary>
    ''' Both names are typed Object, so calls through them are late-bound and are checked only at
    ''' run time.
    ''' </summary>
    Dim picData, cmd As Object
#End Region
#Region "TelnetCommand"
    Public TelnetCommandUdpClient As UdpClient
#End Region
End Class
