''' <summary>
''' Rotor Control window (main window menu "Rotor Control"). The main window and the log window
''' write the worked call into TextBoxcCALL and the short-path heading, in degrees, into TxtGradi.
''' No rotator device is driven from here: the window shows where to turn the antenna.
''' </summary>
Public Class RotatorJALNEREL

End Class
