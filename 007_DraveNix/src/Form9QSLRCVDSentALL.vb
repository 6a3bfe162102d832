' Chart window opened from the Time Chart menu of Form1SummaryMAIN, which fills Chart1 (see ChartWindow).
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Public Class Form9QSLRCVDSentALL
    Inherits ChartWindow

    Public Sub New()
        MyBase.New("9", "Form9QSLRCVDSentALL", "QSL Rcvd/Sent (All time)")
    End Sub

End Class
