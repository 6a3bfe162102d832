' Edits one macro slot in the shared settings. Loading shows the label and text passed in and
' first backs up the user's macro file. Saving writes both back at ButtonTag and closes. A thread
' exception handler is added on construction and removed on disposal.
Imports System.IO
Imports DraveNix.GlobalStuff

Public Class MacroEditor
  ''' <summary>
  ''' Picks the MacroId and MacroText slot that saving overwrites.
  ''' </summary>
  Public ButtonTag As Integer
  Public ButtonText As String
  Public MacroText As String

  Private handler As New ThreadExceptionHandler()

  Private Sub MacroEditor_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
    Me.BackColor = Color.FromArgb(clsGlobal.MySettings.BackgroundColor)

    TextBoxMacroID.Text = ButtonText
    TextBoxMacroText.Text = MacroText

    'Save a backup of the macro file.
    Dim macroFile As String = clsGlobal.UserDir & clsGlobal.MySettings.UserConfigFileName & ".macro"
    Dim bakFile As String = macroFile & ".bak"
    ' File.Copy without overwrite throws if the target exists, so any old backup is deleted first.
    If File.Exists(bakFile) Then File.Delete(bakFile)
    IO.File.Copy(macroFile, bakFile)


  End Sub

  Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
    Dim msg As String

    msg = TextBoxMacroText.Text
    ' Only CRLF pairs are removed, so lone LF characters stay in the saved text.
    msg = msg.Replace(vbCrLf, "")

    clsGlobal.MySettings.MacroId(ButtonTag) = TextBoxMacroID.Text
    clsGlobal.MySettings.MacroText(ButtonTag) = msg
    clsGlobal.MySettings.Save()

    Me.Close()

  End Sub

  Private Sub Button3_Click(sender As System.Object, e As System.EventArgs) Handles Button3.Click
    Me.Close()
  End Sub

  Private Sub MacroEditor_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
    RemoveHandler Application.ThreadException, AddressOf handler.Application_ThreadException
  End Sub

  Private Sub ListBox1_DoubleClick(sender As Object, e As System.EventArgs) Handles ListBox1.DoubleClick, Button1.Click
    If ListBox1.SelectedIndex < 0 Then Exit Sub

    Dim str As String
    ' Only the text before the first tab of the selected item is inserted.
    str = ListBox1.Items(ListBox1.SelectedIndex).Split(vbTab)(0)

    Dim pos As Integer = TextBoxMacroText.SelectionStart
    TextBoxMacroText.Text = TextBoxMacroText.Text.Insert(pos, str)
    ' Moves the caret past the inserted text, so inserting "abc" at 3 leaves it at 6.
    TextBoxMacroText.SelectionStart = pos + str.Length
    TextBoxMacroText.Focus()

  End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
    TextBoxMacroText.Clear()
  End Sub

  Public Sub New()

    ' This call is required by the designer.
    InitializeComponent()
    ' Matched by the RemoveHandler in MacroEditor_Disposed.
    AddHandler Application.ThreadException, AddressOf handler.Application_ThreadException
    ' Add any initialization after the InitializeComponent() call.

  End Sub
End Class
