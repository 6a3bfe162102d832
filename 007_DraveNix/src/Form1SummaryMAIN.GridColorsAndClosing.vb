' Applies a gray or white color scheme to this form's summary grid and controls, clears a set of
' per-band temporary strings, and saves menu and combo box choices when the form closes.
' DatagridColor first paints a fixed block of grid cells in the base scheme and then turns cells
' in rows 1 to 4 green when they reach that row's target. GrayBackcolor themes the form, both
' combo boxes and Form2QSObymodemonthyear, then hands off to GrayBackcolor_Chart. Both coloring
' methods read the same GrayBackcolorToolStripMenuItem check state that the Closed handler saves.
Imports System.Data.SQLite

Partial Public Class Form1SummaryMAIN
    Inherits System.Windows.Forms.Form



    ''' <summary>
    ''' DataGridView3 must already hold at least 6 rows and 13 columns, because every cell is
    ''' reached by fixed index and a smaller grid makes the indexing throw.
    ''' </summary>
    Private Sub DatagridColor()

        Dim z As Integer
        Dim x As Integer
        ' The base pass resets all 78 cells, columns 0 to 12 by rows 0 to 5. Because of this, a
        ' cell that was green on an earlier call but no longer meets its target goes back to plain
        ' colors.
        For z = 0 To 12
            For x = 0 To 5

                With DataGridView3
                    If GrayBackcolorToolStripMenuItem.Checked = True Then
                        .Rows(x).Cells(z).Style.ForeColor = Color.White
                        .Rows(x).Cells(z).Style.BackColor = Color.DimGray
                    Else
                        .Rows(x).Cells(z).Style.ForeColor = Color.Black
                        .Rows(x).Cells(z).Style.BackColor = Color.White
                    End If
                End With

            Next
        Next

        With DataGridView3

            ' Column 0 is skipped, and rows 0 and 5 are never tested, so those cells always keep
            ' the base colors from the first pass.
            For z = 1 To 12

                ' Row 1 uses a threshold rather than an exact match. A value of 120 turns green,
                ' while 99 falls back to the gray or white scheme.
                If .Rows(1).Cells(z).Value >= 100 Then
                    .Rows(1).Cells(z).Style.BackColor = Color.Green
                    .Rows(1).Cells(z).Style.ForeColor = Color.White
                Else

                    If GrayBackcolorToolStripMenuItem.Checked = True Then
                        .Rows(1).Cells(z).Style.ForeColor = Color.White
                        .Rows(1).Cells(z).Style.BackColor = Color.DimGray
                    Else
                        .Rows(1).Cells(z).Style.ForeColor = Color.Black
                        .Rows(1).Cells(z).Style.BackColor = Color.White
                    End If

                End If

                ' Rows 2, 3 and 4 need an exact match with 40, 50 and 6. For example, 41 in row 2
                ' is not colored green.
                If .Rows(2).Cells(z).Value = 40 Then
                    .Rows(2).Cells(z).Style.BackColor = Color.Green
                    .Rows(2).Cells(z).Style.ForeColor = Color.White
                Else

                    If GrayBackcolorToolStripMenuItem.Checked = True Then
                        .Rows(2).Cells(z).Style.ForeColor = Color.White
                        .Rows(2).Cells(z).Style.BackColor = Color.DimGray
                    Else
                        .Rows(2).Cells(z).Style.ForeColor = Color.Black
                        .Rows(2).Cells(z).Style.BackColor = Color.White
                    End If

                End If

                If .Rows(3).Cells(z).Value = 50 Then
                    .Rows(3).Cells(z).Style.BackColor = Color.Green
                    .Rows(3).Cells(z).Style.ForeColor = Color.White
                Else

                    If GrayBackcolorToolStripMenuItem.Checked = True Then
                        .Rows(3).Cells(z).Style.ForeColor = Color.White
                        .Rows(3).Cells(z).Style.BackColor = Color.DimGray
                    Else
                        .Rows(3).Cells(z).Style.ForeColor = Color.Black
                        .Rows(3).Cells(z).Style.BackColor = Color.White
                    End If

                End If

                If .Rows(4).Cells(z).Value = 6 Then
                    .Rows(4).Cells(z).Style.BackColor = Color.Green
                    .Rows(4).Cells(z).Style.ForeColor = Color.White
                Else

                    If GrayBackcolorToolStripMenuItem.Checked = True Then
                        .Rows(4).Cells(z).Style.ForeColor = Color.White
                        .Rows(4).Cells(z).Style.BackColor = Color.DimGray
                    Else
                        .Rows(4).Cells(z).Style.ForeColor = Color.Black
                        .Rows(4).Cells(z).Style.BackColor = Color.White
                    End If

                End If

            Next

        End With

    End Sub

    ''' <summary>
    ''' Empties sixty string fields declared elsewhere in the class. There are twelve for each of
    ''' the DXCC, WAZ, WAS, WAC and Grid groups: ten numbered bands plus Other and All.
    ''' </summary>
    Private Sub clearAll()

        tempDXCC160 = ""
        tempDXCC80 = ""
        tempDXCC40 = ""
        tempDXCC30 = ""
        tempDXCC20 = ""
        tempDXCC17 = ""
        tempDXCC15 = ""
        tempDXCC12 = ""
        tempDXCC10 = ""
        tempDXCC6 = ""
        tempDXCCOther = ""
        tempDXCCAll = ""
        tempWAZ160 = ""
        tempWAZ80 = ""
        tempWAZ40 = ""
        tempWAZ30 = ""
        tempWAZ20 = ""
        tempWAZ17 = ""
        tempWAZ15 = ""
        tempWAZ12 = ""
        tempWAZ10 = ""
        tempWAZ6 = ""
        tempWAZOther = ""
        tempWAZAll = ""
        tempWAS160 = ""
        tempWAS80 = ""
        tempWAS40 = ""
        tempWAS30 = ""
        tempWAS20 = ""
        tempWAS17 = ""
        tempWAS15 = ""
        tempWAS12 = ""
        tempWAS10 = ""
        tempWAS6 = ""
        tempWASOther = ""
        tempWASAll = ""
        tempWAC160 = ""
        tempWAC80 = ""
        tempWAC40 = ""
        tempWAC30 = ""
        tempWAC20 = ""
        tempWAC17 = ""
        tempWAC15 = ""
        tempWAC12 = ""
        tempWAC10 = ""
        tempWAC6 = ""
        tempWACOther = ""
        tempWACAll = ""
        tempGrid160 = ""
        tempGrid80 = ""
        tempGrid40 = ""
        tempGrid30 = ""
        tempGrid20 = ""
        tempGrid17 = ""
        tempGrid15 = ""
        tempGrid12 = ""
        tempGrid10 = ""
        tempGrid6 = ""
        tempGridOther = ""
        tempGridAll = ""

    End Sub

    Private Sub Form1_Resize(sender As Object, e As EventArgs) Handles Me.Resize

    End Sub

    ''' <summary>
    ''' Saves the two menu check states and the mode combo index when the form closes. ModeIndex is
    ''' stored as -1 if nothing is selected in ComboBox2.
    ''' </summary>
    Private Sub Form1_Closed(sender As Object, e As EventArgs) Handles Me.Closed
        'save GrayBackcolor
        My.Settings.GrayBackcolor = GrayBackcolorToolStripMenuItem.Checked
        My.Settings.ShowAwardChart = ShowAwardChartToolStripMenuItem.Checked
        My.Settings.ModeIndex = ComboBox2.SelectedIndex

    End Sub


    Private Sub ExitToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExitToolStripMenuItem.Click
        ' This form closes first, and only then is the second form closed, so both windows go away
        ' from a single menu click.
        Close()
        Form2QSObymodemonthyear.Close()
    End Sub


    ''' <summary>
    ''' Theme changes here cover only the form background, the two combo boxes and the second form.
    ''' The grid cells are recolored separately by DatagridColor, so a caller switching themes needs
    ''' both methods.
    ''' </summary>
    Private Sub GrayBackcolor()


        If GrayBackcolorToolStripMenuItem.Checked = True Then
            BackColor = Color.DimGray
            ComboBox1.BackColor = Color.DimGray
            ComboBox1.ForeColor = Color.White
            ComboBox2.BackColor = Color.DimGray
            ComboBox2.ForeColor = Color.White
            Form2QSObymodemonthyear.BackColor = Color.DimGray
        Else
            BackColor = Color.White
            ComboBox1.BackColor = Color.White
            ComboBox1.ForeColor = Color.Black
            ComboBox2.BackColor = Color.White
            ComboBox2.ForeColor = Color.Black
            Form2QSObymodemonthyear.BackColor = Color.White
        End If




        ' The chart is themed last, after all the control colors above are already set.
        GrayBackcolor_Chart()


    End Sub

End Class
