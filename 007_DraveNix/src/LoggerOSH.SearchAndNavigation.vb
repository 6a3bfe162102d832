' Handles duplicate checks, keyword search, record navigation, country lookup from a callsign and
' online callsign lookup for the LoggerOSH form. Every database step uses the form's shared
' connection, which is opened on demand if it is closed and then left open. Search builds a new
' DataSet and BindingSource, clears the old control bindings, binds every editor control and
' DataGridView2 to the new source, and then calls DisplayPosition. The navigation buttons move
' that shared bindingSrc, so it must already be set before they are clicked. FindCountry writes
' into the shared Country object, and RealTimeQRZLookup writes into Module1's coordinate fields.
Option Strict Off
Option Explicit On

Imports System.Data.SQLite
Imports System.Data.Common

Partial Class LoggerOSH
    Inherits System.Windows.Forms.Form

#Region "User Defined Functions"

    ''' <summary>
    ''' Returns True only when at least one TBLNewLog row matches call, mode, QSO date and time-on
    ''' exactly, as plain SQL equality on the passed strings, so "0930" and "09:30" do not match. No
    ''' row gives False, and any exception, including a failed open, also gives False, so a database
    ''' error reads as "not a duplicate".
    ''' </summary>
    Public Function IsDuplicate(ByVal Callsgn As String, ByVal ModeStr As String, ByVal QsoDate As String, ByVal TimeOn As String) As Boolean

        Dim curDataReader As SQLiteDataReader = Nothing

        Dim querySql As String = ""
        Dim retReader As Boolean

        'Aprire la connessione Db
        Try
            ' The connection is opened here only if it is closed, and it is left open on return
            ' because other methods share it.
            If connection.State = ConnectionState.Closed Then
                connection.Open()
            End If

            Using command As New SQLite.SQLiteCommand(connection)
                'Apertura dataset
                retReader = False
                querySql = "Select * from TBLNewLog where OPCALL = @OpCall and MODE = @Mode and QSO_DATE = @QsoDate And TimeON = @TimeOn"
                command.CommandText = querySql
                command.Parameters.AddWithValue("@OpCall", Callsgn)
                command.Parameters.AddWithValue("@Mode", ModeStr)
                command.Parameters.AddWithValue("@QsoDate", QsoDate)
                command.Parameters.AddWithValue("@TimeOn", TimeOn)
                curDataReader = command.ExecuteReader()
                Using curDataReader


                ' Only the existence of a row matters: the first Read that succeeds returns at
                ' once, so the loop body runs at most once.
                Do While curDataReader.Read()
                    'Record esiste
                    retReader = True
                    'chiudere dataset
                    command.Dispose()
                    curDataReader = Nothing
                    Return (retReader)
                Loop
                End Using
            End Using
            ' Reached only when the reader produced no rows.
            retReader = False
            Return (retReader)

        Catch ex As Exception
            ' Any error is swallowed and reported to the caller as "no duplicate".
            curDataReader = Nothing

            retReader = False
            Return (retReader)
        End Try

    End Function
#End Region

