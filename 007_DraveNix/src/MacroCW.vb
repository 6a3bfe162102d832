Public Class MacroCW
    Public ButtonTag As Short
    Public ButtonText As String
    Public MacroText As String

    Private Sub MacroEditor_Load(sender As Object, e As EventArgs) Handles MyBase.Load


        TextBoxMacroID.Text = CWButtonText
        TextBoxMacroText.Text = CWMacroText
        ButtonTag = CWMacroIndex

    End Sub


    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click

        Dim CleanString As String
        'Save the edited item back to the settings


        CleanString = TextBoxMacroText.Text.Replace(Chr(13) & Chr(10), "")

        ' ButtonTag picks the keys, so tag 3 writes "CWBtnMacroString3" and "CWBtnMacroCaption3".
        Call SaveSettings("CWBtnMacroString" & ButtonTag, CleanString)
        Call SaveSettings("CWBtnMacroCaption" & ButtonTag, TextBoxMacroID.Text)

        Me.Close()


    End Sub

    ''' <summary>
    ''' Closes without saving anything.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Shared by double-click and Button1; only the text before the first tab is inserted, so
    ''' "&lt;MYCALL&gt;" &amp; tab &amp; "- Your Call Sign" gives "&lt;MYCALL&gt;".
    ''' </summary>
    Private Sub ListBox1_DoubleClick(sender As Object, e As EventArgs) Handles ListBox1.DoubleClick, Button1.Click
        ' Nothing to insert when no tag is selected
        If ListBox1.SelectedIndex < 0 Then Exit Sub

        ' Get the selected item from the list box
        Dim macro As String = ListBox1.Items(ListBox1.SelectedIndex).Split(vbTab)(0)

        ' Get the position where the macro needs to be inserted
        Dim insertPos As Integer = TextBoxMacroText.SelectionStart

        ' Insert the macro into the text at the position
        TextBoxMacroText.Text = TextBoxMacroText.Text.Insert(insertPos, macro)

        ' Move the cursor to the end of the inserted macro
        TextBoxMacroText.SelectionStart = insertPos + macro.Length

        ' Give the macro text box focus
        TextBoxMacroText.Focus()

    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        TextBoxMacroText.Clear
    End Sub
End Class
