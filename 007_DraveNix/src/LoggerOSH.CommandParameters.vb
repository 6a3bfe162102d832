' Builds the parameter set for the form's shared SQLite command from the values currently on the
' logging form. The caller must assign the shared sql text and the dbCommand mode before calling,
' because both are read here. Every value is bound by name as a string taken from a control's
' Text, so the SQL text must use the same parameter names.
Imports System.Data.SQLite
Partial Public Class LoggerOSH
    Inherits System.Windows.Forms.Form



    ''' <summary>
    ''' Rebuilds the command's parameters from the on-screen contact record. Most text boxes are
    ''' trimmed, while combo boxes, date controls, the note and the STX string are passed exactly as
    ''' displayed. An empty box binds an empty string, not a database null.
    ''' </summary>
    Private Sub AddCmdParameters()
        ' The command object is shared and reused, so old parameters must be removed first.
        ' Otherwise a second call would add a second copy of each name alongside the values from
        ' the earlier record.
        command.Parameters.Clear()
        ' The statement text comes from the shared sql field, so the right INSERT or UPDATE text
        ' has to be assigned before this method runs.
        command.CommandText = sql
        ' Trim removes leading and trailing white space, so a typed value of "  ABC " is stored as
        ' "ABC".
        command.Parameters.AddWithValue("@OPCALL", TxtOPCALL.Text.Trim)
        command.Parameters.AddWithValue("@OPNAME", TxtOPNAME.Text.Trim)
        command.Parameters.AddWithValue("@CQZONE", TxtCQZONE.Text.Trim)
        command.Parameters.AddWithValue("@ITUZONE", TxtITUZONE.Text.Trim)
        command.Parameters.AddWithValue("@RSTSENT", TxtRSTSENT.Text.Trim)
        command.Parameters.AddWithValue("@RSTRCVD", TxtRSTRCVD.Text.Trim)
        command.Parameters.AddWithValue("@MODE", TxtMODE.Text.Trim)
        command.Parameters.AddWithValue("@SUBMODE", TxtSUBMODE.Text.Trim)
        command.Parameters.AddWithValue("@FreqID", TxtFreqID.Text.Trim)
        command.Parameters.AddWithValue("@BAND", TxtBAND.Text.Trim)
        command.Parameters.AddWithValue("@GridSquare", TxtGRIDSQUARE.Text.Trim)
        ' Unlike the other text boxes, the note is not trimmed. Any leading or trailing spaces or
        ' line breaks are kept exactly as they were entered.
        command.Parameters.AddWithValue("@Note", TxtNote.Text)
        command.Parameters.AddWithValue("@MyGridSquare", TxtMyGridSquare.Text.Trim)
        command.Parameters.AddWithValue("@MyCalsign", TxtMyCalsign.Text.Trim)
        command.Parameters.AddWithValue("@TimeON", TxtTimeON.Text.Trim)
        command.Parameters.AddWithValue("@QSOdataOFF", TxtQSOdataOFF.Text.Trim)
        command.Parameters.AddWithValue("@TimeOFF", TxtTimeOFF.Text.Trim)
        command.Parameters.AddWithValue("@STATE", TxtState.Text.Trim)
        command.Parameters.AddWithValue("@IOTA", TxtIota.Text.Trim)
        command.Parameters.AddWithValue("@QTH", TxtQTH.Text.Trim)
        command.Parameters.AddWithValue("@STX", TxtSTX.Text.Trim)
        command.Parameters.AddWithValue("@SRX", TxtSRX.Text.Trim)
        command.Parameters.AddWithValue("@MY_NAME", TxtMy_Name.Text.Trim)
        command.Parameters.AddWithValue("@MY_CQ_ZONE", TxtMyCQ_Zone.Text.Trim)
        command.Parameters.AddWithValue("@MY_IOTA", TxtMYIota.Text.Trim)
        command.Parameters.AddWithValue("@MY_STATE", TxtMyState.Text.Trim)
        command.Parameters.AddWithValue("@MY_COUNTY", TxtMyCounty.Text.Trim)
        command.Parameters.AddWithValue("@MY_ITU_ZONE", TxtMyITUZone.Text.Trim)
        command.Parameters.AddWithValue("@SRX_STRING", TxtSRXString.Text.Trim)
        command.Parameters.AddWithValue("@QSO_DATE", TxtQSO_DATE.Text.Trim)
        command.Parameters.AddWithValue("@ADDRESS", TxtADDRESS.Text.Trim)
        command.Parameters.AddWithValue("@DXCC", TxtDXCC.Text.Trim)
        command.Parameters.AddWithValue("@ARRL_SECT", TxtARRL_SECT.Text.Trim)
        command.Parameters.AddWithValue("@TEN_TEN", TxtTEN_TEN.Text.Trim)
        command.Parameters.AddWithValue("@AGE", TxtAGE.Text.Trim)
        command.Parameters.AddWithValue("@TX_PWR", TxtTX_PWR.Text.Trim)
        command.Parameters.AddWithValue("@CNTY", TxtCNTY.Text.Trim)
        command.Parameters.AddWithValue("@COMMENT", TxtComment.Text.Trim)
        command.Parameters.AddWithValue("@CONT", TxtCONT.Text.Trim)
        command.Parameters.AddWithValue("@CONTEST_ID", TxtContestID.Text.Trim)
        command.Parameters.AddWithValue("@NOTES", TxtNotes.Text.Trim)
        command.Parameters.AddWithValue("@OPERATOR", TxtOperator.Text.Trim)
        command.Parameters.AddWithValue("@PFX", TxtPFX.Text.Trim)
        command.Parameters.AddWithValue("@PROPMODE", TxtPropMode.Text.Trim)
        command.Parameters.AddWithValue("@QSLMSG", TxtQSLMSG.Text.Trim)
        command.Parameters.AddWithValue("@QSL_VIA", TxtQSL_VIA.Text.Trim)
        command.Parameters.AddWithValue("@RX_PWR", TxtRX_PWR.Text.Trim)
        command.Parameters.AddWithValue("@SAT_MODE", TxtSatMode.Text.Trim)
        command.Parameters.AddWithValue("@SAT_NAME", TxtSATname.Text.Trim)
        command.Parameters.AddWithValue("@VE_PROV", TxtVE_PROV.Text.Trim)
        command.Parameters.AddWithValue("@ClubLog_Data", TxtClubLogData.Text.Trim)
        ' These three parameters take their values from the text boxes as plain trimmed text, with
        ' no parsing of modes or timestamps.
        command.Parameters.AddWithValue("@APP_LoTW_MODEGROUP", TxtAPP_LotwMODEGROUP.Text.Trim)
        command.Parameters.AddWithValue("@APP_LoTW_RXQSO", TxtAPP_LotwRXQSO.Text.Trim)
        command.Parameters.AddWithValue("@APP_LoTW_QSO_TIMESTAMP", TxtAPP_Lotw_QSO_Timestamp.Text.Trim)

        ' The confirmation-status combo boxes and date controls for each service are bound from
        ' their displayed Text without trimming. Their format depends on how each control is set
        ' up.
        command.Parameters.AddWithValue("@QSLCSend", cmbQSLCSend.Text)
        command.Parameters.AddWithValue("@QSLCSent", cmbQSLCSent.Text)
        command.Parameters.AddWithValue("@QSLCRcvd", cmbQSLCRcvd.Text)
        command.Parameters.AddWithValue("@QSLCSentDate", QSLCSentDate.Text)
        command.Parameters.AddWithValue("@QSLCRcvdDate", QSLCRcvdDate.Text)

        command.Parameters.AddWithValue("@LOTWSend", cmbLOTWSend.Text)
        command.Parameters.AddWithValue("@LOTWSent", cmbLOTWSent.Text)
        command.Parameters.AddWithValue("@LOTWRcvd", cmbLOTWRcvd.Text)
        command.Parameters.AddWithValue("@LOTWSentDate", LOTWSentDate.Text)
        command.Parameters.AddWithValue("@LOTWRcvdDate", LOTWRcvdDate.Text)

        command.Parameters.AddWithValue("@eQSLSend", cmbeQslSend.Text)
        command.Parameters.AddWithValue("@eQSLSent", cmbeQslSent.Text)
        command.Parameters.AddWithValue("@eQSLRcvd", cmbeQslRcvd.Text)
        command.Parameters.AddWithValue("@eQSLSentDate", eQSLSentDate.Text)
        command.Parameters.AddWithValue("@eQSLRcvdDate", eQSLRcvdDate.Text)

        command.Parameters.AddWithValue("@QRZSend", cmbQRZSend.Text)
        command.Parameters.AddWithValue("@QRZSent", cmbQRZsent.Text)
        command.Parameters.AddWithValue("@QRZRcvd", cmbQRZRcvd.Text)
        command.Parameters.AddWithValue("@QRZSentDate", QRZSentDate.Text)
        command.Parameters.AddWithValue("@QRZRcvdDate", QRZRcvdDate.Text)

        ' The STX string is untrimmed, unlike the SRX string above, so surrounding spaces are
        ' kept.
        command.Parameters.AddWithValue("@STX_STRING", txtSTXString.Text)
        command.Parameters.AddWithValue("@ClublogSend", cmbClubLogSend.Text)
        command.Parameters.AddWithValue("@ClublogSent", cmbClubLogsent.Text)
        command.Parameters.AddWithValue("@ClublogRcvd", cmbClubLogRcvd.Text)
        command.Parameters.AddWithValue("@ClublogSentDate", ClubLogSentDate.Text)
        command.Parameters.AddWithValue("@ClublogRcvdDate", ClubLogRcvdDate.Text)
        ' The row key is added only in update mode. The comparison is done on the upper-cased
        ' mode, so "update" or "Update" also add @ID, while any other value, such as "INSERT",
        ' leaves it out. The ID text is trimmed, so " 42 " binds as "42".
        If dbCommand.ToUpper = "UPDATE" Then command.Parameters.AddWithValue("@ID", TextID.Text.Trim)
    End Sub


End Class
