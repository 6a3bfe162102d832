Imports System.Drawing
Imports System.Data.SQLite
Imports System.Drawing.Printing
Imports System.Windows.Forms
Imports DraveNix

' QSL and label printing on a copy of the program's log database. Printed pages are
' drawn by the forms' own PrintPage handlers into a bitmap, the way a print controller hands
' them a page.
<Collection("WinForms")>
Public Class PrintingTests

    Private Const MyCallSign As String = "IZ4TST"

    Private Shared Sub NewLog()
        Dim dir = MainWindowFixture.NewWorkDir()
        MainWindowFixture.UseDatabase(dir)
        Module1.MyCall = MyCallSign
        MainWindowFixture.Exec("INSERT INTO TBLNewLog (OPCALL, MODE, QSO_DATE, TimeOFF, FreqID, RSTSENT, BAND, MyCalsign, QSLCSend) VALUES " &
            "('K1ABC', 'CW', '20240105', '133400', '14.025.000', '599', '20m', '" & MyCallSign & "', 'Y'), " &
            "('DL1AA', 'SSB', '20240201', '090500', '7.150', '59', '40m', '" & MyCallSign & "', 'Y'), " &
            "('JA1CC', 'CW', '20240303', '221000', '21.010', '579', '15m', '" & MyCallSign & "', 'N'), " &
            "('G4XX', 'CW', '20240303', '221000', '21.010', '579', '15m', 'OTHER', 'Y')")
    End Sub

    ''' <summary>Runs a PrintDocument's PrintPage handler on an A4 page bitmap.</summary>
    Private Shared Function PrintedPage(doc As PrintDocument) As Bitmap
        Dim page As New Bitmap(827, 1169)
        Using g = Graphics.FromImage(page)
            g.Clear(Color.White)
            Dim args As New PrintPageEventArgs(g, New Rectangle(50, 50, 727, 1069), New Rectangle(0, 0, 827, 1169), New PageSettings())
            GetType(PrintDocument).GetMethod("OnPrintPage", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(doc, {args})
        End Using
        Return page
    End Function

    Private Shared Function DarkPixels(bmp As Bitmap, area As Rectangle) As Integer
        Dim n = 0
        For y = area.Top To Math.Min(area.Bottom, bmp.Height) - 1
            For x = area.Left To Math.Min(area.Right, bmp.Width) - 1
                If bmp.GetPixel(x, y).GetBrightness < 0.3 Then n += 1
            Next
        Next
        Return n
    End Function

    Private Shared Function OpenQslWindow() As PrintLabelQSL
        NewLog()
        Dim f = DraveNix.My.Forms.PrintLabelQSL
        f.Show()
        Return f
    End Function

    <Fact>
    Public Sub QslList_ShowsOwnQsosMarkedToSend()
        Dim f = OpenQslWindow()
        Try
            Dim calls = Enumerable.Range(0, f.dgvQsostoPrint.RowCount).Select(Function(i) CStr(f.dgvQsostoPrint.Rows(i).Cells(2).Value)).ToList
            Assert.Equal({"K1ABC", "DL1AA"}, calls)
            Assert.Equal("14.025000", f.dgvQsostoPrint.Rows(0).Cells(4).Value)
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub StickerAndCard_PrintTheSelectedQsoWithItsText()
        Dim f = OpenQslWindow()
        Try
            f.dgvQsostoPrint.CurrentCell = f.dgvQsostoPrint.Rows(0).Cells(2)
            Assert.Equal("K1ABC", f.LblCALL.Text)
            Assert.Equal("2024/01/05", f.Label6.Text)
            f.MtabControl1.SelectedTab = f.TabPage2
            Dim sticker = PrintedPage(f.PrintDocument2)
            ' The group box alone is a frame; the QSO text inside it must be on the page too.
            Assert.True(DarkPixels(sticker, New Rectangle(10, 20, f.GroupBoxLABEL.Width - 20, f.GroupBoxLABEL.Height - 30)) > 300)
            Assert.True(DarkPixels(sticker, f.TableLayoutPanel1.Bounds) > 100)              ' the QSO lines
            f.MtabControl1.SelectedTab = f.TabPage3
            Dim card = PrintedPage(f.PrintDocument3)
            Assert.True(DarkPixels(card, New Rectangle(10, 20, f.GroupBoxQSL.Width - 20, f.GroupBoxQSL.Height - 30)) > 300)
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub QslPictureSavedInAnotherFolder_OpensInPaintFromThere()
        Dim f = OpenQslWindow()
        Dim dir = MainWindowFixture.NewWorkDir(), saved = IO.Path.Combine(dir, "card.jpg"), opened = IO.Path.Combine(dir, "opened")
        ' The paint program: it notes the file it is asked to open.
        IO.File.WriteAllText(IO.Path.Combine(dir, "mspaint.exe"), "#!/bin/sh" & vbLf & "echo ""$1"" > '" & opened & ".tmp' && mv '" & opened & ".tmp' '" & opened & "'" & vbLf)
        Process.Start("chmod", "+x " & IO.Path.Combine(dir, "mspaint.exe")).WaitForExit()
        Dim path = Environment.GetEnvironmentVariable("PATH")
        Environment.SetEnvironmentVariable("PATH", dir & ":" & path)
        Dim yes As New Timer With {.Interval = 100}     ' answers "open it now?"
        AddHandler yes.Tick, Sub() Application.OpenForms.Cast(Of Form).Where(Function(x) x.GetType.Name = "MessageBoxForm").ToList().ForEach(Sub(d) d.DialogResult = DialogResult.Yes)
        Try
            f.PictureBox1.Image = New Bitmap(40, 20)
            f.MtabControl1.SelectedTab = f.TabPage3
            f.CheckBoxOpenImage.Checked = True
            ContestDigitalFixture.Answer("Save", saved)
            yes.Start()
            f.BtnPicture.PerformClick()
            Threading.SpinWait.SpinUntil(Function() IO.File.Exists(opened), 5000)
            Assert.True(IO.File.Exists(saved))
            Assert.Equal(saved, IO.File.ReadAllText(opened).Trim())
        Finally
            yes.Dispose()
            Environment.SetEnvironmentVariable("PATH", path)
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub SelectedQsosOnOneSticker_ASixthRowLeavesTheFifthSlotAsItWas()
        NewLog()
        MainWindowFixture.Exec("INSERT INTO TBLNewLog (OPCALL, MODE, QSO_DATE, TimeOFF, FreqID, RSTSENT, BAND, MyCalsign, QSLCSend) VALUES " &
            String.Join(", ", Enumerable.Range(1, 4).Select(Function(d) "('W" & d & "AA', 'CW', '2024041" & d & "', '1200', '14.030', '599', '20m', '" & MyCallSign & "', 'Y')")))
        Dim f = DraveNix.My.Forms.PrintLabelQSL
        Try
            f.Show()
            Assert.Equal(6, f.dgvQsostoPrint.RowCount)
            f.dgvQsostoPrint.SelectAll()
            f.MtabControl1.SelectedTab = f.TabPage2
            ContestDigitalFixture.Answer("OK")             ' the limit message box
            f.btnSelectedQsoonone.PerformClick()
            Dim fifth = CStr(f.dgvQsostoPrint.Rows(4).Cells(1).Value)
            Assert.Equal(Left(fifth, 4) & "/" & Mid(fifth, 5, 2) & "/" & Right(fifth, 2), f.LblDayQso4.Text)
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub ClosingTheWindowWithASelectedQso_LeavesNoErrorAndItOpensAgain()
        Dim f = OpenQslWindow()
        f.dgvQsostoPrint.CurrentCell = f.dgvQsostoPrint.Rows(0).Cells(2)
        f.Close()
        Assert.True(f.IsDisposed)
        Dim again = DraveNix.My.Forms.PrintLabelQSL
        again.Show()
        Assert.Equal(2, again.dgvQsostoPrint.RowCount)
        again.Close()
    End Sub

    <Fact>
    Public Sub LabelSheet24_FillsLabelsFromTheList()
        Dim f = OpenQslWindow()
        Dim sheet As New PrintALLQSOs
        Try
            sheet.Show()
            Assert.Equal("K1ABC", sheet.LabelDXCall(0).Text)
            Assert.Equal("2024/01/05", sheet.LblDayQso(0).Text)
            Assert.Equal("13:34", sheet.LblUTC(0).Text)
            Assert.Equal("DL1AA", sheet.LabelDXCall(1).Text)
            Assert.Equal(CShort(2), sheet.LabelsPrinted)
            Assert.True(DarkPixels(PrintedPage(sheet.PrintDocument1), New Rectangle(0, 0, 400, 200)) > 300)
            ' 25 rows: the sheet takes 24 and says so.
            For i = 3 To 25
                f.dgvQsostoPrint.Rows.Add("", "20240105", "W" & i & "AA", "1200", "14.030", "CW", "599", "20m", "", MyCallSign)
            Next
            sheet.Dispose()
            ContestDigitalFixture.Answer("OK")             ' the limit message box
            sheet = New PrintALLQSOs
            sheet.Show()
            Assert.Equal(CShort(24), sheet.LabelsPrinted)
            Assert.Equal("W24AA", sheet.LabelDXCall(23).Text)
        Finally
            sheet.Dispose()
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub AnySizeLabels_LayOutFromTheSizeSettingsAndFill()
        Dim f = OpenQslWindow()
        Dim sheet As New PrintLabelsNew
        Try
            sheet.Show()
            sheet.RbMilli.Checked = True
            sheet.txtLabelsAcross.Text = "3"
            sheet.txtLabelRows.Text = "2"
            sheet.txtLabelWidth.Text = "70"
            sheet.txtLabelHeight.Text = "37"
            sheet.txtTopMargin.Text = "0"
            sheet.txtLeftMargin.Text = "0"
            sheet.Button1.PerformClick()
            Dim panels = sheet.BasePanel.Controls.Cast(Of Control).ToList
            Assert.Equal(6, panels.Count)
            Assert.Equal(CInt(70 / 0.2646), panels(0).Width)
            Assert.Equal(panels(0).Top + panels(0).Height, panels(3).Top)
            Assert.True(sheet.BasePanel.Height >= panels(3).Bottom AndAlso sheet.BasePanel.Width >= panels(2).Right)   ' the last row and column print
            Assert.True(panels(1).Visible And Not panels(2).Visible)
            Assert.Contains(panels(1).Controls.Cast(Of Control), Function(c) c.Text = "DL1AA")
            ' One label 10 mm down and 5 mm in, for two contacts: the margins count in millimetres, and the label takes the first contact alone.
            sheet.txtLabelsAcross.Text = "1"
            sheet.txtLabelRows.Text = "1"
            sheet.txtTopMargin.Text = "10"
            sheet.txtLeftMargin.Text = "5"
            sheet.Button1.PerformClick()
            Dim label = sheet.BasePanel.Controls.Cast(Of Control).Single
            Assert.Equal(New Point(CInt(1 + 5 / 0.2646), CInt(1 + 10 / 0.2646)), label.Location)
            Assert.Equal(CShort(1), sheet.LabelsPrinted)
        Finally
            sheet.Dispose()
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub MarkAsPrinted_SetsTheFlagsOfThatQsoOnly()
        NewLog()
        Dim sheet As New PrintLabelsNew
        sheet.SetQSLFlags("2024/01/05", "K1ABC", "CW")
        Using c As New SQLiteConnection(DbModule.conString)
            c.Open()
            Using cmd As New SQLiteCommand("SELECT OPCALL, QSLCSend, QSLCSent, QSLCSentDate FROM TBLNewLog ORDER BY OPCALL", c), r = cmd.ExecuteReader
                Dim rows As New List(Of String)
                While r.Read
                    rows.Add(r(0) & "|" & r(1) & "|" & r(2) & "|" & r(3))
                End While
                Assert.Equal("K1ABC|N|Y|" & DateTime.UtcNow.ToString("yyyyMMdd"), rows.Single(Function(x) x.StartsWith("K1ABC")))
                Assert.Equal("DL1AA|Y||", rows.Single(Function(x) x.StartsWith("DL1AA")))
            End Using
        End Using
        sheet.Dispose()
    End Sub

    <Fact>
    Public Sub QslDesigner_PlacesCallAndTextAndSavesThePicture()
        Dim d As New CreateQSL
        Try
            d.Show()
            d.TextBoxCall.Text = MyCallSign
            d.BtninsertCall.PerformClick()
            d.TextBoxiNFOQso.Text = "QSO 2024/01/05 14.025 CW 599"
            d.BtnInfoQSO.PerformClick()
            Assert.Equal(2, d.LayerList.Items.Count)
            IO.File.Delete("./QSL_CREATE.bmp")
            d.BtnSaveImage.PerformClick()
            Using saved As New Bitmap("./QSL_CREATE.bmp")
                Assert.Equal(d.QSLPanel.Size, saved.Size)
                Assert.True(DarkPixels(saved, New Rectangle(0, 0, saved.Width, saved.Height)) > 100)
            End Using
        Finally
            d.Dispose()
        End Try
    End Sub

End Class
