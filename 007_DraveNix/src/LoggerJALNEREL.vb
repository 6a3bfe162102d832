' Shows the rows of the SQLite table TBLNewLog, oldest QSO_DATE first, in a form where the grid
' and every field box are bound to one BindingSource, so the grid, the navigation buttons and the
' fields all follow the same current row. UpdateDataBiding fills a fresh DataSet and rebuilds
' every binding, and it runs on load, on refresh and when Add New is cancelled. On load the form
' also hides the detail group box and tab control, restores its stored bounds and colours the
' labels from stored settings. The Add New mode unbinds and blanks the fields and locks the grid
' until the button is pressed again. After each position change, DisplayPosition refreshes the
' position label.
Imports System.Data.SQLite
Partial Public Class LoggerOSH
    Inherits System.Windows.Forms.Form


    Private Sub EditorRecord2_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

        ' Binding runs before the layout and colour steps, so a failed query only shows its
        ' message and the rest of the load still happens.
        UpdateDataBiding()

        GroupBox1.Visible = False
        MtabControl1.Visible = False
        ' Removes the hidden group box's height so the form does not leave an empty band where the
        ' details would be.
        Me.Height = Me.Height - GroupBox1.Height

        ' Sets all four bounds from stored settings, so the stored LogHeight-Y value (default 430)
        ' replaces the height computed just above.
        Call RestoreWindowPosition()

        ' The colour is kept as the text of a signed ARGB integer. Val reads its leading number
        ' and CInt converts it, so "-16777216" gives opaque black. The default is ActiveCaption's
        ' own ARGB value turned into text.
        Me.BackColor = Color.FromArgb(CInt(Val(GetSettings("MainColor", CStr(SystemColors.ActiveCaption.ToArgb)))))
        GroupBox1.BackColor = Me.BackColor
        Label57.BackColor = Me.BackColor
        Label1.BackColor = Me.BackColor
        Label2.BackColor = Me.BackColor
        Label3.BackColor = Me.BackColor
        Label4.BackColor = Me.BackColor
        Label5.BackColor = Me.BackColor
        Label6.BackColor = Me.BackColor
        Label56.BackColor = Me.BackColor
        Label8.BackColor = Me.BackColor
        Label9.BackColor = Me.BackColor
        Label14.BackColor = Me.BackColor
        Label16.BackColor = Me.BackColor
        Label18.BackColor = Me.BackColor
        Label15.BackColor = Me.BackColor
        Label17.BackColor = Me.BackColor
        Label19.BackColor = Me.BackColor
        Label21.BackColor = Me.BackColor
        Label22.BackColor = Me.BackColor
        Label24.BackColor = Me.BackColor
        Label26.BackColor = Me.BackColor
        Label28.BackColor = Me.BackColor
        Label23.BackColor = Me.BackColor
        Label25.BackColor = Me.BackColor
        Label27.BackColor = Me.BackColor
        Label29.BackColor = Me.BackColor
        Label13.BackColor = Me.BackColor
        Label48.BackColor = Me.BackColor
        Label50.BackColor = Me.BackColor
        Label51.BackColor = Me.BackColor
        Label54.BackColor = Me.BackColor
        Label55.BackColor = Me.BackColor
        Label33.BackColor = Me.BackColor
        Label35.BackColor = Me.BackColor
        Label39.BackColor = Me.BackColor
        Label44.BackColor = Me.BackColor
        Label53.BackColor = Me.BackColor
        Label52.BackColor = Me.BackColor
        Label46.BackColor = Me.BackColor
        Label42.BackColor = Me.BackColor
        Label41.BackColor = Me.BackColor
        Label37.BackColor = Me.BackColor
        Label58.BackColor = Me.BackColor

        ' Label57 takes the stored text colour (default HotTrack) and serves as the source for
        ' every label below.
        Label57.ForeColor = Color.FromArgb(CInt(Val(GetSettings("MainTextColor", CStr(SystemColors.HotTrack.ToArgb)))))

        Label1.ForeColor = Label57.ForeColor
        Label2.ForeColor = Label57.ForeColor
        Label3.ForeColor = Label57.ForeColor
        Label4.ForeColor = Label57.ForeColor
        Label5.ForeColor = Label57.ForeColor
        Label6.ForeColor = Label57.ForeColor
        Label56.ForeColor = Label57.ForeColor
        Label8.ForeColor = Label57.ForeColor
        Label9.ForeColor = Label57.ForeColor
        Label14.ForeColor = Label57.ForeColor
        Label16.ForeColor = Label57.ForeColor
        Label18.ForeColor = Label57.ForeColor
        Label15.ForeColor = Label57.ForeColor
        Label17.ForeColor = Label57.ForeColor
        Label19.ForeColor = Label57.ForeColor
        Label21.ForeColor = Label57.ForeColor
        Label22.ForeColor = Label57.ForeColor
        Label24.ForeColor = Label57.ForeColor
        Label26.ForeColor = Label57.ForeColor
        Label28.ForeColor = Label57.ForeColor
        Label23.ForeColor = Label57.ForeColor
        Label25.ForeColor = Label57.ForeColor
        Label27.ForeColor = Label57.ForeColor
        Label29.ForeColor = Label57.ForeColor
        Label13.ForeColor = Label57.ForeColor
        Label48.ForeColor = Label57.ForeColor
        Label50.ForeColor = Label57.ForeColor
        Label51.ForeColor = Label57.ForeColor
        Label54.ForeColor = Label57.ForeColor
        Label55.ForeColor = Label57.ForeColor
        Label33.ForeColor = Label57.ForeColor
        Label35.ForeColor = Label57.ForeColor
        Label39.ForeColor = Label57.ForeColor
        Label44.ForeColor = Label57.ForeColor
        Label53.ForeColor = Label57.ForeColor
        Label52.ForeColor = Label57.ForeColor
        Label46.ForeColor = Label57.ForeColor
        Label42.ForeColor = Label57.ForeColor
        Label41.ForeColor = Label57.ForeColor
        Label37.ForeColor = Label57.ForeColor
        Label58.ForeColor = Label57.ForeColor

        ' These labels get only the text colour and keep their own background.
        Label10.ForeColor = Label57.ForeColor
        Label11.ForeColor = Label57.ForeColor
        Label12.ForeColor = Label57.ForeColor
        Label20.ForeColor = Label57.ForeColor
        Label30.ForeColor = Label57.ForeColor
        Label31.ForeColor = Label57.ForeColor
        Label32.ForeColor = Label57.ForeColor
        Label34.ForeColor = Label57.ForeColor
        Label36.ForeColor = Label57.ForeColor
        Label38.ForeColor = Label57.ForeColor
        Label7.ForeColor = Label57.ForeColor
        Label64.ForeColor = Label57.ForeColor
        Label65.ForeColor = Label57.ForeColor
        Label66.ForeColor = Label57.ForeColor
        Label67.ForeColor = Label57.ForeColor
        Label47.ForeColor = Label57.ForeColor
        Label45.ForeColor = Label57.ForeColor


        Timer1.Start()
    End Sub
    Sub RestoreWindowPosition()


        ' Val reads only a leading number, so a stored "195px" still yields 195, and text with no
        ' leading digits yields 0.
        Me.Top = CInt(Val(GetSettings("LogTop", "195")))
        Me.Left = CInt(Val(GetSettings("LogLeft", "105")))
        Me.Height = CInt(Val(GetSettings("LogHeight-Y", "430")))
        Me.Width = CInt(Val(GetSettings("LogWidth-X", "700")))

    End Sub

    Sub SaveWindowPosition()
        ' A hidden or minimized form does not report bounds worth keeping, so nothing is written
        ' in those states.
        If Me.Visible = False Then Exit Sub
        If Me.WindowState = FormWindowState.Minimized Then Exit Sub
        ' Only positive Top and Left are stored. A window dragged to Left = -8 keeps the
        ' previously saved LogLeft.
        If Me.Top > 0 Then SaveSettings("LogTop", CStr(Me.Top))
        If Me.Left > 0 Then SaveSettings("LogLeft", CStr(Me.Left))
        SaveSettings("LogHeight-Y", CStr(Me.Height))
        SaveSettings("LogWidth-X", CStr(Me.Width))

    End Sub

    ''' <summary>
    ''' Rebuilds the whole view: it reloads the table, replaces bindingSrc, clears the old bindings,
    ''' binds each field to a column, then attaches the grid and restores the selected row.
    ''' </summary>
    Sub UpdateDataBiding()
        Try
            ' The connection is shared and may already be open from an earlier call, so it is
            ' opened only when closed.
            If connection.State = ConnectionState.Closed Then connection.Open()
            Using command As SQLiteCommand = New SQLiteCommand(connection)
                command.CommandText = "SELECT * FROM TBLNewLog ORDER BY QSO_DATE ASC"


                Dim adapter As SQLiteDataAdapter = New SQLiteDataAdapter(command)
                Dim QSOItem As DataSet = New DataSet
                ' Fill creates the TBLNewLog DataTable with one column per table column, and the
                ' bindings below rely on those column names.
                adapter.Fill(QSOItem, "TBLNewLog")
                ' A new BindingSource is created on every call, so each control has to be rebound
                ' to it; bindings left on the old source would no longer follow the grid.
                bindingSrc = New BindingSource()
                bindingSrc.DataSource = QSOItem.Tables("TBLNewLog")


                ' Adding a second Text binding to a control throws, so the existing bindings are
                ' removed and the text blanked before rebinding. Only direct children of the
                ' container are visited.
                For Each ctl As Control In GroupBox1.Controls
                    If TypeOf ctl Is TextBox Then
                        Dim txt As TextBox = DirectCast(ctl, TextBox)
                        txt.DataBindings.Clear()
                        txt.Text = ""
                    End If

                Next

                For Each ctl As Control In TabPage2.Controls
                    If TypeOf ctl Is ComboBox Then
                        Dim cmb As ComboBox = DirectCast(ctl, ComboBox)
                        cmb.DataBindings.Clear()
                        cmb.Text = ""
                    End If
                Next

                ' This pass clears both ComboBox and TextBox children of TabPage2.
                For Each ctl As Control In TabPage2.Controls
                    If TypeOf ctl Is ComboBox Then
                        Dim cmb As ComboBox = DirectCast(ctl, ComboBox)
                        cmb.DataBindings.Clear()
                        cmb.Text = ""
                    End If
                    If TypeOf ctl Is TextBox Then
                        Dim txt As TextBox = DirectCast(ctl, TextBox)
                        txt.DataBindings.Clear()
                        txt.Text = ""
                    End If

                Next


                ' Each line binds a control's Text to a column of the same source, so moving the
                ' position updates every field at once. A column name missing from the table makes
                ' Add throw, which skips the remaining bindings and the grid setup and goes
                ' straight to the Catch.
                TextID.DataBindings.Add("Text", bindingSrc, "ID")

                TxtOPCALL.DataBindings.Add("Text", bindingSrc, "OPCALL")
                TxtOPNAME.DataBindings.Add("Text", bindingSrc, "OPNAME")
                TxtCQZONE.DataBindings.Add("Text", bindingSrc, "CQZONE")
                TxtITUZONE.DataBindings.Add("Text", bindingSrc, "ITUZONE")
                TxtRSTSENT.DataBindings.Add("Text", bindingSrc, "RSTSENT")
                TxtRSTRCVD.DataBindings.Add("Text", bindingSrc, "RSTRCVD")
                TxtMODE.DataBindings.Add("Text", bindingSrc, "MODE")
                TxtSUBMODE.DataBindings.Add("Text", bindingSrc, "SUBMODE")
                TxtFreqID.DataBindings.Add("Text", bindingSrc, "FreqID")
                TxtBAND.DataBindings.Add("Text", bindingSrc, "BAND")
                TxtGRIDSQUARE.DataBindings.Add("Text", bindingSrc, "GridSquare")
                TxtNote.DataBindings.Add("Text", bindingSrc, "Note")
                TxtMyGridSquare.DataBindings.Add("Text", bindingSrc, "MyGridSquare")
                TxtMyCalsign.DataBindings.Add("Text", bindingSrc, "MyCalsign")
                TxtTimeON.DataBindings.Add("Text", bindingSrc, "TimeON")
                TxtQSOdataOFF.DataBindings.Add("Text", bindingSrc, "QSOdataOFF")
                TxtTimeOFF.DataBindings.Add("Text", bindingSrc, "TimeOFF")
                TxtState.DataBindings.Add("Text", bindingSrc, "STATE")
                TxtIota.DataBindings.Add("Text", bindingSrc, "IOTA")
                TxtQTH.DataBindings.Add("Text", bindingSrc, "QTH")
                TxtSTX.DataBindings.Add("Text", bindingSrc, "STX")
                TxtSRX.DataBindings.Add("Text", bindingSrc, "SRX")
                TxtMy_Name.DataBindings.Add("Text", bindingSrc, "MY_NAME")
                TxtMyCQ_Zone.DataBindings.Add("Text", bindingSrc, "MY_CQ_ZONE")
                TxtMYIota.DataBindings.Add("Text", bindingSrc, "MY_IOTA")
                TxtMyState.DataBindings.Add("Text", bindingSrc, "MY_STATE")
                TxtMyCounty.DataBindings.Add("Text", bindingSrc, "MY_COUNTY")
                TxtMyITUZone.DataBindings.Add("Text", bindingSrc, "MY_ITU_ZONE")
                TxtSRXString.DataBindings.Add("Text", bindingSrc, "SRX_STRING")
                TxtQSO_DATE.DataBindings.Add("Text", bindingSrc, "QSO_DATE")
                TxtADDRESS.DataBindings.Add("Text", bindingSrc, "ADDRESS")
                TxtDXCC.DataBindings.Add("Text", bindingSrc, "DXCC")
                TxtARRL_SECT.DataBindings.Add("Text", bindingSrc, "ARRL_SECT")
                TxtTEN_TEN.DataBindings.Add("Text", bindingSrc, "TEN_TEN")
                TxtAGE.DataBindings.Add("Text", bindingSrc, "AGE")
                TxtTX_PWR.DataBindings.Add("Text", bindingSrc, "TX_PWR")
                TxtCNTY.DataBindings.Add("Text", bindingSrc, "CNTY")
                TxtComment.DataBindings.Add("Text", bindingSrc, "COMMENT")
                TxtCONT.DataBindings.Add("Text", bindingSrc, "CONT")
                TxtContestID.DataBindings.Add("Text", bindingSrc, "CONTEST_ID")
                TxtNotes.DataBindings.Add("Text", bindingSrc, "NOTES")
                TxtOperator.DataBindings.Add("Text", bindingSrc, "OPERATOR")
                TxtPFX.DataBindings.Add("Text", bindingSrc, "PFX")
                TxtPropMode.DataBindings.Add("Text", bindingSrc, "PROPMODE")
                TxtQSLMSG.DataBindings.Add("Text", bindingSrc, "QSLMSG")
                TxtQSL_VIA.DataBindings.Add("Text", bindingSrc, "QSL_VIA")
                TxtRX_PWR.DataBindings.Add("Text", bindingSrc, "RX_PWR")
                TxtSatMode.DataBindings.Add("Text", bindingSrc, "SAT_MODE")
                TxtSATname.DataBindings.Add("Text", bindingSrc, "SAT_NAME")
                TxtVE_PROV.DataBindings.Add("Text", bindingSrc, "VE_PROV")
                TxtClubLogData.DataBindings.Add("Text", bindingSrc, "ClubLog_Data")
                TxtAPP_LotwMODEGROUP.DataBindings.Add("Text", bindingSrc, "APP_LoTW_MODEGROUP")
                TxtAPP_LotwRXQSO.DataBindings.Add("Text", bindingSrc, "APP_LoTW_RXQSO")
                TxtAPP_Lotw_QSO_Timestamp.DataBindings.Add("Text", bindingSrc, "APP_LoTW_QSO_TIMESTAMP")
                cmbQSLCSend.DataBindings.Add("Text", bindingSrc, "QSLCSend")
                cmbQSLCSent.DataBindings.Add("Text", bindingSrc, "QSLCSent")
                cmbQSLCRcvd.DataBindings.Add("Text", bindingSrc, "QSLCRcvd")
                QSLCSentDate.DataBindings.Add("Text", bindingSrc, "QSLCSentDate")
                QSLCRcvdDate.DataBindings.Add("Text", bindingSrc, "QSLCRcvdDate")
                cmbLOTWSend.DataBindings.Add("Text", bindingSrc, "LOTWSend")
                cmbLOTWSent.DataBindings.Add("Text", bindingSrc, "LOTWSent")
                cmbLOTWRcvd.DataBindings.Add("Text", bindingSrc, "LOTWRcvd")
                LOTWSentDate.DataBindings.Add("Text", bindingSrc, "LOTWSentDate")
                LOTWRcvdDate.DataBindings.Add("Text", bindingSrc, "LOTWRcvdDate")
                cmbeQslSend.DataBindings.Add("Text", bindingSrc, "eQSLSend")
                cmbeQslSent.DataBindings.Add("Text", bindingSrc, "eQSLSent")
                cmbeQslRcvd.DataBindings.Add("Text", bindingSrc, "eQSLRcvd")
                eQSLSentDate.DataBindings.Add("Text", bindingSrc, "eQSLSentDate")
                eQSLRcvdDate.DataBindings.Add("Text", bindingSrc, "eQSLRcvdDate")
                cmbQRZSend.DataBindings.Add("Text", bindingSrc, "QRZSend")
                cmbQRZsent.DataBindings.Add("Text", bindingSrc, "QRZSent")
                cmbQRZRcvd.DataBindings.Add("Text", bindingSrc, "QRZRcvd")
                QRZSentDate.DataBindings.Add("Text", bindingSrc, "QRZSentDate")
                QRZRcvdDate.DataBindings.Add("Text", bindingSrc, "QRZRcvdDate")
                txtSTXString.DataBindings.Add("Text", bindingSrc, "STX_STRING")

                ClubLogRcvdDate.DataBindings.Add("Text", bindingSrc, "ClubLogRcvdDate")
                ClubLogSentDate.DataBindings.Add("Text", bindingSrc, "ClubLogSentDate")
                cmbClubLogSend.DataBindings.Add("Text", bindingSrc, "ClublogSend")
                cmbClubLogsent.DataBindings.Add("Text", bindingSrc, "ClublogSent")
                cmbClubLogRcvd.DataBindings.Add("Text", bindingSrc, "ClublogRcvd")


                DataGridView2.Enabled = True
                ' The grid uses the same source as the fields, so selecting a grid row moves
                ' bindingSrc.Position and the fields follow.
                DataGridView2.DataSource = bindingSrc
                ' Sizes column index 6 to its contents, which needs the table to have at least
                ' seven columns.
                DataGridView2.AutoResizeColumn(6)
                DataGridView2.SelectionMode = DataGridViewSelectionMode.FullRowSelect

                DataGridView2.Columns(0).Width = 100
                ' Only an index inside the loaded rows is selected; an empty table selects nothing.
                If CurrentRowIndex < bindingSrc.Count Then
                    ' Moving the current cell also moves bindingSrc to that row, so the fields
                    ' show the restored record.
                    DataGridView2.CurrentCell = DataGridView2.Rows(CurrentRowIndex).Cells(0)
                    DataGridView2.Rows(CurrentRowIndex).Selected = True
                End If
                Call DisplayPosition()

            End Using

        Catch ex As Exception
            ' Shows the stack trace of the failure rather than its message text.
            MessageBox.Show("Data Binding Error: " + ex.StackTrace.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Position is zero-based, so one is added: the third of 10 rows reads "Position: 3/10". An
    ''' empty table has Position -1 and reads "Position: 0/0".
    ''' </summary>
    Private Sub DisplayPosition()

        PositionLabel.Text = "Position: " + (bindingSrc.Position + 1).ToString _
         + "/" + bindingSrc.Count.ToString

    End Sub

    ''' <summary>
    ''' BindingSource keeps Position within range, so pressing First on the first row, or Last on
    ''' the last row, leaves the row unchanged.
    ''' </summary>
    Private Sub BtnMoveFirst_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnMoveFirst2.Click
        bindingSrc.MoveFirst()
        Call DisplayPosition()
    End Sub

    Private Sub BtnMoveLast_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnMoveLast2.Click
        bindingSrc.MoveLast()
        Call DisplayPosition()
    End Sub

    ''' <summary>
    ''' On the first row MovePrevious leaves the position unchanged, and the label is redrawn with
    ''' the same value.
    ''' </summary>
    Private Sub BtnMovePrevius_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnMovePrevius2.Click
        bindingSrc.MovePrevious()
        Call DisplayPosition()
    End Sub

    ''' <summary>
    ''' On the last row MoveNext leaves the position unchanged.
    ''' </summary>
    Private Sub btnMoveNext_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMoveNext2.Click
        bindingSrc.MoveNext()
        Call DisplayPosition()
    End Sub

    ''' <summary>
    ''' Reloads from the database, which drops unsaved edits held only in the DataSet, and then
    ''' empties the keyword box.
    ''' </summary>
    Private Sub btnRefresh_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRefresh2.Click
        Call UpdateDataBiding()
        txtKeyword.Text = ""
    End Sub

    ''' <summary>
    ''' The button's caption holds the mode. "Add New" enters entry mode, and any other caption,
    ''' "Cancel" in practice, leaves it by rebuilding the bindings.
    ''' </summary>
    Private Sub AddNewButton_Click(sender As Object, e As EventArgs) Handles AddNewButton.Click

        With AddNewButton
            If .Text = "Add New" Then
                'clear text in all textbox
                .Text = "Cancel"
                ' Selection is cleared and the grid disabled, so no row can be picked while the
                ' fields are unbound.
                DataGridView2.ClearSelection()
                DataGridView2.Enabled = False
            Else
                .Text = "Add New"
                ' Rebinding restores the fields to the current table rows and re-enables the grid.
                ' Exit Sub skips the clearing below.
                Call UpdateDataBiding()
                Exit Sub
            End If
        End With

        ' Bindings are removed before the text is blanked; otherwise the empty text would be
        ' written back into the current row.
        For Each ctl As Control In GroupBox1.Controls
            If TypeOf ctl Is TextBox Then
                Dim txt As TextBox = DirectCast(ctl, TextBox)
                txt.DataBindings.Clear()
                txt.Text = ""
                ' The name comparison is case-sensitive, and focus moves only if that box can take
                ' it.
                If txt.Name.Equals("txtOPCALL") = True Then
                    If txt.CanFocus Then
                        txt.Focus()
                    End If
                End If
            End If
        Next
        ' Only direct ComboBox children of TabPage2 are unbound here. Text boxes on that page keep
        ' their bindings in this mode.
        For Each ctl As Control In TabPage2.Controls
            If TypeOf ctl Is ComboBox Then
                Dim cmb As ComboBox = DirectCast(ctl, ComboBox)
                cmb.DataBindings.Clear()
                cmb.Text = ""
            End If
        Next
    End Sub

End Class
