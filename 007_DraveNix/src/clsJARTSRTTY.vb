Public Class clsJARTSRTTY
    Public Mode As String = "RTTY"
    Public NumberofMultipliers As Short = 2
    Public TotalPoints As Long
    Public TotalMult1 As Long = 0
    Public TotalMult2 As Long = 0
    Public TotalMult3 As Long = 0
    Public TotalScore As Long = 0
    Public QSOs As Long = 0
    Public MultsPer As Short = 2 ' Used in contest score for DX fone on sh
    Public Scoreheaders As String = "Are,DXCC."

    Dim ct As ContestContact

    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    'Need to set teh year in these modules because CT is outside the clsscore
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    '' Note that clsjarts is only used for case 90 and 91 - old style single band and single band QSP
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''
    'RCVD exchange is reflected back to person making contact
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Public Function RcvdExch(ByRef ct As Object) As String
        If ct.mode = "RTTY" Then
            If ct.CountryPrefix = "K" Or ct.CountryPrefix = "VE" Then
                ' The zone is padded to two digits, e.g. 5 becomes "05".
                Return (ct.CQZONE.ToString.PadLeft(2, "0") & " " & ct.State_Prov)
            Else
                Return (ct.CQZONE.ToString.PadLeft(2, "0") & " DX")
            End If
        Else 'Not RTTY contest - usually JART area contest
            Return ct.CQZONE.ToString.PadLeft(2, "0")
        End If
    End Function

    '''''''''''''''''''''''''''''''''''''''''''''''''''''''
    'SENT exchange is to be sent
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Public Function SentExch(ByRef ct As Object) As String
        Dim exch As String = ""
        If MyCountryPrefix = "K" Or MyCountryPrefix = "VE" Then
            exch = SentExchange
        Else
            ' Only an exchange of exactly "#" is replaced, and the zone is written back into
            ' SentExchange, so later calls send the zone as well.
            If SentExchange = "#" Then
                SentExchange = Replace(SentExchange, "#", MyCQZone)
            End If
            exch = SentExchange & " DX"
        End If
        Return exch
    End Function

    '''''''''''''''''''''''''''''''''''''''''''''''''''
    'Creates query to find dupes
    '''''''''''''''''''''''''''''''''''''''''''''''''''
    Public Function DupeString(ByRef ct As Object) As String
        ' Doubling single quotes keeps the call and mode inside their SQL literals; LIKE with %
        ' matches band and mode anywhere in the field.
        Return "Select * from TBLcontest where OPCALL = '" & Replace(ct.OPCALL, "'", "''") & "' and" _
                         & " BAND LIKE '%" & GetBandforFrequency(ct.FreqID) & "%'" & " And MODE LIKE '%" & Replace(ct.MODE, "'", "''") & "%'"
    End Function

    Public Function Points(ByRef ct As Object) As Integer
        ' Same country is tested first, since a station in the same country is also on the same
        ' continent: 1, 2 or 3 points.
        If MyCountryPrefix = ct.CountryPrefix Then
            Return 1
        ElseIf MyContinent = ct.CountryContinent Then
            Return 2
        Else
            Return 3
        End If
    End Function

    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    'Calculates scores including mult and points
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

    Public Sub CalculatePoints_Multipliers()

        Array.Clear(BandMults, 0, BandMults.Length)

        Dim SumMult1 As Long
        Dim SumMult2 As Long
        Dim SumMult3 As Long
        Dim SumQSOs As Long
        Dim BandsSTR As String = "" ' Used to calculate the CONTEST score

        BandsSTR = GetWorkedbands(Mode) ' Added ,Mode so in mixed mode with blank mode field, get only modes selected

        Dim Bands = Split(BandsSTR, "~") ' Get array of band and contest score for updown ward courses

        Dim M As Short = UBound(Bands)

        ' Split leaves one more element than the loops read, so rows 0 to M-1 hold the bands; e.g.
        ' three split elements give M = 2 and two rows.
        ReDim BandMults(M - 1, 6)

        If M = 1 Then 'Only one band worked
            TotalPoints = CalculateTotalContestPoints("")
            TotalMult1 = CalculateTotalMultCount("CQZONE", "")
            TotalMult2 = CalculateTotalMultCount("CountryPrefix", "")
            TotalMult3 = CalculateTotalMultCount("State_Prov", "")
            QSOs = CalculateTotalQSOCount("OPCALL", "")
            TotalScore = TotalPoints * (TotalMult1 + TotalMult2 + TotalMult3)
            SaveSettings("ContestTotalScore", TotalScore)
            BandMults(0, 0) = Bands(0)
            BandMults(0, 1) = TotalPoints
            BandMults(0, 2) = TotalMult1
            BandMults(0, 3) = TotalMult2
            BandMults(0, 4) = TotalMult3
            BandMults(0, 5) = QSOs
            ScoreSummary = Str(TotalScore) & "--" & Str(TotalPoints) & "--" & Str(TotalMult1) & "--" & Str(TotalMult2) & "--" & Str(TotalMult3) & "--" & Str(QSOs)
        Else 'Multi-band
            For i = 0 To UBound(Bands) - 1
                TotalPoints = CalculateTotalContestPoints(Bands(i))
                TotalMult1 = CalculateTotalMultCount("CQZONE", Bands(i))
                TotalMult2 = CalculateTotalMultCount("CountryPrefix", Bands(i))
                TotalMult3 = CalculateTotalMultCount("State_Prov", Bands(i))
                QSOs = CalculateTotalQSOCount("OPCALL", Bands(i))
                BandMults(i, 0) = Bands(i)
                BandMults(i, 1) = TotalPoints
                BandMults(i, 2) = TotalMult1
                BandMults(i, 3) = TotalMult2
                BandMults(i, 4) = TotalMult3
                BandMults(i, 5) = QSOs
            Next

            ' Points come from one query over all bands, not from the per-band rows.
            TotalPoints = CalculateTotalContestPoints("")

            SumMult1 = 0
            SumMult2 = 0
            SumMult3 = 0
            SumQSOs = 0
            For j = 0 To UBound(Bands) - 1
                SumMult1 += BandMults(j, 2)
                SumMult2 += BandMults(j, 3)
                SumMult3 += BandMults(j, 4)
                SumQSOs += BandMults(j, 5)
            Next
            ' Multipliers are summed per band, so a zone worked on two bands counts twice; e.g. 50
            ' points times (3+2+1)+(2+1+0) gives 450.
            TotalScore = TotalPoints * (SumMult1 + SumMult2 + SumMult3)

            SaveSettings("ContestTotalScore", TotalScore)
            ' Trim drops the leading space Str puts before non-negative numbers; the single-band
            ' summary keeps it.
            ScoreSummary = Trim(Str(TotalScore)) & "--" & Trim(Str(TotalPoints)) & "--" & Trim(Str(SumMult1)) & "--" & Trim(Str(SumMult2)) & "--" & Trim(Str(SumMult3) & "--" & Trim(Str(SumQSOs)))

        End If

        ' The score window may not be open, so it is refreshed only when it exists.
        If Not Score Is Nothing Then
            Score.UpDateScoreSummary()
        End If


    End Sub


End Class
