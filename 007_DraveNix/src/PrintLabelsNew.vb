' Lays out a sheet of QSL address labels on screen as a grid of bordered panels, fills them from
' the rows of PrintLabelQSL's dgvQsostoPrint grid, prints that sheet, and can mark the printed
' contacts in the log database. DrawPanels builds the panels and their child labels into the
' arrays below and sets LabelsPrinted. btnPrintLabels then prints BasePanel through
' PrintDocument1_PrintPage and, if the user agrees, passes each filled label's date, call and mode
' to SetQSLFlags. Sizes, margins and the unit choice live in the text boxes and Metrics; they are
' stored through SaveSettings as they change and read back with GetSettings on load. DrawPanels
' must run before printing, since the print handlers read the panels and LabelsPrinted it leaves
' behind.
Imports System.Data
Imports System.Drawing
Imports System.Windows.Forms
Imports Microsoft.VisualBasic
Public Class PrintLabelsNew
    ''' <summary>
    ''' Holds "Inch" or "Milli". DrawPanels uses it to pick 96 pixels per inch or 1/0.2646 pixels
    ''' per millimetre; any other value matches neither Case, and the panel size is not assigned.
    ''' </summary>
    Public Metrics As String = ""
    ''' <summary>
    ''' Number of labels DrawPanels filled from the grid. btnPrintLabels marks only that many.
    ''' </summary>
    Public LabelsPrinted As Short = 0
    ''' <summary>
    ''' Each array holds 76 entries (indices 0 to 75). Rows times labels across must not exceed 76.
    ''' Contacts past the last label drawn are left off the sheet.
    ''' </summary>
    Dim pnLabel(75) As Panel
    ''' <summary>
    ''' Each child label shares its panel's index, so index n across all these arrays describes the
    ''' same contact.
    ''' </summary>
    Dim lblTitle(75) As Label
    Dim lblConfirms(75) As Label
    Dim lblMyCall(75) As Label
    Dim lblCall(75) As Label
    Dim lblDayQso(75) As Label
    Dim lblUTC(75) As Label
    Dim labelFreq(75) As Label
    Dim LabelMode(75) As Label
    Dim labelRST(75) As Label

    Sub DrawPanels()
        Dim xVal As Short = 0
        Dim yVal As Short = 0
        Dim LabelCount As Short = 0
        Dim strValue As String = ""
        Dim strData As String = ""
        Dim strUTC As String = ""
        Dim y, x, i, NumLabels As Short
        Dim RowIndex As Short = 0

        ' Total slots on the sheet, used at the end to hide the panels past the last filled one.
        NumLabels = (Val(txtLabelRows.Text) * Val(txtLabelsAcross.Text))
        ' Clear the panels so we do not overlap them
        BasePanel.Controls.Clear()
        ' Draws the Panels
        For yVal = 0 To Val(txtLabelRows.Text - 1)
            For xVal = 0 To Val(txtLabelsAcross.Text - 1)
                pnLabel(LabelCount) = New Panel
                Select Case Metrics
                    ' 96 pixels per inch: a 2.625 in width gives 252 px.
                    Case "Inch" : pnLabel(LabelCount).Size = New Size(Val(txtLabelWidth.Text) * 96, Val(txtLabelHeight.Text) * 96)
                    ' 0.2646 mm per pixel at 96 dpi: 66.7 mm / 0.2646 is about 252.08, converted
                    ' to 252 px.
                    Case "Milli" : pnLabel(LabelCount).Size = New Size(Val(txtLabelWidth.Text) / 0.2646, Val(txtLabelHeight.Text) / 0.2646)
                End Select
                pnLabel(LabelCount).BackColor = Color.White
                pnLabel(LabelCount).BorderStyle = BorderStyle.FixedSingle
                If yVal = 0 Then
                    ' The first row sits below the top margin, converted by the same factor, plus
                    ' 1 pixel: 0.5 in gives 1 + 48 = 49.
                    pnLabel(LabelCount).Top = 1 + Val(txtTopMargin.Text) * If(Metrics = "Inch", 96, 1 / 0.2646)
                Else
                    ' Later rows are stacked under the first with no gap: when yVal is 2, top =
                    ' first top + 2 × height.
                    pnLabel(LabelCount).Top = pnLabel(0).Top + pnLabel(LabelCount).Height * yVal
                End If
                If xVal = 0 Then
                    pnLabel(LabelCount).Left = 1 + Val(txtLeftMargin.Text) * If(Metrics = "Inch", 96, 1 / 0.2646)
                Else
                    ' LabelCount - 1 is the panel just placed to the left in the same row. Left is
                    ' an Integer, so the added 0.5 rounds half to even: 253.5 gives 254 and 254.5
                    ' gives 254.
                    pnLabel(LabelCount).Left = (pnLabel(LabelCount - 1).Left + pnLabel(LabelCount).Width) + 0.5
                End If

                ' The child labels use fixed pixel offsets inside the panel, whatever Metrics or
                ' label size is set.
                lblTitle(LabelCount) = New Label
                lblTitle(LabelCount).Text = "To Radio"
                lblTitle(LabelCount).Top = 6
                lblTitle(LabelCount).Left = 12
                lblTitle(LabelCount).AutoSize = True
                lblTitle(LabelCount).Font = New Font(lblTitle(LabelCount).Font, FontStyle.Bold)
                pnLabel(LabelCount).Controls.Add(lblTitle(LabelCount))

                lblConfirms(LabelCount) = New Label
                lblConfirms(LabelCount).Text = "This Confirms our 2 way QSO(s)"
                lblConfirms(LabelCount).Top = 33
                lblConfirms(LabelCount).Left = 65
                lblConfirms(LabelCount).AutoSize = True
                lblConfirms(LabelCount).Font = New Font(lblConfirms(LabelCount).Font, FontStyle.Bold)
                pnLabel(LabelCount).Controls.Add(lblConfirms(LabelCount))

                ' These blank placeholders are filled by the grid loop after all panels exist.
                lblMyCall(LabelCount) = New Label
                lblMyCall(LabelCount).Text = ""
                lblMyCall(LabelCount).Top = 33
                lblMyCall(LabelCount).Left = 9
                lblMyCall(LabelCount).AutoSize = True
                lblMyCall(LabelCount).Font = New Font(lblMyCall(LabelCount).Font, FontStyle.Bold)
                pnLabel(LabelCount).Controls.Add(lblMyCall(LabelCount))

                lblCall(LabelCount) = New Label
                lblCall(LabelCount).Text = ""
                lblCall(LabelCount).Top = 6
                lblCall(LabelCount).Left = 89
                lblCall(LabelCount).AutoSize = True
                lblCall(LabelCount).Font = New Font(lblCall(LabelCount).Font, FontStyle.Bold)
                pnLabel(LabelCount).Controls.Add(lblCall(LabelCount))

                lblDayQso(LabelCount) = New Label
                lblDayQso(LabelCount).Text = ""
                lblDayQso(LabelCount).Top = 58
                lblDayQso(LabelCount).Left = 8
                lblDayQso(LabelCount).AutoSize = True
                lblDayQso(LabelCount).Font = New Font(lblDayQso(LabelCount).Font, FontStyle.Bold)
                pnLabel(LabelCount).Controls.Add(lblDayQso(LabelCount))

                lblUTC(LabelCount) = New Label
                lblUTC(LabelCount).Text = ""
                lblUTC(LabelCount).Top = 58
                lblUTC(LabelCount).Left = 82
                lblUTC(LabelCount).AutoSize = True
                lblUTC(LabelCount).Font = New Font(lblUTC(LabelCount).Font, FontStyle.Bold)
                pnLabel(LabelCount).Controls.Add(lblUTC(LabelCount))

                labelFreq(LabelCount) = New Label
                labelFreq(LabelCount).Text = ""
                labelFreq(LabelCount).Top = 58
                labelFreq(LabelCount).Left = 125
                labelFreq(LabelCount).AutoSize = True
                labelFreq(LabelCount).Font = New Font(labelFreq(LabelCount).Font, FontStyle.Bold)
                pnLabel(LabelCount).Controls.Add(labelFreq(LabelCount))

                LabelMode(LabelCount) = New Label
                LabelMode(LabelCount).Text = ""
                LabelMode(LabelCount).Top = 58
                LabelMode(LabelCount).Left = 165
                LabelMode(LabelCount).AutoSize = True
                LabelMode(LabelCount).Font = New Font(LabelMode(LabelCount).Font, FontStyle.Bold)
                pnLabel(LabelCount).Controls.Add(LabelMode(LabelCount))

                labelRST(LabelCount) = New Label
                labelRST(LabelCount).Text = ""
                labelRST(LabelCount).Top = 58
                labelRST(LabelCount).Left = 200
                labelRST(LabelCount).AutoSize = True
                labelRST(LabelCount).Font = New Font(labelRST(LabelCount).Font, FontStyle.Bold)
                pnLabel(LabelCount).Controls.Add(labelRST(LabelCount))


                BasePanel.Controls.Add(pnLabel(LabelCount))
                ' This is recomputed on every pass from the first panel and the counts, so it
                ' gives the same value each time. It frames the whole grid for printing, and the
                ' form widens to fit it beside GroupBox1.
                BasePanel.Width = pnLabel(0).Left + pnLabel(0).Width * Val(txtLabelsAcross.Text) + 7
                BasePanel.Height = pnLabel(0).Top + (pnLabel(0).Height * Val(txtLabelRows.Text)) + 2
                Me.Width = BasePanel.Width + GroupBox1.Width + 30
                LabelCount = LabelCount + 1
                If xVal > Val(txtLabelsAcross.Text) - 1 Then Exit For
            Next
        Next
        Debug.Print(BasePanel.Width & "     " & BasePanel.Height)

        '-----------------------------------------------------------------
        For RowIndex = 0 To Math.Min(PrintLabelQSL.dgvQsostoPrint.RowCount, LabelCount) - 1
            ' Grid rows map onto labels in order, left to right and then down, and Math.Min stops
            ' at whichever runs out first. Column 1 holds the date as yyyyMMdd.
            strUTC = CType(PrintLabelQSL.dgvQsostoPrint.Rows(RowIndex).Cells(1).Value, String)
            ' "12345678" becomes "1234/56/78".
            strValue = Strings.Left(strUTC, 4) & "/" & Mid(strUTC, 5, 2) & "/" & Strings.Right(strUTC, 2)
            lblDayQso(RowIndex).Text = strValue

            strValue = CType(PrintLabelQSL.dgvQsostoPrint.Rows(RowIndex).Cells(2).Value, String)
            lblCall(RowIndex).Text = strValue

            strValue = CType(PrintLabelQSL.dgvQsostoPrint.Rows(RowIndex).Cells(3).Value, String)
            ' "1432" becomes "14:32"; any characters past the fourth are dropped.
            strValue = Strings.Left(strValue, 2) & ":" & Mid(strValue, 3, 2)
            lblUTC(RowIndex).Text = strValue

            strData = CType(PrintLabelQSL.dgvQsostoPrint.Rows(RowIndex).Cells(4).Value, String)
            ' InStr is 1-based and returns 0 when there is no dot. "7.074" (dot at 2) shows "7.0"
            ' and "14.074" (dot at 3) shows "14.0". Any other position, such as in "144.200",
            ' leaves the label blank.
            i = InStr(strData, ".")
            If i = 2 Then
                labelFreq(RowIndex).Text = Strings.Left(strData, 3)
            ElseIf i = 3 Then
                labelFreq(RowIndex).Text = Strings.Left(strData, 4)
            End If
            strData = CType(PrintLabelQSL.dgvQsostoPrint.Rows(RowIndex).Cells(5).Value, String)
            LabelMode(RowIndex).Text = strData

            strData = CType(PrintLabelQSL.dgvQsostoPrint.Rows(RowIndex).Cells(6).Value, String)
            labelRST(RowIndex).Text = strData

            ' Columns 7 and 8 are not placed on the label.
            strData = CType(PrintLabelQSL.dgvQsostoPrint.Rows(RowIndex).Cells(9).Value, String)
            lblMyCall(RowIndex).Text = strData

        Next
        ' When the loop ends, the loop variable equals the grid's row count or the number of labels,
        ' whichever is smaller, so this is the number of filled labels. It is 0 when the grid is empty.
        LabelsPrinted = RowIndex


        ' Panels past the filled ones are hidden so that empty labels do not show. With an empty
        ' grid, RowIndex is 0 and every panel is hidden.
        For y = RowIndex To NumLabels - 1
            pnLabel(y).Visible = False
        Next
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Rebuilds the whole sheet from the current boxes and grid. Earlier panels are dropped by
        ' the Controls.Clear in DrawPanels.
        Call DrawPanels()
    End Sub

    Private Sub RbInch_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RbInch.CheckedChanged
        ' Only changes units for the next DrawPanels; panels already drawn keep their size.
        Metrics = "Inch"
        Label3.Text = "Label Width (in) :"
        Label4.Text = "Label Height (in) :"
        Label5.Text = "Top Margin (in) :"
        Label6.Text = "Left Margin (in) :"
        Call SaveSettings("Metrics", "Inch")
    End Sub

    Private Sub RbMilli_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RbMilli.CheckedChanged
        Metrics = "Milli"
        Label3.Text = "Label Width(mm) :"
        Label4.Text = "Label Height (mm) :"
        Label5.Text = "Top Margin (mm) :"
        Label6.Text = "Left Margin (mm) :"
        Call SaveSettings("Metrics", "Milli")
    End Sub

    Private Sub txtLabelsAcross_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLabelsAcross.TextChanged
        ' This is saved on every keystroke, so the stored value follows the box, including partial
        ' or non-numeric text.
        Call SaveSettings("LabelsAcross", txtLabelsAcross.Text)

    End Sub

    Private Sub txtLabelRows_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLabelRows.TextChanged
        Call SaveSettings("LabelRows", txtLabelRows.Text)
    End Sub

    Private Sub txtLabelWidth_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLabelWidth.TextChanged
        Call SaveSettings("LabelWidth", txtLabelWidth.Text)
    End Sub

    Private Sub txtLabelHeight_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLabelHeight.TextChanged
        Call SaveSettings("LabelHeight", txtLabelHeight.Text)
    End Sub

    Private Sub txtLeftMargin_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLeftMargin.TextChanged
        Call SaveSettings("LeftMargin", txtLeftMargin.Text)
    End Sub

    Private Sub txtTopMargin_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTopMargin.TextChanged
        Call SaveSettings("TopMargin", txtTopMargin.Text)
    End Sub

    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Defaults to millimetres when nothing is stored. Checking a radio button here fires its
        ' CheckedChanged handler, which saves Metrics again.
        Metrics = GetSettings("Metrics", "Milli")
        Select Case Metrics
            Case "Inch" : RbInch.Checked = True
            Case "Milli" : RbMilli.Checked = True
        End Select
        ' Each assignment fires the matching TextChanged handler, which writes the same value
        ' back.
        txtLabelsAcross.Text = GetSettings("LabelsAcross", 0)
        txtLabelRows.Text = GetSettings("LabelRows", 0)
        txtLabelWidth.Text = GetSettings("LabelWidth", 0)
        txtLabelHeight.Text = GetSettings("LabelHeight", 0)
        txtLeftMargin.Text = GetSettings("LeftMargin", 0)
        txtTopMargin.Text = GetSettings("TopMargin", 0)

    End Sub

    Private Sub btnPrintLabels_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintLabels.Click
        PrintDocument1.PrinterSettings.Copies = 1
        ' The prompt appears after Print returns. Marking is a separate choice the user makes.
        ' A preview leaves its own preview controller on the document here; printing puts a printer's one back.
        PrintDocument1.PrintController = New System.Drawing.Printing.StandardPrintController()
        ' PrintPage runs once, since the handler never sets HasMorePages.
        PrintDocument1.Print()
        Dim result As DialogResult = MessageBox.Show("Do you want to mark these QSL labels as printed??", "Mark as Printed?", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If result = DialogResult.Yes Then
            ' Only the first LabelsPrinted labels hold grid data.
            For i As Integer = 0 To LabelsPrinted - 1
                ' Strips the slashes DrawPanels added to get yyyyMMdd back. This also changes the
                ' on-screen label, so the sheet shows the date without slashes until DrawPanels
                ' runs again.
                lblDayQso(i).Text = Replace(lblDayQso(i).Text, "/", "")
                Call SetQSLFlags(lblDayQso(i).Text, lblCall(i).Text, LabelMode(i).Text)
            Next
        Else
            'DO NOTHING
        End If

    End Sub

    Private Sub btnPrintPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintPreview.Click
        ' The preview goes through the same PrintPage handler, so it shows the same BasePanel
        ' image that prints.
        PrintPreviewDialog1.Document = PrintDocument1
        PrintPreviewDialog1.ShowDialog()
    End Sub


    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' The bitmap has BasePanel's pixel size, so the margin offsets inside the panel carry into
        ' the image.
        Dim bm As New Bitmap(BasePanel.Width, BasePanel.Height)
        BasePanel.DrawWithChildren(bm, New Rectangle(0, 0, bm.Width, bm.Height))
        ' The image is drawn at the page graphics origin. Drawing an image at a point scales it by
        ' its resolution, so at 96 dpi, 96 pixels print as one inch, matching the 96 and 0.2646
        ' factors in DrawPanels.
        e.Graphics.DrawImage(bm, 0, 0)
    End Sub

    Sub SetQSLFlags(ByVal DateStr As String, ByVal Callsign As String, ByVal ModeStr As String)
        Dim SqlClause As String = ""
        Dim Rows As Integer
        Try
            ' Repeats the slash strip, so callers may pass either date form.
            DateStr = Replace(DateStr, "/", "")

            ' A label with any of the three values blank is skipped without touching the database.
            If Callsign = "" Or ModeStr = "" Or DateStr = "" Then Exit Sub
            If connection.State = ConnectionState.Closed Then connection.Open()
            ' dbCommand is set to "UPDATE" here and reset to "" only after the update completes;
            ' an exception skips the reset.
            dbCommand = "UPDATE"
            SqlClause = "UPDATE TBLNewLog SET"
            ' Makes sure no parameters are hanging off 
            command.Parameters.Clear()

            'Start setting parameters
            SqlClause &= " QSLCSend = @QSLCSend"
            ' Parameters are added in the same order their placeholders appear in SqlClause, which
            ' keeps them matched if the provider binds by position.
            command.Parameters.AddWithValue("@QSLCSend", "N")

            SqlClause &= ", QSLCSent = @QSLCSent"
            command.Parameters.AddWithValue("@QSLCSent", "Y")

            SqlClause &= ", QSLCSentDate = @QSLCSentDate"
            ' The sent date is today's GMTNow, in the same yyyyMMdd form as QSO_DATE.
            command.Parameters.AddWithValue("@QSLCSentDate", Format(GMTNow(), "yyyyMMdd"))

            ' Every log row with this call, mode and date is updated, so several contacts on one
            ' day are all marked by one label.
            SqlClause &= " WHERE OPCALL = @OPCALL and MODE = @MODE And QSO_DATE = @QSO_DATE"
            command.Parameters.AddWithValue("@OPCALL", Trim(Callsign))
            command.Parameters.AddWithValue("@MODE", Trim(ModeStr))
            command.Parameters.AddWithValue("@QSO_DATE", Trim(DateStr))
            command.CommandText = SqlClause
            Rows = command.ExecuteNonQuery()
            ' ExecuteNonQuery returns the affected row count, so zero matching rows also reaches
            ' the Good branch.
            If Rows = -1 Then
                Debug.Print("Failed")
            Else
                Debug.Print("Good")
            End If
            Application.DoEvents()

            dbCommand = ""

        Catch ex As Exception
            ' Errors are logged, not rethrown, so the caller's loop goes on to the next label.
            DebugLog(ex.Message, vbCrLf & ex.StackTrace)
        End Try

    End Sub

    Private Sub btnPrintSetup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintSetup.Click
        PageSetupDialog1.Document = PrintDocument1
        ' Set before ShowDialog, so the dialog opens with colour printing off.
        PageSetupDialog1.Document.DefaultPageSettings.Color = False
        PageSetupDialog1.ShowDialog()

    End Sub

End Class
