' Menu handlers on the RTTY contest form. One flips the flag that disables frequency-table lookup,
' saves it, and copies its checkmark to the other forms that are already open. The other asks
' before saving the contest records into the main database.
Partial Public Class ContestmodeRTTY
    Inherits System.Windows.Forms.Form

    Private Sub mnuDisableFrequencyTableLookup_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDisableFrequencyTableLookup.Click
        ' The flag and the menu checkmark change together, so the checkmark always shows the
        ' stored value.
        If DisableFrequencyTableLookup = False Then
            DisableFrequencyTableLookup = True
            mnuDisableFrequencyTableLookup.Checked = True
        Else
            DisableFrequencyTableLookup = False
            mnuDisableFrequencyTableLookup.Checked = False
        End If
        SaveSettings("DisableFrequencyTableLookup", DisableFrequencyTableLookup)
        ' The form's backing field is tested, so only a form that already exists gets updated and
        ' none is created just to set its checkmark.
        If My.Forms.m_NewLogSQLite Is Nothing = False Then NewLogSQLite.mnuDisableFrequencyTableLookup.Checked = DisableFrequencyTableLookup
        If My.Forms.m_ConfigurationsOSH Is Nothing = False Then ConfigurationsOSH.mnuDisableFrequencyTableLookup.Checked = DisableFrequencyTableLookup
    End Sub

    Private Delegate Sub ImportExternalADIFStringDelegate(ByVal Astr As String)


    Private Sub ImportRecordToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImportRecordToolStripMenuItem.Click
        ' Only a Yes answer calls SaveContesttoMainDb. No does nothing.
        Dim result As MsgBoxResult = MsgBox("Would you like to save all of the records in the main Database?? " & vbCrLf, MsgBoxStyle.YesNo, "Save Qso's in Database")
        If result = MsgBoxResult.Yes Then
            SaveContesttoMainDb()
        End If
    End Sub

End Class
