Partial Friend Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub TelnetOSHProcessdata() 'Incoming telnet data goes here for processing
        Dim newcallsign As String = ""
        Dim InData As String = ""
        Dim TelnetFreqString As String = ""
        Dim spotter As String = ""
        Dim MyDXCC As String = ""
        Dim TelnetTemp As String = ""
        Dim SpotTime As String = ""
        Dim TelnetMessageTime As String = ""
        Dim DXCCInfo As String = ""
        Dim PlotDate As String = ""
        Dim strDate As String = ""

        Dim TelnetMode As String = ""
        Dim TelnetRadioMode As String = ""
        Dim i As Integer
        Dim myspot As String = ""
        Dim work1 As String = ""
        Dim SplitLine As String()
        Dim tokenlen As Integer
        Dim sflux, aindex, kindex As Integer
        Dim DateTimeString As String
        Dim idx1, idx2 As Integer
        Dim SpotterLoc As Integer
        Dim SplitLine1 As String()
        Dim awardinfo As String = ""
        Dim ix As Integer
        Dim myExistingCallsign As String = ""
        Dim MakeSpotMode As String = ""
        Dim myColor As System.Drawing.Color
        Dim SpotDXID As String

        Dim thespot As Spot = Nothing
        Dim promptLine As Boolean


        'Send spots from the spots queue to the telnet spots or the Summary info from WWV en masse
        Try
            Do While SpotList.Count > 0
                ProcessingSpots = True
                myspot = SpotList.Dequeue
                If myspot = "" Then
                    OshTimerCheck.Enabled = True
                    Continue Do
                End If
                ResetGridColors()
                My.Application.DoEvents()
                SplitLine = Split(myspot, vbLf)
                For ix = 0 To UBound(SplitLine)
                    My.Application.DoEvents()
                    Select Case Not (SplitLine(ix) = "")
                        Case Is = True


                            InData = SplitLine(ix)
                            work1 = InData
                            work1 = Replace(work1, Chr(7), "")
                            work1 = Replace(work1, vbLf, "")

                            Dim len1 As Long = rtfRecievedData.MaxLength - 100
                            If Len(rtfRecievedData.Text) > len1 Then
                                DoWhileSuspendLayout(rtfRecievedData, Sub()
                                                                          rtfRecievedData.SelectionStart = 0
                                                                          rtfRecievedData.SelectionLength = 50000
                                                                          rtfRecievedData.SelectedText = ""
                                                                      End Sub)
                            End If


                            rtfRecievedData.SelectionStart = Len(rtfRecievedData.Text)


                            If InStr(InData, "WWV") > 0 Or InStr(1, InData, "WCY", CompareMethod.Text) > 0 Or InStr(1, UCase(InData), "TO ALL", CompareMethod.Text) > 0 Then
                                rtfRecievedData.SelectionColor = SpecialsColorColor
                            Else
                                rtfRecievedData.SelectionColor = ForeColorColor
                            End If

                            rtfRecievedData.SelectedText = work1

                            promptLine = False

                            Select Case True

                                Case IsNumeric(Trim(Mid(Trim(InData), 1, 4)))

                                    thespot = New Spot
                                    sapiSleep(300)

                                    Debug.Print("----S" & vbCrLf & InData & vbCrLf & "----E")

                                    My.Application.DoEvents()
                                    If Len(InData) < 75 Or InStr(InData, ">") = 0 Then Exit Select
                                    InData = Replace(InData, vbLf, "")
                                    InData = Replace(InData, Chr(7), "")
                                    InData = Trim(InData)
                                    Debug.Print(InData)
                                    Debug.Print("length=" & Len(InData))
                                    idx1 = InStrRev(InData, "<")
                                    Debug.Print("aa" & idx1)
                                    idx2 = InStrRev(InData, ">")
                                    If idx1 = 0 Or idx2 = 0 Then Exit Select
                                    Debug.Print("ab" & idx2)
                                    thespot.Spotter = Mid(InData, idx1 + 1, idx2 - (idx1 + 1))
                                    Debug.Print("spotter" & spotter)
                                    TelnetMessageTime = Trim(Mid(InData, 40, idx1 - 1 - 40))
                                    thespot.Comment = Replace(TelnetMessageTime, "'", "")
                                    Debug.Print("comment" & TelnetMessageTime)
                                    newcallsign = FirstToken(InData, " ")
                                    thespot.Freq = newcallsign 'NewCallsign is used as a temporary storage variable and is not actually a callsign
                                    Debug.Print("frequency" & newcallsign)
                                    idx1 = InStr(InData, " ")
                                    strDate = Mid(InData, idx1, Len(InData) - (idx1 - 1))
                                    TelnetFreqString = FirstToken(strDate, " ")
                                    Debug.Print("callsign" & TelnetFreqString)


                                    thespot.CallSign = TelnetFreqString


                                    SpotTime = Trim(Mid(InData, 34, 6))
                                    Debug.Print("Time" & SpotTime)

                                    thespot.SpotTime = SpotTime


                                    awardinfo = DetermineMode(TelnetMessageTime, newcallsign)

                                    If Not awardinfo = "" Then
                                        SplitLine1 = Split(awardinfo, ",")
                                        TelnetMode = SplitLine1(0)
                                        TelnetRadioMode = SplitLine1(1)

                                        Debug.Print("mode" & TelnetMode)
                                    Else


                                        TelnetMode = "SSB"
                                        If CDbl(newcallsign) < 8000 Then
                                            TelnetRadioMode = "LSB"
                                        Else
                                            TelnetRadioMode = "USB"

                                        End If
                                    End If
                                    thespot.Mode = TelnetMode
                                    thespot.RadioMode = TelnetRadioMode


                                    Select Case Len(newcallsign) 'newcallsign - frequency
                                        Case Is = 6
                                            If CDbl(Strings.Left(newcallsign, 1)) = 1 And M160 = True Then
                                                OshTimerCheck.Enabled = True
                                                thespot = Nothing
                                                Continue For
                                            End If
                                            If CDbl(Strings.Left(newcallsign, 1)) = 3 And M80 = True Then
                                                OshTimerCheck.Enabled = True
                                                thespot = Nothing
                                                Continue For
                                            End If
                                            If CDbl(Strings.Left(newcallsign, 1)) = 5 And M60 = True Then
                                                OshTimerCheck.Enabled = True
                                                thespot = Nothing
                                                Continue For
                                            End If
                                            If CDbl(Strings.Left(newcallsign, 1)) = 7 And M40 = True Then
                                                OshTimerCheck.Enabled = True
                                                thespot = Nothing
                                                Continue For
                                            End If
                                        Case Is = 7
                                            If CDbl(Strings.Left(newcallsign, 2)) = 10 And M30 = True Then
                                                OshTimerCheck.Enabled = True
                                                thespot = Nothing
                                                Continue For
                                            End If
                                            If CDbl(Strings.Left(newcallsign, 2)) = 14 And M20 = True Then
                                                OshTimerCheck.Enabled = True
                                                thespot = Nothing
                                                Continue For
                                            End If
                                            If CDbl(Strings.Left(newcallsign, 2)) = 18 And M17 = True Then
                                                OshTimerCheck.Enabled = True
                                                thespot = Nothing
                                                Continue For
                                            End If
                                            If CDbl(Strings.Left(newcallsign, 2)) = 21 And M15 = True Then
                                                OshTimerCheck.Enabled = True
                                                thespot = Nothing
                                                Continue For
                                            End If
                                            If CDbl(Strings.Left(newcallsign, 2)) = 24 And M12 = True Then
                                                OshTimerCheck.Enabled = True
                                                thespot = Nothing
                                                Continue For
                                            End If
                                            If CDbl(Strings.Left(newcallsign, 2)) = 28 And M10 = True Then
                                                OshTimerCheck.Enabled = True
                                                thespot = Nothing
                                                Continue For
                                            End If
                                            If CDbl(Strings.Left(newcallsign, 2)) = 50 And M6 = True Then
                                                OshTimerCheck.Enabled = True
                                                thespot = Nothing
                                                Continue For
                                            End If
                                        Case Is = 8
                                            If CDbl(Strings.Left(newcallsign, 3)) = 144 And M2 = True Then
                                                OshTimerCheck.Enabled = True
                                                thespot = Nothing
                                                Continue For
                                            End If
                                            If CDbl(Strings.Left(newcallsign, 3)) = 145 And M2 = True Then
                                                OshTimerCheck.Enabled = True
                                                thespot = Nothing
                                                Continue For
                                            End If
                                            If CDbl(Strings.Left(newcallsign, 3)) = 146 And M2 = True Then
                                                OshTimerCheck.Enabled = True
                                                thespot = Nothing
                                                Continue For
                                            End If
                                            If CDbl(Strings.Left(newcallsign, 3)) = 147 And M2 = True Then
                                                OshTimerCheck.Enabled = True
                                                thespot = Nothing
                                                Continue For
                                            End If
                                            If CDbl(Strings.Left(newcallsign, 3)) = 148 And M2 = True Then
                                                OshTimerCheck.Enabled = True
                                                thespot = Nothing
                                                Continue For
                                            End If
                                            If CDbl(Strings.Left(newcallsign, 3)) = 145 And M2 = True Then
                                                OshTimerCheck.Enabled = True
                                                thespot = Nothing
                                                Continue For
                                            End If
                                            If CDbl(Strings.Left(newcallsign, 3)) = 220 And M125 = True Then
                                                OshTimerCheck.Enabled = True
                                                thespot = Nothing
                                                Continue For
                                            End If
                                            If CDbl(Strings.Left(newcallsign, 3)) = 221 And M125 = True Then
                                                OshTimerCheck.Enabled = True
                                                thespot = Nothing
                                                Continue For
                                            End If
                                            If CDbl(Strings.Left(newcallsign, 3)) = 222 And M125 = True Then
                                                OshTimerCheck.Enabled = True
                                                thespot = Nothing
                                                Continue For
                                            End If
                                            If CDbl(Strings.Left(newcallsign, 3)) = 223 And M125 = True Then
                                                OshTimerCheck.Enabled = True
                                                thespot = Nothing
                                                Continue For
                                            End If
                                            If CDbl(Strings.Left(newcallsign, 3)) = 224 And M125 = True Then
                                                OshTimerCheck.Enabled = True
                                                thespot = Nothing
                                                Continue For
                                            End If

                                            If CDbl(Strings.Left(newcallsign, 3)) = 430 And CM70 = True Then
                                                OshTimerCheck.Enabled = True
                                                thespot = Nothing
                                                Continue For
                                            End If
                                            If CDbl(Strings.Left(newcallsign, 3)) = 431 And CM70 = True Then
                                                OshTimerCheck.Enabled = True
                                                thespot = Nothing
                                                Continue For
                                            End If
                                            If CDbl(Strings.Left(newcallsign, 3)) = 432 And CM70 = True Then
                                                OshTimerCheck.Enabled = True
                                                thespot = Nothing
                                                Continue For
                                            End If
                                            If CDbl(Strings.Left(newcallsign, 3)) = 433 And CM70 = True Then
                                                OshTimerCheck.Enabled = True
                                                thespot = Nothing
                                                Continue For
                                            End If
                                            If CDbl(Strings.Left(newcallsign, 3)) = 434 And CM70 = True Then
                                                OshTimerCheck.Enabled = True
                                                thespot = Nothing
                                                Continue For
                                            End If
                                            If CDbl(Strings.Left(newcallsign, 3)) = 435 And CM70 = True Then
                                                OshTimerCheck.Enabled = True
                                                thespot = Nothing
                                                Continue For
                                            End If
                                            If CDbl(Strings.Left(newcallsign, 3)) = 436 And CM70 = True Then
                                                OshTimerCheck.Enabled = True
                                                thespot = Nothing
                                                Continue For
                                            End If
                                            If CDbl(Strings.Left(newcallsign, 3)) = 437 And CM70 = True Then
                                                OshTimerCheck.Enabled = True
                                                thespot = Nothing
                                                Continue For
                                            End If
                                            If CDbl(Strings.Left(newcallsign, 3)) = 438 And CM70 = True Then
                                                OshTimerCheck.Enabled = True
                                                thespot = Nothing
                                                Continue For
                                            End If
                                            If CDbl(Strings.Left(newcallsign, 3)) = 439 And CM70 = True Then
                                                OshTimerCheck.Enabled = True
                                                thespot = Nothing
                                                Continue For
                                            End If
                                            If CDbl(Strings.Left(newcallsign, 3)) = 440 And CM70 = True Then
                                                OshTimerCheck.Enabled = True
                                                thespot = Nothing
                                                Continue For
                                            End If
                                    End Select

                                    For i = 0 To Form3.lstComments.Items.Count - 1
                                        My.Application.DoEvents()
                                        If InStr(1, TelnetMessageTime, Form3.lstComments.Items(i), CompareMethod.Text) > 0 Then
                                            OshTimerCheck.Enabled = True
                                            thespot = Nothing
                                            Exit Select
                                        End If
                                    Next

                                    IsDuplicateSpot(TelnetFreqString, CDbl(newcallsign)) 'newcallsign - frequency
                                    MyDXCC = thespot.CountryPrefix


                                    DXCCInfo = thespot.CountryName & " - " & thespot.Continent & " - " & thespot.CQZone & " - " & thespot.ITUZone


                                    SpotDXID = thespot.DXCC

                                    MakeSpotMode = newcallsign
                                    MakeSpotMode = Replace(MakeSpotMode, LocaleInfo.LocaleThousandSeparator, "")
                                    MakeSpotMode = Replace(MakeSpotMode, LocaleInfo.LocaleDecimalSeparator, "")
                                    MakeSpotMode = MakeSpotMode & "00"

                                    myColor = thespot.GetWorkedStatus(thespot.CallSign, thespot.DXCC, thespot.Mode, MakeSpotMode)
                                    Select Case DirectionofSpots
                                        Case 0
                                            SpotsGrid.Rows.Insert(0, thespot.CallSign, thespot.Freq, thespot.Comment, MyDXCC, Trim(thespot.Spotter), thespot.SpotTime, thespot.Mode, thespot.RadioMode, DXCCInfo)


                                            Select Case TelnetRowHighlight
                                                Case Is = "Row"
                                                    SpotsGrid.Rows(0).DefaultCellStyle.BackColor = myColor
                                                Case Is = "Callsign"
                                                    SpotsGrid.Item(0, 0).Style.BackColor = myColor
                                            End Select
                                            SpotsGrid.CurrentCell = Nothing

                                        Case 1

                                            Dim idx As Integer = SpotsGrid.Rows.Add()

                                            SpotsGrid.Rows(idx).Cells(0).Value = thespot.CallSign
                                            SpotsGrid.Rows(idx).Cells(1).Value = thespot.Freq
                                            SpotsGrid.Rows(idx).Cells(2).Value = thespot.Comment
                                            SpotsGrid.Rows(idx).Cells(3).Value = thespot.CountryPrefix
                                            SpotsGrid.Rows(idx).Cells(4).Value = Trim(thespot.Spotter)
                                            SpotsGrid.Rows(idx).Cells(5).Value = thespot.SpotTime
                                            SpotsGrid.Rows(idx).Cells(6).Value = thespot.Mode
                                            SpotsGrid.Rows(idx).Cells(7).Value = thespot.RadioMode
                                            SpotsGrid.Rows(idx).Cells(8).Value = DXCCInfo

                                            SpotsGrid.CurrentCell = SpotsGrid.Rows(SpotsGrid.Rows.Count - 1).Cells(0)

                                            Select Case TelnetRowHighlight
                                                Case Is = "Row"
                                                    SpotsGrid.Rows(SpotsGrid.Rows.Count - 1).DefaultCellStyle.BackColor = myColor
                                                Case Is = "Callsign"
                                                    SpotsGrid.Item(0, SpotsGrid.Rows.Count - 1).Style.BackColor = myColor
                                            End Select
                                            SpotsGrid.CurrentCell = Nothing
                                    End Select

                                    If DebugEnabled Then DebugLog("Telnet.ProcessData Spot Added to Telnet Spots Grid", thespot.CallSign & " - " & thespot.Freq & " - " & thespot.Comment & " - " & thespot.Spotter & " - " & thespot.SpotTime & " - " & thespot.Mode & " -" & thespot.RadioMode)

                                    If MapisLoaded Then

                                        SManager.AddSpottoDB(thespot.CallSign, GMTNow(), thespot.Freq, thespot.Comment, 0, Trim(thespot.Spotter), thespot.Mode, "", 0, False, "S", thespot.RadioMode, "")

                                    End If

                                    MyDXCC = ""

                                    thespot = Nothing
                                Case UCase(Mid(InData, 1, 2)) = "DX"
                                    thespot = New Spot
                                    If DebugEnabled Then DebugLog("Incoming DXSpot" & vbCrLf, InData)
                                    My.Application.DoEvents()

                                    TelnetTemp = Trim(InData)
                                    If Mid(TelnetTemp, Len(TelnetTemp)) = vbLf Then
                                        TelnetTemp = Mid(TelnetTemp, 1, Len(TelnetTemp) - 1)
                                    End If
                                    If Len(InData) < 72 Then
                                        OshTimerCheck.Enabled = True
                                        promptLine = True
                                        Exit Select
                                    End If

                                    If InStr(1, InData, "To All", CompareMethod.Text) > 0 Then Exit Select

                                    TelnetMessageTime = Trim(Mid(InData, 40, 31))
                                    TelnetMessageTime = Replace(TelnetMessageTime, "'", "")
                                    thespot.Comment = TelnetMessageTime
                                    If DebugEnabled Then DebugLog("Comment ", TelnetMessageTime)

                                    tokenlen = InStr(InData, ":")
                                    TelnetTemp = Strings.Left(InData, tokenlen)
                                    spotter = Trim(Mid(TelnetTemp, 6))
                                    spotter = Replace(spotter, ":", "")
                                    thespot.Spotter = spotter
                                    tokenlen = InStr(InData, spotter)
                                    If DebugEnabled Then DebugLog("Spotter ", spotter)
                                    TelnetTemp = Trim(Mid(InData, tokenlen + Len(spotter) + 1))
                                    newcallsign = FirstToken(TelnetTemp, " ")
                                    thespot.Freq = newcallsign
                                    If DebugEnabled Then DebugLog("Frequency ", newcallsign)
                                    TelnetTemp = Trim(Mid(TelnetTemp, Len(newcallsign) + 1))
                                    TelnetFreqString = FirstToken(TelnetTemp, " ")

                                    thespot.CallSign = TelnetFreqString


                                    If DebugEnabled Then DebugLog("Callsign ", TelnetFreqString)
                                    TelnetTemp = Trim(Mid(TelnetTemp, Len(TelnetFreqString) + 1))
                                    If DebugEnabled Then DebugLog("str1 ", TelnetTemp)

                                    SpotTime = Trim(Mid(InData, 71, 5))

                                    thespot.SpotTime = SpotTime
                                    If DebugEnabled Then DebugLog("Time ", SpotTime)

                                    awardinfo = DetermineMode(TelnetMessageTime, newcallsign)

                                    If Not awardinfo = "" Then
                                        SplitLine1 = Split(awardinfo, ",")
                                        TelnetMode = SplitLine1(0)
                                        TelnetRadioMode = SplitLine1(1)
                                        If DebugEnabled Then DebugLog("Mode ", TelnetMode)
                                        If DebugEnabled Then DebugLog("RadioMode ", TelnetRadioMode)
                                    Else
                                        TelnetMode = "SSB"
                                        If CDbl(newcallsign) < 8000 Then
                                            TelnetRadioMode = "LSB"
                                        Else
                                            TelnetRadioMode = "USB"

                                        End If
                                        If DebugEnabled Then DebugLog("Mode ", TelnetMode)
                                        If DebugEnabled Then DebugLog("RadioMode ", TelnetRadioMode)
                                    End If

                                    thespot.Mode = TelnetMode
                                    thespot.RadioMode = TelnetRadioMode


                                    Select Case Len(newcallsign) 'Newcallsign holds value of frequency
                                        Case Is = 6
                                            If CDbl(Strings.Left(newcallsign, 1)) = 1 And M160 = True Then
                                                OshTimerCheck.Enabled = True
                                                thespot = Nothing
                                                Continue For
                                            End If
                                            If CDbl(Strings.Left(newcallsign, 1)) = 3 And M80 = True Then
                                                OshTimerCheck.Enabled = True
                                                thespot = Nothing
                                                Continue For
                                            End If
                                            If CDbl(Strings.Left(newcallsign, 1)) = 5 And M60 = True Then
                                                OshTimerCheck.Enabled = True
                                                thespot = Nothing
                                                Continue For
                                            End If
                                            If CDbl(Strings.Left(newcallsign, 1)) = 7 And M40 = True Then
                                                OshTimerCheck.Enabled = True
                                                thespot = Nothing
                                                Continue For
                                            End If
                                        Case Is = 7
                                            If CDbl(Strings.Left(newcallsign, 2)) = 10 And M30 = True Then
                                                OshTimerCheck.Enabled = True
                                                thespot = Nothing
                                                Continue For
                                            End If
                                            If CDbl(Strings.Left(newcallsign, 2)) = 14 And M20 = True Then
                                                OshTimerCheck.Enabled = True
                                                thespot = Nothing
                                                Continue For
                                            End If
                                            If CDbl(Strings.Left(newcallsign, 2)) = 18 And M17 = True Then
                                                OshTimerCheck.Enabled = True
                                                thespot = Nothing
                                                Continue For
                                            End If
                                            If CDbl(Strings.Left(newcallsign, 2)) = 21 And M15 = True Then
                                                OshTimerCheck.Enabled = True
                                                thespot = Nothing
                                                Continue For
                                            End If
                                            If CDbl(Strings.Left(newcallsign, 2)) = 24 And M12 = True Then
                                                OshTimerCheck.Enabled = True
                                                thespot = Nothing
                                                Continue For
                                            End If
                                            If CDbl(Strings.Left(newcallsign, 2)) = 28 And M10 = True Then
                                                OshTimerCheck.Enabled = True
                                                thespot = Nothing
                                                Continue For
                                            End If
                                            If CDbl(Strings.Left(newcallsign, 2)) = 50 And M6 = True Then
                                                OshTimerCheck.Enabled = True
                                                thespot = Nothing
                                                Continue For
                                            End If
                                        Case Is = 8
                                            If CDbl(Strings.Left(newcallsign, 3)) = 144 And M2 = True Then
                                                OshTimerCheck.Enabled = True
                                                thespot = Nothing
                                                Continue For
                                            End If
                                            If CDbl(Strings.Left(newcallsign, 3)) = 145 And M2 = True Then
                                                OshTimerCheck.Enabled = True
                                                thespot = Nothing
                                                Continue For
                                            End If
                                            If CDbl(Strings.Left(newcallsign, 3)) = 146 And M2 = True Then
                                                OshTimerCheck.Enabled = True
                                                thespot = Nothing
                                                Continue For
                                            End If
                                            If CDbl(Strings.Left(newcallsign, 3)) = 147 And M2 = True Then
                                                OshTimerCheck.Enabled = True
                                                thespot = Nothing
                                                Continue For
                                            End If
                                            If CDbl(Strings.Left(newcallsign, 3)) = 148 And M2 = True Then
                                                OshTimerCheck.Enabled = True
                                                thespot = Nothing
                                                Continue For
                                            End If
                                            If CDbl(Strings.Left(newcallsign, 3)) = 145 And M2 = True Then
                                                OshTimerCheck.Enabled = True
                                                thespot = Nothing
                                                Continue For
                                            End If
                                            If CDbl(Strings.Left(newcallsign, 3)) = 220 And M125 = True Then
                                                OshTimerCheck.Enabled = True
                                                thespot = Nothing
                                                Continue For
                                            End If
                                            If CDbl(Strings.Left(newcallsign, 3)) = 221 And M125 = True Then
                                                OshTimerCheck.Enabled = True
                                                thespot = Nothing
                                                Continue For
                                            End If
                                            If CDbl(Strings.Left(newcallsign, 3)) = 222 And M125 = True Then
                                                OshTimerCheck.Enabled = True
                                                thespot = Nothing
                                                Continue For
                                            End If
                                            If CDbl(Strings.Left(newcallsign, 3)) = 223 And M125 = True Then
                                                OshTimerCheck.Enabled = True
                                                thespot = Nothing
                                                Continue For
                                            End If
                                            If CDbl(Strings.Left(newcallsign, 3)) = 224 And M125 = True Then
                                                OshTimerCheck.Enabled = True
                                                thespot = Nothing
                                                Continue For
                                            End If
                                            If CDbl(Strings.Left(newcallsign, 3)) = 430 And CM70 = True Then
                                                OshTimerCheck.Enabled = True
                                                thespot = Nothing
                                                Continue For
                                            End If
                                            If CDbl(Strings.Left(newcallsign, 3)) = 431 And CM70 = True Then
                                                OshTimerCheck.Enabled = True
                                                thespot = Nothing
                                                Continue For
                                            End If
                                            If CDbl(Strings.Left(newcallsign, 3)) = 432 And CM70 = True Then
                                                OshTimerCheck.Enabled = True
                                                thespot = Nothing
                                                Continue For
                                            End If
                                            If CDbl(Strings.Left(newcallsign, 3)) = 433 And CM70 = True Then
                                                OshTimerCheck.Enabled = True
                                                thespot = Nothing
                                                Continue For
                                            End If
                                            If CDbl(Strings.Left(newcallsign, 3)) = 434 And CM70 = True Then
                                                OshTimerCheck.Enabled = True
                                                thespot = Nothing
                                                Continue For
                                            End If
                                            If CDbl(Strings.Left(newcallsign, 3)) = 435 And CM70 = True Then
                                                OshTimerCheck.Enabled = True
                                                thespot = Nothing
                                                Continue For
                                            End If
                                            If CDbl(Strings.Left(newcallsign, 3)) = 436 And CM70 = True Then
                                                OshTimerCheck.Enabled = True
                                                thespot = Nothing
                                                Continue For
                                            End If
                                            If CDbl(Strings.Left(newcallsign, 3)) = 437 And CM70 = True Then
                                                OshTimerCheck.Enabled = True
                                                thespot = Nothing
                                                Continue For
                                            End If
                                            If CDbl(Strings.Left(newcallsign, 3)) = 438 And CM70 = True Then
                                                OshTimerCheck.Enabled = True
                                                thespot = Nothing
                                                Continue For
                                            End If
                                            If CDbl(Strings.Left(newcallsign, 3)) = 439 And CM70 = True Then
                                                OshTimerCheck.Enabled = True
                                                thespot = Nothing
                                                Continue For
                                            End If
                                            If CDbl(Strings.Left(newcallsign, 3)) = 440 And CM70 = True Then
                                                OshTimerCheck.Enabled = True
                                                thespot = Nothing
                                                Continue For
                                            End If
                                    End Select

                                    For i = 0 To arylstComments.Count - 1
                                        My.Application.DoEvents()
                                        If InStr(1, TelnetMessageTime, arylstComments(i), CompareMethod.Text) > 0 Then
                                            OshTimerCheck.Enabled = True
                                            thespot = Nothing
                                            Exit Select
                                        End If
                                    Next

                                    IsDuplicateSpot(thespot.CallSign, thespot.Freq)


                                    MyDXCC = thespot.CountryPrefix


                                    MakeSpotMode = newcallsign

                                    MakeSpotMode = Replace(MakeSpotMode, LocaleInfo.LocaleThousandSeparator, "")
                                    MakeSpotMode = Replace(MakeSpotMode, LocaleInfo.LocaleDecimalSeparator, "")

                                    MakeSpotMode = MakeSpotMode & "00"

                                    myColor = thespot.GetWorkedStatus(thespot.CallSign, thespot.DXCC, thespot.Mode, MakeSpotMode)
                                    Select Case DirectionofSpots
                                        Case 0

                                            SpotsGrid.Rows.Insert(0, thespot.CallSign, thespot.Freq, thespot.Comment, thespot.CountryPrefix, thespot.Spotter, thespot.SpotTime, thespot.Mode, thespot.RadioMode, thespot.DXInfo)


                                            Select Case TelnetRowHighlight
                                                Case Is = "Row"
                                                    SpotsGrid.Rows(0).DefaultCellStyle.BackColor = myColor
                                                Case Is = "Callsign"
                                                    SpotsGrid.Item(0, 0).Style.BackColor = myColor

                                            End Select
                                            RowIndex = 0
                                            SpotsGrid.CurrentCell = Nothing
                                        Case 1

                                            Dim idx As Integer = SpotsGrid.Rows.Add()

                                            SpotsGrid.Rows(idx).Cells(0).Value = thespot.CallSign
                                            SpotsGrid.Rows(idx).Cells(1).Value = thespot.Freq
                                            SpotsGrid.Rows(idx).Cells(2).Value = thespot.Comment
                                            SpotsGrid.Rows(idx).Cells(3).Value = thespot.CountryPrefix
                                            SpotsGrid.Rows(idx).Cells(4).Value = thespot.Spotter
                                            SpotsGrid.Rows(idx).Cells(5).Value = thespot.SpotTime
                                            SpotsGrid.Rows(idx).Cells(6).Value = thespot.Mode
                                            SpotsGrid.Rows(idx).Cells(7).Value = thespot.RadioMode
                                            SpotsGrid.Rows(idx).Cells(8).Value = thespot.DXInfo

                                            RowIndex = idx
                                            SpotsGrid.CurrentCell = SpotsGrid.Rows(SpotsGrid.Rows.Count - 1).Cells(0)
                                            Select Case TelnetRowHighlight
                                                Case Is = "Row"
                                                    SpotsGrid.Rows(SpotsGrid.Rows.Count - 1).DefaultCellStyle.BackColor = myColor

                                                Case Is = "Callsign"
                                                    SpotsGrid.Item(0, SpotsGrid.Rows.Count - 1).Style.BackColor = myColor

                                            End Select
                                            SpotsGrid.CurrentCell = Nothing

                                    End Select
                                    If DebugEnabled Then DebugLog("Telnet.ProcessData Spot Added to Telnet Spots Grid", thespot.CallSign & " - " & thespot.Freq & " - " & thespot.Comment & " - " & thespot.Spotter & " - " & thespot.SpotTime & " - " & thespot.Mode & " -" & thespot.RadioMode)

                                    If MapisLoaded Then

                                        SManager.AddSpottoDB(thespot.CallSign, GMTNow(), thespot.Freq, thespot.Comment, 0, Trim(thespot.Spotter), thespot.Mode, "", 0, False, "S", thespot.RadioMode, "")

                                    End If

                                    For i = 0 To arylstCallWatch.Count - 1
                                        My.Application.DoEvents()
                                        myExistingCallsign = arylstCallWatch.Item(i)
                                        If Len(myExistingCallsign) < 3 Then
                                            If InStr(Strings.Left(SpotsGrid.Rows(RowIndex).Cells(0).Value, Len(myExistingCallsign)), arylstCallWatch.Item(i)) > 0 Then
                                                My.Application.DoEvents()
                                                If PlayWaveFiles = True Then PlayWav(WaveLocation)

                                            End If

                                        Else
                                            If InStr(SpotsGrid.Rows(RowIndex).Cells(0).Value, arylstCallWatch.Item(i)) > 0 Then
                                                My.Application.DoEvents()
                                                If PlayWaveFiles = True Then PlayWav(WaveLocation)
                                            End If


                                        End If


                                    Next

                                    For i = 0 To arylstHighlightComments.Count - 1
                                        My.Application.DoEvents()
                                        If InStr(SpotsGrid.Rows(RowIndex).Cells(2).Value, arylstHighlightComments(i)) > 0 Then
                                            My.Application.DoEvents()
                                            If PlayWaveFiles = True Then PlayWav(WaveLocation)
                                        End If
                                    Next

                                    MyDXCC = ""

                                    thespot = Nothing

                                Case Mid(Trim(InData), 1, 4) = "WCY "

                                    'WCY is the WWV propagation signal

                                    'Data to Enter into the WWV/WCY combobox in the format 29-May-2008 137Z A=5 K=0 SFI=80

                                    TelnetFreqString = Extract(InData, "WCY de ", "<", False)
                                    SpotTime = Extract(InData, " <", ">", False)
                                    If Len(SpotTime) = 1 Then SpotTime = "0" & SpotTime
                                    sflux = CInt(Extract(InData, "SFI=", " ", False))

                                    aindex = CInt(Trim(Extract(InData, "A=", "R=", False)))
                                    kindex = CInt(Extract(InData, "K=", " e", False))

                                    'Data to Enter into the WWV/WCY combobox in the format 29-May-2008 0137Z A=5 K=0 SFI=80
                                    PlotDate = Format(Now, "dd-MMM-yyyy")

                                    DateTimeString = TelnetFreqString & "  " & PlotDate & "  " & SpotTime & "  SFI=" & CStr(sflux) & "  A=" & CStr(aindex) & "  K=" & CStr(kindex)

                                    For i = cmbWWV.Items.Count - 1 To 0 Step -1
                                        If CStr(cmbWWV.Items(i)) = DateTimeString Then cmbWWV.Items.RemoveAt(i)
                                    Next

                                    cmbWWV.Items.Add(DateTimeString)


                                    cmbWWV.SelectedIndex = cmbWWV.Items.Count - 1
                                Case InStr(InData, "WWV de") > 0

                                    'Data to Enter into the WWV/WCY combobox in the format 29-May-2008 137Z A=5 K=0 SFI=80

                                    TelnetFreqString = Extract(InData, "WWV de ", "<", False)
                                    SpotTime = Extract(InData, " <", ">:", False)
                                    sflux = CInt(Extract(InData, "SFI=", ",", False))
                                    aindex = CInt(Extract(InData, "A=", ",", False))
                                    kindex = CInt(Extract(InData, "K=", ",", False))

                                    'Data to Enter into the WWV/WCY combobox in the format 29-May-2008 0137Z A=5 K=0 SFI=80
                                    PlotDate = Format(Now, "dd-MMM-yyyy")


                                    DateTimeString = TelnetFreqString & "  " & PlotDate & "  " & SpotTime & "  SFI=" & CStr(sflux) & "  A=" & CStr(aindex) & "  K=" & CStr(kindex)


                                    For i = cmbWWV.Items.Count - 1 To 0 Step -1
                                        If CStr(cmbWWV.Items(i)) = DateTimeString Then cmbWWV.Items.RemoveAt(i)
                                    Next

                                    cmbWWV.Items.Add(DateTimeString)


                                    cmbWWV.SelectedIndex = cmbWWV.Items.Count - 1


                                Case InStr(UCase(InData), " DE ") > 0 And InStr(InData, ":") > 0 And InStr(1, InData, "to all", CompareMethod.Text) > 0

                                    If DebugEnabled Then DebugLog("ANN to ALL" & vbCrLf, InData)
                                    thespot = New Spot


                                    InData = Replace(InData, Chr(7), "")
                                    InData = Replace(InData, Chr(7), "")
                                    InData = Replace(InData, vbLf, "")
                                    InData = Replace(InData, vbCr, "")

                                    thespot.CallSign = "To All"
                                    If DebugEnabled Then DebugLog("ANN to ALL Callsign", TelnetFreqString)


                                    SpotTime = ""
                                    If InStr(InData, "<") > 0 Then
                                        SpotTime = Extract(InData, "<", ">", False)
                                    End If
                                    If SpotTime = "" Then SpotTime = Format(DateTime.UtcNow, "HHmm") & "Z"

                                    thespot.SpotTime = SpotTime

                                    If DebugEnabled Then DebugLog("ANN to ALL Time", SpotTime)


                                    spotter = Trim(Extract(UCase(InData), "TO ALL DE", ":", False))
                                    If DebugEnabled Then DebugLog("ANN to ALL Spotter", spotter)
                                    SpotterLoc = InStr(spotter, "<")
                                    If SpotterLoc > 0 Then
                                        spotter = Mid(spotter, 1, SpotterLoc - 1)
                                    End If

                                    Dim MySpotterLocation As Integer = InStr(InData, ":")

                                    thespot.Spotter = spotter

                                    TelnetMessageTime = Mid(InData, MySpotterLocation + 1, Len(InData) - MySpotterLocation)
                                    TelnetMessageTime = Replace(TelnetMessageTime, "'", "")
                                    If DebugEnabled Then DebugLog("ANN to ALL Comment", TelnetMessageTime)

                                    thespot.Comment = TelnetMessageTime

                                    newcallsign = 0

                                    thespot.Freq = newcallsign
                                    If DebugEnabled Then DebugLog("ANN to ALL Frequency", newcallsign)

                                    awardinfo = DetermineMode(TelnetMessageTime, newcallsign)

                                    If Not awardinfo = "" Then
                                        SplitLine1 = Split(awardinfo, ",")
                                        TelnetMode = SplitLine1(0)
                                        TelnetRadioMode = SplitLine1(1)
                                    Else
                                        TelnetMode = "SSB"
                                        If CDbl(newcallsign) < 8000 Then
                                            TelnetRadioMode = "LSB"
                                        Else
                                            TelnetRadioMode = "USB"

                                        End If
                                    End If

                                    thespot.Mode = TelnetMode
                                    thespot.RadioMode = TelnetRadioMode

                                    IsDuplicateSpot(thespot.CallSign, thespot.Freq)

                                    MyDXCC = thespot.CountryPrefix

                                    DXCCInfo = thespot.CountryName & " - " & thespot.Continent & " - " & thespot.CQZone & " - " & thespot.ITUZone

                                    SpotDXID = thespot.DXCC

                                    MakeSpotMode = newcallsign

                                    MakeSpotMode = Replace(MakeSpotMode, LocaleInfo.LocaleThousandSeparator, "")
                                    MakeSpotMode = Replace(MakeSpotMode, LocaleInfo.LocaleDecimalSeparator, "")
                                    MakeSpotMode = MakeSpotMode & "00"


                                    Select Case DirectionofSpots
                                        Case 0

                                            SpotsGrid.Rows.Insert(0, thespot.CallSign, thespot.Freq, thespot.Comment, MyDXCC, thespot.Spotter, thespot.SpotTime, thespot.Mode, thespot.RadioMode, DXCCInfo)


                                            SpotsGrid.CurrentCell = Nothing
                                        Case 1
                                            Dim idx As Integer = SpotsGrid.Rows.Add()

                                            SpotsGrid.Rows(idx).Cells(0).Value = thespot.CallSign
                                            SpotsGrid.Rows(idx).Cells(1).Value = thespot.Freq
                                            SpotsGrid.Rows(idx).Cells(2).Value = thespot.Comment
                                            SpotsGrid.Rows(idx).Cells(3).Value = MyDXCC
                                            SpotsGrid.Rows(idx).Cells(4).Value = thespot.Spotter
                                            SpotsGrid.Rows(idx).Cells(5).Value = thespot.SpotTime
                                            SpotsGrid.Rows(idx).Cells(6).Value = thespot.Mode
                                            SpotsGrid.Rows(idx).Cells(7).Value = thespot.RadioMode
                                            SpotsGrid.Rows(idx).Cells(8).Value = DXCCInfo


                                            SpotsGrid.CurrentCell = SpotsGrid.Rows(SpotsGrid.Rows.Count - 1).Cells(0)

                                            SpotsGrid.CurrentCell = Nothing
                                    End Select

                                    MyDXCC = ""

                                Case InStr(UCase(InData), " DE ") > 0 And InStr(InData, ":") > 0 And IsNumeric(Strings.Left(InData, 2))

                                    If DebugEnabled Then DebugLog("SH/ANN to ALL" & vbCrLf, InData)
                                    thespot = New Spot
                                    InData = Replace(InData, Chr(7), "")
                                    InData = Replace(InData, Chr(7), "")
                                    InData = Replace(InData, vbLf, "")
                                    InData = Replace(InData, vbCr, "")

                                    thespot.CallSign = "To All"
                                    If DebugEnabled Then DebugLog("SH/ANN to ALL Callsign", TelnetFreqString)
                                    TelnetTemp = Trim(Extract(UCase(InData), "-", "DE", False))
                                    SpotTime = Strings.Right(TelnetTemp, 5)
                                    If SpotTime = "" Then SpotTime = Format(DateTime.UtcNow, "HHmm") & "Z"
                                    If DebugEnabled Then DebugLog("SH/ANN to ALL Time", SpotTime)

                                    thespot.SpotTime = SpotTime

                                    spotter = Trim(Extract(UCase(InData), "DE", ":", False))

                                    If DebugEnabled Then DebugLog("SH/ANN to ALL Spotter", spotter)
                                    thespot.Spotter = spotter
                                    Dim MySpotterLocation As Integer = InStr(InData, ":")

                                    TelnetMessageTime = Mid(InData, MySpotterLocation + 1, Len(InData) - MySpotterLocation)
                                    TelnetMessageTime = Replace(TelnetMessageTime, "'", "")
                                    thespot.Comment = TelnetMessageTime
                                    If DebugEnabled Then DebugLog("SH/ANN to ALL Comment", TelnetMessageTime)

                                    newcallsign = 0
                                    thespot.Freq = newcallsign
                                    If DebugEnabled Then DebugLog("SH/ANN to ALL Frequency", newcallsign)

                                    IsDuplicateSpot(TelnetFreqString, CDbl(newcallsign))
                                    MyDXCC = thespot.CountryPrefix

                                    SpotDXID = thespot.DXCC
                                    DXCCInfo = thespot.CountryName & " - " & thespot.Continent & " - " & thespot.CQZone & " - " & thespot.ITUZone

                                    MakeSpotMode = newcallsign
                                    MakeSpotMode = Replace(MakeSpotMode, LocaleInfo.LocaleThousandSeparator, "")
                                    MakeSpotMode = Replace(MakeSpotMode, LocaleInfo.LocaleDecimalSeparator, "")
                                    MakeSpotMode = MakeSpotMode & "00"

                                    myColor = thespot.GetWorkedStatus(thespot.CallSign, SpotDXID, thespot.Mode, MakeSpotMode)

                                    Select Case DirectionofSpots
                                        Case 0

                                            SpotsGrid.Rows.Insert(0, thespot.CallSign, thespot.Freq, thespot.Comment, MyDXCC, thespot.Spotter, thespot.SpotTime, thespot.Mode, thespot.RadioMode, DXCCInfo)

                                            SpotsGrid.CurrentCell = Nothing
                                        Case 1
                                            Dim idx As Integer = SpotsGrid.Rows.Add()

                                            SpotsGrid.Rows(idx).Cells(0).Value = thespot.CallSign
                                            SpotsGrid.Rows(idx).Cells(1).Value = thespot.Freq
                                            SpotsGrid.Rows(idx).Cells(2).Value = thespot.Comment
                                            SpotsGrid.Rows(idx).Cells(3).Value = MyDXCC
                                            SpotsGrid.Rows(idx).Cells(4).Value = thespot.Spotter
                                            SpotsGrid.Rows(idx).Cells(5).Value = thespot.SpotTime
                                            SpotsGrid.Rows(idx).Cells(6).Value = thespot.Mode
                                            SpotsGrid.Rows(idx).Cells(7).Value = thespot.RadioMode
                                            SpotsGrid.Rows(idx).Cells(8).Value = DXCCInfo

                                            SpotsGrid.CurrentCell = SpotsGrid.Rows(SpotsGrid.Rows.Count - 1).Cells(0)
                                            SpotsGrid.CurrentCell = Nothing
                                    End Select


                                    MyDXCC = ""


                                Case Else

                                    promptLine = True

                                    If DebugEnabled Then DebugLog("Else Trap" & vbCrLf, InData)

                                    If InStr(InData, "Date") > 0 Or IsNumeric(Strings.Left(InData, 2)) Then
                                        sapiSleep(300)
                                        arrWork = Split(InData, vbCrLf)

                                        If InStr(InData, "Date") > 0 Then
                                            cmbWWV.Items.Clear()
                                        End If

                                        Debug.Print(UBound(arrWork))

                                        For i = 0 To UBound(arrWork)
                                            Debug.Print(arrWork(i))
                                            If Not arrWork(i) = "" And Mid(arrWork(i), 3, 1) = "-" Then
                                                '14-Aug-22  1221Z   95   3   4 WWV   14-Aug-22 0810Z,  SFI=95, A=3, K=3, GEOPHYSICAL ALERT 626 25-Aug-22 1700Z, SOLAR-TERRESTRIAL INDICES FOR 6 AUGUST FOLLOW.  SOLAR FLUX 095 AND K-INDEX 03. NO GEOMAGNETIC STORMS OBSERVED.
                                                'Data to Enter into the WWV/WCY combobox in the format 29-May-2008 0137Z A=5 K=0 SFI=80
                                                PlotDate = Trim(Mid((arrWork(i)), 1, 12))
                                                sflux = CInt(Trim(Mid((arrWork(i)), 18, 6)))
                                                aindex = CInt(Trim(Mid((arrWork(i)), 24, 5)))
                                                kindex = CInt(Trim(Mid((arrWork(i)), 28, 4)))
                                                SpotTime = Trim(Mid(arrWork(i), 12, 5))
                                                TelnetFreqString = Extract(arrWork(i), "<", ">", False)
                                                DateTimeString = TelnetFreqString & "  " & PlotDate & "  " & SpotTime & "Z  SFI=" & CStr(sflux) & "  A=" & CStr(aindex) & "  K=" & CStr(kindex)
                                                cmbWWV.Items.Add(DateTimeString)
                                                cmbWWV.SelectedIndex = cmbWWV.Items.Count - 1

                                            End If
                                        Next
                                        sapiSleep(500)


                                    End If


                            End Select

                            'Process AUTOLOGIN if enable
                            InData = Replace(InData, Chr(7), "")
                            InData = Replace(InData, vbLf, "")

                            If AutoLogin And TelnetJALNERELConnected And promptLine And (InStr(1, InData, "login:", CompareMethod.Text) > 0 Or InStr(1, InData, "callsign:", CompareMethod.Text) > 0 Or InStr(1, InData, "user:", CompareMethod.Text) > 0 Or InStr(1, InData, "call:", CompareMethod.Text) > 0 Or InStr(1, InData, "name:", CompareMethod.Text) > 0) Then
                                If user <> "Not Set" Then TelnetOSH.Send(user)
                            End If

                            If AutoLogin And TelnetJALNERELConnected And promptLine And InStr(1, InData, "password:", CompareMethod.Text) > 0 Then
                                If Password <> "Not Set" Then TelnetOSH.Send(Password)
                            End If

                            Select Case DirectionofSpots
                                Case 0
                                    If SpotsGrid.RowCount > NumberofSpots Then SpotsGrid.Rows.RemoveAt(NumberofSpots)
                                Case 1
                                    If SpotsGrid.RowCount > NumberofSpots Then SpotsGrid.Rows.RemoveAt(0)
                            End Select


                    End Select
                Next
            Loop


            If AddingSpotUpdate = False Then
                If MapisLoaded Then SManager.DeleteAllSpotsByMaxAge()
            End If
            ProcessingSpots = False
            sapiSleep(400)
            OshTimerCheck.Enabled = True


        Catch ex As Exception
            DebugLog("TelnetForm1 -TelnetOSHProcessData - Error processing Incoming Data!", InData & vbCrLf & ex.Message & vbCrLf & ex.StackTrace)
            MsgBox("Error written to DebugLog.")
        End Try

    End Sub

End Class
