' Writes every row of TBLNewLog, read through the shared SQLite connection, to an ADIF file the
' user picks, one record per row. The query runs first. The handler then asks for the file and
' either creates it, with a header ended by <EOH>, or appends to a file that is kept. For each
' row, columns with values go with their ADIF tag to AppendField or AppendDateField, or, for the
' mode, through a Select Case mapping to AppendModeField. The frequency is normalised to six
' decimals. LogRecord and MODE carry state between rows and are reset after each <EOR>.
Option Strict Off

#Region "Imports"

Imports System.IO
Imports System.Data.SQLite
Imports DraveNix.Module1

#End Region

Partial Public Class LoggerOSH
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs when the menu item mnuExportAllQsos is clicked. The steps are: open the connection if
    ''' needed, start the reader, pick the file, prepare the writer, write one record per row, close
    ''' the writer, then offer Notepad. Cancelling the save dialog skips all writing and still
    ''' reaches the progress reset at the end. A failure while creating the file returns early
    ''' instead. The connection is opened here when it is closed, and nothing in this handler closes
    ''' it again.
    ''' </summary>
    Private Sub mnuExportAllQsos_Click(sender As Object, e As EventArgs) Handles mnuExportAllQsos.Click
        ' Row counter for the progress bar. As an Integer it starts at zero, so after the first
        ' row it is 1. It counts rows read, not fields written.
        Dim j As Integer
        Dim k As Integer = 0
        Dim LOGFILE As String = ""
        Dim HEADERS As String = ""
        Dim LogRec As String = ""
        ' CallSigns and NAME are scratch strings reused throughout the loop, sometimes for an ADIF
        ' tag name and sometimes for a value, so their names say nothing about what they hold at a
        ' given point. Every use assigns what the next call reads, so no value carries over from
        ' one field to the next.
        Dim CallSigns As String = ""
        Dim NAME As String = ""
        ' Receives the MsgBox result as a number, a narrowing that Option Strict Off allows. It is
        ' then compared with DialogResult members that share the same numeric values.
        Dim response As Int16
        ' Holds the current row's MODE column between the read and the Select Case below. It is
        ' declared outside the loop, so it survives from row to row.
        Dim MODE As String = ""

        ' ExpAdiWriter is set on both the new-file and the kept-file paths and is closed in the
        ' Finally after the loop. ExpAdiFs stays Nothing unless this run creates a new file, and
        ' the header step later uses that to tell a new file from an appended one.
        Dim ExpAdiWriter As StreamWriter = Nothing
        Dim ExpAdiFs As FileStream = Nothing

        ' connection is a field shared with the rest of the form. Open is called only when its
        ' state is Closed, so an already open connection is used as it is.
        If connection.State = ConnectionState.Closed Then
            connection.Open()
        End If

        ' The Using blocks for the command and the reader dispose both however the handler leaves
        ' them, including the Exit Sub taken when the output file cannot be created.
        Using command As SQLiteCommand = New SQLiteCommand(connection)
            ' SELECT * returns every column, and the loop looks columns up by name. The table must
            ' therefore contain each column named below, or reader.Item raises an exception for
            ' the missing one.
            command.CommandText = "SELECT * FROM TBLNewLog"

            ' The bar's range is the count held by the form's binding source plus two, and Value
            ' is set to 1 before any row is read. Inside the loop Value is set to the row counter,
            ' which must stay within Maximum. The rows returned by this query are therefore
            ' expected not to outnumber bindingSrc.Count plus two.
            k = bindingSrc.Count
            ToolStripProgressBar.Minimum = 0
            ToolStripProgressBar.Maximum = k + 2
            ToolStripProgressBar.Value = 1

            ' The query runs before the save dialog opens, so it executes even when the user then
            ' cancels. In that case the reader is disposed without a row being read.
            Using reader As System.Data.SQLite.SQLiteDataReader = command.ExecuteReader

            ' The text before the bar is only the label the dialog shows. The pattern after it,
            ' *.adi, decides which files are listed.
            SaveFileDialog1.Filter = "ADIF Files (*.adi*)|*.adi"

            ' Cancel leaves LOGFILE empty, which later suppresses the completion prompt. Nothing
            ' is written in that case.
            If (SaveFileDialog1.ShowDialog() = DialogResult.OK) Then
                LOGFILE = SaveFileDialog1.FileName

                ' -------Apre uno Streamwriter per il file ADIF-------------
                If System.IO.File.Exists(LOGFILE) Then ' check if the file exists.
                    ' MsgBox button code 1 gives OK and Cancel buttons. Choosing Cancel keeps the
                    ' file, and the export then appends to it through the Else branch further
                    ' down.
                    response = MsgBox("The file " & LOGFILE & " already exists." & vbCr & "Do you want to Delete it? ", 1, "Delete LOTW.adi?")

                    ' response will be 1 for 'OK' and 2 for 'Cancel'
                    If response = DialogResult.OK Then
                        ' Kill removes the old file, so the Exists test below is false and the
                        ' new-file path with a header runs. If the system refuses the deletion,
                        ' the exception propagates out of this handler, since no Try surrounds it.
                        Kill(LOGFILE)
                    End If
                End If

                ' This branch runs both for a file that never existed and for one just deleted, so
                ' the header is written in both of those cases.
                If Not System.IO.File.Exists(LOGFILE) Then ' create it if it does not exist.
                    Try

                        ' File.Create returns an open stream that holds the file exclusively. It
                        ' is closed at once so that AppendText can open the same path. The result
                        ' is an empty file, and ExpAdiFs keeps its non-Nothing reference, which is
                        ' the marker for writing the header.
                        ExpAdiFs = System.IO.File.Create(LOGFILE)
                        ExpAdiFs.Close()
                        ExpAdiWriter = System.IO.File.AppendText(LOGFILE)
                    Catch ex As Exception

                        ' Any exception while creating or opening the file ends the export here,
                        ' whether from a bad path, missing rights or a file in use. Its text is
                        ' shown and the bar is reset, because the reset at the end of the handler
                        ' is skipped. Exit Sub leaves through the Using blocks, which dispose the
                        ' reader and the command.
                        MsgBox("Error Creating Log File. " & ex.ToString)

                        MessageBox.Show("Tutti i record sono stati creati regolarmente", "Ora puoi aprire la directory dove hai destinato il file.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        ToolStripProgressBar.Value = 0
                        Exit Sub

                    End Try
                Else
                    ' This branch is reached when an existing file was kept. Only the new records
                    ' follow the old content; the header is written only to a newly created file.
                    ExpAdiWriter = System.IO.File.AppendText(LOGFILE)
                End If
                ' This plain text comes before <EOH>. It begins with a space rather than '<',
                ' which ADIF readers take as the sign that a header is present. Str puts a leading
                ' space before a positive number, so Minor and Build are trimmed while Major keeps
                ' its space as the gap after the word Version: version 3.1.7 yields Version 3.1.7.
                ' The callsign, date and UTC time are taken from the text of controls on
                ' NewLogSQLite and on this form at the moment of export.
                HEADERS = " SyraVo by CALNELIO - Version" & Str(My.Application.Info.Version.Major) & "." & Trim(Str(My.Application.Info.Version.Minor)) & "." & Trim(Str(My.Application.Info.Version.Build)) & vbCr & " LOG GENERATE @ " & NewLogSQLite.TXTMYCalsign.Text & vbCr & " DATE - " & Label70.Text & "  TIME_UTC : " & NewLogSQLite.LblUTC.Text & vbCr
                ' ExpAdiFs is non-Nothing only when this run created the file, and that alone
                ' decides whether header and <EOH> go first. The header is not written here but
                ' left in LogRecord, which reaches the file with the first record. If the table
                ' has no rows, nothing is written at all and a newly created file stays empty.
                If ExpAdiFs IsNot Nothing Then LogRecord = HEADERS & vbCr & "<EOH>" & vbCr Else LogRecord = ""
                ' The Try has only a Finally. A read or conversion error inside the loop therefore
                ' still closes the writer, keeping what was already written, and then propagates
                ' out of the handler.
                Try
                ' Each pass reads one row and writes one ADIF record. Fields come out in the fixed
                ' order of the blocks below, not in the table's column order. Each block is
                ' skipped when its column is DBNull or empty, so a record holds only the fields
                ' that have values.
                While reader.Read = True

                    ' -----Scrive il file adif riga per riga---------------

                    If Not IsDBNull(reader.Item("OPCALL")) Then
                        ' Each column is tested twice. IsDBNull catches SQL NULL, which cannot be
                        ' turned into a string, and IsNullOrEmpty then drops empty text. With
                        ' Option Strict Off the Object returned by reader.Item is converted to
                        ' String implicitly for IsNullOrEmpty, so numeric columns are tested
                        ' through their text form.
                        If Not String.IsNullOrEmpty(reader.Item("OPCALL")) Then  ' IL CAMPO CALL -> 
                            ' The first argument is the ADIF tag actually written, and the
                            ' reader.Item name is the table column. The two differ in many blocks:
                            ' OPCALL is written as CALL here and OPNAME as NAME below. Renaming a
                            ' column means changing the reader.Item string, not the tag.
                            Call AppendField("CALL", reader.Item("OPCALL"))

                        End If
                    End If

                    If Not IsDBNull(reader.Item("OPNAME")) Then
                        If Not String.IsNullOrEmpty(reader.Item("OPNAME")) Then  ' IL CAMPO NAME -> 
                            Call AppendField("NAME", reader.Item("OPNAME"))

                        End If
                    End If

                    ' CQZONE and ITUZONE become the short ADIF tags CQZ and ITUZ for the contacted
                    ' station. MY_CQ_ZONE and MY_ITU_ZONE further on are separate columns for the
                    ' logging station.
                    If Not IsDBNull(reader.Item("CQZONE")) Then
                        If Not String.IsNullOrEmpty(reader.Item("CQZONE")) Then  ' IL CAMPO CQZ -> 
                            Call AppendField("CQZ", reader.Item("CQZONE"))
                        End If
                    End If

                    If Not IsDBNull(reader.Item("ITUZONE")) Then

                        If Not String.IsNullOrEmpty(reader.Item("ITUZONE")) Then  ' IL CAMPO ITUZ -> 
                            Call AppendField("ITUZ", reader.Item("ITUZONE"))

                        End If
                    End If

                    ' The two signal reports are kept in separate columns and become RST_SENT and
                    ' RST_RCVD. Each is tested on its own, so a record may carry either report
                    ' without the other.
                    If Not IsDBNull(reader.Item("RSTSENT")) Then
                        If Not String.IsNullOrEmpty(reader.Item("RSTSENT")) Then  ' IL CAMPO RSTSENT -> 
                            Call AppendField("RST_SENT", reader.Item("RSTSENT"))
                        End If
                    End If

                    If Not IsDBNull(reader.Item("RSTRCVD")) Then
                        If Not String.IsNullOrEmpty(reader.Item("RSTRCVD")) Then  ' IL CAMPO RSTRECEIVED -> 
                            Call AppendField("RST_RCVD", reader.Item("RSTRCVD"))
                        End If

                    End If



                    ' The mode block runs only when the MODE column is not NULL. A NULL mode
                    ' writes no MODE tag and skips the Select Case and every label below, since
                    ' ENDEDMODE also sits inside this If.
                    If Not IsDBNull(reader.Item("MODE")) Then
                        If Not String.IsNullOrEmpty(reader.Item("MODE")) Then ' IL CAMPO MODE 
                            ' MODE is assigned only for non-empty text. An empty column leaves it
                            ' as the empty string set after the previous record. The Select then
                            ' falls to Case Else, and AppendModeField is called with the MODE tag
                            ' and an empty value.
                            MODE = reader.Item("MODE")

                        End If

                        ' Maps the stored mode onto the MODE and SUBMODE pair written to the
                        ' record. CW, SSB, AM, FM, DIG, RTTY and FT8 are written as MODE alone,
                        ' and so are CW-R and RTTY-R. Most other labels are a submode of a family:
                        ' the family goes to MODE and the stored text to SUBMODE. For example,
                        ' PSK31 gives MODE PSK with SUBMODE PSK31, and JS8 gives MODE MFSK with
                        ' SUBMODE JS8. Labels containing spaces, such as VARA HF, match only with
                        ' the space.
                        Select Case MODE
                            Case "CW"
                                GoTo Mode_CW

                            ' CW-R shares the CW label, so it is written with MODE holding the
                            ' stored text CW-R itself, not CW.
                            Case "CW-R"

                                GoTo Mode_CW

                            Case "SSB"
                                GoTo Mode_SSB

                            Case "USB"
                                ' USB and LSB are written as MODE SSB with the sideband as
                                ' SUBMODE. A stored SSB is written as MODE SSB alone.
                                GoTo Mode_USB
                            Case "LSB"
                                GoTo Mode_LSB

                            Case "AM"
                                GoTo Mode_AM

                            Case "FM"
                                GoTo Mode_FM

                            Case "DIG"
                                GoTo Mode_DIG

                            Case "RTTY"
                                GoTo Mode_RTTY
                            ' RTTY-R, like CW-R, reaches the RTTY label and is written unchanged
                            ' as the MODE value.
                            Case "RTTY-R"
                                GoTo Mode_RTTY

                            Case "FT8"
                                ' FT8 is written as a mode of its own. FT4 below goes to the MFSK
                                ' family as MODE MFSK with SUBMODE FT4.
                                GoTo Mode_FT8

                            Case "FT4"
                                GoTo Mode_FT4

                            ' Every PSK-family label from here on jumps to Mode_8PSK125, together
                            ' with FSK31, the QPSK rates and SIM31. That block writes MODE PSK and
                            ' the stored text as SUBMODE; the label's name reflects only the first
                            ' of these cases. A further PSK submode needs one more Case with this
                            ' GoTo.
                            Case "8PSK125"
                                GoTo Mode_8PSK125

                            Case "8PSK125F"
                                GoTo Mode_8PSK125

                            Case "8PSK125FL"
                                GoTo Mode_8PSK125

                            Case "8PSK250"
                                GoTo Mode_8PSK125

                            Case "8PSK250F"
                                GoTo Mode_8PSK125

                            Case "8PSK250FL"
                                GoTo Mode_8PSK125

                            Case "8PSK500"
                                GoTo Mode_8PSK125
                            Case "8PSK500F"
                                GoTo Mode_8PSK125

                            Case "8PSK1000"
                                GoTo Mode_8PSK125

                            Case "8PSK1000F"
                                GoTo Mode_8PSK125

                            Case "8PSK1200F"
                                GoTo Mode_8PSK125

                            Case "FSK31"
                                GoTo Mode_8PSK125

                            Case "PSK10"
                                GoTo Mode_8PSK125

                            Case "PSK31"
                                GoTo Mode_8PSK125
                            Case "PSK63"
                                GoTo Mode_8PSK125

                            Case "PSK63F"
                                GoTo Mode_8PSK125

                            Case "PSK63RC4"
                                GoTo Mode_8PSK125

                            Case "PSK63RC5"
                                GoTo Mode_8PSK125

                            Case "PSK63RC10"
                                GoTo Mode_8PSK125

                            Case "PSK63RC20"
                                GoTo Mode_8PSK125

                            Case "PSK63RC32"
                                GoTo Mode_8PSK125

                            Case "PSK125"
                                GoTo Mode_8PSK125

                            Case "PSK125C12"
                                GoTo Mode_8PSK125

                            Case "PSK125R"
                                GoTo Mode_8PSK125

                            Case "PSK125RC10"
                                GoTo Mode_8PSK125


                            Case "PSK125RC12"
                                GoTo Mode_8PSK125

                            Case "PSK125RC16"
                                GoTo Mode_8PSK125

                            Case "PSK125RC4"
                                GoTo Mode_8PSK125

                            Case "PSK125RC5"
                                GoTo Mode_8PSK125

                            Case "PSK250"
                                GoTo Mode_8PSK125

                            Case "PSK250C6"
                                GoTo Mode_8PSK125

                            Case "PSK250R"
                                GoTo Mode_8PSK125

                            Case "PSK250RC2"
                                GoTo Mode_8PSK125

                            Case "PSK250RC3"
                                GoTo Mode_8PSK125

                            Case "PSK250RC5"
                                GoTo Mode_8PSK125

                            Case "PSK250RC6"
                                GoTo Mode_8PSK125

                            Case "PSK250RC7"
                                GoTo Mode_8PSK125

                            Case "PSK500"
                                GoTo Mode_8PSK125

                            Case "PSK500C2"
                                GoTo Mode_8PSK125

                            Case "PSK500C4"
                                GoTo Mode_8PSK125

                            Case "PSK500R"
                                GoTo Mode_8PSK125

                            Case "PSK500RC2"
                                GoTo Mode_8PSK125

                            Case "PSK500RC3"
                                GoTo Mode_8PSK125

                            Case "PSK500RC4"
                                GoTo Mode_8PSK125

                            Case "PSK800C2"
                                GoTo Mode_8PSK125

                            Case "PSK800RC2"
                                GoTo Mode_8PSK125

                            Case "PSK1000"
                                GoTo Mode_8PSK125

                            Case "PSK1000C2"
                                GoTo Mode_8PSK125

                            Case "PSK1000R"
                                GoTo Mode_8PSK125

                            Case "PSK1000RC2"
                                GoTo Mode_8PSK125

                            Case "PSKAM10"
                                GoTo Mode_8PSK125

                            Case "PSKAM31"
                                GoTo Mode_8PSK125

                            Case "PSKAM50"
                                GoTo Mode_8PSK125

                            Case "PSKFEC31"
                                GoTo Mode_8PSK125

                            Case "QPSK31"
                                GoTo Mode_8PSK125

                            Case "QPSK63"
                                GoTo Mode_8PSK125

                            Case "QPSK125"
                                GoTo Mode_8PSK125

                            Case "QPSK250"
                                GoTo Mode_8PSK125

                            Case "QPSK500"
                                GoTo Mode_8PSK125

                            Case "SIM31"
                                GoTo Mode_8PSK125

                            ' FSQCALL, FST4, FST4W, JS8, JTMS, the MFSK rates and Q65 share
                            ' Mode_OTHER_MFSK. It writes MODE MFSK and the stored text as SUBMODE.
                            Case "FSQCALL"
                                GoTo Mode_OTHER_MFSK

                            Case "FST4"
                                GoTo Mode_OTHER_MFSK

                            Case "FST4W"
                                GoTo Mode_OTHER_MFSK

                            Case "JS8"
                                GoTo Mode_OTHER_MFSK

                            Case "JTMS"
                                GoTo Mode_OTHER_MFSK

                            Case "MFSK4"
                                GoTo Mode_OTHER_MFSK

                            Case "MFSK8"
                                GoTo Mode_OTHER_MFSK

                            Case "MFSK11"
                                GoTo Mode_OTHER_MFSK

                            Case "MFSK16"
                                GoTo Mode_OTHER_MFSK

                            Case "MFSK22"
                                GoTo Mode_OTHER_MFSK

                            Case "MFSK31"
                                GoTo Mode_OTHER_MFSK

                            Case "MFSK32"
                                GoTo Mode_OTHER_MFSK

                            Case "MFSK64"
                                GoTo Mode_OTHER_MFSK

                            Case "MFSK64L"
                                GoTo Mode_OTHER_MFSK

                            Case "MFSK128"
                                GoTo Mode_OTHER_MFSK

                            Case "MFSK128L"
                                GoTo Mode_OTHER_MFSK

                            Case "Q65"
                                GoTo Mode_OTHER_MFSK

                            ' CHIP64 and CHIP128 are written as MODE CHIP with the stored text as
                            ' SUBMODE.
                            Case "CHIP64"
                                GoTo Mode_OTHER_CHIP

                            Case "CHIP128"
                                GoTo Mode_OTHER_CHIP

                            ' C4FM, DMR, DSTAR, FREEDV and M17 share the Mode_C4FM label. It
                            ' writes MODE DIGITALVOICE with the stored name as SUBMODE.
                            Case "C4FM"
                                GoTo Mode_C4FM

                            Case "DMR"
                                GoTo Mode_C4FM

                            Case "DSTAR"
                                GoTo Mode_C4FM

                            Case "FREEDV"
                                GoTo Mode_C4FM

                            Case "M17"
                                GoTo Mode_C4FM

                            ' All DOM labels, from DOM-M through DOMINOF, become MODE DOMINO with
                            ' the stored name as SUBMODE.
                            Case "DOM-M"
                                GoTo Mode_OTHER_DOM

                            Case "DOM4"
                                GoTo Mode_OTHER_DOM

                            Case "DOM5"
                                GoTo Mode_OTHER_DOM

                            Case "DOM8"
                                GoTo Mode_OTHER_DOM

                            Case "DOM11"
                                GoTo Mode_OTHER_DOM

                            Case "DOM16"
                                GoTo Mode_OTHER_DOM

                            Case "DOM22"
                                GoTo Mode_OTHER_DOM

                            Case "DOM44"
                                GoTo Mode_OTHER_DOM

                            Case "DOM88"
                                GoTo Mode_OTHER_DOM

                            Case "DOMINOEX"
                                GoTo Mode_OTHER_DOM

                            Case "DOMINOF"
                                GoTo Mode_OTHER_DOM

                            ' The four VARA labels contain spaces. They become MODE DYNAMIC with a
                            ' SUBMODE such as VARA HF, space kept.
                            Case "VARA HF"
                                GoTo Mode_OTHER_DYNAMIC

                            Case "VARA SATELLITE"
                                GoTo Mode_OTHER_DYNAMIC

                            Case "VARA FM 1200"
                                GoTo Mode_OTHER_DYNAMIC

                            Case "VARA FM 9600"
                                GoTo Mode_OTHER_DYNAMIC

                            ' The HELL variants, including HFSK, map to MODE HELL. ISCAT-A and
                            ' ISCAT-B below map to MODE ISCAT.
                            Case "FMHELL"
                                GoTo Mode_OTHER_HELL

                            Case "FSKHELL"
                                GoTo Mode_OTHER_HELL

                            Case "HELL80"
                                GoTo Mode_OTHER_HELL

                            Case "HELLX5"
                                GoTo Mode_OTHER_HELL

                            Case "HELLX9"
                                GoTo Mode_OTHER_HELL

                            Case "HFSK"
                                GoTo Mode_OTHER_HELL

                            Case "PSKHELL"
                                GoTo Mode_OTHER_HELL

                            Case "SLOWHELL"
                                GoTo Mode_OTHER_HELL

                            Case "ISCAT-A"
                                GoTo Mode_OTHER_ISCAT

                            Case "ISCAT-B"
                                GoTo Mode_OTHER_ISCAT

                            ' JT4A to JT4G, the JT9 forms and the JT65 forms each map to their own
                            ' family: MODE JT4, JT9 or JT65, with the stored text as SUBMODE. The
                            ' JT9 FAST forms include a space.
                            Case "JT4A"
                                GoTo Mode_OTHER_JT4

                            Case "JT4B"
                                GoTo Mode_OTHER_JT4

                            Case "JT4C"
                                GoTo Mode_OTHER_JT4

                            Case "JT4D"
                                GoTo Mode_OTHER_JT4

                            Case "JT4E"
                                GoTo Mode_OTHER_JT4

                            Case "JT4F"
                                GoTo Mode_OTHER_JT4

                            Case "JT4G"
                                GoTo Mode_OTHER_JT4

                            Case "JT9-1"
                                GoTo Mode_OTHER_JT9

                            Case "JT9-2"
                                GoTo Mode_OTHER_JT9

                            Case "JT9-5"
                                GoTo Mode_OTHER_JT9

                            Case "JT9-10"
                                GoTo Mode_OTHER_JT9

                            Case "JT9-30"
                                GoTo Mode_OTHER_JT9

                            Case "JT9A"
                                GoTo Mode_OTHER_JT9

                            Case "JT9B"
                                GoTo Mode_OTHER_JT9

                            Case "JT9C"
                                GoTo Mode_OTHER_JT9

                            Case "JT9D"
                                GoTo Mode_OTHER_JT9

                            Case "JT9E"
                                GoTo Mode_OTHER_JT9

                            Case "JT9E FAST"
                                GoTo Mode_OTHER_JT9

                            Case "JT9F"
                                GoTo Mode_OTHER_JT9

                            Case "JT9F FAST"
                                GoTo Mode_OTHER_JT9

                            Case "JT9G"
                                GoTo Mode_OTHER_JT9

                            Case "JT9G FAST"
                                GoTo Mode_OTHER_JT9

                            Case "JT9H"
                                GoTo Mode_OTHER_JT9

                            Case "JT9H FAST"
                                GoTo Mode_OTHER_JT9

                            Case "JT65A"
                                GoTo Mode_OTHER_JT65

                            Case "JT65B"
                                GoTo Mode_OTHER_JT65

                            Case "JT65B2"
                                GoTo Mode_OTHER_JT65

                            Case "JT65C"
                                GoTo Mode_OTHER_JT65

                            Case "JT65C2"
                                GoTo Mode_OTHER_JT65

                            ' The OLIVIA labels are written unchanged as SUBMODE, slash included,
                            ' under MODE OLIVIA.
                            Case "OLIVIA 4/125"
                                GoTo Mode_OTHER_OLIVIA

                            Case "OLIVIA 4/250"
                                GoTo Mode_OTHER_OLIVIA

                            Case "OLIVIA 8/250"
                                GoTo Mode_OTHER_OLIVIA

                            Case "OLIVIA 8/500"
                                GoTo Mode_OTHER_OLIVIA

                            Case "OLIVIA 16/500"
                                GoTo Mode_OTHER_OLIVIA

                            Case "OLIVIA 16/1000"
                                GoTo Mode_OTHER_OLIVIA

                            Case "OLIVIA 32/1000"
                                GoTo Mode_OTHER_OLIVIA

                            Case "OPERA-BEACON"
                                GoTo Mode_OTHER_OPERA

                            Case "OPERA-QSO"
                                GoTo Mode_OTHER_OPERA

                            Case "PAC2"
                                GoTo Mode_OTHER_PAC

                            Case "PAC3"
                                GoTo Mode_OTHER_PAC

                            Case "PAC4"
                                GoTo Mode_OTHER_PAC

                            Case "PAX2"
                                GoTo Mode_OTHER_PAX

                            Case "QRA64A"
                                GoTo Mode_OTHER_QRA64

                            Case "QRA64B"
                                GoTo Mode_OTHER_QRA64

                            Case "QRA64C"
                                GoTo Mode_OTHER_QRA64

                            Case "QRA64D"
                                GoTo Mode_OTHER_QRA64

                            Case "QRA64E"
                                GoTo Mode_OTHER_QRA64

                            Case "ROS-EME"
                                GoTo Mode_OTHER_ROS

                            Case "ROS-HF"
                                GoTo Mode_OTHER_ROS

                            Case "ROS-MF"
                                GoTo Mode_OTHER_ROS

                            ' ASCI is the only label sent to Mode_OTHER_RTTY, which writes MODE
                            ' RTTY with SUBMODE ASCI. A stored RTTY goes to Mode_RTTY instead and
                            ' gets no submode.
                            Case "ASCI"
                                GoTo Mode_OTHER_RTTY

                            Case "THOR-M"
                                GoTo Mode_OTHER_THOR

                            Case "THOR4"
                                GoTo Mode_OTHER_THOR

                            Case "THOR5"
                                GoTo Mode_OTHER_THOR

                            Case "THOR8"
                                GoTo Mode_OTHER_THOR

                            Case "THOR11"
                                GoTo Mode_OTHER_THOR

                            Case "THOR16"
                                GoTo Mode_OTHER_THOR

                            Case "THOR22"
                                GoTo Mode_OTHER_THOR

                            Case "THOR25X4"
                                GoTo Mode_OTHER_THOR

                            Case "THOR50X1"
                                GoTo Mode_OTHER_THOR

                            Case "THOR50X2"
                                GoTo Mode_OTHER_THOR

                            Case "THOR100"
                                GoTo Mode_OTHER_THOR

                            Case "THRBX"
                                GoTo Mode_OTHER_THRB

                            Case "THRBX1"
                                GoTo Mode_OTHER_THRB

                            Case "THRBX2"
                                GoTo Mode_OTHER_THRB

                            Case "THRBX4"
                                GoTo Mode_OTHER_THRB

                            Case "THROB1"
                                GoTo Mode_OTHER_THRB

                            Case "THROB2"
                                GoTo Mode_OTHER_THRB

                            Case "THROB4"
                                GoTo Mode_OTHER_THRB

                            ' AMTORFEC, GTOR, NAVTEX and SITORB become MODE TOR with the stored
                            ' name as SUBMODE.
                            Case "AMTORFEC"
                                GoTo Mode_OTHER_TOR

                            Case "GTOR"
                                GoTo Mode_OTHER_TOR

                            Case "NAVTEX"
                                GoTo Mode_OTHER_TOR

                            Case "SITORB"
                                GoTo Mode_OTHER_TOR

                            ' Anything not listed falls to Mode_OTHER_ALL, including an empty MODE
                            ' and any different spelling. It is written as MODE with the stored
                            ' text unchanged and no SUBMODE.
                            Case Else
                                GoTo Mode_OTHER_ALL
                        End Select

' Each label block fills the scratch variables and calls AppendModeField either once, for MODE
' alone, or twice, MODE first and SUBMODE second. It then jumps to ENDEDMODE. Without that GoTo,
' execution would run on into the next label and add that block's fields as well.
Mode_CW:
                        CallSigns = "MODE"
                        Call AppendModeField(CallSigns, MODE)
                        GoTo ENDEDMODE
Mode_SSB:
                        CallSigns = "MODE"
                        Call AppendModeField(CallSigns, MODE)
                        GoTo ENDEDMODE
' Trace for a stored USB: CallSigns = MODE and NAME = SSB give AppendModeField(MODE, SSB). NAME is
' then reused for the SUBMODE tag, giving AppendModeField(SUBMODE, USB).
Mode_USB:
                        CallSigns = "MODE"
                        NAME = "SSB"
                        Call AppendModeField(CallSigns, NAME)
                        NAME = "SUBMODE"
                        Call AppendModeField(NAME, MODE)
                        GoTo ENDEDMODE
Mode_LSB:
                        CallSigns = "MODE"
                        NAME = "SSB"
                        Call AppendModeField(CallSigns, NAME)
                        NAME = "SUBMODE"
                        Call AppendModeField(NAME, MODE)
                        GoTo ENDEDMODE
Mode_AM:
                        NAME = "MODE"
                        Call AppendModeField(NAME, MODE)
                        GoTo ENDEDMODE
Mode_FM:
                        NAME = "MODE"
                        Call AppendModeField(NAME, MODE)
                        GoTo ENDEDMODE
Mode_DIG:
                        NAME = "MODE"
                        Call AppendModeField(NAME, MODE)
                        GoTo ENDEDMODE
Mode_RTTY:
                        NAME = "MODE"
                        Call AppendModeField(NAME, MODE)
                        GoTo ENDEDMODE
Mode_FT8:
                        NAME = "MODE"
                        Call AppendModeField(NAME, MODE)
                        GoTo ENDEDMODE
' Same two-call pattern with the roles of the scratch variables swapped. NAME carries the MODE
' tag, while CallSigns holds first the family and then the SUBMODE tag. The order of the
' assignments matters, since CallSigns is overwritten between the two calls.
Mode_FT4:
                        NAME = "MODE"
                        CallSigns = "MFSK"
                        Call AppendModeField(NAME, CallSigns)
                        CallSigns = "SUBMODE"
                        Call AppendModeField(CallSigns, MODE)
                        GoTo ENDEDMODE
' Shared by all PSK-family labels. A stored QPSK63 produces MODE PSK, then SUBMODE QPSK63.
Mode_8PSK125:
                        CallSigns = "MODE"
                        NAME = "PSK"
                        Call AppendModeField(CallSigns, NAME)
                        NAME = "SUBMODE"
                        Call AppendModeField(NAME, MODE)
                        GoTo ENDEDMODE
Mode_OTHER_MFSK:
                        NAME = "MODE"
                        CallSigns = "MFSK"
                        Call AppendModeField(NAME, CallSigns)
                        CallSigns = "SUBMODE"
                        Call AppendModeField(CallSigns, MODE)
                        GoTo ENDEDMODE
Mode_OTHER_CHIP:
                        CallSigns = "MODE"
                        NAME = "CHIP"
                        Call AppendModeField(CallSigns, NAME)
                        NAME = "SUBMODE"
                        Call AppendModeField(NAME, MODE)
                        GoTo ENDEDMODE
' Shared by the digital voice labels. For a stored DMR it produces MODE DIGITALVOICE, then SUBMODE
' DMR.
Mode_C4FM:
                        NAME = "MODE"
                        CallSigns = "DIGITALVOICE"
                        Call AppendModeField(NAME, CallSigns)
                        CallSigns = "SUBMODE"
                        Call AppendModeField(CallSigns, MODE)
                        GoTo ENDEDMODE
Mode_OTHER_DOM:
                        CallSigns = "MODE"
                        NAME = "DOMINO"
                        Call AppendModeField(CallSigns, NAME)
                        NAME = "SUBMODE"
                        Call AppendModeField(NAME, MODE)
                        GoTo ENDEDMODE
Mode_OTHER_DYNAMIC:
                        NAME = "MODE"
                        CallSigns = "DYNAMIC"
                        Call AppendModeField(NAME, CallSigns)
                        CallSigns = "SUBMODE"
                        Call AppendModeField(CallSigns, MODE)
                        GoTo ENDEDMODE
Mode_OTHER_HELL:
                        CallSigns = "MODE"
                        NAME = "HELL"
                        Call AppendModeField(CallSigns, NAME)
                        NAME = "SUBMODE"
                        Call AppendModeField(NAME, MODE)
                        GoTo ENDEDMODE
Mode_OTHER_ISCAT:
                        NAME = "MODE"
                        CallSigns = "ISCAT"
                        Call AppendModeField(NAME, CallSigns)
                        CallSigns = "SUBMODE"
                        Call AppendModeField(CallSigns, MODE)
                        GoTo ENDEDMODE
Mode_OTHER_JT4:
                        NAME = "MODE"
                        CallSigns = "JT4"
                        Call AppendModeField(NAME, CallSigns)
                        CallSigns = "SUBMODE"
                        Call AppendModeField(CallSigns, MODE)
                        GoTo ENDEDMODE
Mode_OTHER_JT9:
                        NAME = "MODE"
                        CallSigns = "JT9"
                        Call AppendModeField(NAME, CallSigns)
                        CallSigns = "SUBMODE"
                        Call AppendModeField(CallSigns, MODE)
                        GoTo ENDEDMODE
Mode_OTHER_JT65:
                        CallSigns = "MODE"
                        NAME = "JT65"
                        Call AppendModeField(CallSigns, NAME)
                        NAME = "SUBMODE"
                        Call AppendModeField(NAME, MODE)
                        GoTo ENDEDMODE
Mode_OTHER_OLIVIA:
                        NAME = "MODE"
                        CallSigns = "OLIVIA"
                        Call AppendModeField(NAME, CallSigns)
                        CallSigns = "SUBMODE"
                        Call AppendModeField(CallSigns, MODE)
                        GoTo ENDEDMODE
Mode_OTHER_OPERA:
                        CallSigns = "MODE"
                        NAME = "OPERA"
                        Call AppendModeField(CallSigns, NAME)
                        NAME = "SUBMODE"
                        Call AppendModeField(NAME, MODE)
                        GoTo ENDEDMODE
Mode_OTHER_PAC:
                        NAME = "MODE"
                        CallSigns = "PAC"
                        Call AppendModeField(NAME, CallSigns)
                        CallSigns = "SUBMODE"
                        Call AppendModeField(CallSigns, MODE)
                        GoTo ENDEDMODE
Mode_OTHER_PAX:
                        CallSigns = "MODE"
                        NAME = "PAX"
                        Call AppendModeField(CallSigns, NAME)
                        NAME = "SUBMODE"
                        Call AppendModeField(NAME, MODE)
                        GoTo ENDEDMODE
Mode_OTHER_QRA64:
                        NAME = "MODE"
                        CallSigns = "QRA64"
                        Call AppendModeField(NAME, CallSigns)
                        CallSigns = "SUBMODE"
                        Call AppendModeField(CallSigns, MODE)
                        GoTo ENDEDMODE
Mode_OTHER_ROS:
                        CallSigns = "MODE"
                        NAME = "ROS"
                        Call AppendModeField(CallSigns, NAME)
                        NAME = "SUBMODE"
                        Call AppendModeField(NAME, MODE)
                        GoTo ENDEDMODE
Mode_OTHER_RTTY:
                        NAME = "MODE"
                        CallSigns = "RTTY"
                        Call AppendModeField(NAME, CallSigns)
                        CallSigns = "SUBMODE"
                        Call AppendModeField(CallSigns, MODE)
                        GoTo ENDEDMODE
Mode_OTHER_THOR:
                        CallSigns = "MODE"
                        NAME = "THOR"
                        Call AppendModeField(CallSigns, NAME)
                        NAME = "SUBMODE"
                        Call AppendModeField(NAME, MODE)
                        GoTo ENDEDMODE
Mode_OTHER_THRB:
                        NAME = "MODE"
                        CallSigns = "THRB"
                        Call AppendModeField(NAME, CallSigns)
                        CallSigns = "SUBMODE"
                        Call AppendModeField(CallSigns, MODE)
                        GoTo ENDEDMODE
Mode_OTHER_TOR:
                        CallSigns = "MODE"
                        NAME = "TOR"
                        Call AppendModeField(CallSigns, NAME)
                        NAME = "SUBMODE"
                        Call AppendModeField(NAME, MODE)
                        GoTo ENDEDMODE
' This is the last block, so it needs no GoTo and falls straight through to ENDEDMODE. It handles
' every mode not named in the Select.
Mode_OTHER_ALL:
                        NAME = "MODE"
                        Call AppendModeField(NAME, MODE)

' Common exit for all mode labels. It sits inside the If on the MODE column, so for a NULL mode
' none of this block runs.
ENDEDMODE:

                    End If

                    ' The stored SUBMODE column is written whenever it has a value, independently
                    ' of the mode mapping above. That mapping may already have produced a SUBMODE
                    ' tag of its own for the same record.
                    If Not IsDBNull(reader.Item("SUBMODE")) Then

                        If Not String.IsNullOrEmpty(reader.Item("SUBMODE")) Then
                            NAME = "SUBMODE"
                            CallSigns = reader.Item("SUBMODE")
                            Call AppendField(NAME, CallSigns)

                        End If
                    End If


                    ' BAND is written from its own column and is not derived from the frequency
                    ' below.
                    If Not IsDBNull(reader.Item("BAND")) Then
                        If Not String.IsNullOrEmpty(reader.Item("BAND")) Then
                            CallSigns = "BAND"
                            NAME = reader.Item("BAND")
                            Call AppendField(CallSigns, NAME)
                        End If
                    End If



                    ' FreqID is rewritten as text with exactly six decimals and '.' as the
                    ' separator. For example, stored 14.074 becomes 14.074000 and 7.1 becomes
                    ' 7.100000.
                    If Not IsDBNull(reader.Item("FreqID")) Then 'IL CAMPO FREQ X ADIF TYPE -> 1,000000 IL SEPARATORE DEC E' "."

                        ' Trim makes a value of spaces alone count as empty, so no FREQ tag is
                        ' written for it.
                        If Not Trim(reader.Item("FreqID")) = "" Then
                            Dim freq_A As String = ""
                            ' With Option Strict Off the column is converted to text here. If it
                            ' is stored as a number, that conversion follows the current culture,
                            ' where the decimal mark may be a comma. The comma handling below
                            ' accepts either mark.
                            Dim freq_Reader As String = reader.Item("FreqID")
                            If freq_Reader <> "" Or Val(freq_Reader) = 0 Then
                                ' A value with two or more separators holds the MHz, kHz and Hz
                                ' groups as the rig display writes them, such as 14,074.000 or
                                ' 14.074,000. Any other value is MHz with a decimal point or comma,
                                ' rounded to six decimals with '.' whatever the culture: 14.074 →
                                ' "14.074000" and 1296.1 → "1296.100000".
                                If Len(freq_Reader) - Len(Replace(Replace(freq_Reader, ".", ""), ",", "")) < 2 Then
                                    ' Val reads only '.' as a decimal mark and stops at the first
                                    ' character it cannot use, so commas are turned into points
                                    ' first. Traces: 3,5 becomes 3.5 and then 3.500000. 14.074 MHz
                                    ' is read as 14.074, giving 14.074000. Text with no leading
                                    ' number gives 0 and so 0.000000.
                                    freq_A = Val(Replace(freq_Reader, ",", ".")).ToString("0.000000", System.Globalization.CultureInfo.InvariantCulture)
                                    freq_Reader = Replace(freq_A, ",", "")
                                Else
                                    ' The groups are kept as stored, apart from dropping commas,
                                    ' before the points are removed below.
                                    freq_Reader = Replace(freq_Reader, ",", "") ' toglie i separatori
                                End If
                                Dim Freq_B As String = ""

                                ' With the points removed only digits remain, the last six of them
                                ' decimals, and the point is put back before them whatever the
                                ' number of integer digits.
                                freq_Reader = Replace(freq_Reader, ".", "")
                                ' non lo convertiamo in MHZ INTERI
                                Freq_B = Microsoft.VisualBasic.Left(freq_Reader, Len(freq_Reader) - 6) & "." & Microsoft.VisualBasic.Right(freq_Reader, 6)

                                ' For example, 1296.1 becomes 1296100000 and then 1296.100000.
                                Call AppendField("FREQ", Freq_B)
                            Else
                                Call AppendField("FREQ", reader.Item("FreqID"))
                            End If
                        End If
                    End If

                    ' GRIDSQUARE is the contacted station's locator. The station's own locator,
                    ' from MyGridSquare, follows as MY_GRIDSQUARE.
                    If Not IsDBNull(reader.Item("GRIDSQUARE")) Then
                        If Not String.IsNullOrEmpty(reader.Item("GRIDSQUARE")) Then  ' IL GRIDSQUARE -> 
                            CallSigns = "GRIDSQUARE"
                            NAME = reader.Item("GRIDSQUARE")
                            Call AppendField(CallSigns, NAME)
                        End If
                    End If

                    'MYGRIDSQUARE IL GRIDSQUARE -> 
                    If Not IsDBNull(reader.Item("MyGridSquare")) Then
                        If Not String.IsNullOrEmpty(reader.Item("MyGridSquare")) Then
                            Call AppendField("MY_GRIDSQUARE", reader.Item("MyGridSquare"))
                        End If
                    End If

                    'MYCALL il PROPRIO Call
                    If Not IsDBNull(reader.Item("MyCalsign")) Then
                        If Not String.IsNullOrEmpty(reader.Item("MyCalsign")) Then
                            ' STATION_CALLSIGN comes from each row's MyCalsign column. It may
                            ' therefore differ per record from the callsign in the header, which
                            ' is read from a form control.
                            CallSigns = "STATION_CALLSIGN"
                            NAME = reader.Item("MyCalsign")
                            Call AppendField(CallSigns, NAME)
                        End If
                    End If


                    If Not IsDBNull(reader.Item("TimeON")) Then
                        If Not String.IsNullOrEmpty(reader.Item("TimeON")) Then  ' IL CAMPO TIME_ON -> 
                            ' The time fields are written in this order: TIME_ON, QSO_DATE_OFF,
                            ' TIME_OFF, and only then QSO_DATE. ADIF fields carry their own tags,
                            ' so their order within the record does not change their meaning.
                            Call AppendField("TIME_ON", reader.Item("TimeON"))
                        End If
                    End If

                    If Not IsDBNull(reader.Item("QSOdataOFF")) Then
                        If Not String.IsNullOrEmpty(reader.Item("QSOdataOFF")) Then  ' IL CAMPO QSO_DATE_OFF -> 
                            ' QSO_DATE_OFF goes through AppendField, while QSO_DATE and the QSL
                            ' dates below go through AppendDateField.
                            CallSigns = "QSO_DATE_OFF"
                            NAME = reader.Item("QSOdataOFF")
                            Call AppendField(CallSigns, NAME)
                        End If
                    End If


                    If Not IsDBNull(reader.Item("TimeOFF")) Then
                        If Not String.IsNullOrEmpty(reader.Item("TimeOFF")) Then  ' IL CAMPO TIME_OFF -> 
                            Call AppendField("TIME_OFF", reader.Item("TimeOFF"))
                        End If
                    End If

                    If Not IsDBNull(reader.Item("QSO_DATE")) Then
                        If Not String.IsNullOrEmpty(reader.Item("QSO_DATE")) Then  ' IL CAMPO Data Inizio Qso ->  Campo QSO_DATE  
                            CallSigns = "QSO_DATE"
                            NAME = reader.Item("QSO_DATE")
                            ' QSO_DATE is the first field sent through AppendDateField. Every DATE
                            ' tag that follows uses the same helper.
                            Call AppendDateField(CallSigns, NAME)
                        End If
                    End If

                    If Not IsDBNull(reader.Item("STATE")) Then
                        If Not String.IsNullOrEmpty(reader.Item("STATE")) Then  ' IL CAMPO STATE -> 
                            Call AppendField("STATE", reader.Item("STATE"))
                        End If
                    End If

                    If Not IsDBNull(reader.Item("IOTA")) Then
                        If Not String.IsNullOrEmpty(reader.Item("IOTA")) Then  ' IL CAMPO IOTA -> 
                            CallSigns = "IOTA"
                            NAME = reader.Item("IOTA")
                            Call AppendField(CallSigns, NAME)
                        End If
                    End If

                    'QTH IL QTH -> 
                    If Not IsDBNull(reader.Item("QTH")) Then
                        If Not String.IsNullOrEmpty(reader.Item("QTH")) Then
                            Call AppendField("QTH", reader.Item("QTH"))
                        End If
                    End If

                    ' STX and SRX are written here. Their string forms are separate columns
                    ' written in their own blocks further down: SRX_STRING among the MY_ fields
                    ' and STX_STRING near the end.
                    If Not IsDBNull(reader.Item("STX")) Then
                        If Not String.IsNullOrEmpty(reader.Item("STX")) Then  ' IL CAMPO STX -> 
                            CallSigns = "STX"
                            NAME = reader.Item("STX")
                            Call AppendField(CallSigns, NAME)
                        End If
                    End If

                    If Not IsDBNull(reader.Item("SRX")) Then
                        If Not String.IsNullOrEmpty(reader.Item("SRX")) Then  ' IL CAMPO SRX -> 
                            Call AppendField("SRX", reader.Item("SRX"))
                        End If
                    End If

                    ' The MY_ fields are read from each row, not from the form, so they can differ
                    ' between records in the same file.
                    If Not IsDBNull(reader.Item("MY_NAME")) Then
                        If Not String.IsNullOrEmpty(reader.Item("MY_NAME")) Then  ' IL CAMPO MY_NAME
                            CallSigns = "MY_NAME"
                            NAME = reader.Item("MY_NAME")
                            Call AppendField(CallSigns, NAME)
                        End If
                    End If

                    If Not IsDBNull(reader.Item("MY_CQ_ZONE")) Then
                        If Not String.IsNullOrEmpty(reader.Item("MY_CQ_ZONE")) Then
                            Call AppendField("MY_CQ_ZONE", reader.Item("MY_CQ_ZONE"))
                        End If
                    End If

                    If Not IsDBNull(reader.Item("MY_IOTA")) Then
                        If Not String.IsNullOrEmpty(reader.Item("MY_IOTA")) Then
                            CallSigns = "MY_IOTA"
                            NAME = reader.Item("MY_IOTA")
                            Call AppendField(CallSigns, NAME)
                        End If
                    End If

                    If Not IsDBNull(reader.Item("MY_STATE")) Then
                        If Not String.IsNullOrEmpty(reader.Item("MY_STATE")) Then
                            Call AppendField("MY_STATE", reader.Item("MY_STATE"))
                        End If
                    End If

                    If Not IsDBNull(reader.Item("MY_COUNTY")) Then
                        If Not String.IsNullOrEmpty(reader.Item("MY_COUNTY")) Then
                            ' The column MY_COUNTY is written under the ADIF tag MY_CNTY. It is
                            ' the only column starting with MY_ whose tag differs from its name.
                            CallSigns = "MY_CNTY"
                            NAME = reader.Item("MY_COUNTY")
                            Call AppendField(CallSigns, NAME)
                        End If
                    End If

                    If Not IsDBNull(reader.Item("MY_ITU_ZONE")) Then
                        If Not String.IsNullOrEmpty(reader.Item("MY_ITU_ZONE")) Then
                            Call AppendField("MY_ITU_ZONE", reader.Item("MY_ITU_ZONE"))
                        End If
                    End If

                    If Not IsDBNull(reader.Item("SRX_STRING")) Then
                        If Not String.IsNullOrEmpty(reader.Item("SRX_STRING")) Then
                            CallSigns = "SRX_STRING"
                            NAME = reader.Item("SRX_STRING")
                            Call AppendField(CallSigns, NAME)
                        End If
                    End If

                    If Not IsDBNull(reader.Item("ADDRESS")) Then
                        If Not String.IsNullOrEmpty(reader.Item("ADDRESS")) Then  ' IL CAMPO ADDRESS -> 
                            Call AppendField("ADDRESS", reader.Item("ADDRESS"))
                        End If
                    End If

                    If Not IsDBNull(reader.Item("DXCC")) Then
                        If Not String.IsNullOrEmpty(reader.Item("DXCC")) Then  ' IL CAMPO DXCC (NUMERO PREFISSO CORRETTO PER QRZ-> 
                            CallSigns = "DXCC"
                            NAME = reader.Item("DXCC")
                            Call AppendField(CallSigns, NAME)
                        End If
                    End If

                    If Not IsDBNull(reader.Item("ARRL_SECT")) Then
                        If Not String.IsNullOrEmpty(reader.Item("ARRL_SECT")) Then  ' IL CAMPO ARRL_SECT -> 
                            Call AppendField("ARRL_SECT", reader.Item("ARRL_SECT"))
                        End If
                    End If

                    If Not IsDBNull(reader.Item("TEN_TEN")) Then
                        If Not String.IsNullOrEmpty(reader.Item("TEN_TEN")) Then  ' IL CAMPO 10.10 NUMBER -> 
                            CallSigns = "TEN_TEN"
                            NAME = reader.Item("TEN_TEN")
                            Call AppendField(CallSigns, NAME)
                        End If
                    End If

                    If Not IsDBNull(reader.Item("AGE")) Then
                        If Not String.IsNullOrEmpty(reader.Item("AGE")) Then  ' IL CAMPO AGE -> 
                            Call AppendField("AGE", reader.Item("AGE"))
                        End If
                    End If

                    ' TX_PWR here and RX_PWR further down are tested separately, so either may
                    ' appear without the other.
                    If Not IsDBNull(reader.Item("TX_PWR")) Then
                        If Not String.IsNullOrEmpty(reader.Item("TX_PWR")) Then  ' IL CAMPO IPower -> 
                            CallSigns = "TX_PWR"
                            NAME = reader.Item("TX_PWR")
                            Call AppendField(CallSigns, NAME)
                        End If
                    End If

                    If Not IsDBNull(reader.Item("CNTY")) Then
                        If Not String.IsNullOrEmpty(reader.Item("CNTY")) Then  ' IL CAMPO COUNTY -> 
                            Call AppendField("CNTY", reader.Item("CNTY"))
                        End If
                    End If

                    If Not IsDBNull(reader.Item("COMMENT")) Then
                        If Not String.IsNullOrEmpty(reader.Item("COMMENT")) Then  ' IL CAMPO Commento DALL'utente -> 
                            CallSigns = "COMMENT"
                            NAME = reader.Item("COMMENT")
                            Call AppendField(CallSigns, NAME)
                        End If
                    End If

                    If Not IsDBNull(reader.Item("CONT")) Then
                        If Not String.IsNullOrEmpty(reader.Item("CONT")) Then  ' IL CONTINENT DALLA Query QRZ -> 
                            Call AppendField("CONT", reader.Item("CONT"))
                        End If
                    End If

                    If Not IsDBNull(reader.Item("CONTEST_ID")) Then
                        If Not String.IsNullOrEmpty(reader.Item("CONTEST_ID")) Then  ' IL CONTEST_ID DALLA Query QRZ -> 
                            CallSigns = "CONTEST_ID"
                            NAME = reader.Item("CONTEST_ID")
                            Call AppendField(CallSigns, NAME)
                        End If
                    End If

                    ' COMMENT above and NOTES here are separate columns written to separate tags.
                    If Not IsDBNull(reader.Item("NOTES")) Then
                        If Not String.IsNullOrEmpty(reader.Item("NOTES")) Then  ' IL CAMPO NOTES DALL'utente -> 
                            Call AppendField("NOTES", reader.Item("NOTES"))
                        End If
                    End If

                    If Not IsDBNull(reader.Item("OPERATOR")) Then
                        If Not String.IsNullOrEmpty(reader.Item("OPERATOR")) Then  ' IL CAMPO OPERATORE DALL'utente -> 
                            CallSigns = "OPERATOR"
                            NAME = reader.Item("OPERATOR")
                            Call AppendField(CallSigns, NAME)
                        End If
                    End If

                    If Not IsDBNull(reader.Item("PFX")) Then
                        If Not String.IsNullOrEmpty(reader.Item("PFX")) Then  ' IL PREFISSO DALLA Query QRZ -> 
                            Call AppendField("PFX", reader.Item("PFX"))
                        End If
                    End If

                    If Not IsDBNull(reader.Item("PROPMODE")) Then
                        If Not String.IsNullOrEmpty(reader.Item("PROPMODE")) Then  ' IL PROPAGATION MODE 
                            ' The column PROPMODE is written under the ADIF tag PROP_MODE.
                            CallSigns = "PROP_MODE"
                            NAME = reader.Item("PROPMODE")
                            Call AppendField(CallSigns, NAME)
                        End If
                    End If


                    If Not IsDBNull(reader.Item("QSLMSG")) Then
                        If Not String.IsNullOrEmpty(reader.Item("QSLMSG")) Then  ' IL CAMPO QSLmessage -> 
                            Call AppendField("QSLMSG", reader.Item("QSLMSG"))
                        End If
                    End If

                    If Not IsDBNull(reader.Item("QSL_VIA")) Then
                        If Not String.IsNullOrEmpty(reader.Item("QSL_VIA")) Then  ' IL CAMPO QSLvia -> 
                            CallSigns = "QSL_VIA"
                            NAME = reader.Item("QSL_VIA")
                            Call AppendField(CallSigns, NAME)
                        End If
                    End If

                    If Not IsDBNull(reader.Item("RX_PWR")) Then
                        If Not String.IsNullOrEmpty(reader.Item("RX_PWR")) Then  ' IL CAMPO RX_PWR -> 
                            Call AppendField("RX_PWR", reader.Item("RX_PWR"))
                        End If
                    End If

                    ' The satellite mode and name are independent blocks, so one can be written
                    ' without the other.
                    If Not IsDBNull(reader.Item("SAT_MODE")) Then
                        If Not String.IsNullOrEmpty(reader.Item("SAT_MODE")) Then  ' IL CAMPO SAT_MODE -> 
                            CallSigns = "SAT_MODE"
                            NAME = reader.Item("SAT_MODE")
                            Call AppendField(CallSigns, NAME)
                        End If
                    End If

                    If Not IsDBNull(reader.Item("SAT_NAME")) Then
                        If Not String.IsNullOrEmpty(reader.Item("SAT_NAME")) Then  ' IL CAMPO SAT_NAME -> 
                            Call AppendField("SAT_NAME", reader.Item("SAT_NAME"))
                        End If
                    End If

                    If Not IsDBNull(reader.Item("VE_PROV")) Then
                        If Not String.IsNullOrEmpty(reader.Item("VE_PROV")) Then  ' IL CAMPO VE_PROV -> 
                            CallSigns = "VE_PROV"
                            NAME = reader.Item("VE_PROV")
                            Call AppendField(CallSigns, NAME)
                        End If
                    End If



                    ' QSL status: the QSLCSent and QSLCRcvd values go to QSL_SENT and QSL_RCVD
                    ' through AppendField, and their dates go to QSLSDATE and QSLRDATE through
                    ' AppendDateField. The LoTW, eQSL, QRZ, Club Log and HRDLog blocks that follow
                    ' repeat this status-then-date pattern.
                    If Not IsDBNull(reader.Item("QSLCSent")) Then
                        If Not String.IsNullOrEmpty(reader.Item("QSLCSent")) Then
                            NAME = "QSL_SENT"
                            CallSigns = reader.Item("QSLCSent")
                            Call AppendField(NAME, CallSigns)

                        End If
                    End If

                    If Not IsDBNull(reader.Item("QSLCRcvd")) Then
                        If Not String.IsNullOrEmpty(reader.Item("QSLCRcvd")) Then
                            CallSigns = "QSL_RCVD"
                            NAME = reader.Item("QSLCRcvd")

                            Call AppendField(CallSigns, NAME)

                        End If

                    End If

                    If Not IsDBNull(reader.Item("QSLCSentDate")) Then
                        If Not String.IsNullOrEmpty(reader.Item("QSLCSentDate")) Then
                            NAME = "QSLSDATE"
                            CallSigns = reader.Item("QSLCSentDate")
                            Call AppendDateField(NAME, CallSigns)
                        End If
                    End If

                    If Not IsDBNull(reader.Item("QSLCRcvdDate")) Then
                        If Not String.IsNullOrEmpty(reader.Item("QSLCRcvdDate")) Then
                            CallSigns = "QSLRDATE"
                            NAME = reader.Item("QSLCRcvdDate")
                            Call AppendDateField(CallSigns, NAME)
                        End If

                    End If

                    ' The LoTW and eQSL statuses use the ADIF tags LOTW_QSL_SENT, LOTW_QSL_RCVD,
                    ' EQSL_QSL_SENT and EQSL_QSL_RCVD, each with its matching date tag.
                    If Not IsDBNull(reader.Item("LOTWSent")) Then

                        If Not String.IsNullOrEmpty(reader.Item("LOTWSent")) Then

                            NAME = "LOTW_QSL_SENT"
                            CallSigns = reader.Item("LOTWSent")
                            Call AppendField(NAME, CallSigns)
                        End If

                    End If

                    If Not IsDBNull(reader.Item("LOTWRcvd")) Then

                        If Not String.IsNullOrEmpty(reader.Item("LOTWRcvd")) Then

                            CallSigns = "LOTW_QSL_RCVD"
                            NAME = reader.Item("LOTWRcvd")

                            Call AppendField(CallSigns, NAME)

                        End If

                    End If

                    If Not IsDBNull(reader.Item("LOTWSentDate")) Then

                        If Not String.IsNullOrEmpty(reader.Item("LOTWSentDate")) Then

                            NAME = "LOTW_QSLSDATE"
                            CallSigns = reader.Item("LOTWSentDate")
                            Call AppendDateField(NAME, CallSigns)

                        End If

                    End If

                    If Not IsDBNull(reader.Item("LOTWRcvdDate")) Then

                        If Not String.IsNullOrEmpty(reader.Item("LOTWRcvdDate")) Then

                            CallSigns = "LOTW_QSLRDATE"
                            NAME = reader.Item("LOTWRcvdDate")
                            Call AppendDateField(CallSigns, NAME)

                        End If

                    End If

                    If Not IsDBNull(reader.Item("eQSLSent")) Then

                        If Not String.IsNullOrEmpty(reader.Item("eQSLSent")) Then

                            NAME = "EQSL_QSL_SENT"
                            CallSigns = reader.Item("eQSLSent")
                            Call AppendField(NAME, CallSigns)

                        End If

                    End If

                    If Not IsDBNull(reader.Item("eQSLRcvd")) Then

                        If Not String.IsNullOrEmpty(reader.Item("eQSLRcvd")) Then

                            CallSigns = "EQSL_QSL_RCVD"
                            NAME = reader.Item("eQSLRcvd")

                            Call AppendField(CallSigns, NAME)

                        End If

                    End If

                    If Not IsDBNull(reader.Item("eQSLSentDate")) Then

                        If Not String.IsNullOrEmpty(reader.Item("eQSLSentDate")) Then

                            NAME = "EQSL_QSLSDATE"
                            CallSigns = reader.Item("eQSLSentDate")
                            Call AppendDateField(NAME, CallSigns)

                        End If

                    End If

                    If Not IsDBNull(reader.Item("eQSLRcvdDate")) Then

                        If Not String.IsNullOrEmpty(reader.Item("eQSLRcvdDate")) Then

                            CallSigns = "EQSL_QSLRDATE"
                            NAME = reader.Item("eQSLRcvdDate")
                            Call AppendDateField(CallSigns, NAME)

                        End If

                    End If

                    ' The QRZ upload status and date use the ADIF tags QRZCOM_QSO_UPLOAD_STATUS
                    ' and QRZCOM_QSO_UPLOAD_DATE. The received status and date go out as
                    ' APP_NEWLOGOSH_ fields instead.
                    If Not IsDBNull(reader.Item("QRZSent")) Then

                        If Not String.IsNullOrEmpty(reader.Item("QRZSent")) Then

                            NAME = "QRZCOM_QSO_UPLOAD_STATUS"
                            CallSigns = reader.Item("QRZSent")
                            Call AppendField(NAME, CallSigns)

                        End If

                    End If

                    If Not IsDBNull(reader.Item("QRZRcvd")) Then

                        If Not String.IsNullOrEmpty(reader.Item("QRZRcvd")) Then

                            ' Tags starting with APP_ are ADIF application-defined fields. An
                            ' importer reads these values back only by matching the exact names
                            ' used here.
                            CallSigns = "APP_NEWLOGOSH_QRZ_QSL_RCVD"
                            NAME = reader.Item("QRZRcvd")

                            Call AppendField(CallSigns, NAME)

                        End If

                    End If


                    If (Not IsDBNull(reader.Item("QRZSentDate"))) Then

                        If Not String.IsNullOrEmpty(reader.Item("QRZSentDate")) Then

                            NAME = "QRZCOM_QSO_UPLOAD_DATE"
                            CallSigns = reader.Item("QRZSentDate")
                            Call AppendDateField(NAME, CallSigns)

                        End If

                    End If

                    If Not IsDBNull(reader.Item("QRZRcvdDate")) Then

                        If Not String.IsNullOrEmpty(reader.Item("QRZRcvdDate")) Then

                            CallSigns = "APP_NEWLOGOSH_QRZ_QSLRDATE"
                            NAME = reader.Item("QRZRcvdDate")

                            Call AppendDateField(CallSigns, NAME)

                        End If

                    End If

                    If Not IsDBNull(reader.Item("STX_STRING")) Then

                        If Not String.IsNullOrEmpty(reader.Item("STX_STRING")) Then

                            NAME = "STX_STRING"
                            CallSigns = reader.Item("STX_STRING")
                            Call AppendField(NAME, CallSigns)

                        End If

                    End If

                    'CLUBLOG
                    If Not IsDBNull(reader.Item("ClublogSent")) Then

                        ' The Club Log status and dates are all written as APP_NEWLOGOSH_ fields
                        ' under the exact names given in each block, which an importer must match
                        ' letter for letter.
                        If Not String.IsNullOrEmpty(reader.Item("ClublogSent")) Then

                            CallSigns = "APP_NEWLOGOSH_CLUBLOG_SENT"
                            NAME = reader.Item("ClublogSent")

                            Call AppendField(CallSigns, NAME)

                        End If

                    End If

                    If Not IsDBNull(reader.Item("ClublogRcvd")) Then

                        If Not String.IsNullOrEmpty(reader.Item("ClublogRcvd")) Then

                            NAME = "APP_NEWLOGOSH_CLUBLOG_RCVD"
                            CallSigns = reader.Item("ClublogRcvd")

                            Call AppendField(NAME, CallSigns)

                        End If

                    End If


                    If (Not IsDBNull(reader.Item("ClublogSentDate"))) Then

                        If Not String.IsNullOrEmpty(reader.Item("ClublogSentDate")) Then

                            CallSigns = "APP_NEWLOGOSH_CLUBLOG_SENTDATE"
                            NAME = reader.Item("ClublogSentDate")

                            Call AppendDateField(CallSigns, NAME)

                        End If

                    End If

                    If Not IsDBNull(reader.Item("ClublogRcvdDate")) Then

                        If Not String.IsNullOrEmpty(reader.Item("ClublogRcvdDate")) Then

                            NAME = "APP_NEWLOGOSH_CLUBLOG_RCVDRDATE"
                            CallSigns = reader.Item("ClublogRcvdDate")

                            Call AppendDateField(NAME, CallSigns)

                        End If

                    End If

                    'HRDLOGSent
                    If Not IsDBNull(reader.Item("HRDLogSent")) Then

                        ' HRDLog has only a sent status and a sent date, both written as
                        ' APP_NEWLOGOSH_ fields, with no received counterpart.
                        If Not String.IsNullOrEmpty(reader.Item("HRDLogSent")) Then

                            CallSigns = "APP_NEWLOGOSH_HRDLOG_SENT"
                            NAME = reader.Item("HRDLogSent")

                            Call AppendField(CallSigns, NAME)

                        End If

                    End If

                    If Not IsDBNull(reader.Item("HRDLogSentDate")) Then

                        If Not String.IsNullOrEmpty(reader.Item("HRDLogSentDate")) Then

                            NAME = "APP_NEWLOGOSH_HRDLOG_SENTDATE"
                            CallSigns = reader.Item("HRDLogSentDate")

                            Call AppendDateField(NAME, CallSigns)

                        End If


                    End If
                    ' <EOR> closes the record and is followed by vbCr. WriteLine then appends the
                    ' writer's own line ending after it.
                    LogRecord = LogRecord & "<EOR>" & vbCr
                    ExpAdiWriter.WriteLine(LogRecord)
                    ' Clearing LogRecord is required. On the first row it still holds the header,
                    ' and on every row the finished record, so without the reset the next record
                    ' would be written after a repeat of all of that.
                    LogRecord = ""
                    ' Clearing MODE means an empty MODE column in the next row reaches the Select
                    ' as an empty string rather than as this row's mode.
                    MODE = ""
                    ' The counter becomes this row's number and is written to the bar. PerformStep
                    ' then advances Value by the bar's Step, and the next row sets Value back to
                    ' the counter, so the bar runs about one step ahead of the rows written.
                    j = j + 1
                    ToolStripProgressBar.Value = j
                    ToolStripProgressBar.PerformStep()
                    ' DoEvents lets the form repaint the bar and handle input during a long
                    ' export. Any event handled here runs while the reader and the writer are
                    ' still open.
                    System.Windows.Forms.Application.DoEvents()
                End While
                Finally
                ' Closing the writer flushes its buffer into the file and releases the file, both
                ' on a normal end and on an exception. Without it the tail of the export could be
                ' missing and the file could stay locked.
                ExpAdiWriter.Close()
                End Try
            End If
            End Using
        End Using
        ' Buttons value 4 is Yes/No. Yes returns 6, the same number as DialogResult.Yes, which
        ' makes the comparison below hold. This prompt runs only when a file was chosen.
        If LOGFILE <> "" Then
        response = MsgBox("EXPORT HAS COMPLETED SUCCESSFULLY." & vbCrLf & " YOU WANT TO SEE IT ON NOTEPAD.EXE ?", 4, "Export Complete!")

        If response = DialogResult.Yes Then

            ' Notepad is started with the exported path as its argument. The working directory is
            ' the program's startup folder. That does not change which file opens, since LOGFILE
            ' holds the full path returned by the dialog.
            Dim v1StartInfo As New ProcessStartInfo
            v1StartInfo.WorkingDirectory = System.Windows.Forms.Application.StartupPath & "\"
            v1StartInfo.FileName = "notepad.exe"
            v1StartInfo.Arguments = LOGFILE

            ' A launch failure is reported but does not undo the export, because the file is
            ' already closed and complete at this point.
            Try
                Process.Start(v1StartInfo)
            Catch ex As Exception
                MsgBox("Can't start notepad.exe - you need to fix your windows installation")
            End Try
        End If
        End If

        ' Reached after a finished export and after a cancelled dialog alike. The early Exit Sub
        ' path resets the bar itself.
        ToolStripProgressBar.Value = 0

    End Sub
End Class
