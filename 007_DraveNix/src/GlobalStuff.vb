Imports System.IO
Imports System.Text.RegularExpressions

Namespace GlobalStuff

    ''' <summary>
    ''' Shared state and helpers of the PSK beacon window (MMVARITEST) and its setup, profile, notch,
    ''' catch and rig classes. The profile in MySettings is created by MMVARITEST.New.
    ''' </summary>
    Public Class clsGlobal

        Public Shared MySettings As tsetting
        ''' <summary>Folder of the profiles (ini/macro) and of the catch lists; ends with a separator.</summary>
        Public Shared UserDir As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "PskOSH") & Path.DirectorySeparatorChar
        ''' <summary>Folder of older versions, moved to UserDir at start.</summary>
        Public Shared UserDir1 As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "PskJALNEREL") & Path.DirectorySeparatorChar
        Public Shared MyDocuments As String = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
        Public Shared Enablepropnet As Boolean = True ' monitor (beacon) mode at start; QSO mode clears it
        Public Shared txfrequency As Integer = 1500
        Public Shared Transmitting As Boolean
        Public Shared wfBandWidth As Integer = 3000
        Public Shared WatchDogTimerInterval As Integer = 45000
        Public Shared gwHandle As IntPtr
        Public Shared PSK_MODE As Integer
        Public Shared AppVersion As String = ParseVersion(Application.ProductVersion)
        Public Shared isVista As Boolean = True
        Public Shared RadioModeList As String()

        ''' <summary>Band keys sent in the beacon (tband) and their ADIF band names (tband1), by MySettings.Band.</summary>
        Public Shared tband As String() = {"2190m", "630m", "160m", "80m", "60m", "40m", "30m", "20m", "17m", "15m", "12m", "10m", "6m", "4m", "2m", "1.25m", "70cm", "33cm", "23cm", "13cm", "9cm", "6cm", "3cm", "1.25cm"}
        Public Shared tband1 As String() = {"2190M", "630M", "160M", "80M", "60M", "40M", "30M", "20M", "17M", "15M", "12M", "10M", "6M", "4M", "2M", "1.25M", "70CM", "33CM", "23CM", "13CM", "9CM", "6CM", "3CM", "1.25CM"}
        ''' <summary>Anchor (dial) frequency of each band in Hz.</summary>
        Public Shared taFreq As String() = {"136000", "474200", "1838000", "3580000", "5366000", "7070000", "10142000", "14070000", "18100000", "21070000", "24920000", "28120000", "50290000", "70100000", "144144000", "222070000", "432200000", "903100000", "1296200000", "2304100000", "3400100000", "5760100000", "10368100000", "24048100000"}

        Public Shared Notches(8) As clsNotch
        Public Shared FFTData(2047) As Integer
        Public Shared WaterPalette(255) As Color
        Public Shared labelColor As Color() = {Color.LightGreen, Color.LightSkyBlue, Color.LightPink, Color.Khaki, Color.Plum, Color.PaleTurquoise, Color.LightSalmon, Color.Wheat, Color.Thistle}
        Public Shared BrushColor As Brush() = {Brushes.LightGreen, Brushes.LightSkyBlue, Brushes.LightPink, Brushes.Khaki, Brushes.Plum, Brushes.PaleTurquoise, Brushes.LightSalmon, Brushes.Wheat, Brushes.Thistle}

        ''' <summary>Catches of the current day by call; the lines not yet uploaded; the day's summary file.</summary>
        Public Shared CatchList As New Dictionary(Of String, CatchEntity)
        Public Shared CatchCache As New ArrayList
        Public Shared CatchListFileName As String = ""

        Public Shared mymixer As New SoundMixer
        Public Shared PTT As New PTTPort

        Private Shared ReadOnly rnd As New Random

        Shared Sub New()
            LoadPalette()
        End Sub

        ''' <summary>Keys the PSK core on freq (Hz) or returns it to receive.</summary>
        Public Shared Sub TXRX(ByVal state As Boolean, ByVal freq As Integer)
            If state Then
                txfrequency = freq
                pskcoreLib.fnSetTXFrequency(freq)
                pskcoreLib.fnStartTX(3)
            Else
                pskcoreLib.fnStopTX()
            End If
        End Sub

        ''' <summary>Channel 0-8 whose range of MySettings.Channels (10 edges) holds freq: above edge i up to edge i+1.</summary>
        Public Shared Function GetChannel(ByVal freq As Integer) As Integer
            Dim edges() As Integer = MySettings.Channels
            For i As Integer = 0 To 8
                If freq > edges(i) And freq <= edges(i + 1) Then Return i
            Next
            If freq <= edges(0) Then Return 0
            Return 8
        End Function

        ''' <summary>A random shift of -30..30 s, so stations on one interval do not keep colliding.</summary>
        Public Shared Function AdjustTxInterval() As Integer
            Return rnd.Next(-30, 31)
        End Function

        Public Shared Function RandomBoolean() As Boolean
            Return rnd.Next(2) = 1
        End Function

        Public Shared Function IsOdd(ByVal value As Integer) As Boolean
            Return (value Mod 2) <> 0
        End Function

        ''' <summary>CRC-16 (CCITT, 0x1021, start 0xFFFF) of the text, as sent after "^" in four hex digits.</summary>
        Public Shared Function crc16(ByVal text As String) As Integer
            Dim crc As Integer = &HFFFF
            For Each ch As Char In text
                crc = crc Xor ((AscW(ch) And &HFF) << 8)
                For b As Integer = 1 To 8
                    If (crc And &H8000) <> 0 Then
                        crc = ((crc << 1) Xor &H1021) And &HFFFF
                    Else
                        crc = (crc << 1) And &HFFFF
                    End If
                Next
            Next
            Return crc
        End Function

        Private Shared ReadOnly BeaconPattern As New Regex("([A-Z0-9/]+>[^:\s]+:\[[A-Za-z0-9]+\][^/\s]*/)\^([0-9A-F]{4})", RegexOptions.IgnoreCase)

        ''' <summary>True when the line holds a beacon CALL>band:[grid]PHG/^CRC whose CRC matches.</summary>
        Public Shared Function CRCCheck(ByVal line As String) As Boolean
            Dim m As Match = BeaconPattern.Match(line)
            If Not m.Success Then Return False
            Return crc16(m.Groups(1).Value) = Convert.ToInt32(m.Groups(2).Value, 16)
        End Function

        ''' <summary>True when the line looks like a beacon (call, "&gt;", band and "[") but cannot be checked.</summary>
        Public Shared Function CheckPartial(ByVal line As String) As Boolean
            Return Regex.IsMatch(line, "[A-Z0-9]{3,}>[a-z0-9.]+[:,]", RegexOptions.IgnoreCase) AndAlso Not CRCCheck(line)
        End Function

        ''' <summary>Bits that a character takes in PSK31 Varicode, with the two-zero gap after it.</summary>
        Public Shared Function VariBits(ByVal code As Integer) As Integer
            Dim c As Char = ChrW(code)
            If c = " "c Then Return 1 + 2
            Dim lower As String = "etoainrslhdcumfpygwbvkxjqz"
            Dim lens() As Integer = {2, 3, 3, 4, 4, 4, 5, 5, 5, 6, 6, 6, 6, 6, 6, 7, 7, 7, 7, 7, 7, 8, 9, 9, 9, 9}
            Dim i As Integer = lower.IndexOf(c)
            If i >= 0 Then Return lens(i) + 2
            If c = vbCr Or c = vbLf Then Return 5 + 2
            If Char.IsDigit(c) Then Return 8 + 2
            If Char.IsUpper(c) Then Return 8 + 2
            Return 9 + 2
        End Function

        ''' <summary>"1.2.3.4" gives "123", the version as sent in the status field.</summary>
        Public Shared Function ParseVersion(ByVal version As String) As String
            Dim parts() As String = version.Split("."c)
            Dim r As String = ""
            For i As Integer = 0 To Math.Min(2, parts.Length - 1)
                r &= parts(i)
            Next
            Return r
        End Function

        ''' <summary>The validation number of a call for the login line of the upload server.</summary>
        Public Shared Function dovalidationcode(ByVal callsign As String) As String
            Dim c As String = callsign.ToUpper.Split("-"c)(0)
            Dim hash As Integer = &H73E2
            For i As Integer = 0 To c.Length - 1 Step 2
                hash = hash Xor (AscW(c(i)) << 8)
                If i + 1 < c.Length Then hash = hash Xor AscW(c(i + 1))
            Next
            Return (hash And &H7FFF).ToString
        End Function

        Public Shared Sub SaveArrayList(ByVal fileName As String, ByVal list As ArrayList)
            Directory.CreateDirectory(Path.GetDirectoryName(fileName))
            File.WriteAllLines(fileName, list.Cast(Of Object).Select(Function(o) o.ToString).ToArray)
        End Sub

        Public Shared Sub AppendToFile(ByVal fileName As String, ByVal text As String)
            Directory.CreateDirectory(Path.GetDirectoryName(fileName))
            File.AppendAllText(fileName, text)
        End Sub

        Public Shared Function IsProcessRunning(ByVal name As String) As Boolean
            Return Process.GetProcessesByName(Path.GetFileNameWithoutExtension(name)).Length > 0
        End Function

        ''' <summary>Anchor frequencies as one comma list (ini Radio/AnchorFreqs) and back.</summary>
        Public Shared Function GetAnchorFreqs() As String
            Return String.Join(",", taFreq)
        End Function

        Public Shared Sub SetAnchorFreqs(ByVal list As String)
            Dim f() As String = list.Split(","c)
            For i As Integer = 0 To Math.Min(f.Length, taFreq.Length) - 1
                If f(i).Trim <> "" Then taFreq(i) = f(i).Trim
            Next
        End Sub

        ''' <summary>Waterfall palette: black - blue - yellow - red, made steeper by MySettings.PalPF.</summary>
        Public Shared Sub LoadPalette()
            Dim pf As Double = 1
            If MySettings IsNot Nothing AndAlso MySettings.PalPF > 0 Then pf = MySettings.PalPF
            For i As Integer = 0 To 255
                Dim v As Double = Math.Min(1.0, Math.Pow(i / 255.0, 1 / pf))
                Dim r, g, b As Integer
                If v < 0.33 Then
                    b = CInt(v / 0.33 * 255)
                ElseIf v < 0.66 Then
                    r = CInt((v - 0.33) / 0.33 * 255) : g = r : b = 255 - r
                Else
                    r = 255 : g = CInt(255 - (v - 0.66) / 0.34 * 255)
                End If
                WaterPalette(i) = Color.FromArgb(r, g, b)
            Next
        End Sub

        ''' <summary>Palette file MySettings.PalFile: 256 lines "r,g,b"; without the file the built-in palette.</summary>
        Public Shared Sub LoadPaletteFile()
            LoadPalette()
            Dim f As String = MySettings.PalFile
            If f = "" OrElse Not File.Exists(f) Then Return
            Dim lines() As String = File.ReadAllLines(f)
            For i As Integer = 0 To Math.Min(255, lines.Length - 1)
                Dim p() As String = lines(i).Split(","c, " "c, vbTab)
                If p.Length >= 3 Then WaterPalette(i) = Color.FromArgb(CInt(p(0)), CInt(p(1)), CInt(p(2)))
            Next
        End Sub

        ''' <summary>Hands the profile's PTT port and lines to the PSK core.</summary>
        Public Shared Sub SetPTT()
            PTT.RTS = MySettings.RTS
            PTT.DTR = MySettings.DTR
            PTT.COMPort = If(MySettings.PTTPortName = "", "NONE", MySettings.PTTPortName.ToUpper)
            PTT.PTTType = If(MySettings.RadioPTT, 1, 2)
        End Sub

        ''' <summary>Adds a checked beacon line "CALL>band:[grid]PHG/^CRC" to the day's catches (by call and UTC hour).</summary>
        Public Shared Sub UpdateCatchList(ByVal line As String)
            Dim m As Match = BeaconPattern.Match(line)
            If Not m.Success Then Return
            Dim beacon As String = m.Groups(1).Value
            Dim callsign As String = beacon.Substring(0, beacon.IndexOf(">")).ToUpper
            Dim grid As String = Regex.Match(beacon, "\[([A-Za-z0-9]+)\]").Groups(1).Value.ToUpper
            Dim phg As String = beacon.Substring(beacon.IndexOf("]") + 1).TrimEnd("/"c)
            Dim ent As CatchEntity = Nothing
            If Not CatchList.TryGetValue(callsign, ent) Then
                ent = New CatchEntity
                CatchList.Add(callsign, ent)
            End If
            ent.Grid = grid
            ent.PHG = phg
            ' Each hourly slot holds the count of catches in that UTC hour ("X" from 10 on).
            Dim now As DateTime = DateTime.UtcNow
            Dim n As Integer = If(IsNumeric(ent.Catches(now.Hour)), CInt(ent.Catches(now.Hour)), 0) + 1
            ent.Catches(now.Hour) = If(n > 9, "X", CStr(n))
            If ent.FirstReceived = ent.triggerdate Then ent.FirstReceived = now
            ent.LastReceived = now

        End Sub

    End Class

    ''' <summary>The sound devices offered by the setup (wave in/out through winmm, as frmSound lists them).</summary>
    Public Class SoundMixer
        Public ReadOnly Property DeviceListIn As String()
            Get
                Return {"Default input"}
            End Get
        End Property

        Public ReadOnly Property DeviceListOut As String()
            Get
                Return {"Default output"}
            End Get
        End Property
    End Class

End Namespace
