' Declares the state of a Windows Forms summary form as a designer-marked partial class: one menu
' item and one text box, an in-memory DataTable, and a large set of counters, positions and string
' buffers. The counters are grouped by mode, by month, by the total160 to total6 fields and by the
' DXCC, WAZ, WAS, WAC and GRID categories. All of them are instance fields, so every routine of
' the class reads and writes the same values for the life of the form instance. Numeric fields
' start at zero and String fields at Nothing when the form is constructed, so a tally meant to be
' recomputed must be reset before reuse.
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.IO
Imports System.Data.SQLite


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Form1Summary
    Inherits System.Windows.Forms.Form

    'Windows フォーム デザイナーで必須です。
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend lets any code in the same assembly reach these controls. WithEvents lets methods of
    ''' this class bind to their events with Handles clauses, and assigning a new object to either
    ''' field moves those handlers to it.
    ''' </summary>
    Friend WithEvents QSLRcvdSendRaioToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Created with New at construction, so it is not Nothing when the form starts; rows and
    ''' columns added to it stay for the life of the instance unless cleared.
    ''' </summary>
    Dim DT1 As New DataTable
    Dim FileADIF As String 'Entire Filename containing Path 
    Dim FileName As String 'Only FileName exluding File Path
    Dim FileTitle As String
    ''' <summary>
    ''' Dim at class level makes each of these fields Private to the form.
    ''' </summary>
    Dim numAll As Long
    Dim totalMonthCW As Long
    Dim totalMonthFT4 As Long
    Dim totalMonthFT8 As Long
    Dim totalMonthPSK31 As Long
    Dim totalMonthRTTY As Long
    Dim totalMonthSSB As Long
    Dim totalMonthOthers As Long
    Dim totalMonth As Long
    Dim totalAll As Long
    ''' <summary>
    ''' These two are Integer while the neighbouring totals are Long; a Long above 2,147,483,647
    ''' assigned to one of them raises an OverflowException under VB's default checked arithmetic.
    ''' </summary>
    Dim totalThisMonth As Integer
    Dim totalYear As Integer
    Dim strLine As String
    Dim strTemp As String
    Dim strTemp2 As String
    Dim tempYear As String
    Dim tempMonth As String

    ''' <summary>
    ''' Each of Call, Mode, SubMode and Band gets the same trio: an Integer position, an Integer
    ''' length and a String value; posDate has no length partner.
    ''' </summary>
    Dim posCall As Integer
    Dim lenCall As Integer
    Dim strCall As String
    Dim posDate As Integer '20010918
    Dim strDate As String
    Dim strYear As String
    Dim posMode As Integer
    Dim lenMode As Integer
    Dim strMode As String
    Dim posSubMode As Integer
    Dim lenSubMode As Integer
    Dim strSubMode As String
    Dim posBand As Integer
    Dim lenBand As Integer
    Dim strBand As String


    ''' <summary>
    ''' The short-named fields i, n and p are shared by the whole class rather than local to one
    ''' routine, so a nested use of the same one overwrites the outer value; i is a Long and can
    ''' count past the Integer range.
    ''' </summary>
    Dim i As Long
    Dim spanYear As Integer
    Dim totalCW As Long
    Dim totalFT4 As Long
    Dim totalFT8 As Long
    Dim totalPSK31 As Long
    Dim totalRTTY As Long
    Dim totalSSB As Long
    Dim totalOthers As Long
    Dim totalTotal As Long
    ''' <summary>
    ''' Only PSK31 and Others have a temp string at this level, unlike the per-category groups
    ''' below.
    ''' </summary>
    Dim tempPSK31 As String
    Dim tempOthers As String
    ''' <summary>
    ''' Ten FT8/FT4 counters, each paired one for one with a temp string of the same suffix further
    ''' down, e.g. totalQSOFT8LOTW with tempQSOFT8LOTW.
    ''' </summary>
    Dim totalQSOFT8 As Integer
    Dim totalQSOFT4 As Integer
    Dim totalQSOFT8QSL As Integer
    Dim totalQSOFT4QSL As Integer
    Dim totalQSOFT8LOTW As Integer
    Dim totalQSOFT4LOTW As Integer
    Dim totalQSOFT8EQSL As Integer
    Dim totalQSOFT4EQSL As Integer
    Dim totalQSOFT8QSL_LOTW As Integer
    Dim totalQSOFT4QSL_LOTW As Integer
    Dim tempQSOFT8 As String
    Dim tempQSOFT4 As String
    Dim tempQSOFT8QSL As String
    Dim tempQSOFT4QSL As String
    Dim tempQSOFT8LOTW As String
    Dim tempQSOFT4LOTW As String
    Dim tempQSOFT8QSL_LOTW As String
    Dim tempQSOFT4QSL_LOTW As String
    Dim tempQSOFT8EQSL As String
    Dim tempQSOFT4EQSL As String

    Dim posDXCC As Integer
    Dim lenDXCC As Integer
    Dim strDXCC As String

    Dim posQSL As Integer
    Dim posLoTW As Integer
    Dim posEQSL As Integer

    ''' <summary>
    ''' The DXCC, WAZ and WAS groups share one layout of sixteen counters: FT8 and FT4 each split
    ''' into plain, QSL, LOTW, QSL_LOTW and EQSL, then CW, PSK31, RTTY, SSB, Others and Total, each
    ''' mirrored by a temp string.
    ''' </summary>
    Dim totalDXCCFT8 As Integer
    Dim totalDXCCFT4 As Integer
    Dim totalDXCCFT8QSL As String
    Dim totalDXCCFT4QSL As Integer
    Dim totalDXCCFT8LOTW As Integer
    Dim totalDXCCFT4LOTW As Integer
    Dim totalDXCCFT8QSL_LOTW As Integer
    Dim totalDXCCFT4QSL_LOTW As Integer
    Dim totalDXCCFT8EQSL As Integer
    Dim totalDXCCFT4EQSL As Integer
    Dim totalDXCCCW As Integer
    Dim totalDXCCPSK31 As Integer
    Dim totalDXCCRTTY As Integer
    Dim totalDXCCSSB As Integer
    Dim totalDXCCOthers As Integer
    Dim totalDXCCTotal As Integer

    Dim tempDXCCFT8 As String
    Dim tempDXCCFT4 As String
    Dim tempDXCCFT8QSL As String
    Dim tempDXCCFT4QSL As String
    Dim tempDXCCFT8LOTW As String
    Dim tempDXCCFT4LOTW As String
    Dim tempDXCCFT8QSL_LOTW As String
    Dim tempDXCCFT4QSL_LOTW As String
    Dim tempDXCCFT8EQSL As String
    Dim tempDXCCFT4EQSL As String

    Dim tempDXCCCW As String
    Dim tempDXCCPSK31 As String
    Dim tempDXCCRTTY As String
    Dim tempDXCCSSB As String
    Dim tempDXCCOthers As String
    Dim tempDXCCTotal As String

    Dim n As Integer
    ''' <summary>
    ''' Same sixteen-counter layout as DXCC, with pos, len and str fields for WAZ.
    ''' </summary>
    Dim totalWAZFT8 As Integer
    Dim totalWAZFT4 As Integer
    Dim totalWAZFT8QSL As Integer
    Dim totalWAZFT4QSL As Integer
    Dim totalWAZFT8LOTW As Integer
    Dim totalWAZFT4LOTW As Integer
    Dim totalWAZFT8QSL_LOTW As Integer
    Dim totalWAZFT4QSL_LOTW As Integer
    Dim totalWAZFT8EQSL As Integer
    Dim totalWAZFT4EQSL As Integer

    Dim totalWAZCW As Integer
    Dim totalWAZPSK31 As Integer
    Dim totalWAZRTTY As Integer
    Dim totalWAZSSB As Integer
    Dim totalWAZOthers As Integer
    Dim totalWAZTotal As Integer
    Dim posWAZ As Integer
    Dim LenWAZ As Integer
    Dim strWAZ As String
    Dim tempWAZFT8 As String
    Dim tempWAZFT4 As String
    Dim tempWAZFT8QSL As String 'QSO confirmed, sent from me
    Dim tempWAZFT4QSL As String 'QSO confirmed, senf from ma
    Dim tempWAZFT8LOTW As String 'LoTW confimred, send from me
    Dim tempWAZFT4LOTW As String 'LoTW confirmed, send from me
    Dim tempWAZFT8QSL_LOTW As String 'QSL and LoTW confirmed from other manager
    Dim tempWAZFT4QSL_LOTW As String 'QSO and LoTW confirmed from other manager
    Dim tempWAZFT8EQSL As String 'eQSL confirmed
    Dim tempWAZFT4EQSL As String
    Dim tempWAZCW As String
    Dim tempWAZPSK31 As String
    Dim tempWAZRTTY As String
    Dim tempWAZSSB As String
    Dim tempWAZOthers As String
    Dim tempWAZTotal As String

    ''' <summary>
    ''' Same sixteen-counter layout again, with pos, len and str fields for WAS.
    ''' </summary>
    Dim totalWASFT8 As Integer
    Dim totalWASFT4 As Integer
    Dim totalWASFT8QSL As Integer
    Dim totalWASFT4QSL As Integer
    Dim totalWASFT8LOTW As Integer
    Dim totalWASFT4LOTW As Integer
    Dim totalWASFT8QSL_LOTW As Integer
    Dim totalWASFT4QSL_LOTW As Integer
    Dim totalWASFT8EQSL As Integer
    Dim totalWASFT4EQSL As Integer

    Dim totalWASCW As Integer
    Dim totalWASPSK31 As Integer
    Dim totalWASRTTY As Integer
    Dim totalWASSSB As Integer
    Dim totalWASOthers As Integer
    Dim totalWASTotal As Integer
    Dim posWAS As Integer
    Dim LenWAS As Integer
    Dim strWAS As String
    Dim tempWASFT8 As String
    Dim tempWASFT4 As String
    Dim tempWASFT8QSL As String
    Dim tempWASFT4QSL As String
    Dim tempWASFT8LOTW As String
    Dim tempWASFT4LOTW As String
    Dim tempWASFT8QSL_LOTW As String
    Dim tempWASFT4QSL_LOTW As String
    Dim tempWASFT8EQSL As String 'eQSL confirmed
    Dim tempWASFT4EQSL As String
    Dim tempWASCW As String
    Dim tempWASPSK31 As String
    Dim tempWASRTTY As String
    Dim tempWASSSB As String
    Dim tempWASOthers As String
    Dim tempWASTotal As String

    ''' <summary>
    ''' WAC has no QSL, LOTW or EQSL variants, only eight counters for FT8, FT4, CW, PSK31, RTTY,
    ''' SSB, Others and Total; strWAC2 is a second string buffer alongside strWAC.
    ''' </summary>
    Dim posWAC As Integer
    Dim LenWAC As Integer
    Dim strWAC As String
    Dim strWAC2 As String
    Dim totalWACFT8 As Integer
    Dim totalWACFT4 As Integer
    Dim totalWACCW As Integer
    Dim totalWACPSK31 As Integer
    Dim totalWACRTTY As Integer
    Dim totalWACSSB As Integer
    Dim totalWACOthers As Integer
    Dim totalWACTotal As Integer
    Dim tempWACFT8 As String
    Dim tempWACFT4 As String
    Dim tempWACCW As String
    Dim tempWACPSK31 As String
    Dim tempWACRTTY As String
    Dim tempWACSSB As String
    Dim tempWACOthers As String
    Dim tempWACTotal As String

    Dim posRow As Integer
    Dim posColumn As Integer
    ''' <summary>
    ''' flagShow starts False until set.
    ''' </summary>
    Dim flagShow As Boolean

    ''' <summary>
    ''' GRID tracks only the ten FT8/FT4 variants, with no CW, PSK31, RTTY, SSB, Others or Total
    ''' counters.
    ''' </summary>
    Dim totalGRIDFT8 As Integer
    Dim totalGRIDFT4 As Integer
    Dim totalGRIDFT8QSL As Integer
    Dim totalGRIDFT4QSL As Integer
    Dim totalGRIDFT8LOTW As Integer
    Dim totalGRIDFT4LOTW As Integer
    Dim totalGRIDFT8QSL_LOTW As Integer
    Dim totalGRIDFT4QSL_LOTW As Integer
    Dim totalGRIDFT8EQSL As Integer
    Dim totalGRIDFT4EQSL As Integer

    Dim posGRID As Integer
    Dim LenGRID As Integer
    Dim strGRID As String
    Dim tempGRIDFT8 As String
    Dim tempGRIDFT4 As String
    Dim tempGRIDFT8QSL As String
    Dim tempGRIDFT4QSL As String
    Dim tempGRIDFT8LOTW As String
    Dim tempGRIDFT4LOTW As String
    Dim tempGRIDFT8QSL_LOTW As String
    Dim tempGRIDFT4QSL_LOTW As String
    Dim tempGRIDFT8EQSL As String
    Dim tempGRIDFT4EQSL As String

    Dim strThisYear As String
    Dim strMonth As String
    Dim numMonth As Integer
    Dim posMonth As Integer
    Dim posMonthCurrent As Integer
    ''' <summary>
    ''' Each of the seven modes (CW, FT4, FT8, PSK31, RTTY, SSB, Others) has twelve monthly Long
    ''' counters, 01 to 12, plus a totalAll field. Because they are separate fields rather than an
    ''' array, choosing the counter for a month number such as 7 cannot be done by indexing; it
    ''' needs code that names total07 directly. Adding a mode means adding thirteen fields.
    ''' </summary>
    Dim total01CW As Long
    Dim total02CW As Long
    Dim total03CW As Long
    Dim total04CW As Long
    Dim total05CW As Long
    Dim total06CW As Long
    Dim total07CW As Long
    Dim total08CW As Long
    Dim total09CW As Long
    Dim total10CW As Long
    Dim total11CW As Long
    Dim total12CW As Long
    Dim totalAllCW As Long

    Dim total01FT4 As Long
    Dim total02FT4 As Long
    Dim total03FT4 As Long
    Dim total04FT4 As Long
    Dim total05FT4 As Long
    Dim total06FT4 As Long
    Dim total07FT4 As Long
    Dim total08FT4 As Long
    Dim total09FT4 As Long
    Dim total10FT4 As Long
    Dim total11FT4 As Long
    Dim total12FT4 As Long
    Dim totalAllFT4 As Long

    Dim total01FT8 As Long
    Dim total02FT8 As Long
    Dim total03FT8 As Long
    Dim total04FT8 As Long
    Dim total05FT8 As Long
    Dim total06FT8 As Long
    Dim total07FT8 As Long
    Dim total08FT8 As Long
    Dim total09FT8 As Long
    Dim total10FT8 As Long
    Dim total11FT8 As Long
    Dim total12FT8 As Long
    Dim totalAllFT8 As Long

    Dim total01PSK31 As Long
    Dim total02PSK31 As Long
    Dim total03PSK31 As Long
    Dim total04PSK31 As Long
    Dim total05PSK31 As Long
    Dim total06PSK31 As Long
    Dim total07PSK31 As Long
    Dim total08PSK31 As Long
    Dim total09PSK31 As Long
    Dim total10PSK31 As Long
    Dim total11PSK31 As Long
    Dim total12PSK31 As Long
    Dim totalAllPSK31 As Long

    Dim total01RTTY As Long
    Dim total02RTTY As Long
    Dim total03RTTY As Long
    Dim total04RTTY As Long
    Dim total05RTTY As Long
    Dim total06RTTY As Long
    Dim total07RTTY As Long
    Dim total08RTTY As Long
    Dim total09RTTY As Long
    Dim total10RTTY As Long
    Dim total11RTTY As Long
    Dim total12RTTY As Long
    Dim totalAllRTTY As Long


    Dim total01SSB As Long
    Dim total02SSB As Long
    Dim total03SSB As Long
    Dim total04SSB As Long
    Dim total05SSB As Long
    Dim total06SSB As Long
    Dim total07SSB As Long
    Dim total08SSB As Long
    Dim total09SSB As Long
    Dim total10SSB As Long
    Dim total11SSB As Long
    Dim total12SSB As Long
    Dim totalAllSSB As Long

    Dim total01Others As Long
    Dim total02Others As Long
    Dim total03Others As Long
    Dim total04Others As Long
    Dim total05Others As Long
    Dim total06Others As Long
    Dim total07Others As Long
    Dim total08Others As Long
    Dim total09Others As Long
    Dim total10Others As Long
    Dim total11Others As Long
    Dim total12Others As Long
    Dim totalAllOthers As Long

    ''' <summary>
    ''' One Integer per suffix AF, AS, EU, NA, OC, SA and AN, seven in all, each starting at zero.
    ''' </summary>
    Dim totalAF As Integer
    Dim totalAS As Integer
    Dim totalEU As Integer
    Dim totalNA As Integer
    Dim totalOC As Integer
    Dim totalSA As Integer
    Dim totalAN As Integer

    Dim currentYear As String
    Dim currentMonth As String
    ''' <summary>
    ''' Ten named counters from total160 down to total6, with totalOther as the remaining slot.
    ''' </summary>
    Dim total160 As Integer
    Dim total80 As Integer
    Dim total40 As Integer
    Dim total30 As Integer
    Dim total20 As Integer
    Dim total17 As Integer
    Dim total15 As Integer
    Dim total12 As Integer
    Dim total10 As Integer
    Dim total6 As Integer
    Dim totalOther As Integer
    Dim p As Integer
    ''' <summary>
    ''' pCW through pOthers follow the same seven-mode order as the monthly counters.
    ''' </summary>
    Dim pCW As Integer
    Dim pFT4 As Integer
    Dim pFT8 As Integer
    Dim pPSK31 As Integer
    Dim pRTTY As Integer
    Dim pSSB As Integer
    Dim pOthers As Integer
    Dim tempYear2 As String
    Dim fromYear As String
    Dim toYear As String

    ''' <summary>
    ''' Each Integer here has a String twin: cumulativeDXCC with strCumulativeDXCC and tempDXCC with
    ''' strTempDXCC.
    ''' </summary>
    Dim cumulativeDXCC As Integer
    Dim tempDXCC As Integer
    Dim strCumulativeDXCC As String
    Dim strTempDXCC As String
    Dim QSOs As Long
    ''' <summary>
    ''' QSL, LoTW and eQSL each repeat one pattern of two Integer counts, an r and an s, plus a
    ''' Decimal rs. Decimal stores base-ten values exactly, so a value such as 0.75 for 3 out of 4
    ''' is kept without binary rounding.
    ''' </summary>
    Dim QSLr As Integer
    Dim QSLs As Integer
    Dim QSLrs As Decimal
    Dim LoTWr As Integer
    Dim LoTWs As Integer

    Dim LoTWrs As Decimal
    Dim eQSLr As Integer
    Dim eQSLs As Integer
    ''' <summary>
    ''' An auto-implemented property with a hidden backing field that starts at 0. It is the only
    ''' Public member here, so it alone is reachable from outside the assembly. Declaring it among
    ''' the private fields has no effect on order.
    ''' </summary>
    Public Property CONT As Integer
    Dim eQSLrs As Decimal
End Class
