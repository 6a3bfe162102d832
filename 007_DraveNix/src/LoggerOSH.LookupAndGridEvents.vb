' Handles this form's small events: date-picker changes, grid selection, callsign lookups against
' the HamQTH XML service, record deletion, and opening or closing the editor area. A lookup starts
' at the lookup button, which either hands off to RealTimeQRZLookup or goes through HamQTH. For
' HamQTH it reuses SessionKey while SessionTime is under an hour old; otherwise HamQTHLogin
' fetches a session and ParseSessionXML stores it before DoLookup runs. HamQTHData, XMLString and
' XMLError are form-level state that each request clears and overwrites, so only the latest
' response is kept. Deletion and the editor toggle both depend on shared form state: the open
' connection and command, CurrentRowIndex, and the visibility of the tab pages.
Imports System.Data.SQLite
Partial Public Class LoggerOSH
    Inherits System.Windows.Forms.Form



    ''' <summary>
    ''' Each picker handler copies its value into a text box as year, month and day digits with no
    ''' separators, so the text boxes always hold the compact yyyyMMdd form.
    ''' </summary>
    Private Sub DateTimePicker1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateTimePicker1.ValueChanged
        QSLCSentDate.Text = Format(DateTimePicker1.Value, "yyyyMMdd")
    End Sub
    Private Sub DateTimePicker2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateTimePicker2.ValueChanged
        QSLCRcvdDate.Text = Format(DateTimePicker2.Value, "yyyyMMdd")
    End Sub

    Private Sub DateTimePicker3_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateTimePicker3.ValueChanged
        LOTWSentDate.Text = Format(DateTimePicker3.Value, "yyyyMMdd")
    End Sub

    Private Sub DateTimePicker4_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateTimePicker4.ValueChanged
        LOTWRcvdDate.Text = Format(DateTimePicker4.Value, "yyyyMMdd")
    End Sub
    ''' <summary>
    ''' The pickers pair off across services with mixed numbering: 6 is eQSL sent and 5 eQSL
    ''' received, 8 and 7 serve QRZ, and 10 and 9 serve ClubLog.
    ''' </summary>
    Private Sub DateTimePicker6_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateTimePicker6.ValueChanged
        eQSLSentDate.Text = Format(DateTimePicker6.Value, "yyyyMMdd")
    End Sub
    Private Sub DateTimePicker5_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateTimePicker5.ValueChanged
        eQSLRcvdDate.Text = Format(DateTimePicker5.Value, "yyyyMMdd")
    End Sub
    Private Sub DateTimePicker8_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateTimePicker8.ValueChanged
        QRZSentDate.Text = Format(DateTimePicker8.Value, "yyyyMMdd")
    End Sub
    Private Sub DateTimePicker7_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateTimePicker7.ValueChanged
        QRZRcvdDate.Text = Format(DateTimePicker7.Value, "yyyyMMdd")
    End Sub
    Private Sub DateTimePicker10_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateTimePicker10.ValueChanged
        ClubLogSentDate.Text = Format(DateTimePicker10.Value, "yyyyMMdd")
    End Sub
    Private Sub DateTimePicker9_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateTimePicker9.ValueChanged
        ClubLogRcvdDate.Text = Format(DateTimePicker9.Value, "yyyyMMdd")
    End Sub

    Private Sub DataGridView2_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellClick
        ' btnDelete later resets this stored index to 0 after a successful delete.
        CurrentRowIndex = DataGridView2.CurrentRow.Index
    End Sub


    Private Sub BtnCallLookup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCallLookup.Click
        If AlwaysUseQRZLookup = True Then
            ' When the flag is set, HamQTH and its session state are bypassed entirely.
            RealTimeQRZLookup(TxtOPCALL.Text)
        Else
            'HamQTH
            If Len(SessionKey) > 0 And DateDiff("h", SessionTime, Now) < 1 Then
                ' Reached only when a session key exists and DateDiff in hours from SessionTime to
                ' Now is below one, so no login request is made.
                DoLookup(TxtOPCALL.Text)
            Else
                ' DoLookup runs right after login using whatever SessionKey ParseSessionXML
                ' stored; if login left the key unchanged, the lookup sends that value.
                HamQTHLogin()
                DoLookup(TxtOPCALL.Text)
            End If
        End If
    End Sub


    Private Sub HamQTHLogin()
        Try
            Dim StrLogin As String
            'Call HamQTH as client send Username & Password

            StrLogin = ServiceBaseURL("HamQTH", "https://www.hamqth.com") & "/xml.php?u=xxxxx&p=yyyyy"
            ' The username and password are URL-encoded before being inserted into the query
            ' string.
            StrLogin = Replace(StrLogin, "xxxxx", Uri.EscapeDataString(HamQTHUsername))
            ' The URL is built from a base address with placeholder tokens, and each token is then
            ' swapped for the escaped credential.
            StrLogin = Replace(StrLogin, "yyyyy", Uri.EscapeDataString(HamQTHPassword))

            ' Clearing first stops tables inferred from an earlier response from lingering.
            ' ReadXml with InferSchema creates one table per XML element, such as HamQTH, session
            ' or search.
            HamQTHData.Clear()
            Using webClient As New System.Net.WebClient()
                Using stream = webClient.OpenRead(StrLogin)
                    HamQTHData.ReadXml(stream, XmlReadMode.InferSchema)
                    ' XMLString holds the whole dataset as XML text, and the later substring tests
                    ' run against this text.
                    XMLString = HamQTHData.GetXml()
                    Debug.Print(XMLString)
                End Using
            End Using
            ' ParseSessionXML reads Rows(0) of the HamQTH table, so this check must come before it
            ' is called.
            If Not HamQTHData.Tables.Contains("HamQTH") Then
                MessageBox.Show("Error: failed to receive HamQTH Database object", "XML Server Error")
                Exit Sub
            End If
            If Len(XMLString) > 0 Then
                ParseSessionXML(XMLString)
            End If
        Catch ex As Exception
            ' Any network, XML or parsing exception ends the login here, and SessionKey and
            ' SessionTime keep their earlier values.
            MsgBox(ex.Message & vbNewLine & ex.StackTrace)
        End Try
    End Sub
    ''' <summary>
    ''' Returns the column's text, or an empty string when the inferred schema has no such column,
    ''' so absent XML elements read as empty rather than raising an exception.
    ''' </summary>
    Function HamQTHField(ByRef dr As DataRow, ByVal field As String) As String
        If dr.Table.Columns.Contains(field) Then
            Return dr(field).ToString
        Else
            Return ""
        End If
    End Function
    Sub DoLookup(ByVal Callsgn As String)
        Dim StrLogin As String
        ' Both the session id and the callsign go into the query string, and the callsign is
        ' upper-cased first.
        StrLogin = ServiceBaseURL("HamQTH", "https://www.hamqth.com") & "/xml.php?id=yyyyyy&callsign=zzzzz&prg=NewLog-CALNELIO"
        Try
            StrLogin = Replace(StrLogin, "yyyyyy", SessionKey)
            StrLogin = Replace(StrLogin, "zzzzz", UCase(Callsgn))
            Debug.Print(StrLogin)
            HamQTHData.Clear()
            Using webClient As New System.Net.WebClient()
                Using stream = webClient.OpenRead(StrLogin)
                    HamQTHData.ReadXml(stream, XmlReadMode.InferSchema)
                    XMLString = HamQTHData.GetXml()
                    Debug.Print(XMLString)
                End Using
            End Using
            If Len(XMLString) > 0 Then

                ' Select Case True takes the first test that holds, so a response whose text
                ' contains "session" anywhere takes the first branch even if it also contains
                ' "search".
                Select Case True
                    Case InStr(XMLString, "session") > 0 'Connection Error
                        ' The row is read before the error check, so a response without a session
                        ' table throws and is reported by the Catch at the end.
                        Dim sDr As DataRow = HamQTHData.Tables("session").Rows(0)
                        If InStr(XMLString, "error") > 0 Then
                            XMLError = HamQTHField(sDr, "error")
                            If Len(XMLError) > 0 Then
                                If InStr(XMLError, "Wrong user name or password") > 0 Then
                                    MsgBox("Check your username and password")
                                    Exit Sub
                                ElseIf InStr(XMLError, "Session does not exist or expired") > 0 Then
                                    ' After a re-login this lookup is not retried; the user has to
                                    ' press the button again.
                                    HamQTHLogin()
                                    Exit Sub
                                ElseIf InStr(XMLError, "Callsign not found") > 0 Then
                                    ' A not-found reply in the session branch leaves this note and
                                    ' then leaves through the Exit Sub below.
                                    TxtNote.Text = "Callsign Not in Database!"
                                Else
                                    MsgBox("HamQTH has returned the following Error Message." & vbNewLine & XMLError, MsgBoxStyle.Critical, "Error Message")
                                End If
                                Exit Sub
                            End If
                        End If
                    Case InStr(XMLString, "search") > 0 'Callsign Error
                        Dim sDr As DataRow = HamQTHData.Tables("search").Rows(0)
                        If InStr(XMLString, "error") > 0 Then
                            XMLError = HamQTHField(sDr, "error")
                            If Len(XMLError) > 0 Then
                                If InStr(XMLError, "Wrong user name or password") > 0 Then
                                    MsgBox("Check your username and password")
                                    Exit Sub
                                ElseIf InStr(XMLError, "Session does not exist or expired") > 0 Then
                                    HamQTHLogin()
                                    Exit Sub
                                ElseIf InStr(XMLError, "Callsign not found") > 0 Then
                                    ' Jumps to the label at the end of the search case, leaving
                                    ' every output field as it was.
                                    GoTo NextFunction
                                Else
                                    MsgBox("HamQTH has returned the following Error Message." & vbNewLine & XMLError, MsgBoxStyle.Critical, "Error Message")
                                End If
                                Exit Sub
                            End If
                        End If

                        If Not HamQTHData.Tables.Contains("search") Then
                            MsgBox("Search Database results were not returned")
                            Exit Sub
                        End If
                        If HamQTHData.Tables("search").Rows.Count = 0 Then
                            MsgBox("Search Database results were not returned")
                            Exit Sub
                        End If
                        If InStr(XMLString, "error") > 0 Then
                            XMLError = HamQTHField(sDr, "error")
                            If Len(XMLError) > 0 Then
                                If InStr(XMLError, "Callsign not found") > 0 Then
                                End If
                                Exit Sub
                            End If
                        End If
                        ' TxtNote gets one line per field: callsign, name, nick, street, city,
                        ' state, zip and country. A missing field gives an empty line, not a
                        ' skipped one.
                        TxtNote.Text = UCase(HamQTHField(sDr, "callsign")) & vbNewLine
                        TxtNote.Text += HamQTHField(sDr, "adr_name") & vbNewLine
                        TxtNote.Text += HamQTHField(sDr, "nick") & vbNewLine
                        TxtNote.Text += HamQTHField(sDr, "adr_street1") & vbNewLine
                        TxtNote.Text += HamQTHField(sDr, "adr_city") & vbNewLine
                        TxtNote.Text += HamQTHField(sDr, "us_state") & vbNewLine
                        TxtNote.Text += HamQTHField(sDr, "adr_zip") & vbNewLine
                        TxtNote.Text += HamQTHField(sDr, "country") & vbNewLine
                        TxtGRIDSQUARE.Text = HamQTHField(sDr, "grid")
                        Dim NICK As String = HamQTHField(sDr, "nick")
                        ' The operator name comes from the nick when present and otherwise from
                        ' adr_name, passed to FirstToken with a space delimiter.
                        If Not NICK = "" Then TxtOPNAME.Text = FirstToken(HamQTHField(sDr, "nick"), " ") Else TxtOPNAME.Text = FirstToken(HamQTHField(sDr, "adr_name"), " ")
                        Dim tmpLatitude As Double = 0
                        Dim tmpLongitude As Double = 0
                        Dim Lat As String = HamQTHField(sDr, "latitude")
                        Dim Lon As String = HamQTHField(sDr, "longitude")

                        ' InStr returns a position, and Or on these integers is nonzero when
                        ' either string contains a point, so this branch runs if either coordinate
                        ' has a decimal point.
                        If InStr(Lat, ".") Or InStr(Lon, ".") Then
                            ' When both values are zero the coordinates stay 0, which sends
                            ' control to the grid fallback below.
                            If Not Val(Lat) = 0 Or Not Val(Lon) = 0 Then
                                Dim arr() As String = Split(Lat, ".")
                                ' Each coordinate is split at the point and keeps at most six
                                ' fractional digits, then is rejoined with decimalSeparator so
                                ' CDbl parses it under the current culture. For example
                                ' "48.1234567" gives "48" and "123456", which rejoin to 48.123456.
                                ' A value without a point gets "0" as its fraction.
                                Dim dec As String = If(UBound(arr) > 0, arr(1), "0")
                                If Len(dec) > 6 Then dec = Strings.Left(dec, 6)
                                Dim decLatitude As String = arr(0) & decimalSeparator & dec
                                tmpLatitude = CDbl(decLatitude)
                                arr = Split(Lon, ".")
                                dec = If(UBound(arr) > 0, arr(1), "0")
                                If Len(dec) > 6 Then dec = Strings.Left(dec, 6)
                                Dim decLongitude As String = arr(0) & decimalSeparator & dec
                                tmpLongitude = CDbl(decLongitude)
                            End If
                        Else
                            ' Without any point, Val parses each string directly, and Val ignores
                            ' the culture.
                            tmpLatitude = Val(Lat)
                            tmpLongitude = Val(Lon)
                        End If

                        ' A zero in either coordinate counts as missing, so a position exactly on
                        ' the equator or prime meridian is also replaced by the grid-derived
                        ' position when a grid is known.
                        If tmpLatitude = 0 Or tmpLongitude = 0 Then
                            'force gridsquare position
                            If Not TxtGRIDSQUARE.Text = "" Then
                                tmpLatitude = LatFromGrid(TxtGRIDSQUARE.Text)
                                tmpLongitude = LongFromGrid(TxtGRIDSQUARE.Text)
                            End If
                        Else
                            'ok fine, do nothing and keep the decimal position
                        End If
