''' <summary>
''' Empty form class, with no members or behavior declared here.
''' </summary>
Public Class QRZStatusForm

End Class
