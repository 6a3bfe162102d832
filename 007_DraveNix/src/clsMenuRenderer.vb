' Paints a custom look for menus and tool strips by overriding ToolStripRenderer hooks, which
' WinForms calls for each strip and item as it paints. Most overrides let the base renderer draw
' first and then paint their own gradients, borders and lines on top, using colours read from
' clsColors, so the last fill wins. The arrow hook works the other way round: it changes the arrow
' colour before handing off to the base. Text colour is forced to black when strips and items are
' initialized, and again whenever a menu item highlight is painted.
Imports System.Drawing.Drawing2D

Public Class clsMenuRenderer
    Inherits ToolStripRenderer

    Protected Overrides Sub InitializeItem(item As ToolStripItem)
        MyBase.InitializeItem(item)
        item.ForeColor = Color.Black
    End Sub

    Protected Overrides Sub Initialize(toolStrip As ToolStrip)
        MyBase.Initialize(toolStrip)
        toolStrip.ForeColor = Color.Black
    End Sub

    Protected Overrides Sub OnRenderToolStripBackground(e As ToolStripRenderEventArgs)
        MyBase.OnRenderToolStripBackground(e)
        ' Define a new gradientbrush to paint the tool strip background.
        Dim toolStripBrush As LinearGradientBrush = Nothing

        ' The gradient runs left to right across the affected bounds, so its colours stretch with
        ' the strip's width.
        toolStripBrush = New LinearGradientBrush(e.AffectedBounds, clsColors.clrHorBG_GrayBlue, clsColors.clrHorBG_White, LinearGradientMode.Horizontal)

        'Fill the affected bounds.
        e.Graphics.FillRectangle(toolStripBrush, e.AffectedBounds)
        ' Disposed by hand after the fill because it is not declared in a Using block.
        toolStripBrush.Dispose()


    End Sub
    Protected Overrides Sub OnRenderImageMargin(e As ToolStripRenderEventArgs)
        MyBase.OnRenderImageMargin(e)


        ' Define a new gradientbrush to paint the image margin.
        Using toolStripBrush As LinearGradientBrush = New LinearGradientBrush(e.AffectedBounds, clsColors.clrImageMarginWhite, clsColors.clrImageMarginBlue, LinearGradientMode.Horizontal)

            'Define a new brush to paint the border rectangle.
            Using whiteBrush As SolidBrush = New SolidBrush(clsColors.clrImageMarginLine)

                Using whiteBrush2 As SolidBrush = New SolidBrush(Color.White)
                    'Declare a new rectangle to draw the border.
                    Dim whiteBorder As Rectangle = New Rectangle(e.AffectedBounds.Width, 2, 1, e.AffectedBounds.Height)
                    Dim whiteBorder2 As Rectangle = New Rectangle(e.AffectedBounds.Width + 1, 2, 1, e.AffectedBounds.Height)
                    Using fillbrush As New SolidBrush(clsColors.clrSubmenuBG)
                        ' rect0 covers the whole drop-down, so the submenu colour shows wherever
                        ' the margin gradient does not reach.
                        Dim rect0 As New Rectangle(0, 0, e.ToolStrip.Width, e.ToolStrip.Height)
                        Using myPen As New Pen(clsColors.clrMenuBorder)
                            ' One pixel narrower than the strip because DrawRectangle with a 1px
                            ' pen covers width + 1 pixels; it is also inset by 1 at the top and
                            ' bottom.
                            Dim rect As New Rectangle(0, 1, e.ToolStrip.Width - 1, e.ToolStrip.Height - 2)
                            ' Order matters: the full background goes down first, then the margin
                            ' gradient, then the margin lines, then the outline, each painting
                            ' over the one before.
                            e.Graphics.FillRectangle(fillbrush, rect0)
                            'Fill the affected bounds.
                            e.Graphics.FillRectangle(toolStripBrush, e.AffectedBounds)

                            e.Graphics.FillRectangle(whiteBrush, whiteBorder)
                            e.Graphics.FillRectangle(whiteBrush2, whiteBorder2)
                            e.Graphics.DrawRectangle(myPen, rect)
                        End Using
                    End Using
                End Using
            End Using
        End Using

    End Sub

    Protected Overrides Sub OnRenderItemCheck(e As ToolStripItemImageRenderEventArgs)
        MyBase.OnRenderItemCheck(e)

        ' Both branches paint the same box and differ only in the colour of the outer square.
        If e.Item.Selected Then

            'Fill the rectangle of the PIC.
            Dim borderCheck As Rectangle = New Rectangle(3, 1, 20, 20)
            Dim OutSidePIC As Rectangle = New Rectangle(4, 2, 18, 18)
            Using whiteBrush As SolidBrush = New SolidBrush(clsColors.clrToolstripBtn_Border)
                Using silverBrush As SolidBrush = New SolidBrush(clsColors.clrCheckBG)
                    e.Graphics.FillRectangle(whiteBrush, borderCheck)
                    e.Graphics.FillRectangle(silverBrush, OutSidePIC)
                    'Draw the image on top of the PIC.
                    e.Graphics.DrawImage(e.Image, New Point(5, 3))
                End Using
            End Using
        Else
            'Fill the rectangle of the PIC.
            Dim borderCheck As Rectangle = New Rectangle(3, 1, 20, 20)
            Dim OutSidePIC As Rectangle = New Rectangle(4, 2, 18, 18)
            Using whiteBrush As SolidBrush = New SolidBrush(clsColors.clrSelectedBG_Drop_Border)
                Using silverBrush As SolidBrush = New SolidBrush(clsColors.clrCheckBG)
                    e.Graphics.FillRectangle(whiteBrush, borderCheck)
                    e.Graphics.FillRectangle(silverBrush, OutSidePIC)
                    'Draw the image on top of the PIC.
                    e.Graphics.DrawImage(e.Image, New Point(5, 3))
                End Using
            End Using
        End If

    End Sub

    Protected Overrides Sub OnRenderSeparator(e As ToolStripSeparatorRenderEventArgs)
        MyBase.OnRenderSeparator(e)
        Using Line As SolidBrush = New SolidBrush(clsColors.clrImageMarginLine)
            Using White As SolidBrush = New SolidBrush(Color.White)
                ' Two 1px rows are drawn, the line colour at y=3 with white beneath it at y=4,
                ' starting 32px from the left and running to the item's right edge; a 200px wide
                ' item gets lines covering x=32 to 199.
                Dim r2 As New Rectangle(32, 3, e.Item.Width - 32, 1)
                Dim r3 As New Rectangle(32, 4, e.Item.Width - 32, 1)
                e.Graphics.FillRectangle(Line, r2)
                e.Graphics.FillRectangle(White, r3)
            End Using
        End Using
    End Sub

    Protected Overrides Sub OnRenderArrow(e As ToolStripArrowRenderEventArgs)
        ' Set before calling the base, because the base draws the arrow in whatever ArrowColor
        ' holds.
        e.ArrowColor = Color.Black
        MyBase.OnRenderArrow(e)
    End Sub

    Protected Overrides Sub OnRenderMenuItemBackground(e As ToolStripItemRenderEventArgs)
        MyBase.OnRenderMenuItemBackground(e)

        ' Draw the background of a selected item. 
        If e.Item.Enabled Then
            ' For top-level items the highlight is inset 3px at the sides and 2px at the top and
            ' bottom; a 60x22 item gives a 54x18 box at (3,2).
            If Not e.Item.IsOnDropDown AndAlso
               e.Item.Selected Then

                Dim rectBG As Rectangle = New Rectangle(3, 2, e.Item.Width - 6, e.Item.Height - 4)

                Using brushBG As LinearGradientBrush = New LinearGradientBrush(rectBG, clsColors.clrSelectedBG_White, clsColors.clrSelectedBG_Header_Blue, LinearGradientMode.Vertical), myPen As SolidBrush = New SolidBrush(clsColors.clrToolstripBtn_Border)

                    e.Graphics.FillRectangle(brushBG, rectBG)

                    'rounded rectangle - (graphics, x, y, width, height, radius, color)
                    clsColors.DrawRoundedRectangle(e.Graphics, rectBG.Left - 1, rectBG.Top - 1, rectBG.Width, rectBG.Height + 1, 4, clsColors.clrToolstripBtn_Border)
                    ' The white outline lies one pixel further out on every side than the coloured
                    ' one, framing it; for the 54x18 box the outlines sit at (2,1,54,19) and
                    ' (1,0,56,21).
                    clsColors.DrawRoundedRectangle(e.Graphics, rectBG.Left - 2, rectBG.Top - 2, rectBG.Width + 2, rectBG.Height + 3, 4, Color.White)

                    e.Item.ForeColor = Color.Black

                End Using

            ElseIf e.Item.IsOnDropDown AndAlso
               e.Item.Selected Then

                ' Drop-down items start one pixel further right than top-level ones and get a
                ' single coloured outline with a larger corner radius of 6.
                Dim rectBG As Rectangle = New Rectangle(4, 2, e.Item.Width - 6, e.Item.Height - 4)

                Using brushBG As LinearGradientBrush = New LinearGradientBrush(rectBG, clsColors.clrSelectedBG_White, clsColors.clrSelectedBG_Blue, LinearGradientMode.Vertical), myPen As SolidBrush = New SolidBrush(clsColors.clrSelectedBG_Border)

                    e.Graphics.FillRectangle(brushBG, rectBG)

                    'rounded rectangle - (graphics, x, y, width, height, radius, color)
                    clsColors.DrawRoundedRectangle(e.Graphics, rectBG.Left - 1, rectBG.Top - 1, rectBG.Width, rectBG.Height + 1, 6, clsColors.clrSelectedBG_Border)

                    e.Item.ForeColor = Color.Black

                End Using

            End If

            ' DirectCast throws InvalidCastException for an item that is not a ToolStripMenuItem,
            ' so only menu items may reach this renderer. While a top-level item's drop-down is
            ' open, this block runs after the selection block and paints over it in the drop
            ' colours, using the same rectangle and double outline.
            If DirectCast(e.Item, ToolStripMenuItem).DropDown.Visible AndAlso
                Not e.Item.IsOnDropDown Then

                Dim rectBG2 As Rectangle = New Rectangle(3, 2, e.Item.Width - 6, e.Item.Height - 4)

                Using brushBG As LinearGradientBrush = New LinearGradientBrush(rectBG2, Color.White, clsColors.clrSelectedBG_Drop_Blue, LinearGradientMode.Vertical), myPen As SolidBrush = New SolidBrush(clsColors.clrSelectedBG_Drop_Border)

                    e.Graphics.FillRectangle(brushBG, rectBG2)

                    'rounded rectangle - (graphics, x, y, width, height, radius, color)
                    clsColors.DrawRoundedRectangle(e.Graphics, rectBG2.Left - 1, rectBG2.Top - 1, rectBG2.Width, rectBG2.Height + 1, 4, clsColors.clrSelectedBG_Drop_Border)
                    clsColors.DrawRoundedRectangle(e.Graphics, rectBG2.Left - 2, rectBG2.Top - 2, rectBG2.Width + 2, rectBG2.Height + 3, 4, Color.White)

                    e.Item.ForeColor = Color.Black

                End Using

            End If
        End If

    End Sub


End Class
