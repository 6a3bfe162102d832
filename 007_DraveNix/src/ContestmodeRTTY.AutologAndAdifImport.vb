' Saves contest contacts to the TBLcontest table and imports ADIF log files into it. Autolog fills
' the exchange, points and prefix from CClass and ct, then inserts one row through the shared sql,
' command and connection fields. The ADIF import runs in this order: the menu handler calls
' ImportADIFRecords, which reads the file. ProcessADIFString then walks the tags and passes each
' field to AddADIFtoLog, which stores it in a QsoData slot. At each record end, LogADIFQso checks
' for a duplicate, fills in any missing zone or prefix, inserts the row through
' AddLogCmdParameters and clears QsoData for the next record.
Option Strict Off
Option Explicit On
Imports System
Imports System.Data
Imports System.Data.OleDb
Imports System.Data.SQLite
Imports System.Timers
Imports System.Globalization
Imports System.Text.RegularExpressions
Imports System.IO
Imports AxMMVARILib
Imports MMLib
Imports CSAudioRecorder
Imports System.Drawing
Imports System.Windows.Forms

Partial Public Class ContestmodeRTTY
    Inherits System.Windows.Forms.Form

    'ADO objects

    'DB Search

    Private Sub ItalianManualToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ItalianManualToolStripMenuItem.Click
        Dim fileBytes() As Byte

        ' The embedded PDF is written to the current working directory only when no file of that
        ' name exists there, so an existing copy is reused and never overwritten.
        fileBytes = My.Resources.NEWLOGOSHESP
        If Not File.Exists("NewLogOSH-CONTEST-IT.pdf") Then
            Using fs As New FileStream("NewLogOSH-CONTEST-IT.pdf", FileMode.Create)
                fs.Write(fileBytes, 0, fileBytes.Length)
            End Using
        Else
        End If

        ' Process.Start receives only the file name, so the system opens it with whatever
        ' application handles PDF files.
        Process.Start("NewLogOSH-CONTEST-IT.pdf")

    End Sub

    Sub Autolog()

        Dim RecordsAffected As Integer

        ' An empty callsign box means there is no contact to log, so nothing is inserted.
        If txtOPCALL.Text = "" Then
            Exit Sub
        End If

        Try
            If connection.State = ConnectionState.Closed Then
                connection.Open()
            End If

            ' An exchange already held in RcvdExchange is kept; CClass is asked for one only when
            ' it is empty.
            If RcvdExchange = "" Then
                If CClass IsNot Nothing Then
                    RcvdExchange = CClass.RcvdExch(ct)
                End If
            End If

            If CClass IsNot Nothing Then
                WrkingSentExchange = CClass.SentExch(ct)
            End If

            CountryPrefix = ct.CountryPrefix

            If CClass IsNot Nothing Then
                Points = CClass.Points(ct)
            End If
            WPXPrefix = ct.WPXPrefix

            ' dbCommand stays "INSERT" only while the insert runs; the Finally block clears it
            ' whether the insert succeeds or throws.
            dbCommand = "INSERT"

            ' This statement names the ID column, unlike the import insert, so the row's ID comes
            ' from the parameters bound next.
            sql = ("INSERT INTO TBLcontest(ID, OPCALL,  RSTSENT, RSTRCVD, N_Sent, N_Rcved, CQZONE, MODE,  BAND, FreqID, TimeOFF, TimeON, State_Prov, QsoDate, SentExchange, RcvdExchange, ContestName, CountryPrefix, WPXPrefix, Points) VALUES (@ID, @OPCALL, @RSTSENT, @RSTRCVD, @N_Sent, @N_Rcved, @CQZONE, @MODE, @BAND, @FreqID, @TimeOFF, @TimeON, @State_Prov, @QsoDate, @SentExchange, @RcvdExchange, @ContestName, @CountryPrefix, @WPXPrefix, @Points)")
            AddCmdParameters()

            RecordsAffected = command.ExecuteNonQuery()

            ' ExecuteNonQuery returns the number of rows written; this code treats -1 as a failed
            ' save.
            If RecordsAffected = -1 Then
                MessageBox.Show("Data was not saved!", " Fail to save data.", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If

            ' The sent exchange is cleared so the next contact takes a fresh value from CClass.
            WrkingSentExchange = ""

            ' The display is refreshed before the score is recalculated, so the recalculation runs
            ' after the new row is saved.
            UpdateDataBiding(Nothing)


            If CClass IsNot Nothing Then
                CClass.CalculatePoints_Multipliers()
            End If


        Catch ex As Exception
            MessageBox.Show("Error: " & ex.Message.ToString(), "Save Data", MessageBoxButtons.OK, MessageBoxIcon.Error)

        Finally

            dbCommand = ""
        End Try

    End Sub
#Region "ADIF"

    Public Sub mnuImportADIFFile_Click(sender As Object, e As EventArgs) Handles mnuImportADIFFile.Click
        Dim RetVal As Boolean

        ' Both counters are reset before each import because LogADIFQso only adds to them.
        ImportedQsos = 0
        DuplicateQsos = 0
        RetVal = ImportADIFRecords()
        ' A cancelled file dialog returns False, so no message or refresh follows.
        ' ImportADIFRecords still returns True when ProcessADIFString stops early, and the counts
        ' then cover only the records written before the stop.
        If RetVal = False Then Exit Sub
        ProgressBar1.Increment(10)
        ' The bar's maximum is the record count plus 20, so the bar is forced full here before the
        ' summary appears.
        ProgressBar1.Value = ProgressBar1.Maximum
        If DuplicateQsos = 0 Then
            MsgBox(ImportedQsos & " Records were imported successfully!")
        Else
            MsgBox(ImportedQsos & " Records were imported successfully!" & vbCrLf & DuplicateQsos & " duplicate records were Not imported.")
        End If
        ProgressBar1.Value = 0
        ' The refresh handler is called directly so the grid shows the imported rows.
        btnRefresh_Click(Me, New EventArgs())
    End Sub

    Function ImportADIFRecords() As Boolean
        Dim strFilename As String = ""
        Dim strFileContents As String = Nothing

        ' When the dialog is cancelled, strFilename stays empty and the function returns False.
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            strFilename = OpenFileDialog1.FileName
        End If
        If strFilename = Nothing Or strFilename = "" Then
            ImportADIFRecords = False
        Else
            ' FileShare.ReadWrite lets the file be read even while another program has it open for
            ' writing.
            Using objFilestream As New FileStream(strFilename, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
                Using objReader As New StreamReader(objFilestream)
                    ' The whole file is read into one string; all later parsing works on character
                    ' offsets into that string.
                    strFileContents = objReader.ReadToEnd()
                End Using
            End Using


            ProcessADIFString(strFileContents)
            ImportADIFRecords = True
        End If
    End Function

    Sub ProcessADIFString(ByVal fullAdifString As String)
        Dim workString As String = ""
        Dim ADIFValue, ADIFElement As String
        Dim ADIFDataLength As Integer
        Dim Retval As String = ""
        Dim RecCount As Integer = 0
        Dim ProgressCount As Integer = 1
        Dim ADIFDataStartIndex As Integer
        Dim TagStart As Integer
        Dim CharPosition As Integer
        Dim EorIndex As Integer
        Dim StartIndex As Integer

        Try
            ' Only CR+LF pairs are removed. A lone LF stays in the string, which is harmless
            ' because the parser only looks for '<' and '>'.
            fullAdifString = Replace(fullAdifString, vbCrLf, "")

            StartIndex = 0
            ' When "<EOH>" appears after position 0, scanning starts at the first '<' after it, so
            ' header fields are never stored as contact data.
            If fullAdifString.IndexOf("<EOH>", 0, StringComparison.InvariantCultureIgnoreCase) > 0 Then
                StartIndex = fullAdifString.IndexOf("<"c, fullAdifString.IndexOf("<EOH>", StringComparison.InvariantCultureIgnoreCase) + 5)
            End If

            EorIndex = StartIndex

            Dim re As Regex
            Dim matches As MatchCollection

            ' The "<EOR>" markers are counted only to size the progress bar; the extra 20 leaves
            ' room so Value never exceeds Maximum.
            re = New Regex("<EOR>", RegexOptions.IgnoreCase)
            matches = re.Matches(fullAdifString)
            RecCount = matches.Count

            ProgressBar1.Minimum = 0
            ProgressBar1.Maximum = RecCount + 20

            ProgressBar1.Value = 1

            ' Each pass of this outer loop handles one record. The loop ends when no '<' or no
            ' later "<EOR>" remains, so trailing text without an end marker is ignored.
            While True
                StartIndex = fullAdifString.IndexOf("<", StartIndex, StringComparison.InvariantCultureIgnoreCase)

                If StartIndex = -1 Then
                    Exit While
                End If

                EorIndex = fullAdifString.IndexOf("<EOR>", StartIndex, StringComparison.InvariantCultureIgnoreCase)

                If EorIndex = -1 Then
                    Exit While
                End If

                ' Adding 5, the length of "<EOR>", moves EorIndex just past the marker, where the
                ' next record begins.
                EorIndex += 5

                CharPosition = StartIndex

                ' Each pass of this inner loop reads one tag. CharPosition always sits at or after
                ' the end of the previous tag or value.
                While True
                    TagStart = fullAdifString.IndexOf("<"c, CharPosition)
                    CharPosition = fullAdifString.IndexOf(">"c, TagStart)
                    ' workString is the text between '<' and '>', for example "CALL:5" or
                    ' "QSO_DATE:8:D".
                    workString = fullAdifString.Substring(TagStart + 1, CharPosition - TagStart - 1)

                    ' "Continue While" restarts the inner loop with CharPosition on this tag's
                    ' '>', so the next search finds the following tag.
                    If workString.Equals("eoh", StringComparison.InvariantCultureIgnoreCase) Then
                        Continue While
                    ElseIf workString.Equals("eor", StringComparison.InvariantCultureIgnoreCase) Then
                        ProgressCount += 1
                        ProgressBar1.Value = ProgressCount
                        ProgressBar1.PerformStep()
                        ' DoEvents lets the form repaint the progress bar between records during a
                        ' long import.
                        Application.DoEvents()
                        Exit While
                    End If

                    ' parts(0) is the field name and parts(1) is the data length; any type letter
                    ' in parts(2) is ignored. A tag with no length makes parts(1) fail, and the
                    ' outer Catch then ends the import.
                    Dim ADIFElementParts As String() = workString.Split(New Char() {":"c})


                    ADIFElement = ADIFElementParts(0).ToUpperInvariant()
                    ADIFDataLength = Integer.Parse(ADIFElementParts(1), NumberFormatInfo.InvariantInfo)


                    ADIFDataStartIndex = CharPosition + 1


                    ' The length argument reduces to ADIFDataLength. For "<CALL:5>K1ABC" starting
                    ' at 0: '>' is at 7, the data starts at 8, and the value is "K1ABC".
                    ADIFValue = fullAdifString.Substring(ADIFDataStartIndex, ADIFDataStartIndex + ADIFDataLength - ADIFDataStartIndex)

                    Try
                        Retval = AddADIFtoLog(ADIFElement, ADIFValue)
                    Catch ex As Exception
                        MsgBox("Error in ADIF file. ADIF element " & ADIFElement & " , Value: " & ADIFValue & ". Nothing has been written to the database. Please correct the error And import again.", MsgBoxStyle.Critical, "Import Error!")
                        Exit Sub
                    End Try
                    ' AddADIFtoLog returns "***Error***" when it catches its own exception; that
                    ' stops the whole import, but records already written stay in the database.
                    If Retval = "***Error***" Then
                        MsgBox("Import failed for unknow reason. Please try the Import again.", , "Import Failed")
                        Exit Sub
                    End If

                    ' Moving past the value keeps a '<' inside the data from being read as a tag.
                    ' In the example above, scanning resumes at 13.
                    CharPosition = ADIFDataStartIndex + ADIFDataLength

                End While
                StartIndex = EorIndex
                ' The record's fields are now in QsoData, and LogADIFQso writes them and clears
                ' the array.
                LogADIFQso()
            End While
            ' The display is refreshed once after all records, not once per record.
            UpdateDataBiding(Nothing)

        Catch ex As Exception
            Debug.Print(ex.Message)
            DebugLog("Error ProcessADIFString", ex.Message & vbCrLf & ex.StackTrace)
            MsgBox("Error in ADIF file. The import stopped before the end of the file: " & ex.Message, MsgBoxStyle.Critical, "Import Error!")


        End Try
    End Sub

    ''' <summary>
    ''' Maps one ADIF field onto row (slot, 1) of QsoData and returns the tag, or "***Error***" when
    ''' a slot assignment throws. Slot numbers follow the order of the insert parameters. MODE and
    ''' SUBMODE share slot 6, and STATE and VE_PROV share slot 11, so the later field in a record
    ''' wins. Slot 12 is never set, and slot 17 is filled later from the country lookup.
    ''' </summary>
    Function AddADIFtoLog(ByVal ADIFTag As String, ADIFData As String) As String
        Dim Divisor As Short
        Dim BandFragment As String

        Try
            Select Case UCase(ADIFTag)
                Case "CALL"
                    QsoData(0, 1) = ADIFData
                Case "RST_SENT"
                    QsoData(1, 1) = ADIFData
                Case "RST_RCVD"
                    QsoData(2, 1) = ADIFData
                Case "STX"
                    QsoData(3, 1) = ADIFData
                Case "SRX"
                    QsoData(4, 1) = ADIFData
                Case "CQZ"

                    QsoData(5, 1) = ADIFData.PadLeft(2, "0"c)

                Case "MODE"
                    QsoData(6, 1) = ADIFData

                Case "SUBMODE"
                    QsoData(6, 1) = ADIFData
                Case "BAND"
                    QsoData(7, 1) = ADIFData
                Case "FREQ"
                    ' InStr is 1-based and gives 0 when there is no dot. The next line keeps
                    ' everything after the dot, for example "07500" from "14.07500".
                    Divisor = InStr(ADIFData, ".")
                    BandFragment = Microsoft.VisualBasic.Right(ADIFData, Len(ADIFData) - Divisor)
                    ' Five decimal places are padded to six, so "14.07500" is stored as
                    ' "14.075000".
                    If Len(BandFragment) = 5 Then
                        ADIFData = ADIFData & "0"
                    End If

                    QsoData(8, 1) = ADIFData
                Case "TIME_OFF"
                    QsoData(9, 1) = ADIFData
                Case "TIME_ON"
                    QsoData(10, 1) = ADIFData
                Case "STATE"
                    QsoData(11, 1) = ADIFData
                Case "VE_PROV"
                    QsoData(11, 1) = ADIFData
                Case "QSO_DATE"
                    QsoData(13, 1) = ADIFData
                Case "STX_STRING"
                    QsoData(14, 1) = ADIFData
                Case "SRX_STRING"
                    QsoData(15, 1) = ADIFData
                Case "CONTEST_ID"
                    QsoData(16, 1) = ADIFData
                Case "PFX"
                    QsoData(18, 1) = ADIFData
                Case Else
                    ' Any tag containing "POINTS", in any case, fills the points slot, so
                    ' application-specific points fields are accepted.
                    If InStr(1, ADIFTag, "POINTS", CompareMethod.Text) > 0 Then
                        QsoData(19, 1) = ADIFData
                    End If
            End Select

            AddADIFtoLog = ADIFTag

        Catch ex As Exception
            Debug.Print(ex.Message)
            DebugLog("Error AddADIFtoLog", ex.StackTrace)
            AddADIFtoLog = "***Error***"
        End Try


    End Function

    Sub LogADIFQso()

        Dim RecordsAffected As Integer
        Dim i As Integer

        Try

            ' LSB and USB become SSB before the duplicate check, so the search compares against
            ' the mode stored in the table. Mixed-case values such as "Lsb" are not changed.
            If QsoData(6, 1) = "LSB" Or QsoData(6, 1) = "lsb" Or QsoData(6, 1) = "USB" Or QsoData(6, 1) = "usb" Then QsoData(6, 1) = "SSB"
            ' A contact counts as a duplicate when call, mode, date and start time all match an
            ' existing row. Duplicates are counted but not written.
            If IsImportDuplicate(QsoData(0, 1), QsoData(6, 1), QsoData(13, 1), QsoData(10, 1)) = True Then
                DuplicateQsos += 1
            Else

                ' FindCountry fills the shared Country object that the next lines read.
                FindCountry(UCase(QsoData(0, 1)))
                If QsoData(5, 1) = "" Then
                    QsoData(5, 1) = Country.CQZone
                End If
                ' The country prefix always comes from the lookup; CQ zone and WPX prefix come
                ' from the lookup only when the file had none.
                QsoData(17, 1) = Country.CountryPrefix
                If QsoData(18, 1) = "" Then
                    QsoData(18, 1) = WpxPrefixFromCall(QsoData(0, 1))
                End If

                If connection.State = ConnectionState.Closed Then
                    connection.Open()
                End If

                dbCommand = "INSERT"


                ' No ID column is listed, so the database assigns the ID for imported rows.
                sql = ("INSERT INTO TBLcontest(OPCALL, RSTSENT, RSTRCVD, N_Sent, N_Rcved, CQZONE, MODE, BAND, FreqID, TimeOFF, TimeON, State_Prov, QsoDate, SentExchange, RcvdExchange, ContestName, CountryPrefix, WPXPrefix, Points) VALUES (@OPCALL, @RSTSENT, @RSTRCVD, @N_Sent, @N_Rcved, @CQZONE, @MODE, @BAND, @FreqID, @TimeOFF, @TimeON, @State_Prov, @QsoDate, @SentExchange, @RcvdExchange, @ContestName, @CountryPrefix, @WPXPrefix, @Points)")

                AddLogCmdParameters()


                RecordsAffected = command.ExecuteNonQuery()

                If RecordsAffected = -1 Then
                    MessageBox.Show("Data was Not saved!", " Fail To save data.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Else

                    ImportedQsos += 1
                End If

            End If

            ' Both columns of every slot are cleared after an insert or a duplicate, so fields
            ' from one record never carry into the next one.
            i = 0
            For i = 0 To UBound(QsoData, 1)
                QsoData(i, 0) = ""
                QsoData(i, 1) = ""
            Next


        Catch ex As Exception
            MessageBox.Show("Error: " & ex.Message.ToString(), "Save Data", MessageBoxButtons.OK, MessageBoxIcon.Error)
            DebugLog("Error LogADIF", ex.StackTrace)
        Finally

            dbCommand = ""
        End Try
    End Sub

    Private Sub AddLogCmdParameters()

        Try
            ' The command object is shared, so parameters left from the previous insert are
            ' removed before binding.
            command.Parameters.Clear()
            command.CommandText = sql
            command.Parameters.AddWithValue("@OPCALL", QsoData(0, 1))
            command.Parameters.AddWithValue("@RSTSENT", QsoData(1, 1))
            command.Parameters.AddWithValue("@RSTRCVD", QsoData(2, 1))
            command.Parameters.AddWithValue("@N_Sent", QsoData(3, 1))
            command.Parameters.AddWithValue("@N_Rcved", QsoData(4, 1))

            command.Parameters.AddWithValue("@CQZONE", QsoData(5, 1))

            If QsoData(6, 1) = "LSB" Or QsoData(6, 1) = "lsb" Or QsoData(6, 1) = "USB" Or QsoData(6, 1) = "usb" Then QsoData(6, 1) = "SSB"
            command.Parameters.AddWithValue("@MODE", QsoData(6, 1))

            command.Parameters.AddWithValue("@BAND", QsoData(7, 1))

            command.Parameters.AddWithValue("@FreqID", QsoData(8, 1))

            If DebugEnabled Then DebugLog("ImportFreq adding to db", QsoData(8, 1))


            command.Parameters.AddWithValue("@TimeOFF", QsoData(9, 1))
            command.Parameters.AddWithValue("@TimeON", QsoData(10, 1))

            command.Parameters.AddWithValue("@State_Prov", QsoData(11, 1))

            command.Parameters.AddWithValue("@QsoDate", QsoData(13, 1))

            ' When the file has no sent-exchange string but has a sent serial, the serial is
            ' stored as the sent exchange.
            If (QsoData(14, 1) = "" And QsoData(3, 1) <> "") Then
                command.Parameters.AddWithValue("@SentExchange", QsoData(3, 1))
            Else
                command.Parameters.AddWithValue("@SentExchange", QsoData(14, 1))
            End If

            ' The received exchange uses the same fallback, taking the received serial from slot
            ' 4.
            If (QsoData(15, 1) = "" And QsoData(4, 1) <> "") Then
                command.Parameters.AddWithValue("@RcvdExchange", QsoData(4, 1))
            Else

                command.Parameters.AddWithValue("@RcvdExchange", QsoData(15, 1))
            End If

            command.Parameters.AddWithValue("@ContestName", QsoData(16, 1))
            command.Parameters.AddWithValue("@CountryPrefix", QsoData(17, 1))
            command.Parameters.AddWithValue("@WPXPrefix", QsoData(18, 1))
            command.Parameters.AddWithValue("@Points", QsoData(19, 1))

        Catch ex As Exception
            DebugLog("LoggerOSH - AddLogCmds Error ", ex.Message & " - " & ex.StackTrace)

        End Try
    End Sub

    ''' <summary>
    ''' Returns True as soon as any row matches all four values. Null arguments are sent as empty
    ''' strings. Any exception returns False, so a failed lookup lets the contact be imported.
    ''' </summary>
    Private Function IsImportDuplicate(Callsgn As String, ModeStr As String, QsoDate As String, TimeOn As String) As Boolean
        Dim myReader As SQLiteDataReader = Nothing
        Dim sqlStr As String = ""
        Try
            If connection.State = ConnectionState.Closed Then
                connection.Open()
            End If

            Using myCommand As SQLiteCommand = New SQLiteCommand(connection)
                IsImportDuplicate = False
                sqlStr = "Select * from TBLcontest where OPCALL = @OPCALL and MODE = @MODE and QsoDate = @QsoDate And TimeON = @TimeON"
                myCommand.CommandText = sqlStr
                myCommand.Parameters.AddWithValue("@OPCALL", If(Callsgn, ""))
                myCommand.Parameters.AddWithValue("@MODE", If(ModeStr, ""))
                myCommand.Parameters.AddWithValue("@QsoDate", If(QsoDate, ""))
                myCommand.Parameters.AddWithValue("@TimeON", If(TimeOn, ""))
                myReader = myCommand.ExecuteReader()
                'START READING RECORDS.
                Do While myReader.Read()

                    IsImportDuplicate = True
                    myReader.Close()
                    myCommand.Dispose()
                    myReader = Nothing
                    ' The early return leaves through the Using block, which disposes the command
                    ' again; disposing twice is harmless.
                    Return True

                Loop
                myReader.Close()

            End Using

            IsImportDuplicate = False
        Catch ex As Exception
            If myReader IsNot Nothing Then myReader.Close()
            myReader = Nothing
            IsImportDuplicate = False
        End Try
    End Function

#End Region

    Private Sub mnuOpenContestSetup_Click(sender As Object, e As EventArgs) Handles mnuOpenContestSetup.Click
        ' Show opens the setup form without blocking, so the contest window stays usable.
        ContestSetup2.Show()

    End Sub


End Class
