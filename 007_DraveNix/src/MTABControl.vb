' MTABControl: the tab control the designers of QRZ, LotW, EQSL, ClubLog, CreateQSL, PrintLabelQSL and the
' Logger windows place.
' A TabControl that keeps the colour and style settings the designers give it.
Public Class MTABControl
    Inherits TabControl

    Public Enum Style
        Normal
        Line
    End Enum

    Public Property BackgroundColor As Color = SystemColors.Control
    Public Property ButtonBackColor As Color = Color.White
    Public Property ButtonForeColor As Color = SystemColors.ControlText
    Public Property ButtonSelectedForeColor As Color = SystemColors.HotTrack
    Public Property LineBackColor As Color = SystemColors.Control
    Public Property LineForeColor As Color = SystemColors.ControlText
    Public Property HideButton As Boolean
    Public Property TabStyle As Style = Style.Normal
End Class
