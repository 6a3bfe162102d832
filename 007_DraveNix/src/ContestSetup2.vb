' Runs the contest setup window. It lists the contests stored in the Contest table of the local
' SQLite database and restores the station details and contest categories from the settings store.
' Each edit is written back as it is made. Station fields are stored one settings key per field.
' The contest name, band, mode, categories and sent exchange are held in shared variables, which
' SaveContestSetup packs into one "--" separated ContestConfig value and Load splits back into the
' combos. Starting a new contest offers ADIF, Cabrillo and main-database copies of the current
' contest log, empties TBLcontest, then shows or resets the ContestmodeRTTY window; continuing
' keeps the log as it is.
Imports System.Data.SqlClient
Imports System.Math
Imports System.IO
Imports System.ComponentModel
Imports System.Runtime.InteropServices
Imports NDde.Client
Imports System.Net.Sockets
Imports System.Data.SQLite
Imports Telerik.WinControls.Elements
Imports Telerik.WinControls.UI
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports DraveNix.DbModule

''' <summary>
''' Every handler here writes to the settings store or to shared contest variables at once, so the
''' window holds no unsaved state of its own apart from the Loading flag.
''' </summary>
Public Class ContestSetup2
    ''' <summary>
    ''' True only while the Load handler fills the controls; ComboContest_TextChanged and
    ''' txtContestMode_TextChanged check it so that restoring values does not save them again.
    ''' </summary>
    Private Loading As Boolean = False
    ''' <summary>
    ''' The order matters: the window position comes first, then the contest list and its bindings,
    ''' then the single-field settings, and the ContestConfig split last so its values override what
    ''' the bindings and text boxes set.
    ''' </summary>
    Private Sub ContestSetup2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Loading = True
        RestoreWindowPosition2()
        Dim contestcategoryCFG As String = ""
        Dim stArray() As String
        Dim ContestTable As New DataTable
        ' If the query fails, LoadContestInfo logs the error and returns the table as it stands,
        ' so the combo can come up empty without an exception reaching the form.
        ContestTable = LoadContestInfo()
        ComboContest.DisplayMember = "Contest"
        ComboContest.ValueMember = "Name"
        ComboContest.DataSource = ContestTable

        ' These boxes share ComboContest's DataTable, so WinForms gives them the same binding
        ' position, and they follow the row chosen in the combo; Mode drives
        ' txtContestMode_TextChanged.
        txtDislpayName.DataBindings.Add("text", ContestTable, "DisplayName")
        txtCabrilloNamE.DataBindings.Add("text", ContestTable, "CabrilloName")
        txtContestMode.DataBindings.Add("text", ContestTable, "Mode")

        'Contest Station Setting
        TextBoxcallsignContest.Text = GetSettings("ContestMyStationCallsign", "")
        TextBoxNameContest.Text = GetSettings("ContestMyStationName", "")
        TextBoxQTHcontest.Text = GetSettings("ContestMyQTH", "")
        TextBoxCountrycontest.Text = GetSettings("ContestMyCountry", "")
        TextBoxprefixcontest.Text = GetSettings("ContestMyPrefix", "")
        TextBoxcontinentocontest.Text = GetSettings("ContestMyContinent", "")
        TextBoxemailcontest.Text = GetSettings("ContestMyEMAIL", "")
        TextBoxcqzonecontest.Text = GetSettings("ContestMyCQZONE", "")
        TextBoxituzonecontest.Text = GetSettings("ContestMyITUZONE", "")
        TextBoxlocatorcontest.Text = GetSettings("ContestMyLOCATOR", "")
        TextBoxLocationcontest.Text = GetSettings("ContestMyLOCATION", "")
        TextBoxCLUBcontest.Text = GetSettings("ContestMyCLUB", "")
        TextBoxCertificateContest.Text = GetSettings("ContestMyCertificate", "")
        ' SentExchange is seeded from its own key here, but a valid ContestConfig below overwrites
        ' both the box and the variable with the eleventh field.
        txtSentExchange.Text = GetSettings("SentExchange", "")
        SentExchange = txtSentExchange.Text
        TextBoxAndress.Text = GetSettings("ContestMyANDRESS", "")
        TextBoxAndressCITY.Text = GetSettings("ContestMyANDRESS_CITY", "")
        TextBoxAndressStateProvince.Text = GetSettings("ContestMyANDRESS_State_Province", "")
        TextBoxAndress_Postal_Code.Text = GetSettings("ContestMyAndress_Postal_code", "")
        TextBoxAndressCountryContest.Text = GetSettings("ContestMyAndress_Country", "")
        txtContestOperators.Text = GetSettings("ContestOperators", "")
        ' This replaces the CabrilloName value the binding just put in the box with the saved
        ' setting.
        txtCabrilloNamE.Text = GetSettings("Cabrilloname", "")

        ' ContestConfig holds eleven fields in the order SaveContestSetup writes them: name, band,
        ' mode, category, operator, time, overlay, power, station, transmitter, sent exchange.
        contestcategoryCFG = GetSettings("ContestConfig", "")
        ' Example: "TEST--20M--RTTY--A--B--C--D--E--F--G--#" splits into eleven parts with indexes
        ' 0 to 10, so stArray(1) is "20M" and stArray(10) is "#".
        stArray = Split(contestcategoryCFG, "--")
        ' A value with no "--" gives a single element (UBound 0), and the block is skipped. Any
        ' value that does contain "--" is expected to carry all eleven fields.
        If UBound(stArray) > 0 Then
            ComboContest.Text = stArray(0)
            ContestName = stArray(0)
            ' The contest window's title is set to the restored contest name.
            ContestmodeRTTY.Text = stArray(0)
            ' The band, mode and category handlers do not check Loading, so each assignment from
            ' here down runs SaveContestSetup with the shared variables as they stand at that
            ' moment.
            cmbContestBand.Text = stArray(1)
            cmbContestMode.Text = stArray(2)
            cmbContestCategory.Text = stArray(3)
            cmbContestCategoryOP.Text = stArray(4)
            cmbcontestCategoryTIME.Text = stArray(5)
            cmbcontestCategoryOVERLAY.Text = stArray(6)
            cmbcontestcategoryPOWER.Text = stArray(7)
            cmbcontestcategorySTATION.Text = stArray(8)
            cmbcontestcategoryTRANSMITTER.Text = stArray(9)
            txtSentExchange.Text = stArray(10)
            SentExchange = stArray(10)
        End If
        ' The flag is cleared only after every restore step, so later edits to the contest combo
        ' or mode box are saved again.
        Loading = False
    End Sub
    ''' <summary>
    ''' Returns every row of the Contest table ordered by Name; the combo shows the Contest column
    ''' and uses Name as its value.
    ''' </summary>
    Private Function LoadContestInfo() As DataTable
        Dim dt As New DataTable
        Dim query As String = "SELECT * FROM Contest ORDER BY Name ASC"
        ' The program's own database beside the executable, as the contest log uses.
        Dim connectionString As String = DbModule.conString

        Try
            ' The Using blocks close and dispose the connection, command and adapter even when
            ' Fill throws.
            Using connection As New SQLiteConnection(connectionString)
                Using command As New SQLiteCommand(query, connection)
                    connection.Open()
                    Using adapter As New SQLiteDataAdapter(command)
                        adapter.Fill(dt)
                    End Using
                End Using
            End Using
        Catch ex As Exception
            ' Errors are only logged, never shown to the user or rethrown.
            DebugLog("Contest Config LoadContestInfo ", ex.Message + vbCrLf + ex.StackTrace)  'Catch error
        End Try
        ' On failure this table may have no rows, or only the rows read before the error.
        Return dt
    End Function
    ''' <summary>
    ''' Val turns the stored text into a number. When a key is missing, the defaults 195, 105, 497
    ''' and 593 apply; stored text that is not numeric gives 0.
    ''' </summary>
    Sub RestoreWindowPosition2()
        Me.Top = Val(GetSettings("ContestCRTTYTop", 195))
        Me.Left = Val(GetSettings("ContestCRTTYLeft", 105))
        Me.Height = Val(GetSettings("ContestCRTTYHeight", 497))

        Me.Width = Val(GetSettings("ContestCRTTYWidth", 593))
    End Sub

    ''' <summary>
    ''' Called from the Closing handler, so the size and place are stored each time the window
    ''' closes.
    ''' </summary>
    Sub SaveWindowPosition2()
        ' A hidden or minimised form does not report its normal bounds, so nothing is saved in
        ' those states and the last good values stay.
        If (Me.Visible = False) Then Exit Sub
        If (Me.WindowState = FormWindowState.Minimized) Then Exit Sub

        ' Top and Left are written only when positive; a window closed at 0 or at a negative
        ' position (for example on a screen left of the main one) keeps the previously stored
        ' coordinate.
        If (Me.Top > 0) Then SaveSettings("ContestCRTTYTop", Me.Top)
        If (Me.Left > 0) Then SaveSettings("ContestCRTTYLeft", Me.Left)
        SaveSettings("ContestCRTTYHeight", Me.Height)
        SaveSettings("ContestCRTTYWidth", Me.Width)
    End Sub

    Private Sub ContestSetup2_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        SaveWindowPosition2()
    End Sub

    ''' <summary>
    ''' Public so other code can persist the contest selection. It reads only the shared variables,
    ''' not the controls, so a control's value reaches ContestConfig only after its handler has
    ''' copied it into its variable.
    ''' </summary>
    Public Sub SaveContestSetup()
        ' Example: name "TEST", band "20M", mode "RTTY" and the rest filled in give
        ' "TEST--20M--RTTY--...--#". A field that itself contains "--" would shift every later
        ' field when Load splits the value.
        SaveSettings("ContestConfig", ContestName + "--" + ContestBand + "--" + ContestMode + "--" + ContestCategory + "--" + ContestCategoryOP + "--" + contestCategoryTIME + "--" + contestCategoryOVERLAY + "--" + contestcategoryPOWER + "--" + contestcategorySTATION + "--" + contestcategoryTRANSMITTER + "--" + SentExchange)
    End Sub

    ''' <summary>
    ''' Each category combo follows the same two steps: copy its text into the matching shared
    ''' variable, then rewrite the whole ContestConfig value.
    ''' </summary>
    Private Sub cmbContestBand_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbContestBand.TextChanged
        ContestBand = cmbContestBand.Text
        SaveContestSetup()
    End Sub

    Private Sub cmbContestCategory_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbContestCategory.TextChanged
        ContestCategory = cmbContestCategory.Text
        SaveContestSetup()
    End Sub

    Private Sub cmbContestCategoryOP_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbContestCategoryOP.TextChanged
        ContestCategoryOP = cmbContestCategoryOP.Text
        SaveContestSetup()
    End Sub

    Private Sub cmbcontestCategoryOVERLAY_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbcontestCategoryOVERLAY.TextChanged
        contestCategoryOVERLAY = cmbcontestCategoryOVERLAY.Text
        SaveContestSetup()
    End Sub

    Private Sub cmbcontestcategoryPOWER_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbcontestcategoryPOWER.TextChanged
        contestcategoryPOWER = cmbcontestcategoryPOWER.Text
        SaveContestSetup()
    End Sub

    Private Sub cmbcontestcategorySTATION_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbcontestcategorySTATION.TextChanged
        contestcategorySTATION = cmbcontestcategorySTATION.Text
        SaveContestSetup()
    End Sub

    Private Sub cmbcontestCategoryTIME_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbcontestCategoryTIME.TextChanged
        contestCategoryTIME = cmbcontestCategoryTIME.Text
        SaveContestSetup()
    End Sub
    Private Sub cmbcontestcategoryTRANSMITTER_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbcontestcategoryTRANSMITTER.TextChanged
        contestcategoryTRANSMITTER = cmbcontestcategoryTRANSMITTER.Text
        SaveContestSetup()
    End Sub

    ''' <summary>
    ''' The station text boxes save on every keystroke, each under its own key, which Load reads
    ''' back one by one.
    ''' </summary>
    Private Sub TextBoxcallsignContest_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxcallsignContest.TextChanged

        SaveSettings("ContestMyStationCallsign", TextBoxcallsignContest.Text)
    End Sub
    Private Sub TextBoxNameContest_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxNameContest.TextChanged

        SaveSettings("ContestMyStationName", TextBoxNameContest.Text)
    End Sub
    Private Sub TextBoxQTHcontest_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxQTHcontest.TextChanged

        SaveSettings("ContestMyQTH", TextBoxQTHcontest.Text)
    End Sub
    Private Sub TextBoxCountrycontest_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxCountrycontest.TextChanged

        SaveSettings("ContestMyCountry", TextBoxCountrycontest.Text)
    End Sub
    Private Sub TextBoxprefixcontest_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxprefixcontest.TextChanged

        SaveSettings("ContestMyPrefix", TextBoxprefixcontest.Text)
    End Sub
    Private Sub TextBoxcontinentocontest_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxcontinentocontest.TextChanged

        SaveSettings("ContestMyContinent", TextBoxcontinentocontest.Text)
    End Sub
    Private Sub TextBoxemailcontest_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxemailcontest.TextChanged

        SaveSettings("ContestMyEMAIL", TextBoxemailcontest.Text)
    End Sub
    Private Sub TextBoxcqzonecontest_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxcqzonecontest.TextChanged
        SaveSettings("ContestMyCQZONE", TextBoxcqzonecontest.Text)
    End Sub
    Private Sub TextBoxituzonecontest_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxituzonecontest.TextChanged

        SaveSettings("ContestMyITUZONE", TextBoxituzonecontest.Text)
    End Sub
    Private Sub TextBoxlocatorcontest_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxlocatorcontest.TextChanged

        SaveSettings("ContestMyLOCATOR", TextBoxlocatorcontest.Text)
    End Sub
    Private Sub TextBoxLocationcontest_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxLocationcontest.TextChanged

        SaveSettings("ContestMyLOCATION", TextBoxLocationcontest.Text)
    End Sub
    Private Sub TextBoxCLUBcontest_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxCLUBcontest.TextChanged

        SaveSettings("ContestMyCLUB", TextBoxCLUBcontest.Text)
    End Sub
    Private Sub TextBoxCertificateContest_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxCertificateContest.TextChanged

        SaveSettings("ContestMyCERTIFICATE", TextBoxCertificateContest.Text)
    End Sub
    ''' <summary>
    ''' SentExchange is updated here without calling SaveContestSetup, so the eleventh ContestConfig
    ''' field picks up the new text only at the next SaveContestSetup call.
    ''' </summary>
    Private Sub txtSentExchange_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSentExchange.TextChanged

        SaveSettings("SentExchange", txtSentExchange.Text)
        SentExchange = txtSentExchange.Text
    End Sub
    Private Sub TextBoxAndress_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxAndress.TextChanged

        SaveSettings("ContestMyANDRESS", TextBoxAndress.Text)
    End Sub

    Private Sub TextBoxAndressCITY_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxAndressCITY.TextChanged

        SaveSettings("ContestMyANDRESS_CITY", TextBoxAndressCITY.Text)
    End Sub
    Private Sub TextBoxAndressStateProvince_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxAndressStateProvince.TextChanged

        SaveSettings("ContestMyANDRESS_State_Province", TextBoxAndressStateProvince.Text)
    End Sub
    Private Sub TextBoxAndress_Postal_Code_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxAndress_Postal_Code.TextChanged

        SaveSettings("ContestMyAndress_Postal_code", TextBoxAndress_Postal_Code.Text)
    End Sub
    Private Sub TextBoxAndressCountryContest_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxAndressCountryContest.TextChanged

        SaveSettings("ContestMyAndress_Country", TextBoxAndressCountryContest.Text)
    End Sub
    Private Sub txtContestOperators_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtContestOperators.TextChanged

        SaveSettings("ContestOperators", txtContestOperators.Text)
    End Sub
    Private Sub txtCabrilloName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCabrilloNamE.TextChanged

        SaveSettings("CabrilloName", txtCabrilloNamE.Text)
    End Sub


    ''' <summary>
    ''' Ends the current contest log. It optionally exports it to ADIF and Cabrillo and copies it to
    ''' the main database, then clears TBLcontest and opens a fresh contest window.
    ''' </summary>
    Private Sub btnStartNewContest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStartNewContest.Click
        Dim AnswerString As String = ""
        Dim QsoCount As Short
        ' An empty exchange is refused before anything is exported or deleted; "#" is the value
        ' for sending a serial number.
        If txtSentExchange.Text = "" Then
            MsgBox("The Sent Exchange cannot be empty.-->LO SCAMBIO INVIATO NON PUO’ESSERE VUOTO" + vbCrLf + "Enter your exchange being sent or # If sending a number.-->INSERISCI IL TUO SCAMBIO INVIATO O # SE INVII UN NUMERO", MsgBoxStyle.OkOnly, "Sent Exchange Error!")
            txtSentExchange.Focus()
            Exit Sub
        End If
        ' The count is held in a Short. The True branch runs only when the contest log has at
        ' least one record.
        QsoCount = CalculateTotalQSOCount("OPCALL", "")

        Select Case QsoCount > 0
            Case True
                Dim LocalAnswer = MsgBox("There is currently " + CStr(QsoCount) + " qsos in your log." + vbCrLf +
                        "Would you like to create an ADIF Export " + vbCrLf +
                        "before you delete these records??" + vbCrLf,
                        MsgBoxStyle.YesNo, "Create ADIF File")
                ' If the user picks an existing file and answers OK, the file is deleted first. On
                ' Cancel, ExportContestADIF still runs with the same path.
                If LocalAnswer = vbYes Then
                    ''**** adi save
                    SaveFileDialog.Filter = "ADIF Files (*.adi*)|*.adi"
                    If SaveFileDialog.ShowDialog() = DialogResult.OK Then
                        AnswerString = SaveFileDialog.FileName
                        If System.IO.File.Exists(AnswerString) = True Then
                            Dim Answer As DialogResult = MsgBox("The file " + AnswerString + " already exists." + Chr(13) + "Do you want to Delete it? ", MsgBoxStyle.OkCancel, "Delete ADI File?")
                            If Answer = DialogResult.OK Then
                                Kill(AnswerString)
                            End If
                        End If

                        ExportContestADIF(AnswerString)
                    End If
                End If

                ' Cabriilo File.
                LocalAnswer = MsgBox("Would you like to create a Cabrillo Export " + vbCrLf +
                        "before your records are deleted??" + vbCrLf,
                        MsgBoxStyle.YesNo, "Create Cabrillo File.")
                ' The Cabrillo step works like the ADIF step, with its own file filter and
                ' overwrite prompt, and hands the path to Cabrillo2.CreateCabrilloFile.
                If LocalAnswer = vbYes Then
                    ''**** Log save
                    SaveFileDialog.Filter = "Log Files (*.log*)|*.log"
                    If SaveFileDialog.ShowDialog() = DialogResult.OK Then
                        AnswerString = SaveFileDialog.FileName
                        If System.IO.File.Exists(AnswerString) = True Then
                            Dim Answer As DialogResult = MsgBox("The file " + AnswerString + " already exists." + Chr(13) + "Do you want to Delete it? ", MsgBoxStyle.OkCancel, "Delete .log file?")
                            If Answer = DialogResult.OK Then
                                Kill(AnswerString)
                            End If
                        End If


                        Cabrillo2.CreateCabrilloFile(AnswerString)
                    End If
                End If

                ' Save All Qso's to Main Sql database sections
                LocalAnswer = MsgBox("Would you like to save all of the records in the main Database?? " + vbCrLf, MsgBoxStyle.YesNo, "Save Qso's in Database")
                ' The copy to the main database runs before the delete below, so saved records are
                ' copied before TBLcontest is emptied.
                If LocalAnswer = vbYes Then
                    SaveContesttoMainDb()
                End If
                ' The box has only an OK button, so LocalAnswer is vbOK and the delete below
                ' always follows.
                LocalAnswer = MsgBox("Time to DELETE the QSO's in the contest Database." + vbCrLf +
                         " Press Ok to clear the database and setup the ", MsgBoxStyle.OkOnly, "Save Qso's in Database")
                If LocalAnswer = vbOK Then
                    ' Uses the shared command object. This branch does not reopen the connection
                    ' the way the False branch does.
                    command.CommandText = "delete FROM TBLcontest "
                    Dim WorkedRowsAffected = command.ExecuteNonQuery()
                    ' A window that is already open is reset with Initialize; a closed one is
                    ' shown instead.
                    If ContestmodeRTTY.Visible Then
                        ContestmodeRTTY.Initialize()
                    Else
                        ContestmodeRTTY.Show()
                    End If
                End If

            ' With no records there is nothing to export, so the table is cleared straight away,
            ' and the shared connection is opened first if it is closed.
            Case False
                If DbModule.connection.State = ConnectionState.Closed Then connection.Open()
                command.CommandText = "delete FROM TBLcontest "
                Dim WorkedRowsAffected = command.ExecuteNonQuery()
                ' Show on an open window brings it forward before Initialize resets it.
                If ContestmodeRTTY.Visible = True Then
                    ContestmodeRTTY.Show()
                    ContestmodeRTTY.Initialize()
                Else
                    ContestmodeRTTY.Show()
                End If


        End Select
        ' The configuration, including SentExchange, is saved once more before closing, and Close
        ' triggers the Closing handler that stores the window position.
        SaveContestSetup()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Keeps the existing contest log and opens the contest window. It applies the same non-empty
    ''' exchange check as starting a new contest.
    ''' </summary>
    Private Sub btnContinueContest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnContinueContest.Click
        If txtSentExchange.Text = "" Then
            MsgBox("The Sent Exchange cannot be empty.-->LO SCAMBIO INVIATO NON PUO’ESSERE VUOTO" + vbCrLf + "Enter your exchange being sent or # If sending a number.-->INSERISCI IL TUO SCAMBIO INVIATO O # SE INVII UN NUMERO", MsgBoxStyle.OkOnly, "Sent Exchange Error!")
        Else
            ContestmodeRTTY.Show()
            Me.Close()
        End If
    End Sub


    Private Sub cmbContestMode_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbContestMode.TextChanged
        ContestMode = cmbContestMode.Text
        SaveContestSetup()
    End Sub
    ''' <summary>
    ''' Writes every station field again in one go. Each one is also saved on every change by its
    ''' own TextChanged handler.
    ''' </summary>
    Private Sub btnSaveInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveInfo.Click

        SaveSettings("ContestMyStationCallsign", TextBoxcallsignContest.Text)
        SaveSettings("ContestMyStationName", TextBoxNameContest.Text)
        SaveSettings("ContestMyQTH", TextBoxQTHcontest.Text)
        SaveSettings("ContestMyCountry", TextBoxCountrycontest.Text)
        SaveSettings("ContestMyPrefix", TextBoxprefixcontest.Text)
        SaveSettings("ContestMyContinent", TextBoxcontinentocontest.Text)
        SaveSettings("ContestMyEMAIL", TextBoxemailcontest.Text)
        SaveSettings("ContestMyCQZONE", TextBoxcqzonecontest.Text)
        SaveSettings("ContestMyITUZONE", TextBoxituzonecontest.Text)
        SaveSettings("ContestMyLOCATOR", TextBoxlocatorcontest.Text)
        SaveSettings("ContestMyLOCATION", TextBoxLocationcontest.Text)
        SaveSettings("ContestMyCLUB", TextBoxCLUBcontest.Text)
        SaveSettings("ContestMyCERTIFICATE", TextBoxCertificateContest.Text)
        SaveSettings("SentExchange", txtSentExchange.Text)
        SaveSettings("ContestMyANDRESS", TextBoxAndress.Text)
        SaveSettings("ContestMyANDRESS_CITY", TextBoxAndressCITY.Text)
        SaveSettings("ContestMyANDRESS_State_Province", TextBoxAndressStateProvince.Text)
        SaveSettings("ContestMyAndress_Postal_code", TextBoxAndress_Postal_Code.Text)
        SaveSettings("ContestMyAndress_Country", TextBoxAndressCountryContest.Text)
        SaveSettings("ContestOperators", txtContestOperators.Text)
        SaveSettings("CabrilloName", txtCabrilloNamE.Text)

    End Sub

    ''' <summary>
    ''' ContestName is updated even while loading, so the value restored from ContestConfig reaches
    ''' the shared variable; only the save is skipped.
    ''' </summary>
    Private Sub ComboContest_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboContest.TextChanged
        ContestName = ComboContest.Text
        If Loading = True Then Exit Sub
        SaveContestSetup()
    End Sub

    ''' <summary>
    ''' Runs when the combo moves to another contest and the bound Mode text changes.
    ''' </summary>
    Private Sub txtContestMode_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtContestMode.TextChanged
        If Loading = True Then Exit Sub
        ' Only "CW" and "RTTY" are copied into the mode combo, and that copy triggers
        ' cmbContestMode_TextChanged. Any other mode leaves the combo as it was.
        Select Case txtContestMode.Text
            Case "CW"
                cmbContestMode.Text = "CW"
            Case "RTTY"
                cmbContestMode.Text = "RTTY"

        End Select
        ' This also saves when the mode was neither CW nor RTTY, so the contest name chosen in the
        ' combo is stored either way.
        SaveContestSetup()
    End Sub
End Class
