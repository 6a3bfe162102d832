' Chart window opened from the Time Chart menu of Form1SummaryMAIN, which fills Chart1 (see ChartWindow).
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Public Class Form10CUMULATIVEQSO
    Inherits ChartWindow

    Public Sub New()
        MyBase.New("10", "Form10CUMULATIVEQSO", "Cumulative QSOs")
    End Sub

End Class
