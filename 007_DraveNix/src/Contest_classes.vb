' Two contest-scoring classes that format the exchanges sent and received, build duplicate-check
' SQL, assign points to each contact and recompute score totals from the log. Both classes read
' and write shared values (MyCountryPrefix, MyContinent, SentExchange, MyCQZone, BandMults,
' ScoreSummary) and call helpers that query the log by band. CalculatePoints_Multipliers splits
' the worked bands and fills one BandMults row per band. It then sums those rows into a total
' score, saves that score as a setting and asks the score form to refresh if it exists.
' clsCQWWRTTY computes points and three multiplier counts per band, while clsDX1 fills only QSO
' counts and leaves points and multipliers at zero.
Option Strict Off
Option Explicit On

Public Class clsCQWWRTTY
    Public Mode As String = "RTTY"
    Public NumberofMultipliers As Short = 3 ' this will be a bit artificial since we just calculate Multipliers in the report. It just stops the Preview score messing up
    Public TotalPoints As Long
    Public TotalMult1 As Long = 0
    Public TotalMult2 As Long = 0
    Public TotalMult3 As Long = 0
    Public TotalScore As Long = 0
    Public QSOs As Long = 0
    Public MultsPer As Short = 2
    ''' <summary>
    ''' Column labels for the three multipliers, in the order of TotalMult1..3: CQ zone, country
    ''' prefix, state/province.
    ''' </summary>
    Public Scoreheaders As String = "Zone,DXCC,Sect."

    Private ct As ContestContact

    Public Function RcvdExch(ByRef ct As Object) As String

        ' Only RTTY contacts carry a location after the zone: K and VE stations send their state
        ' or province, and all others get 'DX', so zone 5 from a K station in MA gives '05 MA'.
        If ct.mode = "RTTY" Then
            If ct.CountryPrefix = "K" Or ct.CountryPrefix = "VE" Then
                RcvdExch = ct.CQZONE.ToString.PadLeft(2, "0"c) & " " & ct.State_Prov
            Else
                RcvdExch = ct.CQZONE.ToString.PadLeft(2, "0"c) & " DX"
            End If
        Else
            RcvdExch = ct.CQZONE.ToString.PadLeft(2, "0"c)
        End If

    End Function
    Public Function SentExch(ByRef ct As Object) As String
        Dim s As String = ""
        ' K and VE operators send the configured exchange unchanged, and everyone else gets ' DX'
        ' appended.
        If MyCountryPrefix = "K" Or MyCountryPrefix = "VE" Then
            s = SentExchange
        Else
            ' A bare '#' is replaced by the operator's CQ zone in the shared SentExchange itself,
            ' so the replacement persists for every later call.
            If SentExchange = "#" Then SentExchange = Replace(SentExchange, "#", MyCQZone)
            s = SentExchange & " DX"

        End If
        Return s
    End Function

    Public Function DupeString(ByRef ct As Object) As String
        ' Matches the same call on the contact's band and mode; doubling single quotes keeps them
        ' inside the SQL literals, and LIKE '%...%' accepts any stored text containing the value.
        DupeString = "Select * from TBLcontest where OPCALL = '" & Replace(ct.OPCALL, "'", "''") & "' and BAND LIKE '%" + GetBandForFrequency(ct.FreqID) + "%' And MODE LIKE '%" + Replace(ct.MODE, "'", "''") + "%'"
    End Function

    Public Function Points(ByRef ct As Object) As Integer
        ' DXA Points scoring
        If True = (MyCountryPrefix = ct.CountryPrefix) Then
            Points = 1
        ElseIf True = (MyContinent = ct.CountryContinent) Then
            Points = 2
        Else
            Points = 3
        End If

    End Function

    Public Sub CalculatePoints_Multipliers()

        Dim MaxX As Short
        Dim Bands() As String
        Dim BandsWorked As String
        Dim itemp As Integer
        Dim part As Integer
        Dim Totmult1, TotMult2, TotMult3, TotalQSOs As Long

        ' Empties the previous per-band table before it is reshaped for the current set of bands.
        Call System.Array.Clear(BandMults, 0, BandMults.Length)
        BandsWorked = GetWorkedbands(Mode)

        ' The band list is '~'-separated, and the last split element is never used as a band, so
        ' one row is allocated per element before it.
        Bands = Split(BandsWorked, "~")
        MaxX = UBound(Bands)
        ReDim BandMults(MaxX - 1, 6)
        ' One band: totals are taken over the whole log with an empty band filter and stored in
        ' row 0.
        If MaxX = 1 Then
            ' Just one band/mode 
            TotalPoints = CalculateTotalContestPoints("")
            TotalMult1 = CalculateTotalMultCount("CQZONE", "")
            TotalMult2 = CalculateTotalMultCount("CountryPrefix", "")
            TotalMult3 = CalculateTotalMultCount("State_Prov", "")
            QSOs = CalculateTotalQSOCount("OPCALL", "")
            ' Score is points times the sum of the three multiplier counts; for example, 120
            ' points with 10 zones, 20 countries and 3 states gives 120 × 33 = 3960.
            TotalScore = TotalPoints * (TotalMult1 + TotalMult2 + TotalMult3)
            ' no point in asking if they want to save this. 
            SaveSettings("ContestTotalScore", TotalScore)
            BandMults(0, 0) = Bands(0)
            BandMults(0, 1) = TotalPoints
            BandMults(0, 2) = TotalMult1
            BandMults(0, 3) = TotalMult2
            BandMults(0, 4) = TotalMult3
            BandMults(0, 5) = QSOs
            ' Fields are score, points, three multipliers and QSOs joined by '--'; Str puts a
            ' leading space before positive numbers, and this branch keeps it.
            ScoreSummary = Str(TotalScore) & "--" & Str(TotalPoints) & "--" & Str(TotalMult1) & "--" & Str(TotalMult2) & "--" & Str(TotalMult3) & "--" & Str(QSOs)
        Else

            ' Each band gets its own row: name, points, the three multipliers and the QSO count,
            ' in columns 0 to 5.
            For itemp = 0 To UBound(Bands) - 1
                TotalPoints = CalculateTotalContestPoints(Bands(itemp))
                TotalMult1 = CalculateTotalMultCount("CQZONE", Bands(itemp))
                TotalMult2 = CalculateTotalMultCount("CountryPrefix", Bands(itemp))
                TotalMult3 = CalculateTotalMultCount("State_Prov", Bands(itemp))
                QSOs = CalculateTotalQSOCount("OPCALL", Bands(itemp))

                BandMults(itemp, 0) = Bands(itemp)
                BandMults(itemp, 1) = TotalPoints
                BandMults(itemp, 2) = TotalMult1
                BandMults(itemp, 3) = TotalMult2
                BandMults(itemp, 4) = TotalMult3
                BandMults(itemp, 5) = QSOs
            Next

            ' Add the data for each mode/band for the final sums
            TotalPoints = CalculateTotalContestPoints("")
            Totmult1 = 0
            TotMult2 = 0
            TotMult3 = 0
            TotalQSOs = 0
            For part = 0 To UBound(Bands) - 1
                Totmult1 = Totmult1 + BandMults(part, 2)
                TotMult2 = TotMult2 + BandMults(part, 3)
                TotMult3 = TotMult3 + BandMults(part, 4)
                TotalQSOs = TotalQSOs + BandMults(part, 5)
            Next
            ' Points come from the whole log, but multipliers are summed band by band, so a zone
            ' worked on two bands counts twice: 200 points with 5+4 zones, 10+8 countries and 0+1
            ' states gives 200 × 28 = 5600.
            TotalScore = TotalPoints * (Totmult1 + TotMult2 + TotMult3)
            ' Show the number under the graph
            SaveSettings("ContestTotalScore", TotalScore)

            ' Trim strips the leading space that Str adds, so this summary has no padding between
            ' the separators.
            ScoreSummary = Trim(Str(TotalScore)) & "--" & Trim(Str(TotalPoints)) & "--" & Trim(Str(Totmult1)) & "--" & Trim(Str(TotMult2)) & "--" & Trim(Str(TotMult3) & "--" & Trim(Str(TotalQSOs)))
        End If

        ' Testing the m_Score backing field avoids My.Forms creating the score form just to
        ' refresh it.
        If Not My.Forms.m_Score Is Nothing Then
            My.Forms.Score.UpDateScoreSummary()
        End If
    End Sub
