' Windows form whose constructor builds its controls, and which keeps status flags and six-slot
' button arrays, releasing its component container on disposal.
Partial Public Class QRZ
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    Dim Loading As Boolean = False
    Public FoundCallData As Boolean = False
    Public Loggedin As Boolean = False
    ''' <summary>
    ''' A bound of 5 gives six elements, indexed 0 to 5, matching BtnCaption and BtnString.
    ''' </summary>
    Dim Btn(5) As Button
    Public BtnCaption(5) As String
    Public BtnString(5) As String

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then components.Dispose()
        Finally
            ' Sits in Finally so base disposal still runs if disposing the components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
