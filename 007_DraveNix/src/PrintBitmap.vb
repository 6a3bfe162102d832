Imports System.Reflection
Imports System.Runtime.CompilerServices

''' <summary>
''' Pictures of the print windows' panels (labels, QSL card, designed QSL). Mono's
''' Control.DrawToBitmap paints the control at the bitmap's origin but clips it to the control's
''' place in its parent, and paints none of the controls inside it; so each control is painted here
''' by its own paint routines at its place, then the controls inside it, last (bottom) first.
''' </summary>
Module PrintBitmap

    Private Sub Paint(ctrl As Control, pea As PaintEventArgs, name As String)
        Dim m As MethodInfo = GetType(Control).GetMethod(name, BindingFlags.Instance Or BindingFlags.NonPublic, Nothing, {GetType(PaintEventArgs)}, Nothing)
        If m IsNot Nothing Then m.Invoke(ctrl, {pea})
    End Sub

    <Extension()>
    Public Sub DrawWithChildren(ctrl As Control, bmp As Bitmap, target As Rectangle)
        Using g As Graphics = Graphics.FromImage(bmp)
            g.SetClip(New Rectangle(target.X, target.Y, Math.Min(target.Width, ctrl.Width), Math.Min(target.Height, ctrl.Height)))
            g.TranslateTransform(target.X, target.Y)
            Dim pea As New PaintEventArgs(g, New Rectangle(0, 0, ctrl.Width, ctrl.Height))
            Paint(ctrl, pea, "OnPaintBackground")
            Paint(ctrl, pea, "OnPaintInternal")   ' Mono's own drawing of some controls
            Paint(ctrl, pea, "OnPaint")
        End Using
        For i As Integer = ctrl.Controls.Count - 1 To 0 Step -1
            Dim child As Control = ctrl.Controls(i)
            If child.Visible Then
                child.DrawWithChildren(bmp, New Rectangle(target.X + child.Left, target.Y + child.Top, child.Width, child.Height))
            End If
        Next
    End Sub

End Module