End Class
''' <summary>
''' Same members as the RTTY class, but the received exchange is the zone alone and the per-band
''' rows carry only QSO counts.
''' </summary>
Public Class clsDX1

    Public Mode As String = "CW"
    Public NumberofMultipliers As Short = 3 ' this will be a bit artificial since we just calculate Multipliers in the report. It just stops the Preview score messing up
    Public TotalPoints As Long
    Public TotalMult1 As Long = 0
    Public TotalMult2 As Long = 0
    Public TotalMult3 As Long = 0
    Public TotalScore As Long = 0
    Public QSOs As Long = 0
    Public MultsPer As Short = 2
    Public Scoreheaders As String = "Zone,DXCC,Sect."

    Private ct As ContestContact


    Public Function RcvdExch(ByRef ct As Object) As String
        ' The zone is padded to two digits, so zone 3 becomes '03'.
        RcvdExch = ct.CQZONE.ToString.PadLeft(2, "0"c)
    End Function
    Public Function SentExch(ByRef ct As Object) As String
        Dim s As String = ""
        If MyCountryPrefix = "K" Or MyCountryPrefix = "VE" Then
            s = SentExchange
        Else
            If SentExchange = "#" Then SentExchange = Replace(SentExchange, "#", MyCQZone)
            s = SentExchange & " DX"

        End If
        Return s
    End Function

    Public Function DupeString(ByRef ct As Object) As String
        DupeString = "Select * from TBLcontest where OPCALL = '" & Replace(ct.OPCALL, "'", "''") & "' and BAND LIKE '%" + GetBandForFrequency(ct.FreqID) + "%' And MODE LIKE '%" + Replace(ct.MODE, "'", "''") + "%'"
    End Function

    Public Function Points(ByRef ct As Object) As Integer
        ' DXA Points scoring
        If True = (MyCountryPrefix = ct.CountryPrefix) Then
            Points = 1
        ElseIf True = (MyContinent = ct.CountryContinent) Then
            Points = 2
        Else
            Points = 3
        End If

    End Function

    Public Sub CalculatePoints_Multipliers()


        Dim MaxX As Short
        Dim Bands() As String
        Dim BandsWorked As String
        Dim itemp As Integer
        Dim part As Integer
        Dim Totmult1, TotMult2, TotMult3, TotalQSOs As Long

        Call System.Array.Clear(BandMults, 0, BandMults.Length)
        BandsWorked = GetWorkedbands(Mode)

        Bands = Split(BandsWorked, "~")
        MaxX = UBound(Bands)
        ReDim BandMults(MaxX - 1, 6)
        ' With one band, points and multipliers stay zero, so the saved TotalScore is 0 and only
        ' QSOs are counted.
        If MaxX = 1 Then
            ' Just one band/mode 
            TotalPoints = 0
            TotalMult1 = 0
            TotalMult2 = 0
            TotalMult3 = 0
            QSOs = CalculateTotalQSOCount("OPCALL", "")
            TotalScore = TotalPoints * (TotalMult1 + TotalMult2 + TotalMult3)
            ' no point in asking if they want to save this. 
            SaveSettings("ContestTotalScore", TotalScore)
            BandMults(0, 0) = Bands(0)
            BandMults(0, 1) = TotalPoints
            BandMults(0, 2) = TotalMult1
            BandMults(0, 3) = TotalMult2
            BandMults(0, 4) = TotalMult3
            BandMults(0, 5) = QSOs
            ScoreSummary = Str(TotalScore) & "--" & Str(TotalPoints) & "--" & Str(TotalMult1) & "--" & Str(TotalMult2) & "--" & Str(TotalMult3) & "--" & Str(QSOs)
        Else

            ' Each row receives the band name and its QSO count, while columns 1 to 4 are written
            ' as zero.
            For itemp = 0 To UBound(Bands) - 1
                TotalPoints = 0
                TotalMult1 = 0
                TotalMult2 = 0
                TotalMult3 = 0
                QSOs = CalculateTotalQSOCount("OPCALL", Bands(itemp))

                BandMults(itemp, 0) = Bands(itemp)
                BandMults(itemp, 1) = TotalPoints
                BandMults(itemp, 2) = TotalMult1
                BandMults(itemp, 3) = TotalMult2
                BandMults(itemp, 4) = TotalMult3
                BandMults(itemp, 5) = QSOs
            Next

            ' Add the data for each mode/band for the final sums
            TotalPoints = CalculateTotalContestPoints("")
            Totmult1 = 0
            TotMult2 = 0
            TotMult3 = 0
            TotalQSOs = 0
            For part = 0 To UBound(Bands) - 1
                Totmult1 = Totmult1 + BandMults(part, 2)
                TotMult2 = TotMult2 + BandMults(part, 3)
                TotMult3 = TotMult3 + BandMults(part, 4)
                TotalQSOs = TotalQSOs + BandMults(part, 5)
            Next
            ' TotalPoints covers the full log, but the multiplier sums come from the rows zeroed
            ' in the loop above, so this product is 0.
            TotalScore = TotalPoints * (Totmult1 + TotMult2 + TotMult3)
            ' Show the number under the graph
            SaveSettings("ContestTotalScore", TotalScore)

            ScoreSummary = Trim(Str(TotalScore)) & "--" & Trim(Str(TotalPoints)) & "--" & Trim(Str(Totmult1)) & "--" & Trim(Str(TotMult2)) & "--" & Trim(Str(TotMult3) & "--" & Trim(Str(TotalQSOs)))
        End If

        ' Refreshes the score form only if its instance already exists, as in the RTTY class.
        If Not My.Forms.m_Score Is Nothing Then
            My.Forms.Score.UpDateScoreSummary()
        End If

    End Sub

End Class
