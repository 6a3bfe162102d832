''' <summary>
''' Edits the program's alert settings (a call-sign watch list, watch comments, highlight comments,
''' band selection, wave-file playback and highlight colour) and saves each change at once through
''' SaveSettings2. Each list handler rebuilds both the saved comma-joined string and the matching
''' DraveNix list from the list box, so the list box contents are what gets stored. Band check marks
''' are saved as positional 0/1 flags and then copied into one Boolean field per band by index. The
''' ItemCheck handler defers the band refresh so that it reads the check states after they have
''' changed.
''' </summary>
Public Class Form3


    ''' <summary>
    ''' Adds the typed entry in upper case and re-saves the whole list. Empty input does nothing,
    ''' and duplicates are not filtered out.
    ''' </summary>
    Private Sub AddtoCalllst_Click(sender As Object, e As EventArgs) Handles AddtoCalllst.Click
        Dim myIdx As Integer
        Dim mystring As String
        mystring = ""

        'add contet of 
        If CalllistTextBox.Text = "" Then Exit Sub
        lstCallWatch.Items.Add(UCase(CalllistTextBox.Text))
        CalllistTextBox.Text = ""

        'Save Call  WatchList Settings
        mystring = ""
        ' The shared list is cleared and refilled so it keeps the same items, in the same order,
        ' as the list box.
        DraveNix.arylstCallWatch.Clear()
        For myIdx = 0 To lstCallWatch.Items.Count - 1
            ' Every item is followed by a comma, so the saved string ends in one. For example,
            ' items AB1C and XY2Z are saved as "AB1C,XY2Z,".
            mystring = mystring & lstCallWatch.Items.Item(myIdx) & ","
            DraveNix.arylstCallWatch.Add(lstCallWatch.Items.Item(myIdx))
        Next
        SaveSettings2("WatchList", mystring, False)
    End Sub

    Private Sub btnSearchforwav_Click(sender As Object, e As EventArgs) Handles btnSearchforwav.Click

        Dim wavFileDialog = New OpenFileDialog
        wavFileDialog.InitialDirectory = My.Application.Info.DirectoryPath
        wavFileDialog.Filter = "wav files (*.wav)|*.wav"
        wavFileDialog.FilterIndex = 2
        wavFileDialog.RestoreDirectory = True

        ' The path is shown and saved only when the user confirms with OK. Cancelling leaves the
        ' earlier path in place.
        If wavFileDialog.ShowDialog() = DialogResult.OK Then
            txtWavfileLocation.Text = wavFileDialog.FileName
            SaveSettings2("WaveLocation", wavFileDialog.FileName, False)
        End If

    End Sub

    Private Sub CheckedListBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CheckedListBox1.SelectedIndexChanged
        Dim mystr As String
        Dim myidx As Integer

        ' Builds one flag per item in list order, with commas only between flags. For example,
        ' three items with the first and third checked give "1,0,1".
        mystr = ""
        'add positions for the checked or unchecked band values
        For myidx = 0 To CheckedListBox1.Items.Count - 1
            If CheckedListBox1.GetItemChecked(myidx) = True Then
                If Len(mystr) = 0 Then
                    mystr = "1"
                Else
                    mystr = mystr & ",1"
                End If
            Else
                If Len(mystr) = 0 Then
                    mystr = "0"
                Else
                    mystr = mystr & ",0"
                End If
            End If
        Next
        SaveSettings2("ListboxCheckedItems", mystr, False)
        Debug.Print(mystr)
        ' The saved string is split back into flags, so each flag's position is the band index.
        ' The comparison with 1 relies on Visual Basic converting the string "1" or "0" to a
        ' number.
        arrWork = Split(mystr, ",")

        'sets the band values from the stored positions
        For myidx = 0 To UBound(arrWork)
            'stored values of 1 for true
            If arrWork(myidx) = 1 Then
                CheckedListBox1.SetItemChecked(myidx, True)
                ' Index-to-field mapping: the item order in CheckedListBox1 must match these
                ' cases, from 0 for CM70 to 13 for M160. Any index above 13 matches no case and
                ' changes nothing.
                Select Case myidx
                    Case 0
                        CM70 = True
                    Case 1
                        M125 = True
                    Case 2
                        M2 = True
                    Case 3
                        M6 = True
                    Case 4
                        M10 = True
                    Case 5
                        M12 = True
                    Case 6
                        M15 = True
                    Case 7
                        M17 = True
                    Case 8
                        M20 = True
                    Case 9
                        M30 = True
                    Case 10
                        M40 = True
                    Case 11
                        M60 = True
                    Case 12
                        M80 = True
                    Case 13
                        M160 = True
                End Select
            Else
                ' An unchecked item clears its band field, so every band field listed here is
                ' rewritten on each pass.
                Select Case myidx
                    Case 0
                        CM70 = False
                    Case 1
                        M125 = False
                    Case 2
                        M2 = False
                    Case 3
                        M6 = False
                    Case 4
                        M10 = False
                    Case 5
                        M12 = False
                    Case 6
                        M15 = False
                    Case 7
                        M17 = False
                    Case 8
                        M20 = False
                    Case 9
                        M30 = False
                    Case 10
                        M40 = False
                    Case 11
                        M60 = False
                    Case 12
                        M80 = False
                    Case 13
                        M160 = False
                End Select
            End If
        Next
    End Sub

    Private Sub CheckedListBox1_ItemCheck(sender As Object, e As ItemCheckEventArgs) Handles CheckedListBox1.ItemCheck
        ' ItemCheck is raised before the new state is applied, so the band flags are read and
        ' saved once the change has been made.
        If IsHandleCreated Then
            ' BeginInvoke needs the form's window handle, so the refresh is skipped until the
            ' handle exists.
            BeginInvoke(New MethodInvoker(Sub() CheckedListBox1_SelectedIndexChanged(CheckedListBox1, EventArgs.Empty)))
        End If
    End Sub

    Private Sub chkPlayWavFile_CheckedChanged(sender As Object, e As EventArgs) Handles chkPlayWavFile.CheckedChanged
        ' Saves the playback flag and enables the path box and browse button only while playback
        ' is on. Both branches save, so the stored value always follows the check box.
        If chkPlayWavFile.Checked = True Then
            PlayWaveFiles = True
            SaveSettings2("PlayWaveFiles", PlayWaveFiles, False)
            txtWavfileLocation.Enabled = True
            btnSearchforwav.Enabled = True
        Else
            PlayWaveFiles = False
            SaveSettings2("PlayWaveFiles", PlayWaveFiles, False)
            txtWavfileLocation.Enabled = False
            btnSearchforwav.Enabled = False
        End If
    End Sub

    Private Sub cmdFilterSetupExit_Click(sender As Object, e As EventArgs) Handles cmdFilterSetupExit.Click
        ' Closing the form discards nothing, because every setting was already saved when it
        ' changed.
        Me.Close()

    End Sub

    ''' <summary>
    ''' Removes the selected call sign, then rebuilds and saves the list in the same way as the add
    ''' handler.
    ''' </summary>
    Private Sub DeletefromCalllist_Click(sender As Object, e As EventArgs) Handles DeletefromCalllist.Click
        Dim myIdx As Integer
        Dim mystring As String
        mystring = ""
        'add contet of 
        myIdx = lstCallWatch.SelectedIndex
        ' A SelectedIndex of -1 means nothing is selected, so neither the list nor the settings
        ' change.
        If myIdx > -1 Then
            lstCallWatch.Items.RemoveAt(myIdx)

            mystring = ""
            DraveNix.arylstCallWatch.Clear()
            For myIdx = 0 To lstCallWatch.Items.Count - 1
                mystring = mystring & lstCallWatch.Items.Item(myIdx) & ","
                DraveNix.arylstCallWatch.Add(lstCallWatch.Items.Item(myIdx))
            Next
            'Save Call WatchList Settings
            SaveSettings2("WatchList", mystring, False)
        End If
    End Sub

    Private Sub lblHighlightColor_Click(sender As Object, e As EventArgs) Handles lblHighlightColor.Click
        Dim ColorDialog1 = New ColorDialog

        ColorDialog1.AllowFullOpen = True
        ColorDialog1.ShowHelp = True
        ' The dialog opens on the current colour, so cancelling leaves the colour as it was.
        ColorDialog1.Color = lblHighlightColor.BackColor

        If ColorDialog1.ShowDialog() = DialogResult.OK Then
            lblHighlightColor.BackColor = ColorDialog1.Color
            HighlightColor = ColorDialog1.Color
            ' The colour is saved as decimal "R,G,B", for example "255,128,0". Str puts a leading
            ' space before positive numbers, and Trim removes it. The alpha channel is not saved.
            SaveSettings2("HighlightColor", Trim(Trim(Str(ColorDialog1.Color.R))) & "," & Trim(Str(ColorDialog1.Color.G)) & "," & Trim(Str(ColorDialog1.Color.B)), False)
        End If

    End Sub

    ''' <summary>
    ''' Works like the call-sign add handler, but for highlight comments stored under the
    ''' HighlightComments key and in DraveNix.arylstHighlightComments.
    ''' </summary>
    Private Sub lslHighlightcommentsAdd_Click(sender As Object, e As EventArgs) Handles lslHighlightcommentsAdd.Click
        Dim myIdx As Integer
        Dim mystring As String
        mystring = ""


        'add contet of 
        If txtHighlightComments.Text = "" Then Exit Sub
        lstHighlightComments.Items.Add(UCase(txtHighlightComments.Text))
        txtHighlightComments.Text = ""

        'Save Highlight Comments Settings
        mystring = ""
        DraveNix.arylstHighlightComments.Clear()
        For myIdx = 0 To lstHighlightComments.Items.Count - 1
            mystring = mystring & lstHighlightComments.Items.Item(myIdx) & ","
            DraveNix.arylstHighlightComments.Add(lstHighlightComments.Items.Item(myIdx))
        Next
        SaveSettings2("HighlightComments", mystring, False)
    End Sub

    ''' <summary>
    ''' Works like the call-sign add handler for watch comments. Entries are upper-cased, and the
    ''' list is saved under WatchComments with a trailing comma.
    ''' </summary>
    Private Sub lstCommentsAdd_Click(sender As Object, e As EventArgs) Handles lstCommentsAdd.Click
        Dim myIdx As Integer
        Dim mystring As String
        mystring = ""


        'add contet of 
        If lstCommentsTextBox.Text = "" Then Exit Sub
        lstComments.Items.Add(UCase(lstCommentsTextBox.Text))
        lstCommentsTextBox.Text = ""

        'Save Watch Comments Settings
        mystring = ""
        DraveNix.arylstComments.Clear()
        For myIdx = 0 To lstComments.Items.Count - 1
            mystring = mystring & lstComments.Items.Item(myIdx) & ","
            DraveNix.arylstComments.Add(lstComments.Items.Item(myIdx))
        Next
        SaveSettings2("WatchComments", mystring, False)
    End Sub

    ''' <summary>
    ''' Removes the selected watch comment only when one is selected, then rebuilds
    ''' DraveNix.arylstComments and the saved string.
    ''' </summary>
    Private Sub lstCommentsRemove_Click(sender As Object, e As EventArgs) Handles lstCommentsRemove.Click
        Dim myIdx As Integer
        Dim mystring As String
        mystring = ""
        'add contet of 
        myIdx = lstComments.SelectedIndex
        If myIdx > -1 Then
            lstComments.Items.RemoveAt(myIdx)

            mystring = ""
            DraveNix.arylstComments.Clear()
            For myIdx = 0 To lstComments.Items.Count - 1
                mystring = mystring & lstComments.Items.Item(myIdx) & ","
                DraveNix.arylstComments.Add(lstComments.Items.Item(myIdx))
            Next
            'Save Watch Comments Settings
            SaveSettings2("WatchComments", mystring, False)
        End If
    End Sub

    ''' <summary>
    ''' Removes the selected highlight comment and re-saves the rest. When nothing is selected, both
    ''' the list and the settings stay unchanged.
    ''' </summary>
    Private Sub lstHighlightCommentDelete_Click(sender As Object, e As EventArgs) Handles lstHighlightCommentDelete.Click
        Dim myIdx As Integer
        Dim mystring As String
        mystring = ""
        'add contet of 
        myIdx = lstHighlightComments.SelectedIndex
        If myIdx > -1 Then
            lstHighlightComments.Items.RemoveAt(myIdx)

            mystring = ""
            DraveNix.arylstHighlightComments.Clear()
            For myIdx = 0 To lstHighlightComments.Items.Count - 1
                mystring = mystring & lstHighlightComments.Items.Item(myIdx) & ","
                DraveNix.arylstHighlightComments.Add(lstHighlightComments.Items.Item(myIdx))
            Next
            'Save Highlight Comments Settings
            SaveSettings2("HighlightComments", mystring, False)
        End If
    End Sub
End Class
