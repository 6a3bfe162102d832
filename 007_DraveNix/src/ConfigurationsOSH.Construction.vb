' Sets up the form's controls on construction, holds string fields that start empty, and on
' disposal releases its component container before the base form cleanup.
Imports System.Data.SQLite
Imports System.ComponentModel
Imports Telerik.WinControls


Partial Public Class ConfigurationsOSH
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Private dbCommand As String = ""
    ''' <summary>
    ''' Each of these fields starts as an empty string rather than Nothing.
    ''' </summary>
    Private Sql As String = ""
    Private CurrentBand As String = ""
    Private CurrentMode As String = ""
    Private CurrentLowFreq As String = ""
    Private CurrentHighFreq As String = ""
    Private CurrentReport As String = ""
    Private CurrentRadioMode As String = ""
    Public SndCardnum As String = ""

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The container is released only on explicit disposal, not from a finalizer, and is
            ' skipped when it is Nothing.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Running this in Finally means the base form still cleans up even if releasing the
            ' container throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
