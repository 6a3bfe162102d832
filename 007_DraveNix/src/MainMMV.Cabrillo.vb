' Exports the contest log as a Cabrillo 3.0 text file. CreateCabrilloFile writes the header from
' stored settings and the ContestConfig entry. It then reads each row of TBLcontest into the
' module-level str fields and calls CabrilloString1 to build one QSO line. CabrilloString1 fills a
' CabrilloQSOStd through SetStdCabrilloFields, which maps mode names to Cabrillo codes and uses
' CabrilloBandString from 50 MHz up. ConvertCabrilloStructStdToString then lays the fields out in
' fixed columns. The str fields are the only channel between the reader loop and the formatters,
' so they are set before each CabrilloString1 call and cleared after it.
Imports System.Data.SQLite
Imports System.IO
Imports System.Text

Partial Public Class MainMMV
    Inherits Form

    ''' <summary>
    ''' Event signature carrying mode, frequency, callsign and radio mode, all as strings.
    ''' </summary>
    Public Delegate Sub DigitalCallClickedEventHandler(ByVal mode As String, ByVal tempfreq As String, ByVal callsgn As String, ByVal radiomode As String)

End Class

Module Cabrillo2
    ' Reads the contest table and formats its records into Cabrillo lines

    Public strOpcall As String = ""
    Public strRstSent As String = ""
    Public strRstRcvd As String = ""
    Public strNSent As String = ""
    Public strN_Rcvd As String = ""
    Public strCQZone As String = ""
    Public strMode As String = ""
    Public strBand As String = ""
    Public strFreq As String = ""
    Public strTimeOff As String = ""
    Public strTimeOn As String = ""
    Public strStateProv As String = ""
    Public strQsoDate As String = ""
    Public strSentExchange As String = ""
    Public strRcvdExchange As String = ""
    Public strCountryPrefix As String = ""
    Public strContinent As String = ""
    Public strContestName As String = ""
    Public strWPXPrefix As String = ""
    Public CabString As String = ""

    Public Sub CreateCabrilloFile(Filename As String)
        ' ContestConfig holds the contest values joined by "--". Positions 0 to 9 are read as
        ' name, band, mode, assisted category, operator category, time, overlay, power, station
        ' and transmitter.
        Dim CtArray() As String = Split(GetSettings("ContestConfig", ""), "--")

        ' An empty or single-part setting skips this block, so the header is written with whatever
        ' contest values the globals already hold.
        If UBound(CtArray) > 0 Then
            ContestName = CtArray(0)

            ContestmodeRTTY.Text = CtArray(0)
            ContestBand = CtArray(1)
            ContestMode = CtArray(2)
            ContestCategory = CtArray(3)
            ContestCategoryOP = CtArray(4)

            contestCategoryTIME = CtArray(5)
            contestCategoryOVERLAY = CtArray(6)
            contestcategoryPOWER = CtArray(7)
            contestcategorySTATION = CtArray(8)
            contestcategoryTRANSMITTER = CtArray(9)


        End If
        Dim exportPath As String
        Dim myStream As StreamWriter
        Dim SqlString As String

        exportPath = Filename
        ' False overwrites an existing file instead of appending to it.
        myStream = My.Computer.FileSystem.OpenTextFileWriter(exportPath, False)

        ' Header lines come first and END-OF-LOG comes last. Every QSO line is written between
        ' them, in the order the reader returns the rows.
        myStream.WriteLine("START-OF-LOG: 3.0")
        myStream.WriteLine("LOCATION: " & GetSettings("ContestMyLOCATION", ""))
        myStream.WriteLine("CALLSIGN: " & GetSettings("ContestMyStationCallsign", ""))
        myStream.WriteLine("CLUB:  " & GetSettings("ContestMyCLUB", ""))
        myStream.WriteLine("CONTEST: " & GetSettings("CabrilloName", ""))
        myStream.WriteLine("CATEGORY-OPERATOR: " & ContestCategoryOP)
        myStream.WriteLine("CATEGORY-ASSISTED: " & ContestCategory)
        myStream.WriteLine("CATEGORY-BAND: " & ContestBand)
        myStream.WriteLine("CATEGORY-MODE: " & ContestMode)
        myStream.WriteLine("CATEGORY-POWER: " & contestcategoryPOWER)
        myStream.WriteLine("CATEGORY-STATION: " & contestcategorySTATION)
        myStream.WriteLine("CATEGORY-TRANSMITTER: " & contestcategoryTRANSMITTER)
        myStream.WriteLine("CATEGORY-TIME: " & contestCategoryTIME)
        myStream.WriteLine("CATEGORY-OVERLAY: " & contestCategoryOVERLAY)
        myStream.WriteLine("CERTIFICATE: " & GetSettings("ContestMyCertificate", ""))
        myStream.WriteLine("GRID-LOCATOR: " & GetSettings("ContestMyLOCATOR", ""))
        myStream.WriteLine("CLAIMED-SCORE: " & GetSettings("ContestTotalScore", ""))
        myStream.WriteLine("OPERATORS: " & GetSettings("ContestOperators", ""))
        myStream.WriteLine("NAME: " & GetSettings("ContestMyStationName", ""))
        myStream.WriteLine("ADDRESS: " & GetSettings("ContestMyANDRESS", ""))
        myStream.WriteLine("ADDRESS-CITY: " & GetSettings("ContestMyANDRESS_CITY", ""))
        myStream.WriteLine("ADDRESS-STATE-PROVINCE: " & GetSettings("ContestMyANDRESS_State_Province", ""))
        myStream.WriteLine("ADDRESS-POSTALCODE: " & GetSettings("ContestMyAndress_Postal_code", ""))
        myStream.WriteLine("ADDRESS-COUNTRY: " & GetSettings("ContestMyAndress_Country", ""))
        myStream.WriteLine("EMAIL: " & GetSettings("ContestMyEMAIL", ""))
        myStream.WriteLine("CREATED-BY: " & NewLogSQLite.LblINFOPROGRAM.Text)

        SqlString = ""

        ' The shared connection is opened only if it is closed, and this method leaves it open
        ' afterwards.
        If connection.State = ConnectionState.Closed Then connection.Open()
        Using cmd As New SQLiteCommand(connection)

            'query string
            cmd.CommandText = "SELECT * FROM TBLcontest"

            'create a DataReader and execute the SQLCommand
            Using reader As SQLiteDataReader = cmd.ExecuteReader()
            'loop through all records
            While reader.Read()

                ' Each text column is copied only when it is neither DBNull nor empty. Otherwise
                ' the field keeps the blank left by the clearing step at the end of the previous
                ' row.
                If Not IsDBNull(reader.Item("OPCALL")) Then
                    If Not String.IsNullOrEmpty(reader("OPCALL")) Then
                        strOpcall = reader("OPCALL")
                    End If
                End If
                If Not IsDBNull(reader.Item("RSTSENT")) Then
                    If Not String.IsNullOrEmpty(reader("RSTSENT")) Then
                        strRstSent = reader("RSTSENT")
                    End If
                End If
                If Not IsDBNull(reader.Item("RSTRCVD")) Then
                    If Not String.IsNullOrEmpty(reader("RSTRCVD")) Then
                        strRstRcvd = reader("RSTRCVD")
                    End If
                End If
                If Not IsDBNull(reader.Item("N_Sent")) Then
                    If Not String.IsNullOrEmpty(reader("N_Sent")) Then
                        strNSent = reader("N_Sent")
                    End If
                End If
                If Not IsDBNull(reader.Item("N_Rcved")) Then
                    If Not String.IsNullOrEmpty(reader("N_Rcved")) Then
                        strN_Rcvd = reader("N_Rcved")
                    End If
                End If
                If Not IsDBNull(reader.Item("CQZONE")) Then
                    If Not String.IsNullOrEmpty(reader("CQZONE")) Then
                        strCQZone = reader("CQZONE")
                    End If
                End If
                If Not IsDBNull(reader.Item("MODE")) Then
                    If Not String.IsNullOrEmpty(reader("MODE")) Then
                        strMode = reader("MODE")
                    End If
                End If
                If Not IsDBNull(reader.Item("BAND")) Then
                    If Not String.IsNullOrEmpty(reader("BAND")) Then
                        strBand = reader("BAND")
                    End If
                End If
                If Not IsDBNull(reader.Item("FreqID")) Then
                    If Not String.IsNullOrEmpty(reader("FreqID")) Then

                    End If

                    ' Dots and commas are stripped and the digits are cut by length. "14.074.000"
                    ' becomes "14074000", 8 digits, kept as "14074"; "7.074.000" gives "7074";
                    ' "144.300.000" gives "144300". Any other length leaves strFreq empty.
                    Dim freq1 As String = reader.Item("FreqID")

                    freq1 = Replace(freq1, ".", "")
                    freq1 = Replace(freq1, ",", "")
                    Dim freq2 As String = ""

                    Select Case Len(freq1)
                        Case 7 ' round to kHz

                            freq2 = Left(freq1, 4)

                        Case 8

                            freq2 = Left(freq1, 5)

                        Case 9

                            freq2 = Left(freq1, 6)

                    End Select
                    strFreq = freq2
                End If
                If Not IsDBNull(reader.Item("TimeOFF")) Then
                    If Not String.IsNullOrEmpty(reader("TimeOFF")) Then
                        strTimeOff = reader("TimeOFF")
                    End If
                End If
                If Not IsDBNull(reader.Item("TimeON")) Then
                    If Not String.IsNullOrEmpty(reader("TimeON")) Then
                        strTimeOn = reader("TimeON")
                    End If
                End If
                If Not IsDBNull(reader.Item("State_Prov")) Then
                    If Not String.IsNullOrEmpty(reader("State_Prov")) Then
                        strStateProv = reader("State_Prov")
                    End If
                End If
                If Not IsDBNull(reader.Item("QsoDate")) Then
                    If Not String.IsNullOrEmpty(reader("QsoDate")) Then
                        strQsoDate = reader("QsoDate")
                    End If
                End If
                If Not IsDBNull(reader.Item("SentExchange")) Then
                    If Not String.IsNullOrEmpty(reader("SentExchange")) Then
                        strSentExchange = reader("SentExchange")
                    End If
                End If
                If Not IsDBNull(reader.Item("RcvdExchange")) Then
                    If Not String.IsNullOrEmpty(reader("RcvdExchange")) Then
                        strRcvdExchange = reader("RcvdExchange")
                    End If
                End If

                ' CabrilloString1 reads the fields set above. It returns an empty string when
                ' formatting throws, and that empty line is still written.
                CabString = CabrilloString1()

                myStream.WriteLine(CabString)

                'Cabrillo clear variables
                strOpcall = ""
                strRstSent = ""
                strRstRcvd = ""
                strNSent = ""
                strN_Rcvd = ""
                strCQZone = ""
                strMode = ""
                strBand = ""
                strFreq = ""
                strTimeOff = ""
                strTimeOn = ""
                strStateProv = ""
                strQsoDate = ""
                strSentExchange = ""
                strRcvdExchange = ""


                CabString = ""

                ' Lets the form repaint and handle input while a long log is exported.
                System.Windows.Forms.Application.DoEvents()

            End While
            End Using

            myStream.WriteLine("END-OF-LOG")
            myStream.Close()

            MsgBox("Export has completed successfully.", MsgBoxStyle.OkOnly, "Export Complete!")

        End Using

    End Sub
    ''' <summary>
    ''' Builds one Cabrillo QSO line from the current str fields. CheckForNonIntfcRadio is only
    ''' passed on to SetStdCabrilloFields.
    ''' </summary>
    Public Function CabrilloString1(Optional ByRef CheckForNonIntfcRadio As Boolean = False) As String
        Dim outstring As String
        Dim mystring As String = ""
        Dim cabout As CabrilloQSOStd = New CabrilloQSOStd

        Dim n As Integer
        Dim mExchange As String = ""
        Try
            'reset cab standard format
            SetStdCabrilloFields(cabout, CheckForNonIntfcRadio)

            cabout.SentExch = Space(6 - Len(strNSent)) + strNSent

            'Sent  Exchange

            mExchange = strSentExchange
            ' An exchange longer than 6 characters is split into RST and exchange. "599 0014"
            ' gives RST "599 " and exchange "0014  ". A shorter exchange is padded or cut to 6
            ' characters and keeps the RST set by SetStdCabrilloFields.
            If Len(mExchange) > 6 Then
                cabout.SentRST = Left(mExchange, 4)
                cabout.SentExch = Left(Mid(mExchange, 5) + Space(6), 6)

            Else
                cabout.SentExch = Left(mExchange + Space(6), 6)
            End If

            mExchange = strRcvdExchange
            'Received  Exchange

            If Len(mExchange) > 6 Then
                cabout.RcvdRST = Left(mExchange, 4)
                cabout.RcvdExch = Left(Mid(mExchange, 5) + Space(6), 6)
            Else
                cabout.RcvdExch = Left(mExchange + Space(6), 6)

            End If
            ' A blank received exchange only raises a warning; the line is still built and
            ' returned.
            If Len(Trim(cabout.RcvdExch)) = 0 Then
                MsgBox("Bad exchange for: " + strOpcall + " @ " + strTimeOn, MsgBoxStyle.Critical, "QSO Error")
            End If
            ' n receives the built length, so the Mid call returns the whole string.
            mystring = ConvertCabrilloStructStdToString(cabout, n)
            outstring = Mid(mystring, 1, n)

            Return outstring

        Catch ex As Exception
            ' Any exception turns into a message and an empty line. mystring is still empty unless
            ' the failure came after the conversion.
            MsgBox("Malformed element in " & mystring, vbExclamation, "Bad data")
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' Columns are QSO 5, frequency 6, mode 3, date 11, time 5, each call 14, each RST 4, each
    ''' exchange 7 (12 when longer than 6) and station number 2, giving 82 characters for the
    ''' 6-character exchanges CabrilloString1 supplies. PadRight only widens, so an overlong value
    ''' shifts every later column. len receives the final length.
    ''' </summary>
    Friend Function ConvertCabrilloStructStdToString(ByVal cab As CabrilloQSOStd, ByRef len As Integer)
        Dim outstring As New StringBuilder
        With outstring
            .Append(cab.QSO.PadRight(5))
            .Append(cab.Freq.PadRight(6))
            .Append(cab.Mode.PadRight(3))
            .Append(cab.aDate.PadRight(11))
            .Append(cab.Time.PadRight(5))
            .Append(cab.sentCall.PadRight(14))
            .Append(cab.SentRST.PadRight(4))

            If Not cab.SentExch Is Nothing Then
                If cab.SentExch.Length > 6 Then
                    .Append(cab.SentExch.PadRight(12))
                Else
                    .Append(cab.SentExch.PadRight(7))
                End If
            End If
            .Append(cab.RcvdCall.PadRight(14))
            .Append(cab.RcvdRST.PadRight(4))
            If Not cab.RcvdExch Is Nothing Then
                If cab.RcvdExch.Length > 6 Then
                    .Append(cab.RcvdExch.PadRight(12))
                Else
                    .Append(cab.RcvdExch.PadRight(7))
                End If
            End If

            .Append(cab.stationnr.PadRight(2))

        End With
        len = outstring.Length
        Return outstring.ToString()
    End Function
    ''' <summary>
    ''' Sets the fields that do not depend on the exchange text. CabrilloString1 then overwrites the
    ''' exchanges and, for long exchanges, the RSTs.
    ''' </summary>
    Private Sub SetStdCabrilloFields(ByRef c As CabrilloQSOStd, Optional ByRef CheckForNonIntfcRadio As Boolean = False)
        c.QSO = "QSO:"

        ' Below 50000 kHz the kHz figure is right-aligned to 5 characters, so "7074" becomes "
        ' 7074". A value longer than 5 keeps only its last 5 characters. An empty strFreq has Val
        ' 0 and yields five spaces.
        If Val(strFreq) < 50000 Then
            c.Freq = Right(Space(5) & strFreq, 5)

        Else
            c.Freq = Right(Space(5) & CabrilloBandString(), 5)
        End If

        ' Known mode names map to the Cabrillo codes CW, PH, RY, PS, QP and DG. Any other mode
        ' keeps its first two letters, so "FM" stays "FM" and "OLIVIA" becomes "OL".
        Select Case strMode
            Case "CW", "CW-R"
                c.Mode = "CW"
            Case "USB", "LSB", "AM", "SSB"
                c.Mode = "PH"
            Case "RTTY", "RTTY-R"
                c.Mode = "RY"
            Case "PSK31", "PSK63", "PSK125"
                c.Mode = "PS"
            Case "QPSK31", "QPSK63", "QPSK125", "QPSK250"
                c.Mode = "QP"
            Case "JT9", "JT65", "FT8", "WSPR-2", "T10", "QRA64", "ISCAT", "MSK144", "FT4", "Q65"
                c.Mode = "DG"
            Case Else
                c.Mode = Left(strMode, 2)
        End Select
        c.aDate = strQsoDate
        ' Uses the first four characters of the off time, the HHMM part of a longer time string.
        c.Time = Left(strTimeOff, 4)
        c.sentCall = MyCall
        ' RSTs are cut to three characters and followed by a space to fill the 4-character column,
        ' so "5999" becomes "599 ".
        c.SentRST = Mid(strRstSent, 1, 3) & " "
        c.RcvdCall = strOpcall
        c.RcvdRST = Mid(strRstRcvd, 1, 3) & " "
        c.stationnr = " "
    End Sub

    ''' <summary>
    ''' From 50 MHz up Cabrillo names the band instead of the frequency: strFreq (kHz) gives "50",
    ''' "70", "144", "222", "432", "902", "1.2G", "2.3G", "3.4G", "5.7G", "10G", "24G", "47G",
    ''' "75G", "122G", "134G", "241G", or "LIGHT" above.
    ''' </summary>
    Private Function CabrilloBandString() As String
        ' Thresholds are in kHz and must stay ascending, because the loop keeps the last band
        ' whose lower edge is not above f. 432100 passes 420000 but not 902000 and gives "432";
        ' 1296000 gives "1.2G". Anything below 50000 keeps the "50" default.
        Dim f As Double = Val(strFreq)
        Dim lows() As Double = {50000, 70000, 144000, 222000, 420000, 902000, 1240000, 2300000, 3300000, 5650000, 10000000, 24000000, 47000000, 75500000, 119980000, 134000000, 241000000, 300000000}
        Dim names() As String = {"50", "70", "144", "222", "432", "902", "1.2G", "2.3G", "3.4G", "5.7G", "10G", "24G", "47G", "75G", "122G", "134G", "241G", "LIGHT"}
        Dim result As String = "50"
        For i As Integer = 0 To lows.Length - 1
            If f >= lows(i) Then result = names(i)
        Next
        Return result
    End Function


End Module
