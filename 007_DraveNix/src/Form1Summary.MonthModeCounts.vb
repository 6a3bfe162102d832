' Tallies logged contacts into a grid of per-month, per-mode counters held on the form. Each call
' to Check reads the current month, mode and submode values, then adds one to exactly one counter,
' or to none when the month is not one of the twelve two-digit codes. The counters are only ever
' increased here, so they accumulate across calls. The month, mode and submode must all describe
' the same contact at the moment Check is called. The twelve month branches are alike apart from
' which counters they touch, so a change to mode handling has to be made in each of them.
Partial Public Class Form1Summary
    Inherits Form

    ''' <summary>
    ''' Routes one contact by month first and mode second. Examples: month "03", mode "MFSK",
    ''' submode "FT4" adds one to total03FT4. Month "03", mode "MFSK", submode "JS8" adds one to
    ''' total03Others. Month "3" matches no case and changes nothing.
    ''' </summary>
    Private Sub Check()
        ' Months are matched as whole strings, so a single-digit month such as "7" or an empty
        ' value falls through every case and the contact is not counted at all, since there is no
        ' Case Else at this level.
        Select Case strMonth
            Case "01"
                Select Case strMode
                    ' Six modes are matched by name: CW, MFSK, FT8, PSK31, RTTY and SSB. Anything
                    ' else goes to the month's Others counter, including a bare "FT4" given as the
                    ' mode rather than as an MFSK submode.
                    Case "CW"
                        total01CW = total01CW + 1
                    Case "MFSK"
                        ' An MFSK contact counts as FT4 only when its submode is exactly FT4. Any
                        ' other submode, or none, counts as Others.
                        If strSubMode = "FT4" Then total01FT4 = total01FT4 + 1 Else total01Others = total01Others + 1
                    ' FT8 is matched on the mode itself, unlike FT4, which is only recognised
                    ' through the MFSK submode test above.
                    Case "FT8"
                        total01FT8 = total01FT8 + 1
                    Case "PSK31"
                        total01PSK31 = total01PSK31 + 1
                    Case "RTTY"
                        total01RTTY = total01RTTY + 1
                    Case "SSB"
                        total01SSB = total01SSB + 1
                    ' Others is a catch-all rather than the count of one mode. It takes unlisted
                    ' modes as well as MFSK contacts whose submode is not FT4.
                    Case Else
                        total01Others = total01Others + 1
                End Select
            ' February repeats the January branch with its own counters, and every later month
            ' does the same.
            Case "02"
                Select Case strMode
                    Case "CW"
                        total02CW = total02CW + 1
                    Case "MFSK"
                        If strSubMode = "FT4" Then total02FT4 = total02FT4 + 1 Else total02Others = total02Others + 1
                    Case "FT8"
                        total02FT8 = total02FT8 + 1
                    Case "PSK31"
                        total02PSK31 = total02PSK31 + 1
                    Case "RTTY"
                        total02RTTY = total02RTTY + 1
                    Case "SSB"
                        total02SSB = total02SSB + 1
                    Case Else
                        total02Others = total02Others + 1
                End Select
            ' Example: a March CW contact adds one to total03CW and nothing else. The twelve CW
            ' counters therefore sum to the number of calls made with mode CW and a valid month.
            Case "03"
                Select Case strMode
                    Case "CW"
                        total03CW = total03CW + 1
                    Case "MFSK"
                        If strSubMode = "FT4" Then total03FT4 = total03FT4 + 1 Else total03Others = total03Others + 1
                    Case "FT8"
                        total03FT8 = total03FT8 + 1
                    Case "PSK31"
                        total03PSK31 = total03PSK31 + 1
                    Case "RTTY"
                        total03RTTY = total03RTTY + 1
                    Case "SSB"
                        total03SSB = total03SSB + 1
                    Case Else
                        total03Others = total03Others + 1
                End Select
            ' A mode spelled differently from the listed names is not rejected; it is counted in
            ' total04Others.
            Case "04"
                Select Case strMode
                    Case "CW"
                        total04CW = total04CW + 1
                    Case "MFSK"
                        If strSubMode = "FT4" Then total04FT4 = total04FT4 + 1 Else total04Others = total04Others + 1
                    Case "FT8"
                        total04FT8 = total04FT8 + 1
                    Case "PSK31"
                        total04PSK31 = total04PSK31 + 1
                    Case "RTTY"
                        total04RTTY = total04RTTY + 1
                    Case "SSB"
                        total04SSB = total04SSB + 1
                    Case Else
                        total04Others = total04Others + 1
                End Select
            ' Every mode switch ends in Case Else, so for a valid month each call adds exactly
            ' one, whatever the mode. The sum of all of a month's counters equals the number of
            ' calls made with that month.
            Case "05"
                Select Case strMode
                    Case "CW"
                        total05CW = total05CW + 1
                    Case "MFSK"
                        If strSubMode = "FT4" Then total05FT4 = total05FT4 + 1 Else total05Others = total05Others + 1
                    Case "FT8"
                        total05FT8 = total05FT8 + 1
                    Case "PSK31"
                        total05PSK31 = total05PSK31 + 1
                    Case "RTTY"
                        total05RTTY = total05RTTY + 1
                    Case "SSB"
                        total05SSB = total05SSB + 1
                    Case Else
                        total05Others = total05Others + 1
                End Select

            ' Example: three June calls with modes SSB, SSB and PSK31 leave total06SSB two higher
            ' and total06PSK31 one higher.
            Case "06"
                Select Case strMode
                    Case "CW"
                        total06CW = total06CW + 1
                    Case "MFSK"
                        If strSubMode = "FT4" Then total06FT4 = total06FT4 + 1 Else total06Others = total06Others + 1
                    Case "FT8"
                        total06FT8 = total06FT8 + 1
                    Case "PSK31"
                        total06PSK31 = total06PSK31 + 1
                    Case "RTTY"
                        total06RTTY = total06RTTY + 1
                    Case "SSB"
                        total06SSB = total06SSB + 1
                    Case Else
                        total06Others = total06Others + 1
                End Select
            ' PSK31 is matched as that exact name, so a mode such as PSK63 falls into
            ' total07Others.
            Case "07"
                Select Case strMode
                    Case "CW"
                        total07CW = total07CW + 1
                    Case "MFSK"
                        If strSubMode = "FT4" Then total07FT4 = total07FT4 + 1 Else total07Others = total07Others + 1
                    Case "FT8"
                        total07FT8 = total07FT8 + 1
                    Case "PSK31"
                        total07PSK31 = total07PSK31 + 1
                    Case "RTTY"
                        total07RTTY = total07RTTY + 1
                    Case "SSB"
                        total07SSB = total07SSB + 1
                    Case Else
                        total07Others = total07Others + 1
                End Select
            ' An MFSK contact whose submode is empty counts in total08Others, because the FT4 test
            ' needs the submode to equal FT4.
            Case "08"
                Select Case strMode
                    Case "CW"
                        total08CW = total08CW + 1
                    Case "MFSK"
                        If strSubMode = "FT4" Then total08FT4 = total08FT4 + 1 Else total08Others = total08Others + 1
                    Case "FT8"
                        total08FT8 = total08FT8 + 1
                    Case "PSK31"
                        total08PSK31 = total08PSK31 + 1
                    Case "RTTY"
                        total08RTTY = total08RTTY + 1
                    Case "SSB"
                        total08SSB = total08SSB + 1
                    Case Else
                        total08Others = total08Others + 1
                End Select
            ' In September, as in every month, MFSK itself has no counter; its contacts are split
            ' between total09FT4 and total09Others.
            Case "09"
                Select Case strMode
                    Case "CW"
                        total09CW = total09CW + 1
                    Case "MFSK"
                        If strSubMode = "FT4" Then total09FT4 = total09FT4 + 1 Else total09Others = total09Others + 1
                    Case "FT8"
                        total09FT8 = total09FT8 + 1
                    Case "PSK31"
                        total09PSK31 = total09PSK31 + 1
                    Case "RTTY"
                        total09RTTY = total09RTTY + 1
                    Case "SSB"
                        total09SSB = total09SSB + 1
                    Case Else
                        total09Others = total09Others + 1
                End Select
            ' Months "10" to "12" need no leading zero, but the match is still on the full string,
            ' so "10 " with a trailing space would not match.
            Case "10"
                Select Case strMode
                    Case "CW"
                        total10CW = total10CW + 1
                    Case "MFSK"
                        If strSubMode = "FT4" Then total10FT4 = total10FT4 + 1 Else total10Others = total10Others + 1
                    Case "FT8"
                        total10FT8 = total10FT8 + 1
                    Case "PSK31"
                        total10PSK31 = total10PSK31 + 1
                    Case "RTTY"
                        total10RTTY = total10RTTY + 1
                    Case "SSB"
                        total10SSB = total10SSB + 1
                    Case Else
                        total10Others = total10Others + 1
                End Select
            ' Example: a November contact with mode MFSK and submode FT4 adds one to total11FT4
            ' and leaves total11Others unchanged.
            Case "11"
                Select Case strMode
                    Case "CW"
                        total11CW = total11CW + 1
                    Case "MFSK"
                        If strSubMode = "FT4" Then total11FT4 = total11FT4 + 1 Else total11Others = total11Others + 1
                    Case "FT8"
                        total11FT8 = total11FT8 + 1
                    Case "PSK31"
                        total11PSK31 = total11PSK31 + 1
                    Case "RTTY"
                        total11RTTY = total11RTTY + 1
                    Case "SSB"
                        total11SSB = total11SSB + 1
                    Case Else
                        total11Others = total11Others + 1
                End Select
            ' December is the last month case. Any other month value leaves every counter
            ' unchanged, and the caller gets no error for it.
            Case "12"
                Select Case strMode
                    Case "CW"
                        total12CW = total12CW + 1
                    Case "MFSK"
                        If strSubMode = "FT4" Then total12FT4 = total12FT4 + 1 Else total12Others = total12Others + 1
                    Case "FT8"
                        total12FT8 = total12FT8 + 1
                    Case "PSK31"
                        total12PSK31 = total12PSK31 + 1
                    Case "RTTY"
                        total12RTTY = total12RTTY + 1
                    Case "SSB"
                        total12SSB = total12SSB + 1
                    Case Else
                        total12Others = total12Others + 1
                End Select

        End Select
    End Sub
End Class
