Partial Public Class Form1SummaryMAIN
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Parses the ADIF file into DT one record at a time, filling the year and mode pickers and the
    ''' informational and unknown-DXCC counters on the way. Fields are found by tag text and read at
    ''' fixed offsets from the tag, so each tag must appear in the exact form expected below.
    ''' </summary>
    Private Sub readADIF()


        If FileName = "" Then
        End If

        Try
            ' File number 1 is used for the whole read. If the open fails, the routine returns at
            ' once and DT and the pickers are left untouched.
            FileOpen(1, FileName, OpenMode.Input)
        Catch ex As Exception
            MsgBox("Logbook ADIF Not found. Open correct Logbook ADIF.")
            Return
        End Try

        ' read file & cut ADIF header
        ' extract call, dxcc, CQZone, Continent
        ' add ComboBox1 items (year)
        ' add ComboBox2 items (mode)
        ' store value into DT

        Do While Not EOF(1)
            strLine = LineInput(1)

            If strLine = "" Then
                GoTo Nextstep
            End If
            ' skip blank line

            If strLine = "<EOH>" Then '
                ' Header lines have been piling up in tempLine, so clearing it here drops the
                ' header before the first record.
                tempLine = ""
                GoTo Nextstep
            End If
            ' if strLine is <EOH> after find <EOH>
            ' then ready to read <EOR> record

            If InStr(strLine, "<EOR>") = 0 Then
                ' Lines are joined with no separator, so a record spread over several lines
                ' becomes one string ending in <EOR>.
                tempLine = tempLine & strLine
                GoTo Nextstep
            End If
            ' if the strLine does not contain <EOR> then add this strLine to tempLine

            strLine = tempLine & strLine
            ' if strLine contains <EOR> then join the collected tempLine with strLine

            strDXCC = ""
            strMode = ""
            strBand = ""
            strWAZ = ""
            strWAS = ""
            strWAC = ""
            qslR = ""
            lotwR = ""
            eqslR = ""
            strCNTY = ""

            strGrid = ""
            strWPX = ""
            strCall = ""
            strSubMode = ""

            ' "<QSO_DATE:8:D>" is 14 characters long. For "<QSO_DATE:8:D>20230517" this gives year
            ' "2023", month "05", day "17" and strDate "0517".
            posYear = InStr(strLine, "<QSO_DATE:8:D>")
            strYear = Mid(strLine, posYear + 14, 4)
            strDate = Mid(strLine, posYear + 18, 4)
            strMonth = Mid(strLine, posYear + 18, 2)
            strDay = Mid(strLine, posYear + 20, 2)
            ' Years are kept newline-separated in tempYear, so each year is added once to both
            ' pickers, in order of first appearance. A record without the date tag adds no year.
            If posYear <> 0 And InStr(tempYear, strYear) = 0 Then
                tempYear = tempYear + strYear + vbNewLine
                ComboBox1.Items.Add(strYear)
                Form17ThisMonthactivity.ComboBox1.Items.Add(strYear)
            End If


            ' find <QSO_DATE:8:D> in strLine
            ' if <QSO_DATE:8:D> exist and add to the tempYear
            ' and if the each tempYear is same then ignore (not add)
            ' if each tempYear is different then add new year to the ComboBox1


            posCall = InStr(strLine, "<CALL:")
            ' A ">" at +7 means a one-digit length, so "<CALL:5>K1ABC" reads 5 characters from +8.
            ' Otherwise the length has two digits and the value starts at +9.
            If Mid(strLine, posCall + 7, 1) = ">" Then
                lenCall = Val(Mid(strLine, posCall + 6, 1))
                strCall = Mid(strLine, posCall + 8, lenCall)
            Else
                lenCall = Val(Mid(strLine, posCall + 6, 2))
                strCall = Mid(strLine, posCall + 9, lenCall)
            End If

            ' Calls containing "=" are counted as informational entries, but they are still added
            ' to DT.
            If InStr(strCall, "=") Then
                numInformationalEntry = numInformationalEntry + 1
            End If

            ' find <CALL:> tag

            ' find <DXCC:> tag and collect dxcc number.
            posDXCC = InStr(strLine, "<DXCC:")
            If posDXCC Then
                ' Assumes a one-digit length, "<DXCC:n>". The unknown count is taken before
                ' padding, and a record with no DXCC tag becomes "000" without being counted.
                lenDXCC = Val(Mid(strLine, posDXCC + 6, 1))
                strDXCC = Mid(strLine, posDXCC + 8, lenDXCC)

                If strDXCC = "0" Then numUnknownDXCC = numUnknownDXCC + 1

                If lenDXCC = 1 Then
                    ' Pads to three digits, so "6" becomes "006".
                    strDXCC = "00" & strDXCC
                ElseIf lenDXCC = 2 Then
                    strDXCC = "0" & strDXCC
                End If
            Else
                strDXCC = "000"
            End If


            ' find <BAND:n> tag and collect Band, in upper case as the counters compare it ("20M").
            posBand = InStr(strLine, "<BAND:")
            If posBand Then
                lenBand = Val(Mid(strLine, posBand + 6, 1))
                strBand = UCase(Mid(strLine, posBand + 8, lenBand))
            Else
                strBand = ""
            End If

            ' find <MODE:4> tag and collect strMode.
            posMode = InStr(strLine, "<MODE:")
            If posMode Then
                lenMode = Val(Mid(strLine, posMode + 6, 1))
                strMode = Mid(strLine, posMode + 8, lenMode)

                ' find <SUBMODE:4> tag and collect Mode.
                posSubMode = InStr(strLine, "<SUBMODE:")
                If posSubMode Then
                    lenSubMode = Val(Mid(strLine, posSubMode + 9, 1))
                    strSubMode = Mid(strLine, posSubMode + 11, lenSubMode)

                End If
                ' Only the FT4 submode replaces MFSK. Every other submode keeps the MODE value.
                If strMode = "MFSK" And strSubMode = "FT4" Then strMode = "FT4"

            Else
                strMode = ""
            End If


            ' find <CQZ:2> tag and collect WAZ number.
            posWAZ = InStr(strLine, "<CQZ:")
            If posWAZ Then
                lenWAZ = Val(Mid(strLine, posWAZ + 5, 1))
                If lenWAZ = 1 Then
                    ' A one-digit zone is padded, so "<CQZ:1>5" gives "05".
                    strWAZ = "0" & Mid(strLine, posWAZ + 7, 1)
                Else
                    strWAZ = Mid(strLine, posWAZ + 7, 2)
                End If
            Else
                strWAZ = ""
            End If

            ' find <PFX:3> tag and collect WPX number.
            posWPX = InStr(strLine, "<PFX:")
            If posWPX Then
                lenWPX = Val(Mid(strLine, posWPX + 5, 1))
                strWPX = Mid(strLine, posWPX + 7, lenWPX)
                strWPX = UCase(strWPX)
            Else
                strWPX = ""
            End If


            ' if the dxcc is 006, 110 or 291, then collect WAS number
            If strDXCC = "006" Or strDXCC = "110" Or strDXCC = "291" Then
                ' find <STATE:2> tag and collect WAS number
                posWAS = InStr(strLine, "<STATE:2>")
                ' State and county are read only for these three DXCC codes, which is why this
                ' check must run after the three-digit padding above.
                posCNTY = InStr(strLine, "<CNTY:")

                If posWAS Then
                    ' Only a two-letter "<STATE:2>" matches, and DC is counted as MD.
                    strWAS = Mid(strLine, posWAS + 9, 2)
                    strWAS = strWAS.ToUpper
                    If strWAS = "DC" Then strWAS = "MD"
                End If


                ' find CNTY tag
                If posCNTY Then
                    ' if there is CNTY, then collect CNTY
                    ' whether CNTY is length-2 or 3

                    If Mid(strLine, posCNTY + 7, 1) = ">" Then
                        lenCNTY = Val(Mid(strLine, posCNTY + 6, 1))
                        strCNTY = Mid(strLine, posCNTY + 8, lenCNTY)
                    Else
                        lenCNTY = Val(Mid(strLine, posCNTY + 6, 2))
                        strCNTY = Mid(strLine, posCNTY + 9, lenCNTY)
                    End If
                    ' if there is CNTY then collect CNTY

                End If

            Else
                ' if the dxcc is not 006, 110 or 291, then no WAS no CNTY
                strWAS = ""
                strCNTY = ""
            End If

            ' find <CONT:2> tag and colect Continent name
            posWAC = InStr(strLine, "<CONT:")
            If posWAC Then
                ' Assumes "<CONT:2>". Only the six listed codes are kept, so anything else,
                ' including AN, is stored empty.
                strWAC = Mid(strLine, posWAC + 8, 2)
                If strWAC <> "AF" And strWAC <> "AS" And strWAC <> "EU" And strWAC <> "NA" And strWAC <> "OC" And strWAC <> "SA" Then
                    strWAC = ""
                End If
            Else
                strWAC = ""
            End If

            posGrid = InStr(strLine, "<GRIDSQUARE:")
            If posGrid Then
                ' Assumes a one-digit length and keeps only the first two characters, so "FN31pr"
                ' gives "FN".
                strGrid = Mid(strLine, posGrid + 14, 2)
            Else
                strGrid = ""
            End If


            If posDXCCdeleted Then
                strDXCCdeleted = Mid(strLine, posDXCCdeleted + 29, 1)
            Else
                strDXCCdeleted = "N"
            End If

            ' QSL confirm status
            ' QSL_RCVD
            ' LOTW_QSL_RCVD
            If InStr(strLine, "<QSL_RCVD:1>Y") Then
                ' Only the exact uppercase "<QSL_RCVD:1>Y" gives "Y". Lowercase, another length or
                ' a missing tag all give "N". The five checks below follow the same rule.
                qslR = "Y"
            Else
                qslR = "N"
            End If


            If InStr(strLine, "<LOTW_QSL_RCVD:1>Y") Then
                lotwR = "Y"
            Else
                lotwR = "N"
            End If

            If InStr(strLine, "<EQSL_QSL_RCVD:1>Y") Then
                eqslR = "Y"
            Else
                eqslR = "N"
            End If

            If InStr(strLine, "<QSL_SENT:1>Y") Then
                qslS = "Y"
            Else
                qslS = "N"
            End If

            If InStr(strLine, "<LOTW_QSL_SENT:1>Y") Then
                lotwS = "Y"
            Else
                lotwS = "N"
            End If

            If InStr(strLine, "<EQSL_QSL_SENT:1>Y") Then
                eqslS = "Y"
            Else
                eqslS = "N"
            End If


            ' collect mode string for ComboBox2 item (mode)
            If InStr(tempMode, strMode) = 0 Then
                ' Dedup is by substring of the joined mode names, so a mode whose text already
                ' occurs inside tempMode is not added again.
                tempMode = tempMode & strMode
                ComboBox2.Items.Add(strMode)
            End If


            ' The value order must match DT's column order.
            DT.Rows.Add(strYear, strMonth, strCall, strDXCC, strMode, strBand, strWAZ, strWAS, strWAC, strGrid, qslR, lotwR, eqslR, qslS, lotwS, eqslS, strCNTY, strDXCCdeleted, strWPX, strDay)

            strLine = ""
            tempLine = ""


Nextstep:

        Loop

        FileClose(1)

        ' Selects the year added last, which is the new year appearing latest in the file, not
        ' necessarily the highest year.
        ComboBox1.SelectedIndex = ComboBox1.Items.Count - 1
        selectYear = ComboBox1.SelectedItem

        Form17ThisMonthactivity.ComboBox1.SelectedIndex = Form17ThisMonthactivity.ComboBox1.Items.Count - 1

        ComboBox2.Sorted = False
        ' "Mix" is inserted after Sorted is turned off so that it stays at index 0.
        ComboBox2.Items.Insert(0, "Mix")

        If My.Settings.ModeIndex >= 0 AndAlso My.Settings.ModeIndex < ComboBox2.Items.Count Then
            ' The saved index must be below the item count, or the assignment throws.
            ComboBox2.SelectedIndex = My.Settings.ModeIndex
        Else
            ComboBox2.SelectedIndex = 0
        End If

        selectMode = ComboBox2.SelectedItem

        ' The range comes from the first and last rows in file order, not from the minimum and
        ' maximum years.
        If DT.Rows.Count > 0 Then
            fromYear = DT.Rows(0).Item(0)
            toYear = DT.Rows(DT.Rows.Count - 1).Item(0)
        End If

        numAll = DT.Rows.Count - 1

        Check_1()
        Check_2()
        Check_12()
        Check_17()

        Me.Text = "Total " & Str(DT.Rows.Count) & " QSOs found in " & FileTitle & " from " & fromYear & " to " & toYear & "  (including " & Str(numInformationalEntry) & " informational entries)"
        Label2.Text = "This year summary"
        If posDXCCdeleted = 0 Then
            Label2.Text = "<SyraVo ..... > I'm reading the ADI file.....>"
        End If

        If numInformationalEntry = 0 Then
            ShowInformationalEntriesToolStripMenuItem.Enabled = False
        End If

        If numUnknownDXCC = 0 Then
            ShowQSOsWithUnknownDXCCToolStripMenuItem.Enabled = False
        End If

    End Sub

End Class
