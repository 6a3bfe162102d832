' Counts distinct DXCC entities worked in digital or phone modes, year by year, and opens the
' award summary form. Check_11b and Check_11c walk the shared log table DT, fill DT6 with one
' cumulative total per year, then draw a chart. Both reset the form-level counters mDXCC,
' tempYear2 and tempDXCC first, so rerunning them never carries totals over. The phone menu
' handler reads mDXCC after Check_11c to put the all-time total in the window title.
Imports System.Data.SQLite
Partial Public Class Form1SummaryMAIN
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds DT6 rows of (year, cumulative entity count) for digital modes, then charts them with
    ''' Chart_14b.
    ''' </summary>
    Private Sub Check_11b()
        DT6.Clear()
        tempYear2 = ""
        tempDXCC = ""
        mDXCC = 0
        mDXCCdel = 0
        tempDXCCdel = ""
        ' Expects DT sorted by column 0; an unsorted year would get a second DT6 row.
        For i = 0 To DT.Rows.Count - 1
            ' Column 4 holds the mode; only the listed digital modes are counted.
            If DT.Rows(i).Item(4) <> "FT8" And DT.Rows(i).Item(4) <> "FT4" And DT.Rows(i).Item(4) <> "RTTY" And DT.Rows(i).Item(4) <> "PSK" And DT.Rows(i).Item(4) <> "JT65" And DT.Rows(i).Item(4) <> "JT9" And DT.Rows(i).Item(4) <> "T10" Then Continue For
            ' Entity code "000" is skipped and never counted.
            If DT.Rows(i).Item(3) = "000" Then Continue For
            If tempYear2 = "" Then tempYear2 = DT.Rows(i).Item(0)
            ' On a year change, the previous year's total is written before this row is counted.
            ' mDXCC is not reset, so totals are cumulative: rows 2019/291, 2019/291, 2020/110 give
            ' (2019, 1) then (2020, 2).
            If DT.Rows(i).Item(0) <> tempYear2 Then
                DT6.Rows.Add(tempYear2, mDXCC)
                tempYear2 = DT.Rows(i).Item(0)
                ' An entity is new only if its code is not already in the newline-separated
                ' tempDXCC list.
                If InStr(tempDXCC, DT.Rows(i).Item(3)) = 0 Then
                    mDXCC = mDXCC + 1
                    tempDXCC = tempDXCC + DT.Rows(i).Item(3) + vbCrLf
                    If InStr(tempDXCCdel, DT.Rows(i).Item(3)) = 0 And DT.Rows(i).Item(17) = "N" Then
                        mDXCCdel = mDXCCdel + 1
                        tempDXCC = tempDXCC + DT.Rows(i).Item(3) + vbCrLf
                    End If
                End If
            Else
                'category modes conformed dupe 
                If InStr(tempDXCC, DT.Rows(i).Item(3)) = 0 Then
                    mDXCC = mDXCC + 1
                    tempDXCC = tempDXCC + DT.Rows(i).Item(3) + vbCrLf
                    If InStr(tempDXCCdel, DT.Rows(i).Item(3)) = 0 And DT.Rows(i).Item(17) = "N" Then
                        mDXCCdel = mDXCCdel + 1
                        tempDXCC = tempDXCC + DT.Rows(i).Item(3) + vbCrLf
                    End If
                End If
            End If
        Next
        ' Writes the last year's total, which the loop never emits. With no matching rows this
        ' adds ("", 0).
        DT6.Rows.Add(tempYear2, mDXCC)
        Chart_14b()
    End Sub
    Private Sub ToolStripMenuItem6_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem6.Click
        Check_11c()
        ' mDXCC now holds the all-time distinct phone entity count, which is the last cumulative
        ' value.
        Form11cCUMULATIVEDXCCallBandPhone.Text = "DXCC (All band Phone mode)   All time " + Str(mDXCC) + " worked"
        Form11cCUMULATIVEDXCCallBandPhone.Show()
    End Sub
    ''' <summary>
    ''' Same per-year cumulative count as Check_11b, but for SSB, FM and AM, charted by Chart_14c.
    ''' </summary>
    Private Sub Check_11c()
        DT6.Clear()
        tempYear2 = ""
        tempDXCC = ""
        mDXCC = 0
        mDXCCdel = 0
        tempDXCCdel = ""
        For i = 0 To DT.Rows.Count - 1
            If DT.Rows(i).Item(4) <> "SSB" And DT.Rows(i).Item(4) <> "FM" And DT.Rows(i).Item(4) <> "AM" Then Continue For
            If DT.Rows(i).Item(3) = "000" Then Continue For
            If tempYear2 = "" Then tempYear2 = DT.Rows(i).Item(0)
            If DT.Rows(i).Item(0) <> tempYear2 Then
                DT6.Rows.Add(tempYear2, mDXCC)
                tempYear2 = DT.Rows(i).Item(0)
                'category modes conformed dupe 
                If InStr(tempDXCC, DT.Rows(i).Item(3)) = 0 Then
                    mDXCC = mDXCC + 1
                    tempDXCC = tempDXCC + DT.Rows(i).Item(3) + vbCrLf
                    If InStr(tempDXCCdel, DT.Rows(i).Item(3)) = 0 And DT.Rows(i).Item(17) = "N" Then
                        mDXCCdel = mDXCCdel + 1
                        tempDXCC = tempDXCC + DT.Rows(i).Item(3) + vbCrLf
                    End If
                End If
            Else
                'category modes conformed dupe 
                If InStr(tempDXCC, DT.Rows(i).Item(3)) = 0 Then
                    mDXCC = mDXCC + 1
                    tempDXCC = tempDXCC + DT.Rows(i).Item(3) + vbCrLf
                    If InStr(tempDXCCdel, DT.Rows(i).Item(3)) = 0 And DT.Rows(i).Item(17) = "N" Then
                        mDXCCdel = mDXCCdel + 1
                        tempDXCC = tempDXCC + DT.Rows(i).Item(3) + vbCrLf
                    End If
                End If
            End If
        Next
        DT6.Rows.Add(tempYear2, mDXCC)
        Chart_14c()
    End Sub

    Private Sub ToolStripMenuItem7_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem7.Click
        ' The progress bar spans one step per log row while Check_14 runs.
        q = 0
        ProgressBar1.Minimum = 0
        ProgressBar1.Maximum = DT.Rows.Count
        ProgressBar1.Value = q
        ProgressBar1.Visible = True
        ' The title shows "QRX..." until Check_14 finishes and sets the real title.
        Form13AWARDSummary.Text = "QRX..."
        Form13AWARDSummary.DataGridView1.ClearSelection()
        Form13AWARDSummary.DataGridView4.ClearSelection()

        Form13AWARDSummary.Label1.Text = "All time countries 402  Current ciuntries 340" + vbCrLf + "Confirmed by QSL && LoTW  Digital: FT4 && FT8 && PSK && RTTY && Other  Phone: AM && FM && SSB"
        Form13AWARDSummary.Label2.Text = "Confirmed by QSL && eQSL"
        Form13AWARDSummary.Label3.Text = "Confirmed by QSL && eQSL. QSO since 1980"
        Form13AWARDSummary.Label4.Text = "Confirmed by QSL && LoTW && eQSL"
        Form13AWARDSummary.Label5.Text = "Confirmed by QSL && LoTW  Current countries" + vbCrLf + "Right click to show details"

        Check_14()
        Form13AWARDSummary.Text = "Award summary"
        Form13AWARDSummary.Show()
        ' Selections are cleared again after Show, so no grid cell appears highlighted when the
        ' form opens.
        Form13AWARDSummary.DataGridView1.ClearSelection()
        Form13AWARDSummary.DataGridView4.ClearSelection()
        Form13AWARDSummary.DataGridView6.ClearSelection()
        Form13AWARDSummary.DataGridView7.ClearSelection()
        Form13AWARDSummary.DataGridView8.ClearSelection()
        ' The bar is hidden only after the summary form is filled and shown.
        ProgressBar1.Visible = False
    End Sub
End Class