#Region "Search"
    ''' <summary>
    ''' Runs on every change to txtKeyword and on BtnSearch, so each keystroke rereads the matching
    ''' rows and rebuilds every binding on the form.
    ''' </summary>
    Public Sub Search()
        ' This open happens before the Try, so a failure to open goes to the calling event handler
        ' instead of the error message box below.
        If connection.State = ConnectionState.Closed Then
            connection.Open()
        End If

        Dim keywordPattern As String
        Dim adapter As SQLiteDataAdapter
        Dim ds As DataSet
        Dim txt As TextBox
        Dim cmb As ComboBox

        Try
            Using cmd As New SQLiteCommand(connection)
                ' A blank or whitespace-only keyword restores the full view through
                ' UpdateDataBiding and skips the query; the Finally block still returns focus to
                ' txtKeyword.
                If String.IsNullOrEmpty(txtKeyword.Text.Trim()) Then
                    UpdateDataBiding()
                    Return
                End If

                ' sql is a form-level field, and it is overwritten here.
                sql = "SELECT * FROM TBLNewLog "
                sql &= "WHERE OPCALL LIKE @Keyword2 "
                sql &= "OR OPNAME LIKE @Keyword2 "
                sql &= "ORDER BY ID ASC "

                cmd.CommandType = CommandType.Text
                cmd.CommandText = sql
                cmd.Parameters.Clear()
                ' Wrapping the text in % turns LIKE into a substring match: "IK0" becomes "%IK0%"
                ' and matches OPCALL "IK0ABC" as well as "XIK0". The untrimmed text is used, so
                ' spaces in the box are part of the pattern, and a typed % or _ acts as a
                ' wildcard. SQLite's LIKE ignores case for ASCII letters by default.
                keywordPattern = String.Format("%{0}%", txtKeyword.Text)
                cmd.Parameters.AddWithValue("@Keyword1", txtKeyword.Text)
                cmd.Parameters.AddWithValue("@Keyword2", keywordPattern)

                adapter = New SQLiteDataAdapter(cmd)
                ds = New DataSet()
                adapter.Fill(ds, "TBLNewLog")

                ' A new BindingSource replaces the previous one. Controls still bound to the old
                ' source would keep showing its rows, which is why the loops below clear them
                ' first.
                bindingSrc = New BindingSource()
                bindingSrc.DataSource = ds.Tables("TBLNewLog")

                ' The old bindings must go before new ones are added, because DataBindings.Add
                ' throws when the Text property already has a binding. Only controls placed
                ' directly in GroupBox1 (TextBoxes) and in TabPage2 (TextBoxes and ComboBoxes) are
                ' cleared; nested containers are not searched.
                For Each ctl As Control In GroupBox1.Controls
                    If TypeOf ctl Is TextBox Then
                        txt = CType(ctl, TextBox)
                        txt.DataBindings.Clear()
                        txt.Text = ""
                    End If
                Next

                For Each ctl As Control In TabPage2.Controls
                    If TypeOf ctl Is ComboBox Then
                        cmb = CType(ctl, ComboBox)
                        cmb.DataBindings.Clear()
                        cmb.Text = ""
                    End If
                    If TypeOf ctl Is TextBox Then
                        txt = CType(ctl, TextBox)
                        txt.DataBindings.Clear()
                        txt.Text = ""
                    End If
                Next

                ' Each data member name must match a column returned by SELECT * on TBLNewLog. A
                ' missing name throws at its Add, control jumps to the Catch, and the controls
                ' after it stay unbound and empty.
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

                ' The grid and the field controls share bindingSrc, so selecting a grid row
                ' changes the record shown in the editor fields.
                DataGridView2.Enabled = True
                DataGridView2.DataSource = bindingSrc
                ' Indexes 6 and 0 are positions in the SELECT * column order, so changing the
                ' table's column order changes which columns get resized or widened.
                DataGridView2.AutoResizeColumn(6)
                DataGridView2.SelectionMode = DataGridViewSelectionMode.FullRowSelect
                DataGridView2.Columns(0).Width = 60

                ' Called after every rebuild and after every navigation move, so the position
                ' display follows bindingSrc.
                DisplayPosition()
            End Using
        Catch ex As Exception
            ' The error goes to the debug log with its stack trace and is then shown to the user;
            ' the form keeps whatever bindings were made before the failure.
            DebugLog("LoggerOSH - Search Error ", ex.Message & " - " & ex.StackTrace)
            MessageBox.Show("search Error: " & ex.Message.ToString(), "Error Message.", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            txtKeyword.Focus()
        End Try
    End Sub

    Private Sub BtnSearch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSearch.Click
        Search()
    End Sub

    ''' <summary>
    ''' This also fires when btnRefresh empties the box, and that call takes the blank-keyword path.
    ''' </summary>
    Private Sub txtKeyword_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtKeyword.TextChanged
        Search()
    End Sub
#End Region

#Region "Menu"
    Private Sub PrintLabelQSLToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PrintLabelQSLToolStripMenuItem.Click
        PrintLabelQSL.Show()
    End Sub

    Private Sub SommaryQSOToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SommaryQSOToolStripMenuItem.Click
        Form1Summary.Show()
    End Sub
#End Region


   ''' <summary>
   ''' Tries ever shorter leading slices of the normalized call against the prefix data, first with
   ''' TryGetPrefix's flag set to True, then, only if that finds no accepted prefix, with it set to
   ''' False. It then loads the DXCC row for the matched master prefix into Country and finally
   ''' looks up the DXCC id by country name. The form-level command is disposed and replaced after
   ''' each query and in the Catch, so later users of it start with no leftover text or parameters.
   ''' </summary>
   Private Sub FindCountry(ByVal CallSign As String)
      ' purpose: to find the current country by incrementally checking prefixes
      ' of a DX callsign until matched.

      ' This function uses the cty.dat database

      Dim PosLen As Integer, Pos As Integer
      Dim NormalizedCallin As String = ""
      Dim TempPrefix As String = ""
      Dim Prefix As String = ""
      Dim FoundVisualPrefix As Boolean = False
      Dim tmpDBCTyDat As String = ""
      Dim tmpstr As String = ""
      Dim CQZone As String = ""
      Dim IARUZone As String = ""


      ' Copy callsign
      ' Do not target local prefixes with this code!! Will get wrong data back
      ' Finds prexix from most specific - one char - to least specific - max chars - down to empty string
      ' Checks prefix against fields in CTY database structure
      ' Matches only when the call is a station callsign and not a prefix

      Try
         If connection.State = ConnectionState.Closed Then
            connection.Open()
         End If

         NormalizedCallin = NormalizeCall(CallSign)
         ' PosLen measures the raw call, not the normalized one; raw calls shorter than two
         ' characters leave Country unchanged.
         PosLen = Len(CallSign)

         Dim CountryReader As SQLiteDataReader = Nothing
         If PosLen < 2 Then Exit Sub

         Dim currentPrefix As DbPrefix = Nothing
         Dim currentCtyDatRow As DbCtyDat

         ' Counting down tries the longest slice first; for "IK0ABC" the slices are "IK0ABC",
         ' "IK0AB" and so on down to "I".
         For Pos = NormalizedCallin.Length To 1 Step -1
            FoundVisualPrefix = False
            TempPrefix = String.Empty
            '*** Check for and process Portable prefixes - At beginning or end - out in future
            If TryGetPrefix(Strings.Left(NormalizedCallin, Pos), True, currentPrefix) Then
               TempPrefix = currentPrefix.Prefix
               If TempPrefix <> "" Then
                  ' A returned prefix is accepted when it equals the whole call, or when the call
                  ' starts with it and it is either not flagged IsCall or is its own master
                  ' prefix.
                  If NormalizedCallin = TempPrefix Then FoundVisualPrefix = True
                  If (Strings.Left(NormalizedCallin, Len(TempPrefix)) = TempPrefix) And (currentPrefix.IsCall = False) Then FoundVisualPrefix = True
                  If (Strings.Left(NormalizedCallin, Len(TempPrefix)) = TempPrefix) And (TempPrefix = currentPrefix.MasterPrefix) Then FoundVisualPrefix = True
                  If FoundVisualPrefix Then
                     Exit For                         ' Found the best prefix
                  End If
                  ' If the returned prefix does not share the call's first character while more
                  ' than one character is still being tried, the lookup ends here and Country is
                  ' left unchanged.
                  If (Strings.Left(NormalizedCallin, 1) <> Strings.Left(TempPrefix, 1)) And (Pos > 1) Then Exit Sub
               End If
            End If
         Next Pos

         ' The second pass applies the same acceptance rules with the False flag, leaving the loop
         ' on a match instead of setting a flag.
         If FoundVisualPrefix = False Then
            For Pos = NormalizedCallin.Length To 1 Step -1
               TempPrefix = String.Empty
               If TryGetPrefix(Strings.Left(NormalizedCallin, Pos), False, currentPrefix) Then
                  TempPrefix = currentPrefix.Prefix
                  If TempPrefix <> "" Then
                     If NormalizedCallin = TempPrefix Then Exit For
                     If (Strings.Left(NormalizedCallin, Len(TempPrefix)) = TempPrefix) And (currentPrefix.IsCall = False) Then Exit For
                     If (Strings.Left(NormalizedCallin, Len(TempPrefix)) = TempPrefix) And (TempPrefix = currentPrefix.MasterPrefix) Then Exit For
                     If (Strings.Left(NormalizedCallin, 1) <> Strings.Left(TempPrefix, 1)) And (Pos > 1) Then Exit Sub
                  End If
               End If
            Next Pos
         End If


         ' If neither pass exits early, TempPrefix holds what the last slice tried produced; an
         ' empty value means no prefix was found and Country stays as it was.
         If String.IsNullOrEmpty(TempPrefix) Then Return


         '**************    set up new call data  **************


         ' Get the DXCC data based on cty.dat data
         If Prefix = "K" Then
            If (PosLen = 2) Then TempPrefix = "W"
         End If

         ' (Now) *Master Prefix* is the cty.dat table master prefix
         Prefix = currentPrefix.MasterPrefix

         currentCtyDatRow = Nothing
         ' A master prefix without a matching row stops the lookup with a warning, before the DXCC
         ' query runs.
         If Not TryGetCtyDat(Prefix, currentCtyDatRow) Then
            MsgBox("Missing CTYDAT row for prefix: " & Prefix, MsgBoxStyle.Exclamation, "Missing CTY.Dat data")
            Exit Sub
         End If

         tmpDBCTyDat = "Select * from DXCC where MasterPrefix = @MasterPrefix"  ' Search for Country 
         ' The shared form-level command is reused here instead of a local one, which is why it is
         ' replaced after each use.
         command.CommandText = tmpDBCTyDat
         command.Parameters.Clear()
         command.Parameters.AddWithValue("@MasterPrefix", Prefix)

         CountryReader = command.ExecuteReader()
         Using CountryReader


            ' If a match wasn't found, then set the static conditions to reflect previous values.
            ' Note: this will only happen if a prefix is entered that is invalid.

            Do While CountryReader.Read()
               ' If several DXCC rows match, the last one read wins. A null CQZone or IARUZone
               ' keeps the value read from an earlier row, or the empty string.
               Country.CountryPrefix = CountryReader("MasterPrefix")
               If IsDBNull(CountryReader("CQZone")) = False Then CQZone = CountryReader("CQZone")
               Country.CQZone = CQZone

               If IsDBNull(CountryReader("IARUZone")) = False Then IARUZone = CountryReader("IARUZone")
               Country.IARUZone = IARUZone
               Dim testName As String = CountryReader("Name")
               ' Rewriting the name here matters because the stored name is the text the DXCCID
               ' search below matches against.
               If testName = "FED. REP. OF GERMANY" Then testName = "FEDERAL REPUBLIC OF GERMANY"
               Country.Name = testName
               Dim Test As String = Nothing
               Test = CountryReader("Continent")
               Country.Continent = Test
               ' Latitude, Longitude and GMTCorrection are converted without null checks; a null
               ' throws into the Catch and leaves Country partly updated.
               Dim test2 As Double = CountryReader("Latitude")
               Country.Latitude = test2
               Dim test3 As Double = CountryReader("Longitude")
               Country.Longitude = test3
               Dim test4 As Integer = CountryReader("GMTCorrection")
               Country.GMTCorrection = test4
            Loop


         End Using

         command.Dispose()
         command = New SQLiteCommand(connection)
         CountryReader = Nothing

         ' The test ignores case, but Replace matches upper case only. ISLANDS must be replaced
         ' before ISLAND: "CAYMAN ISLANDS" becomes "CAYMAN IS", whereas the reverse order would
         ' give "CAYMAN ISS".
         If InStr(1, Country.Name, "island", CompareMethod.Text) <> 0 Then
            Country.Name = Replace(Country.Name, "ISLANDS", "IS")
            Country.Name = Replace(Country.Name, "ISLAND", "IS")
         End If


         ' A substring match on the shortened name; when several rows contain it, the last row
         ' read sets DXCCID.
         tmpDBCTyDat = "Select * from DXCCID where CountryName LIKE '%' || @CountryName || '%'"  ' Search for Country
         command.CommandText = tmpDBCTyDat
         command.Parameters.Clear()
         command.Parameters.AddWithValue("@CountryName", Country.Name)


         CountryReader = command.ExecuteReader()
         Using CountryReader

            Do While CountryReader.Read()
               Country.DXCCID = CountryReader("DxccID")
               tmpstr = CountryReader("CountryName")

               If IsDBNull(CountryReader("IsDeleted")) = False Then
                  Dim isDeleted As String = CountryReader("IsDeleted")
               End If
            Loop
         End Using
         command.Dispose()
         command = New SQLiteCommand(connection)
         CountryReader = Nothing

      Catch ex As Exception
         ' After any failure the command is replaced so that the next query does not inherit this
         ' one's text and parameters.
         command.Dispose()
         command = New SQLiteCommand(connection)

      End Try
   End Sub

    Private Sub LoggerOSH_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' Saves the window position on every close.
        SaveWindowPosition()
    End Sub

#Region "Realtime lookup"
   ''' <summary>
   ''' Asks QRZModule for the callsign and branches on the name of the returned row's table.
   ''' "Session" carries the session key and any error, while "Callsign" carries station data that
   ''' fills TxtNote, the grid square, the operator name and Module1's coordinates. A null row is
   ''' only logged.
   ''' </summary>
   Private Sub RealTimeQRZLookup(ByVal Callsign As String)
      Dim Latitude As Double
      Dim Longitude As Double
      Dim HisLatitude As Double
      Dim HisLongitude As Double
      Dim HisLatText As String
      Dim HisLonText As String

      ' Initialize runs before every lookup, not just once.
      QRZModule.Initialize()

      Dim dr As DataRow = QRZModule.getRTCallsign(Callsign)

      ' Select Case True runs the first Case whose condition is True; exactly one of the two
      ' applies.
      Select Case True
         Case dr Is Nothing
            Debug.Print("dr is not here")

         Case dr IsNot Nothing

            Debug.Print("dr is here")
            Select Case dr.Table.TableName

               Case "Session"
                  QRZModule.xmlSession = QRZModule.QRZField(dr, "Key")
                  XMLError = QRZModule.QRZField(dr, "Error")
                  Dim xmlMessage As String = QRZModule.QRZField(dr, "Message")

                  ' A reply with a session key and a "Not found:" error shows a fixed message. Any
                  ' other non-empty error is shown as received, and with no error TxtNote is left
                  ' unchanged.
                  If QRZModule.xmlSession <> "" And InStr(XMLError, "Not found:", CompareMethod.Binary) > 0 Then
                     TxtNote.Text = "Callsign Not found!"
                  Else
                     If XMLError <> "" Then
                        TxtNote.Text = XMLError
                     End If
                  End If

               Case "Callsign"
                  ' TxtNote is rebuilt from scratch with one line per field, so empty fields still
                  ' produce blank lines.
                  TxtNote.Text = UCase(QRZModule.QRZField(dr, "call")) & vbCrLf

                  If QRZModule.QRZField(dr, "nickname") = "" Then
                     TxtNote.Text &= QRZModule.QRZField(dr, "fname") & " " & QRZModule.QRZField(dr, "name") & vbCrLf
                  Else
                     ' Chr(34) puts double quotes around the nickname, so first name X, nickname Y
                     ' and name Z give X "Y" Z.
                     TxtNote.Text &= QRZModule.QRZField(dr, "fname") & " " & Chr(34) & QRZModule.QRZField(dr, "nickname") & Chr(34) & " " & QRZModule.QRZField(dr, "name") & vbCrLf
                  End If

                  TxtNote.Text &= QRZModule.QRZField(dr, "addr1") & vbCrLf
                  TxtNote.Text &= QRZModule.QRZField(dr, "addr2") & vbCrLf
                  TxtNote.Text &= QRZModule.QRZField(dr, "state") & vbCrLf
                  TxtNote.Text &= QRZModule.QRZField(dr, "zip") & vbCrLf
                  TxtNote.Text &= QRZModule.QRZField(dr, "country") & vbCrLf
                  TxtGRIDSQUARE.Text = QRZModule.QRZField(dr, "grid")


                  Dim strName As String = QRZModule.QRZField(dr, "nickname")
                  If strName <> "" Then
                     ' Only the first space-separated word goes into TxtOPNAME, taken from the
                     ' nickname if there is one and otherwise from the first name.
                     TxtOPNAME.Text = FirstToken(QRZModule.QRZField(dr, "nickname"), " ")
                  Else
                     TxtOPNAME.Text = FirstToken(QRZModule.QRZField(dr, "fname"), " ")
                  End If

                  Latitude = 0 : Longitude = 0 : HisLatitude = 0 : HisLongitude = 0
                  HisLatText = QRZModule.QRZField(dr, "lat")
                  HisLonText = QRZModule.QRZField(dr, "lon")


                  ' TxtGRIDSQUARE was just set from the reply, so a returned grid always takes
                  ' priority over the lat/lon text.
                  If TxtGRIDSQUARE.Text <> "" Then
                     Latitude = LatFromGrid(TxtGRIDSQUARE.Text)
                     Longitude = LongFromGrid(TxtGRIDSQUARE.Text)

                     HisLatitude = Latitude
                     HisLongitude = Longitude * -1

                  Else
                     ' Decimal text is split at "." and rejoined with decimalSeparator so that
                     ' CDbl parses it under the current culture, with the fraction cut to six
                     ' digits. For example, "45.12345678" becomes 45 and 123456, which is
                     ' 45.123456. If both values are zero, Latitude and Longitude stay 0.
                     If InStr(HisLatText, ".") <> 0 Or InStr(HisLonText, ".") <> 0 Then
                        ' they are in dd format
                        '    this checks to see if lat/lon are "0" and not found in one of the DB's
                        If Val(HisLatText) <> 0 Or Val(HisLonText) <> 0 Then

                           Dim temp() As String = Split(HisLatText, ".")
                           Dim right2 As String = If(temp.Length > 1, temp(1), "0")

                           If Len(right2) > 6 Then
                              right2 = Strings.Left(right2, 6)
                           End If

                           Dim Lat As String = CStr(temp(0) & decimalSeparator & right2)
                           Latitude = CDbl(Lat)

                           temp = Split(HisLonText, ".")
                           right2 = If(temp.Length > 1, temp(1), "0")
                           If Len(right2) > 6 Then
                              right2 = Strings.Left(right2, 6)
                           End If
                           Dim Lon As String = CStr(temp(0) & decimalSeparator & right2)
                           Longitude = CDbl(Lon)

                        End If
                        HisLatitude = Latitude
                        HisLongitude = Longitude
                        Longitude *= -1

                     ElseIf HisLatText <> "" AndAlso HisLonText <> "" Then
                        HisLatitude = CDbl(HisLatText)
                        HisLongitude = CDbl(HisLonText)
                        Latitude = CDbl(HisLatText)
                        Longitude = CDbl(HisLonText) * -1
                     End If

                  End If

                  ' Module1 receives Latitude and Longitude, not the His* locals. In the text
                  ' branches Longitude has already been negated; in the grid branch it is passed
                  ' on exactly as LongFromGrid returned it.
                  Module1.HisLatitude = Latitude
                  Module1.HisLongitude = Longitude


                  ' The m_RotatorJALNEREL field is tested rather than My.Forms.RotatorJALNEREL itself,
                  ' because reading My.Forms.RotatorJALNEREL creates the form when none exists.
                  If My.Forms.m_RotatorJALNEREL IsNot Nothing Then
                     My.Forms.RotatorJALNEREL.TextBoxcCALL.Text = TxtOPCALL.Text
                     My.Forms.RotatorJALNEREL.TextBoxcCALL.Refresh()
                  End If
                  If My.Forms.m_RotatorJALNEREL IsNot Nothing Then
                     ' The heading is shown as whole degrees from Module1.HisHeading, which this
                     ' method reads but does not set.
                     My.Forms.RotatorJALNEREL.TxtGradi.Text = Format(Module1.HisHeading, "0")
                     My.Forms.RotatorJALNEREL.TxtGradi.Refresh()
                  End If

               Case Else

            End Select

      End Select

   End Sub
#End Region

#Region "Edit Form"
   Private Sub SummaryByModelToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SummaryByModelToolStripMenuItem.Click

      Form1SummaryMAIN.Show()

   End Sub
   Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick

      ' Copies the clock labels from NewLogSQLite on every tick, so these labels only mirror that
      ' form.
      Lblgiorno.Text = NewLogSQLite.Lblgiorno.Text
      Lbldata.Text = NewLogSQLite.Lbldata.Text
      LblMese.Text = NewLogSQLite.LblMese.Text
      LblOra.Text = NewLogSQLite.LblOra.Text
      Lblzone.Text = NewLogSQLite.Lblzone.Text

      ' The "/" in a custom date format is replaced by the culture's date separator, so it may not
      ' print as a slash.
      Label70.Text = Format(GMTNow(), "yyyy/MM/dd")


      ' Qso msg on Panel Editor
      Label40.Text = TxtOPCALL.Text
      Label75.Text = TxtMODE.Text
      Label76.Text = TxtFreqID.Text

   End Sub
   Private Sub btncloseEditor_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btncloseEditor.Click
      ' The editor counts as closed when neither tab page is visible. Opening grows the form by
      ' GroupBox1.Height + 15 and closing shrinks it by the same amount, so repeated toggles
      ' return to the starting height as long as GroupBox1.Height does not change in between.
      If TabPage1.Visible = False And TabPage2.Visible = False Then

         GroupBox1.Visible = True
         MtabControl1.Visible = True
         GroupBox4.Visible = True
         Me.Height = Me.Height + GroupBox1.Height + 15 + 0
         mnuOpenEditor.Text = "Close Editor"
      Else
         GroupBox1.Visible = False
         MtabControl1.Visible = False
         GroupBox4.Visible = True
         Me.Height = Me.Height - GroupBox1.Height - 15 + 0
         mnuOpenEditor.Text = "Open Editor"

      End If


   End Sub

#End Region

#Region "Navigate Buttons"
   ''' <summary>
   ''' Every navigation button works on the shared bindingSrc, so it must already be set.
   ''' BindingSource keeps Position within the list, so moving past either end stays on the first or
   ''' last row.
   ''' </summary>
   Private Sub BtnMoveFirst_Click_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnMoveFirst.Click
      bindingSrc.MoveFirst()
      DisplayPosition()
   End Sub

   Private Sub BtnMovePrevius_Click_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnMovePrevius.Click
      bindingSrc.MovePrevious()
      DisplayPosition()
   End Sub

   Private Sub btnMoveNext_Click_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMoveNext.Click
      bindingSrc.MoveNext()
      DisplayPosition()
   End Sub

   Private Sub BtnMoveLast_Click_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnMoveLast.Click
      bindingSrc.MoveLast()
      DisplayPosition()
   End Sub
   Private Sub btnRefresh_Click_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
      ' The bindings are rebuilt first; clearing the keyword then fires TextChanged, and Search
      ' takes the blank-keyword path and calls UpdateDataBiding again.
      UpdateDataBiding()
      txtKeyword.Text = ""
   End Sub
#End Region

#Region "My DXCC"
   Private Sub CurrentDXCCToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CurrentDXCCToolStripMenuItem.Click
      ' Writes the embedded resource bytes to a PDF file in the current working directory only
      ' when that file does not already exist, so an existing file is never overwritten. The file
      ' is then opened through Process.Start with its name, which leaves the choice of viewer to
      ' the shell.
      Dim theFileBytes() As Byte = My.Resources.NEWLOGOSHESP

      If IO.File.Exists("2022DXCC.pdf") = False Then
         Using outStream As New IO.FileStream("2022DXCC.pdf", IO.FileMode.Create)
            outStream.Write(theFileBytes, 0, theFileBytes.Length)
         End Using
      Else
      End If

      Process.Start("2022DXCC.pdf")

   End Sub
#End Region

    Private Delegate Sub ImportExternalADIFStringDelegate(ByVal Astr As String)

End Class
