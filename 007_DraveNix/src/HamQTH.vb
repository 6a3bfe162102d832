''' <summary>
''' Looks up an amateur radio callsign on the HamQTH XML service and shows the result in form
''' controls. A search click reuses a session key younger than one clock hour; otherwise HamQTHLogin
''' gets a new key before DoLookup asks for the callsign. Both requests load the reply into the
''' shared HamQTHData DataSet, where each XML element becomes a table such as session or search.
''' HamQTHField reads named columns from a chosen row. A reply saying the session expired starts a
''' new login, and the window's position and size are restored on load and saved on closing.
''' </summary>
Public Class HamQTH
    Public Username As String
    Public Password As String
    Public SessionKey As String = ""
    Public ErrorMessage As String = ""
    Private HamQTHData As New DataSet("HamQTH")
    Private wc As System.Net.WebClient
    Private strm As IO.Stream
    Private XMLString As String = ""
    Private SessionTime As Date
    Private XMLError As String = ""


    Public Sub HamQTHLogin()
        Try
            Dim SearchURL As String
            ' The URL template holds placeholder tokens that are swapped for escaped credentials,
            ' so characters such as & or = in a password cannot split the query string.
            SearchURL = ServiceBaseURL("HamQTH", "https://www.hamqth.com") & "/xml.php?u=xxxxx&p=yyyyy"
            SearchURL = Replace(SearchURL, "xxxxx", Uri.EscapeDataString(HamQTHUsername))
            SearchURL = Replace(SearchURL, "yyyyy", Uri.EscapeDataString(HamQTHPassword))
            ' Clearing removes rows from the previous reply, so Rows(0) later reads this reply and
            ' not stale data.
            HamQTHData.Clear()
            Using wc As Net.WebClient = New Net.WebClient()
                Using strm As IO.Stream = wc.OpenRead(SearchURL)
                    ' InferSchema builds a table for each element name, so a reply with a session
                    ' element yields a session table that ParseSessionXML reads.
                    HamQTHData.ReadXml(strm, XmlReadMode.InferSchema)
                    XMLString = HamQTHData.GetXml()
                    Debug.Print(XMLString)
                End Using
            End Using

            ' ParseSessionXML starts by reading Rows(0) of the HamQTH table, so the method stops
            ' here when that root table is absent.
            If HamQTHData.Tables.Contains("HamQTH") = False Then
                MessageBox.Show("Error: failed to receive HamQTH Database object", "XML Server Error")
                Exit Sub
            End If

            If Len(XMLString) > 0 Then
                ParseSessionXML(XMLString)
            End If
        Catch ex As Exception
            MsgBox(ex.Message & vbCrLf & ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Checks the raw XML text rather than the tables. When session_id appears, that case is taken
    ''' even if error also appears. The key and the time it was received are stored so
    ''' BtnSerch_Click can judge its age.
    ''' </summary>
    Private Sub ParseSessionXML(ByVal xMLString As String)
        Dim dr As DataRow
        dr = HamQTHData.Tables("HamQTH").Rows(0)
        If InStr(xMLString, "session") > 0 Then
            Select Case True
                Case InStr(xMLString, "session_id") > 0
                    dr = HamQTHData.Tables("session").Rows(0)
                    SessionKey = HamQTHField(dr, "session_id")
                    SessionTime = Now()
                Case InStr(xMLString, "error") > 0
                    dr = HamQTHData.Tables("session").Rows(0)
                    XMLError = HamQTHField(dr, "error")
                    If Len(XMLError) > 0 Then
                        If InStr(XMLError, "Wrong user name or password") > 0 Then
                            MsgBox("Check your username and password")
                            Exit Sub
                        End If
                        If InStr(XMLError, "Session does not exist or expired") > 0 Then
                            ' An expired session calls HamQTHLogin again, which parses its own
                            ' reply through this method.
                            HamQTHLogin()
                        Else
                            MsgBox("HamQTH has returned the following Error Message." & Chr(13) & Chr(10) & XMLError, MsgBoxStyle.Critical, "Error Message")
                        End If
                        Exit Sub
                    End If
            End Select
        End If
    End Sub

    Public Sub DoLookup(ByVal Callsgn As String)
        Dim CallROw As DataRow
        Dim SearchURL As String
        SearchURL = ServiceBaseURL("HamQTH", "https://www.hamqth.com") & "/xml.php?id=yyyyyy&callsign=zzzzz&prg=TestApp"
        Try
            SearchURL = Replace(SearchURL, "yyyyyy", SessionKey)
            ' The callsign is upper-cased before it goes into the URL, so ok1abc is sent as
            ' OK1ABC; the session key is inserted as it is.
            SearchURL = Replace(SearchURL, "zzzzz", UCase(Callsgn))
            Debug.Print(SearchURL)
            HamQTHData.Clear()
            Using wc As Net.WebClient = New Net.WebClient()
                Using strm As IO.Stream = wc.OpenRead(SearchURL)

                    HamQTHData.ReadXml(strm, XmlReadMode.InferSchema)
                    XMLString = HamQTHData.GetXml()
                    Debug.Print(XMLString)

                End Using
            End Using

            If Len(XMLString) > 0 Then
                ' An error reply (expired session, unknown callsign) holds a session element and no
                ' search element, so its row is read from the session table.
                If HamQTHData.Tables.Contains("session") AndAlso HamQTHData.Tables("session").Rows.Count > 0 Then
                    CallROw = HamQTHData.Tables("session").Rows(0)
                Else
                    CallROw = HamQTHData.Tables("search").Rows(0)
                End If
                ' The word error anywhere in the reply text leads here, but the method only exits
                ' when the row's error column is non-empty.
                If InStr(XMLString, "error") > 0 Then
                    XMLError = HamQTHField(CallROw, "error")
                    If Len(XMLError) > 0 Then
                        If InStr(XMLError, "Wrong user name or password") > 0 Then
                            MsgBox("Check your username and password")
                            Exit Sub
                        End If
                        If InStr(XMLError, "Session does not exist or expired") > 0 Then
                            HamQTHLogin()
                        Else
                            ' Callsign not found is handled silently: no message is shown and the
                            ' Exit Sub below ends the lookup.
                            If InStr(XMLError, "Callsign not found") > 0 Then
                            Else
                                MsgBox("HamQTH has returned the following Error Message." & Chr(13) & Chr(10) & XMLError, MsgBoxStyle.Critical, "Error Message")
                            End If

                        End If
                        Exit Sub
                    End If
                End If


                ' These checks are only reached when no non-empty error was found above.
                If HamQTHData.Tables.Contains("search") = False Then
                    MsgBox("Search Database results were not returned")
                    Exit Sub
                End If

                If HamQTHData.Tables("search").Rows.Count = 0 Then
                    MsgBox("Search Database results were not returned")
                    Exit Sub
                End If

                If InStr(XMLString, "error") > 0 Then
                    XMLError = HamQTHField(CallROw, "error")
                    If Len(XMLError) > 0 Then
                        If InStr(XMLError, "Callsign not found") > 0 Then
                        End If
                        Exit Sub
                    End If
                End If
                ' TextBox1 is overwritten with the callsign and name. TXTNote on NewLogSQLite is
                ' appended to, so repeated lookups pile up there.
                TextBox1.Text = UCase(HamQTHField(CallROw, "callsign")) & vbCrLf
                TextBox1.Text &= HamQTHField(CallROw, "adr_name") & vbCrLf
                NewLogSQLite.TXTNote.Text &= HamQTHField(CallROw, "nick") & vbCrLf
                NewLogSQLite.TXTNote.Text &= HamQTHField(CallROw, "adr_street1") & vbCrLf
                NewLogSQLite.TXTNote.Text &= HamQTHField(CallROw, "adr_city") & vbCrLf
                NewLogSQLite.TXTNote.Text &= HamQTHField(CallROw, "us_state") & vbCrLf
                NewLogSQLite.TXTNote.Text &= HamQTHField(CallROw, "adr_zip") & vbCrLf
                NewLogSQLite.TXTNote.Text &= HamQTHField(CallROw, "country") & vbCrLf

            End If

        Catch ex As Exception
            MsgBox(ex.Message & vbCrLf & ex.StackTrace)
        End Try

    End Sub
    ''' <summary>
    ''' Returns the column's text, or an empty string when the inferred schema has no such column.
    ''' For example, a reply without a us_state element gives "" instead of raising.
    ''' </summary>
    Public Function HamQTHField(ByRef dr As DataRow, ByVal field As String) As String
        ' Get the specified HamQTH Database XML field from the row that has just been selected
        If dr.Table.Columns.Contains(field) Then
            Return dr(field).ToString
        End If
        Return ""
    End Function

    Private Sub BtnSerch_Click(sender As Object, e As EventArgs) Handles BtnSerch.Click

        ' DateDiff with "h" counts hour boundaries crossed, not elapsed time. A key taken at 10:59
        ' and checked at 11:01 gives 1, which forces a new login.
        If Len(SessionKey) > 0 And DateDiff("h", SessionTime, Now()) < 1 Then
            DoLookup(TxtSearch.Text)
        Else
            ' The lookup runs straight after the login in the same click, so it uses whatever
            ' SessionKey the login left behind.
            HamQTHLogin()
            DoLookup(TxtSearch.Text)
        End If
    End Sub

    Private Sub HamQTH_Load(sender As Object, e As EventArgs) Handles Me.Load
        RestoreWindowPosition()

    End Sub

    Public Sub RestoreWindowPosition()
        ' Val converts each stored setting. The second argument is the default used when nothing
        ' has been saved, such as 195 for Top.
        Me.Top = Val(GetSettings("HamQTHTop", 195))
        Me.Left = Val(GetSettings("HamQTHLeft", 105))
        Me.Height = Val(GetSettings("HamQTHHeight", 430))
        Me.Width = Val(GetSettings("HamQTHWidth", 700))
    End Sub

    Public Sub SaveWindowPosition()
        ' don't save if form not visible
        If Me.Visible = False Then Exit Sub
        ' don't save if minimized
        If Me.WindowState = FormWindowState.Minimized Then Exit Sub
        ' Top and Left are only saved when positive, so a window moved to zero or past the top or
        ' left edge keeps the earlier stored value. Height and width are always saved.
        If Me.Top > 0 Then
            SaveSettings("HamQTHTop", Me.Top)
        End If
        If Me.Left > 0 Then
            SaveSettings("HamQTHLeft", Me.Left)
        End If
        SaveSettings("HamQTHHeight", Me.Height)
        SaveSettings("HamQTHWidth", Me.Width)

    End Sub
    ''' <summary>
    ''' Saving on Closing lets the next Load restore the same placement through
    ''' RestoreWindowPosition.
    ''' </summary>
    Private Sub HamQTH_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        SaveWindowPosition()
    End Sub
End Class
