' Holds the form's state flags, a Telnet client whose events the form can handle, a spot queue,
' and the constructor and disposal that create and release designer components.
Imports System.Runtime.Serialization.Formatters.Binary
Imports DraveNix.Utility
Imports System.Data.SQLite
Imports System.Net.Sockets
Imports Telerik.WinControls

Partial Class Form1
    Inherits System.Windows.Forms.Form

    Dim BtnMacros As New System.Collections.Specialized.NameValueCollection

    Public SetLogCallsign As Boolean = False
    Public SetmodebyName As Boolean = False
    Public SetModemCarrier As Boolean = False
    Public SetRFCarrier As Boolean = False
    Public SetRigMode As Boolean = False
    Public SetWaterfallSideband As Boolean = False
    ''' <summary>
    ''' WithEvents lets Handles clauses on this form bind to events raised by this client instance.
    ''' </summary>
    Private WithEvents TelnetOSH As DraveNix.TCPClient1 = New TCPClient1()
    Public workString As String = ""
    Public GettingRadioInfo As Boolean = False

    Dim SpotList As New Queue
    Dim ProcessingSpots As Boolean = False
    Dim dbCommand As String = ""

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally runs the base disposal even if disposing components throws.
        Try
            If disposing AndAlso components IsNot Nothing Then components.Dispose()
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
