' Scores a zone-and-country contest log with the same flow as the WPX class. Per-contact hooks
' format the zone exchange, build the dupe query and award points by country and continent.
' CalculatePoints_Multipliers counts CQ zones and country prefixes as two multipliers, band by
' band, fills the shared BandMults table, saves the total and publishes ScoreSummary. SentExch
' writes the resolved exchange back to the shared SentExchange, so later calls see the zone rather
' than the placeholder.
Imports System.Data.SQLite
Public Class clsCQWWCW
    Public Mode As String = "CW"
    Public NumberofMultipliers As Short = 2
    Public TotalPoints As Long
    Public TotalMult1 As Long = 0
    Public TotalMult2 As Long = 0
    Public TotalMult3 As Long = 0
    Public TotalScore As Long = 0
    Public QSOs As Long = 0
    Public MultsPer As Short = 2
    Public Scoreheaders As String = "Zone,DXCC"
    Dim ct As ContestContact
    ''' <summary>
    ''' Zones are padded to two digits, so zone 5 becomes "05". Only RTTY contacts carry a second
    ''' field: the state or province for K and VE prefixes, and "DX" for every other prefix.
    ''' </summary>
    Public Function RcvdExch(ByRef ct As Object) As String

        If ct.mode = "RTTY" Then
            If ct.CountryPrefix = "K" Or ct.CountryPrefix = "VE" Then
                Return ct.CQZONE.ToString.PadLeft(2, "0") + " " & ct.State_Prov
            Else
                Return ct.CQZONE.ToString.PadLeft(2, "0") + " DX"
            End If
        Else
            Return ct.CQZONE.ToString.PadLeft(2, "0")
        End If
    End Function

    Public Function SentExch(ByRef ct As Object) As String
        Dim Tmp As String = ""
        ' Stations under K or VE send SentExchange unchanged. For others, a "#" placeholder is
        ' replaced by their own zone and stored back, so later calls return the stored zone
        ' directly.
        If MyCountryPrefix = "K" Or MyCountryPrefix = "VE" Then
            Tmp = SentExchange
        Else
            If SentExchange = "#" Then
                SentExchange = Replace(SentExchange, "#", MycqZone)
            End If
            Tmp = SentExchange
        End If
        Return Tmp

    End Function

    Public Function DupeString(ByRef ct As Object) As String

        ' Matches an earlier contact by call, band and mode, with quotes in the call and the mode
        ' doubled.
        Return "Select * from TBLcontest where OPCALL = '" & Replace(ct.OPCALL & "", "'", "''") & "' and BAND LIKE '%" + GetBandForFrequency(ct.FreqID) + "%' And MODE LIKE '%" + Replace(ct.MODE & "", "'", "''") + "%'"

    End Function
    ''' <summary>
    ''' Comparing the Boolean True with each condition makes these plain equality tests. Same
    ''' country scores 0, same continent scores 1, or 2 when the own continent is NA, and another
    ''' continent scores 3. Example: an NA station working a European contact gets 3.
    ''' </summary>
    Public Function Points(ByRef ct As Object) As Integer
        Dim pointscalculated As Boolean = True
        'Disallow any case of same country prefix
        If pointscalculated = (MyCountryPrefix = ct.CountryPrefix) Then Return 0
        'Check 2 if Points not calculated in Case 1
        If pointscalculated = (MyContinent = ct.CountryContinent) Then
            If MyContinent = "NA" Then Return 2
            Return 1
        Else
            Return 3
        End If

    End Function
    Sub CalculatePoints_Multipliers()


        ' Only the table is cleared here; every branch below assigns each total it reports.
        Array.Clear(BandMults, 0, BandMults.Length)
        Dim NoofBands As Short
        Dim sBands As String = ""
        Dim Bands() As String
        sBands = GetWorkedbands(Mode)
        Bands = Strings.Split(sBands, "~")
        ' As with the RTTY class, the final "~" element is excluded, so NoofBands is the count of
        ' named bands and BandMults gets one row per band.
        NoofBands = UBound(Bands)
        ReDim BandMults(NoofBands - 1, 6)
        If NoofBands = 1 Then
            TotalPoints = CalculateTotalContestPoints()
            ' With a single band, the zone and country counts are taken over the whole log with no
            ' band filter.
            TotalMult1 = CalculateTotalMultCount("CQZONE")
            TotalMult2 = CalculateTotalMultCount("CountryPrefix")
            TotalMult3 = 0
            QSOs = CalculateTotalQSOCount("OPCALL")
            TotalScore = TotalPoints * (TotalMult1 + TotalMult2 + TotalMult3)
            SaveSettings("ContestTotalScore", TotalScore)
            BandMults(0, 0) = Bands(0)
            BandMults(0, 1) = TotalPoints
            BandMults(0, 2) = TotalMult1
            BandMults(0, 3) = TotalMult2
            BandMults(0, 4) = TotalMult3
            BandMults(0, 5) = QSOs
            ScoreSummary = Str(TotalScore) + "--" + Str(TotalPoints) + "--" + Str(TotalMult1) + "--" + Str(TotalMult2) + "--" + Str(TotalMult3) + "--" + Str(QSOs)
        Else
            For I As Integer = 0 To UBound(Bands) - 1

                ' For each band, zones and country prefixes are counted separately and stored in
                ' columns 2 and 3. The public totals end up holding the last band's figures.
                TotalPoints = CalculateTotalContestPoints(Bands(I))
                TotalMult1 = CalculateTotalMultCount("CQZONE", Bands(I))
                TotalMult2 = CalculateTotalMultCount("CountryPrefix", Bands(I))
                TotalMult3 = 0
                QSOs = CalculateTotalQSOCount("OPCALL", Bands(I))
                BandMults(I, 0) = Bands(I)
                BandMults(I, 1) = TotalPoints
                BandMults(I, 2) = TotalMult1
                BandMults(I, 3) = TotalMult2
                BandMults(I, 4) = TotalMult3
                BandMults(I, 5) = QSOs

            Next
            TotalPoints = CalculateTotalContestPoints()
            Dim AllBandTotalMult1 As Long = 0
            Dim AllBandTotalMult2 As Long = 0
            Dim AllBandTotalMult3 As Long = 0
            Dim AllBandQSOs As Long = 0
            For I As Integer = 0 To UBound(Bands) - 1
                AllBandTotalMult1 = AllBandTotalMult1 + BandMults(I, 2)
                AllBandTotalMult2 = AllBandTotalMult2 + BandMults(I, 3)
                AllBandTotalMult3 = AllBandTotalMult3 + BandMults(I, 4)
                AllBandQSOs = AllBandQSOs + BandMults(I, 5)
            Next
            ' The score is whole-log points times the sum of per-band zone and country counts. For
            ' example, 500 points with 60 zones and 150 countries summed across bands scores
            ' 105000.
            TotalScore = TotalPoints * (AllBandTotalMult1 + AllBandTotalMult2 + AllBandTotalMult3)
            SaveSettings("ContestTotalScore", TotalScore)
            ' Trimmed values are joined by "--" in this order: score, points, zones, countries,
            ' the third multiplier (always 0 here) and QSOs.
            ScoreSummary = Trim(Str(TotalScore)) + "--" + Trim(Str(TotalPoints)) + "--" + Trim(Str(AllBandTotalMult1)) + "--" + Trim(Str(AllBandTotalMult2)) + "--" + Trim(Str((AllBandTotalMult3)) + "--" + Trim(Str(AllBandQSOs)))

        End If
        ' Refreshes the summary only on an existing score form, checked through its backing field.
        If My.Forms.m_Score IsNot Nothing Then

            Score.UpDateScoreSummary()
        End If
    End Sub
End Class
