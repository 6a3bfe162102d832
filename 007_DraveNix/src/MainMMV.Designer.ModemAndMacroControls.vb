Partial Class MainMMV
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared WithEvents so that handlers using Handles clauses on this field stay attached, and
    ''' assigning a new control to the field moves those handlers from the old instance to the new
    ''' one.
    ''' </summary>
    Friend WithEvents MMVARI As AxMMVARILib.AxMMVARI
    Friend WithEvents BtnTX As AxMMVARILib.AxXMMVBtn
    Friend WithEvents BtnTXOFF As AxMMVARILib.AxXMMVBtn
    Friend WithEvents CBMode As ComboBox
    ''' <summary>
    ''' The four BtnBPF buttons are separate fields rather than an array, so code that acts on all
    ''' of them must name each one.
    ''' </summary>
    Friend WithEvents BtnBPF0 As AxMMVARILib.AxXMMVBtn
    Friend WithEvents BtnBPF1 As AxMMVARILib.AxXMMVBtn
    Friend WithEvents BtnBPF2 As AxMMVARILib.AxXMMVBtn
    Friend WithEvents BtnBPF3 As AxMMVARILib.AxXMMVBtn
    Friend WithEvents CBRX As ComboBox
    Friend WithEvents CBTX As ComboBox
    Friend WithEvents CBSpeed As ComboBox
    Friend WithEvents BtnAFC As AxMMVARILib.AxXMMVBtn
    Friend WithEvents BtnNET As AxMMVARILib.AxXMMVBtn
    Friend WithEvents RXWindow As RichTextBox
    Friend WithEvents XMMVLvl As AxMMVARILib.AxXMMVLvl
    Friend WithEvents XMMVView As AxMMVARILib.AxXMMVView
    Friend WithEvents TXWindow As RichTextBox
    Friend WithEvents txtMode As TextBox
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents btnSetup As AxMMVARILib.AxXMMVBtn
    ''' <summary>
    ''' These two are standard WinForms buttons, so they raise the ordinary Button Click event.
    ''' </summary>
    Friend WithEvents BtnCliaer As Button
    Friend WithEvents BtnCliarRX As Button
    ''' <summary>
    ''' The macro buttons are declared out of numeric order, but field order has no effect on how
    ''' they behave or which handler runs.
    ''' </summary>
    Friend WithEvents BtnMacro12 As Button
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents BtnMacro1 As Button
    Friend WithEvents BtnMacro2 As Button
    Friend WithEvents BtnMacro11 As Button
    Friend WithEvents BtnMacro10 As Button
    Friend WithEvents BtnMacro9 As Button
    Friend WithEvents BtnMacro8 As Button
    Friend WithEvents BtnMacro7 As Button
    Friend WithEvents BtnMacro3 As Button
    Friend WithEvents BtnMacro4 As Button
    Friend WithEvents BtnMacro5 As Button
    Friend WithEvents BtnMacro6 As Button
    ''' <summary>
    ''' The menu items are Friend like every other field here, so any code in the same assembly can
    ''' reach and change them.
    ''' </summary>
    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents mnuFFT As ToolStripMenuItem
    Friend WithEvents mnuFFTType As ToolStripMenuItem
    Friend WithEvents mnuFFTType1 As ToolStripMenuItem
    Friend WithEvents mnuFFTType2 As ToolStripMenuItem
End Class
