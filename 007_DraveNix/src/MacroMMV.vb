''' <summary>
''' Edits one macro: Load fills both text boxes and ButtonTag from the MMVARI values, the list
''' inserts entries at the caret, and saving stores both texts under keys ending in ButtonTag.
''' </summary>
Public Class MacroMMV
    Public ButtonTag As Short
    Public ButtonText, MacroText As String

    Private Sub MacroEditor_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        TextBoxMacroID.Text = MMVARIButtonText
        TextBoxMacroText.Text = MMVARIMacroText
        ButtonTag = MMVARIMacroIndex
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Dim strReplaceString As String
        ' Line breaks are removed so the macro is saved as one line; for example "A", CRLF, "B" is
        ' saved as "AB".
        strReplaceString = Me.TextBoxMacroText.Text.Replace(vbCrLf, "")
        SaveSettings("MMVARIMacroText" & ButtonTag, strReplaceString)
        SaveSettings("MMVARIMacroButtonText" & ButtonTag, TextBoxMacroID.Text)
        Me.Close()
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Close()
    End Sub

    Private Sub ListBox1_DoubleClick(sender As Object, e As EventArgs) Handles ListBox1.DoubleClick, Button1.Click
        If ListBox1.SelectedIndex < 0 Then Exit Sub
        Dim SplitString As String
        ' Only the text before the first tab is inserted, so the item "X", tab, "note" inserts
        ' just "X".
        SplitString = ListBox1.Items(ListBox1.SelectedIndex).Split(vbTab)(0)
        Dim intSelectionStart = TextBoxMacroText.SelectionStart
        TextBoxMacroText.Text = TextBoxMacroText.Text.Insert(intSelectionStart, SplitString)
        ' Putting the caret after the inserted text makes each new pick follow the one before.
        TextBoxMacroText.SelectionStart = intSelectionStart + SplitString.Length
        TextBoxMacroText.Focus()
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        TextBoxMacroText.Clear()
    End Sub

End Class
