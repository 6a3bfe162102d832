Imports System.Text.RegularExpressions

Imports OmniRig

Partial Public Class NewLogSQLite
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' StyleChanged is also handled, so a restyle sends the current selection to the rig again.
    ''' Items not listed below leave the mode unchanged.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.StyleChanged, ComboBox1.SelectedIndexChanged
        ' Every rig handler does nothing until the OmniRig engine exists.
        If OmniRigEngine Is Nothing Then Exit Sub
        Select Case ComboBox1.SelectedItem
            Case "CW_L"
                Rig1.Mode = RigParamX.PM_CW_L
            Case "CW_U"
                Rig1.Mode = RigParamX.PM_CW_U
            Case "SSB_L"
                Rig1.Mode = RigParamX.PM_SSB_L
            Case "SSB_U"
                Rig1.Mode = RigParamX.PM_SSB_U
            Case "DIG_L"
                Rig1.Mode = RigParamX.PM_DIG_L
            Case "DIG_U"
                Rig1.Mode = RigParamX.PM_DIG_U
            Case "AM"
                Rig1.Mode = RigParamX.PM_AM
            Case "FM"
                Rig1.Mode = RigParamX.PM_FM
        End Select

    End Sub

    Private Sub ComboBox2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox2.SelectedIndexChanged
        If OmniRigEngine Is Nothing Then Exit Sub
        Select Case ComboBox2.SelectedItem
            Case "CW_L"
                Rig2.Mode = RigParamX.PM_CW_L
            Case "CW_U"
                Rig2.Mode = RigParamX.PM_CW_U
            Case "SSB_L"
                Rig2.Mode = RigParamX.PM_SSB_L
            Case "SSB_U"
                Rig2.Mode = RigParamX.PM_SSB_U
            Case "DIG_L"
                Rig2.Mode = RigParamX.PM_DIG_L
            Case "DIG_U"
                Rig2.Mode = RigParamX.PM_DIG_U
            Case "AM"
                Rig2.Mode = RigParamX.PM_AM
            Case "FM"
                Rig2.Mode = RigParamX.PM_FM
        End Select
    End Sub

    'Button event to turn the RTTY Mode on for Radio 2
    Private Sub BtnRTTY_Click_1(sender As Object, e As EventArgs) Handles BtnRTTY.Click
        If OmniRigEngine Is Nothing Then Exit Sub
        ' RTTY uses the digital mode on the sideband named by Radio2ModeBase. Any other base
        ' leaves the rig mode as it was, yet the text still shows RTTY.
        Select Case Radio2ModeBase
            Case "USB"
                Rig2.Mode = RigParamX.PM_DIG_U
            Case "LSB"
                Rig2.Mode = RigParamX.PM_DIG_L
            Case Else
        End Select
        TXTMODE.Text = "RTTY"
    End Sub

    'Button event to turn the USB Mode on for Radio 2
    Private Sub BtnUSB_Click(sender As Object, e As EventArgs) Handles BtnUSB.Click
        If OmniRigEngine Is Nothing Then Exit Sub
        Rig2.Mode = RigParamX.PM_SSB_U
        TXTMODE.Text = "SSB"
    End Sub

    'Button event to turn the LSB Mode on for Radio 2
    Private Sub BtnLSB_Click(sender As Object, e As EventArgs) Handles BtnLSB.Click
        If OmniRigEngine Is Nothing Then Exit Sub
        Rig2.Mode = RigParamX.PM_SSB_L
        TXTMODE.Text = "SSB"
    End Sub

    'Button event to turn the CW Mode on for Radio 2
    Private Sub BtnCW_Click(sender As Object, e As EventArgs) Handles BtnCW.Click
        If OmniRigEngine Is Nothing Then Exit Sub
        ' CW follows the same rule, choosing CW upper or lower from Radio2ModeBase.
        Select Case Radio2ModeBase
            Case "USB"
                Rig2.Mode = RigParamX.PM_CW_U
            Case "LSB"
                Rig2.Mode = RigParamX.PM_CW_L
            Case Else
        End Select
        TXTMODE.Text = "CW"
    End Sub

    'Button event to turn the AM Mode on for Radio 2
    Private Sub BtnAM_Click(sender As Object, e As EventArgs) Handles BtnAM.Click
        If OmniRigEngine Is Nothing Then Exit Sub
        Rig2.Mode = RigParamX.PM_AM
        TXTMODE.Text = "AM"
    End Sub

    'Button event to turn the FM Mode on for Radio 2
    Private Sub BtnFM_Click(sender As Object, e As EventArgs) Handles BtnFM.Click
        If OmniRigEngine Is Nothing Then Exit Sub
        Rig2.Mode = RigParamX.PM_FM
        TXTMODE.Text = "FM"
    End Sub

    'Button event to turn the USB Mode on for Radio 1
    Private Sub BtnUSB1_Click(sender As Object, e As EventArgs) Handles BtnUSB1.Click
        If OmniRigEngine Is Nothing Then Exit Sub
        Rig1.Mode = RigParamX.PM_SSB_U
        TXTMODE.Text = "SSB"
    End Sub

    'Button event to turn the LSB Mode on for Radio 1
    Private Sub BtnLSB1_Click(sender As Object, e As EventArgs) Handles BtnLSB1.Click
        If OmniRigEngine Is Nothing Then Exit Sub
        Rig1.Mode = RigParamX.PM_SSB_L
        TXTMODE.Text = "SSB"
    End Sub

    'Button event to turn the RTTY Mode on for Radio 1
    Private Sub BtnRTTY1_Click(sender As Object, e As EventArgs) Handles BtnRTTY1.Click
        If OmniRigEngine Is Nothing Then Exit Sub
        ' Radio 1 uses Radio1ModeBase the same way. TXTMODE is shared by both radios, so it shows
        ' whichever radio was set last.
        Select Case Radio1ModeBase
            Case "USB"
                Rig1.Mode = RigParamX.PM_DIG_U
            Case "LSB"
                Rig1.Mode = RigParamX.PM_DIG_L
            Case Else
        End Select
        TXTMODE.Text = "RTTY"
    End Sub

    'Button event to turn the CW Mode on for Radio 1
    Private Sub BtnCW1_Click(sender As Object, e As EventArgs) Handles BtnCW1.Click
        If OmniRigEngine Is Nothing Then Exit Sub
        Select Case Radio1ModeBase
            Case "USB"
                Rig1.Mode = RigParamX.PM_CW_U
            Case "LSB"
                Rig1.Mode = RigParamX.PM_CW_L
            Case Else
        End Select
        TXTMODE.Text = "CW"
    End Sub

    'Button event to turn the AM Mode on for Radio 1
    Private Sub BtnAM1_Click(sender As Object, e As EventArgs) Handles BtnAM1.Click
        If OmniRigEngine Is Nothing Then Exit Sub
        Rig1.Mode = RigParamX.PM_AM
        TXTMODE.Text = "AM"
    End Sub

    'Button event to turn the FM Mode on for Radio 1
    Private Sub BtnFM1_Click(sender As Object, e As EventArgs) Handles BtnFM1.Click
        If OmniRigEngine Is Nothing Then Exit Sub
        Rig1.Mode = RigParamX.PM_FM
        TXTMODE.Text = "FM"
    End Sub

    Private Sub SetupToolStripMenuItem_Click(sender As Object, e As EventArgs)

        If WSJTCode IsNot Nothing Then
            WSJTCode.Visible = True
        Else
            WSJTCode.Show()
            WSJTCode.Visible = True
        End If

    End Sub

    Private Sub OpenWSJTJTDX_Click(sender As Object, e As EventArgs) Handles OpenWSJTJTDX.Click
        WSJTCode.Show()
        'Worth having a wait here to get the WSJT Connected
        sSleep(500)
        WSJTCode.Visible = False

        Select Case DefaultFTProgram

            Case "WSJT"
                Dim WSJTPATH = GetSettings("WSJTXPath", "Not Set")
                ' Dir returns "" for a file that does not exist, so a stale path is handled the
                ' same as an unset one.
                If WSJTPATH = "Not Set" Or Dir(WSJTPATH) = "" Then
                    WindowState = FormWindowState.Normal
                    MsgBox("The path to WSJT is not configured.")
                    WSJTJTDXConnected = False
                    Exit Sub
                End If
                'Open WSJT-X in Working Directory
                startInfo.WorkingDirectory = Trim(File_ParsePath(WSJTPATH))
                startInfo.FileName = WSJTPATH
                ' WSJT-X is started through the shell, while JTDX at 222 is started directly as an
                ' executable.
                startInfo.UseShellExecute = True
                Dim exampleproc = Diagnostics.Process.Start(startInfo)
                FTProgram1 = "WSJT-X"
                WSJTJTDXConnected = True

            Case "JTDX"
                Dim WSJTPATH = GetSettings("JTDXPath", "Not Set")
                If WSJTPATH = "Not Set" Or Dir(WSJTPATH) = "" Then
                    WindowState = FormWindowState.Normal
                    MsgBox("The path to JTDX is not configured.")
                    WSJTJTDXConnected = False
                    Exit Sub
                End If
                'Open JTDX in Working Directory
                startInfo.WorkingDirectory = Trim(File_ParsePath(WSJTPATH))
                startInfo.FileName = WSJTPATH
                startInfo.UseShellExecute = False
                Dim exampleproc = Diagnostics.Process.Start(startInfo)
                FTProgram1 = "JTDX"
                WSJTJTDXConnected = True
        End Select

        'Check if the Frequency Window is open

        If WSJTBandDetails1 Is Nothing Then
            WSJTBandDetails1 = New WSJTList()
            WSJTBandDetails1.Initialize()
            WSJTBandDetails1.Show()
        End If
    End Sub

    'Used TO Log ADIF Strings Added to WSJT fields by other programmes.
    Public Delegate Sub ImportExternalADIFStringDelegate(ByVal aStr As String)
    Public Sub ImportExternalADIFStringInvoke(aStr As String)
        Try
            If InvokeRequired Then
                Dim d As New ImportExternalADIFStringDelegate(AddressOf ImportExternalADIFString)
                ' BeginInvoke queues the import on the UI thread and returns at once. Exceptions
                ' raised during the import are not seen by this Try.
                BeginInvoke(d, New Object() {aStr})
            Else
                ImportExternalADIFString(aStr)
            End If
        Catch ex As Exception
            Debug.Print(ex.Message)
            DebugLog("NewLogSqlite.ImportExternalADIFStringInvoke", ex.Message & vbCrLf & ex.StackTrace)
        End Try
    End Sub

    Public Sub ImportExternalADIFString(aStr As String)

        Try
            Debug.Print(aStr)
            LogWSJTJTDXContact(aStr)
        Catch ex As Exception
            Debug.Print(ex.Message)

        End Try
    End Sub

    'Get string with QSO in ADIF Format and import it.
    Public Sub LogWSJTJTDXContact(ADI As String)

        ProcessADIFString(ADI)
        ' The bar is hidden after every parse, including ones that ended early through Return or a
        ' caught exception.
        ToolStripProgressBar1.Visible = False
    End Sub

    Public Function ImportADIFRecords() As Boolean
        Return False
    End Function

    Public Sub ProcessADIFString(fullAdifString As String)
        ' parse the raw streamed in (full qso) string and put in variables
        Dim sFoo As String = ""
        Dim sDataType As String = ""
        Dim sData As String = ""
        Dim iPos As Integer = 0
        Dim result As String = ""

        Dim totalQsoInString As Integer = 0
        Dim qsoNumberProcessed As Integer = 1

        Try
            ' CRLF pairs are removed before lone LFs so that neither leaves part of a line break
            ' in the string.
            fullAdifString = Replace(fullAdifString, vbCrLf, "")
            fullAdifString = Replace(fullAdifString, vbLf, "")

            Dim indexOfFirstPowerLess As Integer = 0
            ' Only text after <EOH> is scanned. With no <EOH> the scan starts at index 0, so
            ' header-less strings from the digital-mode program are still parsed.
            If fullAdifString.IndexOf("<EOH>", 0, StringComparison.InvariantCultureIgnoreCase) > 0 Then
                ' The +5 skips the five characters of "<EOH>", leaving i on the first '<' after
                ' the header.
                indexOfFirstPowerLess = fullAdifString.IndexOf("<"c, fullAdifString.IndexOf("<EOH>", StringComparison.InvariantCultureIgnoreCase) + 5)
            End If

            Dim i As Integer = indexOfFirstPowerLess
            Dim j As Integer = i
            Dim iStartIndexDataElement As Integer
            Dim iEndIndexDataElement As Integer
            Dim iStartIndexDataValue As Integer
            Dim iEndIndexDataValue As Integer

            'show the progress bar only when there are at least enough qso inside the ADIF
            Dim regexAdiFinale = fullAdifString
            ' This counts the <EOR> markers, one for each record, whether or not it has a CALL tag.
            Dim myMatches = Regex.Matches(regexAdiFinale, "<EOR>", RegexOptions.IgnoreCase)
            totalQsoInString = myMatches.Count  'qui devo vedere quanti QSO ci sono veramente cosi se sono minori di 2 non faccio vedere la barra
            ToolStripProgressBar1.Visible = True
            ToolStripProgressBar1.Minimum = 0
            ' Maximum is count+2 and Value starts at 1, so with 3 records the maximum is 5 and
            ' Value rises to 2, 3 and 4 as each <EOR> is reached.
            ToolStripProgressBar1.Maximum = totalQsoInString + 2
            ToolStripProgressBar1.Value = 1

            While (True)
                'Find the next "<" -> next ADIF data element to process
                'this is unnecessary... except for sometimes cutting off EOH at the beginning/end of file
                i = fullAdifString.IndexOf("<", i, StringComparison.InvariantCultureIgnoreCase)

                If i = -1 Then      ' break if at end of QSO
                    Exit While
                End If

                'Check that there is a "<eor>" tag after this point.
                'this i location will be the start of the next QSO
                j = fullAdifString.IndexOf("<EOR>", i, StringComparison.InvariantCultureIgnoreCase)

                'Last QSO adif been processed
                If j = -1 Then      ' break if at end of qso
                    Exit While
                End If

                ' Updated j to be after the <EOR>
                j = j + 5

                'START PROCESSING OF DATA ELEMENTS/VALUES 
                'starts at a "<" = a new adif data element
                'note: this method of retrieving the data element/value works with all adif delimiter and not length prefix. 
                ' for Length PRefix, delimiter represent the length prefic
                iEndIndexDataElement = i


                While (True)
                    ' find first "<" -> start of next data element
                    iStartIndexDataElement = fullAdifString.IndexOf("<"c, iEndIndexDataElement)

                    ' find first ">" -> end of the current data element
                    iEndIndexDataElement = fullAdifString.IndexOf(">"c, iStartIndexDataElement)

                    ' Data element NAME
                    Dim strDataElement As String
                    strDataElement = fullAdifString.Substring(iStartIndexDataElement + 1, iEndIndexDataElement - iStartIndexDataElement - 1)
                    ' <EOH> met here is skipped and the inner loop moves on.
                    If strDataElement.Equals("eoh", StringComparison.InvariantCultureIgnoreCase) Then
                    ElseIf strDataElement.Equals("eor", StringComparison.InvariantCultureIgnoreCase) Then
                        qsoNumberProcessed += 1
                        ToolStripProgressBar1.Value = qsoNumberProcessed
                        ToolStripProgressBar1.PerformStep()
                        Exit While
                    Else
                        ' strDataElement is the data element NAME and length of value >>> user:6
                        Dim strDataSplit() As String
                        strDataSplit = strDataElement.Split(":")
                        sDataType = strDataSplit(0).ToUpperInvariant
                        ' A tag with no colon has no element 1, and the exception goes to the
                        ' outer Try, which stops the import at that record.
                        Dim iDataLength As String = strDataSplit(1)

                        'Start and End of the value/contents ( in this case eg: Gigi) --> Gigi is 6 letters
                        iStartIndexDataValue = iEndIndexDataElement + 1
                        ' The number after the colon is the value length, so for "<CALL:5>K1ABC"
                        ' the value starts right after '>' and ends five characters later, giving
                        ' "K1ABC". Only parts 0 and 1 of the split are read, so a type letter such
                        ' as in "<QSO_DATE:8:D>" is ignored.
                        iEndIndexDataValue = iStartIndexDataValue + Integer.Parse(iDataLength, System.Globalization.NumberFormatInfo.InvariantInfo)
                        Debug.Print(iStartIndexDataValue & "   " & iEndIndexDataValue)
                        'Data Content (value) sData extracted from the Full QSO String
                        sData = fullAdifString.Substring(iStartIndexDataValue, iEndIndexDataValue - iStartIndexDataValue)


                        Try
                            'add the ADIF data element and value to the log object
                            result = AddADIFtoLog(sDataType, sData)
                            If DebugEnabled Then DebugLog("Output", sDataType & "    " & sData)
                        Catch ex As Exception
                            MsgBox("Error in ADIF file. ADIF element " & sDataType & " , Value: " & sData & ". Nothing has been written to the database. Please correct the error And import again.", MsgBoxStyle.Critical, "Import Error!")
                            ' Returning here skips LogADIFQso for this record. Records saved by
                            ' earlier passes stay in the database.
                            Return
                        End Try

                        ' AddADIFtoLog reports failure with this marker string, and the import
                        ' stops at this record just as for an exception.
                        If result = "***ERROR***" Then
                            MsgBox("Import failed for unknow reason. Please try the Import again.", MsgBoxStyle.OkOnly, "Import Failed")
                            Return
                        End If
                        'Set what we are going to search for the next value.
                        iEndIndexDataElement = iEndIndexDataValue
                    End If
                End While

                i = j

                'everything has been added to the log object so save it into the database
                LogADIFQso()
                ' The bar is reset between records. The next <EOR> sets it to the running count
                ' again.
                ToolStripProgressBar1.Value = 0
            End While

            ' Bindings and the view are refreshed once, after all records are processed.
            UpdateLogDataBiding(Nothing)
            CountryInfo.Text = ""

            btnRefresh_Click(Me, New EventArgs)

        Catch ex As Exception
            ' Failures here are logged and shown to the user, and the caller still hides the
            ' bar.
            Debug.Print(ex.Message)
            DebugLog("Error ProcessADIFString", ex.Message & vbCrLf & ex.StackTrace)
            MsgBox("Import stopped: the ADIF data could not be read (" & ex.Message & "). Records before this point have been saved.", MsgBoxStyle.Critical, "Import Error!")
        End Try

    End Sub

End Class
