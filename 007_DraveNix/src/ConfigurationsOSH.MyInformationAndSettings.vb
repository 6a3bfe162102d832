' Maintains the operator's own station profiles in the SQLite MyInformation table and the keyer
' and interface settings shown beside them on this configuration form. The save and delete
' handlers share the form-level command, Sql and dbCommand fields: a handler sets dbCommand and
' Sql, fills the parameters, executes the command, and its Finally block clears dbCommand again.
' The save handler reads the "Add New"/"Cancel" caption of AddNewButtonMyInformation to choose
' between updating the selected row and inserting a new one. The active profile is stored through
' SaveSettings as callsign, hyphen, ID, and is read back when the grid selection changes. CW keyer
' serial settings go to a ten-line text file whose line order Save_Settings and Load_Settings must
' keep in step.
Imports System.Data.SQLite
Imports System.IO

Partial Public Class ConfigurationsOSH
    Inherits Form

    Private Sub PIAddCmdParameters()
        '********************************************************************
        '* USED TO CENTRALIZE THE PARAMETERS AND AVIOD DOUPLICATE CODE LINES
        '********************************************************************

        'Set the command string text
        command.Parameters.Clear()  'clear the parameters so that not copied excess in the updatequery statment     
        command.CommandText = Sql
        command.Parameters.AddWithValue("@MYCALL", TxtMYCALL.Text.Trim)
        command.Parameters.AddWithValue("@MYOPNAME", TxtMYOPNAME.Text.Trim)
        command.Parameters.AddWithValue("@iNDIRIZZO", TxtiNDRIZZO.Text.Trim)
        command.Parameters.AddWithValue("@CITTA", TxtCITTA.Text.Trim)
        command.Parameters.AddWithValue("@PAESE", TxtPAESE.Text.Trim)
        command.Parameters.AddWithValue("@EMAIL", TxtEMAIL.Text.Trim)
        command.Parameters.AddWithValue("@CLASSELICENZA", TxtCLASSELICENZA.Text.Trim)
        command.Parameters.AddWithValue("@STAZIONERTX1", TxtSTAZIONERTX1.Text.Trim)
        command.Parameters.AddWithValue("@STAZIONERTX2", TxtSTAZIONERTX2.Text.Trim)
        command.Parameters.AddWithValue("@ANTENNA", TxtANTENNA.Text.Trim)
        command.Parameters.AddWithValue("@STAZIONEARRL", TxtSTAZIONEARRL.Text.Trim)
        command.Parameters.AddWithValue("@CLUB", TxtCLUB.Text.Trim)
        command.Parameters.AddWithValue("@MYLOCATORE", TxtMYLOCATORE.Text.Trim)
        command.Parameters.AddWithValue("@LATITUDINE", TxtLATITUDINE.Text.Trim)
        command.Parameters.AddWithValue("@LONGITUDINE", TxtLONGITUDINE.Text.Trim)
        command.Parameters.AddWithValue("@User", TxtUser.Text.Trim)
        command.Parameters.AddWithValue("@Password", TxtPassword.Text.Trim)
        command.Parameters.AddWithValue("@UserLotw", TxtUserLotw.Text.Trim)
        command.Parameters.AddWithValue("@Password_Lotw", TxtPassword_Lotw.Text.Trim)
        command.Parameters.AddWithValue("@Antenna2", TxtAntenna2.Text.Trim)
        command.Parameters.AddWithValue("@UserEqsl", TxtUserEqsl.Text.Trim)
        command.Parameters.AddWithValue("@Pass_Eqsl", TxtPass_Eqsl.Text.Trim)

        ' ToUpper makes the test case-insensitive, so "update" also adds @ID.
        If dbCommand.ToUpper = "UPDATE" Then command.Parameters.AddWithValue("@ID", IDTextBox.Text.Trim)

    End Sub

    ''' <summary>
    ''' Saves the form's text boxes. The caption of AddNewButtonMyInformation picks the statement:
    ''' "Add New" means a shown record is being edited and gets an UPDATE, and "Cancel" means the
    ''' form is in add mode and gets an INSERT. After a successful save the caption goes back to
    ''' "Add New", so the next save is an update again.
    ''' </summary>
    Private Sub btnSaveMyInformation_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSaveMyInformation.Click
        ' SAVE MY INFORMATION

        'SAVE ALL TEXTBOX
        If connection.State = ConnectionState.Closed Then connection.Open()

        ' An Exit Sub inside this Try still runs the Finally block, so dbCommand is cleared on
        ' every way out.
        Try

            If AddNewButtonMyInformation.Text = "Add New" Then

                ' With no ID there is no row for the WHERE clause to match, so the update stops
                ' before anything is built.
                If IDTextBox.Text.Trim = "" Or String.IsNullOrEmpty(IDTextBox.Text.Trim) Then

                    MsgBox("Please select an item.")
                    Exit Sub
                Else
                    ' MessageBoxDefaultButton.Button2 makes No the default, so pressing Enter
                    ' cancels the update.
                    Dim reply As DialogResult = MessageBox.Show("ID: " & IDTextBox.Text.Trim & "--> Do you want to update the selected record?", "(Update)", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
                    If reply = Windows.Forms.DialogResult.No Then Exit Sub
                    dbCommand = "UPDATE"

                    ' The SET list is built only from the boxes that hold text, so an emptied box
                    ' leaves its stored column unchanged instead of clearing it. For example, with
                    ' only MYCALL and CITTA filled the statement becomes "UPDATE MyInformation SET
                    ' MYCALL = @MYCALL, CITTA = @CITTA WHERE ID = @ID". Unlike the INSERT path,
                    ' these values are not trimmed.
                    Sql = "UPDATE MyInformation SET"
                    command.Parameters.Clear()  'clear the parameters so that not copied excess in the updatequery statment 

                    If TxtMYCALL.Text <> "" Then
                        Sql += " MYCALL = @MYCALL"
                        command.Parameters.AddWithValue("@MYCALL", TxtMYCALL.Text)
                    End If

                    If TxtMYOPNAME.Text <> "" Then
                        Sql += ", MYOPNAME = @MYOPNAME"
                        command.Parameters.AddWithValue("@MYOPNAME", TxtMYOPNAME.Text)
                    End If

                    If TxtiNDRIZZO.Text <> "" Then
                        Sql += ", iNDIRIZZO = @iNDIRIZZO"
                        command.Parameters.AddWithValue("@iNDIRIZZO", TxtiNDRIZZO.Text)
                    End If

                    If TxtCITTA.Text <> "" Then
                        Sql += ", CITTA = @CITTA"
                        command.Parameters.AddWithValue("@CITTA", TxtCITTA.Text)
                    End If
                    If TxtPAESE.Text <> "" Then
                        Sql += ", PAESE = @PAESE"
                        command.Parameters.AddWithValue("@PAESE", TxtPAESE.Text)
                    End If

                    If TxtEMAIL.Text <> "" Then
                        Sql += ", EMAIL = @EMAIL"
                        command.Parameters.AddWithValue("@EMAIL", TxtEMAIL.Text)
                    End If
                    If TxtCLASSELICENZA.Text <> "" Then
                        Sql += ", CLASSELICENZA = @CLASSELICENZA"
                        command.Parameters.AddWithValue("@CLASSELICENZA", TxtCLASSELICENZA.Text)
                    End If

                    If TxtSTAZIONERTX1.Text <> "" Then
                        Sql += ", STAZIONERTX1 = @STAZIONERTX1"
                        command.Parameters.AddWithValue("@STAZIONERTX1", TxtSTAZIONERTX1.Text)
                    End If
                    If TxtSTAZIONERTX2.Text <> "" Then
                        Sql += ", STAZIONERTX2 = @STAZIONERTX2"
                        command.Parameters.AddWithValue("@STAZIONERTX2", TxtSTAZIONERTX2.Text)
                    End If
                    If TxtANTENNA.Text <> "" Then
                        Sql += ", ANTENNA = @ANTENNA"
                        command.Parameters.AddWithValue("@ANTENNA", TxtANTENNA.Text)
                    End If

                    If TxtSTAZIONEARRL.Text <> "" Then
                        Sql += ", STAZIONEARRL = @STAZIONEARRL"
                        command.Parameters.AddWithValue("@STAZIONEARRL", TxtSTAZIONEARRL.Text)
                    End If
                    If TxtCLUB.Text <> "" Then
                        Sql += ", CLUB = @CLUB"
                        command.Parameters.AddWithValue("@CLUB", TxtCLUB.Text)
                    End If
                    If TxtMYLOCATORE.Text <> "" Then
                        Sql += ", MYLOCATORE = @MYLOCATORE"
                        command.Parameters.AddWithValue("@MYLOCATORE", TxtMYLOCATORE.Text)
                    End If
                    If TxtLATITUDINE.Text <> "" Then
                        Sql += ", LATITUDINE = @LATITUDINE"
                        command.Parameters.AddWithValue("@LATITUDINE", TxtLATITUDINE.Text)
                    End If
                    If TxtLONGITUDINE.Text <> "" Then
                        Sql += ", LONGITUDINE = @LONGITUDINE"
                        command.Parameters.AddWithValue("@LONGITUDINE", TxtLONGITUDINE.Text)
                    End If
                    If TxtUser.Text <> "" Then
                        Sql += ", User = @User"
                        command.Parameters.AddWithValue("@User", TxtUser.Text)
                    End If
                    If TxtPassword.Text <> "" Then
                        Sql += ", Password = @Password"
                        command.Parameters.AddWithValue("@Password", TxtPassword.Text)
                    End If
                    If TxtUserLotw.Text <> "" Then
                        Sql += ", UserLotw = @UserLotw"
                        command.Parameters.AddWithValue("@UserLotw", TxtUserLotw.Text)
                    End If
                    If TxtPassword_Lotw.Text <> "" Then
                        Sql += ", Password_Lotw = @Password_Lotw"
                        command.Parameters.AddWithValue("@Password_Lotw", TxtPassword_Lotw.Text)
                    End If
                    If TxtAntenna2.Text <> "" Then
                        Sql += ", Antenna2 = @Antenna2"
                        command.Parameters.AddWithValue("@Antenna2", TxtAntenna2.Text)
                    End If

                    If TxtUserEqsl.Text <> "" Then
                        Sql += ", UserEqsl = @UserEqsl"
                        command.Parameters.AddWithValue("@UserEqsl", TxtUserEqsl.Text)
                    End If
                    If TxtPass_Eqsl.Text <> "" Then
                        Sql += ", Pass_Eqsl = @Pass_Eqsl"
                        command.Parameters.AddWithValue("@Pass_Eqsl", TxtPass_Eqsl.Text)
                    End If

                    ' The WHERE clause and @ID are added last, after every optional column, so the
                    ' update only touches the row whose ID the form shows.
                    Sql += " WHERE ID = @ID"
                    command.Parameters.AddWithValue("@ID", IDTextBox.Text)
                    command.CommandText = Sql
                End If


            ElseIf AddNewButtonMyInformation.Text.Equals("Cancel") Then


                ' In add mode a No answer leaves the caption at "Cancel", so the form stays in add
                ' mode.
                Dim reply4 As DialogResult = MessageBox.Show("Do you want to add a new log record? (Y/N)", "(INSERT)", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

                If reply4 = Windows.Forms.DialogResult.Yes Then
                    dbCommand = "INSERT"

                    ' The column order here matches the order in which PIAddCmdParameters adds its
                    ' parameters.
                    Sql = "INSERT INTO MYInformation(MYCALL, MYOPNAME, iNDIRIZZO, CITTA, PAESE, EMAIL, CLASSELICENZA, STAZIONERTX1, STAZIONERTX2, ANTENNA, STAZIONEARRL, CLUB, MYLOCATORE, LATITUDINE, LONGITUDINE, User, Password,UserLotw, Password_Lotw, Antenna2, UserEqsl, Pass_Eqsl) VALUES (@MYCALL, @MYOPNAME, @iNDIRIZZO, @CITTA, @PAESE, @EMAIL, @CLASSELICENZA, @STAZIONERTX1, @STAZIONERTX2, @ANTENNA, @STAZIONEARRL, @CLUB, @MYLOCATORE, @LATITUDINE, @LONGITUDINE, @User, @Password, @UserLotw, @Password_Lotw, @Antenna2, @UserEqsl, @Pass_Eqsl)"

                    PIAddCmdParameters()
                Else
                    Exit Sub
                End If

            End If


            'Execute NonQuery to save data in SQLite database table
            Dim i As Integer = command.ExecuteNonQuery()

            ' This runs right after the command and before i is checked. For an INSERT,
            ' LastInsertRowId is used because the new row's ID is not yet in IDTextBox.
            If chkActiveID.Checked = True Then
                ' The active profile is stored as callsign, a hyphen, then ID, e.g. "CALL-3". A new
                ' record's ID is the one the INSERT just gave it.
                Dim key = "ActiveID"
                Dim value As String = TxtMYCALL.Text & "-" & If(dbCommand = "INSERT", CStr(connection.LastInsertRowId), IDTextBox.Text)
                SaveSettings(key, value)
            End If

            ' i is the count ExecuteNonQuery returns, and only -1 is reported as not saved.
            If i = -1 Then
                MessageBox.Show("Data was not saved!", " Fail to save data.", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else

                MessageBox.Show("Your SQLite " + dbCommand + " QUERY has been executed successfully.", "and SQLite Database (SAVE) : ", MessageBoxButtons.OK, MessageBoxIcon.Information)


                'Call the Load databind metod to refresh datagrid.
                UpdateDataBiding(Nothing)

                'Change the AddNew $ Save button caption in the original state
                AddNewButtonMyInformation.Text = "Add New"

            End If
            'Refresh NewLogSQLite
            NewLogSQLite.LoadSettings()

        Catch ex As Exception

            ' Any exception, from opening the connection onward, ends here. The caption is then
            ' not reset and NewLogSQLite.LoadSettings is not called.
            MessageBox.Show("Error: " + ex.Message.ToString, "Save Data", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally

            ' Clearing dbCommand keeps a stale "UPDATE" from making a later PIAddCmdParameters
            ' call add @ID.
            dbCommand = ""

        End Try

    End Sub

    ''' <summary>
    ''' Deletes the shown record only when both its callsign and its ID match. If the callsign box
    ''' was edited after the record was selected, no row matches, i is 0 and no message appears.
    ''' </summary>
    Private Sub btnDeleteMyinformation_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDeleteMyinformation.Click

        ' In add mode the text boxes hold an unsaved entry, so there is nothing to delete.
        If AddNewButtonMyInformation.Text = "Cancel" Then Exit Sub

        ' Call Delete Data procedure

        If IDTextBox.Text.Trim = "" Or String.IsNullOrEmpty(IDTextBox.Text.Trim) Then

            MsgBox("Please select an item from the list.", MsgBoxStyle.Information, "Delete Data.")

        Else

            'OPEN SQLITE CONNECTION
            If connection.State = ConnectionState.Closed Then connection.Open()

            Try
                ' As with update, No is the default button, so Enter cancels the delete.
                Dim reply3 As DialogResult = MessageBox.Show("ID: " & IDTextBox.Text.Trim & "-- Do you want to delete the selected record?", "(DELETE .", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
                If reply3 = Windows.Forms.DialogResult.No Then Exit Sub
                dbCommand = "DELETE"

                ' The table name differs only in case from MyInformation, and SQLite matches table
                ' names without regard to case.
                Sql = "DELETE FROM MYinformation WHERE MYCALL = @MYCALL AND ID = @ID"

                command.Parameters.Clear()
                command.CommandText = Sql
                command.Parameters.AddWithValue("@MYCALL", TxtMYCALL.Text.Trim)
                command.Parameters.AddWithValue("@ID", IDTextBox.Text.Trim)

                Dim i As Integer = command.ExecuteNonQuery()

                ' Only a count of exactly one row shows the success message and reloads the grid.
                If i = 1 Then
                    MessageBox.Show("Your SQL " + dbCommand + " QUERY has been executed successfully.", "Database (DELETE)", MessageBoxButtons.OK, MessageBoxIcon.Information)

                    'Call the load DataBind procedure
                    UpdateDataBiding(Nothing)
                End If

            Catch ex As Exception
                MessageBox.Show("Error: " + ex.Message.ToString, "Error Message", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally

                dbCommand = ""

            End Try

        End If
    End Sub

    ''' <summary>
    ''' The four navigation handlers move bindingSrc and then call DisplayPosition so that the
    ''' position display follows the move.
    ''' </summary>
    Private Sub BtnMoveFirst_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnMoveFirst.Click
        bindingSrc.MoveFirst()
        DisplayPosition()
    End Sub

    Private Sub BtnMovePrevius_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnMovePrevius.Click
        bindingSrc.MovePrevious()
        DisplayPosition()
    End Sub

    Private Sub btnMoveNext_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMoveNext.Click
        bindingSrc.MoveNext()
        DisplayPosition()
    End Sub

    Private Sub BtnMoveLast_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnMoveLast.Click
        bindingSrc.MoveLast()
        DisplayPosition()
    End Sub

    Private Sub TxtSTAZIONERTX_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtSTAZIONERTX1.TextChanged, TxtSTAZIONERTX2.TextChanged

    End Sub
    ''' <summary>
    ''' Stores the shown record as the active profile in "CALL-ID" form, for example "CALL-3".
    ''' DataGridView1_SelectionChanged also sets Checked in code, and when it sets it to True this
    ''' saves the same value again. Unchecking saves nothing, so the stored active profile stays.
    ''' </summary>
    Private Sub chkActiveID_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkActiveID.CheckedChanged

        If chkActiveID.Checked = True Then
            Dim key = "ActiveID"
            Dim value As String = TxtMYCALL.Text & "-" & IDTextBox.Text
            SaveSettings(key, value)
        Else
        End If
    End Sub

    Private Sub DataGridView1_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView1.SelectionChanged

        ' The default " -0" still splits into two parts, so getID(1) exists even when no active
        ' profile was ever saved.
        Dim getsettingsID As String = GetSettings("ActiveID", " -0")
        Dim getID As String() = Split(getsettingsID, "-")
        ' The check compares against the current text box contents, so it only matches once they
        ' show the selected row.
        If getID(0) = TxtMYCALL.Text And getID(1) = IDTextBox.Text Then
            chkActiveID.Checked = True
        Else
            chkActiveID.Checked = False
        End If


    End Sub

    Private Sub DataGridView1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView1.DoubleClick

    End Sub

    ' UPDATE CONFIGURATION GRIDSQUARE\LATITUDINE\LONGITUDINE
    Private Sub TxtMYLOCATORE_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtMYLOCATORE.TextChanged

        ' The Len > 3 test needs at least four characters, so a locator in the form "AA00" passes
        ' while "AA0" is ignored. The coordinates are only recalculated from a locator that
        ' IsValidGridCheck accepts.
        If IsValidGridCheck(TxtMYLOCATORE.Text, Len(TxtMYLOCATORE.Text)) _
           And Len(TxtMYLOCATORE.Text) > 3 Then

            Dim lt = LatFromGrid(TxtMYLOCATORE.Text)
            Dim lo = LongFromGrid(TxtMYLOCATORE.Text)

            ' "F4" follows the current culture and may write a comma, which the TextChanged
            ' handlers of these boxes then turn into a dot.
            TxtLATITUDINE.Text = lt.ToString("F4")
            TxtLONGITUDINE.Text = lo.ToString("F4")

        End If

    End Sub

    ''' <summary>
    ''' Assigning Text inside its own TextChanged handler raises the event again. The second run
    ''' finds no comma and stops, so "45,1234" becomes "45.1234" after one nested call.
    ''' </summary>
    Private Sub TxtLATITUDINE_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtLATITUDINE.TextChanged

        ' This keeps the decimal separator a dot whatever the culture. Text is assigned only when it
        ' holds a comma: Mono raises TextChanged even when the same text is assigned again.
        If InStr(TxtLATITUDINE.Text, ",") > 0 Then TxtLATITUDINE.Text = Replace(TxtLATITUDINE.Text, ",", ".")


    End Sub

    Private Sub TxtLONGITUDINE_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtLONGITUDINE.TextChanged

        ' Same comma-to-dot rule and re-entry as TxtLATITUDINE_TextChanged.
        If InStr(TxtLONGITUDINE.Text, ",") > 0 Then TxtLONGITUDINE.Text = Replace(TxtLONGITUDINE.Text, ",", ".")


    End Sub

    ''' <summary>
    ''' Applies the comma-to-dot replacement once more when the box loses focus. Here it runs
    ''' without first checking for a comma.
    ''' </summary>
    Private Sub TxtLONGITUDINE_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtLONGITUDINE.LostFocus

        TxtLONGITUDINE.Text = Replace(TxtLONGITUDINE.Text, ",", ".")

    End Sub

    Private Sub TxtLATITUDINE_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtLATITUDINE.LostFocus
        TxtLATITUDINE.Text = Replace(TxtLATITUDINE.Text, ",", ".")

    End Sub

    Private Sub BTNLanguage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTNLanguage.Click
        Lingue.Show()
    End Sub

    ''' <summary>
    ''' Handling Click rather than CheckedChanged means only a user click saves the setting, since
    ''' assigning Checked in code does not raise Click. By the time Click is raised, Checked already
    ''' holds the new state.
    ''' </summary>
    Private Sub chkClearWSJTListonBandchange_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkClearWSJTListonBandchange.Click

        If chkClearWSJTListonBandchange.Checked Then
            ClearWSJTListonBandchange = True
        Else
            ClearWSJTListonBandchange = False
        End If

        ' SAVE THE SETTINGS
        Dim key = "ClearWSJTListonBandchange"
        ' The Boolean is passed straight to SaveSettings, which decides how it is stored.
        SaveSettings(key, ClearWSJTListonBandchange)

    End Sub

    ''' <summary>
    ''' Flips DisableFrequencyTableLookup, mirrors it on this menu item, saves it, and updates the
    ''' same menu item on the other two forms.
    ''' </summary>
    Private Sub mnuDisableFrequencyTableLookup_Click_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuDisableFrequencyTableLookup.Click

        'Simply toggle whether we should check the frequency table
        If DisableFrequencyTableLookup Then
            DisableFrequencyTableLookup = False
            mnuDisableFrequencyTableLookup.Checked = False
        Else
            DisableFrequencyTableLookup = True
            mnuDisableFrequencyTableLookup.Checked = True
        End If
        ' Save the selection
        Dim key = "DisableFrequencyTableLookup"
        SaveSettings(key, DisableFrequencyTableLookup)

        ' Checking the m_ backing fields instead of the default instances keeps My.Forms from
        ' creating a form only to set one of its menu items.
        If My.Forms.m_NewLogSQLite IsNot Nothing Then NewLogSQLite.mnuDisableFrequencyTableLookup.Checked = DisableFrequencyTableLookup
        If My.Forms.m_ContestmodeRTTY IsNot Nothing Then ContestmodeRTTY.mnuDisableFrequencyTableLookup.Checked = DisableFrequencyTableLookup

    End Sub

    Private Sub ButtonSAVESETTING_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSAVESETTING.Click
        Save_Settings()
    End Sub

    ''' <summary>
    ''' Writes ten lines to SettingsCWKEYER.txt in the startup folder. The StreamWriter replaces any
    ''' earlier content. Load_Settings reads the lines back by position, so the index of each data
    ''' entry must match there.
    ''' </summary>
    Private Sub Save_Settings()

        ' Create file.
        Dim settingsCWKEYER As String = Application.StartupPath & "\" & "SettingsCWKEYER.txt"

        ' Put information into array.
        Dim data(9) As String

        data(0) = cboPort.Text
        data(1) = cboBaudrate.Text
        data(2) = cboParity.Text
        data(3) = cboFormat.Text
        data(4) = cboStopbit.Text
        data(5) = txtDelayTX.Text
        data(6) = txtDelayRX.Text
        data(7) = ComboRTX.Text

        ' The Booleans are converted implicitly to "True" or "False", which Load_Settings converts
        ' back when assigning Checked.
        data(8) = chkMMVARIKeyingLineDTR.Checked
        data(9) = chkMMVARIKeyingLineRTS.Checked

        Dim objFile As New SaveFileDialog

        Dim sw As New IO.StreamWriter(settingsCWKEYER)

        For i As Integer = 0 To data.Length - 1

            sw.WriteLine(data(i))

        Next

        sw.Close()

        ' The caption change is the only confirmation shown that the file was written.
        ButtonSAVESETTING.Text = "Saved..."

    End Sub
    ''' <summary>
    ''' Reads back the file that Save_Settings writes. If the file is missing, an empty one is
    ''' created and no control is changed, and the next call then finds zero lines and also changes
    ''' nothing.
    ''' </summary>
    Private Sub Load_Settings()
        Dim objFile As New OpenFileDialog
        Dim objStream As FileStream = Nothing
        Dim settingsCWKEYER As String = Application.StartupPath & "\" & "SettingsCWKEYER.txt"

        'IF THE FILE DON'T EXIST, CREATE IT.
        If Not IO.File.Exists(settingsCWKEYER) Then

            Try
                objStream = File.Create(settingsCWKEYER)
                objStream.Close()

            Catch ex As Exception

                MsgBox("Error Creating Settings File. " & ex.ToString & vbCrLf & ex.StackTrace)
            End Try

        Else
            'READ THE CONTENT 
            Dim objStreamReader As StreamReader = New StreamReader(settingsCWKEYER)

            Dim line As String = ""
            Dim settingsList As ArrayList = New ArrayList

            Do
                line = objStreamReader.ReadLine()

                ' A Nothing line marks the end of the file, and the Do loop condition ends on the
                ' same test.
                If line IsNot Nothing Then
                    ' Blank lines are kept, so the list index is the file line number that
                    ' Save_Settings wrote, even where a setting (e.g. the RTX combo) is empty.
                    settingsList.Add(line)
                End If
            Loop While line IsNot Nothing

            objStreamReader.Close()

            'GET EACH SETTINGS 
            If settingsList.Count > 7 Then
                cboPort.Text = settingsList(0)
                cboBaudrate.Text = settingsList(1)
                cboParity.Text = settingsList(2)
                cboFormat.Text = settingsList(3)
                cboStopbit.Text = settingsList(4)

                txtDelayTX.Text = settingsList(5)
                txtDelayRX.Text = settingsList(6)
                ComboRTX.Text = settingsList(7)
            End If

            ' Item(8) is a string assigned to a Boolean property, so it must read as a Boolean,
            ' such as the "True" or "False" that Save_Settings writes.
            If settingsList.Count > 8 Then chkMMVARIKeyingLineDTR.Checked = settingsList.Item(8)
            If settingsList.Count > 9 Then chkMMVARIKeyingLineRTS.Checked = settingsList.Item(9)

            ' Clean up.
            objStreamReader.Close()

        End If

    End Sub

    ''' <summary>
    ''' Choosing either interface saves its name under CWKeyingInterface. Unchecking the other radio
    ''' button fires that button's handler, which runs its else branch and disables its controls.
    ''' </summary>
    Private Sub rbInterface1_CheckedChanged(sender As Object, e As EventArgs) Handles rbInterface1.CheckedChanged
        If rbInterface1.Checked = True Then
            SetCWTypeStatus(True)
            rbInterface2.Checked = False
            Dim key = "CWKeyingInterface"
            Dim value As String = "CWType"
            SaveSettings(key, value)
        Else
            SetCWTypeStatus(False)
        End If
    End Sub
    Private Sub rbInterface2_CheckedChanged(sender As Object, e As EventArgs) Handles rbInterface2.CheckedChanged

        If rbInterface2.Checked = True Then
            SetWinkeyStatus(True)
            rbInterface1.Checked = False
            Dim key = "CWKeyingInterface"
            Dim value As String = "Winkey"
            SaveSettings(key, value)
        Else
            SetWinkeyStatus(False)
        End If
    End Sub

    ''' <summary>
    ''' Enables or disables the controls for the CWType interface. GroupBox18 is also set by
    ''' SetWinkeyStatus, so its Enabled state comes from whichever of the two runs last.
    ''' </summary>
    Public Sub SetCWTypeStatus(Status As Boolean)
        '-------------------------------------------
        'SET CW TYPE STATUS
        '-------------------------------------------
        GroupBox18.Enabled = Status
        Label2.Enabled = Status
        TxtCWTypePath.Enabled = Status
        BtnBrowsercwType.Enabled = Status
    End Sub

    ''' <summary>
    ''' Enables or disables the Winkey serial port controls, which are the same combos and
    ''' checkboxes that Save_Settings writes to the keyer file.
    ''' </summary>
    Public Sub SetWinkeyStatus(ByVal status As Boolean)
        '-------------------------------------------
        'SET WINKEY STATUS
        '-------------------------------------------
        GroupBox18.Enabled = status
        Label52.Enabled = status
        Label51.Enabled = status
        Label48.Enabled = status
        Label31.Enabled = status
        Label19.Enabled = status
        Label17.Enabled = status
        chkMMVARIKeyingLineRTS.Enabled = status
        chkMMVARIKeyingLineDTR.Enabled = status
        cboPort.Enabled = status
        cboBaudrate.Enabled = status
        cboParity.Enabled = status
        cboFormat.Enabled = status
        cboStopbit.Enabled = status
        ComboRTX.Enabled = status
    End Sub

End Class
