' Holds the program's shared global state, constants, Win32 declarations and helper routines,
' which other code reads and writes directly. Settings go through the Win32 profile-string API.
' SaveSettings writes one key into the [Settings] section of Settings.ini and then re-sorts the
' file, and GetSettings reads it back with a default; GetSettings2 and SaveSettings2 do the same
' against JalnerelCluster.ini without sorting. Callsigns pass through CallExceptions, SwapCall and
' CtNormalization inside NormalizeCall, and CallExceptions also feeds WpxPrefixFromCall.
' BandIndexFor and MeterBandFor both go through BandFor, the grid and great-circle helpers share a
' west-positive longitude convention, and DebugLog queues lines that DebugPrint appends to
' DebugFile.txt.
Option Explicit On

Imports System.IO
Imports System.Globalization
Imports System.Text
Imports System.Runtime.InteropServices

Module Module1


    ''' <summary>
    ''' Widths in characters, named after the CabrilloQSOStd fields; several equal the matching
    ''' VBFixedString lengths (QSO 5, Freq 6, Mode 3, date 11, call 14, RST 4).
    ''' </summary>
    Public Const PadQso As Short = 5
    Public Const PadFreq As Short = 6
    Public Const PadMode As Short = 3
    Public Const PadDate As Short = 11
    Public Const PadTime As Short = 5
    Public Const PadCall As Short = 14
    Public Const PadRst As Short = 4
    Public Const PadExch As Short = 12

    Public Const PadStatNr As Short = 2
    Public Const PadSntNr As Short = 6

    Public Mtabcontrol1 As New MTABControl

    ''' <summary>
    ''' One log line held as fixed-length strings; the VBFixedString sizes take effect when the
    ''' structure is written or read with the VB file functions, which pad or cut each field to its
    ''' width.
    ''' </summary>
    Public Structure CabrilloQSOStd
        <VBFixedString(5)> Public QSO As String
        <VBFixedString(6)> Public Freq As String
        <VBFixedString(3)> Public Mode As String
        <VBFixedString(11)> Public aDate As String
        <VBFixedString(15)> Public Time As String
        <VBFixedString(14)> Public sentCall As String
        <VBFixedString(4)> Public SentRST As String
        <VBFixedString(7)> Public SentExch As String
        <VBFixedString(14)> Public RcvdCall As String
        <VBFixedString(4)> Public RcvdRST As String
        <VBFixedString(7)> Public RcvdExch As String
        <VBFixedString(1)> Public stationnr As String
    End Structure

    Public Sound As New soundAPI

    Public DebugEnabled As Boolean = False

    ''' <summary>
    ''' Non-generic queue of pending debug lines; DebugLog enqueues them and DebugPrint drains them
    ''' in arrival order.
    ''' </summary>
    Public DebugList As New Queue

    Public AddingSpotUpdate As Boolean

    ''' <summary>
    ''' Set while DebugPrint is draining DebugList, so a DebugLog call made during the drain only
    ''' enqueues its line and leaves the writing to the drain already running.
    ''' </summary>
    Private ProcessingDebug As Boolean = False


    ''' <summary>
    ''' VB upper bounds are inclusive, so this is a 101 by 6 table.
    ''' </summary>
    Public BandModes(100, 5) As String

    ''' <summary>
    ''' Read once, when the module initialises, from the culture current at that moment.
    ''' AdjustFreqOutput, GetBandForFrequency and GridfromLatLon format or parse with these, so a
    ''' later culture change is not picked up.
    ''' </summary>
    Public decimalSeparator As String = CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator
    Public thousandSeparator As String = CultureInfo.CurrentCulture.NumberFormat.NumberGroupSeparator


    'Oshcluster
    Public MaxSpotAge As Double
    Public WSJTwin As WSJTList

    'new WSJTList object
    Public WSJTBandDetails1 As WSJTList

    Public EnableWSJTSecondaryLogging As Boolean = False
    Public EnableJTDXExternaLogging As Boolean = False
    Public WithEvents SMan As SpotManager = Nothing
    Private WSJTRadioIsOpen As Boolean = False
    Public WSJTMode1 As String
    Public WSJTRadioNr As Int16
    Public WSJTRadioisLoaded As Boolean = False
    Public WSJTRadioReloaded1 As Boolean = False
    Public WSJTCurrentBand As String = ""

    Public ClearWSJTListonBandchange As Boolean = False

    ''' <summary>
    ''' Store used by SaveSettings and GetSettings, beside the executable; GetSettings2 and
    ''' SaveSettings2 use JalnerelCluster.ini in the application directory instead.
    ''' </summary>
    Public iniFileName As String = Application.StartupPath & "\Settings.ini"

    Public IsShuttingDown As Boolean = False
    ''' <summary>
    ''' Both PrintTrace and DebugPrint append to this file.
    ''' </summary>
    Public DebugLogFilename As String = Application.StartupPath & "\DebugFile.txt"
    Public QColor As Color = Color.FromArgb(-11425537)
    Public DupeColor As Color = Color.FromArgb(-8355712)
    Public MultColor As Color = Color.FromArgb(-51401)
    Public MultiMultColor As Color = Color.FromArgb(-10489505)

    ''' <summary>
    ''' Formats with String.Format placeholders ({0}, {1}, ...) and appends one line to
    ''' DebugLogFilename with no timestamp, unlike DebugLog. A failed write is reported in a
    ''' critical message box and is not rethrown.
    ''' </summary>
    Public Sub PrintTrace(ByVal Format As String, ByVal ParamArray args() As Object)
        ' Write contents to file
        Dim Msg As String = String.Format(Format, args)
        Try
            System.IO.File.AppendAllText(DebugLogFilename, Msg & Environment.NewLine)
        Catch
            MsgBox(Err.Description, MsgBoxStyle.Critical, "Error - ErrorLog")
        End Try
    End Sub

    ''' <summary>
    ''' Inserts the culture separators into a digit string and keeps the last three digits as the
    ''' decimal part. With en-US separators the 8 digits "14074000" become "14,074.000" and the 7
    ''' digits "7074000" become "7,074.000". Any other length, including an empty string, returns
    ''' "".
    ''' </summary>
    Public Function AdjustFreqOutput(ByVal frequency As String) As String
        Dim FreqOutput As String = ""


        Select Case Len(frequency)
            Case 7
                FreqOutput = Left(frequency, 1) & thousandSeparator & Mid(frequency, 2, 3) & decimalSeparator & Right(frequency, 3)
            Case 8
                FreqOutput = Left(frequency, 2) & thousandSeparator & Mid(frequency, 3, 3) & decimalSeparator & Right(frequency, 3)
            Case 9
                FreqOutput = Left(frequency, 3) & thousandSeparator & Mid(frequency, 4, 3) & decimalSeparator & Right(frequency, 3)

        End Select

        Return FreqOutput

    End Function

    ''' <summary>
    ''' Returns the text after the first StartTag, cut at the first EndTag.
    ''' Extract("&lt;a&gt;xyz&lt;/a&gt;", "&lt;a&gt;", "&lt;/a&gt;") splits into "" and
    ''' "xyz&lt;/a&gt;", then cuts at "&lt;/a&gt;" and returns "xyz". With the default EndTag "",
    ''' Split does not divide the text, so everything after the start tag comes back: "CQ DX K1ABC"
    ''' gives "DX K1ABC". If StartTag is absent the whole input is returned, and a runtime error
    ''' yields "".
    ''' </summary>
    Public Function Extract(ByVal TextIN As String, Optional ByVal StartTag As String = " ", Optional ByVal EndTag As String = "") As String
        Dim Parts As Object

        On Error GoTo ExtractError
        Extract = ""
        ' The limit of 2 leaves later occurrences of StartTag inside the remainder.
        Parts = Split(TextIN, StartTag, 2)
        If IsArray(Parts) Then
            If Not UBound(Parts) < 1 Then
                Extract = Parts(1)
                Parts = Split(Extract, EndTag)
            End If
            If IsArray(Parts) Then
                Return Parts(0)
            End If
            Return ""
        End If
        Exit Function

ExtractError:
        Return ""
    End Function

    Public Function Max(ByVal a As Integer, ByVal b As Integer) As Integer
        Max = b
        If a > b Then Max = a
    End Function

    ''' <summary>
    ''' Derives a prefix that ends in a digit from a callsign, after upper-casing it and passing it
    ''' through CallExceptions. The first two characters, plus any digits straight after them, form
    ''' the prefix. A lone digit after the slash replaces the last prefix digit. "K1ABC" gives "K1".
    ''' "K2ABC/4" is turned into "K2ABC/K4" by CallExceptions, the body becomes "K4", and "K4" is
    ''' returned. Inputs under two characters give "", and so does a prefix longer than two
    ''' characters without a trailing digit.
    ''' </summary>
    Public Function WpxPrefixFromCall(ByVal szCall As String) As String
        Dim Prefix As String
        Dim Body As String
        Dim SlashPos As Long
        Dim Before As String = ""
        Dim After As String = ""

        szCall = UCase(szCall)
        If Len(szCall) < 2 Then
            Return ""
        Else
            szCall = CallExceptions(szCall)
            SlashPos = InStr(szCall, "/")
            If SlashPos > 0 Then
                Before = Left(szCall, SlashPos - 1)
                After = Right(szCall, Len(szCall) - SlashPos)
                ' The part after the slash is used as the body only when it is shorter than the
                ' part before it and is not a number. "K1ABC/KH6" therefore works on "KH6" and
                ' returns "KH6".
                If Len(Before) > Len(After) And Not IsNumeric(After) Then
                    Body = After
                Else
                    Body = Before
                End If
            Else
                Body = szCall
            End If

            If Len(Body) < 2 Then
                Return ""
            Else
                Prefix = Left(Body, 2)
                Body = Right(Body, Len(Body) - 2)
                ' Digits after the first two characters extend the prefix: "JA1ABC" gives "JA1",
                ' and "4X4AB" starts as "4X" and then takes the "4".
                Do While Left(Body, 1) Like "#"
                    Prefix = Prefix & Left(Body, 1)
                    Body = Right(Body, Len(Body) - 1)
                Loop
                ' The body can only still hold a slash when the call had two of them; a prefix
                ' without a digit then gets "0" appended.
                If Left(Body, 1) = "/" And Not Right(Prefix, 1) Like "#" Then Prefix = Prefix & "0"
                If Len(After) = 1 And IsNumeric(After) Then Prefix = Left(Prefix, Len(Prefix) - 1) & After
                If Right(Prefix, 1) Like "#" Then
                    Return UCase(Prefix)
                ElseIf Len(Prefix) = 2 Then
                    Return Prefix & "0"
                Else
                    Return ""
                End If
            End If
        End If
    End Function

    ''' <summary>
    ''' Rewrites the file with its first line kept in place and every other non-empty line sorted
    ''' with the default string comparer. This assumes a single section whose header is the first
    ''' line. Blank lines are dropped. FileShare.ReadWrite lets the read succeed while other handles
    ''' have the file open. FileMode.Create truncates the file before writing, and text is written
    ''' only when it holds more than whitespace.
    ''' </summary>
    Public Sub SortINIFile(ByVal iniFilePath As String)
        Dim Lines As New List(Of String)
        Dim Content As String
        Dim AllLines() As String
        Dim Entry As String
        Dim Sorted As New StringBuilder

        Using fs As New FileStream(iniFilePath, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
            Using sr As New StreamReader(fs)
                Content = sr.ReadToEnd()
            End Using
        End Using

        ' Lines must end in CR LF for this split to separate them.
        AllLines = Split(Content, Environment.NewLine)
        Dim n As Integer
        ' Starts at 1 because index 0, the section header, is written out first below.
        For n = 1 To UBound(AllLines)
            If AllLines(n) <> "" Then Lines.Add(AllLines(n))
        Next
        Lines.Sort()

        ' Splitting even an empty file yields one element, so AllLines(0) always exists here.
        Sorted.Append(AllLines(0) & Environment.NewLine)
        For Each Entry In Lines
            Sorted.AppendFormat("{0}{1}", Entry, Environment.NewLine)
        Next

        Using fs As New FileStream(iniFilePath, FileMode.Create, FileAccess.ReadWrite, FileShare.ReadWrite)
            If Not String.IsNullOrWhiteSpace(Sorted.ToString()) Then
                Using sw As New StreamWriter(fs)
                    sw.Write(Sorted.ToString())
                End Using
            End If
        End Using
    End Sub

    ''' <summary>
    ''' The key is written first and the file is sorted afterwards, so a new or changed key lands in
    ''' order with the others. Both parameters are ByRef but neither is modified.
    ''' </summary>
    Public Sub SaveSettings(ByRef key As String, ByRef Setting As String)
        Dim FileName As String = iniFileName
        writeIni(FileName, "Settings", key, Setting)
        SortINIFile(FileName)
    End Sub

    ''' <summary>
    ''' ReadIni already returns the default for a missing key; this extra check also substitutes it
    ''' when the key exists with an empty value.
    ''' </summary>
    Public Function GetSettings(ByRef key As String, ByRef defaultsetting As String) As String
        Dim FileName As String = iniFileName
        GetSettings = ReadIni(FileName, "Settings", key, defaultsetting)
        If GetSettings = "" Then GetSettings = defaultsetting
    End Function

    ''' <summary>
    ''' Under Win32 profile API behaviour, the file, section and key are created as needed.
    ''' </summary>
    Public Sub writeIni(ByVal iniFileName As String, ByVal Section As String, ByVal ParamName As String, ByVal ParamVal As String)
        Dim Result As Integer = WritePrivateProfileString(Section, ParamName, ParamVal, iniFileName)
    End Sub

    ''' <summary>
    ''' Fills a buffer of 1024 spaces; the API copies the value into it and returns how many
    ''' characters it wrote, and Left keeps only those. A VB Declare copies a ByVal String buffer
    ''' back after the call, which is why the result shows up in Buffer. Values are limited by the
    ''' buffer size.
    ''' </summary>
    Public Function ReadIni(ByVal IniFileName As String, ByVal Section As String, ByVal ParamName As String, ByVal ParamDefault As String) As String
        Dim Buffer As String = Space(1024)
        Dim Length As Long = GetPrivateProfileString(Section, ParamName, ParamDefault, Buffer, Len(Buffer), IniFileName)
        Return Left(Buffer, Length)
    End Function

    ''' <summary>
    ''' Accepts only a 4- or 6-character locator whose length also equals the length argument. It
    ''' needs two field letters A to R, then two digits, and for 6 characters two subsquare letters
    ''' A to X, without regard to case. "FN31" and "fn31pr" pass; "FN3" and "SN31" fail.
    ''' </summary>
    Public Function IsValidGridCheck(ByVal grid As String, ByVal length As Integer) As Boolean
        IsValidGridCheck = False

        If length <> Len(grid) Then Exit Function
        If length <> 4 AndAlso length <> 6 Then Exit Function

        grid = UCase(grid)
        If Mid(grid, 1, 1) < "A" OrElse Mid(grid, 1, 1) > "R" Then Exit Function
        If Mid(grid, 2, 1) < "A" OrElse Mid(grid, 2, 1) > "R" Then Exit Function
        If Not IsNumeric(Mid(grid, 3, 2)) Then Exit Function
        If Val(Mid(grid, 3, 2)) < 0 OrElse Val(Mid(grid, 3, 2)) > 99 Then Exit Function
        If length = 6 Then
            If Mid(grid, 5, 1) < "A" OrElse Mid(grid, 5, 1) > "X" Then Exit Function
            If Mid(grid, 6, 1) < "A" OrElse Mid(grid, 6, 1) > "X" Then Exit Function
        End If

        IsValidGridCheck = True
    End Function

    ''' <summary>
    ''' Rejects text more likely to be another log field than a callsign. That covers pure numbers,
    ''' lengths outside 3 to 15, signal reports ("5NN" or anything containing "599"), a four-digit
    ''' number followed by Z such as "1200Z", and valid grid locators such as "FN31". What remains
    ''' must have a digit among its first six characters and, once upper-cased, only A to Z, 0 to 9
    ''' and "/". "K1ABC" passes.
    ''' </summary>
    Public Function IsValidCall(ByVal SCall As String) As Boolean
        IsValidCall = False

        If IsNumeric(SCall) Then Exit Function
        If Len(SCall) > 15 Then Exit Function
        If Len(SCall) < 3 Then Exit Function
        If SCall = "5NN" Or SCall = "5nn" Or InStr(SCall, "599") > 0 Then Exit Function
        If Len(SCall) = 5 And IsNumeric(Left(SCall, 4)) And (Right(SCall, 1) = "Z" Or Right(SCall, 1) = "z") Then Exit Function
        If IsValidGridCheck(SCall, Len(SCall)) Then Exit Function
        If Not HasNumber(UCase(SCall)) Then Exit Function
        If Not ValidChars(UCase(SCall)) Then Exit Function

        IsValidCall = True
    End Function

    ''' <summary>
    ''' Only positions 1 to 6 are examined. Mid past the end returns "", which is not numeric, so
    ''' shorter strings are handled; a digit at position 7 or later is not seen.
    ''' </summary>
    Public Function HasNumber(ByVal SCall As String) As Boolean
        Dim I As Integer

        HasNumber = False
        For I = 1 To 6
            If IsNumeric(Mid(SCall, I, 1)) Then HasNumber = True
        Next
    End Function

    ''' <summary>
    ''' Codes 47 to 57 are "/" and 0 to 9, and 65 to 90 are A to Z. Lowercase letters and every
    ''' other character fail, so callers upper-case first.
    ''' </summary>
    Public Function ValidChars(ByVal SCall As String) As Boolean
        Dim I As Integer
        Dim Code As Integer

        ValidChars = True
        For I = 1 To Len(SCall)
            Code = Asc(Mid(SCall, I, 1))
            If Code < 47 Or Code > 90 Then ValidChars = False
            If Code > 57 And Code < 65 Then ValidChars = False
        Next

        ' For a string with no slash and fewer than four characters, two digits among the first
        ' three positions fail it: "1A2" and "A12" are rejected, while "K1A" passes.
        If InStr(SCall, "/") = 0 AndAlso Len(SCall) < 4 Then
            If IsNumeric(Mid(SCall, 1, 1)) And IsNumeric(Mid(SCall, 3, 1)) Then ValidChars = False
            If IsNumeric(Mid(SCall, 2, 1)) And IsNumeric(Mid(SCall, 3, 1)) Then ValidChars = False
        End If
    End Function

    ''' <summary>
    ''' Blocks the calling thread; on the UI thread the window does not repaint until it returns.
    ''' </summary>
    Public Sub sSleep(ByVal lngMilliSec As Long)
        Threading.Thread.Sleep(CInt(lngMilliSec))
    End Sub

    Public LoggedviaMessage5 As Boolean = False
    Public LoggedviaMessage12 As Boolean = False
    Public LoggedviaWSJTSecondary As Boolean = False
    Public LoggedviaJTDXTCP As Boolean = False
    Public LoggedviaJTDXMessage As Boolean = False

    Public Loading As Boolean = False

    Public LogRecord As String = ""
    Public WSJTJTDXLogviaM5 As Boolean = False
    Public WSJTJTDXLogviaM12 As Boolean = False
    Public ADIFStr As String = ""

    ''' <summary>
    ''' Win32 message that asks a window to close, suited to the PostMessage declaration below.
    ''' </summary>
    Public Const WM_CLOSE As Integer = &H10

    Public DefaultFTProgram As String = ""
    Public FTProgram1 As String = ""

    Public MyCall As String = ""

    Public MyCountryPrefix As String = ""

    Public MyContinent As String = ""
    Public MyLocator As String = ""
    Public MyCQZone As String = ""

    Public myITUZone As String = ""

    Public MyLatitude As Double
    Public MyLongitude As Double
    Public HisLatitude As Double
    Public HisLongitude As Double
    Public HisHeading As Single
    Public HisLPHeading As Single
    Public HamQTHUsername As String = ""
    Public HamQTHPassword As String = ""

    Public LOTWUsername As String = ""
    Public LOTWPassword As String = ""

    Public eQslUsername As String = ""
    Public eQslPassword As String = ""
    Public WSJTJTDXConnected As Boolean = False
    Public CurrentRowIndex As Int32

    Public ActiveRadioNr As Short = 0
    Public ActiveRadioFreq As String = ""
    Public ActiveRadioMode As String = ""
    Public ActiveMode As String = ""

    'Flag for lotw attempts
    Public AcceptLOTW As Boolean = False

    'Parsed LOTW string received from net
    Public LoggedLOTWInfo(12) As String
    Public ContactLOTWInfo(12) As String

    Public AlwaysSendtoLOTW As Boolean = False
    Public AlwayssendtoeQsl As Boolean = False
    Public AlwaysSendtoQRZ As Boolean = False
    Public AlwaysSendtoClublog As Boolean = False
    Public AlwaysSendtoHRDLog As Boolean = False
    Public AlwaysUseQRZLookup As Boolean = False
    Public StationCall As String
    Public OpCall As String
    Public WrongCallFixed As Boolean

    Public MapisLoaded As Boolean = False

    Public SManager = New SpotManager

    Public shiftdown As Boolean
    Public ctrldown As Boolean
    Public altDown As Boolean

    Public NewCountryColor As Color

    Public CountryBandColor As Color
    Public CountryModeColor As Color
    Public CountryBandModeColor As Color

    Public NewBandModeColor As Color
    Public NewBandColor As Color
    Public NewModeColor As Color
    Public DupeWorkedBeforeColor As Color

    Public EnableStationBandModeColoring As Boolean = False
    Public EnableStationBandColoring As Boolean = False
    Public EnableStationModeColoring As Boolean = False
    Public EnableCountryBandColoring As Boolean = False
    Public EnableCountryModeColoring As Boolean = False
    Public EnableCountryBandModeColoring As Boolean = False

    Public TelnetRowHighlight As String = ""
    Public CurrentVersion As String = ""
    Public UpdateVersion As String = ""


    Public DXCCRows(50) As String
    Public DXCCColumns(15) As String

    Public Radio1ModeBase As String = ""
    Public Radio2ModeBase As String = ""

    Public DXCCLookupPushVar(1, 3) As String

    Public MMVARIMyCall As String = ""
    Public MMVARIMyName As String = ""
    Public MMVARIMyQTH As String = ""
    Public MMVARIMyCounty As String = ""
    Public MMVARIMyGrid As String = ""
    Public MMVARIMyTenTen As String = ""
    Public MMVARIMyVP As String = ""
    Public MMVARIMyEPC As String = ""
    Public MMVARIMy070 As String = ""

    Public MMVARIMyEmail As String = ""
    Public MMVARIMyWeb As String = ""

    Public MMVARIMacroText As String = ""
    Public CWMacroText As String = ""

    Public MMVARIButtonText As String = ""
    Public CWButtonText As String = ""

    Public MMVARIMacroIndex As Short
    Public CWMacroIndex As Short

    Public ActiveCallsign As String = ""
    Public ContestBand As String = ""
    Public ContestMode As String = ""
    Public ContestName As String = ""

    Public CabrilloName As String = ""

    Public SpecialsColorColor As Color


    Public ContestCategory As String = ""
    Public ContestCategoryOP As String = ""
    Public contestCategoryTIME As String = ""
    Public contestCategoryOVERLAY As String = ""
    Public contestcategoryPOWER As String = ""
    Public contestcategorySTATION As String = ""
    Public contestcategoryTRANSMITTER As String = ""
    Public contestcategoryTRASMITTER As String = ""

    Public MyStationcontest As String = ""
    Public ContestMyANDRESS As String = ""
    Public ContestMyANDRESS_CITY As String = ""
    Public ContestMyANDRESS_State_Province As String = ""
    Public ContestMyAndress_Postal_code As String = ""
    Public ContestMyAndress_Country As String = ""

    Public SentExchange As String = ""
    Public RcvdExchange As String = ""

    Public Points As Integer = 0

    Public CountryPrefix As String = ""
    Public WPXPrefix As String = ""

    '2 dimensional array to hold mult states by band
    Public BandMults(6, 6) As Object

    Public ScoreSummary As String = ""

    'Tablelookup blocking for certain tasks
    '2015 Dec for MMTTY and ts2000 for example
    Public DisableFrequencyTableLookup As Boolean = False

    'Radio response generic to all radio routines
    'needed for multithreading

    Public ResponseStr As String = ""
    Public EmailPassword As String = ""
    Public EmailFrom As String = ""

    Public Rig1 As OmniRig.RigX
    Public Rig2 As OmniRig.RigX

    ''' <summary>
    ''' Each constant is a distinct single bit, so several can be combined with Or and tested with
    ''' And.
    ''' </summary>
    Public Const PM_CW_U As Integer = &H800000
    Public Const PM_CW_L As Integer = &H1000000
    Public Const PM_SSB_U As Integer = &H2000000
    Public Const PM_SSB_L As Integer = &H4000000
    Public Const PM_DIG_U As Integer = &H8000000
    Public Const PM_DIG_L As Integer = &H10000000
    Public Const PM_AM As Integer = &H20000000
    Public Const PM_FM As Integer = &H40000000

    'Win32APIs
    Public Declare Auto Function SetWindowPos Lib "user32" (
                 ByVal hWnd As IntPtr,
                 ByVal hWndInsertAfter As IntPtr,
                 ByVal X As Integer,
                 ByVal Y As Integer,
                 ByVal cx As Integer,
                 ByVal cy As Integer,
                 ByVal uFlags As UInteger) As Boolean

    ''' <summary>
    ''' Win32 rectangle. Width is Right minus Left and height is Bottom minus Top, as SetonTop
    ''' computes them.
    ''' </summary>
    Public Structure RECT
        Dim Left As Integer
        Dim Top As Integer
        Dim Right As Integer
        Dim Bottom As Integer
    End Structure

    ''' <summary>
    ''' Sequential layout with a 128-character inline string, so the field offsets line up with the
    ''' native structure.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential, CharSet:=CharSet.Unicode)>
    Public Structure OSVERSIONINFO
        Public dwOSVersionInfoSize As Integer
        Public dwMajorVersion As Integer
        Public dwMinorVersion As Integer
        Public dwBuildNumber As Integer
        Public dwPlatformId As Integer
        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=128), VBFixedString(128)> Public szCSDVersion As String
        Public wServicePackMajor As Short
        Public wServicePackMinor As Short
        Public wSuiteMask As Short
        Public wProductType As Byte
        Public wReserved As Byte
    End Structure

    ''' <summary>
    ''' Special hWndInsertAfter values for SetWindowPos; SetonTop chooses between them.
    ''' </summary>
    Public Const HWND_TOPMOST As Integer = -1
    Public Const HWND_NOTOPMOST As Integer = -2

    ''' <summary>
    ''' With SWP_NOMOVE and SWP_NOSIZE, SetWindowPos ignores the position and size arguments.
    ''' </summary>
    Public Const SWP_NOSIZE As Integer = &H1
    Public Const SWP_NOMOVE As Integer = &H2
    Public Const SWP_NOACTIVATE As Integer = &H10
    Public Const SWP_SHOWWINDOW As Integer = &H40

    Public Const PI As Double = 3.14159265358979
    ''' <summary>
    ''' Factor from kilometres to miles; DistanceFrom returns kilometres.
    ''' </summary>
    Public Const MilePerKM As Double = 0.621371192237334

    Private OsVersionPlatform As Long
    Private OsVersionMajor As Long
    Private OsVersionMinor As Long
    Private OsVersionBuild As Long
    Private OsVersionName As String

    Public SetFormonTop As Boolean
    Public Declare Auto Function PostMessage Lib "user32.dll" (ByVal hWnd As IntPtr, ByVal Msg As UInt32, ByVal wParam As IntPtr, ByVal lParam As IntPtr) As Boolean

    Friend Declare Function GetWindowRect Lib "user32" (ByVal HWND As Integer, ByRef lpRect As RECT) As Integer

    Public JalnerelRadioModesList As String

    Public arrstr As String
    Public arrWork() As String

    Public M10 As Boolean
    Public M12 As Boolean
    Public M125 As Boolean
    Public M15 As Boolean
    Public M160 As Boolean
    Public M17 As Boolean
    Public M2 As Boolean
    Public M20 As Boolean
    Public M30 As Boolean
    Public M40 As Boolean
    Public M6 As Boolean
    Public M60 As Boolean
    Public M80 As Boolean
    Public CM70 As Boolean

    Public HighlightColor As Color
    Public WaveLocation As String
    Public PlayWaveFiles As Boolean
    Public myForm2 As New Form3
    Public arylstCallWatch As New ArrayList
    Public arylstComments As New ArrayList
    Public arylstHighlightComments As New ArrayList
    ''' <summary>
    ''' Edit-control messages for reading a line and its length through SendMessage.
    ''' </summary>
    Public Const EM_GETLINE As Integer = &HC4
    Public Const EM_LINELENGTH As Integer = &HC1

    'jalnerel cluster
    Public TelnetJALNERELStayAliveCount As Integer
    Public Const StayAliveMinutes As Integer = 9
    Public JalnerelRFFrequency As Double
    Public JalnerelRigMode As String
    Public Const TotalBandIndex As Integer = 30

    Public HostAddress As String
    Public HostDefaultPort As Int32
    Public hostid As String

    Public HostName As String
    Public hostport As Int32
    Public user As String = ""
    Public setspotsdx As String = ""
    Public Password As String = ""
    Public AutoLogin As Boolean
    Public NumberofSpots As Integer

    Public DirectionofSpots As Integer
    Public TelnetJALNERELConnected As Boolean
    Public TabPageCurrentName As String
    Public TabPageCurrentIndex As Integer
    Public ForeColorColor As Color
    Public c As Color
    Public mCol As New List(Of Spot)
    Public frgToolTip As Boolean

    ''' <summary>
    ''' Finds a top-level window whose title contains str as a case-sensitive substring, or whose
    ''' title equals it when ExactMatch is set. The class filter is empty, and every class name
    ''' starts with "", so only the title decides. Returns IntPtr.Zero when nothing matches.
    ''' </summary>
    Public Function FindWindowContaining(ByVal str As String, Optional ByVal ExactMatch As Boolean = False) As IntPtr
        Return SearchForWindow("", str, ExactMatch)
    End Function

    ''' <summary>
    ''' EnumWindows calls sd.EnumWindowsProc once per top-level window before it returns, so
    ''' hWndFound is final on the next line. sd carries the search terms in and the found handle
    ''' out.
    ''' </summary>
    Private Function SearchForWindow(ByVal wndclass As String, ByVal title As String, ByVal exactMatch As String) As IntPtr
        Dim sd As New SearchData With {.Wndclass = wndclass, .Title = title, .ExactMatch = exactMatch}
        EnumWindows(AddressOf sd.EnumWindowsProc, IntPtr.Zero)
        Return sd.hWndFound
    End Function

    ''' <summary>
    ''' Per-search state; its callback method is handed to EnumWindows, which lets it read the terms
    ''' and store the match.
    ''' </summary>
    Private Class SearchData
        ' You supply these.
        Public Wndclass As String
        Public Title As String
        Public ExactMatch As String

        ' SearchForWindow fills these in for you.
        Public hWndFound As IntPtr


        ''' <summary>
        ''' Returning False stops EnumWindows at the first match, so the first window enumerated
        ''' that fits wins.
        ''' </summary>
        Public Function EnumWindowsProc(ByVal hWnd As IntPtr, ByVal lParam As IntPtr) As Boolean
            Dim strTitle As String = ""

            Dim sb_title As New StringBuilder(1024)
            Dim nc As Integer = GetClassName(hWnd, sb_title, sb_title.Capacity)
            ' If the class name does not match, return 
            ' True (non-zero) to continue the search.
            Dim wclr As String = sb_title.ToString()
            If Not (wclr.StartsWith(Me.Wndclass, StringComparison.CurrentCultureIgnoreCase)) Then _
                Return True
            ' Class matches. Get its title.
            sb_title.Clear()
            Dim nt As Integer = GetWindowText(hWnd, sb_title, sb_title.Capacity)

            ' Windows with no title text are passed over.
            If nt <> 0 Then
                strTitle = sb_title.ToString()
                ' Check the title bar text.
                If InStr(strTitle, Me.Title) > 0 Then
                    ' If you want , check for an exact match.
                    If ExactMatch Then
                        ' The exact comparison uses only the text before any null character.
                        If Split(strTitle, vbNullChar)(0) = Me.Title Then
                            ' Tell EnumWindows you have found 
                            ' what you are looking for and to
                            ' stop searching.
                            Me.hWndFound = hWnd
                            Return False
                        End If
                    Else
                        Me.hWndFound = hWnd
                        Return False
                    End If
                End If
            End If
            ' Tell EnumWindows to continue searching.
            Return True

        End Function
    End Class

    Public Declare Function CopyRect Lib "user32" (ByRef lpDestRect As RECT, ByRef lpSourceRect As RECT) As Integer
    Public Declare Function GetVersionExA Lib "kernel32" (ByVal lpVersionInformation As OSVERSIONINFO) As Integer
    Public Declare Function SetForegroundWindow Lib "user32.dll" (
ByVal hwnd As Integer) As Integer

    Public Declare Function GetWindow Lib "user32" (ByVal hWnd As IntPtr, ByVal wCmd As UInt32) As IntPtr

    Public Declare Auto Function GetWindowText Lib "user32" (ByVal hWnd As IntPtr, ByVal lpString As StringBuilder, ByVal capacity As UInt32) As Int32

    Public Declare Function EnumWindows Lib "user32.dll" (ByVal lpEnumFunc As EnumWindowsProc, ByVal lParam As IntPtr) As Boolean

    ''' <summary>
    ''' Signature of the native enumeration callback; returning False ends the enumeration.
    ''' </summary>
    Public Delegate Function EnumWindowsProc(ByVal hWnd As IntPtr, ByVal lParam As IntPtr) As Boolean

    Public Declare Auto Function GetClassName Lib "user32.dll" (ByVal hWnd As IntPtr, ByVal lpClassName As StringBuilder, ByVal nMaxCount As Integer) As Integer

    ''' <summary>
    ''' ANSI profile-string entry points used by ReadIni and writeIni.
    ''' </summary>
    Public Declare Function GetPrivateProfileString Lib "kernel32" Alias "GetPrivateProfileStringA" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpDefault As String, ByVal lpReturnedString As String, ByVal nSize As Integer, ByVal lpFileName As String) As Integer
    Public Declare Function WritePrivateProfileString Lib "kernel32" Alias "WritePrivateProfileStringA" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpString As String, ByVal lpFileName As String) As Integer

    Public Declare Function SendMessage Lib "user32" Alias "SendMessageA" (ByVal hwnd As Long, ByVal wMsg As Long, ByVal wParam As Long, ByVal lParam As String) As Long
    ''' <summary>
    ''' Milliseconds since Windows started, from the multimedia timer.
    ''' </summary>
    Public Declare Function timeGetTime Lib "winmm.dll" () As Long

    Public Declare Sub sapiSleep Lib "kernel32" Alias "Sleep" _
        (ByVal dwMilliseconds As Integer)

    'The Structure Systemtime Does not Format Correctly thru VB6-Code
    Public Structure SYSTEMTIME
        Public wYear As UShort
        Public wMonth As UShort
        Public wDayOfWeek As UShort
        Public wDay As UShort
        Public wHour As UShort
        Public wMinute As UShort
        Public wSecond As UShort
        Public wMilliseconds As UShort
    End Structure
    ''' <summary>
    ''' Fills the structure with the current time in UTC.
    ''' </summary>
    Public Declare Function GetSystemTime Lib "Kernel32.dll" _
    (ByRef lpSystemTime As SYSTEMTIME) As UInteger
    Public Declare Function SetSystemTime Lib "Kernel32.dll" _
    (ByRef lpSystemTime As SYSTEMTIME) As UInteger

    Public Function IsNotObject(ByVal anObj As Object) As Boolean
        Return (anObj Is Nothing)
    End Function


    ''' <summary>
    ''' Appends one ADIF-style field, "&lt;NAME:length&gt;data ", to LogRecord; AppendField("CALL",
    ''' "K1ABC") adds "&lt;CALL:5&gt;K1ABC ". The length is the character count of theData. Nothing
    ''' here clears LogRecord, so a new record must start from an emptied string.
    ''' </summary>
    Public Sub AppendField(ByRef FieldName As String, ByRef theData As String)
        LogRecord = LogRecord & "<" & FieldName & ":" & CStr(Len(theData)) & ">" & theData & " "
    End Sub

    ''' <summary>
    ''' Same layout as AppendField, with a ":D" type indicator after the length, as in
    ''' "&lt;NAME:8:D&gt;data ".
    ''' </summary>
    Public Sub AppendDateField(ByRef FieldName As String, ByRef theData As String)
        LogRecord = LogRecord & "<" & FieldName & ":" & CStr(Len(theData)) & ":D>" & theData & " "
    End Sub

    ''' <summary>
    ''' Produces exactly the same text as AppendField.
    ''' </summary>
    Public Sub AppendModeField(ByRef FieldName As String, ByRef theData As String)
        LogRecord = LogRecord & "<" & FieldName & ":" & CStr(Len(theData)) & ">" & theData & " "
    End Sub

    ''' <summary>
    ''' Scans backwards for the last "\" or "/" and keeps everything up to and including it;
    ''' "A.bat", which has no separator, returns "".
    ''' </summary>
    Public Function File_ParsePath(ByVal path As String) As String
        'on input takes path c:\windows\temp\A.bat
        'on output it outputs the path including the slash at the end c:\windows\temp\
        Dim I As Short
        Dim j As Short

        File_ParsePath = ""

        j = Len(path)
        I = j
        Do While I >= 1
            If Mid(path, I, 1) = "\" Or Mid(path, I, 1) = "/" Then
                If Mid(path, I, 1) = "\" Then
                    File_ParsePath = Left(path, I - 1) & "\"
                Else
                    File_ParsePath = Left(path, I - 1) & "/"
                End If
                Exit Function
            End If
            I = I - 1
        Loop
    End Function

    ''' <summary>
    ''' Reads JalnerelCluster.ini through the three-argument ReadIni, which passes "" as the API
    ''' default; a missing or empty value becomes defaultsetting.
    ''' </summary>
    Public Function GetSettings2(ByRef Key As String, ByRef defaultsetting As String) As String
        Dim FileName As String = My.Application.Info.DirectoryPath & "\JalnerelCluster.ini"
        Dim section As String = "Settings"
        GetSettings2 = ReadIni(FileName, section, Key)
        If GetSettings2 = "" Then
            GetSettings2 = defaultsetting
        End If

    End Function

    ''' <summary>
    ''' Returns "" when the API copies nothing, so a missing key and an empty value look the same.
    ''' strBuff.Length is the 1024-space capacity.
    ''' </summary>
    Public Function ReadIni(ByRef Filename As String, ByRef section As String, ByRef Key As String) As String
        Dim RetVal As Integer
        Dim strBuff As String
        strBuff = Space(1024)
        RetVal = GetPrivateProfileString(section, Key, "", strBuff, strBuff.Length, Filename)
        If RetVal > 0 Then
            Return strBuff.Substring(0, RetVal)
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' Writes to JalnerelCluster.ini: into [Settings] normally, or into [Debug] when Toggle is
    ''' True. Unlike SaveSettings, the file is not re-sorted.
    ''' </summary>
    Public Sub SaveSettings2(ByRef Key As String, ByRef Setting As String, Optional ByRef Toggle As Boolean = False)
        Dim iniFileName As String = ""
        iniFileName = My.Application.Info.DirectoryPath & "\JalnerelCluster.ini"

        If Toggle = False Then

            writeIni(iniFileName, "Settings", Key, Setting)
        Else

            writeIni(iniFileName, "Debug", Key, Setting)
        End If


    End Sub

    ''' <summary>
    ''' Runs action on the control's thread, through InvokeIfRequired, with layout suspended, so
    ''' many child changes cost a single layout pass. ResumeLayout sits in Finally, so layout
    ''' resumes even if action throws. Both ends skip a control that has been disposed, but action
    ''' itself still runs.
    ''' </summary>
    Public Sub DoWhileSuspendLayout(
ByVal target As Control, ByVal action As Action)

        InvokeIfRequired(target, Sub()
                                     Try
                                         If Not target.IsDisposed Then
                                             target.SuspendLayout()
                                         End If
                                         action()
                                     Finally
                                         If Not target.IsDisposed Then
                                             target.ResumeLayout()
                                         End If
                                     End Try
                                 End Sub)

    End Sub

    ''' <summary>
    ''' A control that has a handle but is hidden counts as needing Invoke even on its own thread,
    ''' and Control.Invoke then runs the delegate synchronously there. Without a handle the answer
    ''' is always False.
    ''' </summary>
    Public Function IsInvokeRequired(ByVal control As Control) As Boolean
        ' InvokeIfRequired is needed when Control.Invoke is called before 
        ' the Control's handle is created. You should call IsHandleCreated 
        ' to avoid calling Control.Invoke at least twice. Control.Invoke 
        ' checks for disposed and not created handle anyway. If they are 
        ' not met InvokeRequired is called. If it returns True then Invoke 
        ' or BeginInvoke can be performed, otherwise the action delegate 
        ' is executed on the calling thread (e.g. created in the constructor)
        Return control.IsHandleCreated AndAlso (control.InvokeRequired OrElse Not control.Visible)
    End Function

    ''' <summary>
    ''' Runs action synchronously either way: through Control.Invoke, which blocks until the UI
    ''' thread has run it, or directly on the calling thread.
    ''' </summary>
    Public Sub InvokeIfRequired(ByVal control As Control,
ByVal action As MethodInvoker)

        If IsInvokeRequired(control) Then

            control.Invoke(action)
        Else

            action.Invoke()
        End If

    End Sub

    ''' <summary>
    ''' Late-bound overload for any comparable pair, such as numbers, strings or dates; on a tie b
    ''' is returned. Mixed types follow VB's Object comparison rules, so Max(3, 2.5) gives 3.
    ''' </summary>
    Public Function Max(ByVal a As Object, ByVal b As Object) As Object
        Max = b
        If a > b Then Max = a
    End Function

    ''' <summary>
    ''' Late-bound mirror of Max; on a tie b is returned.
    ''' </summary>
    Public Function Min(ByVal a As Object, ByVal b As Object) As Object
        Min = b
        If a < b Then Min = a
    End Function

    ''' <summary>
    ''' Maps a frequency to a band index through BandFor. 14074 gives 14 from BandFor and index 6,
    ''' and 50313 gives 50 and index 11. Any BandFor result not listed yields 0.
    ''' </summary>
    Public Function BandIndexFor(ByVal Frequency As Double) As Integer
        Select Case BandFor(Frequency)
            Case 1.8
                Return 1
            Case 3.5
                Return 2
            Case 5.0
                Return 3
            Case 7.0
                Return 4
            Case 10.0
                Return 5
            Case 14.0
                Return 6
            Case 18.0
                Return 7
            Case 21.0
                Return 8
            Case 24.0
                Return 9
            Case 28.0 To 29.0
                Return 10
            Case 50.0 To 54.0
                Return 11
            Case 144.0 To 148.0
                Return 12
            Case 222.0 To 225.0
                Return 13
            Case 420.0 To 450.0
                Return 14
            Case Else
                Return 0

        End Select
    End Function

    ''' <summary>
    ''' Integer-divides the input by 1000 (VB's \ rounds to a whole number first) and groups the
    ''' quotient into bands. 3573 gives 3.5, 144174 gives 144, and 14074 gives 14. Quotients outside
    ''' the listed ranges, such as 7 or 14, fall to Case Else and come back unchanged, which is how
    ''' those bands are returned.
    ''' </summary>
    Public Function BandFor(ByVal Frequency As Double) As Single
        Dim Khz As Long

        ' A value too large for Long raises an overflow; Resume Next leaves Khz at 0, so the
        ' result is 0.
        On Error Resume Next
        Khz = Frequency \ 1000
        On Error GoTo 0

        Select Case Khz
            Case 1, 2
                BandFor = 1.8 : Exit Function
            Case 3, 4
                BandFor = 3.5 : Exit Function
            Case 28, 29
                BandFor = 28! : Exit Function
            Case 50 To 54
                BandFor = 50! : Exit Function
            Case 144 To 148
                BandFor = 144! : Exit Function
            Case 222 To 225
                BandFor = 222! : Exit Function
            Case 420 To 450
                BandFor = 420! : Exit Function
            Case 902 To 928
                BandFor = 902! : Exit Function
            Case 1240 To 1300
                BandFor = 1240! : Exit Function
            Case 2300 To 2450
                BandFor = 2300! : Exit Function
            Case 3300 To 3500
                BandFor = 3300! : Exit Function
            Case 5650 To 5925
                BandFor = 5650! : Exit Function
            Case 10000 To 10500
                BandFor = 10000! : Exit Function
            Case 24000 To 24250
                BandFor = 24000! : Exit Function
            Case 47000 To 47200
                BandFor = 47000! : Exit Function
            Case 75500 To 81000
                BandFor = 76000! : Exit Function 'don't use 77500 as border to local repeater pair
            Case 142000 To 149000
                BandFor = 142000! : Exit Function
            Case 241000 To 250000
                BandFor = 241000! : Exit Function
            Case Else
                BandFor = Khz : Exit Function

        End Select
    End Function

    'Draws a line on a form from two points
    'Call DrawLine (Form1, 100, 150, 500, 550)
    Public Function DrawLine(ByVal frm As Form, ByVal x1 As Integer, ByVal y1 As Integer, ByVal x2 As Integer, ByVal y2 As Integer) As Boolean
        Dim g As Graphics = frm.CreateGraphics
        With g
            .DrawLine(New Pen(Color.Black, 2), x1, y1, x2, y2)
        End With
        Return True
    End Function


    '   Returns the band in meters for the given frequency. If the
    '  frequency does not belong to the tracked bands, zero is returned.
    Public Function MeterBandFor(ByVal Frequency As Double) As Integer
        Select Case BandFor(Frequency)
            Case 1.8
                Return 160
            Case 3.5
                Return 80
            Case 7.0
                Return 40
            Case 10.0
                Return 30
            Case 14.0
                Return 20
            Case 18.0
                Return 17
            Case 21.0
                Return 15
            Case 24.0
                Return 12
            Case 28.0
                Return 10
            Case 50.0 To 54.0
                Return 6
            Case 70.0
                Return 4
            Case 144.0 To 148.0
                Return 2
            Case 222.0 To 225.0
                Return 1
            Case 420.0 To 450.0
                Return 70
            Case 902.0 To 928.0
                Return 35
            Case 1240.0 To 1300.0
                Return 23
            Case 2300.0 To 2450.0
                Return 13
            Case 3300.0 To 3500.0
                Return 9
            Case 5650.0 To 5925.0
                Return 6
            Case 10000.0 To 10500.0
                Return 3
            Case 24000.0 To 24250.0
                Return 1
            Case 47000.0 To 47200.0
                Return 1
            Case 75500.0 To 81000.0
                Return 0
            Case 142000.0 To 149000.0
                Return 0
            Case 241000.0 To 250000.0
                Return 0
            Case Else
                Return 0

        End Select
    End Function


    ''' <summary>
    ''' Reads UTC from GetSystemTime and builds "year-month-day hour:minute:second" without zero
    ''' padding. On return, VB converts that string to a DateTime using current-culture parsing.
    ''' Milliseconds are dropped.
    ''' </summary>
    Public Function GMTNow() As DateTime
        Dim ST As SYSTEMTIME

        GetSystemTime(ST)
        'Note here I use String concatenation to build a full date
        Return CStr(CUInt(ST.wYear)) & "-" &
               CStr(CUInt(ST.wMonth)) & "-" &
               CStr(CUInt(ST.wDay)) & " " &
               CStr(CUInt(ST.wHour)) & ":" &
               CStr(CUInt(ST.wMinute)) & ":" &
               CStr(CUInt(ST.wSecond))
    End Function

    ''' <summary>
    ''' Characters are compared one at a time, so a multi-character delimiter never matches and the
    ''' whole string comes back. "  K1ABC  14074" with a space gives "K1ABC", and "a,b,c" with ","
    ''' gives "a".
    ''' </summary>
    Public Function FirstToken(ByVal aString As String, Optional ByVal delimiter As String = " ") As String
        Dim StrLength As Long
        Dim I As Long
        Dim theString As String
        ' Return the first token in a delimited string. A single word is
        ' considered a token if aString contins just one token. For strings
        ' containing no delimiter, or a null string the result is the whole
        ' input string.

        theString = aString
        ' With spaces as the delimiter the purpose of this function
        ' is to remove redundant (e.g. double) spacing as well,
        ' therefore we trim all spaces first.

        If (delimiter = " ") Then theString = Trim(aString)
        StrLength = Len(theString)

        For I = 1 To StrLength
            If (Mid(theString, I, 1) = delimiter) Then
                theString = Mid(theString, 1, I - 1)
                Exit For
            End If
        Next I
        If (delimiter = " ") Then
            FirstToken = Trim(theString)
        Else
            FirstToken = theString
        End If
        Exit Function

    End Function

    ''' <summary>
    ''' Format treats ":" as the culture's time separator, so a culture that uses "." there would
    ''' print "12.30.00"; the replacement turns those dots back into colons.
    ''' </summary>
    Public Function uTS(ByVal aDate As Date) As String
        Dim Result As String

        Result = Format(aDate, "yyyy-MM-dd HH:mm:ss")
        Result = ReplaceAll(Result, ".", ":")
        uTS = Result
    End Function

    ''' <summary>
    ''' Null or empty input is returned as it is; otherwise every occurrence is replaced,
    ''' case-sensitively.
    ''' </summary>
    Public Function ReplaceAll(ByVal aStr As String, ByVal OldStr As String, ByVal NewStr As String) As String
        If String.IsNullOrEmpty(aStr) Then Return aStr

        Return aStr.Replace(OldStr, NewStr)
    End Function

    '
    ' ------------------------------------------------------------------
    '                   GENERIC, OS-SPECIFIC
    ' ------------------------------------------------------------------
    '
    ' Shows an open or save dialog and returns the chosen file.
    ' When AllowMultipleFiles is true, the result is a
    ' comma-delimited list of the chosen files.

    Public Function ChooseFilteredFile(ByVal str As String,
           Optional ByVal FileName As String = "",
           Optional ByVal IsSaveNotUsed As Boolean = False,
           Optional ByVal InitialDir As String = "",
           Optional ByVal TitleStr As String = "Choose a File",
           Optional ByVal CheckFile As Boolean = False,
           Optional ByVal CheckFileOverWrite As Boolean = False,
           Optional ByVal AllowMultipleFiles As Boolean = False) As String

        Dim FileDlg As FileDialog
        Dim lAns As String
        Dim iFile As Integer
        Dim FileArray() As String

        ChooseFilteredFile = ""
        lAns = ""
        iFile = 0
        FileArray = Nothing

        Try
            ' Save mode and multi-select exclude each other, so save mode always takes the
            ' single-file branch below.
            If CheckFileOverWrite = True Then
                AllowMultipleFiles = False
            End If

            ' Default to the startup folder
            If InitialDir = "" Then InitialDir = Application.StartupPath

            If CheckFileOverWrite = True Then
                FileDlg = New SaveFileDialog
            Else
                FileDlg = New OpenFileDialog
            End If

            Using FileDlg
                With FileDlg
                    .Title = TitleStr
                    .CheckFileExists = CheckFile
                    .InitialDirectory = InitialDir
                    .Filter = str
                    .FilterIndex = 1
                    .FileName = FileName

                    ' Multiselect exists only on OpenFileDialog, hence the cast, which holds
                    ' because save mode has been ruled out here.
                    If CheckFileOverWrite = False Then CType(FileDlg, OpenFileDialog).Multiselect = AllowMultipleFiles
                End With

                ' FileNames holds one entry in single-select mode and every pick in multi-select
                ' mode.
                If FileDlg.ShowDialog = DialogResult.OK Then
                    FileArray = FileDlg.FileNames
                End If
            End Using

            ' Nothing here means the dialog was not confirmed with OK.
            If IsNothing(FileArray) Then
                Return ""
            End If


            ChooseFilteredFile = ""

            ' if MultiSelect = true then FileArray contains
            ' several files. Convert to comma-delimited string
            ' for return.
            If AllowMultipleFiles Then
                For iFile = 0 To UBound(FileArray)
                    ' Blank names are skipped and the rest are joined with commas in the order
                    ' FileNames gives them.
                    If Len(Trim(FileArray(iFile))) > 0 Then
                        If Len(ChooseFilteredFile) = 0 Then
                            ChooseFilteredFile = FileArray(iFile)
                        Else
                            ChooseFilteredFile = ChooseFilteredFile & "," & FileArray(iFile)
                        End If
                    End If
                Next
            Else
                If Len(FileArray(0)) = 0 Then
                    Return ""
                End If

                If CheckFileOverWrite And File.Exists(FileArray(0)) Then
                    lAns = MsgBox(FileArray(0) & " already exists." & vbCr & vbCr & "Overwrite File?", MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2)
                    If lAns <> vbYes Then Return ""

                End If

                ChooseFilteredFile = FileArray(0)
            End If

            ' For Windows 10 bug with file browser
            ChDir(Application.StartupPath)

            Return ChooseFilteredFile
        Catch Ex As Exception
            DebugLog("Module1.ChooseFilteredFile Error", Ex.Message & vbNewLine & Ex.StackTrace)

            Return ""
        End Try


    End Function

    ''' <summary>
    ''' Removes only the first occurrence of aChar: "A.B" gives "AB" and "AB." gives "AB". When
    ''' aChar is absent the result is "" rather than aStr, and RemoveChars uses that as its stop
    ''' signal.
    ''' </summary>
    Public Function RemoveChar(ByVal aStr As String, ByVal aChar As String) As String
        Dim Posit As Integer

        RemoveChar = ""

        Posit = InStr(aStr, aChar)

        If Posit > 0 Then
            RemoveChar = Mid(aStr, 1, Posit - 1)
            If Posit < Len(aStr) Then
                RemoveChar = RemoveChar &
                               Mid(aStr, Posit + 1)
            End If
        End If
    End Function

    ''' <summary>
    ''' Removes occurrences one at a time until RemoveChar signals that none are left by returning
    ''' "". "A.B.C" with "." goes to "AB.C", then "ABC", then stops and returns "ABC". Input without
    ''' aChar comes back unchanged, and a single character equal to aChar gives "".
    ''' </summary>
    Public Function RemoveChars(ByVal aStr As String, ByVal aChar As String) As String
        Dim lastString As String

        If (Len(aStr) = 1) And (aStr = aChar) Then
            Return ""
        End If

        RemoveChars = aStr

        lastString = RemoveChar(aStr, aChar)
        Do While Len(lastString) > 0
            RemoveChars = lastString
            lastString = RemoveChar(RemoveChars, aChar)
        Loop
    End Function


    ''' <summary>
    ''' Formats with two decimals and forces "." as the decimal mark: in a culture with a comma
    ''' decimal, 3.14159 formats as "3,14" and is returned as "3.14".
    ''' </summary>
    Public Function uNum(ByVal aNum As Object) As String
        Return Replace(Format(aNum, "0.00"), ",", ".")
    End Function

    ''' <summary>
    ''' Parses with Val, which reads leading digits with "." as the decimal mark and stops at the
    ''' first other character. "1,5" becomes 1 and returns "1.00", and text with no number gives
    ''' "0.00".
    ''' </summary>
    Public Function uNum(ByVal aNum As String) As String
        Dim theNum As Double

        theNum = Val(aNum)
        Return Replace(Format(theNum, "0.00"), ",", ".")
    End Function


    ''' <summary>
    ''' Rewrites a portable callsign so that variants compare equal. CallExceptions strips operating
    ''' suffixes on both sides of the slash, helped by a swap and a swap back, and CtNormalization
    ''' then puts a short or digit-bearing part first. "K1ABC/P" becomes "K1ABC", "K1ABC/KH6"
    ''' becomes "KH6/K1ABC", and "PA/K1ABC" stays as it is. Strings of four characters or fewer, or
    ''' without a slash, are returned unchanged.
    ''' </summary>
    Public Function NormalizeCall(ByVal SCall As String) As String
        Dim TempStr As String

        NormalizeCall = SCall
        If Len(SCall) <= 4 Then
            Exit Function
        End If

        If InStr(SCall, "/") = 0 Then
            Exit Function
        End If

        TempStr = CallExceptions(SCall)

        ' A leading "M/" or "MM/" is not moved to the end, where CallExceptions would strip it as
        ' a "/M" or "/MM" suffix; "M/K1ABC" therefore ends as "M/K1ABC".
        If Left(SCall, 2) <> "M/" And Left(SCall, 3) <> "MM/" Then
            TempStr = SwapCall(TempStr)
            TempStr = CallExceptions(TempStr)
        End If

        ' Restores the original order, or for the M/ case moves the prefix to the end, before
        ' CtNormalization decides the final order.
        TempStr = SwapCall(TempStr)
        NormalizeCall = CtNormalization(TempStr)
    End Function


    '
    '  This function manages callsign exceptions.
    '
    '  Operating suffixes such as /P, /M, /QRP are stripped, a numeric
    '  suffix after "/" is removed or folded into the callsign.
    '
    '  Parameter: SCall - the callsign to be examined and treated
    '  Return:    the callsign without its extension
    '

    Public Function CallExceptions(ByVal SCall As String) As String
        Dim pos As Integer
        Dim TempNum As String = ""

        ' A purely numeric tail of two or more characters after the first slash is cut off
        ' together with the slash, so "DL1ABC/12" becomes "DL1ABC". A single digit fails the
        ' position test and is left to the Select below.
        If InStr(SCall, "/") > 0 Then
            If InStr(SCall, "/") < SCall.Length - 1 Then
                If IsNumeric(Mid(SCall, InStr(SCall, "/") + 1, SCall.Length)) Then
                    SCall = Left(SCall, InStr(SCall, "/") - 1)
                End If
            End If
        End If
        ' Each suffix is tested once, in this order, so stacked suffixes depend on their order.
        ' "K1ABC/QRP/P" loses "/P" and then "/QRP" and becomes "K1ABC", whereas "K1ABC/P/QRP"
        ' loses only "/QRP" and ends as "K1ABC/P".
        If Right(SCall, 1) = "/" Then SCall = Left(SCall, Len(SCall) - 1)
        If Right(SCall, 2) = "/P" Then SCall = Left(SCall, Len(SCall) - 2)
        If Right(SCall, 2) = "-#" Then SCall = Left(SCall, Len(SCall) - 2)
        If Right(SCall, 2) = "/B" Then SCall = Left(SCall, Len(SCall) - 2)
        If Right(SCall, 2) = "/A" Then SCall = Left(SCall, Len(SCall) - 2)
        If Right(SCall, 2) = "/E" Then SCall = Left(SCall, Len(SCall) - 2)  'isole estere
        If Right(SCall, 2) = "/J" Then SCall = Left(SCall, Len(SCall) - 2)  'Giappone
        If Right(SCall, 2) = "/M" Then SCall = Left(SCall, Len(SCall) - 2)  'Mobile
        If Right(SCall, 2) = "/N" Then SCall = Left(SCall, Len(SCall) - 2)
        If Right(SCall, 2) = "/T" Then SCall = Left(SCall, Len(SCall) - 2)  'telegrafista cw
        If Right(SCall, 3) = "/MM" Then SCall = Left(SCall, Len(SCall) - 3) 'Maritimo
        If Right(SCall, 3) = "/AM" Then SCall = Left(SCall, Len(SCall) - 3) 'Aeronautico
        If Right(SCall, 4) = "/QRP" Then SCall = Left(SCall, Len(SCall) - 4)
        If Right(SCall, 4) = "/BCN" Then SCall = Left(SCall, Len(SCall) - 4)
        If Right(SCall, 4) = "/ROK" Then SCall = Left(SCall, Len(SCall) - 4)
        ' A single-digit suffix is folded in. Scanning from right to left, TempNum ends as the
        ' text before the leftmost digit at position 2 or later, and it is inserted between the
        ' slash and the digit. "K2ABC/4" reaches the "2", takes "K" and becomes "K2ABC/K4". With
        ' no such digit, TempNum stays "" and the call keeps its form.
        Select Case Right(SCall, 2)
            Case "/0", "/1", "/2", "/3", "/4", "/5", "/6", "/7", "/8", "/9"
                For pos = Len(SCall) - 2 To 2 Step -1
                    If IsNumeric(Mid(SCall, pos, 1)) Then TempNum = Mid(SCall, 1, pos - 1)
                Next pos

                SCall = Left(SCall, Len(SCall) - 1) & TempNum & Right(SCall, 1)
        End Select
        Return SCall
    End Function

    ''' <summary>
    ''' Orders the two halves around the first slash. The part after the slash moves to the front
    ''' when it is not empty, is shorter than the part before, and either has at most two characters
    ''' or contains a digit (HasNumber). "K1ABC/KH6" becomes "KH6/K1ABC", while "K1ABC/ABC" stays as
    ''' it is.
    ''' </summary>
    Private Function CtNormalization(ByVal SCall As String) As String
        Dim sizeStr As Integer

        sizeStr = InStr(SCall, "/")
        If sizeStr > 0 Then
            Dim Pre As String = Left(SCall, sizeStr - 1)
            Dim Post As String = Right(SCall, Len(SCall) - sizeStr)
            If Len(Post) > 0 And Len(Pre) > Len(Post) And (Len(Post) <= 2 Or HasNumber(Post)) Then
                Return Post & "/" & Pre
            Else
                Return Pre & "/" & Post
            End If
        Else
            Return SCall
        End If
    End Function

    '
    '  Swap the callsign to follow a homogeneous behavior.
    '
    '  Return the swapped callsign.
    '
    Private Function SwapCall(ByVal SCall As String) As String
        Dim sizeStr As Long

        SwapCall = SCall

        sizeStr = InStr(SCall, "/")

        If sizeStr > 0 Then
            SwapCall = Right(SCall, Len(SCall) - sizeStr) & "/" & Left(SCall, sizeStr - 1)
        End If
    End Function


    ''' <summary>
    ''' Expects full Hz digits. "14.074.000" and "14,074,000" both become 14074 kHz and give "20M".
    ''' Text that reads below every band as Hz digits is kHz typed into the FreqID box ("7010",
    ''' "7010.5") and is read as kHz. "14.074" becomes 14.074 kHz and gives "".
    ''' </summary>
    Public Function GetBandForFrequency(ByVal Frequency As String) As String
        'Frequency is given in Hz; separators are removed first
        Dim freq As Double
        ' Taken before the dots and commas are stripped, so kHz text still parses as kHz with the
        ' culture decimal mark intact.
        Dim typedKhz As String = Replace(Frequency, thousandSeparator, "")

        Frequency = Replace(Frequency, ",", "")
        Frequency = Replace(Frequency, ".", "")

        GetBandForFrequency = ""

        On Error GoTo PopError

        ' Text that CDbl cannot parse jumps to PopError, and the function returns "". A frequency
        ' inside none of the ranges below, such as 5357000, also returns "".
        freq = CDbl(Frequency) / 1000
        If freq < 1800 Then freq = CDbl(typedKhz)

        If freq >= 1800 And freq <= 2000 Then
            Return "160M"
        ElseIf freq >= 3500 And freq <= 4000 Then
            Return "80M"
        ElseIf freq >= 7000 And freq <= 7300 Then
            Return "40M"
        ElseIf freq >= 10100 And freq <= 10150 Then
            Return "30M"
        ElseIf freq >= 14000 And freq <= 14350 Then
            Return "20M"
        ElseIf freq >= 18068 And freq <= 18168 Then
            Return "17M"
        ElseIf freq >= 21000 And freq <= 21450 Then
            Return "15M"
        ElseIf freq >= 24890 And freq <= 24990 Then
            Return "12M"
        ElseIf freq >= 28000 And freq <= 29700 Then
            Return "10M"
        ElseIf freq >= 50000 And freq <= 54000 Then
            Return "6M"
        ElseIf freq >= 144000 And freq <= 148000 Then
            Return "2M"
        ElseIf freq >= 420000 And freq <= 450000 Then
            Return "70CM"
        End If

        Exit Function

PopError:

    End Function


    '
    ' DebugLog queues a debug line and writes it to the debug file
    '
    Public Sub DebugLog(ByVal Title As String, ByVal Setting As String)
        Dim MString As String
        MString = Title & " = " & Setting
        DebugList.Enqueue(MString)
        If Not ProcessingDebug Then
            DebugPrint()
        End If
    End Sub

    ''' <summary>
    ''' Opens the file in append mode for each line and closes it straight away, so every line is on
    ''' disk before the next one is taken. The ASCII encoding writes characters outside ASCII as
    ''' "?". An exception ends the drain with a message box.
    ''' </summary>
    Private Sub DebugPrint()
        Dim MString As String = ""
        Dim lOpen As IO.StreamWriter

        Try
            While DebugList.Count > 0
                ProcessingDebug = True
                MString = DebugList.Dequeue()
                lOpen = New IO.StreamWriter(DebugLogFilename, True, System.Text.Encoding.ASCII)
                lOpen.WriteLine($"{DateTime.Now.ToString()} - {MString}{""}")
                lOpen.Close()
            End While
            ProcessingDebug = False
        Catch ex As Exception
            MsgBox("DebugLog Error!" & ex.Message & vbNewLine & ex.StackTrace)
        End Try


    End Sub

    '
    '  This method returns the longitude (in degrees) of the input grid, or 0 if the argument is invalid.
    '
    '  Parameter: grid - grid locator (4 or 6 characters),
    '
    '  Return:    double value in range [-180,180]
    '
    Public Function LongFromGrid(ByVal grid As String) As Double
        Dim field As String
        Dim square As String
        Dim subsquare As String
        Dim Result As Double
        Dim SubValue As Double
        Dim ssquare As Double
        Dim grid2 As String

        grid2 = UCase(Trim(grid))
        If Len(grid2) < 4 Then
            LongFromGrid = 0
        Else
            field = Left(grid2, 1)
            square = Mid(grid2, 3, 1)

            ' Each field letter spans 20 degrees and each square digit 2 degrees.
            Result = (Asc(field) - Asc("A")) * 20 + Val(square) * 2

            ' A 4-character locator uses the letter M, index 12, giving 12/12 = 1 degree, the
            ' middle of the 2-degree square. With five or more characters, the subsquare letter
            ' divided by 12 plus 1/24 centres the value.
            If Len(grid2) < 5 Then
                subsquare = "M"
                ssquare = 0
            Else
                subsquare = Mid(grid2, 5, 1)
                ssquare = 1 / 24
            End If

            SubValue = (Asc(subsquare) - Asc("A")) / 12 + ssquare

            'The return value must be in degrees:
            Result = 180 - (Result + SubValue)

            Return Result

        End If

    End Function


    '
    '  This method returns the latitude (in degrees) of the input grid, or 0 if the argument is invalid.
    '
    '  Parameter: grid - grid locator (4 or 6 characters),
    '
    '  Return:    double value in range [-90,90]
    '
    Public Function LatFromGrid(ByVal grid As String) As Double
        Dim field As String
        Dim square As String
        Dim subsquare As String
        Dim Result As Double
        Dim SubValue As Double
        Dim ssquare As Double
        Dim grid2 As String

        grid2 = UCase(Trim(grid))
        If Len(grid2) < 4 Then
            LatFromGrid = 0
        Else
            field = Mid(grid2, 2, 1)
            square = Mid(grid2, 4, 1)

            ' Latitude fields span 10 degrees and squares 1 degree.
            Result = (Asc(field) - Asc("A")) * 10 + Val(square) * 1

            If Len(grid2) < 6 Then
                subsquare = "M"
                ssquare = 0
            Else
                subsquare = Mid(grid2, 6, 1)
                ssquare = 1 / 48
            End If

            SubValue = (Asc(subsquare) - Asc("A")) / 24 + ssquare

            'The return value must be in degrees:
            Result = Result + SubValue - 90
            Return Result
        End If

    End Function

    ''' <summary>
    ''' Stores State in SetFormonTop, then sets or clears the window's always-on-top state. The
    ''' rectangle is read and passed along, but SWP_NOMOVE and SWP_NOSIZE make SetWindowPos keep the
    ''' current position and size, and SWP_SHOWWINDOW also shows the window. The empty handler
    ''' swallows errors.
    ''' </summary>
    Public Sub SetonTop(ByVal State As Boolean, ByVal hwnd As Long)
        Dim rct As RECT
        Dim rct2 As RECT
        Dim sTopMostState As Boolean = True
        On Error GoTo errHandler
        SetFormonTop = State
        Call GetWindowRect(hwnd, rct)
        Call CopyRect(rct2, rct)
        Select Case State
            Case sTopMostState
                SetWindowPos(hwnd, HWND_TOPMOST, rct2.Left, rct2.Top,
                rct2.Right - rct2.Left, rct2.Bottom - rct2.Top,
                SWP_NOMOVE Or SWP_NOSIZE Or SWP_SHOWWINDOW)

            Case Else
                SetWindowPos(hwnd, HWND_NOTOPMOST, rct2.Left, rct2.Top,
                rct2.Right - rct2.Left, rct2.Bottom - rct2.Top,
                SWP_NOMOVE Or SWP_NOSIZE Or SWP_SHOWWINDOW)
        End Select
        Exit Sub
errHandler:

    End Sub

    ''' <summary>
    ''' The dialog always opens at the startup folder, and Dir is returned only when the dialog is
    ''' cancelled or yields an empty path. Errors return "".
    ''' </summary>
    Public Function BrowseforFolder(ByVal Dir As String) As String
        Dim Diaresult As DialogResult ' Dialog result from the select folder dialog
        Dim FSelectFolder As FolderBrowserDialog = New FolderBrowserDialog()
        Dim txt1 As String = ""
        Dim P As String = ""

        BrowseforFolder = ""

        On Error GoTo OpenErrorHandler

        P = Dir
        FSelectFolder.SelectedPath = Application.StartupPath
        Diaresult = FSelectFolder.ShowDialog()
        If Diaresult = DialogResult.OK Then
            txt1 = FSelectFolder.SelectedPath.ToString
        End If
        If txt1 = "" Then txt1 = P

        Return txt1
OpenErrorHandler:
    End Function


    ''' <summary>
    ''' Creates each missing folder along path, one level at a time, and returns True once the last
    ''' level exists. A trailing "\" is added so the final segment is included. Resume Next ignores
    ''' MkDir errors for levels that already exist, and each level is then checked with the
    ''' late-bound Scripting.FileSystemObject. An unknown drive, or a level that is neither a drive
    ''' nor a folder, returns False. "C:\a\b" visits "C:\", "C:\a\" and "C:\a\b\".
    ''' </summary>
    Public Function BuildPath(ByVal path As String) As Boolean
        Dim ct As Long
        Dim pthxx As String
        Dim fx As Object

        pthxx = ""
        On Error Resume Next
        fx = CreateObject("Scripting.FileSystemObject")
        If fx.DriveExists(fx.GetDriveName(path)) = False Then Exit Function
        path = path & IIf(Right(path, 1) = "\", "", "\")
        ct = InStr(path, "\")
        Do While ct
            pthxx = pthxx & Left(path, ct)
            path = Mid(path, ct + 1)
            MkDir(pthxx)
            If fx.DriveExists(pthxx) = False And fx.FolderExists(pthxx) = False Then Exit Function
            ct = InStr(path, "\")
        Loop
        BuildPath = True
        Exit Function
    End Function

    ''' <summary>
    ''' Returns -1 for an empty list. Otherwise it returns intIndex, raised to at least 0, while
    ''' intIndex + 1 is below Count - 1, and the last index in every other case. With 5 items, 2
    ''' gives 2, 3 and 4 give 4, and -1 gives 0. A runtime error returns 0.
    ''' </summary>
    Public Function ListRepositionB(ByVal lstCtrl As ListBox, ByVal intIndex As Integer) As Integer
        ListRepositionB = 0

        On Error GoTo ListError

        If lstCtrl.Items.Count = 0 Then
            Return -1
        End If

        intIndex = intIndex + 1
        If intIndex < (lstCtrl.Items.Count - 1) Then
            intIndex = intIndex - 1
            If intIndex > 0 Then
                Return intIndex
            Else
                Return 0
            End If
        Else
            Return lstCtrl.Items.Count - 1
        End If

ListError:

    End Function

    ''' <summary>
    ''' Returns the initial great-circle bearing from point 1 to point 2 in degrees on a sphere. d
    ''' is the central angle from the spherical law of cosines, and the bearing comes from the
    ''' cosine rule in the spherical triangle. With the west-positive longitudes of LongFromGrid, a
    ''' negative sine of lon2 - lon1 means the target lies east, so the angle is used directly (0 to
    ''' 180); otherwise it is mirrored to 360 minus the angle.
    ''' </summary>
    Public Function Bearing(ByVal lat1 As Double, ByVal lon1 As Double, ByVal lat2 As Double, ByVal lon2 As Double) As Double
        'lat1, lon1, lat2, lon2 in decimal degrees, e.g. 40 degrees 36 minutes = 40.6
        'Non 3D model

        lat1 = PI * lat1 / 180
        lon1 = PI * lon1 / 180
        lat2 = PI * lat2 / 180
        lon2 = PI * lon2 / 180

        Dim sinLat1 As Double = Math.Sin(lat1)
        Dim sinLat2 As Double = Math.Sin(lat2)
        Dim cosLat1 As Double = Math.Cos(lat1)
        Dim cosLat2 As Double = Math.Cos(lat2)
        Dim cosLng As Double = Math.Cos(lon1 - lon2)

        Dim d As Double

        d = ArcCos(sinLat1 * sinLat2 + cosLat1 * cosLat2 * cosLng)

        If (Math.Sin(lon2 - lon1) < 0) Then
            Bearing = 360 / (2 * PI) * ArcCos((sinLat2 - sinLat1 * Math.Cos(d)) / (Math.Sin(d) * cosLat1))
        Else

            Bearing = 360 / (2 * PI) * (2 * PI - ArcCos((sinLat2 - sinLat1 * Math.Cos(d)) / (Math.Sin(d) * cosLat1)))

        End If

        ' Identical points make sin(d) and the numerator both 0, so the quotient is NaN. The
        ' fallback points due south when the start lies further north, and due north otherwise.
        If Double.IsNaN(Bearing) Then
            If lat1 > lat2 Then
                Bearing = 180
            Else
                Bearing = 0
            End If
        End If

        ' Values that would round to 360 are reported as 0.
        If Bearing > 359.5 Then
            Bearing = 0
        End If

        Return Bearing

    End Function

    ''' <summary>
    ''' Computes the arccosine from the identity acos(x) = atan(-x / sqrt(1 - x²)) + pi/2, where
    ''' 2·atan(1) is pi/2. At x = ±1 the root is 0, so it is nudged to 1e-8 to avoid dividing by
    ''' zero; x = 1 then gives about 0 and x = -1 about pi.
    ''' </summary>
    Public Function ArcCos(ByVal X As Double) As Double
        Dim P As Double
        P = Math.Sqrt(-X * X + 1)
        On Error GoTo 0
        If P = 0 Then P = 0.00000001
        Return Math.Atan(-X / P) + 2 * Math.Atan(1)
    End Function

    ''' <summary>
    ''' Returns the great-circle distance in kilometres from the spherical law of cosines, and 0
    ''' directly for identical points. Since pi radians span half the circumference, 20016·d/pi
    ''' converts the angle, so d = pi/2 gives 10008 km. Multiply by MilePerKM for miles.
    ''' </summary>
    Public Function DistanceFrom(ByVal alat As Double, ByVal alon As Double,
                                       ByVal blat As Double, ByVal blon As Double) As Double
        Dim d As Double


        If alat = blat And alon = blon Then Return 0



        Dim lat1, lon1, lat2, lon2 As Double

        lat1 = PI * alat / 180
        lon1 = PI * alon / 180

        lat2 = PI * blat / 180
        lon2 = PI * blon / 180

        Dim sinLat1 As Double = Math.Sin(lat1)
        Dim sinLat2 As Double = Math.Sin(lat2)
        Dim cosLat1 As Double = Math.Cos(lat1)
        Dim cosLat2 As Double = Math.Cos(lat2)
        Dim cosLng As Double = Math.Cos(lon2 - lon1)

        'central angle in radians
        d = ArcCos(sinLat1 * sinLat2 + cosLat1 * cosLat2 * cosLng)

        ' 20016 km is half the earth's circumference
        Return 20016 * d / PI
    End Function

    ''' <summary>
    ''' Calls action on each item in enumeration order; an exception from action propagates and ends
    ''' the loop.
    ''' </summary>
    Public Sub ForEach(Of T)(ByVal enumeration As IEnumerable(Of T),
     ByVal action As Action(Of T))

        For Each item As T In enumeration
            action(item)
        Next
    End Sub

    ''' <summary>
    ''' Builds a 6-character locator from a latitude and a west-positive longitude; Long1 = 180 -
    ''' Longitude inverts LongFromGrid. The square digit is read from the number's text just before
    ''' decimalSeparator, so the result relies on that separator matching how the Double converts to
    ''' text. Whole-number values take their last digit and subsquare "A".
    ''' </summary>
    Public Function GridfromLatLon(ByVal Latitude As Double, ByVal Longitude As Double) As String

        Dim Long1 As Double
        Dim Lat1 As Double
        Dim LongField As String
        Dim LatField As String
        Dim Lat2 As String
        Dim Long2 As String
        Dim Lat3 As String
        Dim Long4 As String
        Dim Result As String
        Dim Left2DecLat As Integer
        Dim Left2DecLong As Integer


        ' Shifts latitude to 0 to 180 and longitude to 0 to 360, so letter indexes start at 0,
        ' which is "A" (code 65).
        Lat1 = 90 + Latitude
        Long1 = 180 - Longitude

        Long1 = Long1 / 2
        Long1 = Long1 / 10

        LongField = Chr(CInt(Int(Long1) + 65))

        Long1 = Long1 * 10

        ' The square digit is the digit before the decimal point of Long1 (53.646 gives "3"). The
        ' fraction times 24 picks the subsquare: 0.646 * 24 = 15.5, truncated to 15, gives "P".
        If InStr(Long1, decimalSeparator) Then
            Left2DecLong = InStr(Long1, decimalSeparator)
            Long4 = Mid(Long1, (Left2DecLong - 1), 1)
            Long1 = Long1 - Int(Long1)
            Long1 = Long1 * 24
            Long2 = Chr(CInt(Int(Long1) + 65))
        Else
            Long4 = Right(Long1, 1)
            Long2 = "A"
        End If

        ' Latitude trace for 41.729: 131.729/10 = 13.17 gives "N"; back at 131.729, the digit
        ' before the separator is "1"; and 0.729 × 24 = 17.5 gives "R". Together with longitude
        ' 72.708 this yields "FN31PR".
        Lat1 = Lat1 / 10

        LatField = Chr(CInt(Int(Lat1) + 65))

        Lat1 = Lat1 * 10

        If InStr(Lat1, decimalSeparator) Then
            Left2DecLat = InStr(Lat1, decimalSeparator)
            Lat3 = Mid(Lat1, (Left2DecLat - 1), 1)
            Lat1 = Lat1 - Int(Lat1)
            Lat1 = Lat1 * 24
            Lat2 = Chr(CInt(Int(Lat1) + 65))
        Else
            Lat3 = Right(Lat1, 1)
            Lat2 = "A"
        End If

        Result = LongField & LatField & Long4 & Lat3 & Long2 & Lat2

        Return Result

    End Function


    ''' <summary>
    ''' Compares after trimming and upper-casing. Accepts the US state codes in the first list and
    ''' the Canadian codes in the second, including the longer forms NWT, PEI, GTA, ONE, ONN and
    ''' ONS; anything else, including "", is False.
    ''' </summary>
    Public Function IsStateorProv(ByVal State As String) As Boolean

        Select Case UCase(Trim(State))

            Case "AK", "AL", "AR", "AZ", "CT", "CO", "DE", "GA", "HI", "IA", "ID", "IL", "IN", "KS", "KY",
"LA", "MD", "ME", "MI", "MN", "MO", "MS", "MT", "NC", "ND", "NE", "NH", "NM", "NV", "OH", "OK",
"OR", "RI", "SC", "SD", "TN", "UT", "VA", "VT", "WI", "WY", "WV", "MA", "NY", "PA", "WA", "FL",
"NJ", "TX", "CA"
                Return True


            Case "AB", "BC", "LB", "MB", "NB", "NF", "NL", "NS", "NT", "NWT", "NU", "ON", "PE", "PEI", "QC", "SK", "YT", "GTA", "ONE", "ONN", "ONS"
                Return True

            Case Else
                Return False

        End Select
    End Function

    ''' <summary>
    ''' Accepts 1 to 40 as text, with an optional leading zero for 1 to 9, after trimming
    ''' surrounding spaces. "0", "00", "41" and "007" are False.
    ''' </summary>
    Public Function isValidCQZone(ByVal Zone As String) As Boolean
        Select Case UCase(Trim(Zone))

            Case "1", "01", "2", "02", "3", "03", "4", "04", "5", "05", "6", "06", "7", "07", "8", "08", "9", "09", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40"
                Return True

            Case Else
                Return False

        End Select
    End Function

End Module
