Partial Class MMVARITEST
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' WithEvents lets methods in this class attach to these controls' events through Handles
    ''' clauses. Assigning a different control to one of these fields moves those handlers off the
    ''' old instance and onto the new one.
    ''' </summary>
    Friend WithEvents Label5 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents edrstsnt As TextBox
    Friend WithEvents edrstrcvd As TextBox
    ''' <summary>
    ''' TxBuf is a TextBoxLines.TextBoxEx, not a standard TextBox, so code using it relies on that
    ''' type's members.
    ''' </summary>
    Friend WithEvents TxBuf As TextBoxLines.TextBoxEx
    Friend WithEvents Panel2 As Panel
    ''' <summary>
    ''' smeter9 and PictureBox1 use fully qualified names but resolve to the same Panel and
    ''' PictureBox types as the unqualified fields.
    ''' </summary>
    Friend WithEvents smeter9 As System.Windows.Forms.Panel

    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents RadioButton3 As RadioButton
    Friend WithEvents RadioButton2 As RadioButton
    Friend WithEvents RadioButton1 As RadioButton
    ''' <summary>
    ''' The ten macro buttons are separate fields rather than an array, so any loop over them must
    ''' name each field or find each one by name.
    ''' </summary>
    Friend WithEvents btnMacro0 As Button
    Friend WithEvents btnMacro1 As Button
    Friend WithEvents btnMacro2 As Button
    Friend WithEvents btnMacro3 As Button
    Friend WithEvents btnMacro4 As Button
    Friend WithEvents btnMacro5 As Button
    Friend WithEvents btnMacro6 As Button
    Friend WithEvents btnMacro7 As Button
    Friend WithEvents btnMacro8 As Button
    Friend WithEvents btnMacro9 As Button
    Friend WithEvents lblMode As Label
    Friend WithEvents lblfreq As Label
    Friend WithEvents cbCatEnable As CheckBox
    Friend WithEvents btnQSO As Button
    ''' <summary>
    ''' Which item sits under which menu is set by the DropDownItems collection each item is added
    ''' to, not by the order of these declarations.
    ''' </summary>
    Friend WithEvents MenuStrip2 As MenuStrip
    Friend WithEvents ToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents ClearLogFileToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem6 As ToolStripMenuItem
    Friend WithEvents QuickSetupToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ChangeBackgroudnColorToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents mnuOptionsHideWaterFall As ToolStripMenuItem
    Friend WithEvents ShowLevelMetersToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem14 As ToolStripMenuItem
    Friend WithEvents LurkerModeToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents TXIdleTonesTuneToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SendCWIDToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents mnuLockTX As ToolStripMenuItem
    Friend WithEvents ClearAllBuffersToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem28 As ToolStripMenuItem
    ''' <summary>
    ''' A ToolStripMenuItem does not uncheck its siblings when it is checked, so keeping only one
    ''' mode item checked needs code that clears the others.
    ''' </summary>
    Friend WithEvents ModeToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PSK31ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents QPSK31USBToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents QPSK31LSBToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PSK63ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents QPSK63USBToolStripMenuItem As ToolStripMenuItem
End Class
