' Chart window opened from the Time Chart menu of Form1SummaryMAIN, which fills Chart1 (see ChartWindow).
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Public Class Form11aCumulativeDXCCAllbandCW
    Inherits ChartWindow

    Public Sub New()
        MyBase.New("11a", "Form11aCumulativeDXCCAllbandCW", "Cumulative DXCC (All band & CW)", "ShowDatalabelDXCC_CW")
    End Sub

End Class
