<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Form1SummaryMAIN
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents fields let handlers declared with Handles attach through the field. Assigning a
    ''' different control to one of these fields moves those handlers to the new object, and setting
    ''' it to Nothing detaches them.
    ''' </summary>
    Friend WithEvents OpenFileDialog1 As OpenFileDialog
    ''' <summary>
    ''' Friend makes each control reachable from any code in the same assembly, not only from this
    ''' form. Another form that holds a reference to this one can read or change these controls
    ''' directly.
    ''' </summary>
    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents SElectFileToolStripMenuItem As ToolStripMenuItem
    ''' <summary>
    ''' The grid's AllowUserToAddRows defaults to True. While it stays True, Rows.Count includes the
    ''' blank entry row, so a grid showing five data rows reports six.
    ''' </summary>
    Friend WithEvents DataGridView3 As DataGridView
    Friend WithEvents OpenADIFileToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents OptionToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents GrayBackcolorToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Timer1 As Timer
    ''' <summary>
    ''' Chart is written relative to an imported namespace. It resolves to
    ''' System.Windows.Forms.DataVisualization.Charting.Chart only while System.Windows.Forms is
    ''' imported at project or file level.
    ''' </summary>
    Friend WithEvents Chart1 As DataVisualization.Charting.Chart
    Friend WithEvents Chart2 As DataVisualization.Charting.Chart
    Friend WithEvents Chart3 As DataVisualization.Charting.Chart
    Friend WithEvents Chart4 As DataVisualization.Charting.Chart
    Friend WithEvents MoreChartToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ColorForAwardChartToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents QSOsByYearToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents QSOsByBandyearToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ShowAwardChartToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents QSOsByContinentyearToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DXCCByYearToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents WAZByYearAllBandMixModeToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents WASByYearAllBandMixModeToolStripMenuItem As ToolStripMenuItem
    ''' <summary>
    ''' A ContextMenuStrip opens on right-click only for a control whose ContextMenuStrip property
    ''' is set to it. Declaring the field does not attach it to any control.
    ''' </summary>
    Friend WithEvents ContextMenuStrip1 As ContextMenuStrip
    Friend WithEvents ShowDataLabelToolStripMenuItem As ToolStripMenuItem
    ''' <summary>
    ''' After ShowDialog returns OK, Color holds the chosen colour. After Cancel, Color keeps its
    ''' earlier value, so reading it without checking the DialogResult reuses the old colour.
    ''' </summary>
    Friend WithEvents ColorDialog1 As ColorDialog
    Friend WithEvents ContextMenuStrip2 As ContextMenuStrip
    Friend WithEvents ShowDataLabelToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents ShowTooltipForNotStackedChartToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents QSLRcvdSentToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As ToolStripMenuItem
    ''' <summary>
    ''' Separators only draw a divider line between menu items and hold no value of their own.
    ''' </summary>
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator3 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator4 As ToolStripSeparator
    Friend WithEvents Chart5 As DataVisualization.Charting.Chart
    Friend WithEvents DataGridView1 As DataGridView
    ''' <summary>
    ''' A DataGridViewTextBoxColumn cell stores its Value as Object. A number placed there as text
    ''' must be converted before it can be used in arithmetic or sorted as a number.
    ''' </summary>
    Friend WithEvents Column2 As DataGridViewTextBoxColumn
    Friend WithEvents Column1 As DataGridViewTextBoxColumn
    Friend WithEvents ContextMenuStrip3 As ContextMenuStrip
    Friend WithEvents ShowDataLabelToolStripMenuItem2 As ToolStripMenuItem
    Friend WithEvents Chart6 As DataVisualization.Charting.Chart
    Friend WithEvents ContextMenuStrip4 As ContextMenuStrip
    Friend WithEvents ShowDataLabelToolStripMenuItem3 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem6 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem7 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem8 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem9 As ToolStripMenuItem
    ''' <summary>
    ''' The order these column fields are declared in has no effect on the grid. Display order comes
    ''' from how the columns are added to DataGridView1 and from their DisplayIndex.
    ''' </summary>
    Friend WithEvents Column19 As DataGridViewTextBoxColumn
    Friend WithEvents Column21 As DataGridViewTextBoxColumn
    Friend WithEvents Column22 As DataGridViewTextBoxColumn
    Friend WithEvents Column23 As DataGridViewTextBoxColumn
    Friend WithEvents Column24 As DataGridViewTextBoxColumn
    Friend WithEvents Column25 As DataGridViewTextBoxColumn
    Friend WithEvents Column26 As DataGridViewTextBoxColumn
    Friend WithEvents Column27 As DataGridViewTextBoxColumn
    Friend WithEvents Column28 As DataGridViewTextBoxColumn
    Friend WithEvents Column29 As DataGridViewTextBoxColumn
    Friend WithEvents Column31 As DataGridViewTextBoxColumn
    Friend WithEvents Column32 As DataGridViewTextBoxColumn
    Friend WithEvents Column30 As DataGridViewTextBoxColumn
    ''' <summary>
    ''' Until an item is chosen, SelectedIndex is -1 and SelectedItem is Nothing. Code that reads
    ''' either before the user picks must allow for that.
    ''' </summary>
    Friend WithEvents ComboBox1 As ComboBox
    Friend WithEvents ComboBox2 As ComboBox
    Friend WithEvents Chart7 As DataVisualization.Charting.Chart
    Friend WithEvents ContextMenuStrip5 As ContextMenuStrip
    Friend WithEvents ShowDataLabellToolStripMenuItem5 As ToolStripMenuItem
    Friend WithEvents Label2 As Label
    ''' <summary>
    ''' ListBox.Items holds Object entries and matches them with Equals. Adding the same string
    ''' twice gives two rows, and IndexOf returns the first of them.
    ''' </summary>
    Friend WithEvents ListBox1 As ListBox
    Friend WithEvents ListBox2 As ListBox
    ''' <summary>
    ''' Value must stay between Minimum and Maximum, which are 0 and 100 unless changed. With those
    ''' defaults, assigning 101 throws ArgumentOutOfRangeException rather than clamping.
    ''' </summary>
    Friend WithEvents ProgressBar1 As ProgressBar
    ''' <summary>
    ''' FileName is meaningful only when ShowDialog returns OK. With OverwritePrompt at its default
    ''' of True, choosing an existing file asks the user before the dialog closes.
    ''' </summary>
    Friend WithEvents SaveFileDialog1 As SaveFileDialog
    Friend WithEvents ToolStripMenuItem10 As ToolStripMenuItem
    Friend WithEvents ShowInformationalEntriesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ShowQSOsWithUnknownDXCCToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents DXCCChallengePointToolStripMenuItem As ToolStripMenuItem

    ''' <summary>
    ''' A Dim at class level declares a Private field. This FileName is separate from
    ''' OpenFileDialog1.FileName and changes only when code assigns it.
    ''' </summary>
    Dim FileName As String
    Dim FileTitle As String

    ''' <summary>
    ''' String fields start as Nothing. VB's = operator and Len treat Nothing like "", but calling
    ''' an instance member such as .Length or .Substring on it throws.
    ''' </summary>
    Dim strLine As String
    Dim tempLine As String
    ''' <summary>
    ''' Integer position fields start at 0. InStr returns 0 for "not found", and Mid requires a
    ''' start of at least 1, so passing a position of 0 to Mid throws ArgumentException.
    ''' </summary>
    Dim posCall As Integer
    ''' <summary>
    ''' lenCall is declared as String, unlike the other len fields, which are Integer. Any
    ''' arithmetic with it depends on VB's implicit string-to-number conversion.
    ''' </summary>
    Dim lenCall As String
    Dim strCall As String
    Dim posDXCC As Integer
    Dim lenDXCC As Integer
    Dim strDXCC As String
    ''' <summary>
    ''' All counters below are fields, not locals. Their values last as long as the form instance
    ''' and start at 0 only once. A count that is not set back to 0 before a new pass over a file
    ''' adds onto the previous total.
    ''' </summary>
    Dim numAll As Integer
    Dim posMode As Integer
    Dim lenMode As Integer
    Dim strMode As String
    Dim posSubMode As Integer
    Dim lenSubMode As Integer
    Dim strSubMode As String
    Dim posYear As Integer
    Dim strYear As String
    Dim strMonth As String
    Dim strDate As String
    ''' <summary>
    ''' The year bounds are Strings, so &lt; and &gt; compare them as text, character by character.
    ''' "2009" &lt; "2015" holds, but "999" &gt; "1000" also holds because "9" sorts after "1".
    ''' These comparisons act numerically only while every value has four digits.
    ''' </summary>
    Dim fromYear As String
    Dim toYear As String
    Dim posBand As Integer
    Dim lenBand As Integer
    Dim strBand As String
    Dim posWAZ As Integer
    Dim lenWAZ As Integer
    Dim strWAZ As String
    Dim posWAS As Integer
    Dim strWAS As String
    Dim posWAC As Integer
    Dim strWAC As String
    Dim posGrid As Integer
    Dim strGrid As String

    Dim tempYear As String
    Dim tempMode As String
    Dim selectYear As String
    Dim selectMode As String
    ''' <summary>
    ''' There are five groups here: DXCC, WAZ, WAS, WAC and Grid. In each group, every band and the
    ''' Other and All buckets get their own String field rather than an array entry. Adding a band
    ''' therefore means adding a field to all five groups.
    ''' </summary>
    Dim tempDXCC160 As String
    Dim tempDXCC80 As String
    Dim tempDXCC40 As String
    Dim tempDXCC30 As String
    Dim tempDXCC20 As String
    Dim tempDXCC17 As String
    Dim tempDXCC15 As String
    Dim tempDXCC12 As String
    Dim tempDXCC10 As String
    Dim tempDXCC6 As String
    Dim tempDXCCOther As String
    Dim tempDXCCAll As String
    Dim tempWAZ160 As String
    Dim tempWAZ80 As String
    Dim tempWAZ40 As String
    Dim tempWAZ30 As String
    Dim tempWAZ20 As String
    Dim tempWAZ17 As String
    Dim tempWAZ15 As String
    Dim tempWAZ12 As String
    Dim tempWAZ10 As String
    Dim tempWAZ6 As String
    Dim tempWAZOther As String
    Dim tempWAZAll As String
    Dim tempWAS160 As String
    Dim tempWAS80 As String
    Dim tempWAS40 As String
    Dim tempWAS30 As String
    Dim tempWAS20 As String
    Dim tempWAS17 As String
    Dim tempWAS15 As String
    Dim tempWAS12 As String
    Dim tempWAS10 As String
    Dim tempWAS6 As String
    Dim tempWASOther As String
    Dim tempWASAll As String
    Dim tempWAC160 As String
    Dim tempWAC80 As String
    Dim tempWAC40 As String
    Dim tempWAC30 As String
    Dim tempWAC20 As String
    Dim tempWAC17 As String
    Dim tempWAC15 As String
    Dim tempWAC12 As String
    Dim tempWAC10 As String
    Dim tempWAC6 As String
    Dim tempWACOther As String
    Dim tempWACAll As String
    Dim tempGrid160 As String
    Dim tempGrid80 As String
    Dim tempGrid40 As String
    Dim tempGrid30 As String
    Dim tempGrid20 As String
    Dim tempGrid17 As String
    Dim tempGrid15 As String
    Dim tempGrid12 As String
    Dim tempGrid10 As String
    Dim tempGrid6 As String
    Dim tempGridOther As String
    Dim tempGridAll As String


    Dim tempCQDXFIELD As String
    Dim mCQDXFIELD As Integer
    ''' <summary>
    ''' m01 through m12 are twelve separate fields, not an array, so no computed index can select
    ''' one of them. A month number has to be mapped to its field with Select Case or a similar
    ''' branch.
    ''' </summary>
    Dim m01 As Integer
    Dim m02 As Integer
    Dim m03 As Integer
    Dim m04 As Integer
    Dim m05 As Integer
    Dim m06 As Integer
    Dim m07 As Integer
    Dim m08 As Integer
    Dim m09 As Integer
    Dim m10 As Integer
    Dim m11 As Integer
    Dim m12 As Integer
    ''' <summary>
    ''' The Integer counters are 32-bit signed, so each holds at most 2,147,483,647.
    ''' </summary>
    Dim totalByYear As Integer
    Dim tempYear2 As String
    Dim cwYear As Integer
    Dim ft4Year As Integer
    Dim ft8Year As Integer
    Dim pskYear As Integer
    ''' <summary>
    ''' VB identifiers ignore case, so rttyyear and RTTYYear are the same name. Declaring a second
    ''' field that differs only in case is a duplicate-declaration error.
    ''' </summary>
    Dim rttyyear As Integer
    Dim ssbYear As Integer
    Dim otherYear As Integer
    Dim m160Year As Integer
    Dim m80Year As Integer
    Dim m40Year As Integer
    Dim m30Year As Integer
    Dim m20Year As Integer
    Dim m17Year As Integer
    Dim m15Year As Integer
    Dim m12Year As Integer
    Dim m10Year As Integer
    Dim m6Year As Integer
    Dim mOtherYear As Integer

    ''' <summary>
    ''' VB checks Integer overflow unless the project turns that check off. With the check on,
    ''' incrementing a counter past its limit throws OverflowException instead of wrapping to a
    ''' negative number.
    ''' </summary>
    Dim mCW As Integer
    Dim mFT4 As Integer
    Dim mFT8 As Integer
    Dim mPSK As Integer
    Dim mRTTY As Integer
    Dim mSSB As Integer
    Dim mOther As Integer
    Dim tempMonth As String
    Dim tempMonth2 As String
    Dim mAF As Integer
    Dim mAN As Integer
    Dim mAS As Integer
    Dim mEU As Integer
    Dim mNA As Integer
    Dim mOC As Integer
    Dim mSA As Integer

    ''' <summary>
    ''' The sent and received fields here and at the next group are Strings, so any test on them is
    ''' a text comparison. Under the default Option Compare Binary, "Y" and "y" are not equal.
    ''' </summary>
    Dim qslR As String
    Dim lotwR As String
    Dim eqslR As String
    Dim mDXCC As Integer
    Dim tempDXCC As String
    Dim mWAZ As Integer
    Dim tempWAZ As String
    Dim mWAS As Integer
    Dim tempWAS As String

    Dim qslS As String
    Dim lotwS As String
    Dim eqslS As String
    Dim mQSLR As Integer
    Dim mLOTWR As Integer
    Dim mEQSLR As Integer
    Dim mQSLS As Integer
    Dim mLOTWS As Integer
    Dim mEQSLS As Integer

    Dim mMix As Integer
    Dim mAFm As Integer
    Dim mASm As Integer
    Dim mEUm As Integer
    Dim mNAm As Integer
    Dim mOCm As Integer
    Dim mSAm As Integer

    Dim mLine As Integer

    Dim m160B As Integer
    Dim m80B As Integer
    Dim m40B As Integer
    Dim m30B As Integer
    Dim m20B As Integer
    Dim m17B As Integer
    Dim m15B As Integer
    Dim m12B As Integer
    Dim m10B As Integer
    Dim m6B As Integer
    Dim mOtherB As Integer

    Dim strCNTY As String
    Dim posCNTY As Integer
    Dim lenCNTY As Integer
    Dim tempCNTYx As String
    Dim tempGRIDx As String
    Dim posDXCCdeleted As Integer
    Dim strDXCCdeleted As String
    Dim mDXCCdel As Integer
    Dim tempDXCCdel As String

    Dim strWPX As String
    Dim posWPX As Integer
    Dim lenWPX As Integer

    Dim q As Integer
    ''' <summary>
    ''' Date is a value type, so this holds DateTime.MinValue (midnight, 1 January of year 1) until
    ''' it is assigned, not Nothing.
    ''' </summary>
    Dim utcNow As Date
    ''' <summary>
    ''' A month kept as text keeps whatever leading zero its source had. "3" = "03" is False as
    ''' Strings, while the same values held as Integers compare equal.
    ''' </summary>
    Dim strThisYear As String
    Dim strThisMonth As String


    ''' <summary>
    ''' Three parallel sets of seven counters share these mode names: these fields, cwYear to
    ''' otherYear, and mCW to mOther. Updating one set leaves the other two unchanged.
    ''' </summary>
    Dim CWmonth As Integer
    Dim FT4month As Integer
    Dim FT8month As Integer
    Dim PSKmonth As Integer
    Dim RTTYmonth As Integer
    Dim SSBmonth As Integer
    Dim Othermonth As Integer

    Dim TotalThisMonth As Integer



    ''' <summary>
    ''' Days stored as Strings follow the same rule as months: "7" and "07" are different values.
    ''' </summary>
    Dim strDay As String
    Dim strThisDay As String

End Class
