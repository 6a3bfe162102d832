Imports System.Diagnostics.CodeAnalysis
Imports System.Runtime.InteropServices

Namespace TextBoxLines
<SuppressMessage("System.Windows.Forms", "CA1822:MarkMembersAsStatic")> _
Public Class TextBoxEx
  Inherits TextBox


  Private Const EM_GETLINECOUNT As Integer = &HBA  ' Win32 message to count lines.
  Private Const EM_LINEINDEX As Integer = &HBB     ' Win32 message to get offset to line.
  Private Const EM_LINELENGTH As Integer = &HC1     ' Win32 message to get length of a line.
  Private Const WM_CUT As Integer = &H300
  Private Const WM_COPY As Integer = &H301
  Private Const WM_PASTE As Integer = &H302

  Public Event OnClipboardCopy()

  Public Event OnClipboardCut()

  Public Event OnClipboardPaste()

  Public Sub New()

    Multiline = True
    ScrollBars = System.Windows.Forms.ScrollBars.Vertical

  End Sub

  ''' <summary>
  ''' Count total line count
  ''' </summary>
  Public ReadOnly Property LineCount() As Integer
    Get

      ' Reading Handle creates the window if it does not exist yet.
      Dim Msg As Message = Message.Create(Me.Handle, _
                                          EM_GETLINECOUNT, _
                                          IntPtr.Zero, _
                                          IntPtr.Zero)
      ' DefWndProc goes straight to the default edit-control procedure and bypasses the WndProc
      ' override below.
      Me.DefWndProc(Msg)
      Return Msg.Result.ToInt32()
    End Get

  End Property

  ''' <summary>
  ''' Retrieves the character index of the first character of a given line in a multiline edit control
  ''' </summary>
  ''' <param name="Index">Line number for which to get the first character index</param>
  ''' <returns>Characters index from the beginning of the text to the first character's line</returns>
  ''' <remarks>This function return then index for the line begin to zero</remarks>
  Public Function LineIndex(ByVal Index As Integer) As Integer

    Dim Msg As Message = Message.Create(Me.Handle, _
                                        EM_LINEINDEX, _
                                        CType(Index, IntPtr), _
                                        IntPtr.Zero)
    Me.DefWndProc(Msg)
    ' Win32 returns -1 when the line number is past the last line. An index of -1 means the line
    ' holding the caret.
    Return Msg.Result.ToInt32

  End Function

  ''' <summary>
  ''' Return length of the line Index  
  ''' </summary>
  ''' <param name="Index">Line number whose length is to be retrieved</param>
  ''' <returns>Length of the line. If the line contains no characters, this method return 0</returns>
  Public Function LineLength(ByVal Index As Integer) As Integer

    ' Win32 reads this value as a character index and returns the length of the line containing
    ' it. Pass LineIndex(n) to get line n's length.
    Dim Msg As Message = Message.Create(Me.Handle, _
                                        EM_LINELENGTH, _
                                        CType(Index, IntPtr), _
                                        IntPtr.Zero)
    Me.DefWndProc(Msg)
    Return Msg.Result.ToInt32

  End Function

  ' Mono's TextBox does its own cut, copy and paste on these keys and never sends WM_CUT, WM_COPY or
  ' WM_PASTE, so the keys raise the events here as well.
  Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean

    Select Case keyData
      Case Keys.Control Or Keys.C, Keys.Control Or Keys.Insert
        RaiseEvent OnClipboardCopy()
      Case Keys.Control Or Keys.X, Keys.Shift Or Keys.Delete
        RaiseEvent OnClipboardCut()
      Case Keys.Control Or Keys.V, Keys.Shift Or Keys.Insert
        RaiseEvent OnClipboardPaste()
      Case Else
        Return MyBase.ProcessCmdKey(msg, keyData)
    End Select
    Return True

  End Function

  Protected Overrides Sub WndProc(ByRef m As Message)

    Select Case m.Msg
      ' Clipboard messages raise an event and are not passed to the base, so the text box does no
      ' cut, copy or paste itself. The handler must do it.
      Case WM_COPY
        RaiseEvent OnClipboardCopy()
      Case WM_CUT
        RaiseEvent OnClipboardCut()
      Case WM_PASTE
        RaiseEvent OnClipboardPaste()
      Case Else
        MyBase.WndProc(m)
    End Select

  End Sub

End Class
End Namespace
