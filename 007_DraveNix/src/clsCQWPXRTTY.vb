' Scores a WPX-style RTTY contest log. Per-contact hooks format the exchange, build the dupe query
' and award points, and CalculatePoints_Multipliers totals the whole log. RcvdExch and SentExch
' pad serial numbers and write them to the shared RcvdExchange and SentExchange values. Points
' classifies a contact by country, by continent and by a 14000 kHz split.
' CalculatePoints_Multipliers asks the database helpers for per-band totals, fills the shared
' BandMults table, stores the score through SaveSettings and publishes ScoreSummary before
' refreshing an open score form.
Imports System.Data.SQLite

Public Class clsCQWPXRTTY
    Public Mode As String = "RTTY"
    Dim ct As ContestContact
    Public NumberofMultipliers As Short = 1
    Public TotalPoints As Long
    Public TotalMult1 As Long = 0
    Public TotalMult2 As Long = 0
    Public TotalMult3 As Long = 0
    Public TotalScore As Long = 0
    Public QSOs As Long = 0
    Public MultsPer As Short = 3
    Public Scoreheaders As String = "WPXPrefix"


    ''' <summary>
    ''' Pads the received serial to three digits, so 7 becomes "007", then keeps it in the shared
    ''' RcvdExchange as well as returning it.
    ''' </summary>
    Public Function RcvdExch(ByRef ct As Object) As String
        Dim Tmp As String
        Tmp = ct.N_Rcved.ToString.PadLeft(3, "0")
        RcvdExchange = Tmp
        Return Tmp
    End Function

    Public Function SentExch(ByRef ct As Object) As String
        Dim Tmp As String
        Tmp = ct.N_Sent.ToString.PadLeft(3, "0")
        ' A sent exchange of exactly "#" is a placeholder that is replaced by the padded serial.
        ' Any other value is overwritten with the serial as well, so SentExchange and the return
        ' value always end up as the padded number.
        If SentExchange = "#" Then
            SentExchange = Replace(SentExchange, "#", Tmp)
        Else
            SentExchange = Tmp
        End If
        Return Tmp
    End Function
    Public Function DupeString(ByRef ct As Object) As String

        ' Single quotes in the call and the mode are doubled so they stay inside the SQL literals.
        ' Band and mode are matched with LIKE '%...%', so any stored value that contains them
        ' counts as a match.
        Return "Select * from TBLcontest where OPCALL = '" & Replace(ct.OPCALL & "", "'", "''") & "' and BAND LIKE '%" + GetBandForFrequency(ct.FreqID) + "%' And MODE LIKE '%" + Replace(ct.MODE & "", "'", "''") + "%'"

    End Function
    Public Function Points(ByRef ct As Object) As Integer
        Dim PointsPer As Integer
        ' FreqID holds Hz (separators allowed); the 14000 limit is in kHz.
        Dim kHz As Double = Val(Replace(Replace(ct.FreqID & "", ".", ""), ",", "")) / 1000
        ' Example: FreqID "14.080.000" strips to 14080000, which is 14080 kHz. A same-continent
        ' contact in another country then scores 2, or 4 below 14000 kHz. A same-country contact
        ' scores 1 or 2, another continent scores 3 or 6, and the final branch returns 0.
        If MyCountryPrefix = Ct.CountryPrefix Then
            If kHz >= 14000 Then PointsPer = 1
            If kHz < 14000 Then PointsPer = 2
        ElseIf MyContinent <> ct.CountryContinent And kHz >= 14000 Then
            PointsPer = 3
        ElseIf MyContinent <> ct.CountryContinent And kHz < 14000 Then
            PointsPer = 6
        ElseIf MyContinent = Ct.CountryContinent And MyCountryPrefix <> Ct.countryprefix Then
            If kHz >= 14000 Then PointsPer = 2
            If kHz < 14000 Then PointsPer = 4
        Else
            PointsPer = 0
        End If
        Return PointsPer

    End Function
    Sub CalculatePoints_Multipliers()

        TotalPoints = 0
        TotalMult1 = 0
        TotalMult2 = 0
        TotalMult3 = 0
        TotalScore = 0
        Array.Clear(BandMults, 0, BandMults.Length)
        Dim NoofBands As Short
        Dim sBands As String = ""
        Dim Bands() As String
        sBands = GetWorkedbands(Mode)
        ' The last element after splitting on "~" is never treated as a band. "20M~40M~" gives
        ' three elements and UBound 2, so NoofBands is 2 and the loops visit indices 0 and 1. An
        ' empty list gives NoofBands 0, an empty table and, through the multi-band branch, a score
        ' of 0.
        Bands = Strings.Split(sBands, "~")
        NoofBands = UBound(Bands)
        ' Each row is one band. Columns 0 to 5 hold the band name, the points, the three
        ' multiplier counts and the QSO count.
        ReDim BandMults(NoofBands - 1, 6)
        If NoofBands = 1 Then
            TotalPoints = CalculateTotalContestPoints()
            ' The multiplier helper receives MultsPer and the band even when only one band was
            ' worked.
            TotalMult1 = CalculateTotalMultCountmpc("WPXPrefix", MultsPer, Bands(0))
            TotalMult2 = 0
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
            ' Str keeps a leading space for non-negative numbers here, unlike the trimmed
            ' multi-band summary. Fields are joined with "--" in this order: score, points, three
            ' multipliers, QSOs.
            ScoreSummary = Str(TotalScore) + "--" + Str(TotalPoints) + "--" + Str(TotalMult1) + "--" + Str(TotalMult2) + "--" + Str(TotalMult3) + "--" + Str(QSOs)
        Else
            For I As Integer = 0 To UBound(Bands) - 1

                ' Each pass overwrites the public totals, so after the loop TotalMult1 and QSOs
                ' hold the last band's figures, while BandMults keeps every band's figures.
                TotalPoints = CalculateTotalContestPoints(Bands(I))
                TotalMult1 = CalculateTotalMultCountmpc("WPXPrefix", MultsPer, Bands(I))
                TotalMult2 = 0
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
            ' Points come from the whole log, but multipliers are summed across the per-band rows.
            ' For example, 100 points with band multipliers of 30 and 20 scores 5000.
            TotalScore = TotalPoints * (AllBandTotalMult1 + AllBandTotalMult2 + AllBandTotalMult3)
            SaveSettings("ContestTotalScore", TotalScore)
            ScoreSummary = Trim(Str(TotalScore)) + "--" + Trim(Str(TotalPoints)) + "--" + Trim(Str(AllBandTotalMult1)) + "--" + Trim(Str(AllBandTotalMult2)) + "--" + Trim(Str((AllBandTotalMult3)) + "--" + Trim(Str(AllBandQSOs)))

        End If
        ' Checks the form's backing field, so the summary is refreshed only when a score form
        ' already exists instead of one being created through the default instance.
        If My.Forms.m_Score IsNot Nothing Then

            Score.UpDateScoreSummary()
        End If
    End Sub
End Class
