' Lets the user choose eight status highlight colours and six on/off colouring switches. Each
' choice is saved through SaveSettings, copied into a shared field and reflected on Form1. The
' code also maintains the BandModes table of band, mode and frequency limits in the SQLite
' database reached through Miscconnection and Misccommand. The whole plan can be replaced from a
' comma-separated .ini file inside one transaction, or edited row by row through a grid whose
' selected row is bound to six text boxes. Misccommand is shared by all of these methods, so each
' sets its own CommandText, and those that bind values clear the parameter list first.
Imports System.Data.SQLite
Imports System.IO

Partial Public Class ConfigurationsOSH
    Inherits System.Windows.Forms.Form

    'To keep track of Current Data Bindings


    Private Sub ColorStatus0_Click(sender As Object, e As EventArgs) _
        Handles ColorStatus0.Click, ColorStatus1.Click, ColorStatus2.Click, ColorStatus3.Click, ColorStatus4.Click, ColorStatus5.Click, ColorStatus6.Click, ColorStatus7.Click

        ' The Tag of each ColorStatus label holds its index, 0 to 7, which picks the setting name
        ' below; a sender that is not a Label leaves ItemTag at its default of 0.
        Dim clickedlabel As Label
        Dim ItemTag As Integer

        If TypeOf (sender) Is Label Then
            clickedlabel = sender
            ItemTag = clickedlabel.Tag
        End If
        Select Case ItemTag
            Case 0
                ' Each case seeds the dialog with the label's current colour. Only on OK does it
                ' update the label, the stored setting and the shared field together, so the three
                ' agree. The colour is stored as its signed ARGB integer text, so opaque red is
                ' saved as "-65536".
                ColorDialog.Color = ColorStatus0.BackColor
                If ColorDialog.ShowDialog() = DialogResult.OK Then
                    ColorStatus0.BackColor = ColorDialog.Color
                    SaveSettings("NewCountryColor", ColorDialog.Color.ToArgb.ToString)
                    NewCountryColor = ColorDialog.Color
                End If
            Case 1
                ColorDialog.Color = ColorStatus1.BackColor
                If ColorDialog.ShowDialog() = DialogResult.OK Then
                    ColorStatus1.BackColor = ColorDialog.Color
                    SaveSettings("CountryBandColor", ColorDialog.Color.ToArgb.ToString)
                    CountryBandColor = ColorDialog.Color
                End If
            Case 2
                ColorDialog.Color = ColorStatus2.BackColor
                If ColorDialog.ShowDialog() = DialogResult.OK Then
                    ColorStatus2.BackColor = ColorDialog.Color
                    SaveSettings("CountryModeColor", ColorDialog.Color.ToArgb.ToString)
                    CountryModeColor = ColorDialog.Color
                End If
            Case 3
                ColorDialog.Color = ColorStatus3.BackColor
                If ColorDialog.ShowDialog() = DialogResult.OK Then
                    ColorStatus3.BackColor = ColorDialog.Color
                    SaveSettings("CountryBandModeColor", ColorDialog.Color.ToArgb.ToString)
                    CountryBandModeColor = ColorDialog.Color
                End If
            Case 4
                ColorDialog.Color = ColorStatus4.BackColor
                If ColorDialog.ShowDialog() = DialogResult.OK Then
                    ColorStatus4.BackColor = ColorDialog.Color
                    SaveSettings("NewBandModeColor", ColorDialog.Color.ToArgb.ToString)
                    NewBandModeColor = ColorDialog.Color
                End If
            Case 5
                ColorDialog.Color = ColorStatus5.BackColor
                If ColorDialog.ShowDialog() = DialogResult.OK Then
                    ColorStatus5.BackColor = ColorDialog.Color
                    SaveSettings("NewBandColor", ColorDialog.Color.ToArgb.ToString)
                    NewBandColor = ColorDialog.Color
                End If
            Case 6
                ColorDialog.Color = ColorStatus6.BackColor
                If ColorDialog.ShowDialog() = DialogResult.OK Then
                    ColorStatus6.BackColor = ColorDialog.Color
                    SaveSettings("NewModeColor", ColorDialog.Color.ToArgb.ToString)
                    NewModeColor = ColorDialog.Color
                End If
            Case 7
                ColorDialog.Color = ColorStatus7.BackColor
                If ColorDialog.ShowDialog() = DialogResult.OK Then
                    ColorStatus7.BackColor = ColorDialog.Color
                    SaveSettings("DupeWorkedBeforeColor", ColorDialog.Color.ToArgb.ToString)
                    DupeWorkedBeforeColor = ColorDialog.Color
                End If
        End Select

    End Sub

    ''' <summary>
    ''' These handlers are bound to Click rather than CheckedChanged, so setting Checked from code
    ''' does not save anything. By the time Click is raised the box has already toggled, so Checked
    ''' holds the new state. All six switch handlers save the setting, copy it into the shared flag,
    ''' and show or hide the matching colour key on Form1 when that form exists.
    ''' </summary>
    Private Sub chkEnableStationBandModeColoring_CheckedChanged(sender As Object, e As EventArgs) Handles chkEnableStationBandModeColoring.Click

        SaveSettings("EnableStationBandModeColoring", chkEnableStationBandModeColoring.Checked)
        EnableStationBandModeColoring = chkEnableStationBandModeColoring.Checked
        If Form1 IsNot Nothing Then
            Form1.Color5.Visible = chkEnableStationBandModeColoring.Checked
        End If


    End Sub

    Private Sub chkEnableStationBandColoring_CheckedChanged(sender As Object, e As EventArgs) Handles chkEnableStationBandColoring.Click
        SaveSettings("EnableStationBandColoring", chkEnableStationBandColoring.Checked)
        EnableStationBandColoring = chkEnableStationBandColoring.Checked
        If Form1 IsNot Nothing Then
            Form1.Color6.Visible = chkEnableStationBandColoring.Checked
        End If

    End Sub

    Private Sub chkEnableStationModeColoring_CheckedChanged(sender As Object, e As EventArgs) Handles chkEnableStationModeColoring.Click
        SaveSettings("EnableStationModeColoring", chkEnableStationModeColoring.Checked)
        EnableStationModeColoring = chkEnableStationModeColoring.Checked
        If Form1 IsNot Nothing Then
            Form1.Color8.Visible = chkEnableStationModeColoring.Checked
        End If
    End Sub

    Private Sub chkEnableCountryBandColoring_CheckedChanged(sender As Object, e As EventArgs) Handles chkEnableCountryBandColoring.Click
        SaveSettings("EnableCountryBandColoring", chkEnableCountryBandColoring.Checked)
        EnableCountryBandColoring = chkEnableCountryBandColoring.Checked
        If Form1 IsNot Nothing Then
            Form1.Color2.Visible = chkEnableCountryBandColoring.Checked
        End If

    End Sub

    Private Sub chkEnableCountryModeColoring_CheckedChanged(sender As Object, e As EventArgs) Handles chkEnableCountryModeColoring.Click

        SaveSettings("EnableCountryModeColoring", chkEnableCountryModeColoring.Checked)
        EnableCountryModeColoring = chkEnableCountryModeColoring.Checked
        If Form1 IsNot Nothing Then
            Form1.Color3.Visible = chkEnableCountryModeColoring.Checked
        End If

    End Sub

    Private Sub chkEnableCountryBandModeColoring_CheckedChanged(sender As Object, e As EventArgs) Handles chkEnableCountryBandModeColoring.Click
        SaveSettings("EnableCountryBandModeColoring", chkEnableCountryBandModeColoring.Checked)
        EnableCountryBandModeColoring = chkEnableCountryBandModeColoring.Checked
        If Form1 IsNot Nothing Then
            Form1.Color4.Visible = chkEnableCountryBandModeColoring.Checked
        End If
    End Sub

    Private Sub mnuLoadFreqFromFile_Click(sender As Object, e As EventArgs) Handles mnuLoadFreqFromFile.Click

        LoadBandPlanfromFile()

    End Sub

    ''' <summary>
    ''' Replaces every row of BandModes with the records of a user-chosen file. Each data line is
    ''' Band,Mode,LowFreq,HighFreq,Report,RadioMode. The delete and all inserts share one
    ''' transaction, so any insert that throws makes the whole load roll back.
    ''' </summary>
    Public Sub LoadBandPlanfromFile()

        Dim strSQL As String = ""
        Dim strFileName As String = ""
        Dim strData As String = Nothing
        Dim blnFailed As Boolean = False

        ' The connection is opened before the dialog appears, so it is already open even when the
        ' user cancels.
        If Miscconnection.State = ConnectionState.Closed Then
            Miscconnection.Open()
        End If

        'prompt the user for the name of the band plan file to open
        OpenFileDialog.InitialDirectory = Application.StartupPath
        OpenFileDialog.Filter = ".ini Files (*.ini*)|*.ini"
        OpenFileDialog.FileName = "BandModes.ini"

        'if the user selected a file, open it and put it into the db.
        If OpenFileDialog.ShowDialog() = DialogResult.OK Then
            strFileName = OpenFileDialog.FileName

        End If

        ' A cancelled dialog leaves the name empty, so the method stops here before any
        ' transaction starts and the table is untouched.
        If strFileName = Nothing Or strFileName = "" Then
            MsgBox("There was an issue with the file you are trying to load. Plase try again.", , "File Open Error!")
            Exit Sub
        End If

        'grab the file contents
        Using fs As New FileStream(strFileName, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
            Using sr As New StreamReader(fs)
                strData = sr.ReadToEnd()
            End Using
        End Using

        Misccommand.Parameters.Clear()
        ' BEGIN runs before DeleteBandplan so the delete belongs to the same transaction and a
        ' ROLLBACK restores the old rows.
        Misccommand.CommandText = "BEGIN TRANSACTION"
        Misccommand.ExecuteNonQuery()

        'Clean up any previous records in the BandModes.
        Call DeleteBandplan()

        'Spit the file into records to take care of one record at a time.

        Dim bands() As String = Split(Replace(strData, vbCrLf, vbLf), vbLf)
        For i As Integer = 0 To UBound(bands)
            ' Skipped are lines starting with ":", empty lines (including the one after a trailing
            ' newline) and any line containing "BAND", such as a header.
            If Microsoft.VisualBasic.Left(bands(i), 1) = ":" Or bands(i) = "" Or InStr(bands(i), "BAND") > 0 Then
                Continue For
            End If


            'seperate the fields in the record so they can be inserted into the db
            Dim strh() As String = Split(bands(i), ",")

            Try

                strSQL = "INSERT INTO BandModes(Band, Mode, LowFreq, HighFreq, Report, RadioMode) " &
                         "VALUES (@Band, @Mode, @LowFreq, @HighFreq, @Report, @RadioMode)"

                With Misccommand
                    .Parameters.Clear()
                    .CommandText = strSQL
                    .Parameters.AddWithValue("@Band", strh(0))
                    .Parameters.AddWithValue("@Mode", strh(1))
                    .Parameters.AddWithValue("@LowFreq", strh(2))
                    .Parameters.AddWithValue("@HighFreq", strh(3))
                    .Parameters.AddWithValue("@Report", strh(4))
                    .Parameters.AddWithValue("@RadioMode", strh(5))

                    ' Insert new record into table
                    Dim returnvalue As Integer = .ExecuteNonQuery

                    If returnvalue = -1 Then
                        MessageBox.Show("Data was not saved!", " Fail to save data.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Else
                    End If

                End With


            Catch ex As Exception
                ' A failing line does not stop the loop; later lines are still tried and logged,
                ' but this flag forces the rollback below.
                blnFailed = True
                DebugLog("FrequencySetup-LoadBandplanFromFile - Error!", ex.Message + vbCrLf + ex.StackTrace)
            End Try

        Next
        ' ROLLBACK undoes the delete and every insert, so the table is left as it was before the
        ' file was chosen.
        If blnFailed Then
            Misccommand.Parameters.Clear()
            Misccommand.CommandText = "ROLLBACK"
            Misccommand.ExecuteNonQuery()
            MessageBox.Show("Band Limits were not re-loaded. The previous band plan has been kept.", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        Misccommand.Parameters.Clear()
        Misccommand.CommandText = "COMMIT"
        Misccommand.ExecuteNonQuery()
        ' This message is shown only when every line was stored.
        MessageBox.Show("Band Limits has been successfully re-loaded.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)

    End Sub


    ''' <summary>
    ''' Empties BandModes. Errors are logged and not rethrown, so a caller such as
    ''' LoadBandPlanfromFile carries on as if the delete succeeded. Only CommandText is set, because
    ''' the DELETE has no placeholders.
    ''' </summary>
    Public Sub DeleteBandplan()
        Try

            If Miscconnection.State = ConnectionState.Closed Then
                Miscconnection.Open()
            End If

            Dim sSql As String = "DELETE FROM BandModes"
            Misccommand.CommandText = sSql

            ' Delete record in table
            Dim returnvalue As Integer = Misccommand.ExecuteNonQuery

            ' For a DELETE, ExecuteNonQuery returns the number of rows removed, so 0 just means
            ' the table was already empty.
            If returnvalue = -1 Then
                Debug.Print("Error Qso's not Deleted!")
            Else
                Debug.Print("BandPlan Deleted!")
            End If


        Catch ex As Exception
            DebugLog("FrequencySetup-DeleteBandplan - Error!", ex.Message + vbCrLf + ex.StackTrace)
        End Try

    End Sub


    ''' <summary>
    ''' Copies BandModes into the BandModes array, one row per record, with Band, Mode, LowFreq,
    ''' HighFreq, Report and RadioMode at indexes 0 to 5. ReDim creates TotBandEntries+1 rows, so
    ''' TotBandEntries must already hold the current count; UpdateDataBindings sets it before
    ''' calling here. For example, with 40 records and TotBandEntries = 40, rows 0 to 39 are filled
    ''' and row 40 stays cleared.
    ''' </summary>
    Public Sub LoadBandLimits()

        Dim SQL As String
        Dim idx As Long
        Dim dr As SQLiteDataReader = Nothing

        Try

            If Miscconnection.State = ConnectionState.Closed Then
                Miscconnection.Open()
            End If

            SQL = "SELECT * FROM BandModes order by LowFreq DESC"  'Bands are always in low to high order so we have to use the table in this sort
            ' order (High to low freq) when searching for the proper band.

            Misccommand.CommandText = SQL
            dr = Misccommand.ExecuteReader

            ' idx starts at -1 and each record is written to idx+1 before the increment, so the
            ' first record lands in row 0 and idx ends on the last filled row.
            idx = -1
            ReDim BandModes(TotBandEntries, 5)

            'Clear all the data from the array so there isn't any old data hangling around in memory.
            Array.Clear(BandModes, 0, BandModes.Length)

            While dr.Read
                BandModes(idx + 1, 0) = dr("Band")
                BandModes(idx + 1, 1) = dr("Mode")
                BandModes(idx + 1, 2) = dr("LowFreq")
                BandModes(idx + 1, 3) = dr("HighFreq")
                BandModes(idx + 1, 4) = dr("Report")
                BandModes(idx + 1, 5) = dr("RadioMode")
                idx = idx + 1
            End While

        Catch ex As Exception
            DebugLog("FrequencySetup-LoadBandLimits Error", ex.Message + vbCrLf + ex.StackTrace)
        Finally
            ' The reader is closed even after an error, before Misccommand is reused by another
            ' method.
            If dr IsNot Nothing Then
                dr.Close()
            End If
        End Try

    End Sub


    ''' <summary>
    ''' Loading the settings page only needs the grid, the text boxes and the array refreshed, which
    ''' UpdateDataBindings does.
    ''' </summary>
    Private Sub FrequencyLoadSettings()
        UpdateDataBindings()
    End Sub

    ' Data Binding
    Private Sub UpdateDataBindings()

        ' Rebuilds the grid and text box bindings from a fresh copy of BandModes, then refreshes
        ' the row count and the in-memory array. The fill uses its own command on Miscconnection,
        ' while NumBandEntries and LoadBandLimits then reuse Misccommand.
        If Miscconnection.State = ConnectionState.Closed Then
            Miscconnection.Open()
        End If

        ' Retrieve data and fill DataSet

        Using da As SQLiteCommand = New SQLiteCommand(Miscconnection)
            da.CommandText = "SELECT * FROM BandModes order by LowFreq DESC "
            Dim adapter As SQLiteDataAdapter = New SQLiteDataAdapter(da)
            Dim ds As DataSet = New DataSet()
            adapter.Fill(ds, "BandModes")
            ' Old bindings must go before new ones are added, because a text box cannot bind its
            ' Text property twice and Add would throw.
            ClearDataBindings()

            ' Bind the Band Modes to BandModes table
            bindingSrc = New BindingSource()
            ' The grid and the six text boxes share this one BindingSource, so selecting a grid
            ' row shows that row's values in the boxes.
            bindingSrc.DataSource = ds.Tables("BandModes")
            DataGridView.Enabled = True
            DataGridView.DataSource = bindingSrc
            DataGridView.SelectionMode = DataGridViewSelectionMode.FullRowSelect

            txtBand.DataBindings.Add("Text", bindingSrc, "Band")
            txtMode.DataBindings.Add("Text", bindingSrc, "Mode")
            txtLowFreq.DataBindings.Add("Text", bindingSrc, "LowFreq")
            txtHighFreq.DataBindings.Add("Text", bindingSrc, "HighFreq")
            txtReport.DataBindings.Add("Text", bindingSrc, "Report")
            txtRadioMode.DataBindings.Add("Text", bindingSrc, "RadioMode")

            ' The count is taken before LoadBandLimits because that method sizes the array from
            ' TotBandEntries.
            TotBandEntries = NumBandEntries()
            Label16.Text = "Total Entries: " & TotBandEntries
            LoadBandLimits()

        End Using
    End Sub

    ''' <summary>
    ''' Returns the number of BandModes rows; the ORDER BY does not change the single count row. The
    ''' result must fit a Short, which tops out at 32767. The reader is closed before returning so
    ''' Misccommand can run again.
    ''' </summary>
    Private Function NumBandEntries() As Short

        Dim dr As SQLiteDataReader = Nothing
        Dim SQL As String = "Select count(*) as TotRecs FROM BandModes order by LowFreq"

        Misccommand.CommandText = SQL

        dr = Misccommand.ExecuteReader
        dr.Read()

        NumBandEntries = dr("TotRecs")
        dr.Close()
        Return NumBandEntries
    End Function

    ''' <summary>
    ''' Captures the selected row's trimmed values from the bound boxes. btnSave later uses
    ''' CurrentBand, CurrentMode and CurrentLowFreq to find the row as it was before editing,
    ''' because by then the boxes hold the new values.
    ''' </summary>
    Private Sub DataGridView_SelectionChanged(sender As Object, e As EventArgs) Handles DataGridView.SelectionChanged
        CurrentBand = txtBand.Text.Trim
        CurrentMode = txtMode.Text.Trim
        CurrentLowFreq = txtLowFreq.Text.Trim
        CurrentHighFreq = txtHighFreq.Text.Trim
        CurrentReport = txtReport.Text.Trim
        CurrentRadioMode = txtRadioMode.Text.Trim

    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Try
            ' Val reads the leading number of each box, so "14.070" gives 14.07 and text with no
            ' number gives 0. Equal or reversed limits are rejected before any SQL is built, and
            ' that includes two empty boxes, since 0 = 0.
            If Val(txtLowFreq.Text) = Val(txtHighFreq.Text) Or Val(txtHighFreq.Text) < Val(txtLowFreq.Text) Then
                MsgBox("High Frequency must be greater than Low Frequency", , "Frequency Error")
                Exit Sub
            End If

            ' The Add New button reads "Cancel" only while adding, which selects INSERT; otherwise
            ' the selected row is updated.
            If btnAddNew.Text.Equals("Cancel") Then
                ' Add new entry
                dbCommand = "INSERT"

                Sql = "INSERT INTO BandModes(Band, Mode, LowFreq, HighFreq, Report, RadioMode)" &
                        "VALUES (@Band, @Mode, @LowFreq, @HighFreq, @Report, @RadioMode)"

                ' AddCmdParameters copies Sql into CommandText, so Sql has to be assigned first.
                AddCmdParameters()
            Else

                ' The no-op "Band = Band" gives every following ", column = @value" fragment
                ' something to follow, so the SET list stays valid whichever boxes are filled. An
                ' empty box leaves its column unchanged. For example, with only LowFreq filled the
                ' command is "SET Band = Band, LowFreq = @LowFreq WHERE ...".
                Sql = "UPDATE BandModes SET Band = Band"

                ' Update entry
                Misccommand.Parameters.Clear()

                If Not txtBand.Text = "" Then
                    Sql += ", Band = @Band"
                    Misccommand.Parameters.AddWithValue("@Band", txtBand.Text.Trim)
                End If
                If Not txtMode.Text = "" Then
                    Sql += ", Mode = @Mode"
                    Misccommand.Parameters.AddWithValue("@Mode", txtMode.Text.Trim)
                End If
                If Not txtLowFreq.Text = "" Then
                    Sql += ", LowFreq = @LowFreq"
                    Misccommand.Parameters.AddWithValue("@LowFreq", txtLowFreq.Text.Trim)
                End If
                If Not txtHighFreq.Text = "" Then
                    Sql += ", HighFreq = @HighFreq"
                    Misccommand.Parameters.AddWithValue("@HighFreq", txtHighFreq.Text.Trim)
                End If
                If Not txtReport.Text = "" Then
                    Sql += ", Report = @Report"
                    Misccommand.Parameters.AddWithValue("@Report", txtReport.Text.Trim)
                End If
                If Not txtRadioMode.Text = "" Then
                    Sql += ", RadioMode = @RadioMode"
                    Misccommand.Parameters.AddWithValue("@RadioMode", txtRadioMode.Text.Trim)
                End If

                ' Matching on the values captured at selection lets an edit of Band, Mode or
                ' LowFreq still find the original row. Every row sharing those three values is
                ' updated. If() turns a capture that is Nothing, as before any selection, into an
                ' empty string.
                Sql += " WHERE Band = @CurrentBand and Mode = @CurrentMode And LowFreq = @CurrentLowFreq"
                Misccommand.Parameters.AddWithValue("@CurrentBand", If(CurrentBand, ""))
                Misccommand.Parameters.AddWithValue("@CurrentMode", If(CurrentMode, ""))
                Misccommand.Parameters.AddWithValue("@CurrentLowFreq", If(CurrentLowFreq, ""))
                Misccommand.CommandText = Sql

            End If
            ' Update or Insert entry for table
            If Miscconnection.State = ConnectionState.Closed Then
                Miscconnection.Open()
            End If
            ' Both branches leave the command and its parameters ready on Misccommand. The reopen
            ' check above is needed because btnDelete closes the connection when it finishes.
            Dim returnvalue As Integer = Misccommand.ExecuteNonQuery

            ' On success the grid is rebound and add mode ends; LoadBandLimits below reloads the
            ' array whatever the outcome.
            If returnvalue = -1 Then
                MessageBox.Show("Band/Modes entry not saved!", " Fail to save data.", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else
                MessageBox.Show("Band/Modes Entry Saved.", "Entry Saved!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                UpdateDataBindings()
                btnAddNew.Text = "Add New"
            End If

            LoadBandLimits()

        Catch ex As Exception
            DebugLog("FrequencySetup-btnSave - Error!", ex.Message + vbCrLf + ex.StackTrace)
        End Try

    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click

        Try
            ' Delete does nothing while adding, since the boxes then hold unsaved values rather
            ' than an existing row.
            If Not btnAddNew.Text = "Cancel" Then
                ' Delete Entry

                If Miscconnection.State = ConnectionState.Closed Then
                    Miscconnection.Open()
                End If

                dbCommand = "DELETE"

                ' Report and RadioMode are not part of the match, so every row equal in Band,
                ' Mode, LowFreq and HighFreq is removed together.
                Sql = "DELETE FROM BandModes" &
                                " WHERE Band = @Band" &
                                " AND Mode = @Mode" &
                                " AND LowFreq = @LowFreq" &
                                " AND HighFreq = @HighFreq"

                Misccommand.Parameters.Clear()
                Misccommand.CommandText = Sql
                Misccommand.Parameters.AddWithValue("@Band", txtBand.Text.Trim)
                Misccommand.Parameters.AddWithValue("@Mode", txtMode.Text.Trim)
                Misccommand.Parameters.AddWithValue("@LowFreq", txtLowFreq.Text.Trim)
                Misccommand.Parameters.AddWithValue("@HighFreq", txtHighFreq.Text.Trim)

                Dim returnvalue As Integer = Misccommand.ExecuteNonQuery

                ' A count below 1 means no row matched; the grid is rebound either way so it shows
                ' the table as it now is.
                If returnvalue < 1 Then
                    MessageBox.Show("Band/Modes Entry Not Deleted. Error Happened.", "Entry Deleted!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    UpdateDataBindings()
                Else
                    MessageBox.Show("Band/Modes Entry Deleted.", "Entry Deleted!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    UpdateDataBindings()
                End If

            End If

        Catch ex As Exception
            MessageBox.Show("Error: " & ex.Message.ToString, "Error Message", MessageBoxButtons.OK, MessageBoxIcon.Error)
            DebugLog("FrequencySetup-btnDelete Band/Modes Entry - Error", ex.Message + " - " + ex.StackTrace)
        Finally
            ' The shared connection is always closed here, which is why the other methods reopen
            ' it whenever they find it closed.
            dbCommand = ""
            Miscconnection.Close()
        End Try
    End Sub

    ' Add New Entry

    Private Sub btnAddNew_Click(sender As Object, e As EventArgs) Handles btnAddNew.Click

        ' Toggles add mode. Entering it clears and disables the grid so a new selection cannot
        ' rebind the boxes. Cancelling simply rebinds, which puts back the selected row's values.
        With btnAddNew
            If .Text.Equals("Add New") Then
                .Text = "Cancel"
                DataGridView.ClearSelection()
                DataGridView.Enabled = False
            Else
                .Text = "Add New"
                UpdateDataBindings()
                Exit Sub
            End If
        End With

        ' Bindings are removed before the boxes are blanked, so what is typed for the new entry is
        ' not written back into the previously selected row.
        For Each ctl As Control In grpGroupBox1.Controls
            If TypeOf ctl Is TextBox Then
                Dim txteditor As TextBox = TryCast(ctl, TextBox)
                txteditor.DataBindings.Clear()
                txteditor.Text = ""
            End If
        Next

        txtBand.Focus()

    End Sub

    ''' <summary>
    ''' Fills the six INSERT placeholders from the trimmed boxes, passing every value as text.
    ''' </summary>
    Private Sub AddCmdParameters()
        Misccommand.Parameters.Clear()
        Misccommand.CommandText = Sql
        Misccommand.Parameters.AddWithValue("@Band", txtBand.Text.Trim)
        Misccommand.Parameters.AddWithValue("@Mode", txtMode.Text.Trim)
        Misccommand.Parameters.AddWithValue("@LowFreq", txtLowFreq.Text.Trim)
        Misccommand.Parameters.AddWithValue("@HighFreq", txtHighFreq.Text.Trim)
        Misccommand.Parameters.AddWithValue("@Report", txtReport.Text.Trim)
        Misccommand.Parameters.AddWithValue("@RadioMode", txtRadioMode.Text.Trim)
    End Sub

    ''' <summary>
    ''' Touches only text boxes placed directly inside grpGroupBox1, so the six bound boxes must sit
    ''' in that group box for UpdateDataBindings to rebind them without error.
    ''' </summary>
    Private Sub ClearDataBindings()

        For Each ctl As Control In grpGroupBox1.Controls
            If TypeOf ctl Is TextBox Then
                Dim txteditor As TextBox = TryCast(ctl, TextBox)
                txteditor.DataBindings.Clear()
                txteditor.Text = ""
            End If
        Next

    End Sub

End Class
