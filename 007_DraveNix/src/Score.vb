''' <summary>
''' Shows a per-band score table for the current contest. On load the form restores its saved
''' geometry, then builds the table only if BandMults holds data. UpDateScoreSummary picks a contest
''' object by ContestName and asks it for the multiplier count and comma-separated headers. It then
''' builds the columns, fills one row per band from BandMults and a Totals row from ScoreSummary.
''' ResizeLV then sets the window height to fit the rows. Geometry is saved through SaveSettings
''' when the form closes, and the contest object is dropped once it has closed.
''' </summary>
Public Class Score
    ''' <summary>
    ''' Declared without a type, so NumberofMultipliers and Scoreheaders are resolved at run time
    ''' against whichever contest object was assigned.
    ''' </summary>
    Public CClass
    Private Sub Score_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        RestoreWindowPosition()
        ' Skipped while BandMults is Nothing, since UpDateScoreSummary calls UBound on it.
        If Not BandMults Is Nothing Then Call UpDateScoreSummary()
    End Sub
    Public Sub UpDateScoreSummary()
        'This call will connect to the correct contesting file and get all the param needed for end of contest cabrillo file

        Select Case ContestName
            Case "CQWWRTTY"
                CClass = New clsCQWWRTTY
            Case "CQWPXRTTY"
                CClass = New clsCQWPXRTTY
            Case "JARTSWWRTY"
                CClass = New clsJARTSRTTY
            Case "CQWWCW"
                CClass = New clsCQWWCW
            Case "DX"
                CClass = New clsDX1
        End Select
        Dim headers() As String
        Dim Numofmults As Short
        Numofmults = CClass.NumberofMultipliers
        Me.lblContestName.Text = ContestName
        Dim y As String = CClass.Scoreheaders()
        ' For example, "Zones,Countries" gives headers(0) "Zones" and headers(1) "Countries". The
        ' multiplier count must not exceed the number of header fields.
        headers = Split(y, ",")
        lvScore.Clear()
        lvScore.AutoResizeColumns(ColumnHeaderAutoResizeStyle.HeaderSize)
        Dim ch As ColumnHeader
        ch = Me.lvScore.Columns.Add("Band", 65)
        ' The layout is Band, one column per multiplier, then QSO's and Pts/Bnd. A count outside 1
        ' to 3 adds only the Band column.
        Select Case Numofmults
            Case 1
                ch = Me.lvScore.Columns.Add(headers(0), 65, HorizontalAlignment.Center)
                ch = Me.lvScore.Columns.Add("QSO's", 65, HorizontalAlignment.Center)
                ch = Me.lvScore.Columns.Add("Pts/Bnd", 65, HorizontalAlignment.Center)
            Case 2
                ch = Me.lvScore.Columns.Add(headers(0), 65, HorizontalAlignment.Center)
                ch = Me.lvScore.Columns.Add(headers(1), 50, HorizontalAlignment.Center)
                ch = Me.lvScore.Columns.Add("QSO's", 65, HorizontalAlignment.Center)
                ch = Me.lvScore.Columns.Add("Pts/Bnd", 65, HorizontalAlignment.Center)
            Case 3
                ch = Me.lvScore.Columns.Add(headers(0), 65, HorizontalAlignment.Center)
                ch = Me.lvScore.Columns.Add(headers(1), 50, HorizontalAlignment.Center)
                ch = Me.lvScore.Columns.Add(headers(2), 45, HorizontalAlignment.Center)
                ch = Me.lvScore.Columns.Add("QSO's", 65, HorizontalAlignment.Center)
                ch = Me.lvScore.Columns.Add("Pts/Bnd", 65, HorizontalAlignment.Center)
        End Select
        With lvScore
            .BorderStyle = BorderStyle.FixedSingle
            .View = View.Details
        End With
        Select Case Numofmults
            Case 1
                ' Each BandMults row gives the band at index 0, multipliers at 2 to 4, QSOs at 5
                ' and points at 1. Subitems are added in column order, so the second dimension
                ' must reach index 5.
                For i As Integer = 0 To UBound(BandMults)
                    lvScore.Items.Insert(lvScore.Items.Count, BandMults(i, 0))
                    lvScore.Items(lvScore.Items.Count - 1).SubItems.Add(BandMults(i, 2))
                    lvScore.Items(lvScore.Items.Count - 1).SubItems.Add(BandMults(i, 5))
                    lvScore.Items(lvScore.Items.Count - 1).SubItems.Add(BandMults(i, 1))
                Next i
                Dim scorefields() As String
                ' ScoreSummary must split on "--" into at least six fields. For
                ' "A--B--C--D--E--F", the label shows A and the Totals row gets C, F and B. The
                ' two- and three-multiplier cases also add D and E in order.
                scorefields = Split(ScoreSummary, "--")
                lblTotalScore.Text = scorefields(0)
                ' An empty row separates the band rows from Totals.
                lvScore.Items.Insert(lvScore.Items.Count, "")
                lvScore.Items.Insert(lvScore.Items.Count, "Totals")
                lvScore.Items(lvScore.Items.Count - 1).SubItems.Add(Trim(scorefields(2)))
                lvScore.Items(lvScore.Items.Count - 1).SubItems.Add(Trim(scorefields(5)))
                lvScore.Items(lvScore.Items.Count - 1).SubItems.Add(Trim(scorefields(1)))
            Case 2
                For i As Integer = 0 To UBound(BandMults)
                    lvScore.Items.Insert(lvScore.Items.Count, BandMults(i, 0))
                    lvScore.Items(lvScore.Items.Count - 1).SubItems.Add(BandMults(i, 2))
                    lvScore.Items(lvScore.Items.Count - 1).SubItems.Add(BandMults(i, 3))
                    lvScore.Items(lvScore.Items.Count - 1).SubItems.Add(BandMults(i, 5))
                    lvScore.Items(lvScore.Items.Count - 1).SubItems.Add(BandMults(i, 1))
                Next i
                Dim scorefields() As String
                scorefields = Split(ScoreSummary, "--")
                lblTotalScore.Text = scorefields(0)
                lvScore.Items.Insert(lvScore.Items.Count, "")
                lvScore.Items.Insert(lvScore.Items.Count, "Totals")
                lvScore.Items(lvScore.Items.Count - 1).SubItems.Add(Trim(scorefields(2)))
                lvScore.Items(lvScore.Items.Count - 1).SubItems.Add(Trim(scorefields(3)))
                lvScore.Items(lvScore.Items.Count - 1).SubItems.Add(Trim(scorefields(5)))
                lvScore.Items(lvScore.Items.Count - 1).SubItems.Add(Trim(scorefields(1)))
            Case 3
                For i As Integer = 0 To UBound(BandMults)
                    lvScore.Items.Insert(lvScore.Items.Count, BandMults(i, 0))
                    lvScore.Items(lvScore.Items.Count - 1).SubItems.Add(BandMults(i, 2))
                    lvScore.Items(lvScore.Items.Count - 1).SubItems.Add(BandMults(i, 3))
                    lvScore.Items(lvScore.Items.Count - 1).SubItems.Add(BandMults(i, 4))
                    lvScore.Items(lvScore.Items.Count - 1).SubItems.Add(BandMults(i, 5))
                    lvScore.Items(lvScore.Items.Count - 1).SubItems.Add(BandMults(i, 1))
                Next i
                Dim scorefields() As String
                scorefields = Split(ScoreSummary, "--")
                lblTotalScore.Text = scorefields(0)
                lvScore.Items.Insert(lvScore.Items.Count, "")
                lvScore.Items.Insert(lvScore.Items.Count, "Totals")
                lvScore.Items(lvScore.Items.Count - 1).SubItems.Add(Trim(scorefields(2)))
                lvScore.Items(lvScore.Items.Count - 1).SubItems.Add(Trim(scorefields(3)))
                lvScore.Items(lvScore.Items.Count - 1).SubItems.Add(Trim(scorefields(4)))
                lvScore.Items(lvScore.Items.Count - 1).SubItems.Add(Trim(scorefields(5)))

                lvScore.Items(lvScore.Items.Count - 1).SubItems.Add(Trim(scorefields(1)))
        End Select
        ResizeLV()
    End Sub
    Public Sub ResizeLV()
        Dim t, beight, numbercount, lvheight As Integer
        ' Uses the first row's bounds, so the list needs at least one item. The Totals rows
        ' provide one in each handled case.
        t = lvScore.Items(0).Bounds.Top
        beight = lvScore.Items(0).Bounds.Height
        numbercount = lvScore.Items.Count + 3
        ' The three extra rows give slack below the last item. For example, top 20, row height 17
        ' and 10 items give 20 + 17 × 13 + 54 = 295.
        lvheight = (t + (beight * numbercount)) + 54 'the 54 is from the lablel above the listview
        ' Only the height changes; the saved width is kept.
        ClientSize = New System.Drawing.Size(ClientSize.Width, lvheight)
    End Sub
    Private Sub Score_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Releases the contest object so a reopened form builds a new one.
        CClass = Nothing
        Me.Dispose()
    End Sub
    Public Sub RestoreWindowPosition()
        ' Val turns the stored text into a number; the second argument is used when nothing has
        ' been saved yet.
        Me.Top = Val(GetSettings("ScoreJALNERELTop", 195))
        Me.Left = Val(GetSettings("ScoreJALNERELLeft", 105))
        Me.Height = Val(GetSettings("ScoreJALNERELHeight", 210))
        Me.Width = Val(GetSettings("ScoreJALNERELWidth", 323))
    End Sub
    Public Sub SaveWindowPosition()
        ' Hidden or minimized forms are skipped so their coordinates don't overwrite the last
        ' normal placement.
        If Not Me.Visible Then Exit Sub
        If Me.WindowState = FormWindowState.Minimized Then Exit Sub
        ' Zero or negative top and left values are not saved, so the previous stored position is
        ' kept and used next time.
        If Me.Top > 0 Then SaveSettings("ScoreJALNERELTop", Me.Top)
        If Me.Left > 0 Then SaveSettings("ScoreJALNERELLeft", Me.Left)
        SaveSettings("ScoreJALNERELHeight", Me.Height)
        SaveSettings("ScoreJALNERELWidth", Me.Width)
    End Sub
    Private Sub score_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Runs before FormClosed disposes the form, while its geometry can still be read.
        SaveWindowPosition()
    End Sub
End Class
