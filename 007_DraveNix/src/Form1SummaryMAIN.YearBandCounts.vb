Partial Public Class Form1SummaryMAIN
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills DataGridView3 for selectYear and selectMode ("Mix" = every mode): row 0 the QSOs, rows
    ''' 1 to 5 the distinct DXCC, WAZ, WAS, WAC and CQDXFIELD (2-character grid field) values, in
    ''' columns 1 to 10 by band (160M to 6M), 11 Other and 12 All. Then redraws Chart1..Chart4 from
    ''' the grid and recolours it.
    ''' </summary>
    Private Sub Check_1()
        Dim bands() As String = {"160M", "80M", "40M", "30M", "20M", "17M", "15M", "12M", "10M", "6M"}
        ' DT columns read for rows 1 to 5: DXCC, WAZ, WAS, WAC, Grid.
        Dim awardCol() As Integer = {3, 6, 7, 8, 9}
        Dim seen(4, 12) As HashSet(Of String)
        Dim qsos(12) As Integer
        For a As Integer = 0 To 4
            For bandCol As Integer = 1 To 12
                seen(a, bandCol) = New HashSet(Of String)
            Next
        Next
        clearAll()

        For X As Integer = 0 To DT.Rows.Count - 1
            If DT.Rows(X)(0) <> selectYear Then Continue For
            If DT.Rows(X)(4) <> selectMode And selectMode <> "Mix" Then Continue For
            Dim col As Integer = Array.IndexOf(bands, DT.Rows(X)(5).ToString) + 1
            If col = 0 Then col = 11
            For Each bandCol As Integer In New Integer() {col, 12}
                qsos(bandCol) += 1
                For a As Integer = 0 To 4
                    Dim v As String = DT.Rows(X)(awardCol(a)).ToString
                    ' A missing value (and DXCC "000", no country) is not an award entity.
                    If v <> "" And v <> "000" Then seen(a, bandCol).Add(v)
                Next
            Next
        Next

        With DataGridView3
            For bandCol As Integer = 1 To 12
                .Rows(0).Cells(bandCol).Value = qsos(bandCol)
                For a As Integer = 0 To 4
                    .Rows(a + 1).Cells(bandCol).Value = seen(a, bandCol).Count
                Next
            Next
            .ClearSelection()
        End With

        Chart_1()
        Chart_2()
        Chart_3()
        Chart_4()
        DatagridColor()
    End Sub

End Class
