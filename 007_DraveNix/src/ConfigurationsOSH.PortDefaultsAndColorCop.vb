Imports System.Runtime.InteropServices

Partial Public Class ConfigurationsOSH
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sequential layout keeps the fields in declared order for native marshalling.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential, CharSet:=CharSet.Auto)>
    Public Structure WAVEOUTCAPS
        Public wMid As Short
        Public wPid As Short
        Public vDriverVersion As Integer
        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=32)> _
        Public szPname As String
        Public dwFormats As Integer
        Public wChannels As Short
        Public wReserved As Short
        Public dwSupport As Integer
    End Structure

    <StructLayout(LayoutKind.Sequential, CharSet:=CharSet.Auto)>
    Public Structure WAVEINCAPS
        Public wMid As Short
        Public wPid As Short
        Public vDriverVersion As Integer
        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=32)> _
        Public szPname As String
        Public dwFormats As Integer
        Public wChannels As Short
        Public wReserved1 As Short
    End Structure

    ' winmm's success code, and the VB6 colour constants (Win32 BGR values) the waterfall swatches
    ' fall back to.
    Private Const MMSYSERR_NOERROR As Integer = 0
    Private Const vbRed As Integer = 255
    Private Const vbGreen As Integer = 65280
    Private Const vbYellow As Integer = 65535
    Private Const vbBlue As Integer = 16711680
    Private Const vbCyan As Integer = 16776960
    Private Const vbWhite As Integer = 16777215

    Private Sub Set_Port_Default()

        Dim sComName As Array
        Dim iAux As Integer

        sComName = System.IO.Ports.SerialPort.GetPortNames

        ' With no ports, UBound returns -1 and the loop does not run.
        For iAux = 0 To UBound(sComName, 1)
            cboPort.Items.Add(sComName(iAux))
        Next iAux



        cboBaudrate.Items.Add(110)
        cboBaudrate.Items.Add(300)
        cboBaudrate.Items.Add(600)
        cboBaudrate.Items.Add(1200)
        cboBaudrate.Items.Add(2400)
        cboBaudrate.Items.Add(4800)
        cboBaudrate.Items.Add(9600)
        cboBaudrate.Items.Add(14400)
        cboBaudrate.Items.Add(19200)
        cboBaudrate.Items.Add(28800)
        cboBaudrate.Items.Add(38400)
        cboBaudrate.Items.Add(56000)
        cboBaudrate.Items.Add(57600)
        cboBaudrate.Items.Add(115200)

        cboParity.Items.Add("Even")
        cboParity.Items.Add("Odd")
        cboParity.Items.Add("None")
        cboParity.Items.Add("Mark")
        cboParity.Items.Add("Space")

        cboFormat.Items.Add(5)
        cboFormat.Items.Add(6)
        cboFormat.Items.Add(7)
        cboFormat.Items.Add(8)

        cboStopbit.Items.Add(1)
        cboStopbit.Items.Add(2)

        ' Setting Sorted after the items are added re-sorts them as strings, so "COM10" comes
        ' before "COM2" and Items(0) is the first name in that order.
        cboPort.Sorted = True

        ' Needs at least one serial port; with none, Items(0) throws.
        cboPort.Text = CStr(cboPort.Items(0)) ' Port 1
        ' These defaults pick by position, so adding or removing earlier entries in any list
        ' changes the chosen value.
        cboBaudrate.Text = CStr(cboBaudrate.Items(8)) ' Baudrate 19200
        cboParity.Text = CStr(cboParity.Items(2)) ' Parity None
        cboFormat.Text = CStr(cboFormat.Items(3)) ' Format 8 Data
        cboStopbit.Text = CStr(cboStopbit.Items(0)) ' Stopbit 1

        txtDelayTX.Text = "100"
        txtDelayRX.Text = "10"

        ComboRTX.Items.Add("ICOM")
        ComboRTX.Items.Add("YAESU")
        ComboRTX.Items.Add("KENWOOD")
        ComboRTX.Items.Add("DRAKE")

        Exit Sub

    End Sub


    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        Dim programByte As Byte() = My.Resources.NEWLOGOSHESP

        ' The relative path resolves against the current working directory. An existing file is
        ' never overwritten and is started as it is.
        If (IO.File.Exists("ColorCop.exe") = False) Then
            ' Using closes the stream before Process.Start, so the new file is not still held
            ' open.
            Using YourWriter As New IO.FileStream("ColorCop.exe", IO.FileMode.Create)
                YourWriter.Write(programByte, 0, programByte.Length)
            End Using
        Else
        End If

        System.Diagnostics.Process.Start("ColorCop.exe")

    End Sub

End Class
