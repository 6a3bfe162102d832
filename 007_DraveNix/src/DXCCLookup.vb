' Shows a grid of logged modes against amateur bands for one DXCC entity, and opens a list of
' contacts for a clicked cell. Load fills one row for each distinct mode in TBLNewLog and adds
' thirteen band columns. It keeps DXCCRows and DXCCColumns in step with the grid's row and column
' indexes. ClearGrid blanks every band cell but keeps the modes. A cell click splits lblCountry
' into a name and a DXCC number, passes them with the band and mode through DXCCLookupPushVar, and
' reopens DXCCLookupDisp, while window geometry is read back on load and stored on close.
Imports System.ComponentModel
Imports System.Data.SQLite

Public Class DXCCLookup
    ''' <summary>
    ''' Set on each non-empty cell click from the text after the last dash in lblCountry, while
    ''' CountryName gets the trimmed text before that dash.
    ''' </summary>
    Public DXCCiD As String
    Public CountryName As String
    Private Sub DXCCLookup_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim readerCountryList As SQLiteDataReader = Nothing
        Dim sql As String = ""
        Dim iModeCount As Short
        Dim sMode As String
        Dim i As Integer

        Try
            ' The shared connection is opened only when it is closed, so a connection already open
            ' elsewhere is reused as it is.
            If connection.State = ConnectionState.Closed Then connection.Open()

            Using cmdLookupCountyMode As New SQLiteCommand(connection)
                sql = "SELECT DISTINCT MODE from TBLNewLog ORDER BY MODE ASC"
                cmdLookupCountyMode.CommandText = sql
                readerCountryList = cmdLookupCountyMode.ExecuteReader

                ' DXCCRows is zero-based and follows the row order, so DXCCRows(n) names the mode
                ' in grid row n, and a null mode becomes an empty-string row.
                iModeCount = 0
                While readerCountryList.Read()
                    sMode = ""
                    If Not IsDBNull(readerCountryList.Item("MODE")) Then
                        sMode = readerCountryList.Item("MODE")
                    End If
                    CountryGrid.Rows.Add(sMode) ' one value: the grid has only the Mode column yet (Mono refuses extra values)
                    DXCCRows(iModeCount) = sMode
                    iModeCount = iModeCount + 1
                End While

                readerCountryList.Close()
                cmdLookupCountyMode.Dispose()
                readerCountryList = Nothing
            End Using

            ' Band columns start at grid index 1 because column 0 holds the mode, and
            ' DXCCColumns(k) is kept equal to the name of grid column k, from 1 for 160M to 13 for
            ' 70CM.
            CountryGrid.Columns.Add("160M", "160M")
            DXCCColumns(1) = "160M"
            CountryGrid.Columns.Add("80M", "80M")
            DXCCColumns(2) = "80M"

            CountryGrid.Columns.Add("60M", "60M")
            DXCCColumns(3) = "60M"

            CountryGrid.Columns.Add("40M", "40M")
            DXCCColumns(4) = "40M"

            CountryGrid.Columns.Add("30M", "30M")
            DXCCColumns(5) = "30M"

            CountryGrid.Columns.Add("20M", "20M")
            DXCCColumns(6) = "20M"

            CountryGrid.Columns.Add("17M", "17M")
            DXCCColumns(7) = "17M"

            CountryGrid.Columns.Add("15M", "15M")
            DXCCColumns(8) = "15M"

            CountryGrid.Columns.Add("12M", "12M")
            DXCCColumns(9) = "12M"

            CountryGrid.Columns.Add("10M", "10M")
            DXCCColumns(10) = "10M"

            CountryGrid.Columns.Add("6M", "6M")
            DXCCColumns(11) = "6M"

            CountryGrid.Columns.Add("2M", "2M")
            DXCCColumns(12) = "2M"

            CountryGrid.Columns.Add("70CM", "70CM")
            DXCCColumns(13) = "70CM"

            ' Starting at 1 lets the mode column keep its own width.
            For i = 1 To CountryGrid.Columns.Count - 1
                CountryGrid.Columns(i).Width = 40
            Next i

            RestoreWindowPosition()

        Catch ex As Exception
            ' On any failure the reader is closed and the window is still placed, so the form
            ' opens with whatever rows and columns were added before the error.
            If readerCountryList IsNot Nothing Then readerCountryList.Close()
            readerCountryList = Nothing
            MsgBox(ex.Message)
            RestoreWindowPosition()
        End Try
    End Sub
    ''' <summary>
    ''' Blanks every band cell in every row, starting at column 1 so the mode names stay, and
    ''' empties the country label.
    ''' </summary>
    Public Sub ClearGrid()
        Dim iRowCount As Integer
        Dim iColumnCount As Integer

        For iRowCount = 0 To CountryGrid.RowCount - 1
            For iColumnCount = 1 To CountryGrid.ColumnCount - 1
                CountryGrid.Rows(iRowCount).Cells(iColumnCount).Value = ""
            Next iColumnCount
        Next iRowCount

        lblCountry.Text = ""

    End Sub
    ''' <summary>
    ''' Reads the position and size saved under this form's own keys, where Val turns the stored
    ''' text into a number and 150, 250, 310 and 300 apply when nothing was saved.
    ''' </summary>
    Public Sub RestoreWindowPosition()
        Dim sTopEntry As String
        Dim sLeftEntry As String
        Dim sHeightEntry As String
        Dim sWidthEntry As String

        sTopEntry = "DXCCLookupWNDTop"
        sLeftEntry = "DXCCLookupWNDLeft"
        sHeightEntry = "DXCCLookupWNDHeight"
        sWidthEntry = "DXCCLookupWNDWidth"

        Me.Top = Val(GetSettings(sTopEntry, 150))
        Me.Left = Val(GetSettings(sLeftEntry, 250))
        Me.Height = Val(GetSettings(sHeightEntry, 310))
        Me.Width = Val(GetSettings(sWidthEntry, 300))

    End Sub
    ''' <summary>
    ''' The window state is always stored, but a minimized window stops there, so the saved position
    ''' and size remain those of the last normal or maximized close.
    ''' </summary>
    Public Sub SaveWindowPosition()
        Dim sTopEntry As String
        Dim sLeftEntry As String
        Dim sHeightEntry As String
        Dim sWidthEntry As String
        Dim sWindowState As String

        sWindowState = "DXCCLookupWNDWindowState"
        SaveSettings(sWindowState, Me.WindowState)

        If Me.WindowState = FormWindowState.Minimized Then Exit Sub

        sTopEntry = "DXCCLookupWNDTop"
        SaveSettings(sTopEntry, Me.Top)

        sLeftEntry = "DXCCLookupWNDLeft"
        SaveSettings(sLeftEntry, Me.Left)

        sHeightEntry = "DXCCLookupWNDHeight"
        SaveSettings(sHeightEntry, Me.Height)

        sWidthEntry = "DXCCLookupWNDWidth"
        SaveSettings(sWidthEntry, Me.Width)

    End Sub
    Private Sub DXCCLookup_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing
        SaveWindowPosition()
    End Sub

    Private Sub CountryGrid_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles CountryGrid.CellClick
        Dim iRowIndex As Integer
        Dim iColIndex As Integer
        Dim sBand As String
        Dim sMode As String
        Dim SplitLookupDisp() As String
        Dim iDashOffset As Short

        iRowIndex = e.RowIndex
        iColIndex = e.ColumnIndex

        ' A negative index means a header was clicked, which has no cell to read.
        If iRowIndex < 0 Or iColIndex < 0 Then Exit Sub

        ' Only cells holding a value open the list, since a blank or Nothing value compares equal
        ' to the empty string in VB and is ignored.
        If CountryGrid.Rows(iRowIndex).Cells(iColIndex).Value <> "" Then
            ' Closing an open list first makes the Show below load a new one, so its Load reads
            ' the values pushed here.
            If DXCCLookupDisp IsNot Nothing Then
                DXCCLookupDisp.Close()
            End If

            SplitLookupDisp = Split(lblCountry.Text, "-", , CompareMethod.Binary)
            ' The last dash splits the label: for "Canada - 1" the dash is at position 8 of 10, so
            ' the two characters after it trim to "1" and the seven before it trim to "Canada".
            iDashOffset = InStrRev(lblCountry.Text, "-", , CompareMethod.Binary)

            DXCCiD = Trim(Strings.Right(lblCountry.Text, (Len(lblCountry.Text) - iDashOffset)))

            CountryName = Trim(Strings.Left(lblCountry.Text, iDashOffset - 1))

            ' The band is the clicked column's name, such as 20M, and the mode comes from column 0
            ' of the same row.
            sBand = CountryGrid.Columns(iColIndex).Name
            sMode = CountryGrid.Rows(iRowIndex).Cells(0).Value

            ' Row 0 of DXCCLookupPushVar carries the name, id, band and mode in that order, which
            ' is the order DXCCLookupDisp_Load reads them.
            DXCCLookupPushVar(0, 0) = CountryName
            DXCCLookupPushVar(0, 1) = DXCCiD
            DXCCLookupPushVar(0, 2) = sBand
            DXCCLookupPushVar(0, 3) = sMode

            DXCCLookupDisp.Show()
        End If

    End Sub


End Class
