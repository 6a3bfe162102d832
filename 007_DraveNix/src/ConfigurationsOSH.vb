<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ConfigurationsOSH
    Inherits System.Windows.Forms.Form

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer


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
