' Exports the rows selected in DataGridView2 to an ADIF text file the user picks, then offers to
' open it in Notepad. The click handler counts the selected rows to size the progress bar and lets
' the user delete or keep an existing file. It leaves fs set only when it creates a new file, so
' only a new file gets the header and <EOH>. For each selected row it reads the ID from the first
' cell, fetches that row from TBLNewLog with a parameterized SELECT, and passes each non-empty
' column to AppendField, AppendModeField or AppendDateField. Each record ends up in the form-level
' LogRecord string, which gets <EOR>, is written and is cleared before the next row.
Imports System.IO
Imports System.Data.SQLite

Partial Class LoggerOSH
    Inherits Form

    ''' <summary>
    ''' Runs the whole export in one pass on the UI thread. The connection, the command and the
    ''' writer are set up here in that order, and the per-row loop relies on all three.
    ''' </summary>
    Private Sub mnuExportSelectedQso_Click(sender As Object, e As EventArgs) Handles mnuExportSelectedQso.Click
        Dim exportedCount As Integer = 0
        Dim fileName As String = ""
        Dim header As String = ""
        ' Stays Nothing until one of the two file branches below assigns it. Every path that
        ' reaches the export loop has opened it, which is why the Finally block can close it
        ' without a check.
        Dim writer As StreamWriter = Nothing
        ' Doubles as a flag: it is only non-Nothing when the file was created in this run, and the
        ' header decision further down tests exactly that.
        Dim fs As FileStream = Nothing
        Dim qsoId As Integer
        Dim selectedCount As Integer = 0
        ' Carries the MODE of the current record into the Select Case. It is reset after every
        ' record so that a blank MODE cannot inherit the previous record's mode.
        Dim qsoMode As String = ""
        ' The connection is only opened when it is closed, so an already open shared connection is
        ' reused as it is.
        If connection.State = ConnectionState.Closed Then connection.Open()
        Dim answer As Short
        ' One command object serves every selected row; its text and parameters are replaced on
        ' each pass, so its reader has to be closed before the next query.
        Using cmd As New SQLiteCommand(connection)
            Dim reader As SQLiteDataReader
            ' Counting first lets the progress bar get its range before any file work starts.
            For Each row As DataGridViewRow In DataGridView2.Rows
                If row.Selected Then selectedCount += 1
            Next
            ToolStripProgressBar.Minimum = 0
            ' Maximum is the selected count plus two, which leaves headroom above the value the
            ' bar reaches per record. With 5 selected rows the range is 0 to 7 and the bar starts
            ' at 1.
            ToolStripProgressBar.Maximum = selectedCount + 2
            ToolStripProgressBar.Value = 1
            ' Sets the file filter. If the user cancels the dialog, fileName stays empty, nothing
            ' is written, and the completion prompt after the Using block is skipped.
            SaveFileDialog1.Filter = "ADIF Files (*.adi*)|*.adi"
            If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
                fileName = SaveFileDialog1.FileName
                If File.Exists(fileName) Then
                    ' The MsgBox result is cast to DialogResult. The OK values of MsgBoxResult and
                    ' DialogResult are both 1, so the comparison on the next line works.
                    Dim cm As DialogResult = CType(MsgBox("The file " & fileName & " already exists." & vbCr & "Do you want to Delete it? ", MsgBoxStyle.OkCancel, "Delete LOTW.adi?"), DialogResult)
                    ' If the user cancels, the file is kept and the export below appends only
                    ' the new records to it; the header goes only into a new file.
                    If cm = DialogResult.OK Then Kill(fileName)
                End If
                ' This test also sees a file that was just deleted above, so both "no file yet"
                ' and "user chose to delete it" take the create branch.
                If Not File.Exists(fileName) Then
                    Try
                        ' The file is created empty and its stream closed at once, and then
                        ' reopened for appending. fs keeps its reference only so the header test
                        ' further down can see that the file is new.
                        fs = File.Create(fileName)
                        fs.Close()
                        writer = File.AppendText(fileName)
                    Catch ex As Exception
                        MsgBox("Error Creating Log File. " & ex.ToString(), MsgBoxStyle.OkOnly)
                        MessageBox.Show("Tutti i record sono stati creati regolarmente", "Ora puoi aprire la directory dove hai destinato il file.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        ToolStripProgressBar.Value = 0
                        ' Leaves before the Using block ends, which disposes the command; the
                        ' progress bar has already been reset to zero.
                        Exit Sub
                    End Try
                Else
                    ' An existing, kept file is opened for appending, so the new records follow
                    ' the old content without a second header.
                    writer = File.AppendText(fileName)
                End If
                ' Str puts a leading space before positive numbers. It is kept for Major, after
                ' the word "Version", and trimmed away for Minor and Build, so version 1.2.3 gives
                ' "Version 1.2.3". The callsign and UTC time are read from the NewLogSQLite form's
                ' controls, and the date from Label70.
                header = " NewLogJALNEREL by XX9ABC - Version" & Str(My.Application.Info.Version.Major) & "." & Trim(Str(My.Application.Info.Version.Minor)) & "." & Trim(Str(My.Application.Info.Version.Build)) & vbCr & " LOG GENERATE @ " & My.Forms.NewLogSQLite.TXTMYCalsign.Text & vbCr & " DATE - " & Label70.Text & "  TIME_UTC : " & My.Forms.NewLogSQLite.LblUTC.Text & vbCr
                ' The header is only placed at the start of LogRecord, so it reaches the file
                ' together with the first exported record. If no row is selected, a new file
                ' therefore stays empty.
                If fs IsNot Nothing Then LogRecord = header & vbCr & "<EOH>" & vbCr Else LogRecord = ""
                ' Try/Finally makes sure the writer is closed, and its buffered text flushed, even
                ' when a column lookup or conversion throws partway through.
                Try
                For Each selRow As DataGridViewRow In DataGridView2.Rows
                    If selRow.Selected Then
                        ' The first grid cell must hold the record ID. Each selected row is looked
                        ' up again in the database instead of being read from the grid, so the
                        ' export reflects the stored columns.
                        qsoId = CInt(selRow.Cells(0).Value)
                        cmd.CommandText = "SELECT * FROM TBLNewLog WHERE ID= @ID"
                        cmd.Parameters.Clear()
                        ' The ID is bound as a parameter rather than pasted into the SQL text. It
                        ' is passed as a string, and SQLite compares it against the ID column.
                        cmd.Parameters.AddWithValue("@ID", CStr(qsoId))
                        reader = cmd.ExecuteReader()
                        ' One ADIF record is written per row the query returns. An ID with no
                        ' matching row writes nothing and does not advance the count.
                        While reader.Read()
                            ' Every optional column follows this pattern. IsDBNull is tested first
                            ' and AndAlso short-circuits, because CStr on DBNull throws, and empty
                            ' strings are skipped so that no zero-length field is emitted.
                            If Not IsDBNull(reader("OPCALL")) AndAlso Not String.IsNullOrEmpty(CStr(reader("OPCALL"))) Then
                                AppendField("CALL", CStr(reader("OPCALL")))
                            End If
                            If Not IsDBNull(reader("OPNAME")) AndAlso Not String.IsNullOrEmpty(CStr(reader("OPNAME"))) Then
                                AppendField("NAME", CStr(reader("OPNAME")))
                            End If
                            If Not IsDBNull(reader("CQZONE")) AndAlso Not String.IsNullOrEmpty(CStr(reader("CQZONE"))) Then
                                AppendField("CQZ", CStr(reader("CQZONE")))
                            End If
                            If Not IsDBNull(reader("ITUZONE")) AndAlso Not String.IsNullOrEmpty(CStr(reader("ITUZONE"))) Then
                                AppendField("ITUZ", CStr(reader("ITUZONE")))
                            End If
                            If Not IsDBNull(reader("RSTSENT")) AndAlso Not String.IsNullOrEmpty(CStr(reader("RSTSENT"))) Then
                                AppendField("RST_SENT", CStr(reader("RSTSENT")))
                            End If
                            If Not IsDBNull(reader("RSTRCVD")) AndAlso Not String.IsNullOrEmpty(CStr(reader("RSTRCVD"))) Then
                                AppendField("RST_RCVD", CStr(reader("RSTRCVD")))
                            End If
                            If Not IsDBNull(reader("MODE")) Then
                                ' An empty MODE leaves qsoMode at "", since it is reset after
                                ' every record, and that value falls through to Case Else.
                                If Not String.IsNullOrEmpty(CStr(reader("MODE"))) Then qsoMode = CStr(reader("MODE"))
                                ' Maps the stored mode onto an ADIF MODE and, where the stored
                                ' value is a variant, writes that value as SUBMODE. For example
                                ' "USB" becomes MODE SSB with SUBMODE USB, "FT4" becomes MODE MFSK
                                ' with SUBMODE FT4, and "CW" is written unchanged with no SUBMODE.
                                Select Case qsoMode
                                    Case "CW", "CW-R"
                                        AppendModeField("MODE", qsoMode)
                                    Case "SSB"
                                        AppendModeField("MODE", qsoMode)
                                    Case "USB", "LSB"
                                        AppendModeField("MODE", "SSB")
                                        AppendModeField("SUBMODE", qsoMode)
                                    Case "AM"
                                        AppendModeField("MODE", qsoMode)
                                    Case "FM"
                                        AppendModeField("MODE", qsoMode)
                                    Case "DIG"
                                        AppendModeField("MODE", qsoMode)
                                    Case "RTTY", "RTTY-R"
                                        AppendModeField("MODE", qsoMode)
                                    Case "FT8"
                                        AppendModeField("MODE", qsoMode)
                                    Case "FT4"
                                        AppendModeField("MODE", "MFSK")
                                        AppendModeField("SUBMODE", qsoMode)
                                    ' Every PSK-family name listed here is exported as MODE PSK,
                                    ' with the stored name kept as SUBMODE, e.g. "PSK31" becomes
                                    ' PSK/PSK31.
                                    Case "8PSK125", "8PSK125F", "8PSK125FL", "8PSK250", "8PSK250F", "8PSK250FL", "8PSK500", "8PSK500F", "8PSK1000", "8PSK1000F", "8PSK1200F",
                                         "FSK31", "PSK10", "PSK31", "PSK63", "PSK63F", "PSK63RC4", "PSK63RC5", "PSK63RC10", "PSK63RC20", "PSK63RC32",
                                         "PSK125", "PSK125C12", "PSK125R", "PSK125RC10", "PSK125RC12", "PSK125RC16", "PSK125RC4", "PSK125RC5",
                                         "PSK250", "PSK250C6", "PSK250R", "PSK250RC2", "PSK250RC3", "PSK250RC5", "PSK250RC6", "PSK250RC7",
                                         "PSK500", "PSK500C2", "PSK500C4", "PSK500R", "PSK500RC2", "PSK500RC3", "PSK500RC4",
                                         "PSK800C2", "PSK800RC2", "PSK1000", "PSK1000C2", "PSK1000R", "PSK1000RC2",
                                         "PSKAM10", "PSKAM31", "PSKAM50", "PSKFEC31", "QPSK31", "QPSK63", "QPSK125", "QPSK250", "QPSK500", "SIM31"
                                        AppendModeField("MODE", "PSK")
                                        AppendModeField("SUBMODE", qsoMode)
                                    Case "FSQCALL", "FST4", "FST4W", "JS8", "JTMS", "MFSK4", "MFSK8", "MFSK11", "MFSK16", "MFSK22", "MFSK31", "MFSK32", "MFSK64", "MFSK64L", "MFSK128", "MFSK128L", "Q65"
                                        AppendModeField("MODE", "MFSK")
                                        AppendModeField("SUBMODE", qsoMode)
                                    Case "CHIP64", "CHIP128"
                                        AppendModeField("MODE", "CHIP")
                                        AppendModeField("SUBMODE", qsoMode)
                                    Case "C4FM", "DMR", "DSTAR", "FREEDV", "M17"
                                        AppendModeField("MODE", "DIGITALVOICE")
                                        AppendModeField("SUBMODE", qsoMode)
                                    Case "DOM-M", "DOM4", "DOM5", "DOM8", "DOM11", "DOM16", "DOM22", "DOM44", "DOM88", "DOMINOEX", "DOMINOF"
                                        AppendModeField("MODE", "DOMINO")
                                        AppendModeField("SUBMODE", qsoMode)
                                    ' The VARA names contain spaces and are matched exactly as
                                    ' written. A stored value that differs only in spacing or case
                                    ' goes to Case Else instead.
                                    Case "VARA HF", "VARA SATELLITE", "VARA FM 1200", "VARA FM 9600"
                                        AppendModeField("MODE", "DYNAMIC")
                                        AppendModeField("SUBMODE", qsoMode)
                                    Case "FMHELL", "FSKHELL", "HELL80", "HELLX5", "HELLX9", "HFSK", "PSKHELL", "SLOWHELL"
                                        AppendModeField("MODE", "HELL")
                                        AppendModeField("SUBMODE", qsoMode)
                                    Case "ISCAT-A", "ISCAT-B"
                                        AppendModeField("MODE", "ISCAT")
                                        AppendModeField("SUBMODE", qsoMode)
                                    Case "JT4A", "JT4B", "JT4C", "JT4D", "JT4E", "JT4F", "JT4G"
                                        AppendModeField("MODE", "JT4")
                                        AppendModeField("SUBMODE", qsoMode)
                                    Case "JT9-1", "JT9-2", "JT9-5", "JT9-10", "JT9-30", "JT9A", "JT9B", "JT9C", "JT9D", "JT9E", "JT9E FAST", "JT9F", "JT9F FAST", "JT9G", "JT9G FAST", "JT9H", "JT9H FAST"
                                        AppendModeField("MODE", "JT9")
                                        AppendModeField("SUBMODE", qsoMode)
                                    Case "JT65A", "JT65B", "JT65B2", "JT65C", "JT65C2"
                                        AppendModeField("MODE", "JT65")
                                        AppendModeField("SUBMODE", qsoMode)
                                    Case "OLIVIA 4/125", "OLIVIA 4/250", "OLIVIA 8/250", "OLIVIA 8/500", "OLIVIA 16/500", "OLIVIA 16/1000", "OLIVIA 32/1000"
                                        AppendModeField("MODE", "OLIVIA")
                                        AppendModeField("SUBMODE", qsoMode)
                                    Case "OPERA-BEACON", "OPERA-QSO"
                                        AppendModeField("MODE", "OPERA")
                                        AppendModeField("SUBMODE", qsoMode)
                                    Case "PAC2", "PAC3", "PAC4"
                                        AppendModeField("MODE", "PAC")
                                        AppendModeField("SUBMODE", qsoMode)
                                    Case "PAX2"
                                        AppendModeField("MODE", "PAX")
                                        AppendModeField("SUBMODE", qsoMode)
                                    Case "QRA64A", "QRA64B", "QRA64C", "QRA64D", "QRA64E"
                                        AppendModeField("MODE", "QRA64")
                                        AppendModeField("SUBMODE", qsoMode)
                                    Case "ROS-EME", "ROS-HF", "ROS-MF"
                                        AppendModeField("MODE", "ROS")
                                        AppendModeField("SUBMODE", qsoMode)
                                    ' The stored value "ASCI" is exported under MODE RTTY with
                                    ' that text kept as SUBMODE.
                                    Case "ASCI"
                                        AppendModeField("MODE", "RTTY")
                                        AppendModeField("SUBMODE", qsoMode)
                                    Case "THOR-M", "THOR4", "THOR5", "THOR8", "THOR11", "THOR16", "THOR22", "THOR25X4", "THOR50X1", "THOR50X2", "THOR100"
                                        AppendModeField("MODE", "THOR")
                                        AppendModeField("SUBMODE", qsoMode)
                                    Case "THRBX", "THRBX1", "THRBX2", "THRBX4", "THROB1", "THROB2", "THROB4"
                                        AppendModeField("MODE", "THRB")
                                        AppendModeField("SUBMODE", qsoMode)
                                    Case "AMTORFEC", "GTOR", "NAVTEX", "SITORB"
                                        AppendModeField("MODE", "TOR")
                                        AppendModeField("SUBMODE", qsoMode)
                                    ' Any value not listed, including "", is passed through as
                                    ' MODE with no SUBMODE. New mode names therefore export
                                    ' unchanged until a Case is added for them.
                                    Case Else
                                        AppendModeField("MODE", qsoMode)
                                End Select
                            End If
                            ' This column is written whenever it holds text, independently of the
                            ' mapping above, which may already have produced a SUBMODE from the
                            ' MODE value.
                            If Not IsDBNull(reader("SUBMODE")) AndAlso Not String.IsNullOrEmpty(CStr(reader("SUBMODE"))) Then
                                AppendField("SUBMODE", CStr(reader("SUBMODE")))
                            End If
                            If Not IsDBNull(reader("FreqID")) Then
                                ' Trim makes a value of only spaces count as empty, so no FREQ
                                ' field is written for it.
                                If Trim(CStr(reader("FreqID"))) <> "" Then
                                    Dim formatted As String = ""
                                    Dim freq As String = CStr(reader("FreqID"))
                                    If freq <> "" Or Val(freq) = 0 Then
                                        ' Two or more separators mean the MHz, kHz and Hz groups
                                        ' of the rig display, such as "14,074.000"; they go to the
                                        ' Else branch. Any other value is MHz with a decimal point
                                        ' or comma, read by Val and written with '.' whatever the
                                        ' culture; "7" becomes "7.000000", "1296.5" "1296.500000".
                                        If Len(freq) - Len(Replace(Replace(freq, ".", ""), ",", "")) < 2 Then
                                            ' Val reads from the start of the string up to the
                                            ' first character it cannot parse, and only accepts
                                            ' '.' as the decimal point, hence the comma
                                            ' replacement first. For example "7,1" becomes "7.1",
                                            ' then 7.1, then "7.100000".
                                            formatted = Val(Replace(freq, ",", ".")).ToString("0.000000", Globalization.CultureInfo.InvariantCulture)
                                            freq = Replace(formatted, ",", "")
                                        Else
                                            ' For a rig-style value such as "14,074.000" the
                                            ' commas are dropped, giving "14074.000". The next
                                            ' step then removes the point, giving "14074000", and
                                            ' the split below yields "14.074000".
                                            freq = Replace(freq, ",", "")
                                        End If
                                        Dim adifFreq As String = ""
                                        ' After this only digits remain. For "14.074000" this
                                        ' gives "14074000", and the split re-inserts the point six
                                        ' places from the right.
                                        freq = Replace(freq, ".", "")
                                        ' The step above leaves exactly six decimals, so the
                                        ' point goes back before the last six digits, whatever
                                        ' the number of integer digits.
                                        adifFreq = Strings.Left(freq, Len(freq) - 6) & "." & Strings.Right(freq, 6)
                                        AppendField("FREQ", adifFreq)
                                    Else
                                        AppendField("FREQ", CStr(reader("FreqID")))
                                    End If
                                End If
                            End If
                            If Not IsDBNull(reader("BAND")) AndAlso Not String.IsNullOrEmpty(CStr(reader("BAND"))) Then
                                AppendField("BAND", CStr(reader("BAND")))
                            End If
                            If Not IsDBNull(reader("GridSquare")) AndAlso Not String.IsNullOrEmpty(CStr(reader("GridSquare"))) Then
                                AppendField("GRIDSQUARE", CStr(reader("GridSquare")))
                            End If
                            If Not IsDBNull(reader("MyGridSquare")) AndAlso Not String.IsNullOrEmpty(CStr(reader("MyGridSquare"))) Then
                                AppendField("MY_GRIDSQUARE", CStr(reader("MyGridSquare")))
                            End If
                            If Not IsDBNull(reader("MyCalsign")) AndAlso Not String.IsNullOrEmpty(CStr(reader("MyCalsign"))) Then
                                AppendField("STATION_CALLSIGN", CStr(reader("MyCalsign")))
                            End If
                            ' Times and the other plain fields go through AppendField as stored,
                            ' while the date columns use AppendDateField.
                            If Not IsDBNull(reader("TimeON")) AndAlso Not String.IsNullOrEmpty(CStr(reader("TimeON"))) Then
                                AppendField("TIME_ON", CStr(reader("TimeON")))
                            End If
                            If Not IsDBNull(reader("QSOdataOFF")) AndAlso Not String.IsNullOrEmpty(CStr(reader("QSOdataOFF"))) Then
                                AppendField("QSO_DATE_OFF", CStr(reader("QSOdataOFF")))
                            End If
                            If Not IsDBNull(reader("TimeOFF")) AndAlso Not String.IsNullOrEmpty(CStr(reader("TimeOFF"))) Then
                                AppendField("TIME_OFF", CStr(reader("TimeOFF")))
                            End If
                            If Not IsDBNull(reader("QSO_DATE")) AndAlso Not String.IsNullOrEmpty(CStr(reader("QSO_DATE"))) Then
                                AppendDateField("QSO_DATE", CStr(reader("QSO_DATE")))
                            End If
                            If Not IsDBNull(reader("STATE")) AndAlso Not String.IsNullOrEmpty(CStr(reader("STATE"))) Then
                                AppendField("STATE", CStr(reader("STATE")))
                            End If
                            If Not IsDBNull(reader("IOTA")) AndAlso Not String.IsNullOrEmpty(CStr(reader("IOTA"))) Then
                                AppendField("IOTA", CStr(reader("IOTA")))
                            End If
                            If Not IsDBNull(reader("QTH")) AndAlso Not String.IsNullOrEmpty(CStr(reader("QTH"))) Then
                                AppendField("QTH", CStr(reader("QTH")))
                            End If
                            If Not IsDBNull(reader("STX")) AndAlso Not String.IsNullOrEmpty(CStr(reader("STX"))) Then
                                AppendField("STX", CStr(reader("STX")))
                            End If
                            If Not IsDBNull(reader("SRX")) AndAlso Not String.IsNullOrEmpty(CStr(reader("SRX"))) Then
                                AppendField("SRX", CStr(reader("SRX")))
                            End If
                            If Not IsDBNull(reader("MY_NAME")) AndAlso Not String.IsNullOrEmpty(CStr(reader("MY_NAME"))) Then
                                AppendField("MY_NAME", CStr(reader("MY_NAME")))
                            End If
                            If Not IsDBNull(reader("MY_CQ_ZONE")) AndAlso Not String.IsNullOrEmpty(CStr(reader("MY_CQ_ZONE"))) Then
                                AppendField("MY_CQ_ZONE", CStr(reader("MY_CQ_ZONE")))
                            End If
                            If Not IsDBNull(reader("MY_IOTA")) AndAlso Not String.IsNullOrEmpty(CStr(reader("MY_IOTA"))) Then
                                AppendField("MY_IOTA", CStr(reader("MY_IOTA")))
                            End If
                            If Not IsDBNull(reader("MY_STATE")) AndAlso Not String.IsNullOrEmpty(CStr(reader("MY_STATE"))) Then
                                AppendField("MY_STATE", CStr(reader("MY_STATE")))
                            End If
                            If Not IsDBNull(reader("MY_COUNTY")) AndAlso Not String.IsNullOrEmpty(CStr(reader("MY_COUNTY"))) Then
                                AppendField("MY_CNTY", CStr(reader("MY_COUNTY")))
                            End If
                            If Not IsDBNull(reader("MY_ITU_ZONE")) AndAlso Not String.IsNullOrEmpty(CStr(reader("MY_ITU_ZONE"))) Then
                                AppendField("MY_ITU_ZONE", CStr(reader("MY_ITU_ZONE")))
                            End If
                            If Not IsDBNull(reader("SRX_STRING")) AndAlso Not String.IsNullOrEmpty(CStr(reader("SRX_STRING"))) Then
                                AppendField("SRX_STRING", CStr(reader("SRX_STRING")))
                            End If
                            If Not IsDBNull(reader("STX_STRING")) AndAlso Not String.IsNullOrEmpty(CStr(reader("STX_STRING"))) Then
                                AppendField("STX_STRING", CStr(reader("STX_STRING")))
                            End If
                            If Not IsDBNull(reader("ADDRESS")) AndAlso Not String.IsNullOrEmpty(CStr(reader("ADDRESS"))) Then
                                AppendField("ADDRESS", CStr(reader("ADDRESS")))
                            End If
                            If Not IsDBNull(reader("DXCC")) AndAlso Not String.IsNullOrEmpty(CStr(reader("DXCC"))) Then
                                AppendField("DXCC", CStr(reader("DXCC")))
                            End If
                            If Not IsDBNull(reader("ARRL_SECT")) AndAlso Not String.IsNullOrEmpty(CStr(reader("ARRL_SECT"))) Then
                                AppendField("ARRL_SECT", CStr(reader("ARRL_SECT")))
                            End If
                            If Not IsDBNull(reader("TEN_TEN")) AndAlso Not String.IsNullOrEmpty(CStr(reader("TEN_TEN"))) Then
                                AppendField("TEN_TEN", CStr(reader("TEN_TEN")))
                            End If
                            If Not IsDBNull(reader("AGE")) AndAlso Not String.IsNullOrEmpty(CStr(reader("AGE"))) Then
                                AppendField("AGE", CStr(reader("AGE")))
                            End If
                            If Not IsDBNull(reader("TX_PWR")) AndAlso Not String.IsNullOrEmpty(CStr(reader("TX_PWR"))) Then
                                AppendField("TX_PWR", CStr(reader("TX_PWR")))
                            End If
                            If Not IsDBNull(reader("CNTY")) AndAlso Not String.IsNullOrEmpty(CStr(reader("CNTY"))) Then
                                AppendField("CNTY", CStr(reader("CNTY")))
                            End If
                            If Not IsDBNull(reader("COMMENT")) AndAlso Not String.IsNullOrEmpty(CStr(reader("COMMENT"))) Then
                                AppendField("COMMENT", CStr(reader("COMMENT")))
                            End If
                            If Not IsDBNull(reader("CONT")) AndAlso Not String.IsNullOrEmpty(CStr(reader("CONT"))) Then
                                AppendField("CONT", CStr(reader("CONT")))
                            End If
                            If Not IsDBNull(reader("CONTEST_ID")) AndAlso Not String.IsNullOrEmpty(CStr(reader("CONTEST_ID"))) Then
                                AppendField("CONTEST_ID", CStr(reader("CONTEST_ID")))
                            End If
                            If Not IsDBNull(reader("NOTES")) AndAlso Not String.IsNullOrEmpty(CStr(reader("NOTES"))) Then
                                AppendField("NOTES", CStr(reader("NOTES")))
                            End If
                            If Not IsDBNull(reader("OPERATOR")) AndAlso Not String.IsNullOrEmpty(CStr(reader("OPERATOR"))) Then
                                AppendField("OPERATOR", CStr(reader("OPERATOR")))
                            End If
                            If Not IsDBNull(reader("PFX")) AndAlso Not String.IsNullOrEmpty(CStr(reader("PFX"))) Then
                                AppendField("PFX", CStr(reader("PFX")))
                            End If
                            If Not IsDBNull(reader("PROPMODE")) AndAlso Not String.IsNullOrEmpty(CStr(reader("PROPMODE"))) Then
                                AppendField("PROP_MODE", CStr(reader("PROPMODE")))
                            End If
                            If Not IsDBNull(reader("QSLMSG")) AndAlso Not String.IsNullOrEmpty(CStr(reader("QSLMSG"))) Then
                                AppendField("QSLMSG", CStr(reader("QSLMSG")))
                            End If
                            If Not IsDBNull(reader("QSL_VIA")) AndAlso Not String.IsNullOrEmpty(CStr(reader("QSL_VIA"))) Then
                                AppendField("QSL_VIA", CStr(reader("QSL_VIA")))
                            End If
                            If Not IsDBNull(reader("RX_PWR")) AndAlso Not String.IsNullOrEmpty(CStr(reader("RX_PWR"))) Then
                                AppendField("RX_PWR", CStr(reader("RX_PWR")))
                            End If
                            If Not IsDBNull(reader("SAT_MODE")) AndAlso Not String.IsNullOrEmpty(CStr(reader("SAT_MODE"))) Then
                                AppendField("SAT_MODE", CStr(reader("SAT_MODE")))
                            End If
                            If Not IsDBNull(reader("SAT_NAME")) AndAlso Not String.IsNullOrEmpty(CStr(reader("SAT_NAME"))) Then
                                AppendField("SAT_NAME", CStr(reader("SAT_NAME")))
                            End If
                            If Not IsDBNull(reader("VE_PROV")) AndAlso Not String.IsNullOrEmpty(CStr(reader("VE_PROV"))) Then
                                AppendField("VE_PROV", CStr(reader("VE_PROV")))
                            End If
                            ' The ClubLog_Data tag is written with this mixed-case name exactly as
                            ' it stands here.
                            If Not IsDBNull(reader("ClubLog_Data")) AndAlso Not String.IsNullOrEmpty(CStr(reader("ClubLog_Data"))) Then
                                AppendField("ClubLog_Data", CStr(reader("ClubLog_Data")))
                            End If
                            If Not IsDBNull(reader("QSLCSent")) AndAlso Not String.IsNullOrEmpty(CStr(reader("QSLCSent"))) Then
                                AppendField("QSL_SENT", CStr(reader("QSLCSent")))
                            End If
                            If Not IsDBNull(reader("QSLCRcvd")) AndAlso Not String.IsNullOrEmpty(CStr(reader("QSLCRcvd"))) Then
                                AppendField("QSL_RCVD", CStr(reader("QSLCRcvd")))
                            End If
                            If Not IsDBNull(reader("QSLCSentDate")) AndAlso Not String.IsNullOrEmpty(CStr(reader("QSLCSentDate"))) Then
                                AppendDateField("QSLSDATE", CStr(reader("QSLCSentDate")))
                            End If
                            If Not IsDBNull(reader("QSLCRcvdDate")) AndAlso Not String.IsNullOrEmpty(CStr(reader("QSLCRcvdDate"))) Then
                                AppendDateField("QSLRDATE", CStr(reader("QSLCRcvdDate")))
                            End If
                            If Not IsDBNull(reader("LOTWSent")) AndAlso Not String.IsNullOrEmpty(CStr(reader("LOTWSent"))) Then
                                AppendField("LOTW_QSL_SENT", CStr(reader("LOTWSent")))
                            End If
                            If Not IsDBNull(reader("LOTWRcvd")) AndAlso Not String.IsNullOrEmpty(CStr(reader("LOTWRcvd"))) Then
                                AppendField("LOTW_QSL_RCVD", CStr(reader("LOTWRcvd")))
                            End If
                            If Not IsDBNull(reader("LOTWSentDate")) AndAlso Not String.IsNullOrEmpty(CStr(reader("LOTWSentDate"))) Then
                                AppendDateField("LOTW_QSLSDATE", CStr(reader("LOTWSentDate")))
                            End If
                            If Not IsDBNull(reader("LOTWRcvdDate")) AndAlso Not String.IsNullOrEmpty(CStr(reader("LOTWRcvdDate"))) Then
                                AppendDateField("LOTW_QSLRDATE", CStr(reader("LOTWRcvdDate")))
                            End If
                            If Not IsDBNull(reader("eQSLSent")) AndAlso Not String.IsNullOrEmpty(CStr(reader("eQSLSent"))) Then
                                AppendField("EQSL_QSL_SENT", CStr(reader("eQSLSent")))
                            End If
                            If Not IsDBNull(reader("eQSLRcvd")) AndAlso Not String.IsNullOrEmpty(CStr(reader("eQSLRcvd"))) Then
                                AppendField("EQSL_QSL_RCVD", CStr(reader("eQSLRcvd")))
                            End If
                            If Not IsDBNull(reader("eQSLSentDate")) AndAlso Not String.IsNullOrEmpty(CStr(reader("eQSLSentDate"))) Then
                                AppendDateField("EQSL_QSLSDATE", CStr(reader("eQSLSentDate")))
                            End If
                            If Not IsDBNull(reader("eQSLRcvdDate")) AndAlso Not String.IsNullOrEmpty(CStr(reader("eQSLRcvdDate"))) Then
                                AppendDateField("EQSL_QSLRDATE", CStr(reader("eQSLRcvdDate")))
                            End If
                            If Not IsDBNull(reader("QRZSent")) AndAlso Not String.IsNullOrEmpty(CStr(reader("QRZSent"))) Then
                                ' The QRZ upload status uses the standard QRZCOM_ tag. The
                                ' received flag and date below have no standard tag here and use
                                ' the APP_NEWLOGOSH_ prefix, which ADIF reserves for
                                ' application-defined fields.
                                AppendField("QRZCOM_QSO_UPLOAD_STATUS", CStr(reader("QRZSent")))
                            End If
                            If Not IsDBNull(reader("QRZRcvd")) AndAlso Not String.IsNullOrEmpty(CStr(reader("QRZRcvd"))) Then
                                AppendField("APP_NEWLOGOSH_QRZ_QSL_RCVD", CStr(reader("QRZRcvd")))
                            End If
                            If Not IsDBNull(reader("QRZSentDate")) AndAlso Not String.IsNullOrEmpty(CStr(reader("QRZSentDate"))) Then
                                AppendDateField("QRZCOM_QSO_UPLOAD_DATE", CStr(reader("QRZSentDate")))
                            End If
                            If Not IsDBNull(reader("QRZRcvdDate")) AndAlso Not String.IsNullOrEmpty(CStr(reader("QRZRcvdDate"))) Then
                                AppendDateField("APP_NEWLOGOSH_QRZ_QSLRDATE", CStr(reader("QRZRcvdDate")))
                            End If
                            ' The ClubLog and HRDLog status and date columns are exported only
                            ' under APP_NEWLOGOSH_ tags, so other programs will read them only if
                            ' they know this prefix.
                            If Not IsDBNull(reader("ClublogSent")) AndAlso Not String.IsNullOrEmpty(CStr(reader("ClublogSent"))) Then
                                AppendField("APP_NEWLOGOSH_CLUBLOG_SENT", CStr(reader("ClublogSent")))
                            End If
                            If Not IsDBNull(reader("ClublogRcvd")) AndAlso Not String.IsNullOrEmpty(CStr(reader("ClublogRcvd"))) Then
                                AppendField("APP_NEWLOGOSH_CLUBLOG_RCVD", CStr(reader("ClublogRcvd")))
                            End If
                            If Not IsDBNull(reader("ClublogSentDate")) AndAlso Not String.IsNullOrEmpty(CStr(reader("ClublogSentDate"))) Then
                                AppendDateField("APP_NEWLOGOSH_CLUBLOG_SENTDATE", CStr(reader("ClublogSentDate")))
                            End If
                            If Not IsDBNull(reader("ClublogRcvdDate")) AndAlso Not String.IsNullOrEmpty(CStr(reader("ClublogRcvdDate"))) Then
                                AppendDateField("APP_NEWLOGOSH_CLUBLOG_RCVDRDATE", CStr(reader("ClublogRcvdDate")))
                            End If
                            If Not IsDBNull(reader("HRDLogSent")) AndAlso Not String.IsNullOrEmpty(CStr(reader("HRDLogSent"))) Then
                                AppendField("APP_NEWLOGOSH_HRDLOG_SENT", CStr(reader("HRDLogSent")))
                            End If
                            If Not IsDBNull(reader("HRDLogSentDate")) AndAlso Not String.IsNullOrEmpty(CStr(reader("HRDLogSentDate"))) Then
                                AppendDateField("APP_NEWLOGOSH_HRDLOG_SENTDATE", CStr(reader("HRDLogSentDate")))
                            End If
                            ' WriteLine adds its own line end after the vbCrLf here, so each
                            ' record is followed by a blank line. For a new file, the first write
                            ' also carries the header and <EOH> placed in LogRecord before the
                            ' loop.
                            LogRecord &= "<EOR>" & vbCrLf
                            writer.WriteLine(LogRecord)
                            ' Clearing LogRecord here is what keeps each record separate; without
                            ' it every write would repeat all earlier records and the header.
                            LogRecord = ""
                            qsoMode = ""
                            exportedCount += 1
                            ' The bar is set to the number of records written, and PerformStep
                            ' then advances it by its Step amount, which cannot take the value
                            ' past Maximum.
                            ToolStripProgressBar.Value = exportedCount
                            ToolStripProgressBar.PerformStep()
                            ' Lets the form repaint the progress bar and stay responsive while the
                            ' loop runs on the UI thread.
                            Application.DoEvents()
                        End While
                        ' The reader has to be closed before the same command runs the query for
                        ' the next selected row.
                        reader.Close()
                    End If
                Next
                Finally
                ' Closing the writer flushes the appended records to disk; until then the file may
                ' be incomplete.
                writer.Close()
                End Try
            End If
        End Using
        ' fileName is only non-empty when the save dialog returned OK, so a cancelled dialog skips
        ' the prompt. An exception in the export leaves the handler through the Finally block
        ' before reaching this line.
        If fileName <> "" Then
        ' MsgBox returns a MsgBoxResult, which is stored as a Short and compared with
        ' MsgBoxResult.Yes on the next line.
        answer = CShort(MsgBox("EXPORT HAS COMPLETED SUCCESSFULLY." & vbCrLf & " YOU WANT TO SEE IT ON NOTEPAD.EXE ?", MsgBoxStyle.YesNo, "Export Complete!"))
        If answer = MsgBoxResult.Yes Then
            Dim psi As New ProcessStartInfo()
            ' Notepad is started with the application folder as its working directory and the
            ' exported path as its argument.
            psi.WorkingDirectory = Application.StartupPath & "\"
            psi.FileName = "notepad.exe"
            psi.Arguments = fileName
            Try
                ' Process.Start is wrapped so that a failure to launch Notepad only shows a
                ' message; the export itself has already finished at this point.
                Process.Start(psi)
            Catch ex As Exception
                MsgBox("Can't start notepad.exe - you need to fix your windows installation", MsgBoxStyle.OkOnly)
            End Try
        End If
        End If
        ' The progress bar is reset on every path that reaches the end, including a cancelled save
        ' dialog.
        ToolStripProgressBar.Value = 0
    End Sub

End Class
