' Sets up the main summary form when it loads. It defines the string columns of the shared tables
' DT through DT8 and labels the first column of the month and award grids. It restores menu check
' states from My.Settings and applies the two view options that have helper methods. It restores
' the saved logbook path, asking for an ADIF file through OpenADIF when that path no longer
' exists, and only then enables Timer1. Finally it records the current UTC year, month and day as
' text and fills the month picker on the monthly activity form.
Imports System.Data.SQLite
Imports System.Threading
Imports System.Math
Imports System.IO
Imports System.Data.OleDb
Imports System.ComponentModel 'for BackgrowndWorker progresschanged
Imports System.Net.WebClient
Imports GMap.NET
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Globalization
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.Markers
Imports GMap.NET.MapProviders

Partial Public Class Form1SummaryMAIN
    Inherits System.Windows.Forms.Form

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Columns added by name only take the default String type, so these tables hold text.
        ' Adding a name that already exists throws, so this setup must run once per form instance.
        DT.Columns.Add("Year")
        DT.Columns.Add("Date")
        DT.Columns.Add("Call")
        DT.Columns.Add("DXCC")
        DT.Columns.Add("Mode")
        DT.Columns.Add("Band")
        DT.Columns.Add("WAZ")
        DT.Columns.Add("WAS")
        DT.Columns.Add("WAC")
        DT.Columns.Add("Grid")
        DT.Columns.Add("QSL_R")
        DT.Columns.Add("LoTW_R")
        DT.Columns.Add("eQSL_R")
        DT.Columns.Add("QSL_S")
        DT.Columns.Add("LoTW_S")
        DT.Columns.Add("eQSL_S")
        DT.Columns.Add("CNTY")
        DT.Columns.Add("DXCCdeleted")
        DT.Columns.Add("WPX")
        DT.Columns.Add("Today")
        ' Mode breakdown: one column per named mode, with "Other" for every remaining mode.
        DT2.Columns.Add("Month")
        DT2.Columns.Add("CW")
        DT2.Columns.Add("FT4")
        DT2.Columns.Add("FT8")
        DT2.Columns.Add("PSK")
        DT2.Columns.Add("RTTY")
        DT2.Columns.Add("SSB")
        DT2.Columns.Add("Other")
        ' Band columns are named by wavelength in metres, as text, with "Other" for bands not
        ' listed.
        DT3.Columns.Add("Year")
        DT3.Columns.Add("160")
        DT3.Columns.Add("80")
        DT3.Columns.Add("40")
        DT3.Columns.Add("30")
        DT3.Columns.Add("20")
        DT3.Columns.Add("17")
        DT3.Columns.Add("15")
        DT3.Columns.Add("12")
        DT3.Columns.Add("10")
        DT3.Columns.Add("6")
        DT3.Columns.Add("Other")
        'Continents worked
        DT4.Columns.Add("Year")
        DT4.Columns.Add("AF")
        DT4.Columns.Add("AS")
        DT4.Columns.Add("EU")
        DT4.Columns.Add("NA")
        DT4.Columns.Add("OC")
        DT4.Columns.Add("SA")
        'CQDX Filed worked
        DT5.Columns.Add("year")
        DT5.Columns.Add("CQDXFIELD")
        'DXCC worked
        DT6.Columns.Add("year")
        DT6.Columns.Add("DXCC")
        'CQDX worked
        DT7.Columns.Add("year")
        DT7.Columns.Add("WAZ")
        'WAS worked
        DT8.Columns.Add("year")
        DT8.Columns.Add("WAS")

        With DataGridView1
            ' Setting RowCount creates the twelve rows before any cell is written. The first cell
            ' of each row holds a two-digit month label.
            .RowCount = 12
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
            .ClearSelection()
        End With

        With DataGridView3
            ' Six award rows, with their labels set below.
            .RowCount = 6
            For I As Integer = 0 To 5
                .Rows(I).Height = 19
            Next I
            ' Height 107 reaches the charts below; the header and six rows of 19 px need more, so
            ' the last rows are scrolled to.
            .Height = 107
            .Width = 680
            .Rows(0).Cells(0).Value = "QSO"
            .Rows(1).Cells(0).Value = "DXCC"
            .Rows(2).Cells(0).Value = "WAZ"
            .Rows(3).Cells(0).Value = "WAS"
            .Rows(4).Cells(0).Value = "WAC"
            .Rows(5).Cells(0).Value = "CQDXFIELD"
            .ClearSelection()
        End With


        ' Each checkbox is restored from its setting before its helper runs, so the helper sees
        ' the saved choice.
        GrayBackcolorToolStripMenuItem.Checked = My.Settings.GrayBackcolor
        GrayBackcolor()
        ShowAwardChartToolStripMenuItem.Checked = My.Settings.ShowAwardChart
        ShowAwardChart()
        ShowDataLabelToolStripMenuItem.Checked = My.Settings.ShowDatalabelQSO
        ShowDataLabelToolStripMenuItem2.Checked = My.Settings.ShowDatalabelMonth
        ShowDataLabelToolStripMenuItem1.Checked = My.Settings.ShowDatalabelDXCC_Main
        ShowDataLabelToolStripMenuItem3.Checked = My.Settings.ShowDatalabelCont
        ShowTooltipForNotStackedChartToolStripMenuItem.Checked = My.Settings.ShowToolTip
        ' frgToolTip holds the same value as the restored checkbox.
        If ShowTooltipForNotStackedChartToolStripMenuItem.Checked = True Then frgToolTip = True Else frgToolTip = False
        ShowDataLabellToolStripMenuItem5.Checked = My.Settings.ShowDatalabelQSObyMode
        SElectFileToolStripMenuItem.ToolTipText = "Select logbook adif file"
        MoreChartToolStripMenuItem.ToolTipText = "Show all time charts"
        ToolStripMenuItem7.ToolTipText = "It takes a few seconds. Watch progress bar"
        MenuStrip1.ShowItemToolTips = True
        FileName = My.Settings.FileName
        FileTitle = My.Settings.FileTitle
        ' A saved path that no longer points to an existing file triggers the file dialog. If that
        ' dialog is cancelled, FileName keeps the missing path.
        If Not File.Exists(FileName) Then
            OpenADIF()
        End If
        Timer1.Enabled = True

        ' The time is read once, so the year, month and day all come from the same moment.
        utcNow = DateTime.UtcNow  'Current accurate time
        ' The invariant culture keeps the "/" separators and the digits fixed. In "yyyy/MM/dd",
        ' Mid (1-based) takes characters 1–4 for the year, 6–7 for the month and 9–10 for the day.
        strThisYear = Mid(utcNow.ToString("yyyy/MM/dd", CultureInfo.InvariantCulture), 1, 4) 'Get this year
        strThisMonth = Mid(utcNow.ToString("yyyy/MM/dd", CultureInfo.InvariantCulture), 6, 2) 'Get this month
        strThisDay = Mid(utcNow.ToString("yyyy/MM/dd", CultureInfo.InvariantCulture), 9, 2) 'Get this day
        'Create combobox items
        With Form17ThisMonthactivity.ComboBox2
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
            'Initial selection is current month set on
            .SelectedIndex = CInt(Val(strThisMonth) - 1)
        End With
    End Sub

    ''' <summary>
    ''' Lets the user pick an ADIF file and stores its full path and bare file name in My.Settings.
    ''' Cancel leaves FileName, FileTitle and the settings unchanged. Any exception is caught and
    ''' ignored.
    ''' </summary>
    Private Sub OpenADIF()
        'Load ADIF file selection
        Try
            If (OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK) Then
                FileName = OpenFileDialog1.FileName
                ' FileTitle is the file name without its directory.
                FileTitle = Path.GetFileName(FileName)
                My.Settings.FileName = FileName
                My.Settings.FileTitle = FileTitle
            End If
        Catch ex As Exception
        End Try
    End Sub

End Class
