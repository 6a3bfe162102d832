' Stores one ADIF field into the form's shared QsoData table: the tag picks a row, and the value
' goes into column 1 of that row. A caller sends one tag per call, so a whole QSO record is built
' up across several calls into the same table. Tags not listed are ignored without error. A few
' values are normalized first: zones are zero-padded, band and grid squares are upper-cased, and a
' frequency with five decimals gets a sixth. The tag is echoed back on success, or "***ERROR***"
' is returned when an exception is caught.
Imports System.IO.StringWriter
Imports System.Runtime.InteropServices.ComTypes
Imports System.Security.Cryptography
Imports Telerik.WinControls
Imports Telerik.WinControls.Themes
Imports Telerik.WinControls.UI
Imports Telerik.WinControls.Primitives
Partial Public Class LoggerOSH
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns ADIFTag unchanged whether or not the tag matched a case, so the result cannot tell a
    ''' stored field from a skipped one.
    ''' </summary>
    Public Function AddADIFtoLog(ADIFTag As String, ADIFData As String) As String

        'v4.43 To add a ADIF data into the log

        Try

            ' Only the tag is upper-cased, so "call", "Call" and "CALL" all land in row 0; values
            ' keep their case except where a case upper-cases them itself.
            Select Case UCase(ADIFTag)
                Case "CALL"
                    QsoData(0, 1) = ADIFData
                Case "NAME"
                    QsoData(1, 1) = ADIFData
                Case "CQZ"
                    ' Pads to a width of two: "5" becomes "05", "14" is unchanged and longer
                    ' values are left as they are. A Nothing value throws here and ends in the
                    ' Catch.
                    QsoData(2, 1) = ADIFData.PadLeft(2, "0"c)
                Case "ITUZ"
                    QsoData(3, 1) = ADIFData.PadLeft(2, "0"c)
                Case "RST_SENT"
                    QsoData(4, 1) = ADIFData
                Case "RST_RCVD"
                    QsoData(5, 1) = ADIFData
                Case "MODE"
                    QsoData(6, 1) = ADIFData
                Case "SUBMODE"
                    ' A non-blank SUBMODE overwrites row 6, so whichever of MODE and SUBMODE
                    ' arrives last decides the stored mode; MODE "SSB" followed by SUBMODE "USB"
                    ' leaves "USB". A blank SUBMODE leaves row 6 alone and writes the blank into
                    ' row 7.
                    If Trim(ADIFData) <> "" Then
                        QsoData(6, 1) = ADIFData
                    Else
                        QsoData(7, 1) = ADIFData
                    End If

                Case "FREQ"

                    Dim FreqPointPosition As Int16

                    ' InStr is 1-based and returns 0 when there is no point, in which case the
                    ' whole string is treated as the decimals.
                    FreqPointPosition = CShort(InStr(ADIFData, "."))

                    Dim sCentralDecimals As String

                    ' Takes everything after the point: for "14.07400" the point is at 3 and the
                    ' length is 8, so the last 5 characters, "07400", are taken.
                    sCentralDecimals = Strings.Right(ADIFData, Len(ADIFData) - FreqPointPosition)

                    ' Only exactly five decimals are extended: "14.07400" becomes "14.074000",
                    ' while "7.1" or "14.074000" pass through unchanged.
                    If Len(sCentralDecimals) = 5 Then
                        ADIFData = ADIFData & "0"
                    End If

                    QsoData(8, 1) = ADIFData

                Case "BAND"
                    ' Bands are stored upper-case, as the main window logs them ("20m" as "20M").
                    QsoData(9, 1) = UCase(ADIFData)
                ' Grid squares, like MY_GRIDSQUARE below, are stored upper-cased, so "fn31pr"
                ' becomes "FN31PR".
                Case "GRIDSQUARE"
                    QsoData(10, 1) = UCase(ADIFData)
                ' The row numbers do not follow the order of the cases; COMMENT goes to row 37,
                ' and no case in this method writes row 11.
                Case "COMMENT"
                    QsoData(37, 1) = ADIFData

                Case "MY_GRIDSQUARE"
                    QsoData(12, 1) = UCase(ADIFData)
                Case "STATION_CALLSIGN"
                    QsoData(13, 1) = ADIFData
                Case "OPERATOR"
                    QsoData(41, 1) = ADIFData
                Case "TIME_ON"
                    QsoData(14, 1) = ADIFData
                Case "QSO_DATE_OFF"
                    QsoData(15, 1) = ADIFData
                Case "TIME_OFF"
                    QsoData(16, 1) = ADIFData
                Case "STATE"
                    QsoData(17, 1) = ADIFData
                Case "IOTA"
                    QsoData(18, 1) = ADIFData
                Case "QTH"
                    QsoData(19, 1) = ADIFData
                Case "STX"
                    QsoData(20, 1) = ADIFData
                Case "SRX"
                    QsoData(21, 1) = ADIFData
                Case "MY_NAME"
                    QsoData(22, 1) = ADIFData
                Case "MY_CQ_ZONE"
                    QsoData(23, 1) = ADIFData
                Case "MY_IOTA"
                    QsoData(24, 1) = ADIFData
                Case "MY_STATE"
                    QsoData(25, 1) = ADIFData
                Case "MY_CNTY"
                    QsoData(26, 1) = ADIFData
                Case "MY_ITU_ZONE"
                    QsoData(27, 1) = ADIFData
                Case "SRX_STRING"
                    QsoData(28, 1) = ADIFData
                Case "QSO_DATE"
                    QsoData(29, 1) = ADIFData
                Case "ADDRESS"
                    QsoData(30, 1) = ADIFData
                Case "DXCC"
                    QsoData(31, 1) = ADIFData
                Case "ARRL_SECT"
                    QsoData(32, 1) = ADIFData
                Case "TEN_TEN"
                    QsoData(33, 1) = ADIFData
                Case "AGE"
                    QsoData(34, 1) = ADIFData
                Case "TX_PWR"
                    QsoData(35, 1) = ADIFData
                Case "CNTY"
                    QsoData(36, 1) = ADIFData
                Case "CONT"
                    QsoData(38, 1) = ADIFData
                Case "CONTEST_ID"
                    QsoData(39, 1) = ADIFData
                Case "NOTES"
                    QsoData(40, 1) = ADIFData
                Case "PFX"
                    QsoData(42, 1) = ADIFData
                Case "PROP_MODE"
                    QsoData(43, 1) = ADIFData
                Case "QSLMSG"
                    QsoData(44, 1) = ADIFData
                Case "QSL_VIA"
                    QsoData(49, 1) = ADIFData
                Case "RX_PWR"
                    QsoData(50, 1) = ADIFData
                Case "SAT_MODE"
                    QsoData(51, 1) = ADIFData
                Case "SAT_NAME"
                    QsoData(52, 1) = ADIFData
                Case "VE_PROV"
                    QsoData(53, 1) = ADIFData
                Case "CLUBLOG_DATA"
                    QsoData(54, 1) = ADIFData
                Case "LOTW_QSL_SENT"
                    QsoData(55, 1) = ADIFData
                Case "LOTW_QSL_RCVD"
                    QsoData(56, 1) = ADIFData
                Case "LOTW_QSLSDATE"
                    QsoData(57, 1) = ADIFData
                Case "LOTW_QSLRDATE"
                    QsoData(58, 1) = ADIFData

                ' Paper-QSL fields use rows 45 to 48, between the LoTW and eQSL groups that sit at
                ' 55 to 62.
                Case "QSLRDATE"
                    QsoData(45, 1) = ADIFData
                Case "QSLSDATE"
                    QsoData(46, 1) = ADIFData
                Case "QSL_RCVD"
                    QsoData(47, 1) = ADIFData
                Case "QSL_SENT"
                    QsoData(48, 1) = ADIFData

                Case "EQSL_QSL_SENT"
                    QsoData(59, 1) = ADIFData
                Case "EQSL_QSL_RCVD"
                    QsoData(60, 1) = ADIFData
                Case "EQSL_QSLSDATE"
                    QsoData(61, 1) = ADIFData
                Case "EQSL_QSLRDATE"
                    QsoData(62, 1) = ADIFData

                Case "QRZCOM_QSO_UPLOAD_STATUS"
                    QsoData(63, 1) = ADIFData
                Case "QRZCOM_QSO_UPLOAD_DATE"
                    QsoData(64, 1) = ADIFData

                ' Each of these two tag pairs shares one row, so when both tags of a pair appear
                ' in a record, the one sent later wins.
                Case "APP_QRZLOG_QSLDATE", "APP_NEWLOGOSH_QRZ_QSLRDATE"
                    QsoData(65, 1) = ADIFData
                Case "APP_QRZLOG_STATUS", "APP_NEWLOGOSH_QRZ_QSL_RCVD"
                    QsoData(66, 1) = ADIFData
                Case "STX_STRING"
                    QsoData(67, 1) = ADIFData

                Case "APP_NEWLOGOSH_CLUBLOG_SENT"
                    QsoData(68, 1) = ADIFData
                Case "APP_NEWLOGOSH_CLUBLOG_RCVD"
                    QsoData(69, 1) = ADIFData
                Case "APP_NEWLOGOSH_CLUBLOG_SENTDATE"
                    QsoData(70, 1) = ADIFData
                Case "APP_NEWLOGOSH_CLUBLOG_RCVDRDATE"
                    QsoData(71, 1) = ADIFData

                Case "APP_NEWLOGOSH_HRDLOG_SENT"
                    QsoData(72, 1) = ADIFData

                Case "APP_NEWLOGOSH_HRDLOG_SENTDATE"
                    QsoData(73, 1) = ADIFData

            End Select


            ' Reached for matched and unmatched tags alike.
            Return ADIFTag

        Catch ex As Exception
            ' Any exception, such as a Nothing value reaching PadLeft or Strings.Right, is written
            ' to debug output, and its stack trace goes to DebugLog. Rows written by earlier calls
            ' for the same record keep their values.
            Debug.Print(ex.Message)
            DebugLog("Error AddADIFtoLog", ex.StackTrace)
            Return "***ERROR***"

        End Try
    End Function

End Class
