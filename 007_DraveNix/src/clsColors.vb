Imports System.Drawing.Drawing2D

''' <summary>
''' The colours clsMenuRenderer paints menus and toolbars with (a light blue Office-like scheme)
''' and its rounded-rectangle helper.
''' </summary>
Public Class clsColors
    Public Shared clrHorBG_GrayBlue As Color = Color.FromArgb(227, 239, 255)
    Public Shared clrHorBG_White As Color = Color.White
    Public Shared clrSubmenuBG As Color = Color.FromArgb(250, 250, 250)
    Public Shared clrImageMarginBlue As Color = Color.FromArgb(227, 239, 255)
    Public Shared clrImageMarginWhite As Color = Color.White
    Public Shared clrImageMarginLine As Color = Color.FromArgb(197, 197, 197)
    Public Shared clrMenuBorder As Color = Color.FromArgb(134, 134, 134)
    Public Shared clrCheckBG As Color = Color.FromArgb(255, 227, 149)
    Public Shared clrSelectedBG_Blue As Color = Color.FromArgb(186, 228, 255)
    Public Shared clrSelectedBG_White As Color = Color.FromArgb(241, 248, 251)
    Public Shared clrSelectedBG_Border As Color = Color.FromArgb(150, 217, 249)
    Public Shared clrSelectedBG_Header_Blue As Color = Color.FromArgb(146, 202, 230)
    Public Shared clrSelectedBG_Drop_Blue As Color = Color.FromArgb(225, 236, 250)
    Public Shared clrSelectedBG_Drop_Border As Color = Color.FromArgb(110, 140, 180)
    Public Shared clrToolstripBtn_Border As Color = Color.FromArgb(150, 180, 220)

    ''' <summary>
    ''' Draws the outline of a rectangle whose corners are rounded with the given radius.
    ''' </summary>
    Public Shared Sub DrawRoundedRectangle(ByVal g As Graphics, ByVal x As Integer, ByVal y As Integer,
                                           ByVal w As Integer, ByVal h As Integer, ByVal radius As Integer, ByVal color As Color)
        Dim d As Integer = radius * 2
        Using path As New GraphicsPath(), p As New Pen(color)
            path.AddArc(x, y, d, d, 180, 90)
            path.AddArc(x + w - d, y, d, d, 270, 90)
            path.AddArc(x + w - d, y + h - d, d, d, 0, 90)
            path.AddArc(x, y + h - d, d, d, 90, 90)
            path.CloseFigure()
            g.SmoothingMode = SmoothingMode.AntiAlias
            g.DrawPath(p, path)
        End Using
    End Sub
End Class
