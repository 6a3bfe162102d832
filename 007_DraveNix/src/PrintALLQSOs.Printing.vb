Imports ADIF.ADIFDefs

Imports ADIF
Imports Microsoft.VisualBasic.FileIO

Partial Public Class PrintALLQSOs
    Inherits System.Windows.Forms.Form

    Private Sub PrintALLQSOs_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' The label arrays must exist before LoadLabelSheet indexes them, so this order matters.
        CreateArrays() ' create arrays to load data in labels
        LoadLabelSheet()


    End Sub

    Private Sub ButtonPreviwLabel_Click(sender As Object, e As EventArgs) Handles ButtonPreviwLabel.Click

        ' The preview uses the same PrintPage handler, so it shows exactly what will print.
        PrintPreviewDialog1.Document = PrintDocument1
        PrintPreviewDialog1.ShowDialog()

    End Sub

    Private Sub ButtonLabelSetup_Click(sender As Object, e As EventArgs) Handles ButtonLabelSetup.Click

        PageSetupDialog1.Document = PrintDocument1

        ' Set before the dialog opens, so the dialog starts in monochrome.
        PageSetupDialog1.Document.DefaultPageSettings.Color = False

        PageSetupDialog1.ShowDialog()

    End Sub

    Private Sub ButtonPrintLabel_Click(sender As Object, e As EventArgs) Handles ButtonPrintLabel.Click

        Dim result As DialogResult

        ' Resets any copy count left over from earlier settings.
        PrintDocument1.PrinterSettings.Copies = 1
        ' A preview leaves its own preview controller on the document here; printing puts a printer's one back.
        PrintDocument1.PrintController = New System.Drawing.Printing.StandardPrintController()
        PrintDocument1.Print()
        '--- Ask user to change the QSL flags in DB ------

        result = MessageBox.Show("Do you want to mark these QSL labels as printed??",
                                 "Mark as Printed?",
                                 MessageBoxButtons.YesNo,
                                 MessageBoxIcon.Question)
        ' Asked only after Print returns, so entries are marked only once the job has been handed
        ' to the printer.
        If result = DialogResult.Yes Then

            For x = 0 To LabelsPrinted - 1 Step 1
                ' This rewrites the visible date in place, turning "2014/11/20" back into
                ' "20141120" to match the log format.
                LblDayQso(x).Text = Replace(LblDayQso(x).Text, "/", "")
                PrintLabelsNew.SetQSLFlags(LblDayQso(x).Text, LabelDXCall(x).Text, LabelMode(x).Text)

            Next x

        Else
            Exit Sub

        End If
    End Sub

    Private Sub PrintDocument1_PrintPage(sender As Object, e As Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' The whole label sheet is drawn as one image at the page origin, ignoring margins.
        ' HasMorePages is never set, so this is always a single page.
        Dim buffer As Bitmap = New Bitmap(GroupBoxLabel.Width, GroupBoxLabel.Height)
        GroupBoxLabel.DrawWithChildren(buffer, New Rectangle(0, 0, buffer.Width, buffer.Height))
        e.Graphics.DrawImage(buffer, 0, 0)


    End Sub

    Private Sub LoadLabelSheet()
        Dim tstr As String = ""
        Dim DBQso28 As String = "" ' DATE/UTC
        Dim DBQso29 As String = "" ' UTC
        Dim DotPOS As Short = 0

        For x = 0 To PrintLabelQSL.dgvQsostoPrint.RowCount - 1 Step 1
            ' do not allow more that 24 entires
            If x > 23 Then
                ' 24 entried max. in sheet
                MsgBox("Only 24 labels Max!", MsgBoxStyle.OkOnly, "Max Label Entries Reached!")
                ' Checked before the row is filled, as the sheet has slots 0 to 23 only. Leaving
                ' the loop keeps x at 24, so LabelsPrinted is 24 and no panel is hidden.
                Exit For
            End If

            ' Grid columns used: 1 date, 2 call, 3 UTC, 4 frequency, 5 mode, 6 RST, 9 own call.
            tstr = PrintLabelQSL.dgvQsostoPrint.Rows(x).Cells(1).Value ' DATE 
            ' Reformats the stored date for display, e.g. "20141120" becomes "2014/11/20". The
            ' slashes are stripped again before the log is updated.
            DBQso28 = Microsoft.VisualBasic.Left(tstr, 4) & "/" & Mid(tstr, 5, 2) & "/" & Microsoft.VisualBasic.Right(tstr, 2)
            LblDayQso(x).Text = DBQso28 ' "20141120" DATE -------------
            tstr = PrintLabelQSL.dgvQsostoPrint.Rows(x).Cells(2).Value
            LabelDXCall(x).Text = tstr ' CALL ---------------------
            tstr = PrintLabelQSL.dgvQsostoPrint.Rows(x).Cells(3).Value ' UTC time 133400
            ' Keeps only hours and minutes, e.g. "133400" becomes "13:34".
            DBQso29 = Microsoft.VisualBasic.Left(tstr, 2) & ":" & Mid(tstr, 3, 2)
            LblUTC(x).Text = DBQso29 ' "1334" útc -------------
            tstr = PrintLabelQSL.dgvQsostoPrint.Rows(x).Cells(4).Value
            ' Cuts the frequency to one decimal: "7.074" (dot at 2) gives "7.0", "14.074" (dot at
            ' 3) gives "14.0". With no dot, or a dot elsewhere, the label keeps its previous text.
            DotPOS = InStr(tstr, ".")
            If DotPOS = 2 Then
                LabelFREQ(x).Text = Microsoft.VisualBasic.Left(tstr, 3) ' frequency - 20.0 -----------------
            ElseIf DotPOS = 3 Then
                LabelFREQ(x).Text = Microsoft.VisualBasic.Left(tstr, 4)
            End If
            tstr = PrintLabelQSL.dgvQsostoPrint.Rows(x).Cells(5).Value
            LabelMode(x).Text = tstr
            tstr = PrintLabelQSL.dgvQsostoPrint.Rows(x).Cells(6).Value
            LabelRST(x).Text = tstr
            tstr = PrintLabelQSL.dgvQsostoPrint.Rows(x).Cells(9).Value
            LblMyCall(x).Text = tstr ' My CALL  ----------------
            tstr = ConfigurationsOSH.TxtMYOPNAME.Text
            labelMyName(x).Text = tstr

            ' increment row to be processed in DGV translator
        Next x

        ' After a full pass x equals the grid row count, so this is the number of filled labels.
        LabelsPrinted = x
        ' Delete ALL other labels if less than 24 entries
        Dim NumberLabels As Short = x
        If NumberLabels < 24 Then
            ' Fill the rest with EMPTY
            For x = NumberLabels To 23 Step 1
                ' Unused labels keep their "-" placeholder unless cleared here.
                If LblMyCall(x).Text = "-" Then LblMyCall(x).Text = ""
                If LabelDXCall(x).Text = "-" Then LabelDXCall(x).Text = ""
                If LblDayQso(x).Text = "-" Then LblDayQso(x).Text = ""
                If LblUTC(x).Text = "-" Then LblUTC(x).Text = ""
                If LabelFREQ(x).Text = "-" Then LabelFREQ(x).Text = ""
                If LabelMode(x).Text = "-" Then LabelMode(x).Text = ""
                If LabelRST(x).Text = "-" Then LabelRST(x).Text = ""
                If labelMyName(x).Text = "-" Then labelMyName(x).Text = ""
                ' Hidden panels are left out of the bitmap of GroupBoxLabel, so empty labels do
                ' not print.
                Panel(x).Visible = False

            Next
        End If
        'COMPLETE WITH EMPTY LABELS
    End Sub


End Class
