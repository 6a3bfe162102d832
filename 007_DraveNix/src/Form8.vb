' Chart window opened from the Time Chart menu of Form1SummaryMAIN, which fills Chart1 (see ChartWindow).
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Public Class Form8
    Inherits ChartWindow

    Public Sub New()
        MyBase.New("8", "Form8", "WAS by year (All band & Mix mode)", "ShowDatalabelWAS")
    End Sub

End Class
