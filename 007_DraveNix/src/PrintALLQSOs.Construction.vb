' Holds a form whose rows are each made of eight labels and one panel, and gathers those controls
' into parallel arrays so that one index addresses one row. CreateArrays finds them by name, so it
' only works after InitializeComponent has created them.
Partial Public Class PrintALLQSOs
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each array has upper bound 24, so 25 slots, but CreateArrays fills only 0 to 23 and index 24
    ''' stays Nothing.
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

    ''' <summary>
    ''' Fills the nine label arrays with the designer's controls of the same name and number 0 to 23
    ''' (LblMyCall0, LabelDXCall0, ... Panel23).
    ''' </summary>
    Private Sub CreateArrays()
        ' Find searches nested containers too, and (0) throws when no control has the name, so all
        ' 216 names must exist.
        For i As Integer = 0 To 23
            LblMyCall(i) = CType(Controls.Find("LblMyCall" & i, True)(0), Label)
            LabelDXCall(i) = CType(Controls.Find("LabelDXCall" & i, True)(0), Label)
            LblDayQso(i) = CType(Controls.Find("LblDayQso" & i, True)(0), Label)
            LblUTC(i) = CType(Controls.Find("LblUTC" & i, True)(0), Label)
            LabelFREQ(i) = CType(Controls.Find("LabelFREQ" & i, True)(0), Label)
            LabelMode(i) = CType(Controls.Find("LabelMode" & i, True)(0), Label)
            LabelRST(i) = CType(Controls.Find("LabelRST" & i, True)(0), Label)
            labelMyName(i) = CType(Controls.Find("labelMyName" & i, True)(0), Label)
            Panel(i) = CType(Controls.Find("Panel" & i, True)(0), Panel)
        Next
    End Sub

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Finally runs the base Form's disposal even when disposing components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
