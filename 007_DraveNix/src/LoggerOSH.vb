' Declares the LoggerOSH form's controls and its shared fields, with no logic of its own. The
' controls are Friend WithEvents fields, so event handlers elsewhere in the partial class can
' attach to them through Handles clauses. The plain fields at the end hold data-binding, TCP and
' download state that any part of the class can read or change. None of these fields gets a value
' here, so reference-type fields stay Nothing until other code assigns them.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Net
Imports System.Net.Sockets
Imports System.IO
Imports System.Threading
Imports System.Xml.Serialization
Imports Telerik.WinControls
Imports DraveNix.RadioTime
Imports System.Data.SQLite
Imports DraveNix.A_QRZ
Imports System.Net.Mail
Imports CSAudioRecorder


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class LoggerOSH
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend scope makes these controls reachable from any code in the assembly, not only from
    ''' this form. WithEvents means that assigning a new control to one of these fields moves its
    ''' Handles-clause handlers to the new instance.
    ''' </summary>
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents TextID As System.Windows.Forms.TextBox
    Friend WithEvents DataGridView2 As System.Windows.Forms.DataGridView
    Friend WithEvents BtnCallLookup As System.Windows.Forms.Button
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents LogOptionsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOpenEditor As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents BtnSearch As System.Windows.Forms.Button
    Friend WithEvents txtKeyword As System.Windows.Forms.TextBox
    Friend WithEvents btnRefresh2 As System.Windows.Forms.Button
    Friend WithEvents BtnMovePrevius2 As System.Windows.Forms.Button
    Friend WithEvents btnMoveNext2 As System.Windows.Forms.Button
    Friend WithEvents BtnMoveFirst2 As System.Windows.Forms.Button
    Friend WithEvents BtnMoveLast2 As System.Windows.Forms.Button
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents PositionLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripProgressBar As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents mnuExportSelectedQso As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuExportAllQsos As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuImportADIFFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDeleteAllRecords As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents PrintLabelQSLToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SommaryQSOToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SummaryByModelToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Lblzone As System.Windows.Forms.Label
    Friend WithEvents LblMese As System.Windows.Forms.Label
    Friend WithEvents LblOra As System.Windows.Forms.Label
    Friend WithEvents Lbldata As System.Windows.Forms.Label
    Friend WithEvents Lblgiorno As System.Windows.Forms.Label
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread, so its handler can update labels such as
    ''' LblOra directly without marshalling.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents txtSTXString As System.Windows.Forms.TextBox
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Its type comes from the program's own namespace rather than from System.Windows.Forms, so
    ''' its behaviour is not shown here.
    ''' </summary>
    Friend WithEvents MtabControl1 As DraveNix.MTABControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents DateTimePicker10 As System.Windows.Forms.DateTimePicker
    Friend WithEvents ClubLogSentDate As System.Windows.Forms.TextBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Label76 As System.Windows.Forms.Label
    Friend WithEvents Label79 As System.Windows.Forms.Label
    Friend WithEvents Label78 As System.Windows.Forms.Label
    Friend WithEvents Label77 As System.Windows.Forms.Label
    Friend WithEvents CurrentDXCCToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' Dim at class level makes this field Private. It is declared without New, so it stays Nothing
    ''' until some code assigns a BindingSource, and reading its members before then throws a
    ''' NullReferenceException.
    ''' </summary>
    Dim bindingSrc As BindingSource

    ' Declare TcpListener, TcpClient, and Thread objects.
    Public ExternalLoggingTcpListener As TcpListener
    ''' <summary>
    ''' These fields are Public, so other forms can read or replace the connection objects, and each
    ''' one is Nothing until it is assigned.
    ''' </summary>
    Public ExternalLoggingTCPClient As TcpClient
    ''' <summary>
    ''' Code running on a thread other than the UI thread must not touch the form's controls
    ''' directly; it has to marshal through Invoke or BeginInvoke.
    ''' </summary>
    Public ExternalLoggingTCPthread As Thread
    ''' <summary>
    ''' The fields are not WithEvents, so nothing can be attached to them with a Handles clause.
    ''' </summary>
    Public networkStream As NetworkStream


    ''' <summary>
    ''' The WebClient field is not WithEvents either, so any handler for its events has to be
    ''' attached with AddHandler.
    ''' </summary>
    Dim wc As WebClient
    Dim strm As Stream
    ''' <summary>
    ''' DateTime is a value type, so this field holds DateTime.MinValue rather than Nothing until it
    ''' is assigned.
    ''' </summary>
    Dim SessionTime As DateTime

End Class
