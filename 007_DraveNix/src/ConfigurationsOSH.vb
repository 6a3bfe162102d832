<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ConfigurationsOSH
    Inherits System.Windows.Forms.Form

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Every control is declared WithEvents so that Handles clauses can bind to it. Dropping
    ''' WithEvents from a field breaks every Handles clause that names it.
    ''' </summary>
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents BtnBrowsercwType As Button
    Friend WithEvents txtCWGetPath As TextBox
    Friend WithEvents btnBrowse As Button
    Friend WithEvents TxtCWTypePath As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents rbIC3 As RadioButton
    Friend WithEvents rbIC2 As RadioButton
    Friend WithEvents rbIC1 As RadioButton
    Friend WithEvents Label3 As Label
    Friend WithEvents CMBInputSound As ComboBox
    Friend WithEvents BtnFontSize As Button
    Friend WithEvents DefaultColors As Button
    Friend WithEvents BtnFontColor As Button
    Friend WithEvents pictlevel As PictureBox
    Friend WithEvents Label21 As Label
    Friend WithEvents Label22 As Label
    Friend WithEvents WColor7 As Label
    Friend WithEvents MColor3 As Label
    Friend WithEvents Label37 As Label
    Friend WithEvents MColor2 As Label
    Friend WithEvents MColor1 As Label
    Friend WithEvents WColor0 As Label
    Friend WithEvents MColor0 As Label
    Friend WithEvents WColor1 As Label
    Friend WithEvents WColor2 As Label
    Friend WithEvents WColor3 As Label
    Friend WithEvents WColor4 As Label
    Friend WithEvents SColor5 As Label
    Friend WithEvents WColor5 As Label
    Friend WithEvents SColor4 As Label
    Friend WithEvents WColor6 As Label
    Friend WithEvents SColor3 As Label
    Friend WithEvents SColor2 As Label
    Friend WithEvents Label30 As Label
    Friend WithEvents SColor1 As Label
    Friend WithEvents SColor0 As Label
    Friend WithEvents OpenFileDialog1 As OpenFileDialog
    Friend WithEvents OpenFileDialog2 As OpenFileDialog
    Friend WithEvents ColorDialog As ColorDialog
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents GroupBox4 As GroupBox
    Friend WithEvents Label9 As Label
    Friend WithEvents MainColor As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents BtnDefaultColorSetup As Button
    Friend WithEvents MainText As Label
    Friend WithEvents TextDigitalcontest As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents GroupBox5 As GroupBox
    Friend WithEvents GroupBox8 As GroupBox
    Friend WithEvents Label15 As Label
    Friend WithEvents ColorStatus7 As Label
    Friend WithEvents GroupBox7 As GroupBox
    Friend WithEvents Label4 As Label
    Friend WithEvents ColorStatus4 As Label
    Friend WithEvents txtDelayTX As TextBox
    Friend WithEvents Label54 As Label
    Friend WithEvents GroupBox22 As GroupBox
    Friend WithEvents Button2 As Button

    ''' <summary>
    ''' When the bound list is empty, a BindingSource reports Position as -1 and has no Current
    ''' item. Check the count before reading a record for the first, previous, next or last buttons.
    ''' </summary>
    Private bindingSrc As BindingSource
    ''' <summary>
    ''' Int16 holds at most 32767. With Visual Basic's default overflow checking, counting past that
    ''' raises an OverflowException instead of wrapping.
    ''' </summary>
    Private TotBandEntries As Int16
    Private base1 As Long
    Private base12 As Long

    ''' <summary>
    ''' A Dim at class level is Private, like the fields declared above.
    ''' </summary>
    Dim SigLevel0 As Integer
    Dim SigLevel1 As Integer
    Dim SigLevel2 As Integer
    Dim SigLevel3 As Integer
    Dim SigLevel4 As Integer
    Dim SigLevel5 As Integer
    Dim indicator As Integer


    ''' <summary>
    ''' Returns the number of waveform-audio input devices. Valid device IDs for waveInGetDevCaps
    ''' run from 0 to this count minus 1, so a count of zero means there is no input device to
    ''' query. The value is unsigned, so convert it before comparing it with an Integer loop
    ''' counter.
    ''' </summary>
    Declare Function waveInGetNumDevs Lib "winmm" () As UInt32
    ''' <summary>
    ''' This is the output-side count, with the same 0 to count minus 1 range for waveOutGetDevCaps.
    ''' "winmm" and "winmm.dll" load the same library, because Windows adds the .dll extension when
    ''' it is missing.
    ''' </summary>
    Declare Function waveOutGetNumDevs Lib "winmm.dll" () As UInt32

    ''' <summary>
    ''' Determines the capabilities of a waveform-audio output device. 
    ''' The dwSupport member indicates whether the device supports volume control.
    ''' To determine whether the device supports left and right volume control, mono
    ''' sound, or pitch, playback rate, and volume control on a waveform-audio buffer, 
    ''' use the WAVECAPS_LRVOLUME, WAVECAPS_VOLUME, WAVECAPS_PITCH, WAVECAPS_PLAYBACKRATE, 
    ''' or WAVECAPS_SAMPLEACCURATE flags, respectively.
    ''' </summary>
    Declare Auto Function waveOutGetDevCaps Lib "winmm.dll" (ByVal uDeviceID As Integer, ByRef lpCaps As WAVEOUTCAPS, ByVal uSize As Integer) As Integer
    ''' <summary>
    ''' Retrieves the capabilities of a given waveform-audio input device.
    ''' </summary>
    Declare Auto Function waveInGetDevCaps Lib "winmm.dll" (ByVal uDeviceID As Integer, ByRef pwic As WAVEINCAPS, ByVal cbwic As Integer) As Integer

End Class
