' Partial Windows Forms class that declares the form's menu items, timers, status labels and
' macro-button arrays, along with fixed integer codes for view types, errors, transmit states and
' commands, PTT lines and collection modes. Dispose releases the designer-held components and then
' always defers to the base form. The remaining fields are shared mutable state covering
' frequencies, colours, drag tracking, multi-receive settings and the auto-CQ flag and interval,
' which start at their declared defaults until something assigns them.
Imports System.IO.Ports
Imports System.Net.Sockets
Imports System.Globalization
Imports AxMMVARILib

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class MainMMV
    Inherits System.Windows.Forms.Form

    'MMVARI Interface Form
    'This form is the basic interface form between the DraveNix arena and Pigpen

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally ensures the base Form still releases its window handle even if disposing a
        ' component throws.
        Try
            ' When disposing is False the call comes from finalization, so managed components are
            ' left alone; components stays Nothing if the designer never created any.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents mnuFFTType3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFFTType4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFFTScale As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFFTScaleType0 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFFTScaleType1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MMVARIScaleTimer As System.Windows.Forms.Timer
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents Label As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents LTiming As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents mnuRXWindowRtClick As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuCMCall As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCMName As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCMRSTRcvd As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCMCQZone As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCMITUZone As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCMGridSquare As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCMState_Prov As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCMRcvdNr As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AutoCQTimer As System.Windows.Forms.Timer
    Friend WithEvents mnuAutoCQ As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuEnableAutoCQ As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSetAutoCQTime As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' Being Shared, this event belongs to the class rather than to any instance, so subscribers
    ''' stay attached across every MainMMV form until they explicitly remove their handler.
    ''' </summary>
    Public Shared Event DigitalCallClicked As DigitalCallClickedEventHandler

    ''' <summary>
    ''' Long is 64-bit in VB.NET, so this field can hold a handle value at full pointer width on
    ''' 64-bit Windows.
    ''' </summary>
    Private g_dwHandle As Long
    Private g_dwXmitSelPos As Long
    Private g_wPopupFreq As Integer

    ''' <summary>
    ''' View type codes run from 0 to 4 with no gaps; each untyped Const takes Integer from its
    ''' literal.
    ''' </summary>
    Private Const viewtypeFFT = 0
    Private Const viewtypeWATER = 1
    Private Const viewtypeWAVE = 2
    Private Const viewtypeFREQERR = 3
    Private Const viewtypeSMALWATER = 4

    ''' <summary>
    ''' Error codes start at 1, so a value of 0 matches none of them.
    ''' </summary>
    Private Const errLostRX = 1
    Private Const errorLostTX = 2
    Private Const errorSoundOpen = 3
    Private Const errComOpen = 4

    ''' <summary>
    ''' The transmit state codes share the values 0, 1, 2 and 4 with the cmdtx codes below, but
    ''' value 3 means WAIT here and CW there, so the two sets are not interchangeable.
    ''' </summary>
    Private Const txstateRX = 0
    Private Const txstateTX = 1
    Private Const txstateREQRX = 2
    Private Const txstateWAIT = 3
    Private Const txstateTONE = 4

    Private Const cmdtxRX = 0
    Private Const cmdtxTX = 1
    Private Const cmdtxREQRX = 2
    Private Const cmdtxCW = 3
    Private Const cmdtxTONE = 4

    Private Const collectNONE = 0
    Private Const collectSYNC = 1
    Private Const collectWAVE = 2

    Private Const pttlineRTS = 0
    Private Const pttlineDTR = 1
    Private Const pttlineTXD = 2

    ''' <summary>
    ''' Both separators are read once, when the instance is created, and ReadOnly keeps them fixed,
    ''' so later changes to CurrentCulture are not reflected.
    ''' </summary>
    Public ReadOnly decimalSeparator As String = CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator
    Public ReadOnly thousandSeparator As String = CultureInfo.CurrentCulture.NumberFormat.NumberGroupSeparator

    Private MMVARIType As String = ""
    Private MMVARIFSKPortType As String = ""
    Private MMVARIPTTPort As String = ""
    Private SignalLine As String = ""

    Dim Hostform As Object
    Public MyInterfacenr As Short

    Public SndCardnum As String = ""

    Private ab1 As Short = 0 '0=no, 1=A1, 2=A2

    Private ab2 As Short = 0 '0=no, 1=B1, 2=B2

    ''' <summary>
    ''' In VB.NET a single As clause applies to every name in the list, so base1 and base12 are both
    ''' Long; the same applies on the SigLevel and spectrum boundary lines.
    ''' </summary>
    Private base1, base12 As Long

    Private SigLevel0, SigLevel1, SigLevel2, SigLevel3, SigLevel4, SigLevel5 As Integer

    Private indicator As Integer

    ''' <summary>
    ''' The non-generic Queue stores items as Object, so anything dequeued must be cast back to its
    ''' actual type.
    ''' </summary>
    Private MessageList As New Queue ' single message buffer

    Private WorkProcessing As Boolean = False

    Public CallsignHighlightColor As Color 'this is the new dravenix color (defined somewhere)

    Public MyCallsignColor As Color 'defined in mmvari form

    Public Alignfreq As Integer

    Public ReceiveFreq As Integer

    Public Loading As Boolean = False

    Private sChar As String

    Public MMVARIColorsLoaded As Boolean = False

    Public RTTYSpectrumUBoundry, RTTYSpectrumLBoundry, OtherSpectrumUBoundry, OtherSpectrumLBoundry As Integer

    Public dblF1, dblF2 As Double

    Public XmviewMouseDown As Boolean       'drag the narrowband signal

    Public XmviewStdragFreq As Integer

    Public XmviewEndragFreq As Integer

    Public XmviewDragging As Boolean

    Public BandpassOnOff As Boolean


    Public UseMultiRX As Boolean

    Dim DisplayCaptionFreq As String

    Public RadioNr As Short

    Public TotalMultiRxChannels As Integer

    Public ChannelSpacing As Integer

    Public MultiRXFormLoaded As Boolean

    Private XMMVVIEWRadioFreq As Double

    Public WFFreq As Integer

    Public ActiveMode As String = ""
    Public Test1 As String = ""
    '=======Macro Buttons Variables added 2/8/2025=======
    Private MacroButtons(13) As Button 'Button Array
    ''' <summary>
    ''' Declaring with a bound of 13 gives 14 slots (indices 0 to 13), matching the MacroButtons
    ''' array so that one index addresses a button, its macro text and its caption together.
    ''' </summary>
    Private BtnMacroString(13) As String 'To save the macro string
    Private BtnMacroCaption(13) As String 'To save the macro caption. for example "CQ"
    Private Txt As String = ""
    Public AutoCQ As Boolean = False

    ''' <summary>
    ''' This has no initializer, so it stays 0 until assigned.
    ''' </summary>
    Public AutoCQTime As Integer

    Public SentF1 As Boolean = False
End Class
