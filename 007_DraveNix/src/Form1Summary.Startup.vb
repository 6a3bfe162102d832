' Prepares the summary form when it loads. It resets the month-by-mode grid, the mode grid and
' every running counter and text field, and refills the zone and state lists on Form6WazWas. It
' then takes the log path and title from the two text boxes and calls OpenADIF to ask for a file
' if that path does not exist. ReadADIF runs after all of this, so the read always starts from
' empty grids and zeroed counters. The saved window position is restored last, after the data has
' been read.
Partial Public Class Form1Summary
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Form_Load routine
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' ClearTable comes first because it builds the grid rows and zeroes the counters that the
        ' later steps write into.
        ClearTable()
        ' Both values come from the text boxes. OpenADIF may replace them and writes its new
        ' values back into the same boxes.
        FileADIF = TextBox1.Text
        FileTitle = TextBox2.Text
        flagShow = False
        Chart1.Visible = True
        Chart2.Visible = False
        Chart3.Visible = False
        Chart4.Visible = False
        Dim d As DateTime
        ' The year comes from the UTC clock, not local time, so near the turn of the year a
        ' station west of Greenwich already gets next year's number in the evening.
        d = DateTime.UtcNow
        strThisYear = d.Year.ToString
        ' ReadADIF runs next whether or not the dialog picked a file, using whatever path FileADIF
        ' then holds.
        If Not System.IO.File.Exists(FileADIF) Then OpenADIF()
        ReadADIF()
        ' The window is placed only after the file has been read.
        RestoreWindowPosition()
    End Sub
    ''' <summary>
    ''' Puts every grid, counter and list back to a zero state. Each collection is cleared before it
    ''' is filled, so a repeated call still leaves 13 and 4 grid rows and no duplicate list items.
    ''' </summary>
    Private Sub ClearTable()
        With DataGridTotal
            ' The old rows go first, so indexes 0 to 12 below address these rows on every
            ' reload. Row 12 is the yearly total under the twelve month rows.
            .Rows.Clear()
            ' Rows.Add with a count adds that many empty rows in one call. The label and count
            ' assignments below need the grid to have at least eight columns, or the cell index
            ' throws.
            .Rows.Add(13)
            ' Month labels are two-digit text, so "01" to "12" sort and align as strings.
            .Rows(0).Cells(0).Value = "01"
            .Rows(1).Cells(0).Value = "02"
            .Rows(2).Cells(0).Value = "03"
            .Rows(3).Cells(0).Value = "04"
            .Rows(4).Cells(0).Value = "05"
            .Rows(5).Cells(0).Value = "06"
            .Rows(6).Cells(0).Value = "07"
            .Rows(7).Cells(0).Value = "08"
            .Rows(8).Cells(0).Value = "09"
            .Rows(9).Cells(0).Value = "10"
            .Rows(10).Cells(0).Value = "11"
            .Rows(11).Cells(0).Value = "12"
            .Rows(12).Cells(0).Value = "Total"
            ' In all 13 rows, including Total, cells 1 to 7 start at zero. That is seven count
            ' columns, the same number as the per-month counters below. Column 0 keeps its label.
            For i = 0 To 12
                For j As Integer = 1 To 7
                    .Rows(CInt(i)).Cells(j).Value = 0
                Next j
            Next
        End With
        ' Unlike the month grid, this grid has no label column: all eight cells of each of its
        ' four rows are set to zero.
        With DataGridMode
            .Rows.Clear()
            .Rows.Add(4)
            For i = 0 To 3
                For j As Integer = 0 To 7
                    .Rows(CInt(i)).Cells(j).Value = 0
                Next j
            Next
        End With
        ' Every month from 01 to 12 has seven counters, one per mode name plus Others, and the All
        ' set holds the same seven across the year. All of them, together with the yearly total,
        ' go back to zero here.
        totalYear = 0
        total01CW = 0
        total01FT4 = 0
        total01FT8 = 0
        total01PSK31 = 0
        total01RTTY = 0
        total01SSB = 0
        total01Others = 0
        total02CW = 0
        total02FT4 = 0
        total02FT8 = 0
        total02PSK31 = 0
        total02RTTY = 0
        total02SSB = 0
        total02Others = 0
        total03CW = 0
        total03FT4 = 0
        total03FT8 = 0
        total03PSK31 = 0
        total03RTTY = 0
        total03SSB = 0
        total03Others = 0
        total04CW = 0
        total04FT4 = 0
        total04FT8 = 0
        total04PSK31 = 0
        total04RTTY = 0
        total04SSB = 0
        total04Others = 0
        total05CW = 0
        total05FT4 = 0
        total05FT8 = 0
        total05PSK31 = 0
        total05RTTY = 0
        total05SSB = 0
        total05Others = 0
        total06CW = 0
        total06FT4 = 0
        total06FT8 = 0
        total06PSK31 = 0
        total06RTTY = 0
        total06SSB = 0
        total06Others = 0
        total07CW = 0
        total07FT4 = 0
        total07FT8 = 0
        total07PSK31 = 0
        total07RTTY = 0
        total07SSB = 0
        total07Others = 0
        total08CW = 0
        total08FT4 = 0
        total08FT8 = 0
        total08PSK31 = 0
        total08RTTY = 0
        total08SSB = 0
        total08Others = 0
        total09CW = 0
        total09FT4 = 0
        total09FT8 = 0
        total09PSK31 = 0
        total09RTTY = 0
        total09SSB = 0
        total09Others = 0
        total10CW = 0
        total10FT4 = 0
        total10FT8 = 0
        total10PSK31 = 0
        total10RTTY = 0
        total10SSB = 0
        total10Others = 0
        total11CW = 0
        total11FT4 = 0
        total11FT8 = 0
        total11PSK31 = 0
        total11RTTY = 0
        total11SSB = 0
        total11Others = 0
        total12CW = 0
        total12FT4 = 0
        total12FT8 = 0
        total12PSK31 = 0
        total12RTTY = 0
        total12SSB = 0
        total12Others = 0
        totalAllCW = 0
        totalAllFT4 = 0
        totalAllFT8 = 0
        totalAllPSK31 = 0
        totalAllRTTY = 0
        totalAllSSB = 0
        totalAllOthers = 0
        ' Per-band counters, named by band, plus totalOther for anything outside those bands.
        total160 = 0
        total80 = 0
        total40 = 0
        total30 = 0
        total20 = 0
        total17 = 0
        total15 = 0
        total12 = 0
        total10 = 0
        total6 = 0
        totalOther = 0
        ' The current-month count and three text fields are also reset, so nothing from an earlier
        ' read carries over.
        totalThisMonth = 0
        tempMonth = ""
        tempOthers = ""
        tempPSK31 = ""
        ' Award counters follow the same seven-mode pattern plus a Total for each of DXCC, WAZ,
        ' WAS and WAC. After them come seven continent counters.
        totalDXCCCW = 0
        totalDXCCFT4 = 0
        totalDXCCFT8 = 0
        totalDXCCPSK31 = 0
        totalDXCCRTTY = 0
        totalDXCCSSB = 0
        totalDXCCOthers = 0
        totalDXCCTotal = 0
        totalWAZCW = 0
        totalWAZFT4 = 0
        totalWAZFT8 = 0
        totalWAZPSK31 = 0
        totalWAZRTTY = 0
        totalWAZSSB = 0
        totalWAZOthers = 0
        totalWAZTotal = 0
        totalWASCW = 0
        totalWASFT4 = 0
        totalWASFT8 = 0
        totalWASPSK31 = 0
        totalWASRTTY = 0
        totalWASSSB = 0
        totalWASOthers = 0
        totalWASTotal = 0
        totalWACCW = 0
        totalWACFT4 = 0
        totalWACFT8 = 0
        totalWACPSK31 = 0
        totalWACRTTY = 0
        totalWACSSB = 0
        totalWACOthers = 0
        totalWACTotal = 0
        totalAF = 0
        totalAS = 0
        totalEU = 0
        totalNA = 0
        totalOC = 0
        totalSA = 0
        totalAN = 0
        ' The text fields that match each award counter are emptied in the same order as the
        ' counters above.
        tempDXCCCW = ""
        tempDXCCFT4 = ""
        tempDXCCFT8 = ""
        tempDXCCPSK31 = ""
        tempDXCCRTTY = ""
        tempDXCCSSB = ""
        tempDXCCOthers = ""
        tempDXCCTotal = ""
        tempWAZCW = ""
        tempWAZFT4 = ""
        tempWAZFT8 = ""
        tempWAZPSK31 = ""
        tempWAZRTTY = ""
        tempWAZSSB = ""
        tempWAZOthers = ""
        tempWAZTotal = ""
        tempWASCW = ""
        tempWASFT4 = ""
        tempWASFT8 = ""
        tempWASPSK31 = ""
        tempWASRTTY = ""
        tempWASSSB = ""
        tempWASOthers = ""
        tempWASTotal = ""
        tempWACCW = ""
        tempWACFT4 = ""
        tempWACFT8 = ""
        tempWACPSK31 = ""
        tempWACRTTY = ""
        tempWACSSB = ""
        tempWACOthers = ""
        tempWACTotal = ""
        ' Refills the LblWAZ list on Form6WazWas with the 40 zone numbers as two-digit text, "01"
        ' to "40". Clearing first means a reload does not append a second copy.
        With Form6WazWas.LblWAZ
            .Items.Clear()
            .Items.Add("01")
            .Items.Add("02")
            .Items.Add("03")
            .Items.Add("04")
            .Items.Add("05")
            .Items.Add("06")
            .Items.Add("07")
            .Items.Add("08")
            .Items.Add("09")
            .Items.Add("10")
            .Items.Add("11")
            .Items.Add("12")
            .Items.Add("13")
            .Items.Add("14")
            .Items.Add("15")
            .Items.Add("16")
            .Items.Add("17")
            .Items.Add("18")
            .Items.Add("19")
            .Items.Add("20")
            .Items.Add("21")
            .Items.Add("22")
            .Items.Add("23")
            .Items.Add("24")
            .Items.Add("25")
            .Items.Add("26")
            .Items.Add("27")
            .Items.Add("28")
            .Items.Add("29")
            .Items.Add("30")
            .Items.Add("31")
            .Items.Add("32")
            .Items.Add("33")
            .Items.Add("34")
            .Items.Add("35")
            .Items.Add("36")
            .Items.Add("37")
            .Items.Add("38")
            .Items.Add("39")
            .Items.Add("40")
        End With
        ' Refills LblWAS with 50 two-letter codes in alphabetical order of the code, for example
        ' MA, MD, ME, MI. It is cleared first for the same reason as the zone list.
        With Form6WazWas.LblWAS
            .Items.Clear()
            .Items.Add("AK")
            .Items.Add("AL")
            .Items.Add("AR")
            .Items.Add("AZ")
            .Items.Add("CA")
            .Items.Add("CO")
            .Items.Add("CT")
            .Items.Add("DE")
            .Items.Add("FL")
            .Items.Add("GA")
            .Items.Add("HI")
            .Items.Add("IA")
            .Items.Add("ID")
            .Items.Add("IL")
            .Items.Add("IN")
            .Items.Add("KS")
            .Items.Add("KY")
            .Items.Add("LA")
            .Items.Add("MA")
            .Items.Add("MD")
            .Items.Add("ME")
            .Items.Add("MI")
            .Items.Add("MN")
            .Items.Add("MO")
            .Items.Add("MS")
            .Items.Add("MT")
            .Items.Add("NC")
            .Items.Add("ND")
            .Items.Add("NE")
            .Items.Add("NH")
            .Items.Add("NJ")
            .Items.Add("NM")
            .Items.Add("NV")
            .Items.Add("NY")
            .Items.Add("OH")
            .Items.Add("OK")
            .Items.Add("OR")
            .Items.Add("PA")
            .Items.Add("RI")
            .Items.Add("SC")
            .Items.Add("SD")
            .Items.Add("TN")
            .Items.Add("TX")
            .Items.Add("UT")
            .Items.Add("VA")
            .Items.Add("VT")
            .Items.Add("WA")
            .Items.Add("WI")
            .Items.Add("WV")
            .Items.Add("WY")
        End With

    End Sub
    ''' <summary>
    ''' Asks the user to pick a log file. The dialog result is not checked, so the lines below also
    ''' run after Cancel, with whatever FileName the dialog then holds.
    ''' </summary>
    Private Sub OpenADIF()
        Try
            OpenFileDialog1.ShowDialog()
            FileADIF = OpenFileDialog1.FileName
            ' For example, a full path ending in \logs\station.adi gives the title "station.adi".
            FileTitle = System.IO.Path.GetFileName(FileADIF)  'just filename without path
            ' Writing both values back keeps the text boxes in step with the file the load routine
            ' reads next.
            TextBox1.Text = FileADIF
            TextBox2.Text = FileTitle
        Catch ex As Exception
        End Try
    End Sub
End Class
