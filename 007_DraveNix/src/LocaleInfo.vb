' LocaleInfo: the number separators of the running culture, read by the cluster window (Form1) to turn a
' spot frequency such as "14025.0" into digits.
Imports System.Globalization

Public NotInheritable Class LocaleInfo
    Public Shared LocaleDecimalSeparator As String = "."
    Public Shared LocaleThousandSeparator As String = ","

    Public Shared Sub Initialize()
        Dim nf As NumberFormatInfo = CultureInfo.CurrentCulture.NumberFormat
        LocaleDecimalSeparator = nf.NumberDecimalSeparator
        LocaleThousandSeparator = nf.NumberGroupSeparator
    End Sub
End Class
