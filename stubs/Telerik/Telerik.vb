' Stand-in for Telerik UI for WinForms, a commercial control library that is not on NuGet.
' The program only places a RadThemeManager on one form (Download_NewLogOSH) and never uses it;
' here it is an empty component.
Imports System.ComponentModel

Public Class RadThemeManager
    Inherits Component
End Class
