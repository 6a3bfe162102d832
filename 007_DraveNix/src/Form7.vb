' Chart window opened from the Time Chart menu of Form1SummaryMAIN, which fills Chart1 (see ChartWindow).
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Public Class Form7
    Inherits ChartWindow

    Public Sub New()
        MyBase.New("7", "Form7", "WAZ by year (All band & Mix mode)", "ShowDatalabelWAZ")
    End Sub

End Class
