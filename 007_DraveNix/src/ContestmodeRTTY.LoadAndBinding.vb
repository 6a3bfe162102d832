' Sets up the contest logging form when it opens and resets its entry boxes between contacts. Load
' calls Initialize, which lays out the exchange boxes for the current ContestName with
' LoadWindows, picks the scoring object into CClass, and binds the TBLcontest table to the grid
' through UpdateDataBiding. It then applies saved settings and opens the companion window that
' matches ContestMode. The form-level bindingSrc and command are shared: UpdateDataBiding replaces
' both, and the navigation handlers and DisplayPosition read bindingSrc. BtnClear_Click resets the
' same boxes and exchange state that Initialize clears.
Imports System.Math
Imports System
Imports System.Data.SQLite
Imports System.Data
Imports System.Drawing.Drawing2D
Imports System.Runtime.InteropServices

Partial Public Class ContestmodeRTTY
    Inherits System.Windows.Forms.Form

    Private Sub ContestmodeRTTY_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Load only forwards to Initialize, which is Public so the whole setup can be run again
        ' without reopening the form.
        Initialize()
    End Sub

    ''' <summary>
    ''' The layout is built first so the boxes are already placed in TLPBoxes before the data
    ''' binding and the clearing loops run.
    ''' </summary>
    Public Sub Initialize()
        LoadWindows()
        Dim TXTb As TextBox
        ' There is no Case Else, so an unlisted ContestName leaves CClass as it already was; the
        ' IsNot Nothing checks below guard the case where it was never set.
        Select Case ContestName
            Case "CQWWRTTY"
                CClass = C1
            Case "CQWPXRTTY"
                CClass = C2
            Case "JARTSWWRTY"
                CClass = c3
            Case "CQWWCW"
                CClass = C4
            Case "DX"
                CClass = c5
        End Select
        If CClass IsNot Nothing Then
            CClass.MODE = ContestMode
        End If

        TimerContQSO.Start()
        ' With no argument this loads the whole TBLcontest table into the grid.
        UpdateDataBiding()

        Timer4.Start()

        ' Bindings are cleared so the entry boxes are free for typing rather than tied to the
        ' grid's current row. Focus is requested only if the control can take it, since it may not
        ' yet be visible during Load.
        For Each c As Control In GroupBox1.Controls
            If TypeOf c Is TextBox Then
                TXTb = DirectCast(c, TextBox)
                TXTb.DataBindings.Clear()
                TXTb.Text = ""
                If TXTb.Name.Equals("txtOPCALL") Then
                    If TXTb.CanFocus Then TXTb.Focus()
                End If
            End If
        Next

        Dim ContestConfig As String = GetSettings("ContestConfig", "")
        Dim ContestBand As String()
        ' The saved config is one string of fields joined by "--". Fields 1 to 9 go to the labels
        ' in order and field 0 is not shown, so "x--20M--RTTY--..." puts "20M" on the band label.
        ' With no saved config, Split yields one element and the labels keep their designer text.
        ContestBand = Split(ContestConfig, "--")
        If UBound(ContestBand) > 0 Then
            sLabelBand.Text = ContestBand(1)
            sLabelMode.Text = ContestBand(2)
            sLabelAssisted.Text = ContestBand(3)
            sLabelOPERATOR.Text = ContestBand(4)
            sLabelTime.Text = ContestBand(5)
            sLabelOVERLAY.Text = ContestBand(6)
            sLabelPower.Text = ContestBand(7)
            sLabelStationCategory.Text = ContestBand(8)
            sLabelTrasitter.Text = ContestBand(9)
        End If

        ' Children of TLPBoxes are not direct children of GroupBox1, so the loop above never
        ' reaches these boxes; they are cleared by name instead.
        TXTnSent.Text = ""
        TXTnRcved.Text = ""
        TXTCQZONE.Text = ""
        TxtStateProv.Text = ""

        RcvdExchange = ""
        LBLContestmode.Text = ContestMode

        ' SentExchange comes from settings here, while the working copy WrkingSentExchange is
        ' emptied by UpdateDataBiding.
        SentExchange = GetSettings("SentExchange", "")
        lblDupe.Visible = False

        RestoreWindowPosition()
        ' The default is "False", so CBool can parse it when the setting has
        ' never been saved.
        Dim disable As String = GetSettings("DisableFrequencyTableLookup", "False")
        DisableFrequencyTableLookup = CBool(disable)
        mnuDisableFrequencyTableLookup.Checked = DisableFrequencyTableLookup

        IsLoaded = True

        ' ContestMode decides which companion window is shown and closes the other one. Any other
        ' mode opens neither window and shows no prompt.
        Select Case ContestMode
            Case "RTTY"
                MainMMV.Show()
                MainMMV.Initialize()
                ComPortCWw.Close()
                MsgBox("Verify that you have selected the correct RTTY mode .", vbInformation, "Delete Data.")
            Case "CW"
                ComPortCWw.Show()
                MainMMV.Close()
                MsgBox("Verify that you have selected the correct CW mode .", vbInformation, "Delete Data.")

        End Select

        MyCall = GetSettings("ContestMyStationCallsign", "")

        If CClass IsNot Nothing Then
            ' Points and multipliers are recomputed last, after the log table, mode and callsign
            ' have all been loaded.
            CClass.CalculatePoints_Multipliers()
        End If

    End Sub

    ''' <summary>
    ''' Every exchange label and box is first made visible. Each contest case then moves only the
    ''' pairs it needs into TLPBoxes, with the label in row 0 and the box in row 1, and hides the
    ''' rest. The panel sits one pixel above Label7 and 10 pixels to the right of TXTRSTRCVD.
    ''' </summary>
    Private Sub LoadWindows()
        TXTCQZONE.Visible = True
        lblCQZone.Visible = True

        TxtStateProv.Visible = True
        lblStProv.Visible = True

        TXTnRcved.Visible = True
        lblNrcvd.Visible = True

        TXTnSent.Visible = True
        lblNsent.Visible = True

        ' The zone box is given a fixed width before the panel widths are computed from it. For
        ' CQWWCW this gives a panel 50 + 2 = 52 pixels wide.
        TXTCQZONE.Width = 50

        txtMiscExch.Visible = True
        lblMiscExch.Visible = True

        Select Case ContestName
            Case "CQWWCW"
                ' Controls.Clear empties the panel before the pairs for this contest are added, so
                ' a rerun does not keep boxes from a previous layout.
                TLPBoxes.Controls.Clear()
                TLPBoxes.ColumnCount = 1
                TLPBoxes.RowCount = 2
                TLPBoxes.ColumnStyles.Add(New ColumnStyle(SizeType.AutoSize))
                TLPBoxes.ColumnStyles.Add(New ColumnStyle(SizeType.AutoSize))
                TLPBoxes.RowStyles.Add(New RowStyle(SizeType.Percent, 30))
                TLPBoxes.RowStyles.Add(New RowStyle(SizeType.Percent, 30))
                TLPBoxes.Controls.Add(lblCQZone, 0, 0)
                TLPBoxes.Controls.Add(TXTCQZONE, 0, 1)
                TLPBoxes.Top = Label7.Top - 1
                TLPBoxes.Visible = True
                TLPBoxes.Left = TXTRSTRCVD.Left + TXTRSTRCVD.Width + 10
                TLPBoxes.Width = TXTCQZONE.Width + 2
                TXTnRcved.Visible = False
                lblNrcvd.Visible = False

                TXTnSent.Visible = False
                lblNsent.Visible = False
                lblMiscExch.Visible = False
                txtMiscExch.Visible = False
                TxtStateProv.Visible = False
                lblStProv.Visible = False

                textID.Visible = True
            Case "CQWWRTTY"
                TLPBoxes.Controls.Clear()
                TLPBoxes.ColumnCount = 2
                TLPBoxes.RowCount = 2
                TLPBoxes.ColumnStyles.Add(New ColumnStyle(SizeType.AutoSize))
                TLPBoxes.ColumnStyles.Add(New ColumnStyle(SizeType.AutoSize))
                TLPBoxes.RowStyles.Add(New RowStyle(SizeType.Percent, 30))
                TLPBoxes.RowStyles.Add(New RowStyle(SizeType.Percent, 30))
                TLPBoxes.Controls.Add(lblCQZone, 0, 0)
                TLPBoxes.Controls.Add(TXTCQZONE, 0, 1)
                TLPBoxes.Controls.Add(lblStProv, 1, 0)
                TLPBoxes.Controls.Add(TxtStateProv, 1, 1)
                TLPBoxes.Top = Label7.Top - 1
                TLPBoxes.Visible = True
                TLPBoxes.Left = TXTRSTRCVD.Left + TXTRSTRCVD.Width + 10
                ' The zone and state/province pairs sit side by side, so the panel is as wide as
                ' both boxes plus 2 pixels.
                TLPBoxes.Width = TXTCQZONE.Width + TxtStateProv.Width + 2
                TXTnRcved.Visible = False
                lblNrcvd.Visible = False

                TXTnSent.Visible = False
                lblNsent.Visible = False
                lblMiscExch.Visible = False
                txtMiscExch.Visible = False
                textID.Visible = True

            Case "CQWPXRTTY"
                TLPBoxes.Controls.Clear()
                TLPBoxes.ColumnCount = 2
                TLPBoxes.RowCount = 2
                TLPBoxes.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 100))
                TLPBoxes.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 100))
                TLPBoxes.RowStyles.Add(New RowStyle(SizeType.Percent, 30))
                TLPBoxes.RowStyles.Add(New RowStyle(SizeType.Percent, 30))
                TLPBoxes.Controls.Add(lblNsent, 0, 0)
                TLPBoxes.Controls.Add(TXTnSent, 0, 1)
                TLPBoxes.Controls.Add(lblNrcvd, 1, 0)
                TLPBoxes.Controls.Add(TXTnRcved, 1, 1)
                TLPBoxes.Top = Label7.Top - 1
                TLPBoxes.Width = TXTnSent.Width + TXTnRcved.Width + 2
                TLPBoxes.Visible = True
                TLPBoxes.Left = TXTRSTRCVD.Left + TXTRSTRCVD.Width + 10
                TXTCQZONE.Visible = False
                lblCQZone.Visible = False
                TxtStateProv.Visible = False
                lblStProv.Visible = False
                lblMiscExch.Visible = False
                txtMiscExch.Visible = False
                textID.Visible = True
            Case "JARTSWWRTY"
                TLPBoxes.Controls.Clear()
                TLPBoxes.ColumnCount = 1
                TLPBoxes.RowCount = 2
                TLPBoxes.ColumnStyles.Add(New ColumnStyle(SizeType.AutoSize))
                TLPBoxes.RowStyles.Add(New RowStyle(SizeType.Percent, 30))
                TLPBoxes.RowStyles.Add(New RowStyle(SizeType.Percent, 30))
                TLPBoxes.Controls.Add(lblMiscExch, 0, 0)
                TLPBoxes.Controls.Add(txtMiscExch, 0, 1)
                TLPBoxes.Top = Label7.Top - 1
                TLPBoxes.Width = txtMiscExch.Width + 2
                TLPBoxes.Visible = True
                TLPBoxes.Left = TXTRSTRCVD.Left + TXTRSTRCVD.Width + 10
                ' This contest reuses the miscellaneous exchange pair, relabelled "Age", as its
                ' only exchange box.
                lblMiscExch.Text = "Age"
                TXTnRcved.Visible = False
                lblNrcvd.Visible = False

                TXTnSent.Visible = False
                lblNsent.Visible = False
                TXTCQZONE.Visible = False
                lblCQZone.Visible = False
                TxtStateProv.Visible = False
                lblStProv.Visible = False
                textID.Visible = True
            Case "DX"
                TLPBoxes.Controls.Clear()
                TLPBoxes.ColumnCount = 4
                TLPBoxes.RowCount = 2
                TLPBoxes.ColumnStyles.Add(New ColumnStyle(SizeType.AutoSize))
                TLPBoxes.ColumnStyles.Add(New ColumnStyle(SizeType.AutoSize))
                TLPBoxes.ColumnStyles.Add(New ColumnStyle(SizeType.AutoSize))
                TLPBoxes.ColumnStyles.Add(New ColumnStyle(SizeType.AutoSize))
                TLPBoxes.RowStyles.Add(New RowStyle(SizeType.Percent, 30))
                TLPBoxes.RowStyles.Add(New RowStyle(SizeType.Percent, 30))
                TLPBoxes.RowStyles.Add(New RowStyle(SizeType.Percent, 30))
                TLPBoxes.RowStyles.Add(New RowStyle(SizeType.Percent, 30))
                TLPBoxes.Controls.Add(lblNsent, 0, 0)
                TLPBoxes.Controls.Add(TXTnSent, 0, 1)
                TLPBoxes.Controls.Add(lblNrcvd, 1, 0)
                TLPBoxes.Controls.Add(TXTnRcved, 1, 1)
                TLPBoxes.Controls.Add(lblCQZone, 2, 0)
                TLPBoxes.Controls.Add(TXTCQZONE, 2, 1)
                TLPBoxes.Controls.Add(lblStProv, 3, 0)
                TLPBoxes.Controls.Add(TxtStateProv, 3, 1)
                ' Four columns hold sent serial, received serial, zone and state/province. Width
                ' is four times the sent-serial box plus 10, so a 50-pixel box gives 210.
                TLPBoxes.Width = TXTnSent.Width * 4 + 10
                TLPBoxes.Top = Label7.Top - 1
                TLPBoxes.Visible = True
                TLPBoxes.Left = TXTRSTRCVD.Left + TXTRSTRCVD.Width + 10
                lblMiscExch.Visible = False
                txtMiscExch.Visible = False
                textID.Visible = True

            Case Else
                ' Unknown contests get the same four-column layout as the DX case.
                TLPBoxes.Controls.Clear()
                TLPBoxes.ColumnCount = 4
                TLPBoxes.RowCount = 2
                TLPBoxes.ColumnStyles.Add(New ColumnStyle(SizeType.AutoSize))
                TLPBoxes.ColumnStyles.Add(New ColumnStyle(SizeType.AutoSize))
                TLPBoxes.ColumnStyles.Add(New ColumnStyle(SizeType.AutoSize))
                TLPBoxes.ColumnStyles.Add(New ColumnStyle(SizeType.AutoSize))
                TLPBoxes.RowStyles.Add(New RowStyle(SizeType.Percent, 30))
                TLPBoxes.RowStyles.Add(New RowStyle(SizeType.Percent, 30))
                TLPBoxes.RowStyles.Add(New RowStyle(SizeType.Percent, 30))
                TLPBoxes.RowStyles.Add(New RowStyle(SizeType.Percent, 30))
                TLPBoxes.Controls.Add(lblNsent, 0, 0)
                TLPBoxes.Controls.Add(TXTnSent, 0, 1)
                TLPBoxes.Controls.Add(lblNrcvd, 1, 0)
                TLPBoxes.Controls.Add(TXTnRcved, 1, 1)
                TLPBoxes.Controls.Add(lblCQZone, 2, 0)
                TLPBoxes.Controls.Add(TXTCQZONE, 2, 1)
                TLPBoxes.Controls.Add(lblStProv, 3, 0)
                TLPBoxes.Controls.Add(TxtStateProv, 3, 1)
                TLPBoxes.Width = TXTnSent.Width * 4 + 10
                TLPBoxes.Top = Label7.Top - 1
                TLPBoxes.Visible = True
                TLPBoxes.Left = TXTRSTRCVD.Left + TXTRSTRCVD.Width + 10
                lblMiscExch.Visible = False
                txtMiscExch.Visible = False
                textID.Visible = True
        End Select
    End Sub

    ''' <summary>
    ''' With no command, the shared command is reused with a full-table query in ascending ID order.
    ''' A supplied command replaces the shared one, so later calls without an argument overwrite
    ''' that command's text. Each call fills a new DataSet and BindingSource. Any failure is
    ''' reported in a message box instead of being thrown to the caller.
    ''' </summary>
    Private Sub UpdateDataBiding(Optional cmd As SQLiteCommand = Nothing)
        Try
            If cmd Is Nothing Then

                'Query running in the db
                command.CommandText = "SELECT * FROM TBLcontest ORDER BY ID ASC"
            Else
                command = cmd
            End If
            Dim DataAdapter = New SQLiteDataAdapter(command)

            Dim DataSet = New DataSet()
            DataAdapter.Fill(DataSet, "TBLcontest")

            bindingSrc = New BindingSource()
            bindingSrc.DataSource = DataSet.Tables("TBLcontest")

            Dim TXTb As TextBox

            ' Only direct TextBox children of GroupBox1 are blanked here; the boxes inside
            ' TLPBoxes are cleared by name just below.
            For Each c As Control In GroupBox1.Controls
                If TypeOf c Is TextBox Then
                    TXTb = DirectCast(c, TextBox)
                    Debug.Print(TXTb.Name)
                    TXTb.Text = ""
                End If
            Next

            TXTnSent.Text = ""
            TXTnRcved.Text = ""
            TXTCQZONE.Text = ""
            TxtStateProv.Text = ""

            RcvdExchange = ""
            WrkingSentExchange = ""

            DataGridContest.Enabled = True
            DataGridContest.DataSource = bindingSrc
            ' Column 6 is auto-sized, so the table must yield at least seven columns. Otherwise
            ' the call throws and ends up in the error message.
            DataGridContest.AutoResizeColumn(6)
            DataGridContest.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            DataGridContest.Columns(0).Width = 60
            ' Sorting the first column descending reverses the query's ascending order in the grid
            ' view.
            DataGridContest.Sort(DataGridContest.Columns(0), ComponentModel.ListSortDirection.Descending)
            DisplayPosition()
        Catch ex As Exception
            MessageBox.Show("Data Binding Error: " & ex.Message.ToString())
        End Try

    End Sub

    Private Sub DisplayPosition()
        ' The label shows the total row count, not the current position, so it does not change as
        ' the navigation buttons move through the records.
        PositionLabel.Text = bindingSrc.Count & ""
    End Sub

    ''' <summary>
    ''' The navigation handlers have no Handles clause here. Each one moves the current record of
    ''' the shared bindingSrc and then refreshes the label.
    ''' </summary>
    Private Sub BtnMoveFirst_Click(sender As Object, e As EventArgs)
        bindingSrc.MoveFirst()
        DisplayPosition()
    End Sub

    Private Sub BtnMoveLast_Click(sender As Object, e As EventArgs)
        bindingSrc.MoveLast()
        DisplayPosition()
    End Sub

    Private Sub BtnMovePrevius_Click(sender As Object, e As EventArgs)
        bindingSrc.MovePrevious()
        DisplayPosition()
    End Sub

    Private Sub btnMoveNext_Click(sender As Object, e As EventArgs)
        bindingSrc.MoveNext()
        DisplayPosition()
    End Sub

    Private Sub btnRefresh_Click(sender As Object, e As EventArgs)
        ' A refresh always rebuilds the grid with the default full-table query, even if a custom
        ' command was used before.
        UpdateDataBiding(Nothing)
    End Sub


    ''' <summary>
    ''' Clearing also saves the window position, so each cleared contact stores the current layout.
    ''' </summary>
    Private Sub BtnClear_Click(sender As Object, e As EventArgs) Handles btnClear.Click

        SaveWindowPosition()

        For Each c As Control In GroupBox1.Controls
            If TypeOf c Is TextBox Then
                Dim TXTb As TextBox = DirectCast(c, TextBox)

                TXTb.DataBindings.Clear()
                TXTb.Text = ""
                If TXTb.Name.Equals("txtOPCALL") Then
                    If TXTb.CanFocus Then TXTb.Focus()
                End If
            End If
        Next
        TXTnSent.Text = ""
        TXTnRcved.Text = ""
        TXTCQZONE.Text = ""
        TxtStateProv.Text = ""
        txtMiscExch.Text = ""
        RcvdExchange = ""
        ' The call box text turns black again, and the dupe label and DupeStatus are reset so the
        ' next callsign starts unmarked.
        txtOPCALL.ForeColor = Color.Black
        lblDupe.Visible = False
        DupeStatus = False
        txtOPCALL.Focus()
    End Sub

End Class
