' Sets up the form's designer-built controls on construction and releases its component container,
' then the base form, on disposal.
Imports System.Drawing.Printing
Imports System.Net.Mail
Imports Telerik.WinControls.UI

Partial Public Class Form1SummaryMAIN
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Private DT As New System.Data.DataTable
    Private DT2 As New System.Data.DataTable
    Private DT3 As New System.Data.DataTable
    Private DT4 As New System.Data.DataTable
    Private DT5 As New System.Data.DataTable
    Private DT6 As New System.Data.DataTable
    Private DT7 As New System.Data.DataTable
    Private DT8 As New System.Data.DataTable

    Public Sub New()
        InitializeComponent()
    End Sub

    'Component overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are freed only on an explicit Dispose call, not from a finalizer, and
            ' only if a container exists.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sits in Finally so the base form is still disposed if releasing components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
