Imports System.IO

''' <summary>
''' A profile's ini file ([Section] key=value), read whole at creation and written back on Dispose
''' when a value changed. Used by tsetting (Read/Save) and the PSK setup window.
''' </summary>
Public Class IniFiles
    Implements IDisposable

    Private ReadOnly fileName As String
    Private ReadOnly sections As New Dictionary(Of String, Dictionary(Of String, String))(StringComparer.OrdinalIgnoreCase)
    Private ReadOnly order As New List(Of String)
    Private changed As Boolean

    Public Sub New(ByVal fileName As String)
        Me.fileName = fileName
        If fileName = "" OrElse Not File.Exists(fileName) Then Return
        Dim current As Dictionary(Of String, String) = Nothing
        For Each raw As String In File.ReadAllLines(fileName)
            Dim line As String = raw.Trim
            If line.StartsWith("[") And line.EndsWith("]") Then
                current = Section(line.Substring(1, line.Length - 2))
            ElseIf current IsNot Nothing AndAlso line.Contains("=") AndAlso Not line.StartsWith(";") Then
                Dim p As Integer = line.IndexOf("=")
                current(line.Substring(0, p).Trim) = line.Substring(p + 1).Trim
            End If
        Next
    End Sub

    Private Function Section(ByVal name As String) As Dictionary(Of String, String)
        Dim s As Dictionary(Of String, String) = Nothing
        If Not sections.TryGetValue(name, s) Then
            s = New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
            sections.Add(name, s)
            order.Add(name)
        End If
        Return s
    End Function

    Public Function GetString(ByVal sectionName As String, ByVal key As String, ByVal defaultValue As String) As String
        Dim s As Dictionary(Of String, String) = Nothing
        Dim v As String = Nothing
        If sections.TryGetValue(sectionName, s) AndAlso s.TryGetValue(key, v) Then Return v
        Return defaultValue
    End Function

    Public Function GetInteger(ByVal sectionName As String, ByVal key As String, ByVal defaultValue As Integer) As Integer
        Dim v As Integer
        If Integer.TryParse(GetString(sectionName, key, ""), v) Then Return v
        Return defaultValue
    End Function

    Public Function GetBoolean(ByVal sectionName As String, ByVal key As String, ByVal defaultValue As Boolean) As Boolean
        Dim v As String = GetString(sectionName, key, "")
        Dim b As Boolean
        If Boolean.TryParse(v, b) Then Return b
        Dim n As Integer
        If Integer.TryParse(v, n) Then Return n <> 0
        Return defaultValue
    End Function

    Public Sub WriteString(ByVal sectionName As String, ByVal key As String, ByVal value As String)
        Section(sectionName)(key) = If(value, "")
        changed = True
    End Sub

    Public Sub WriteInteger(ByVal sectionName As String, ByVal key As String, ByVal value As Integer)
        WriteString(sectionName, key, value.ToString)
    End Sub

    Public Sub WriteBoolean(ByVal sectionName As String, ByVal key As String, ByVal value As Boolean)
        WriteString(sectionName, key, value.ToString)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If Not changed OrElse fileName = "" Then Return
        Dim dir As String = Path.GetDirectoryName(fileName)
        If dir <> "" Then Directory.CreateDirectory(dir)
        Using w As New StreamWriter(fileName, False)
            For Each name As String In order
                w.WriteLine("[" & name & "]")
                For Each kv In sections(name)
                    w.WriteLine(kv.Key & "=" & kv.Value)
                Next
            Next
        End Using
        changed = False
    End Sub
End Class

''' <summary>Choices stored in the PSK profile (tsetting.Radio).</summary>
Public Class BaseSettings
    ''' <summary>The CAT program reached over DDE: CI-V Commander or Ham Radio Deluxe.</summary>
    Public Enum RADIO
        COMMANDER = 0
        HRD = 1
    End Enum
End Class
