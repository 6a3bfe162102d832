Imports System.Data.SQLite
Imports System.Globalization
Imports System.IO
Imports System.Text.RegularExpressions

Partial Public Class LoggerOSH
    Inherits System.Windows.Forms.Form


#Region "Variables"

#End Region


Sub mnuImportADIFFile_Click(sender As Object, e As EventArgs) Handles mnuImportADIFFile.Click
        ' The counters are reset so that the summary reflects only this import.
        ImportedQsos = 0
        DuplicateQsos = 0

        Dim RetBool As Boolean = ImportADIFRecords()
        ' False means the file dialog was cancelled.
        If RetBool = False Then
            Return
        End If

        Me.ToolStripProgressBar.Increment(10) ' Update the progress bar
        ' Fills the bar to show the import is finished; it is reset to 0 after the message.
        Me.ToolStripProgressBar.Value = ToolStripProgressBar.Maximum
        If DuplicateQsos = 0 Then
            MsgBox($"{ImportedQsos} Records were imported successfully!")
        Else
            MsgBox($"{ImportedQsos} Records were imported successfully!" & vbNewLine &
                   $"{DuplicateQsos} duplicate records were Not imported.")
        End If
        Me.ToolStripProgressBar.Value = 0

        btnRefresh_Click(Me, New System.EventArgs)

    End Sub
    Private Sub mnuDeleteAllRecords_Click(sender As Object, e As EventArgs) Handles mnuDeleteAllRecords.Click
        Try


            Dim Result As MsgBoxResult
            Result = MsgBox("Do you want to delete everything", MsgBoxStyle.YesNoCancel, "Delete??")

            If Result = MsgBoxResult.Yes Then

                If connection.State = ConnectionState.Closed Then connection.Open()

                ' Removes every row in TBLNewLog. Both No and Cancel skip this step.
                command.CommandText = "delete FROM TBLNewLog "
                Dim RowCount As Integer
                RowCount = command.ExecuteNonQuery
            End If
            ' Rebinds the grid whether or not anything was deleted.
            UpdateDataBiding()

        Catch ex As Exception
            MessageBox.Show("Data Binding Error: " & ex.Message.ToString)
        End Try
    End Sub


    Public Function ImportADIFRecords() As Boolean
        Dim FileName As String = ""
        Dim fullAdifString As String = Nothing

        ' === STEP 1: Get file name from user selection ===
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            FileName = OpenFileDialog1.FileName
        End If

        ' === STEP 2: If the user cancelled, exit early ===
        If FileName = Nothing Or FileName = "" Then
            Return False   'return false to indicate no import was done
        End If

        ' === STEP 3: Ask user if these new QSOs should be marked for resending to QSL services (LoTW, eQSL, etc.) ===
        Dim ynResult As DialogResult
        ynResult = MsgBox("Would you Like to mark these qso's for sending to LOTW?", MsgBoxStyle.YesNo, "Mark for LOTW?")
        If ynResult = DialogResult.Yes Then
            ' The flags are only ever set to True here. Answering No keeps whatever value was left
            ' from an earlier import.
            MarkLOTWSend = True
        Else
        End If

        ynResult = MsgBox("Would you like to mark these qso's for sending to eQSL?", MsgBoxStyle.YesNo, "Mark for eQSL?")
        If ynResult = DialogResult.Yes Then
            MarkeQslSend = True
        Else

        End If

        ynResult = MsgBox("Would you like to mark these qso's for sending to QRZ Logbook?", MsgBoxStyle.YesNo, "Mark for Card?")
        If ynResult = DialogResult.Yes Then
            markQRZSend = True
        Else

        End If

        ynResult = MsgBox("Would you Like to mark these qso's for sending to Clublog?", MsgBoxStyle.YesNo, "Mark for Clublog?")
        If ynResult = DialogResult.Yes Then
            MarkClublogSend = True
        Else

        End If

        ynResult = MsgBox("Would you Like to mark these qso's for sending to HRDLog?", MsgBoxStyle.YesNo, "Mark for HRDLog?")
        If ynResult = DialogResult.Yes Then
            MarkHRDLogSend = True
        Else

        End If

        ' === STEP 4: Read the entire ADIF file into a string for parsing ===

        Using fileStream As New FileStream(FileName, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
            ' The whole file is held as one string, and the parser works on character indexes into
            ' it.
            Using reader As New StreamReader(fileStream)
                fullAdifString = reader.ReadToEnd()
            End Using
        End Using


        ' === STEP 5: Process the ADIF string to extract and save each QSO record ===

        ProcessADIFString(fullAdifString)

        ' True means a file was chosen and read.
        Return True

    End Function
    ''' <summary>
    ''' Parse ADIF string and log each QSO record
    ''' </summary>
    Public Sub ProcessADIFString(ByVal fullAdifString As String)
        ' === Declare all working variables and constants ===

        Dim eohNdx As String = ""
        Dim endNdx As String = ""         ' No longer used
        Dim tName As String = ""

        Dim QSO_Date_UTC As Integer = 0         ' Not currently used; legacy variable

        Dim fldVal() As String
        Dim recordCount As Integer = 0           ' Total number of QSO records found in the ADIF file
        Dim AdifRTN As String = ""            ' Holds result of AddADIFtoLog(); may be used for status or error inspection

        Dim currentRow As Integer = 1            ' Used to track progress

        Try
            ' === STEP 1: Clean up the ADIF string by removing line breaks and carriage returns ===
            fullAdifString = Replace(fullAdifString, vbCrLf, "")  ' Removes carriage return and line feed
            fullAdifString = Replace(fullAdifString, vbLf, "")   ' Removes just line feed (for Linux/Unix formatting)


            ' === STEP 2: Locate start of actual QSO records (typically right after <EOH> tag) ===
            Dim searchNdx As Integer = 0

            ' When no <EOH> is found, searchNdx stays 0, so a file without a header is parsed from
            ' its first character.
            If fullAdifString.IndexOf("<EOH>", 0, StringComparison.InvariantCultureIgnoreCase) > 0 Then
                ' The +5 skips the five characters of "<EOH>" so the search begins after the
                ' header tag.
                searchNdx = fullAdifString.IndexOf("<"c, (fullAdifString.IndexOf("<EOH>", StringComparison.InvariantCultureIgnoreCase)) + 5)
            End If

            Dim lastSearchNdx As Integer
            lastSearchNdx = searchNdx
            Dim endNdxStart As Integer
            Dim secondColon As Integer

            ' === STEP 2.5: Count total <EOR> tags to set up progress bar ===
            Dim inputString As String = fullAdifString
            ' Each <EOR> is one record, whether or not it has a CALL field. The count sizes the
            ' progress bar and has no effect on which records are parsed.
            Dim pattern As String = "<EOR>"
            Dim matches As MatchCollection = Regex.Matches(inputString, pattern, RegexOptions.IgnoreCase)

            recordCount = matches.Count  ' Save the number of QSOs

            ' Set UI progress bar range based on number of records
            ToolStripProgressBar.Minimum = 0
            ' Leaves 20 steps of headroom above the record count. For example, 100 records give
            ' Maximum = 120.
            ToolStripProgressBar.Maximum = recordCount + 20
            ToolStripProgressBar.Value = 1


            ' === STEP 3: Begin main loop through ADIF string to pull out individual QSO records ===
            While True

                ' Find the next field start tag (e.g., <CALL, <BAND, etc.)
                searchNdx = fullAdifString.IndexOf("<", searchNdx, StringComparison.InvariantCultureIgnoreCase)

                ' Exit loop when no more fields found
                If searchNdx = -1 Then Exit While


                ' Attempt to find end of this QSO record so it can't pull from the next one
                endNdxStart = fullAdifString.IndexOf("<EOR>", searchNdx, StringComparison.InvariantCultureIgnoreCase)
                ' A final record with no closing <EOR> ends the loop, so its fields are never
                ' parsed or logged.
                If endNdxStart = -1 Then Exit While
                endNdxStart = endNdxStart + 5

                ' === STEP 4: Extract the field name and length (e.g., <CALL:6>) ===

                secondColon = searchNdx

                While True
                    ' The search resumes after the previous value, so a "<" inside a value is
                    ' never read as a tag.
                    searchNdx = fullAdifString.IndexOf("<"c, secondColon)
                    secondColon = fullAdifString.IndexOf(">"c, searchNdx)

                    ' Parse and slice out the field definition: <CALL:6>, <BAND:4>, etc
                    Dim adifFieldData As String = fullAdifString.Substring(searchNdx + 1, secondColon - searchNdx - 1)

                    ' End of record check: if field is <eoh>, skip it (shouldn't happen at this level)
                    If adifFieldData.Equals("eoh", StringComparison.InvariantCultureIgnoreCase) Then
                        ' secondColon already points at the ">", so the loop moves on to the next
                        ' tag.
                        Continue While
                    End If

                    ' If <eor> is the field, increment progress and finish processing this record
                    If adifFieldData.Equals("eor", StringComparison.InvariantCultureIgnoreCase) Then
                        currentRow += 1
                        ToolStripProgressBar.Value = currentRow
                        Me.ToolStripProgressBar.PerformStep()  ' Update the progress bar
                        ' Lets the form repaint and handle other events during a long import.
                        System.Windows.Forms.Application.DoEvents()
                        Exit While
                    End If

                    ' Parse out the field name and its declared length
                    Dim parts As String() = adifFieldData.Split(":"c)


                    Dim adifFieldName As String = parts(0).ToUpperInvariant()
                    ' Needs a colon in the tag. In "<QSO_DATE:8:D>" the type part is ignored. A
                    ' tag without a colon throws, and the outer handler ends the whole import.
                    Dim ValueLength As String = parts(1)


                    ' Determine starting and ending index for the actual data value in the string
                    Dim fieldValueStartIndex As Integer = secondColon + 1
                    ' The declared length counts characters after the ">". Example: for
                    ' "<CALL:4>W1AW" with ">" at 7, the value starts at 8, ends at 12 and reads
                    ' "W1AW".
                    Dim fieldValueEndIndex As Integer = fieldValueStartIndex + Integer.Parse(ValueLength, CultureInfo.InvariantCulture)

                    Dim fieldValue As String = fullAdifString.Substring(fieldValueStartIndex, fieldValueEndIndex - fieldValueStartIndex)


                    ' === STEP 5: Attempt to store field in QSO object ===
                    Try
                        AdifRTN = AddADIFtoLog(adifFieldName, fieldValue)

                    Catch ex As Exception
                        MsgBox("Error in ADIF file. ADIF element " & adifFieldName & " , Value: " & fieldValue & ". Nothing has been written to the database. Please correct the error And import again.", MsgBoxStyle.Critical, "Import Error!")
                        ' Leaves the whole import at the first field that throws, so no later
                        ' field or record is processed.
                        Exit Sub
                    End Try

                    ' If something failed in AddADIFtoLog, alert user and exit
                    If AdifRTN = "***ERROR***" Then
                        MsgBox("Import failed for unknow reason. Please try the Import again.", MsgBoxStyle.OkOnly, "Import Failed")
                        Exit Sub

                    End If

                    ' The next tag search starts right after this value.
                    secondColon = fieldValueEndIndex
                End While

                ' Move to the next record by resetting searchNdx to end of this one

                searchNdx = endNdxStart

                ' Log completed record to database
                LogADIFQso()
            End While

            ' Final step: refresh grid view after all records processed
            UpdateDataBiding()


        Catch ex As Exception
            Debug.Print(ex.Message)
            DebugLog("Error ProcessADIFString", ex.Message & vbNewLine & ex.StackTrace)
            MsgBox("Error in ADIF file. The import stopped before the end of the file: " & ex.Message, MsgBoxStyle.Critical, "Import Error!")
        End Try
    End Sub

    ''' <summary>
    ''' Stores the record that AddADIFtoLog gathered in QsoData as one TBLNewLog row, unless
    ''' IsDuplicate finds the same call, mode, date and time on; then empties QsoData for the next
    ''' record. Row i of QsoData goes to column ADIFColumns(i); the Mark*Send answers set the
    ''' Send flags. DXCC and CONT left empty by the file come from the call's country.
    ''' </summary>
    Public Sub LogADIFQso()
        Dim ADIFColumns() As String = {"OPCALL", "OPNAME", "CQZONE", "ITUZONE", "RSTSENT", "RSTRCVD", "MODE", "SUBMODE", "FreqID", "BAND",
            "GridSquare", "Note", "MyGridSquare", "MyCalsign", "TimeON", "QSOdataOFF", "TimeOFF", "STATE", "IOTA", "QTH",
            "STX", "SRX", "MY_NAME", "MY_CQ_ZONE", "MY_IOTA", "MY_STATE", "MY_COUNTY", "MY_ITU_ZONE", "SRX_STRING", "QSO_DATE",
            "ADDRESS", "DXCC", "ARRL_SECT", "TEN_TEN", "AGE", "TX_PWR", "CNTY", "COMMENT", "CONT", "CONTEST_ID",
            "NOTES", "OPERATOR", "PFX", "PROPMODE", "QSLMSG", "QSLCRcvdDate", "QSLCSentDate", "QSLCRcvd", "QSLCSent", "QSL_VIA",
            "RX_PWR", "SAT_MODE", "SAT_NAME", "VE_PROV", "ClubLog_Data", "LOTWSent", "LOTWRcvd", "LOTWSentDate", "LOTWRcvdDate", "eQSLSent",
            "eQSLRcvd", "eQSLSentDate", "eQSLRcvdDate", "QRZSent", "QRZSentDate", "QRZRcvdDate", "QRZRcvd", "STX_STRING", "ClublogSent", "ClublogRcvd",
            "ClublogSentDate", "ClublogRcvdDate", "HRDLogSent", "HRDLogSentDate"}
        Dim i As Integer
        Try
            If IsDuplicate(QsoData(0, 1), QsoData(6, 1), QsoData(29, 1), QsoData(14, 1)) Then
                DuplicateQsos += 1
            Else
                If QsoData(13, 1) = "" Then QsoData(13, 1) = If(QsoData(41, 1) <> "", QsoData(41, 1), Module1.MyCall)
                If QsoData(31, 1) = "" Or QsoData(38, 1) = "" Then
                    DbModule.FindCountry(UCase(QsoData(0, 1)))
                    If QsoData(31, 1) = "" Then QsoData(31, 1) = Country.DXCCID
                    If QsoData(38, 1) = "" Then QsoData(38, 1) = Country.Continent
                End If
                If connection.State = ConnectionState.Closed Then connection.Open()
                sql = "INSERT INTO TBLNewLog(" & String.Join(", ", ADIFColumns) & ", QSLCSend, LOTWSend, eQSLSend, QRZSend, ClublogSend, HRDLogSend) " &
                      "VALUES (@" & String.Join(", @", ADIFColumns) & ", @QSLCSend, @LOTWSend, @eQSLSend, @QRZSend, @ClublogSend, @HRDLogSend)"
                command.Parameters.Clear()
                command.CommandText = sql
                For i = 0 To ADIFColumns.Length - 1
                    command.Parameters.AddWithValue("@" & ADIFColumns(i), If(QsoData(i, 1), ""))
                Next
                command.Parameters.AddWithValue("@QSLCSend", If(markeQSLCSend, "Y", "N"))
                command.Parameters.AddWithValue("@LOTWSend", If(MarkLOTWSend, "Y", "N"))
                command.Parameters.AddWithValue("@eQSLSend", If(MarkeQslSend, "Y", "N"))
                command.Parameters.AddWithValue("@QRZSend", If(markQRZSend, "Y", "N"))
                command.Parameters.AddWithValue("@ClublogSend", If(MarkClublogSend, "Y", "N"))
                command.Parameters.AddWithValue("@HRDLogSend", If(MarkHRDLogSend, "Y", "N"))
                If command.ExecuteNonQuery() > 0 Then ImportedQsos += 1
            End If
        Catch ex As Exception
            DebugLog("Error LoggerOSH LogADIFQso", ex.Message & " - " & ex.StackTrace)
        Finally
            For i = 0 To UBound(QsoData, 1)
                QsoData(i, 0) = ""
                QsoData(i, 1) = ""
            Next
        End Try
    End Sub
End Class
