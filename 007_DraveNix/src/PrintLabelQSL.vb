' Lets the operator print the current or chosen QSOs as a sticker, a QSL card and a plain note. It
' also saves the card picture. Each printed piece has its own page setup, preview and print
' handlers on one of three PrintDocuments. The grid is filled from TBLNewLog with rows for MyCall
' whose QSLCSend is 'Y'. Selecting rows copies their fields into label controls inside
' GroupBoxLABEL and GroupBoxQSL. The PrintPage handlers photograph those group boxes. While the
' form is open, TimerQSL keeps the labels in step with the open QSO on LoggerOSH. The Loading flag
' has to be raised around every grid rebuild so that SelectionChanged stays quiet.
Imports System.Data.SQLite
Public Class PrintLabelQSL
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPageSetup.Click
        ' The note document gets a page setup of its own, kept apart from the sticker and card
        ' documents. Colour is switched off before the dialog opens, so the user starts from a
        ' monochrome page.
        PageSetupDialog1.Document = PrintDocument1
        PageSetupDialog1.Document.DefaultPageSettings.Color = False
        PageSetupDialog1.ShowDialog()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrintLabel.Click
        ' Printing goes straight to the printer with no dialog, so the document's current printer
        ' and page settings are what get used.
        PrintDocument1.PrinterSettings.Copies = 1
        ' A preview leaves its own preview controller on the document here; printing puts a printer's one back.
        PrintDocument1.PrintController = New System.Drawing.Printing.StandardPrintController()
        PrintDocument1.Print()
    End Sub
    Private Sub PrintDocument1_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' Prints the logger's note text in its own font, 100 units in from the top-left of the
        ' page's graphics origin. Only one page is produced because HasMorePages is never set.
        e.Graphics.DrawString(LoggerOSH.TxtNote.Text, LoggerOSH.TxtNote.Font, Brushes.Blue, 100, 100)
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPreviw.Click
        PrintPreviewDialog1.Document = PrintDocument1
        PrintPreviewDialog1.ShowDialog()
        ' The preview window is modal, so this copy runs after it closes. It fires TextChanged
        ' only if the note has changed since the last copy.
        TxtPreviwPrint.Text = LoggerOSH.TxtNote.Text
    End Sub

    Private Sub TxtPreviwPrint_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtPreviwPrint.TextChanged
        ' A TextBox raises TextChanged only when its text really changes. The timer writes the
        ' same note every tick, so these copies run again only after the logger's note changes.
        ' Edits to the other logger fields alone do not reach the labels until then.
        TxtPreviwPrint.Text = LoggerOSH.TxtNote.Text
        LblCALL.Text = LoggerOSH.TxtOPCALL.Text

        LblMyCall.Text = LoggerOSH.TxtMyCalsign.Text
        LblDayQso0.Text = LoggerOSH.TxtQSO_DATE.Text
        LblUTC0.Text = LoggerOSH.TxtTimeON.Text
        LabelFREQ0.Text = LoggerOSH.TxtFreqID.Text
        LabelMode0.Text = LoggerOSH.TxtMODE.Text
        LabelRST0.Text = LoggerOSH.TxtRSTSENT.Text
        ' The sticker labels ending in 0 are copied into the card labels, so both layouts show the
        ' same single QSO.
        Label6.Text = LblDayQso0.Text
        Label7.Text = LblUTC0.Text
        Label8.Text = LabelFREQ0.Text
        Label9.Text = LabelMode0.Text
        Label10.Text = LabelRST0.Text
        Label17.Text = LblCALL.Text
        LabelmycallQSL.Text = LblMyCall.Text

    End Sub

    Private Sub PrintLabelQSL_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' This runs before SetupLabelLabels. TextChanged can fire here, but it only touches named
        ' controls, not the label arrays.
        TxtPreviwPrint.Text = LoggerOSH.TxtNote.Text
        TimerQSL.Start()

        ' Loading stays raised while the grid is cleared and refilled, so the SelectionChanged
        ' events fired by that work are ignored. SetupDataGrid must come before StartFindRecords,
        ' which writes into the columns and rows it creates.
        Loading = True
        Me.Refresh()
        SetupLabelLabels()
        SetupDataGrid()
        StartFindRecords()
        Loading = False

        ' The card call label's designer position is kept in TxtX and TxtY.
        ' PrintDocument3_PrintPage reads them back with CInt, so a non-numeric entry there makes
        ' card printing throw.
        TxtX.Text = LabelmycallQSL.Location.X
        TxtY.Text = LabelmycallQSL.Location.Y

        Me.Refresh()

        ' The other forms are opened without waiting, next to this one.
        CreateQSL.Show()
        Emailmain.Show()
        QRZ.Show()

    End Sub

    ' While the window is open the note follows the logger's note; its TextChanged then copies the
    ' logger's current QSO into the sticker and the card.
    Private Sub TimerQSL_Tick(sender As Object, e As EventArgs) Handles TimerQSL.Tick
        ' The timer ticks for the whole life of the form, because it is started in Load and never
        ' stopped here.
        TxtPreviwPrint.Text = LoggerOSH.TxtNote.Text
    End Sub

    Private Sub ButtonLabelSetup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLabelSetup.Click
        PageSetupDialog2.Document = PrintDocument2
        ' The sticker document is set to monochrome, unlike the card document, which is set to
        ' colour.
        PageSetupDialog2.Document.DefaultPageSettings.Color = False
        PageSetupDialog2.ShowDialog()
    End Sub

    Private Sub ButtonPrintLabel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPrintLabel.Click
        PrintDocument2.PrinterSettings.Copies = 1
        ' A preview leaves its own preview controller on the document here; printing puts a printer's one back.
        PrintDocument2.PrintController = New System.Drawing.Printing.StandardPrintController()
        PrintDocument2.Print()
    End Sub
    Private Sub PrintDocument2_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument2.PrintPage
        ' The sticker is printed as a picture. A bitmap the size of GroupBoxLABEL receives the box
        ' and its child labels, and that image is drawn at 0,0. Page margins do not move it, and
        ' anything larger than the printable area is cut off.
        Dim MyImage As New System.Drawing.Bitmap(GroupBoxLABEL.Width, GroupBoxLABEL.Height)
        GroupBoxLABEL.DrawWithChildren(MyImage, New Rectangle(0, 0, MyImage.Width, MyImage.Height))
        e.Graphics.DrawImage(MyImage, 0, 0)
    End Sub

    Private Sub ButtonPreviwLabel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPreviwLabel.Click
        PrintPreviewDialog2.Document = PrintDocument2
        PrintPreviewDialog2.ShowDialog()

    End Sub

    Private Sub ButtonPictureBox_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonPictureBox.Click

        Dim openPictureResult As DialogResult

        openPictureResult = OpenFileDialog1.ShowDialog()

        If (openPictureResult <> System.Windows.Forms.DialogResult.Cancel) Then

            ' Image.FromFile keeps the file open while the image is in use. An unreadable or
            ' non-image file throws here, and this handler has no Catch for it.
            PictureBox1.Image = Image.FromFile(OpenFileDialog1.FileName)

        End If
    End Sub

    Private Sub ButtonQSL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonQSL.Click
        PageSetupDialog3.Document = PrintDocument3
        ' The card document prints in colour, unlike the monochrome sticker document.
        PageSetupDialog3.Document.DefaultPageSettings.Color = True
        PageSetupDialog3.ShowDialog()
    End Sub

    Private Sub ButtonPrintQSL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPrintQSL.Click
        PrintDocument3.PrinterSettings.Copies = 1
        ' A preview leaves its own preview controller on the document here; printing puts a printer's one back.
        PrintDocument3.PrintController = New System.Drawing.Printing.StandardPrintController()
        PrintDocument3.Print()
    End Sub
    Private Sub PrintDocument3_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument3.PrintPage

        ' The card is built like the sticker: GroupBoxQSL with its children goes into a bitmap of
        ' the box's size, which is then drawn at the page origin.
        Dim MyImage As New System.Drawing.Bitmap(GroupBoxQSL.Width, GroupBoxQSL.Height)

        GroupBoxQSL.DrawWithChildren(MyImage, New Rectangle(0, 0, MyImage.Width, MyImage.Height))

        e.Graphics.DrawImage(MyImage, 0, 0)

        ' The call label is then drawn into the same bitmap at the offset held in TxtX and TxtY,
        ' and the bitmap is drawn a second time at 0,0. For example, with X=40 and Y=30, the
        ' label's picture starts 40 pixels right and 30 down inside the card image.
        LabelmycallQSL.DrawToBitmap(MyImage, New Rectangle(CInt(Me.TxtX.Text), CInt(Me.TxtY.Text), MyImage.Width, MyImage.Height))
        e.Graphics.DrawImage(MyImage, 0, 0)

    End Sub
    Private Sub ButtonPreviwQSL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPreviwQSL.Click
        PrintPreviewDialog3.Document = PrintDocument3
        PrintPreviewDialog3.ShowDialog()
    End Sub

    Private Sub BtnPicture_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPicture.Click

        ' The dialog is disposed in Finally, so it is released on every path out of the Try,
        ' including the early Exit Sub calls.
        Dim saveFileQSL As New SaveFileDialog

        Const defSourceDBNamePath As String = "C:\ myQslsent \"
        Dim pathSaveQSL As String = System.IO.Path.GetDirectoryName(defSourceDBNamePath)

        Dim caption As String = "Code"
        Dim buttons As MessageBoxButtons =
            MessageBoxButtons.YesNo
        Dim icon As MessageBoxIcon =
            MessageBoxIcon.Information
        Dim response As DialogResult

        Try
            ' The folder is created before the dialog opens, so InitialDirectory points at a
            ' folder that exists.
            If Not System.IO.Directory.Exists(pathSaveQSL) Then System.IO.Directory.CreateDirectory(pathSaveQSL)
            With saveFileQSL
                .Title = "Save Image As"
                .Filter = "jpg, jpeg Image|*.jpg;*.jpeg|PNG Image|*.png|BMP Image|*.bmp"
                .AddExtension = True
                .DefaultExt = "*.jpg"
                .FileName = "QSLSent-.jpg"
                .ValidateNames = True
                .OverwritePrompt = True
                .InitialDirectory = pathSaveQSL
                .RestoreDirectory = True

                If .ShowDialog <> DialogResult.OK Then
                    Exit Sub
                Else
                    ' FilterIndex counts from 1 in the order of the Filter string: 1 saves as
                    ' JPEG, 2 as PNG and 3 as BMP. This choice also decides the encoder when the
                    ' typed name has a different extension. If PictureBox1 has no image, Save
                    ' throws, and the Catch shows the message.
                    If .FilterIndex = 1 Then
                        PictureBox1.Image.Save(saveFileQSL.FileName, System.Drawing.Imaging.ImageFormat.Jpeg)
                    ElseIf .FilterIndex = 2 Then
                        PictureBox1.Image.Save(saveFileQSL.FileName, System.Drawing.Imaging.ImageFormat.Png)
                    ElseIf .FilterIndex = 3 Then
                        PictureBox1.Image.Save(saveFileQSL.FileName, System.Drawing.Imaging.ImageFormat.Bmp)

                    End If
                End If

            End With
            ' The open prompt is offered only when the checkbox is ticked and a save went through.
            ' An exception during the save jumps past this block to the Catch.
            If CheckBoxOpenImage.Checked Then
                Dim message As String
                message = "The image was saved Successfully." + vbCrLf
                message += "Do you want to open it now?"
                response = MessageBox.Show(message, caption, buttons, icon)

                If (response = DialogResult.Yes) Then
                    Dim myProcess As ProcessStartInfo = New ProcessStartInfo("mspaint.exe")
                    myProcess.WindowStyle = ProcessWindowStyle.Minimized
                    ' The path is wrapped in double quotes, so a file name containing spaces
                    ' reaches mspaint as a single argument.
                    myProcess.Arguments = """" & saveFileQSL.FileName & """"
                    Process.Start(myProcess)
                Else
                    Exit Sub
                End If
            End If

        Catch ex As Exception
            ' Any failure in the dialog, the save or starting mspaint ends up in this message box.
            ' Nothing is thrown back to the caller.
            MessageBox.Show("Error: Saving Image Failed ->>" & ex.Message.ToString)
        Finally
            saveFileQSL.Dispose()
        End Try
    End Sub

    Public Sub SetupDataGrid()
        Dim dgvcolumncollect As DataGridViewColumnCollection

        ' The columns and rows are rebuilt from scratch each time. Other handlers reach the cells
        ' by position, so the order of the Add calls below must stay fixed: 1 date, 2 call, 3 time
        ' off, 4 freq, 5 mode, 6 RST, 7 band, 8 address and 9 my call.
        dgvQsostoPrint.Columns.Clear()
        dgvQsostoPrint.Rows.Clear()
        dgvQsostoPrint.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None

        dgvcolumncollect = dgvQsostoPrint.Columns
        With dgvcolumncollect
            .Add("colid", "ID")
            .Add("coldate", "Date")
            .Add("colDXCall", "Call")
            .Add("coltimeoff", "Time Off")
            .Add("colfreq", "Freq")
            .Add("colmode", "Mode")
            .Add("colrsts", "RST Sent")
            .Add("colband", "Band")
            .Add("coladdr", "Address")
            .Add("colmycall", "My Call")
        End With
        ' One empty row is kept even when nothing is found.
        ' PrintLabel70x37x24ToolStripMenuItem_Click_1 reads Rows(0) and needs that row to exist.
        ' It is made after the columns, so it has a cell in each of them.
        dgvQsostoPrint.RowCount = 1
        ' Column 0, the hidden ID column, is never filled in this file.
        dgvQsostoPrint.Columns(0).Visible = False
        dgvQsostoPrint.Columns("coldate").Width = 90
        dgvQsostoPrint.Columns("colDXCall").Width = 80
        dgvQsostoPrint.Columns("coltimeoff").Width = 60
        dgvQsostoPrint.Columns("colfreq").Width = 80
        dgvQsostoPrint.Columns("colmode").Width = 57
        dgvQsostoPrint.Columns("colrsts").Width = 60
        dgvQsostoPrint.Columns("colband").Width = 50
        dgvQsostoPrint.Columns("coladdr").Width = 100
        dgvQsostoPrint.Columns("colmycall").Width = 80


    End Sub

    Public Sub StartFindRecords()
        Dim reader As SQLiteDataReader = Nothing
        Dim sql As String = ""
        Dim strBand As String = ""
        Dim strData As String = ""
        Dim strFREQ As String = ""
        Dim strtimeoLog As String = ""
        Dim index As Short
        Dim totalrows As Integer = 0

        ' The shared connection is opened only if it is closed. It is not closed again here, so it
        ' stays open for later callers.
        If connection.State = ConnectionState.Closed Then connection.Open()

        Try

            index = 0

            ' A first query counts the matches so that the grid can get one row per record before
            ' the fill loop writes into Rows(index).
            sql = "SELECT count(*) as rowcount FROM TBLNewLog where QSLCSend = 'Y' And MyCalsign = @mycall"
            command.CommandText = sql
            command.Parameters.Clear()
            command.Parameters.AddWithValue("@mycall", Trim(MyCall))
            reader = command.ExecuteReader
            command.Parameters.Clear()
            If reader.HasRows Then
                reader.Read()
                ' If the count is 0, totalrows stays 0 and the single empty row from SetupDataGrid
                ' is kept.
                totalrows = CInt(reader.Item("rowcount"))
            End If
            command.Dispose()
            reader = Nothing

            If totalrows > 0 Then dgvQsostoPrint.RowCount = totalrows

            ' The second query uses the same filter as the count, so the rows it returns line up
            ' one to one with the rows just made.
            sql = "SELECT * FROM TBLNewLog where QSLCSend = 'Y' And MyCalsign = @mycall"
            command.CommandText = sql
            command.Parameters.Clear()
            command.Parameters.AddWithValue("@mycall", Trim(MyCall))
            reader = command.ExecuteReader
            command.Parameters.Clear()
            If reader.HasRows Then

                While reader.Read

                    ' Each field is written only when it is neither DBNull nor empty. Cells for
                    ' missing fields keep their old value, which for a fresh row is Nothing.
                    If Not IsDBNull(reader.Item("QSO_DATE")) Then
                        If Not String.IsNullOrEmpty(reader.Item("QSO_DATE")) Then
                            dgvQsostoPrint.Rows(index).Cells(1).Value = reader.Item("QSO_DATE")
                        End If
                    End If

                    If Not IsDBNull(reader.Item("OPCALL")) Then
                        If Not String.IsNullOrEmpty(reader.Item("OPCALL")) Then
                            dgvQsostoPrint.Rows(index).Cells(2).Value = reader.Item("OPCALL")
                        End If
                    End If

                    If Not IsDBNull(reader.Item("TimeOFF")) Then
                        If Not String.IsNullOrEmpty(reader.Item("TimeOFF")) Then
                            dgvQsostoPrint.Rows(index).Cells(3).Value = reader.Item("TimeOFF")
                        End If
                    End If

                    If Not IsDBNull(reader.Item("FreqID")) Then
                        If Not String.IsNullOrEmpty(reader.Item("FreqID")) Then
                        End If
                        ' Commas and dots are removed first. The point is then put back from the
                        ' digit count, so 7, 8 and 9 digits get 1, 2 and 3 digits before it. For
                        ' example, "14,074.000" becomes "14074000" (8 digits) and then
                        ' "14.074000". "7074000" gives "7.074000". Any other length leaves strFREQ
                        ' as "", and that blank is written to the cell.
                        strData = Replace(reader.Item("FreqID"), ",", "")
                        strFREQ = ""
                        strData = Replace(strData, ".", "")
                        Select Case Len(strData)
                            Case 7
                                strFREQ = Microsoft.VisualBasic.Left(strData, 1) + "." + Mid(strData, 2)
                            Case 8
                                strFREQ = Microsoft.VisualBasic.Left(strData, 2) + "." + Mid(strData, 3)
                            Case 9
                                strFREQ = Microsoft.VisualBasic.Left(strData, 3) + "." + Mid(strData, 4)
                        End Select
                        dgvQsostoPrint.Rows(index).Cells(4).Value = strFREQ
                    End If
                    If Not IsDBNull(reader.Item("MODE")) Then
                        If Not String.IsNullOrEmpty(reader.Item("MODE")) Then
                            dgvQsostoPrint.Rows(index).Cells(5).Value = reader.Item("MODE")
                        End If
                    End If


                    If Not IsDBNull(reader.Item("RSTSENT")) Then
                        If Not String.IsNullOrEmpty(reader.Item("RSTSENT")) Then
                            dgvQsostoPrint.Rows(index).Cells(6).Value = reader.Item("RSTSENT")
                        End If
                    End If

                    If Not IsDBNull(reader.Item("BAND")) Then
                        If Not String.IsNullOrEmpty(reader.Item("BAND")) Then
                            dgvQsostoPrint.Rows(index).Cells(7).Value = reader.Item("BAND")
                        End If
                    End If

                    If Not IsDBNull(reader.Item("ADDRESS")) Then
                        If Not String.IsNullOrEmpty(reader.Item("ADDRESS")) Then
                            dgvQsostoPrint.Rows(index).Cells(8).Value = reader.Item("ADDRESS")
                        End If
                    End If


                    If Not IsDBNull(reader.Item("MyCalsign")) Then
                        If Not String.IsNullOrEmpty(reader.Item("MyCalsign")) Then
                            dgvQsostoPrint.Rows(index).Cells(9).Value = reader.Item("MyCalsign")
                        End If
                    End If



                    ' index is a Short, so CShort fails past 32767 rows. The Catch below would
                    ' then report it.
                    index = CShort(index + 1)

                End While
            End If
            ' Clearing the selection stops the first row from appearing chosen once Loading is
            ' lowered.
            dgvQsostoPrint.ClearSelection()
            command.Dispose()
            reader = Nothing

        Catch ex As Exception
            ' Errors from either query or the fill are shown and logged, and are not thrown back.
            ' Rows filled before the failure stay in the grid.
            MsgBox("Error Creating Log File. " & ex.Message + vbCr + ex.StackTrace)
            DebugLog("ExportQsosforLOTW Error", ex.Message & "   -   " & ex.StackTrace)
            command.Dispose()
            reader = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Loading is raised by the callers of SetupDataGrid and StartFindRecords, and is checked by
    ''' dgvQsostoPrint_SelectionChanged.
    ''' </summary>
    Dim Loading As Boolean = False
    ''' <summary>
    ''' With VB's upper-bound sizing, each array has six slots (0 to 5). Only 0 to 4 are filled by
    ''' SetupLabelLabels and used by ClearLabel and the sticker fill.
    ''' </summary>
    Dim LabelDayQso(5) As Label
    Dim lblUTC(5) As Label
    Dim labelFREQ(5) As Label
    Dim LabelMode(5) As Label
    Dim labelRST(5) As Label


    Public Sub SetupLabelLabels()

        LabelDayQso(0) = LblDayQso0
        LabelDayQso(1) = LblDayQso1
        LabelDayQso(2) = LblDayQso2
        LabelDayQso(3) = LblDayQso3
        LabelDayQso(4) = LblDayQso4

        lblUTC(0) = LblUTC0
        lblUTC(1) = LblUTC1
        lblUTC(2) = LblUTC2
        lblUTC(3) = LblUTC3
        lblUTC(4) = LblUTC4

        labelFREQ(0) = LabelFREQ0
        labelFREQ(1) = LabelFREQ1
        labelFREQ(2) = LabelFREQ2
        labelFREQ(3) = LabelFREQ3
        labelFREQ(4) = LabelFREQ4

        LabelMode(0) = LabelMode0
        LabelMode(1) = LabelMode1
        LabelMode(2) = LabelMode2
        LabelMode(3) = LabelMode3
        LabelMode(4) = LabelMode4

        labelRST(0) = LabelRST0
        labelRST(1) = LabelRST1
        labelRST(2) = LabelRST2
        labelRST(3) = LabelRST3
        labelRST(4) = LabelRST4


    End Sub

    Private Sub dgvQsostoPrint_SelectionChanged(sender As Object, e As EventArgs) Handles dgvQsostoPrint.SelectionChanged
        Dim index As Short
        Dim strData As String = ""
        Dim strFREQ As String = ""
        Dim strtimeoLog As String = ""


        ' Loading is raised while the grid is rebuilt and filled, because clearing and re-adding
        ' rows fires SelectionChanged. Without this guard the handler would read empty or
        ' half-filled rows. It also stays quiet with no row selected, as when the window closes.
        If Loading OrElse dgvQsostoPrint.SelectedRows.Count = 0 Then Exit Sub

        index = dgvQsostoPrint.SelectedRows(0).Index
        strData = dgvQsostoPrint.CurrentRow.Cells(1).Value
        ' The date is taken as eight digits yyyyMMdd and shown as yyyy/MM/dd. For example,
        ' "12345678" becomes "1234/56/78".
        strFREQ = Microsoft.VisualBasic.Left(strData, 4) + "/" + Mid(strData, 5, 2) + "/" + Microsoft.VisualBasic.Right(strData, 2)
        LblDayQso0.Text = strFREQ
        Label6.Text = strFREQ

        strData = dgvQsostoPrint.CurrentRow.Cells(2).Value
        LblCALL.Text = strData
        Label17.Text = strData


        strData = dgvQsostoPrint.CurrentRow.Cells(3).Value
        ' The first four digits of the time become hh:mm. For example, "1432" or "143210" both
        ' become "14:32".
        strtimeoLog = Microsoft.VisualBasic.Left(strData, 2) + ":" + Mid(strData, 3, 2)
        LblUTC0.Text = strtimeoLog
        Label7.Text = strtimeoLog

        strData = dgvQsostoPrint.CurrentRow.Cells(4).Value
        LabelFREQ0.Text = strData
        Label8.Text = strData


        strData = dgvQsostoPrint.CurrentRow.Cells(5).Value
        LabelMode0.Text = strData
        Label9.Text = strData


        strData = dgvQsostoPrint.CurrentRow.Cells(6).Value
        LabelRST0.Text = strData
        Label10.Text = strData

        ' Cell 9 is the row's own call from MyCalsign. The card's call label therefore follows the
        ' selected record, not the logger form.
        strData = dgvQsostoPrint.CurrentRow.Cells(9).Value
        LblMyCall.Text = strData
        LabelmycallQSL.Text = strData


    End Sub
    Public Sub ClearLabel()

        For index As Short = 0 To 4
            LabelDayQso(index).Text = "-"
            lblUTC(index).Text = ""
            labelFREQ(index).Text = ""
            LabelMode(index).Text = ""
            labelRST(index).Text = ""
        Next

    End Sub

    Private Sub btnSelectedQsoonone_Click(sender As Object, e As EventArgs) Handles btnSelectedQsoonone.Click
        Dim strData As String = ""
        Dim strFREQ As String = ""
        Dim strtimeoLog As String = ""
        Dim index As Short
        Dim LabelIndex As Short

        index = 0

        ' Clearing first means each click builds the sticker from scratch. Rows are taken in grid
        ' order, top to bottom, not in the order they were clicked.
        ClearLabel()
        For i = 0 To dgvQsostoPrint.RowCount - 1
            If dgvQsostoPrint.Rows(i).Selected Then
                index += 1
                ' This counts selected rows, not filled slots. A sixth selected row stops the
                ' loop before it is written over the fifth slot.
                If index > 5 Then
                    MsgBox("Only 5 rows max on Labels!", , "Max Label Entries Reached!")
                    Exit For
                End If

                ' The first slot whose date is still "-" is filled. A filled date is never "-", so
                ' slots are taken in order 0, 1, 2 and so on.
                If LabelDayQso(0).Text = "-" Then
                    LabelIndex = 0
                ElseIf LabelDayQso(1).Text = "-" Then
                    LabelIndex = 1
                ElseIf LabelDayQso(2).Text = "-" Then
                    LabelIndex = 2
                ElseIf LabelDayQso(3).Text = "-" Then
                    LabelIndex = 3
                ElseIf LabelDayQso(4).Text = "-" Then
                    LabelIndex = 4
                End If

                strData = dgvQsostoPrint.Rows(i).Cells(1).Value
                strFREQ = Microsoft.VisualBasic.Left(strData, 4) + "/" + Mid(strData, 5, 2) + "/" + Microsoft.VisualBasic.Right(strData, 2)
                LabelDayQso(LabelIndex).Text = strFREQ

                strData = dgvQsostoPrint.Rows(i).Cells(2).Value
                ' The call and my-call labels are shared by all the slots, so after the loop they
                ' hold the values of the last selected row.
                LblCALL.Text = strData

                strData = dgvQsostoPrint.Rows(i).Cells(3).Value
                strtimeoLog = Microsoft.VisualBasic.Left(strData, 2) + ":" + Mid(strData, 3, 2)
                lblUTC(LabelIndex).Text = strtimeoLog

                strData = dgvQsostoPrint.Rows(i).Cells(4).Value
                labelFREQ(LabelIndex).Text = strData


                strData = dgvQsostoPrint.Rows(i).Cells(5).Value
                LabelMode(LabelIndex).Text = strData


                strData = dgvQsostoPrint.Rows(i).Cells(6).Value
                labelRST(LabelIndex).Text = strData


                strData = dgvQsostoPrint.Rows(i).Cells(9).Value
                LblMyCall.Text = strData

            End If

        Next

        ' Unused slots 1 to 4 lose the free mark and print blank. Slot 0 is left alone, so with
        ' nothing selected it still shows "-".
        For index = 1 To 4
            If LabelDayQso(index).Text = "-" Then LabelDayQso(index).Text = ""
        Next

    End Sub

    Private Sub MyCallBackgroundToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles MyCallBackgroundToolStripMenuItem1.Click
        If ColorDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            ' The call label's background is made transparent so the card picture shows through,
            ' and the chosen colour becomes its text colour.
            LabelmycallQSL.BackColor = Color.Transparent
            LabelmycallQSL.ForeColor = ColorDialog1.Color
        End If

    End Sub

    Private Sub ColorMyCallToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ColorMyCallToolStripMenuItem1.Click

        Dim MyColor As DialogResult = ColorDialog1.ShowDialog

        If MyColor = Windows.Forms.DialogResult.OK Then
            ' Only the text colour changes here; the background stays as it is.
            LabelmycallQSL.ForeColor = ColorDialog1.Color
        End If

    End Sub


    Private Sub PrintLabel70x37x24ToolStripMenuItem_Click_1(sender As Object, e As EventArgs) Handles PrintLabel70x37x24ToolStripMenuItem.Click
        ' The check reads cell 1 of row 0, which SetupDataGrid always creates. An unset cell is
        ' Nothing, and VB compares it as equal to "", so an empty grid goes to the message.
        If dgvQsostoPrint.Rows(0).Cells(1).Value <> "" Then
            PrintALLQSOs.ShowDialog()
            ' After the modal print window closes, the grid is rebuilt and reloaded under Loading.
            ' Records whose QSLCSend changed while it was open are then dropped or added.
            Loading = True
            Me.Refresh()
            SetupLabelLabels()
            SetupDataGrid()
            StartFindRecords()
            Loading = False
        Else
            MsgBox("No Qso's Loaded!", , "No Qso's Loaded!")

        End If

    End Sub

    Private Sub mnuPrintLabelNew_Click(sender As Object, e As EventArgs) Handles mnuPrintLabelNew.Click
        ' The window is shown modally, and nothing here is refreshed afterwards.
        PrintLabelsNew.ShowDialog()
    End Sub

    Private Sub SendEmailQSLToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SendEmailQSLToolStripMenuItem.Click
        ' The form is shown without waiting and keeps its own state. If it is already open it is
        ' brought forward, not reset.
        Emailmain.Show()
    End Sub

    Private Sub Button1_Click_1(sender As Object, e As EventArgs) Handles Button1.Click
        ' The form is shown without waiting, beside this one.
        CreateQSL.Show()
    End Sub
End Class
