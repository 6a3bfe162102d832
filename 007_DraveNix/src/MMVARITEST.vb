' Declares the designer-managed half of the main form: the controls and timers it hooks up with
' WithEvents, fixed-size arrays of labels, rich text boxes, panels and numbers, and the Win32
' interop used to find other windows and send them messages. Dispose releases the designer
' container first, then three further timers, and hands over to the base form in every case.
Imports GMap.NET.MapProviders
Imports System.Runtime.InteropServices
Imports GMap.NET
Imports GMap.NET.WindowsForms.Markers
Imports GMap.NET.WindowsForms
Imports System.Drawing
Imports System.ComponentModel

Imports System.Runtime.CompilerServices

Imports System.Media


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class MMVARITEST
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'Form overrides dispose to clean up the component list (its timers stop with the window).
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
            ' The three timers are disposed only when disposing is True, meaning the call came
            ' from Dispose() rather than the finalizer, so managed objects are left alone during
            ' finalization.
            If disposing Then
                SelfIdTimer.Dispose() : TimeOutTimer.Dispose() : PreambleTimer.Dispose()
            End If
        Finally
            ' Sits in Finally so the base form still releases its window handle even if one of the
            ' timer Dispose calls throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Friend WithEvents QPSK63LSBToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents tmrFirstRun As System.Windows.Forms.Timer
    Friend WithEvents TimerTrasmit As System.Windows.Forms.Timer
    Friend WithEvents ColorDialog1 As ColorDialog
    Friend WithEvents Timer_SigLvel As System.Windows.Forms.Timer
    Friend WithEvents TimerUTC As System.Windows.Forms.Timer
    Friend WithEvents wftimer As System.Windows.Forms.Timer
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents NotifyIcon1 As NotifyIcon
    Friend WithEvents ContextMenuStrip3 As ContextMenuStrip
    Friend WithEvents ToolStripMenuItem8 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem9 As ToolStripMenuItem
    Friend WithEvents ContextMenuStrip1 As ContextMenuStrip
    Friend WithEvents ToolStripMenuItem5 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As ToolStripMenuItem
    Friend WithEvents lblcrc As Label
    Friend WithEvents scalebox As PictureBox
    Friend WithEvents waterfall As PictureBox
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents GroupBox4 As GroupBox
    Friend WithEvents Panel1 As Panel
    Friend WithEvents pnlDisplay As Panel
    Friend WithEvents TableLayoutPanel5 As TableLayoutPanel
    Friend WithEvents rtfText As RichTextBox
    Friend WithEvents BtnCliarRX As Button
    Friend WithEvents BtnCliaer As Button
    Friend WithEvents BtnStopTX As Button
    Friend WithEvents BtntxRTX As Button
    Friend WithEvents BtnrxRTX As Button
    Friend WithEvents ImputAudioToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents OtputAudioToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents ContextMenuStrip2 As ContextMenuStrip
    Friend WithEvents TextBoxEx1 As TextBoxLines.TextBoxEx
    Friend WithEvents TimerRIGControl As System.Windows.Forms.Timer
    Friend WithEvents btnLog As Button
    Friend WithEvents btnClear As Button
    Friend WithEvents Label9 As Label
    Friend WithEvents cboBand As ComboBox
    Friend WithEvents Label7 As Label
    Friend WithEvents edqth As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents Panel3 As Panel
    Friend WithEvents ContextMenuStrip4 As ContextMenuStrip
    Friend WithEvents TextBoxEx2 As TextBoxLines.TextBoxEx
    Friend WithEvents BandRTX1 As GroupBox
    Friend WithEvents Btnuhf As Button
    Friend WithEvents Btn10m As Button
    Friend WithEvents Btn17m As Button
    Friend WithEvents btn40m As Button
    Friend WithEvents Btn2m As Button
    Friend WithEvents Btn6m As Button

    Public Loading As Boolean

    'MMVARI  Main Application
    Private CatchQueue As New Queue(Of String)
    Private PartialQueue As New Queue(Of String)


    Private handler As New ThreadExceptionHandler


    Dim webAddress As String


    ''' <summary>
    ''' With an upper bound of 8, each of these arrays holds nine elements, indices 0 through 8, so
    ''' a loop For i = 0 To 8 visits every slot.
    ''' </summary>
    Private CatchBuffer(8) As Label
    Private FreqBuffer(8) As Label
    Private RXBuffer(8) As RichTextBox
    Private MMLevel(8) As Panel
    Private ChanCtr As Integer
    Private fft() As Integer
    Private imd(8) As Integer
    ''' <summary>
    ''' An upper bound of 10 gives eleven flags, two more than the nine-slot arrays above.
    ''' </summary>
    Private dcd(10) As Boolean
    Private ShowMeters As Boolean
    Private myRobotFont As Drawing.Font
    Private myRobotFontBold As Drawing.Font
    Private FirstRun As Boolean
    Private PreambleTimeout As Boolean
    Private FreqArray(8) As Integer
    Private SigArray(8) As Integer
    ''' <summary>
    ''' Ten buttons, indices 0 through 9.
    ''' </summary>
    Private MacroButtons(9) As Button
    Public appenabled As Boolean
    Private lockTXRX As Boolean
    Private wfDrawing As Boolean
    Private scaleDrawing As Boolean
    Private TXCountDown As Integer
    Private SendComplete As Boolean
    Private payload As String

    Private Txt As String


    Public LabelStatus As TLabelStatus

    Private DLLVersion As String

    Private tmpTxInterval As Integer


    ''' <summary>
    ''' These are the standard Windows message numbers for WM_CLOSE (0x10) and WM_CHAR (0x102),
    ''' suitable as the Msg argument of SendMessage or PostMessage.
    ''' </summary>
    Public Const WM_CLOSE As Integer = &H10
    Public Const WM_CHAR As Integer = &H102

    Private Function IsConnectionAvailable() As Boolean
        ' GetIsNetworkAvailable returns True when any interface other than loopback or tunnel is
        ' up; it does not check that a remote host can actually be reached.
        Return System.Net.NetworkInformation.NetworkInterface.GetIsNetworkAvailable()
    End Function



    ''' <summary>
    ''' SendMessage blocks until the target window procedure returns. The String lParam is marshaled
    ''' as a pointer to text in the Auto character set, and SetLastError lets the caller read a
    ''' failure code with Marshal.GetLastWin32Error.
    ''' </summary>
    <DllImport("user32.dll", SetLastError:=True, CharSet:=CharSet.Auto)> _
    Private Shared Function SendMessage( _
    ByVal hWnd As IntPtr, _
    ByVal Msg As UInteger, _
    ByVal wParam As IntPtr, _
    ByVal lParam As String _
  ) As IntPtr
    End Function

    ''' <summary>
    ''' The same string yields the same message number in every process, so cooperating programs can
    ''' agree on a private message; a result of 0 means registration failed.
    ''' </summary>
    <DllImport("user32.dll", CharSet:=CharSet.Auto)> _
    Private Shared Function RegisterWindowMessage( _
    ByVal lpString As String _
  ) As UInteger
    End Function

    ''' <summary>
    ''' PostMessage only queues the message and returns at once without waiting for it to be
    ''' handled; False means the post failed.
    ''' </summary>
    <DllImport("user32.dll", SetLastError:=True, CharSet:=CharSet.Auto)> _
    Private Shared Function PostMessage( _
    ByVal hWnd As IntPtr, _
    ByVal Msg As UInteger, _
    ByVal wParam As IntPtr, _
    ByVal lParam As IntPtr _
  ) As Boolean
    End Function

    ''' <summary>
    ''' Returns IntPtr.Zero when no top-level window matches; passing Nothing for either argument
    ''' makes that criterion match any window.
    ''' </summary>
    Declare Auto Function FindWindow Lib "user32.dll" (ByVal lpClassName As String,
    ByVal lpWindowName As String) As IntPtr
    Public isAbort As Boolean ' Flag to stop sending the radio message
    Private WaterfallPaintType As Boolean

    Public ActiveRadioNr As Int16
    ''' <summary>
    ''' An upper bound of 12 gives thirteen strings, the same count as the Btn array below.
    ''' </summary>
    Public BandButtonsrtx1(12) As String
    ''' <summary>
    ''' Declared without a size, so it stays Nothing until it is ReDim'd or assigned, and indexing
    ''' it before then throws NullReferenceException.
    ''' </summary>
    Public BandButtonsrtx2() As String


    Public Btn(12) As Button
    ''' <summary>
    ''' Also unsized, so it is Nothing until it is ReDim'd or assigned.
    ''' </summary>
    Public Btnrtx2() As Button
    Private BtnMacroString() As String
    Private BtnMacroCaption() As String

End Class
