Imports System.Data.SQLite

Partial Public Class LoggerOSH
    Inherits System.Windows.Forms.Form

#Region "Variables"

    'Wird vom Windows Form-Designer benötigt.

    ''' <summary>
    ''' Decides whether the record identifier is bound. It is compared to "UPDATE" without regard to
    ''' letter case.
    ''' </summary>
    Dim dbCommand As String = ""
    Dim connection As New SQLiteConnection(DbModule.conString)
    ''' <summary>
    ''' Shares the connection above, which is not opened here.
    ''' This one command object is reused for every save, which is why its parameters are cleared
    ''' before each rebinding.
    ''' </summary>
    Dim command As New SQLiteCommand("", connection)
    ''' <summary>
    ''' Holds the statement that becomes the command text. Its placeholders must match the parameter
    ''' names added below.
    ''' </summary>
    Dim sql As String = ""
    Dim startInfo = New ProcessStartInfo()
    ''' <summary>
    ''' Snapshot taken once at construction; processes started or ended later are not reflected.
    ''' </summary>
    Dim myProcesses() As Process = Process.GetProcesses()
    Public ExternalLoggingTCPIP As String = ""
    Public ExternalLoggingTCPPort As Integer = 0
    Public ExternalLoggingTCPConnection As Boolean = False
    Public ClosingListener As Boolean = False

    ''' <summary>
    ''' Bounds are upper indices: 75 by 3 untyped elements, indexed 0 to 74 and 0 to 2.
    ''' </summary>
    Public QsoData(74, 2)
    Public Username As String = ""
    Public Password As String = ""
    Public SessionKey As String = ""
    Public ErrorMessage As String = ""
    Dim HamQTHData As New DataSet("HamQTH")
    Dim XMLString As String = ""
    Dim XMLError As String = ""
    Public ActiveRadioNr As Short = 0
    ''' <summary>
    ''' Upper bound 13 gives 14 slots, the same count as Btn.
    ''' </summary>
    Public BandButtons(13) As String
    Public Btn(13) As System.Windows.Forms.Button
    Public MarkLOTWSend As Boolean = False
    Public MarkeQslSend As Boolean = False
    Public markeQSLCSend As Boolean = False
    Public markQRZSend As Boolean = False
    Public MarkClublogSend As Boolean = False
    Public MarkHRDLogSend As Boolean = False
    Public ImportedQsos As Integer = 0
    Public DuplicateQsos As Integer = 0


#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally ensures the base form still disposes even if disposing components throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
