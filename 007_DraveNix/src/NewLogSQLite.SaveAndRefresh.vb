' Handles the log-entry form's exit, reset, save and clock-tick actions. Saving checks the
' callsign and asks for confirmation. It then stamps the UTC end time and date into the form, sets
' the shared sql text, and calls AddCmdParameters to bind the form values to the shared command
' before ExecuteNonQuery runs the INSERT. After a successful insert, btnRefresh_Click is reused to
' blank the entry fields, the map overlays and the linked rotator, QRZ and DXCC windows for the
' next contact. The shared ct lookup object supplies continent and DXCC values when saving and is
' cleared after every save and reset.
Imports System.Data
Imports System.Net.Mail
Imports System.Runtime.InteropServices
Imports System.Drawing
Imports System.Data.SQLite
Imports System.ComponentModel

Partial Public Class NewLogSQLite
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Second map control on this form; its overlays are cleared together with the map window's
    ''' control on refresh.
    ''' </summary>
    Public WithEvents GMapControl2 As GMap.NET.WindowsForms.GMapControl

    Private Sub ButtonEXIT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEXIT.Click

        Try

            ' Only a Yes answer ends the application; No leaves the form as it was.
            Dim dlgresult As DialogResult = MessageBox.Show("Confirm If you want to Exit", " Data Entry", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

            If dlgresult = DialogResult.Yes Then
                Application.Exit()
            End If

        Catch ex As Exception

            ' The answer to this box changes nothing; the handler returns either way.
            Dim dlgresult As DialogResult = MessageBox.Show(ex.Message, "Data Entry Form", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

            Return

        End Try
    End Sub

    ''' <summary>
    ''' Resets the form for a new contact, and is also called by btnSave_Click after a successful
    ''' insert. Every text box in GroupBox1 has its bindings removed before being blanked, so the
    ''' emptied text is no longer tied to an earlier bound source.
    ''' </summary>
    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        'for each control of the groupbox1 , if the name of control is oneof the *s, set focus to the control
        For Each ctrl As Control In GroupBox1.Controls
            If TypeOf ctrl Is TextBox Then

                Dim txt As TextBox = DirectCast(ctrl, TextBox)
                txt.DataBindings.Clear()
                txt.Text = ""
                If txt.Name.Equals("txtOPCALL") Then

                    ' CanFocus is false when the box is hidden or disabled, so focus is only moved
                    ' when it can take it.
                    If txt.CanFocus Then
                        txt.Focus()
                    End If

                End If

            End If
        Next
        ' Every combo box in GroupBox3 is unbound and set back to "N".
        For Each ctrl As Control In GroupBox3.Controls
            If TypeOf ctrl Is ComboBox Then

                Dim comb As ComboBox = DirectCast(ctrl, ComboBox)
                comb.DataBindings.Clear()
                comb.SelectedItem = "N"
            End If
        Next

        ' GMapControl2 is inside this check, so it is cleared only when the map window exists.
        If Not MapLogJALNEREL Is Nothing Then

            MapLogJALNEREL.GMapControl1.Overlays.Clear()
            MapLogJALNEREL.GMapControl1.Refresh()
            Me.GMapControl2.Overlays.Clear()
            Me.GMapControl2.Refresh()

        End If

        Me.txtOPCALL.ForeColor = Color.Black
        Me.Status.Text = ""
        ' The station's own callsign and locator are refilled from MyCall and MyLocator, so each
        ' entry starts with them rather than blank.
        Me.TXTMYCalsign.Text = MyCall
        Me.TXTMYGRIDSQUARE.Text = MyLocator
        Me.rtfQsoBefore.Text = ""
        Me.rtfQsoBefore.Visible = False
        Me.CountryInfo.Text = ""
        Me.lblBearing.Text = ""
        ' Clearing ActiveCallsign and ct keeps the previous contact's lookup from carrying into
        ' the next save.
        ActiveCallsign = ""
        ct = Nothing
        ' Each linked window is checked for Nothing because it may not have been created.
        If Not RotatorJALNEREL Is Nothing Then
            RotatorJALNEREL.TextBoxcCALL.Text = ""
            RotatorJALNEREL.TextBoxcCALL.Refresh()
        End If

        If Not RotatorJALNEREL Is Nothing Then
            RotatorJALNEREL.TxtGradi.Text = ""
            RotatorJALNEREL.TxtGradi.Refresh()
        End If

        If Not QRZ Is Nothing Then
            QRZ.TextBox1.Text = ""
            QRZ.TextBox1.Refresh()
        End If

        If Not DXCCLookup Is Nothing Then
            DXCCLookup.ClearGrid()
        End If

    End Sub

    ''' <summary>
    ''' Binds the form values to the shared command for the statement already placed in sql, so sql
    ''' must be set before the call. Old parameters are cleared first so repeated saves do not pile
    ''' up.
    ''' </summary>
    Private Sub AddCmdParameters()
        command.Parameters.Clear()
        command.CommandText = sql

        command.Parameters.AddWithValue("@OPCALL", txtOPCALL.Text.Trim())
        command.Parameters.AddWithValue("@OPNAME", TXTOPNAME.Text.Trim())
        ' Padding happens before Trim, so "5" becomes "05", an empty box becomes "00", but " 5" is
        ' already two characters long and ends up as "5".
        command.Parameters.AddWithValue("@CQZONE", Trim(TXTCQZONE.Text.PadLeft(2, "0"c)))
        command.Parameters.AddWithValue("@ITUZONE", Trim(TXTITUZONE.Text.PadLeft(2, "0"c)))
        command.Parameters.AddWithValue("@RSTSENT", TXTRSTSENT.Text.Trim())
        command.Parameters.AddWithValue("@RSTRCVD", TXTRSTRCVD.Text.Trim())
        command.Parameters.AddWithValue("@MODE", TXTMODE.Text.Trim())
        command.Parameters.AddWithValue("@SUBMODE", TXTSUBMODE.Text.Trim())
        command.Parameters.AddWithValue("@FreqID", TXTFreqID.Text.Trim())
        command.Parameters.AddWithValue("@BAND", TXTBAND.Text.Trim())
        command.Parameters.AddWithValue("@GridSquare", UCase(TXTGRIDSQUARE.Text.Trim()))
        ' The note is the only text field kept untrimmed, so its spacing is stored as typed.
        command.Parameters.AddWithValue("@Note", TXTNote.Text())
        command.Parameters.AddWithValue("@MyGridSquare", TXTMYGRIDSQUARE.Text.Trim())
        command.Parameters.AddWithValue("@MyCalsign", TXTMYCalsign.Text.Trim())
        command.Parameters.AddWithValue("@TimeON", TxtTimeON.Text.Trim())
        command.Parameters.AddWithValue("@QSOdataOFF", TxtQSOdataOFF.Text.Trim())
        command.Parameters.AddWithValue("@TimeOFF", TxtTimeOFF.Text.Trim())
        ' Continent and DXCC come from the ct lookup object, so ct needs a value here.
        command.Parameters.AddWithValue("@CONT", Trim(ct.Country.Continent))
        command.Parameters.AddWithValue("@DXCC", Trim(ct.DXCC))
        command.Parameters.AddWithValue("@PFX", Trim(WpxPrefixFromCall(txtOPCALL.Text)))
        command.Parameters.AddWithValue("@QSO_DATE", txtQSODATE.Text.Trim())
        command.Parameters.AddWithValue("@QSLCSend", cmbQSLCSend.Text)
        command.Parameters.AddWithValue("@QSLCSent", cmbQSLCSent.Text)
        command.Parameters.AddWithValue("@QSLCRcvd", cmbQSLCRcvd.Text)
        ' When the always-send flag is on, the combo is forced to "Y" and that value is stored;
        ' otherwise the user's choice is stored.
        If AlwaysSendtoLOTW Then
            cmbLOTWSend.Text = "Y"
            command.Parameters.AddWithValue("@LOTWSend", cmbLOTWSend.Text)
        Else
            command.Parameters.AddWithValue("@LOTWSend", cmbLOTWSend.Text)
        End If

        command.Parameters.AddWithValue("@LOTWSent", cmbLOTWSent.Text)
        command.Parameters.AddWithValue("@LOTWRcvd", cmbLOTWRcvd.Text)

        If AlwayssendtoeQsl Then
            cmbeQSLSend.Text = "Y"
            command.Parameters.AddWithValue("@eQSLSend", cmbeQSLSend.Text)
        Else
            command.Parameters.AddWithValue("@eQSLSend", cmbeQSLSend.Text)
        End If

        command.Parameters.AddWithValue("@eQSLSent", cmbeQSLSent.Text)
        command.Parameters.AddWithValue("@eQSLRcvd", cmbeQSLRcvd.Text)

        If AlwaysSendtoQRZ Then
            cmbQRZSend.Text = "Y"
            command.Parameters.AddWithValue("@QRZSend", cmbQRZSend.Text)
        Else
            command.Parameters.AddWithValue("@QRZSend", cmbQRZSend.Text)
        End If

        command.Parameters.AddWithValue("@QRZSent", cmbQRZSent.Text)
        command.Parameters.AddWithValue("@QRZRcvd", cmbQRZRcvd.Text)

        ' Clublog has no combo on the form; the flag alone decides between "Y" and "N".
        If AlwaysSendtoClublog Then
            command.Parameters.AddWithValue("@ClublogSend", "Y")
        Else
            command.Parameters.AddWithValue("@ClublogSend", "N")
        End If

        command.Parameters.AddWithValue("@ID", 1)

    End Sub

    ''' <summary>
    ''' Saves the current contact as a new row. It needs a non-blank callsign and a Yes
    ''' confirmation, and it leaves the shared connection open afterwards.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click

        Try
            If String.IsNullOrEmpty(txtOPCALL.Text.Trim()) Then
                MessageBox.Show("Please fill in the required fields.", "Add new record.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return
            End If
            If connection.State = ConnectionState.Closed Then connection.Open()

            'ADD  A NEW RECORD
            Dim iExit As DialogResult = MessageBox.Show("Do you want to add a new log record? (Y/N)", "(INSERT)", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If iExit = DialogResult.Yes Then

                ' End time and date are taken from GMTNow at the moment of saving; for example
                ' 14:05:09 is stored as "140509".
                Me.TxtTimeOFF.Text = Format(GMTNow(), "HHmmss")
                Me.TxtQSOdataOFF.Text = Format(GMTNow(), "yyyyMMdd")

                ' dbCommand only feeds the success message and is emptied in Finally.
                dbCommand = "INSERT"
                sql = "INSERT INTO TBLNewLog (OPCALL, OPNAME, CQZONE, ITUZONE, RSTSENT, RSTRCVD, MODE, SUBMODE, FreqID, BAND, GridSquare, Note, MyGridSquare, MyCalsign, TimeON, QSOdataOFF, TimeOFF, QSO_DATE, CONT, DXCC, PFX, QSLCSend, QSLCSent, QSLCRcvd, LOTWSend, LOTWSent, LOTWRcvd, eQSLSend, eQSLSent, eQSLRcvd, QRZSend, QRZSent, QRZRcvd, ClublogSend) VALUES (@OPCALL, @OPNAME, @CQZONE, @ITUZONE, @RSTSENT, @RSTRCVD, @MODE, @SUBMODE, @FreqID, @BAND, @GridSquare, @Note, @MyGridSquare, @MyCalsign, @TimeON, @QSOdataOFF, @TimeOFF, @QSO_DATE, @CONT, @DXCC, @PFX, @QSLCSend, @QSLCSent, @QSLCRcvd, @LOTWSend, @LOTWSent, @LOTWRcvd, @eQSLSend, @eQSLSent, @eQSLRcvd, @QRZSend, @QRZSent, @QRZRcvd, @ClublogSend)"

                AddCmdParameters()
            Else
                Return
            End If
            ' ExecuteNonQuery returns the number of affected rows, so a successful single insert
            ' gives 1; only -1 is reported as not saved.
            Dim result As Integer = command.ExecuteNonQuery()
            If result = -1 Then
                MessageBox.Show("Data was not saved!", " Fail to save data.", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else
                MessageBox.Show("Your SQLite " & dbCommand & " QUERY has been executed successfully.", "and SQLite Database (SAVE) : ", MessageBoxButtons.OK, MessageBoxIcon.Information)

                btnRefresh_Click(Me, New EventArgs)
            End If
            ' These lines run whether or not the insert reported a failure.
            rtfQsoBefore.Text = ""
            CountryInfo.Text = ""
            rtfQsoBefore.Visible = False
            ct = Nothing

        Catch ex As Exception
            ' Any error raised while saving, including one from a missing ct, ends up here with
            ' its stack trace.
            MessageBox.Show("BtnSave Error: " & ex.Message & vbCr & ex.StackTrace, "Save Data", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        Finally
            dbCommand = ""

        End Try

    End Sub

    Private Sub Timer3_Tick(sender As Object, e As EventArgs) Handles Timer3.Tick

        ' Runs on every tick and shows the current system time.
        LblOra.Text = TimeString

        ' Copies the info label, the callsign and the bearing into the QRZ window so that it
        ' tracks the entry form.
        QRZ.Label41.Text = LblINFOPROGRAM.Text
        QRZ.TextBox1.Text = txtOPCALL.Text
        QRZ.Lblbering.Text = lblBearing.Text

    End Sub
End Class