' Target of the not-found jump; control falls through to the end of the Select.
NextFunction:

                End Select


            End If
        Catch ex As Exception
            MsgBox(ex.Message & vbNewLine & ex.StackTrace)
        End Try
    End Sub

    Private Sub ParseSessionXML(ByVal sessionXml As String)
        ' Relies on HamQTHLogin having confirmed that the HamQTH table exists.
        Dim aDr As DataRow = HamQTHData.Tables("HamQTH").Rows(0)
        Select Case True
            Case InStr(sessionXml, "session") > 0
                Select Case True
                    ' A session_id is tested before error, so a response containing both is
                    ' treated as a successful login. Setting SessionTime starts the one-hour reuse
                    ' window checked by the lookup button.
                    Case InStr(sessionXml, "session_id") > 0
                        aDr = HamQTHData.Tables("session").Rows(0)
                        SessionKey = HamQTHField(aDr, "session_id")
                        SessionTime = Now
                    Case InStr(sessionXml, "error") > 0
                        aDr = HamQTHData.Tables("session").Rows(0)
                        XMLError = HamQTHField(aDr, "error")
                        If Len(XMLError) > 0 Then
                            If InStr(XMLError, "Wrong user name or password") > 0 Then
                                MsgBox("Check your username and password")
                                Exit Sub
                            ElseIf InStr(XMLError, "Session does not exist or expired") > 0 Then
                                ' This call re-enters HamQTHLogin, whose response is parsed here
                                ' again.
                                HamQTHLogin()
                            Else
                                MsgBox("HamQTH has returned the following Error Message." & vbNewLine & XMLError, MsgBoxStyle.Critical, "Error Message")
                            End If
                        Else

                        End If
                    Case Else

                End Select
            Case Else

        End Select
    End Sub

    Private Sub btnDelete_Click_1(ByVal sender As Object, ByVal e As EventArgs) Handles btnDelete.Click
        Try
            ' While the add button reads "Cancel" (new-record mode), deletion is refused.
            If AddNewButton.Text = "Cancel" Then Exit Sub
            ' The Trim test already covers the empty case, so only blank or whitespace IDs are
            ' rejected.
            If TextID.Text.Trim = "" Or String.IsNullOrEmpty(TextID.Text.Trim) Then
                MsgBox("Please select an item from the list.", MsgBoxStyle.Information, "Delete Data.")
            ElseIf MessageBox.Show("ID: " & TextID.Text.Trim & "-- Do you want to delete the selected record?", "(DELETE .", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then
            Else
                ' The shared connection is opened only when closed and is left open afterwards for
                ' later commands.
                If connection.State = ConnectionState.Closed Then
                    connection.Open()
                End If
                ' dbCommand feeds the success message text and is cleared in Finally whatever the
                ' outcome.
                dbCommand = "DELETE"
                ' Both the callsign box and the ID must match. If TxtOPCALL was edited after the
                ' row was chosen, no row is deleted and no message is shown.
                sql = "DELETE FROM TBLNewLog WHERE OPCall = @OPCall AND ID = @ID"
                command.Parameters.Clear()
                command.CommandText = sql
                command.Parameters.AddWithValue("@OPCall", TxtOPCALL.Text)
                command.Parameters.AddWithValue("@ID", TextID.Text)
                Dim RowEffect = CInt(command.ExecuteNonQuery())
                ' Only exactly one affected row counts as success; zero rows ends silently.
                If RowEffect = 1 Then
                    MessageBox.Show("Your SQL " & dbCommand & " QUERY has been executed successfully.", "Database (DELETE)", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    CurrentRowIndex = 0
                    ' The index is reset before rebinding so that UpdateDataBiding starts from the
                    ' first row.
                    UpdateDataBiding()
                End If
            End If
        Catch ex As Exception
            MessageBox.Show("Error: " & ex.Message.ToString, "Error Message", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            dbCommand = ""
        End Try
    End Sub

    Private Sub mnuOpenEditor_Click(sender As Object, e As EventArgs) Handles mnuOpenEditor.Click
        ' A TabPage's Visible reads false when it or any parent is hidden, and only the selected
        ' page is shown, so testing both pages tells whether the tab control is showing.
        If TabPage1.Visible = False And TabPage2.Visible = False Then
            GroupBox1.Visible = True
            MtabControl1.Visible = True
            GroupBox4.Visible = True
            ' Opening adds GroupBox1.Height + 15 pixels, and closing removes the same amount.
            Me.Height += GroupBox1.Height + 15
            mnuOpenEditor.Text = "Close Editor"
        Else
            GroupBox1.Visible = False
            MtabControl1.Visible = False
            GroupBox4.Visible = True
            ' Closing subtracts the same GroupBox1.Height + 15 that opening added, but GroupBox4
            ' stays visible. Each Height change raises Resize, which then sets the final layout.
            Me.Height -= GroupBox1.Height + 15
            mnuOpenEditor.Text = "Open Editor"
        End If
    End Sub

    Private Sub EditorRecord2_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        If TabPage1.Visible = False And TabPage2.Visible = False Then
            ' With the editor hidden, the grid takes the form height minus 160, e.g. a 600 px form
            ' gives a 440 px grid.
            DataGridView2.Height = Me.Height - 160
            MtabControl1.Visible = False
            GroupBox4.Visible = False
        Else
            DataGridView2.Height = 163
            MtabControl1.Visible = True
            GroupBox4.Visible = True
            ' With the editor shown, the form is forced to 835 by 1169 and the grid to 163, which
            ' undoes any size change made by the opening handlers. Setting the size here raises
            ' Resize again, and this branch repeats with the same values.
            Me.Height = 835
            Me.Width = 1169
        End If
        Debug.Print(Me.Height & "    " & Me.Width)
    End Sub

    Private Sub DataGridView2_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView2.SelectionChanged
        If GroupBox1.Visible Then
            If DataGridView2.SelectedRows.Count = 0 Then Return
            ' Scrolling only happens when the editor is open, but DisplayPosition runs on every
            ' selection change.
            DataGridView2.FirstDisplayedScrollingRowIndex = DataGridView2.SelectedRows(0).Index
        End If
        DisplayPosition()
    End Sub
    Private Sub DataGridView2_CellContentDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellContentDoubleClick
        If DataGridView2.SelectedRows.Count = 0 Then Return
        ' Double-click scrolls the selected row to the top and shows it even when the editor is
        ' closed.
        DataGridView2.FirstDisplayedScrollingRowIndex = DataGridView2.SelectedRows(0).Index
        DisplayPosition()
        ' Double-click opens GroupBox1 and the tab control and adds the height of GroupBox1
        ' without the extra 15 px that the menu adds.
        If Not GroupBox1.Visible Then
            GroupBox1.Visible = True
            MtabControl1.Visible = True
            Me.Height += GroupBox1.Height
            mnuOpenEditor.Text = "Close Editor"
        End If
    End Sub

End Class
