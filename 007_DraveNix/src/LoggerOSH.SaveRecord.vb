' Saves the log entry shown on the form into the TBLNewLog table. It either updates the record
' whose ID is in TextID or inserts a new row. The caption of AddNewButton picks the mode: "Add
' New" means an existing record is being edited, and "Cancel" means a new record is being entered.
' The handler writes into the form-level fields connection, command, sql and dbCommand, which it
' shares with the rest of the class, so command carries whatever parameters the chosen branch
' attached when ExecuteNonQuery runs. After a successful save it calls UpdateDataBiding and sets
' the caption back to "Add New".
Imports System
Imports System.Data.SqlClient
Imports System.Data.SQLite
Imports System.Runtime.InteropServices
Imports Telerik.WinControls.UI
Imports Telerik.WinControls
Imports System.Drawing.Drawing2D
Imports System.Net.Mail
Imports GMap.NET
Imports GMap.NET.MapProviders
Imports Microsoft.VisualBasic.ApplicationServices
Partial Public Class LoggerOSH
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The whole save runs inside one Try block, so any database or conversion error is shown in a
    ''' message box instead of escaping the click event. The Finally step resets dbCommand on every
    ''' way out, including each Exit Sub.
    ''' </summary>
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Try
            ' OPCALL is the only field checked before either branch runs. Trim makes a value of
            ' only spaces count as empty, so "   " is rejected while " AB1CD " is accepted and
            ' later stored as "AB1CD".
            If String.IsNullOrEmpty(TxtOPCALL.Text.Trim) Then
                MessageBox.Show("Please fill in the required fields.", "Add new record.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            Dim ans As DialogResult
            Dim rowaffected As Integer

            ' State 0 is ConnectionState.Closed, so the connection is opened only when it is
            ' closed. When it is already Open the call is skipped and command reuses the existing
            ' connection.
            If connection.State = 0 Then connection.Open()

            ' The caption comparisons are exact and case-sensitive, so these two strings must
            ' match what the form writes into AddNewButton.Text. With the caption "Add New" the
            ' form is showing an existing record, which is why this branch updates.
            If AddNewButton.Text = "Add New" Then
                ' An update needs the ID of the record picked in the form, because it is the only
                ' value in the WHERE clause. Without it the user is asked to select a record and
                ' nothing is sent to the database.
                If (TextID.Text.Trim = "" Or String.IsNullOrEmpty(TextID.Text.Trim)) Then
                    MsgBox("Please select an item.")
                    Exit Sub
                End If

                ' MessageBoxDefaultButton.Button2 makes No the default, so pressing Enter cancels
                ' the update instead of overwriting the record.
                ans = MessageBox.Show("ID: " & TextID.Text.Trim & "--> Do you want to update the selected record?", "(Update)", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
                If ans = DialogResult.No Then Exit Sub

                ' dbCommand only labels the operation for the success message, and the Finally
                ' block clears it again.
                dbCommand = "UPDATE"
                ' There is no trailing space after SET. The OPCALL clause supplies the space, and
                ' every later clause supplies ", ". For example, with only OPCALL and MODE filled
                ' and the combo and date boxes blank, the result is "UPDATE TBLNewLog SET OPCALL =
                ' @OPCALL, MODE = @MODE, Note = @Note WHERE ID = @ID".
                sql = "UPDATE TBLNewLog SET"
                ' command is a shared field, so parameters left from an earlier save are removed
                ' before this statement adds its own. Otherwise a stale @ID or @Note from a
                ' previous call would stay attached.
                command.Parameters.Clear()

                ' Most fields below follow the same pattern: a column and its parameter are added
                ' only when the box is not empty, so an empty box leaves that column's stored
                ' value unchanged. OPCALL is never empty here because of the check at the top, so
                ' every later clause's leading comma always follows an earlier column.
                If (TxtOPCALL.Text <> "") Then
                    sql = sql & " OPCALL = @OPCALL"
                    command.Parameters.AddWithValue("@OPCALL", TxtOPCALL.Text.Trim)
                End If

                ' Text boxes are trimmed before binding, but the emptiness test uses the raw text.
                ' For example, a box holding only " " passes the test, adds its column and writes
                ' an empty string into it.
                If (TxtOPNAME.Text <> "") Then
                    sql = sql & ", OPNAME = @OPNAME"
                    command.Parameters.AddWithValue("@OPNAME", TxtOPNAME.Text.Trim)
                End If

                If (TxtCQZONE.Text <> "") Then
                    sql = sql & ", CQZONE = @CQZONE"
                    command.Parameters.AddWithValue("@CQZONE", TxtCQZONE.Text.Trim)
                End If

                If (TxtITUZONE.Text <> "") Then
                    sql = sql & ", ITUZONE = @ITUZONE"
                    command.Parameters.AddWithValue("@ITUZONE", TxtITUZONE.Text.Trim)
                End If

                If (TxtRSTSENT.Text <> "") Then
                    sql = sql & ", RSTSENT = @RSTSENT"
                    command.Parameters.AddWithValue("@RSTSENT", TxtRSTSENT.Text.Trim)
                End If

                If (TxtRSTRCVD.Text <> "") Then
                    sql = sql & ", RSTRCVD = @RSTRCVD"
                    command.Parameters.AddWithValue("@RSTRCVD", TxtRSTRCVD.Text.Trim)
                End If

                If (TxtMODE.Text <> "") Then
                    sql = sql & ", MODE = @MODE"
                    command.Parameters.AddWithValue("@MODE", TxtMODE.Text.Trim)
                End If

                If (TxtSUBMODE.Text <> "") Then
                    sql = sql & ", SUBMODE = @SUBMODE"
                    command.Parameters.AddWithValue("@SUBMODE", TxtSUBMODE.Text.Trim)
                End If

                If (TxtFreqID.Text <> "") Then
                    sql = sql & ", FreqID = @FreqID"
                    command.Parameters.AddWithValue("@FreqID", TxtFreqID.Text.Trim)
                End If

                If (TxtBAND.Text <> "") Then
                    sql = sql & ", BAND = @BAND"
                    command.Parameters.AddWithValue("@BAND", TxtBAND.Text.Trim)
                End If

                If (TxtGRIDSQUARE.Text <> "") Then
                    sql = sql & ", GridSquare = @GridSquare"
                    command.Parameters.AddWithValue("@GridSquare", TxtGRIDSQUARE.Text.Trim)
                End If

                ' This condition is true for any text, so Note is always written. Clearing the
                ' Note box and saving stores an empty string, whereas a blank MODE box keeps the
                ' old MODE value. Note is also the one text box bound without Trim, so its leading
                ' and trailing spaces are kept.
                If (TxtNote.Text <> "" Or TxtNote.Text = "") Then
                    sql = sql & ", Note = @Note"
                    command.Parameters.AddWithValue("@Note", TxtNote.Text)
                End If

                If (TxtMyGridSquare.Text <> "") Then
                    sql = sql & ", MyGridSquare = @MyGridSquare"
                    command.Parameters.AddWithValue("@MyGridSquare", TxtMyGridSquare.Text.Trim)
                End If

                If (TxtMyCalsign.Text <> "") Then
                    sql = sql & ", MyCalsign = @MyCalsign"
                    command.Parameters.AddWithValue("@MyCalsign", TxtMyCalsign.Text.Trim)
                End If

                ' TimeON, QSOdataOFF and TimeOFF are bound as the strings typed in, so whatever
                ' format the boxes show is what reaches the columns. No parsing or conversion
                ' happens here.
                If (TxtTimeON.Text <> "") Then
                    sql = sql & ", TimeON = @TimeON"
                    command.Parameters.AddWithValue("@TimeON", TxtTimeON.Text.Trim)
                End If

                If (TxtQSOdataOFF.Text <> "") Then
                    sql = sql & ", QSOdataOFF = @QSOdataOFF"
                    command.Parameters.AddWithValue("@QSOdataOFF", TxtQSOdataOFF.Text.Trim)
                End If

                If (TxtTimeOFF.Text <> "") Then
                    sql = sql & ", TimeOFF = @TimeOFF"
                    command.Parameters.AddWithValue("@TimeOFF", TxtTimeOFF.Text.Trim)
                End If

                If (TxtState.Text <> "") Then
                    sql = sql & ", STATE = @STATE"
                    command.Parameters.AddWithValue("@STATE", TxtState.Text.Trim)
                End If

                If (TxtState.Text <> "") Then
                    sql = sql & ", STATE = @STATE"
                    command.Parameters.AddWithValue("@STATE", TxtState.Text.Trim)
                End If

                If (TxtIota.Text <> "") Then
                    sql = sql & ", IOTA = @IOTA"
                    command.Parameters.AddWithValue("@IOTA", TxtIota.Text.Trim)
                End If

                If (TxtQTH.Text <> "") Then
                    sql = sql & ", QTH = @QTH"
                    command.Parameters.AddWithValue("@QTH", TxtQTH.Text.Trim)
                End If

                If (TxtSTX.Text <> "") Then
                    sql = sql & ", STX = @STX"
                    command.Parameters.AddWithValue("@STX", TxtSTX.Text.Trim)
                End If

                If (TxtSRX.Text <> "") Then
                    sql = sql & ", SRX = @SRX"
                    command.Parameters.AddWithValue("@SRX", TxtSRX.Text.Trim)
                End If

                If (TxtMy_Name.Text <> "") Then
                    sql = sql & ", MY_NAME = @MY_NAME"
                    command.Parameters.AddWithValue("@MY_NAME", TxtMy_Name.Text.Trim)
                End If

                If (TxtMyCQ_Zone.Text <> "") Then
                    sql = sql & ", MY_CQ_ZONE = @MY_CQ_ZONE"
                    command.Parameters.AddWithValue("@MY_CQ_ZONE", TxtMyCQ_Zone.Text.Trim)
                End If

                If (TxtMYIota.Text <> "") Then
                    sql = sql & ", MY_IOTA = @MY_IOTA"
                    command.Parameters.AddWithValue("@MY_IOTA", TxtMYIota.Text.Trim)
                End If

                If (TxtMyState.Text <> "") Then
                    sql = sql & ", MY_STATE = @MY_STATE"
                    command.Parameters.AddWithValue("@MY_STATE", TxtMyState.Text.Trim)
                End If

                If (TxtMyCounty.Text <> "") Then
                    sql = sql & ", MY_COUNTY = @MY_COUNTY"
                    command.Parameters.AddWithValue("@MY_COUNTY", TxtMyCounty.Text.Trim)
                End If

                If (TxtMyITUZone.Text <> "") Then
                    sql = sql & ", MY_ITU_ZONE = @MY_ITU_ZONE"
                    command.Parameters.AddWithValue("@MY_ITU_ZONE", TxtMyITUZone.Text.Trim)
                End If

                If (TxtSRXString.Text <> "") Then
                    sql = sql & ", SRX_STRING = @SRX_STRING"
                    command.Parameters.AddWithValue("@SRX_STRING", TxtSRXString.Text.Trim)
                End If

                ' QSO_DATE is likewise passed as text from its box, with only the surrounding
                ' spaces removed.
                If (TxtQSO_DATE.Text <> "") Then
                    sql = sql & ", QSO_DATE = @QSO_DATE"
                    command.Parameters.AddWithValue("@QSO_DATE", TxtQSO_DATE.Text.Trim)
                End If

                If (TxtADDRESS.Text <> "") Then
                    sql = sql & ", ADDRESS = @ADDRESS"
                    command.Parameters.AddWithValue("@ADDRESS", TxtADDRESS.Text.Trim)
                End If

                If (TxtDXCC.Text <> "") Then
                    sql = sql & ", DXCC = @DXCC"
                    command.Parameters.AddWithValue("@DXCC", TxtDXCC.Text.Trim)
                End If

                If (TxtARRL_SECT.Text <> "") Then
                    sql = sql & ", ARRL_SECT = @ARRL_SECT"
                    command.Parameters.AddWithValue("@ARRL_SECT", TxtARRL_SECT.Text.Trim)
                End If

                If (TxtTEN_TEN.Text <> "") Then
                    sql = sql & ", TEN_TEN = @TEN_TEN"
                    command.Parameters.AddWithValue("@TEN_TEN", TxtTEN_TEN.Text.Trim)
                End If

                If (TxtAGE.Text <> "") Then
                    sql = sql & ", AGE = @AGE"
                    command.Parameters.AddWithValue("@AGE", TxtAGE.Text.Trim)
                End If

                If (TxtTX_PWR.Text <> "") Then
                    sql = sql & ", TX_PWR = @TX_PWR"
                    command.Parameters.AddWithValue("@TX_PWR", TxtTX_PWR.Text.Trim)
                End If

                If (TxtCNTY.Text <> "") Then
                    sql = sql & ", CNTY = @CNTY"
                    command.Parameters.AddWithValue("@CNTY", TxtCNTY.Text.Trim)
                End If

                If (TxtComment.Text <> "") Then
                    sql = sql & ", COMMENT = @COMMENT"
                    command.Parameters.AddWithValue("@COMMENT", TxtComment.Text.Trim)
                End If

                If (TxtCONT.Text <> "") Then
                    sql = sql & ", CONT = @CONT"
                    command.Parameters.AddWithValue("@CONT", TxtCONT.Text.Trim)
                End If

                If (TxtContestID.Text <> "") Then
                    sql = sql & ", CONTEST_ID = @CONTEST_ID"
                    command.Parameters.AddWithValue("@CONTEST_ID", TxtContestID.Text.Trim)
                End If

                If (TxtNotes.Text <> "") Then
                    sql = sql & ", NOTES = @NOTES"
                    command.Parameters.AddWithValue("@NOTES", TxtNotes.Text.Trim)
                End If

                If (TxtOperator.Text <> "") Then
                    sql = sql & ", OPERATOR = @OPERATOR"
                    command.Parameters.AddWithValue("@OPERATOR", TxtOperator.Text.Trim)
                End If

                If (TxtPFX.Text <> "") Then
                    sql = sql & ", PFX = @PFX"
                    command.Parameters.AddWithValue("@PFX", TxtPFX.Text.Trim)
                End If

                If (TxtPropMode.Text <> "") Then
                    sql = sql & ", PROPMODE = @PROPMODE"
                    command.Parameters.AddWithValue("@PROPMODE", TxtPropMode.Text.Trim)
                End If

                If (TxtQSLMSG.Text <> "") Then
                    sql = sql & ", QSLMSG = @QSLMSG"
                    command.Parameters.AddWithValue("@QSLMSG", TxtQSLMSG.Text.Trim)
                End If

                If (TxtQSL_VIA.Text <> "") Then
                    sql = sql & ", QSL_VIA = @QSL_VIA"
                    command.Parameters.AddWithValue("@QSL_VIA", TxtQSL_VIA.Text.Trim)
                End If

                If (TxtRX_PWR.Text <> "") Then
                    sql = sql & ", RX_PWR = @RX_PWR"
                    command.Parameters.AddWithValue("@RX_PWR", TxtRX_PWR.Text.Trim)
                End If

                If (TxtSatMode.Text <> "") Then
                    sql = sql & ", SAT_MODE = @SAT_MODE"
                    command.Parameters.AddWithValue("@SAT_MODE", TxtSatMode.Text.Trim)
                End If

                If (TxtSATname.Text <> "") Then
                    sql = sql & ", SAT_NAME = @SAT_NAME"
                    command.Parameters.AddWithValue("@SAT_NAME", TxtSATname.Text.Trim)
                End If

                If (TxtVE_PROV.Text <> "") Then
                    sql = sql & ", VE_PROV = @VE_PROV"
                    command.Parameters.AddWithValue("@VE_PROV", TxtVE_PROV.Text.Trim)
                End If


                If (TxtClubLogData.Text <> "") Then
                    sql = sql & ", ClubLog_Data = @ClubLog_Data"
                    command.Parameters.AddWithValue("@ClubLog_Data", TxtClubLogData.Text.Trim)
                End If


                If (TxtAPP_LotwMODEGROUP.Text <> "") Then
                    sql = sql & ", APP_LoTW_MODEGROUP = @APP_LoTW_MODEGROUP"
                    command.Parameters.AddWithValue("@APP_LoTW_MODEGROUP", TxtAPP_LotwMODEGROUP.Text.Trim)
                End If


                If (TxtAPP_LotwRXQSO.Text <> "") Then
                    sql = sql & ", APP_LoTW_RXQSO = @APP_LoTW_RXQSO"
                    command.Parameters.AddWithValue("@APP_LoTW_RXQSO", TxtAPP_LotwRXQSO.Text.Trim)
                End If

                If (TxtAPP_Lotw_QSO_Timestamp.Text <> "") Then
                    sql = sql & ", APP_LoTW_QSO_TIMESTAMP = @APP_LoTW_QSO_TIMESTAMP"
                    command.Parameters.AddWithValue("@APP_LoTW_QSO_TIMESTAMP", TxtAPP_Lotw_QSO_Timestamp.Text.Trim)
                End If

                ' The QSL status combo boxes are bound with their Text exactly as shown, without
                ' the Trim used for the text boxes above. An empty combo text leaves that status
                ' column as it was.
                If (cmbQSLCSend.Text <> "") Then
                    sql = sql & ", QSLCSend = @QSLCSend"
                    command.Parameters.AddWithValue("@QSLCSend", cmbQSLCSend.Text)
                End If

                If (cmbQSLCSent.Text <> "") Then
                    sql = sql & ", QSLCSent = @QSLCSent"
                    command.Parameters.AddWithValue("@QSLCSent", cmbQSLCSent.Text)
                End If

                If (cmbQSLCRcvd.Text <> "") Then
                    sql = sql & ", QSLCRcvd = @QSLCRcvd"
                    command.Parameters.AddWithValue("@QSLCRcvd", cmbQSLCRcvd.Text)
                End If

                ' Date controls are tested through their Text, so a date column is written only
                ' when its control shows some text. That text is trimmed and stored as a string.
                If (QSLCSentDate.Text <> "") Then
                    sql = sql & ", QSLCSentDate = @QSLCSentDate"
                    command.Parameters.AddWithValue("@QSLCSentDate", QSLCSentDate.Text.Trim)
                End If

                If (QSLCRcvdDate.Text <> "") Then
                    sql = sql & ", QSLCRcvdDate = @QSLCRcvdDate"
                    command.Parameters.AddWithValue("@QSLCRcvdDate", QSLCRcvdDate.Text.Trim)
                End If

                If (cmbLOTWSend.Text <> "") Then
                    sql = sql & ", LOTWSend = @LOTWSend"
                    command.Parameters.AddWithValue("@LOTWSend", cmbLOTWSend.Text)
                End If

                If (cmbLOTWSent.Text <> "") Then
                    sql = sql & ", LOTWSent = @LOTWSent"
                    command.Parameters.AddWithValue("@LOTWSent", cmbLOTWSent.Text)
                End If

                If (cmbLOTWRcvd.Text <> "") Then
                    sql = sql & ", LOTWRcvd = @LOTWRcvd"
                    command.Parameters.AddWithValue("@LOTWRcvd", cmbLOTWRcvd.Text)
                End If

                If (LOTWSentDate.Text <> "") Then
                    sql = sql & ", LOTWSentDate = @LOTWSentDate"
                    command.Parameters.AddWithValue("@LOTWSentDate", LOTWSentDate.Text.Trim)
                End If

                If (LOTWRcvdDate.Text <> "") Then
                    sql = sql & ", LOTWRcvdDate = @LOTWRcvdDate"
                    command.Parameters.AddWithValue("@LOTWRcvdDate", LOTWRcvdDate.Text.Trim)
                End If

                If (cmbeQslSend.Text <> "") Then
                    sql = sql & ", eQSLSend = @eQSLSend"
                    command.Parameters.AddWithValue("@eQSLSend", cmbeQslSend.Text)
                End If

                If (cmbeQslSent.Text <> "") Then
                    sql = sql & ", eQSLSent = @eQSLSent"
                    command.Parameters.AddWithValue("@eQSLSent", cmbeQslSent.Text)
                End If

                If (cmbeQslRcvd.Text <> "") Then
                    sql = sql & ", eQSLRcvd = @eQSLRcvd"
                    command.Parameters.AddWithValue("@eQSLRcvd", cmbeQslRcvd.Text)
                End If

                If (eQSLSentDate.Text <> "") Then
                    sql = sql & ", eQSLSentDate = @eQSLSentDate"
                    command.Parameters.AddWithValue("@eQSLSentDate", eQSLSentDate.Text.Trim)
                End If

                If (eQSLRcvdDate.Text <> "") Then
                    sql = sql & ", eQSLRcvdDate = @eQSLRcvdDate"
                    command.Parameters.AddWithValue("@eQSLRcvdDate", eQSLRcvdDate.Text.Trim)
                End If

                'Q.S.O. Change QRZ: 
                If (cmbQRZSend.Text <> "") Then
                    ' The QRZ group repeats the layout of the paper QSL, LoTW and eQSL groups and
                    ' is followed by the same ClubLog layout: a send, sent and received status
                    ' plus sent and received dates. Each column is added on its own, so any subset
                    ' of a group can change in one save.
                    sql = sql & ", QRZSend = @QRZSend"
                    command.Parameters.AddWithValue("@QRZSend", cmbQRZSend.Text)
                End If

                If (cmbQRZsent.Text <> "") Then
                    sql = sql & ", QRZSent = @QRZSent"
                    command.Parameters.AddWithValue("@QRZSent", cmbQRZsent.Text)
                End If

                If (cmbQRZRcvd.Text <> "") Then
                    sql = sql & ", QRZRcvd = @QRZRcvd"
                    command.Parameters.AddWithValue("@QRZRcvd", cmbQRZRcvd.Text)
                End If

                If (QRZSentDate.Text <> "") Then
                    sql = sql & ", QRZSentDate = @QRZSentDate"
                    command.Parameters.AddWithValue("@QRZSentDate", QRZSentDate.Text.Trim)
                End If

                If (QRZRcvdDate.Text <> "") Then
                    sql = sql & ", QRZRcvdDate = @QRZRcvdDate"
                    command.Parameters.AddWithValue("@QRZRcvdDate", QRZRcvdDate.Text.Trim)
                End If

                ' STX_STRING sits between the QRZ and ClubLog groups, but its place in the SET
                ' list does not change the result. Each placeholder is matched to its parameter by
                ' name, not by position.
                If (txtSTXString.Text <> "") Then
                    sql = sql & ", STX_STRING = @STX_STRING"
                    command.Parameters.AddWithValue("@STX_STRING", txtSTXString.Text.Trim)
                End If
                'Q.S.O Change ClubLog: 
                If (cmbClubLogSend.Text <> "") Then
                    sql = sql & ", ClublogSend = @ClublogSend"
                    command.Parameters.AddWithValue("@ClublogSend", cmbClubLogSend.Text)
                End If

                If (cmbClubLogsent.Text <> "") Then
                    sql = sql & ", ClublogSent = @ClublogSent"
                    command.Parameters.AddWithValue("@ClublogSent", cmbClubLogsent.Text)
                End If

                If (cmbClubLogRcvd.Text <> "") Then
                    sql = sql & ", ClubLogRcvd = @ClubLogRcvd"
                    command.Parameters.AddWithValue("@ClubLogRcvd", cmbClubLogRcvd.Text)
                End If

                If (ClubLogSentDate.Text <> "") Then
                    sql = sql & ", ClubLogSentDate = @ClubLogSentDate"
                    command.Parameters.AddWithValue("@ClubLogSentDate", ClubLogSentDate.Text.Trim)
                End If

                If (ClubLogRcvdDate.Text <> "") Then
                    sql = sql & ", ClubLogRcvdDate = @ClubLogRcvdDate"
                    command.Parameters.AddWithValue("@ClubLogRcvdDate", ClubLogRcvdDate.Text.Trim)
                End If


                ' The WHERE clause is appended after all SET clauses, and its parameter is added
                ' last. This keeps the statement limited to the row whose ID was checked as
                ' non-empty at the start of this branch.
                sql = sql & " WHERE ID = @ID"
                command.Parameters.AddWithValue("@ID", TextID.Text)
                ' CommandText is assigned only after the string is complete. The execution step
                ' below runs whatever text command holds at that moment.
                command.CommandText = sql

            ElseIf AddNewButton.Text.Equals("Cancel") Then

                ' This prompt keeps the standard default button, so Yes is preselected, unlike the
                ' update prompt.
                ans = MessageBox.Show("Do you want to add a new log record? (Y/N)", "(INSERT)", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If ans = DialogResult.Yes Then
                    dbCommand = "INSERT"
                    ' The INSERT names every column explicitly and lists one placeholder per
                    ' column in the same order, so each VALUES entry must line up with its column.
                    ' Some placeholders are split across string pieces, as in "@" & "ARRL_SECT",
                    ' which join to @ARRL_SECT. Unlike the update, empty boxes are not skipped
                    ' here.
                    sql = "INSERT INTO TBLNewLog(OPCALL, OPNAME, CQZONE, ITUZONE, RSTSENT, RSTRCVD, MODE, SUBMODE, FreqID, BAND, GridSquare, Note, MyGridSquare, MyCalsign, TimeON, QSOdataOFF, TimeOFF, STATE, IOTA, QTH, SRX, MY_NAME, MY_CQ_ZONE, MY_IOTA, MY_STATE, MY_COUNTY, MY_ITU_ZONE, SRX_STRING, QSO_DATE, ADDRESS, DXCC, " & _
                          " ARRL_SECT, TEN_TEN, AGE, TX_PWR, CNTY, COMMENT, CONT, CONTEST_ID, NOTES, OPERATOR, PFX, PROPMODE, QSLMSG, QSL_VIA, RX_PWR, SAT_MODE, " & _
                          "SAT_NAME, VE_PROV, ClubLog_Data, APP_LoTW_MODEGROUP, APP_LoTW_RXQSO, APP_LoTW_QSO_TIMESTAMP, QSLCSend, QSLCSent, QSLCRcvd, QSLCSentDate, " & _
                          "QSLCRcvdDate, LOTWSend, LOTWSent, LOTWRcvd, LOTWSentDate, LOTWRcvdDate, " & _
                           "eQSLSend, eQSLSent, eQSLRcvd, eQSLSentDate, eQSLRcvdDate, QRZSend, QRZSent, QRZRcvd, QRZSentDate, QRZRcvdDate, STX_STRING, ClublogSend, ClublogSent, ClublogRcvd, ClublogSentDate, ClublogRcvdDate) " & _
                           "VALUES (@OPCALL, @OPNAME, @CQZONE, @ITUZONE, @RSTSENT, @RSTRCVD, @MODE, @SUBMODE, @FreqID, @BAND, @GridSquare, @Note, @MyGridSquare, @MyCalsign, @TimeON, @QSOdataOFF, @TimeOFF, @STATE, @IOTA," & _
                           "@QTH, @SRX, @MY_NAME, @MY_CQ_ZONE, @MY_IOTA, @MY_STATE, @MY_COUNTY, @MY_ITU_ZONE, @SRX_STRING, @QSO_DATE, @ADDRESS, @DXCC, @" & _
                           "ARRL_SECT, @TEN_TEN, @AGE, @TX_PWR, @CNTY, @COMMENT, @CONT, @CONTEST_ID, @NOTES, @OPERATOR, @PFX, @PROPMODE, @QSLMSG, @QSL_VIA, @RX_PWR, @SAT_MODE, @" & _
                           "SAT_NAME, @VE_PROV, @ClubLog_Data, @APP_LoTW_MODEGROUP, @APP_LoTW_RXQSO, @APP_LoTW_QSO_TIMESTAMP, @QSLCSend, @QSLCSent, @QSLCRcvd, @QSLCSentDate, " & _
                           "@QSLCRcvdDate, @LOTWSend, @LOTWSent, @LOTWRcvd, @LOTWSentDate, @LOTWRcvdDate, " & _
                          "@eQSLSend, @eQSLSent, @eQSLRcvd, @eQSLSentDate, @eQSLRcvdDate, @QRZSend, @QRZSent, @QRZRcvd, @QRZSentDate, @QRZRcvdDate, @STX_STRING, @ClublogSend, @ClublogSent, @ClublogRcvd, @ClublogSentDate, @ClublogRcvdDate)"
                    ' AddCmdParameters must attach a value for each placeholder named in the
                    ' VALUES list. This branch binds nothing itself and does not clear
                    ' command.Parameters before the call.
                    AddCmdParameters()
                Else
                    ' Answering No leaves the caption as "Cancel", so the form stays in insert
                    ' mode, and nothing is sent to the database.
                    Exit Sub
                End If
            End If

            ' ExecuteNonQuery returns the number of rows the statement changed. A failing
            ' statement throws instead and is reported by the Catch block.
            rowaffected = command.ExecuteNonQuery()
            ' Only -1 counts as a failed save. Any other count, including 0 for an UPDATE whose ID
            ' matches no row, reaches the success message.
            If rowaffected = -1 Then
                MessageBox.Show("Data was not saved!", " Fail to save data.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            Else
                ' dbCommand still holds "UPDATE" or "INSERT" at this point, so the message names
                ' the operation. The Finally block clears it only after this line runs.
                MessageBox.Show("Your SQLite " & dbCommand & " QUERY has been executed successfully.", "and SQLite Database (SAVE) : ", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' The refresh runs only after a save that reached the success branch. A failed or
                ' cancelled save leaves the bound data as it was.
                UpdateDataBiding()
                ' Setting the caption back to "Add New" returns the form to update mode. After an
                ' insert, the next Save is treated as an edit of the selected record.
                AddNewButton.Text = "Add New"
                Exit Sub
            End If
        Catch ex As Exception
            ' Every exception ends up here, from opening the connection to executing the
            ' statement. Nothing is rolled back or retried, and the caption and form values stay
            ' as they were.
            MessageBox.Show("Error: " & ex.Message.ToString, "Save Data", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Finally runs after every path, including the early Exit Sub returns and the error
            ' path, so dbCommand is empty between saves.
            dbCommand = ""
        End Try

    End Sub
End Class
