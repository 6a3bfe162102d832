Imports System.Runtime.CompilerServices

''' <summary>
''' Pictures of the print windows' panels (labels, QSL card, designed QSL). Mono's
''' Control.DrawToBitmap paints only the control itself, not the controls inside it, so the
''' children are drawn on top, each at its own place, last (bottom) first.
''' </summary>
Module PrintBitmap

    <Extension()>
    Public Sub DrawWithChildren(ctrl As Control, bmp As Bitmap, target As Rectangle)
        ctrl.DrawToBitmap(bmp, target)
        For i As Integer = ctrl.Controls.Count - 1 To 0 Step -1
            Dim child As Control = ctrl.Controls(i)
            If child.Visible Then
                child.DrawWithChildren(bmp, New Rectangle(target.X + child.Left, target.Y + child.Top, child.Width, child.Height))
            End If
        Next
    End Sub

End Module
