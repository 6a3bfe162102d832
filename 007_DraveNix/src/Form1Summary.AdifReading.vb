' Reads an ADIF logbook file line by line, joins lines into records at each <EOR> marker, and
' tallies the records of the selected year into counters and CR-LF separated lists kept in fields
' shared with the rest of Form1Summary. For each record it finds call, date, DXCC, CQ zone, state,
' continent, band, mode and submode by locating tag text and reading the length digits that follow
' it. While scanning, it fills the year selector with every year it sees and removes worked zones
' and states from the lists on Form6WazWas. After the file is closed it sets the summary label and
' the year box, then calls ShowTable to display the results.
Imports System
Imports System.IO
Imports System.Collections.Generic
Imports System.Drawing
Imports System.Windows.Forms
Imports System.Data.SQLite
Imports GMap.NET
Imports GMap.NET.MapProviders
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.Markers


Partial Public Class Form1Summary
    Inherits System.Windows.Forms.Form

#Region "Read ADIF by Line"


    ''' <summary>
    ''' FileADIF, FileTitle and strThisYear must be set before the call. numAll is the only tally
    ''' zeroed here. The per-band, per-mode and per-continent counters, the temp lists and tempYear
    ''' are only added to, so a fresh summary depends on them being reset beforehand. File number 1
    ''' stays open for the whole loop and is released after it.
    ''' </summary>
    Private Sub ReadADIF()
        Try
            ' A missing or locked file raises an exception here. The user is told, and the method
            ' returns before any tally or control is changed.
            FileOpen(1, FileADIF, OpenMode.Input) 'Open file for input
        Catch ex As Exception
            MsgBox("Logbook ADIF Not found. Open correct Logbook ADIF.", , )
            Exit Sub
        End Try


        ' numAll counts every record in the file, whatever its year, and it is the number the
        ' summary label shows at the end.
        numAll = 0
        ' EOF and LineInput both work on file number 1 opened above. LineInput returns one line
        ' without its line break, so pieces of a record can be joined directly.
        Do While Not EOF(1)           ' Check for end of file (EOF).
            strTemp = LineInput(1)   ' Read data into variable.

            ' Blank lines are skipped and add nothing to the record being built.
            If strTemp = "" Then

            Else
                ' A record can span several lines. Lines without <EOR> are appended to strTemp2
                ' with no separator, and the line that holds <EOR> completes the record. Header
                ' lines before the first record have no <EOR> either, so they end up at the front
                ' of the first record's text.
                If InStr(strTemp, "<EOR>") = 0 Then
                    strTemp2 = strTemp2 + strTemp
                Else
                    ' strTemp2 is emptied as soon as it is used, before any Continue Do below.
                    ' Otherwise the text of a skipped record would carry into the next one.
                    strLine = strTemp2 + strTemp
                    strTemp2 = ""
                    ' The state, zone, continent and submode are cleared for every record so values
                    ' from the previous contact are not counted again.
                    strWAS = ""
                    strWAZ = ""
                    strWAC = ""
                    strWAC2 = ""
                    strSubMode = ""
                    numAll = numAll + 1
                    posCall = InStr(strLine, "<CALL:")
                    ' The call length after '<CALL:' may have one or two digits. If the character
                    ' at posCall+7 is '>', the length has one digit: for '<CALL:5>K1ABC' the
                    ' length is 5 and the call starts at posCall+8. Otherwise two digits are read,
                    ' so '<CALL:10>' gives 10 and the call starts at posCall+9.
                    If Mid(strLine, posCall + 7, 1) = ">" Then
                        lenCall = Val(Mid(strLine, posCall + 6, 1))
                        strCall = Mid(strLine, posCall + 8, lenCall)
                    Else
                        lenCall = Val(Mid(strLine, posCall + 6, 2))
                        strCall = Mid(strLine, posCall + 9, lenCall)
                    End If

                    ' Only the fixed '<QSO_DATE:8:D>' form is recognised. The eight characters
                    ' start 14 past the tag and are read as YYYYMMDD: the first four are the year
                    ' and the next two are the month.
                    posDate = InStr(strLine, "<QSO_DATE:8:D>")
                    strDate = Mid(strLine, posDate + 14, 8)
                    strYear = Mid(strDate, 1, 4)
                    ' tempYear holds each year already offered, one per CR-LF line, so each year
                    ' is added to CmbSelectyear once. This runs before the year filter, so the box
                    ' lists every year found in the file, not only the selected one.
                    If posDate <> 0 And InStr(tempYear, strYear) = 0 Then
                        tempYear = tempYear + strYear + vbCrLf
                        CmbSelectyear.Items.Add(strYear)
                    End If
                    strMonth = Mid(strDate, 5, 2)
                    ' Records outside strThisYear stop here. They still count in numAll and in the
                    ' year list, but in no other tally.
                    If strYear <> strThisYear Then Continue Do
                    ' Only records with both a call tag and a date tag are tallied. Any other
                    ' record passes through with no effect.
                    If posCall <> 0 And posDate <> 0 Then


                        posDXCC = InStr(strLine, "<DXCC:")
                        lenDXCC = 0
                        ' The DXCC length is read as a single digit, and the value starts 8 past
                        ' the tag. With no DXCC tag, lenDXCC stays 0, so the zero-length Mid
                        ' leaves strDXCC empty, and the list checks below skip an empty value.
                        If posDXCC <> 0 Then lenDXCC = Val(Mid(strLine, posDXCC + 6, 1))
                        strDXCC = Mid(strLine, posDXCC + 8, lenDXCC)
                        ' DXCC values are padded to three digits so that list entries share one
                        ' width. '<DXCC:1>1' becomes '001', '<DXCC:2>21' becomes '021', and a
                        ' three-digit value is kept as read. A single-digit '0' is left as '0'.
                        If lenDXCC = 1 And strDXCC <> "0" Then
                            strDXCC = "00" + strDXCC
                        ElseIf lenDXCC = 2 Then
                            strDXCC = "0" + strDXCC
                        End If

                        posWAZ = InStr(strLine, "<CQZ:")
                        If posWAZ <> 0 Then
                            ' CQ zones are kept as two digits: '<CQZ:1>5' gives '05' and
                            ' '<CQZ:2>14' gives '14'. Without a CQZ tag, strWAZ keeps the empty
                            ' value it was given when the record started.
                            LenWAZ = Val(Mid(strLine, posWAZ + 5, 1))
                            If LenWAZ = 1 Then
                                strWAZ = "0" + Mid(strLine, posWAZ + 7, 1)
                            Else
                                strWAZ = Mid(strLine, posWAZ + 7, 2)
                            End If
                        End If

                        ' Each matched zone from 01 to 40 is removed from the zone list on
                        ' Form6WazWas. That list then keeps only the zones no tallied record has
                        ' matched. An empty zone or one outside that range matches no case and
                        ' leaves the list alone. A zone already removed by an earlier record is
                        ' simply not found again.
                        With Form6WazWas
                            Select Case strWAZ
                                Case "01"
                                    .LblWAZ.Items.Remove("01")
                                Case "02"
                                    .LblWAZ.Items.Remove("02")
                                Case "03"
                                    .LblWAZ.Items.Remove("03")
                                Case "04"
                                    .LblWAZ.Items.Remove("04")
                                Case "05"
                                    .LblWAZ.Items.Remove("05")
                                Case "06"
                                    .LblWAZ.Items.Remove("06")
                                Case "07"
                                    .LblWAZ.Items.Remove("07")
                                Case "08"
                                    .LblWAZ.Items.Remove("08")
                                Case "09"
                                    .LblWAZ.Items.Remove("09")
                                Case "10"
                                    .LblWAZ.Items.Remove("10")
                                Case "11"
                                    .LblWAZ.Items.Remove("11")
                                Case "12"
                                    .LblWAZ.Items.Remove("12")
                                Case "13"
                                    .LblWAZ.Items.Remove("13")
                                Case "14"
                                    .LblWAZ.Items.Remove("14")
                                Case "15"
                                    .LblWAZ.Items.Remove("15")
                                Case "16"
                                    .LblWAZ.Items.Remove("16")
                                Case "17"
                                    .LblWAZ.Items.Remove("17")
                                Case "18"
                                    .LblWAZ.Items.Remove("18")
                                Case "19"
                                    .LblWAZ.Items.Remove("19")
                                Case "20"
                                    .LblWAZ.Items.Remove("20")
                                Case "21"
                                    .LblWAZ.Items.Remove("21")
                                Case "22"
                                    .LblWAZ.Items.Remove("22")
                                Case "23"
                                    .LblWAZ.Items.Remove("23")
                                Case "24"
                                    .LblWAZ.Items.Remove("24")
                                Case "25"
                                    .LblWAZ.Items.Remove("25")
                                Case "26"
                                    .LblWAZ.Items.Remove("26")
                                Case "27"
                                    .LblWAZ.Items.Remove("27")
                                Case "28"
                                    .LblWAZ.Items.Remove("28")
                                Case "29"
                                    .LblWAZ.Items.Remove("29")
                                Case "30"
                                    .LblWAZ.Items.Remove("30")
                                Case "31"
                                    .LblWAZ.Items.Remove("31")
                                Case "32"
                                    .LblWAZ.Items.Remove("32")
                                Case "33"
                                    .LblWAZ.Items.Remove("33")
                                Case "34"
                                    .LblWAZ.Items.Remove("34")
                                Case "35"
                                    .LblWAZ.Items.Remove("35")
                                Case "36"
                                    .LblWAZ.Items.Remove("36")
                                Case "37"
                                    .LblWAZ.Items.Remove("37")
                                Case "38"
                                    .LblWAZ.Items.Remove("38")
                                Case "39"
                                    .LblWAZ.Items.Remove("39")
                                Case "40"
                                    .LblWAZ.Items.Remove("40")
                            End Select
                        End With

                        ' A state is looked for only when the DXCC value is 006, 110 or 291. For
                        ' any other value, strWAS stays empty and no state list or state count is
                        ' touched.
                        If strDXCC = "006" Or strDXCC = "110" Or strDXCC = "291" Then
                            ' Only the fixed '<STATE:2>' form is read. The two letters are made
                            ' upper case, so 'ny' and 'NY' count as the same state in every list.
                            posWAS = InStr(strLine, "<STATE:2>")
                            If posWAS <> 0 Then
                                strWAS = Mid(strLine, posWAS + 9, 2)
                                strWAS = strWAS.ToUpper
                            End If
                            ' As with zones, each recognised two-letter state is removed from the
                            ' state list on Form6WazWas. Any other text matches no case and
                            ' changes nothing.
                            With Form6WazWas
                                Select Case strWAS
                                    Case "AK"
                                        .LblWAS.Items.Remove("AK")
                                    Case "AL"
                                        .LblWAS.Items.Remove("AL")
                                    Case "AR"
                                        .LblWAS.Items.Remove("AR")
                                    Case "AZ"
                                        .LblWAS.Items.Remove("AZ")
                                    Case "CA"
                                        .LblWAS.Items.Remove("CA")
                                    Case "CO"
                                        .LblWAS.Items.Remove("CO")
                                    Case "CT"
                                        .LblWAS.Items.Remove("CT")
                                    Case "DE"
                                        .LblWAS.Items.Remove("DE")
                                    Case "FL"
                                        .LblWAS.Items.Remove("FL")
                                    Case "GA"
                                        .LblWAS.Items.Remove("GA")
                                    Case "HI"
                                        .LblWAS.Items.Remove("HI")
                                    Case "IA"
                                        .LblWAS.Items.Remove("IA")
                                    Case "ID"
                                        .LblWAS.Items.Remove("ID")
                                    Case "IL"
                                        .LblWAS.Items.Remove("IL")
                                    Case "IN"
                                        .LblWAS.Items.Remove("IN")
                                    Case "KS"
                                        .LblWAS.Items.Remove("KS")
                                    Case "KY"
                                        .LblWAS.Items.Remove("KY")
                                    Case "LA"
                                        .LblWAS.Items.Remove("LA")
                                    Case "MA"
                                        .LblWAS.Items.Remove("MA")
                                    Case "MD"
                                        .LblWAS.Items.Remove("MD")
                                    Case "ME"
                                        .LblWAS.Items.Remove("ME")
                                    Case "MI"
                                        .LblWAS.Items.Remove("MI")
                                    Case "MN"
                                        .LblWAS.Items.Remove("MN")
                                    Case "MO"
                                        .LblWAS.Items.Remove("MO")
                                    Case "MS"
                                        .LblWAS.Items.Remove("MS")
                                    Case "MT"
                                        .LblWAS.Items.Remove("MT")
                                    Case "NC"
                                        .LblWAS.Items.Remove("NC")
                                    Case "ND"
                                        .LblWAS.Items.Remove("ND")
                                    Case "NE"
                                        .LblWAS.Items.Remove("NE")
                                    Case "NH"
                                        .LblWAS.Items.Remove("NH")
                                    Case "NJ"
                                        .LblWAS.Items.Remove("NJ")
                                    Case "NM"
                                        .LblWAS.Items.Remove("NM")
                                    Case "NV"
                                        .LblWAS.Items.Remove("NV")
                                    Case "NY"
                                        .LblWAS.Items.Remove("NY")
                                    Case "OH"
                                        .LblWAS.Items.Remove("OH")
                                    Case "OK"
                                        .LblWAS.Items.Remove("OK")
                                    Case "OR"
                                        .LblWAS.Items.Remove("OR")
                                    Case "PA"
                                        .LblWAS.Items.Remove("PA")
                                    Case "RI"
                                        .LblWAS.Items.Remove("RI")
                                    Case "SC"
                                        .LblWAS.Items.Remove("SC")
                                    Case "SD"
                                        .LblWAS.Items.Remove("SD")
                                    Case "TN"
                                        .LblWAS.Items.Remove("TN")
                                    Case "TX"
                                        .LblWAS.Items.Remove("TX")
                                    Case "UT"
                                        .LblWAS.Items.Remove("UT")
                                    Case "VA"
                                        .LblWAS.Items.Remove("VA")
                                    Case "VT"
                                        .LblWAS.Items.Remove("VT")
                                    Case "WA"
                                        .LblWAS.Items.Remove("WA")
                                    Case "WI"
                                        .LblWAS.Items.Remove("WI")
                                    Case "WV"
                                        .LblWAS.Items.Remove("WV")
                                    Case "WY"
                                        .LblWAS.Items.Remove("WY")
                                End Select
                            End With
                        End If


                        ' Only the fixed '<CONT:2>' form is read. The same two letters go into
                        ' strWAC and strWAC2, which differ only in which values they accept.
                        posWAC = InStr(strLine, "<CONT:2>")
                        If posWAC <> 0 Then
                            LenWAC = 2
                            strWAC = Mid(strLine, posWAC + 8, 2)
                            strWAC2 = Mid(strLine, posWAC + 8, 2)
                            ' strWAC keeps only AF, AS, EU, NA, OC and SA and is cleared for
                            ' anything else, AN included. It feeds the distinct-continent lists in
                            ' the mode branches below.
                            If strWAC <> "AF" And strWAC <> "AS" And strWAC <> "EU" And strWAC <> "NA" And strWAC <> "OC" And strWAC <> "SA" Then
                                strWAC = ""
                            End If


                            ' strWAC2 also accepts AN and drives the per-continent contact
                            ' counters after the mode branches. A record with AN therefore adds to
                            ' totalAN but to no continent list.
                            If strWAC2 <> "AF" And strWAC2 <> "AS" And strWAC2 <> "EU" And strWAC2 <> "NA" And strWAC2 <> "OC" And strWAC2 <> "SA" And strWAC2 <> "AN" Then
                                strWAC2 = ""
                            End If
                        End If

                        posBand = InStr(strLine, "<BAND:")
                        lenBand = Val(Mid(strLine, posBand + 6, 1))
                        strBand = Mid(strLine, posBand + 8, lenBand)
                        ' The band length is read as a single digit, and the value starts 8 past
                        ' the tag. The match is on the lower-cased value, so '20M' and '20m' both
                        ' add to total20. Any band not listed adds to totalOther.
                        Select Case LCase(strBand)
                            Case "160m"
                                total160 = total160 + 1
                            Case "80m"
                                total80 = total80 + 1
                            Case "40m"
                                total40 = total40 + 1
                            Case "30m"
                                total30 = total30 + 1
                            Case "20m"
                                total20 = total20 + 1
                            Case "17m"
                                total17 = total17 + 1
                            Case "15m"
                                total15 = total15 + 1
                            Case "12m"
                                total12 = total12 + 1
                            Case "10m"
                                total10 = total10 + 1
                            Case "6m"
                                total6 = total6 + 1
                            Case Else
                                totalOther = totalOther + 1
                        End Select


                        posMode = InStr(strLine, "<MODE:")
                        ' The mode length is read as a single digit, and the value is taken from 8
                        ' past the tag. For example, '<MODE:3>FT8' gives 'FT8'.
                        lenMode = Val(Mid(strLine, posMode + 6, 1))
                        strMode = Mid(strLine, posMode + 8, lenMode)

                        posSubMode = InStr(strLine, "<SUBMODE:")
                        If posSubMode <> 0 Then
                            ' '<SUBMODE:' is nine characters long, so its length digit sits at
                            ' posSubMode+9 and the value starts at +11; '<SUBMODE:3>FT4' gives
                            ' 'FT4'. Without the tag, strSubMode stays empty from the per-record
                            ' reset, and the MFSK test below depends on that.
                            lenSubMode = Val(Mid(strLine, posSubMode + 9, 1))
                            strSubMode = Mid(strLine, posSubMode + 11, lenSubMode)
                        End If


                        ' totalYear counts every record of the selected year that has call and
                        ' date tags, whichever mode branch it then takes.
                        totalYear = totalYear + 1
                    ' Each mode branch works the same way. It adds one to the mode's contact
                    ' count. It then adds the DXCC, zone, state and continent to that mode's CR-LF
                    ' list and to the overall list, but only if InStr does not find the value
                    ' there already, so each distinct value is counted once per list. Zone "00"
                    ' and empty states or continents are never added. An MFSK contact other than
                    ' FT4 is tallied under Others.
                    Select Case If(strMode = "MFSK" And strSubMode <> "FT4", "", strMode)
                        Case "CW"
                            totalAllCW = totalAllCW + 1
                            ' Worked example: tempDXCCCW holds '291' and a CR-LF. A record with
                            ' DXCC '291' is found by InStr, so neither the list nor totalDXCCCW
                            ' grows. A record with '001' is appended and moves totalDXCCCW from 1
                            ' to 2. The mode list and the Total list are checked separately, so
                            ' one entity can count once under CW and again under another mode,
                            ' while the Total list holds it once.
                            If strDXCC <> "" And InStr(tempDXCCCW, strDXCC) = 0 Then
                                tempDXCCCW = tempDXCCCW + strDXCC + vbCrLf
                                totalDXCCCW = totalDXCCCW + 1
                            End If
                            If strDXCC <> "" And InStr(tempDXCCTotal, strDXCC) = 0 Then
                                tempDXCCTotal = tempDXCCTotal + strDXCC + vbCrLf
                                totalDXCCTotal = totalDXCCTotal + 1
                            End If
                            ' Unlike the DXCC, state and continent checks, the zone checks test
                            ' only for '00' and not for an empty value.
                            If InStr(tempWAZCW, strWAZ) = 0 And strWAZ <> "00" Then
                                tempWAZCW = tempWAZCW + strWAZ + vbCrLf
                                totalWAZCW = totalWAZCW + 1
                            End If
                            If InStr(tempWAZTotal, strWAZ) = 0 And strWAZ <> "00" Then
                                tempWAZTotal = tempWAZTotal + strWAZ + vbCrLf
                                totalWAZTotal = totalWAZTotal + 1
                            End If
                            If strWAS <> "" And InStr(tempWASCW, strWAS) = 0 Then
                                tempWASCW = tempWASCW + strWAS + vbCrLf
                                totalWASCW = totalWASCW + 1
                            End If
                            If strWAS <> "" And InStr(tempWASTotal, strWAS) = 0 Then
                                tempWASTotal = tempWASTotal + strWAS + vbCrLf
                                totalWASTotal = totalWASTotal + 1
                            End If

                            If strWAC <> "" And InStr(tempWACCW, strWAC) = 0 Then
                                tempWACCW = tempWACCW + strWAC + vbCrLf
                                totalWACCW = totalWACCW + 1
                            End If
                            If strWAC <> "" And InStr(tempWACTotal, strWAC) = 0 Then
                                tempWACTotal = tempWACTotal + strWAC + vbCrLf
                                totalWACTotal = totalWACTotal + 1
                            End If

                        ' Only MFSK contacts with submode FT4 reach this branch.
                        Case "MFSK"
                            If strSubMode = "FT4" Then
                                totalAllFT4 = totalAllFT4 + 1
                                If strDXCC <> "" And InStr(tempDXCCFT4, strDXCC) = 0 Then
                                    tempDXCCFT4 = tempDXCCFT4 + strDXCC + vbCrLf
                                    totalDXCCFT4 = totalDXCCFT4 + 1
                                End If
                                If strDXCC <> "" And InStr(tempDXCCTotal, strDXCC) = 0 Then
                                    tempDXCCTotal = tempDXCCTotal + strDXCC + vbCrLf
                                    totalDXCCTotal = totalDXCCTotal + 1
                                End If
                                If InStr(tempWAZFT4, strWAZ) = 0 And strWAZ <> "00" Then
                                    tempWAZFT4 = tempWAZFT4 + strWAZ + vbCrLf
                                    totalWAZFT4 = totalWAZFT4 + 1
                                End If
                                If InStr(tempWAZTotal, strWAZ) = 0 And strWAZ <> "00" Then
                                    tempWAZTotal = tempWAZTotal + strWAZ + vbCrLf
                                    totalWAZTotal = totalWAZTotal + 1
                                End If
                                If strWAS <> "" And InStr(tempWASFT4, strWAS) = 0 Then
                                    tempWASFT4 = tempWASFT4 + strWAS + vbCrLf
                                    totalWASFT4 = totalWASFT4 + 1
                                End If
                                If strWAS <> "" And InStr(tempWASTotal, strWAS) = 0 Then
                                    tempWASTotal = tempWASTotal + strWAS + vbCrLf
                                    totalWASTotal = totalWASTotal + 1
                                End If
                                If strWAC <> "" And InStr(tempWACFT4, strWAC) = 0 Then
                                    tempWACFT4 = tempWACFT4 + strWAC + vbCrLf
                                    totalWACFT4 = totalWACFT4 + 1
                                End If
                                If strWAC <> "" And InStr(tempWACTotal, strWAC) = 0 Then
                                    tempWACTotal = tempWACTotal + strWAC + vbCrLf
                                    totalWACTotal = totalWACTotal + 1
                                End If
                            End If
                        ' FT8 is matched on the MODE value itself, not on a submode, and has its
                        ' own lists and counters.
                        Case "FT8"
                            totalAllFT8 = totalAllFT8 + 1
                            If strDXCC <> "" And InStr(tempDXCCFT8, strDXCC) = 0 Then
                                tempDXCCFT8 = tempDXCCFT8 + strDXCC + vbCrLf
                                totalDXCCFT8 = totalDXCCFT8 + 1
                            End If
                            If strDXCC <> "" And InStr(tempDXCCTotal, strDXCC) = 0 Then
                                tempDXCCTotal = tempDXCCTotal + strDXCC + vbCrLf
                                totalDXCCTotal = totalDXCCTotal + 1
                            End If
                            If InStr(tempWAZFT8, strWAZ) = 0 And strWAZ <> "00" Then
                                tempWAZFT8 = tempWAZFT8 + strWAZ + vbCrLf
                                totalWAZFT8 = totalWAZFT8 + 1
                            End If
                            If InStr(tempWAZTotal, strWAZ) = 0 And strWAZ <> "00" Then
                                tempWAZTotal = tempWAZTotal + strWAZ + vbCrLf
                                totalWAZTotal = totalWAZTotal + 1
                            End If
                            If strWAS <> "" And InStr(tempWASFT8, strWAS) = 0 Then
                                tempWASFT8 = tempWASFT8 + strWAS + vbCrLf
                                totalWASFT8 = totalWASFT8 + 1
                            End If
                            If strWAS <> "" And InStr(tempWASTotal, strWAS) = 0 Then
                                tempWASTotal = tempWASTotal + strWAS + vbCrLf
                                totalWASTotal = totalWASTotal + 1
                            End If

                            If strWAC <> "" And InStr(tempWACFT8, strWAC) = 0 Then
                                tempWACFT8 = tempWACFT8 + strWAC + vbCrLf
                                totalWACFT8 = totalWACFT8 + 1
                            End If
                            If strWAC <> "" And InStr(tempWACTotal, strWAC) = 0 Then
                                tempWACTotal = tempWACTotal + strWAC + vbCrLf
                                totalWACTotal = totalWACTotal + 1
                            End If

                        Case "PSK31"
                            totalAllPSK31 = totalAllPSK31 + 1
                            ' Each distinct PSK31 submode is gathered once into tempPSK31, with
                            ' entries separated by two spaces instead of CR-LF. No count is kept
                            ' for this list.
                            If strSubMode <> "" And InStr(tempPSK31, strSubMode) = 0 Then
                                tempPSK31 = tempPSK31 + strSubMode + "  "
                            End If
                            If strDXCC <> "" And InStr(tempDXCCPSK31, strDXCC) = 0 Then
                                tempDXCCPSK31 = tempDXCCPSK31 + strDXCC + vbCrLf
                                totalDXCCPSK31 = totalDXCCPSK31 + 1
                            End If
                            If strDXCC <> "" And InStr(tempDXCCTotal, strDXCC) = 0 Then
                                tempDXCCTotal = tempDXCCTotal + strDXCC + vbCrLf
                                totalDXCCTotal = totalDXCCTotal + 1
                            End If
                            If InStr(tempWAZPSK31, strWAZ) = 0 And strWAZ <> "00" Then
                                tempWAZPSK31 = tempWAZPSK31 + strWAZ + vbCrLf
                                totalWAZPSK31 = totalWAZPSK31 + 1
                            End If
                            If InStr(tempWAZTotal, strWAZ) = 0 And strWAZ <> "00" Then
                                tempWAZTotal = tempWAZTotal + strWAZ + vbCrLf
                                totalWAZTotal = totalWAZTotal + 1
                            End If
                            If strWAS <> "" And InStr(tempWASPSK31, strWAS) = 0 Then
                                tempWASPSK31 = tempWASPSK31 + strWAS + vbCrLf
                                totalWASPSK31 = totalWASPSK31 + 1
                            End If
                            If strWAS <> "" And InStr(tempWASTotal, strWAS) = 0 Then
                                tempWASTotal = tempWASTotal + strWAS + vbCrLf
                                totalWASTotal = totalWASTotal + 1
                            End If

                            If strWAC <> "" And InStr(tempWACPSK31, strWAC) = 0 Then
                                tempWACPSK31 = tempWACPSK31 + strWAC + vbCrLf
                                totalWACPSK31 = totalWACPSK31 + 1
                            End If
                            If strWAC <> "" And InStr(tempWACTotal, strWAC) = 0 Then
                                tempWACTotal = tempWACTotal + strWAC + vbCrLf
                                totalWACTotal = totalWACTotal + 1
                            End If

                        Case "RTTY"
                            totalAllRTTY = totalAllRTTY + 1
                            If strDXCC <> "" And InStr(tempDXCCRTTY, strDXCC) = 0 Then
                                tempDXCCRTTY = tempDXCCRTTY + strDXCC + vbCrLf
                                totalDXCCRTTY = totalDXCCRTTY + 1
                            End If
                            If strDXCC <> "" And InStr(tempDXCCTotal, strDXCC) = 0 Then
                                tempDXCCTotal = tempDXCCTotal + strDXCC + vbCrLf
                                totalDXCCTotal = totalDXCCTotal + 1
                            End If
                            If InStr(tempWAZRTTY, strWAZ) = 0 And strWAZ <> "00" Then
                                tempWAZRTTY = tempWAZRTTY + strWAZ + vbCrLf
                                totalWAZRTTY = totalWAZRTTY + 1
                            End If
                            If InStr(tempWAZTotal, strWAZ) = 0 And strWAZ <> "00" Then
                                tempWAZTotal = tempWAZTotal + strWAZ + vbCrLf
                                totalWAZTotal = totalWAZTotal + 1
                            End If
                            If strWAS <> "" And InStr(tempWASRTTY, strWAS) = 0 Then
                                tempWASRTTY = tempWASRTTY + strWAS + vbCrLf
                                totalWASRTTY = totalWASRTTY + 1
                            End If
                            If strWAS <> "" And InStr(tempWASTotal, strWAS) = 0 Then
                                tempWASTotal = tempWASTotal + strWAS + vbCrLf
                                totalWASTotal = totalWASTotal + 1
                            End If

                            If strWAC <> "" And InStr(tempWACRTTY, strWAC) = 0 Then
                                tempWACRTTY = tempWACRTTY + strWAC + vbCrLf
                                totalWACRTTY = totalWACRTTY + 1
                            End If
                            If strWAC <> "" And InStr(tempWACTotal, strWAC) = 0 Then
                                tempWACTotal = tempWACTotal + strWAC + vbCrLf
                                totalWACTotal = totalWACTotal + 1
                            End If

                        ' SSB is matched on the MODE value itself and follows the same steps as
                        ' CW, with its own lists and counters.
                        Case "SSB"


                            totalAllSSB = totalAllSSB + 1
                            If strDXCC <> "" And InStr(tempDXCCSSB, strDXCC) = 0 Then
                                tempDXCCSSB = tempDXCCSSB + strDXCC + vbCrLf
                                totalDXCCSSB = totalDXCCSSB + 1
                            End If
                            If strDXCC <> "" And InStr(tempDXCCTotal, strDXCC) = 0 Then
                                tempDXCCTotal = tempDXCCTotal + strDXCC + vbCrLf
                                totalDXCCTotal = totalDXCCTotal + 1
                            End If
                            If InStr(tempWAZSSB, strWAZ) = 0 And strWAZ <> "00" Then
                                tempWAZSSB = tempWAZSSB + strWAZ + vbCrLf
                                totalWAZSSB = totalWAZSSB + 1
                            End If
                            If InStr(tempWAZTotal, strWAZ) = 0 And strWAZ <> "00" Then
                                tempWAZTotal = tempWAZTotal + strWAZ + vbCrLf
                                totalWAZTotal = totalWAZTotal + 1
                            End If
                            If strWAS <> "" And InStr(tempWASSSB, strWAS) = 0 Then
                                tempWASSSB = tempWASSSB + strWAS + vbCrLf
                                totalWASSSB = totalWASSSB + 1
                            End If
                            If strWAS <> "" And InStr(tempWASTotal, strWAS) = 0 Then
                                tempWASTotal = tempWASTotal + strWAS + vbCrLf
                                totalWASTotal = totalWASTotal + 1
                            End If
                            If strWAC <> "" And InStr(tempWACSSB, strWAC) = 0 Then
                                tempWACSSB = tempWACSSB + strWAC + vbCrLf
                                totalWACSSB = totalWACSSB + 1
                            End If
                            If strWAC <> "" And InStr(tempWACTotal, strWAC) = 0 Then
                                tempWACTotal = tempWACTotal + strWAC + vbCrLf
                                totalWACTotal = totalWACTotal + 1
                            End If

                        ' Every mode not named above lands here, including MFSK with a submode
                        ' other than FT4 or with no submode.
                        Case Else

                            totalAllOthers = totalAllOthers + 1
                            ' Each mode name seen here is added once to tempOthers, two spaces
                            ' apart. For MFSK records the name added is 'MFSK', because the Select
                            ' above used the empty string only as its test value.
                            If InStr(tempOthers, strMode) = 0 Then
                                tempOthers = tempOthers + strMode + "  "
                            End If
                            If strDXCC <> "" And InStr(tempDXCCOthers, strDXCC) = 0 Then
                                tempDXCCOthers = tempDXCCOthers + strDXCC + vbCrLf
                                totalDXCCOthers = totalDXCCOthers + 1
                            End If
                            If strDXCC <> "" And InStr(tempDXCCTotal, strDXCC) = 0 Then
                                tempDXCCTotal = tempDXCCTotal + strDXCC + vbCrLf
                                totalDXCCTotal = totalDXCCTotal + 1
                            End If
                            If InStr(tempWAZOthers, strWAZ) = 0 And strWAZ <> "00" Then
                                tempWAZOthers = tempWAZOthers + strWAZ + vbCrLf
                                totalWAZOthers = totalWAZOthers + 1
                            End If
                            If InStr(tempWAZTotal, strWAZ) = 0 And strWAZ <> "00" Then
                                tempWAZTotal = tempWAZTotal + strWAZ + vbCrLf
                                totalWAZTotal = totalWAZTotal + 1
                            End If
                            If strWAS <> "" And InStr(tempWASOthers, strWAS) = 0 Then
                                tempWASOthers = tempWASOthers + strWAS + vbCrLf
                                totalWASOthers = totalWASOthers + 1
                            End If
                            If strWAS <> "" And InStr(tempWASTotal, strWAS) = 0 Then
                                tempWASTotal = tempWASTotal + strWAS + vbCrLf
                                totalWASTotal = totalWASTotal + 1
                            End If
                            If strWAC <> "" And InStr(tempWACOthers, strWAC) = 0 Then
                                tempWACOthers = tempWACOthers + strWAC + vbCrLf
                                totalWACOthers = totalWACOthers + 1
                            End If
                            If strWAC <> "" And InStr(tempWACTotal, strWAC) = 0 Then
                                tempWACTotal = tempWACTotal + strWAC + vbCrLf
                                totalWACTotal = totalWACTotal + 1
                            End If


                        End Select
                        ' These counters count contacts, not distinct continents. Every tallied
                        ' record adds one to the counter for its continent, whatever its mode. A
                        ' record with no accepted continent adds to none.
                        Select Case strWAC2
                            Case "AF"
                                totalAF = totalAF + 1
                            Case "AS"
                                totalAS = totalAS + 1
                            Case "EU"
                                totalEU = totalEU + 1
                            Case "NA"
                                totalNA = totalNA + 1
                            Case "OC"
                                totalOC = totalOC + 1
                            Case "SA"
                                totalSA = totalSA + 1
                            Case "AN"
                                totalAN = totalAN + 1
                        End Select

                        ' Check runs once for each tallied record, after all of that record's
                        ' fields and totals are set, so it sees the current record's values.
                        Call Check()
                    Else

                    End If

                End If
            End If

        Loop
        ' File number 1 is released here. FileOpen on the same number would fail on the next read
        ' if it stayed open.
        FileClose(1)           ' Close file.

        ' Empty submode and mode lists are given fixed text after the loop, so those fields never
        ' end up as an empty string.
        If tempPSK31 = "" Then tempPSK31 = "no submode"
        If tempOthers = "" Then tempOthers = "no mode/submode"

        ' The label reports numAll, which covers every record in the file across all years, not
        ' only the selected year. Str puts a space before a positive number, so 120 records give
        ' 'Total  120 QSOs found in ' with two spaces after 'Total'.
        Label7.Text = "Total " & Str(numAll) & " QSOs found in " & FileTitle
        ' Adding items to CmbSelectyear does not change its text, so the box is set here to the
        ' year that was tallied.
        CmbSelectyear.Text = strThisYear
        ' ShowTable runs last, once every counter and list for the year is final.
        Call ShowTable()
    End Sub
#End Region

End Class
