Imports System.Runtime.InteropServices

Public Class soundAPI
  Implements IDisposable

  Private fdevicelistIn() As String
  ''' <summary>
  ''' Returns the array itself, so a caller's change to it is seen by every other caller.
  ''' </summary>
  ReadOnly Property DeviceListIn() As String()
    Get
      Return fdevicelistIn
    End Get
  End Property

  Private fdevicelistOut() As String
  ReadOnly Property DeviceListOut() As String()
    Get
      Return fdevicelistOut
    End Get
  End Property

  ''' <summary>
  ''' Names are held in 32 characters including the terminating null, so at most 31 are visible.
  ''' </summary>
  Private Const MAXPNAMELEN As Integer = 32

  Private Sub ReadDeviceList()
    fdevicelistIn = GetInputDevices()
    fdevicelistOut = GetOutputDevices()
  End Sub

  Private Function GetDeviceInInfo(ByVal idx As Integer) As String
    Dim ret As New WAVEINCAPS
    ' The size is passed so the API fills no more than this managed layout holds. Changing the
    ' struct fields changes this value.
    Dim size As Integer = Marshal.SizeOf(ret)

    ' The return code is not read, and the name is returned as filled.
    waveInGetDevCaps(idx, ret, size)
    Return ret.szPname
  End Function

  Private Function GetDeviceOutInfo(ByVal idx As Integer) As String
    Dim ret As New WAVEOUTCAPS
    Dim size As Integer = Marshal.SizeOf(ret)

    waveOutGetDevCaps(idx, ret, size)
    Return ret.szPname
  End Function

  Private Function GetInputDevices() As String()
    Dim count As Integer = waveInGetNumDevs()
    ' VB array bounds are upper indices, so list(count - 1) holds the devices 0 to count - 1.
    Dim list(count - 1) As String
    Dim tmp(5) As String

    For i As Integer = 0 To list.Length - 1
      list(i) = GetDeviceInInfo(i)
    Next

    Return list
  End Function

  Private Function GetOutputDevices() As String()
    Dim count As Integer = waveOutGetNumDevs()
    Dim list(count - 1) As String
    Dim tmp(5) As String

    For i As Integer = 0 To list.Length - 1
      list(i) = GetDeviceOutInfo(i)
    Next

    Return list
  End Function

  ''' <summary>
  ''' Number of active input devices
  ''' </summary>
  Public Declare Auto Function waveInGetNumDevs Lib "winmm.dll" () As Integer

  ''' <summary>
  ''' Number of active output devices
  ''' </summary>
  Public Declare Auto Function waveOutGetNumDevs Lib "winmm.dll" () As Integer

  ''' <summary>
  ''' Struct for querying device capabilities
  ''' </summary>
  <StructLayout(LayoutKind.Sequential, Pack:=1, CharSet:=CharSet.Auto)> Public Structure WAVEINCAPS
    ''' <summary>Manufacturers identifier for the device driver for the audio device. Manufacturer identifiers are defined in Manufacturer and Product Identifiers.</summary>
    Public wMid As Short
    ''' <summary>Product identifier for the audio device. Product identifiers are defined in Manufacturer and Product Identifiers.</summary>
    Public wPid As Short
    ''' <summary>Version number of the device driver for the audio device.</summary>
    Public vDriverVersion As Integer
    ''' <summary>Product name in a null-terminated string.</summary>
    <MarshalAs(UnmanagedType.ByValTStr, sizeconst:=MAXPNAMELEN)> Public szPname As String
    ''' <summary>Standard formats that are supported. This member can be one or more of the following values</summary>
    Public dwFormats As Integer
    ''' <summary>Number of channels supported; 1 for mono, 2 for stereo, and so on.</summary>
    Public wChannels As Short
    ''' <summary>Reserved; must be zero.</summary>
    Public wReserved As Short
  End Structure

  ''' <summary>
  ''' Struct for querying device capabilities
  ''' </summary>
  <StructLayout(LayoutKind.Sequential, CharSet:=CharSet.Auto)> Public Structure WAVEOUTCAPS
    ''' <summary>Manufacturers identifier for the device driver for the audio device. Manufacturer identifiers are defined in Manufacturer and Product Identifiers.</summary>
    Public wMid As Short
    ''' <summary>Product identifier for the audio device. Product identifiers are defined in Manufacturer and Product Identifiers.</summary>
    Public wPid As Short
    ''' <summary>Version number of the device driver for the audio device.</summary>
    Public vDriverVersion As Integer
    ''' <summary>Product name in a null-terminated string.</summary>
    <MarshalAs(UnmanagedType.ByValTStr, sizeconst:=MAXPNAMELEN)> Public szPname As String
    ''' <summary>Standard formats that are supported. This member can be one or more of the following values</summary>
    Public dwFormats As Integer
    ''' <summary>Number of channels supported; 1 for mono, 2 for stereo, and so on.</summary>
    Public wChannels As Short
    ''' <summary>Reserved; must be zero.</summary>
    Public wReserved As Short
    ''' <summary>Optional functionality supported by the device. This member can be one or more of the following values</summary>
    Public dwSupport As Integer
  End Structure

  ''' <summary>
  ''' Returns informations about the capability of a device
  ''' </summary>
  ''' <param name="uDeviceID">Device identifier, value between 0 and number of devices</param>
  ''' <param name="pwic">current instance of WAVEINCAPS</param>
  ''' <param name="cbwic">Size of WAVEINCAPS type</param>
  ''' <returns>Zero on success, otherwise error number from API call</returns>
  Public Declare Auto Function waveInGetDevCaps Lib "winmm.dll" (ByVal uDeviceID As Integer, ByRef pwic As WAVEINCAPS, ByVal cbwic As Integer) As Integer

  ''' <summary>
  ''' Returns informations about the capability of a device
  ''' </summary>
  ''' <param name="uDeviceID">Device identifier, value between 0 and number of devices</param>
  ''' <param name="pwic">current instance of WAVEOUTCAPS</param>
  ''' <param name="cbwic">Size of WAVEOUTCAPS type</param>
  ''' <returns>Zero on success, otherwise error number from API call</returns>
  Public Declare Auto Function waveOutGetDevCaps Lib "winmm.dll" (ByVal uDeviceID As Integer, ByRef pwic As WAVEOUTCAPS, ByVal cbwic As Integer) As Integer

  ''' <summary>
  ''' Devices are read only here, so devices added or removed later appear only in a new instance.
  ''' </summary>
  Public Sub New()
    ReadDeviceList()
  End Sub

  Private disposedValue As Boolean = False        ' To detect redundant calls

#Region " IDisposable Support "
  ' IDisposable
  Protected Overridable Overloads Sub Dispose(ByVal disposing As Boolean)
    If Not Me.disposedValue Then
      If disposing Then

      End If
    End If
    ' The flag is set on every path, so repeated Dispose calls do no further work.
    Me.disposedValue = True
  End Sub

  ' This code added by Visual Basic to correctly implement the disposable pattern.
  Public Overloads Sub Dispose() Implements IDisposable.Dispose
    ' Do not change this code.  Put cleanup code in Dispose(ByVal disposing As Boolean) above.
    Dispose(True)
    GC.SuppressFinalize(Me)
  End Sub
#End Region

End Class
