Partial Public Class PrintALLQSOs
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' VB bounds are inclusive, so (24) gives 25 slots, indices 0 to 24: one per label on a page.
    ''' </summary>
    Public LblMyCall(24) As System.Windows.Forms.Label
    Public LabelDXCall(24) As System.Windows.Forms.Label
    Public LblDayQso(24) As System.Windows.Forms.Label
    Public LblUTC(24) As System.Windows.Forms.Label
    Public LabelFREQ(24) As System.Windows.Forms.Label
    Public LabelMode(24) As System.Windows.Forms.Label
    Public LabelRST(24) As System.Windows.Forms.Label
    Public labelMyName(24) As System.Windows.Forms.Label
    Public Panel(24) As System.Windows.Forms.Panel

    Public LabelsPrinted As Short = 0

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally lets the base form dispose even when disposing the components throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
