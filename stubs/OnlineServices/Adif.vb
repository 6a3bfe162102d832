' ADIF records as the stand-in servers read and store them: a record is a list of (TAG, value) pairs.
Public Class AdifRecord
    Public ReadOnly Fields As New List(Of KeyValuePair(Of String, String))

    Default Public Property Item(tag As String) As String
        Get
            For Each f In Fields
                If f.Key.Equals(tag, StringComparison.OrdinalIgnoreCase) Then Return f.Value
            Next
            Return ""
        End Get
        Set(value As String)
            For i As Integer = 0 To Fields.Count - 1
                If Fields(i).Key.Equals(tag, StringComparison.OrdinalIgnoreCase) Then
                    Fields(i) = New KeyValuePair(Of String, String)(Fields(i).Key, value)
                    Return
                End If
            Next
            Fields.Add(New KeyValuePair(Of String, String)(tag.ToUpperInvariant(), value))
        End Set
    End Property

    ''' <summary>Same contact: call, date, start minute, band and mode.</summary>
    Public Function SameQso(o As AdifRecord) As Boolean
        Return Me("CALL").Equals(o("CALL"), StringComparison.OrdinalIgnoreCase) AndAlso Me("QSO_DATE") = o("QSO_DATE") AndAlso
            Left(Me("TIME_ON"), 4) = Left(o("TIME_ON"), 4) AndAlso Me("BAND").Equals(o("BAND"), StringComparison.OrdinalIgnoreCase) AndAlso
            Me("MODE").Equals(o("MODE"), StringComparison.OrdinalIgnoreCase)
    End Function

    Public Shared Function Field(tag As String, value As String) As String
        Return "<" & tag & ":" & value.Length & ">" & value
    End Function

    ''' <summary>One record on one line, ending in &lt;EOR&gt;.</summary>
    Public Function ToLine() As String
        Dim sb As New StringBuilder()
        For Each f In Fields
            sb.Append(Field(f.Key, f.Value)).Append(" ")
        Next
        Return sb.Append("<EOR>").ToString()
    End Function

    ''' <summary>Reads every record after the header (if any); field lengths are honoured, case is ignored.</summary>
    Public Shared Function Parse(text As String) As List(Of AdifRecord)
        Dim list As New List(Of AdifRecord)
        If text Is Nothing Then Return list
        Dim pos As Integer = 0
        Dim eoh As Integer = text.IndexOf("<EOH>", StringComparison.OrdinalIgnoreCase)
        If eoh >= 0 Then pos = eoh + 5
        Dim rec As New AdifRecord
        Do
            Dim lt As Integer = text.IndexOf("<"c, pos)
            If lt < 0 Then Exit Do
            Dim gt As Integer = text.IndexOf(">"c, lt)
            If gt < 0 Then Exit Do
            Dim spec() As String = text.Substring(lt + 1, gt - lt - 1).Split(":"c)
            pos = gt + 1
            If spec(0).Equals("EOR", StringComparison.OrdinalIgnoreCase) Then
                If rec.Fields.Count > 0 Then list.Add(rec)
                rec = New AdifRecord
            ElseIf spec.Length >= 2 AndAlso IsNumeric(spec(1)) Then
                Dim n As Integer = Math.Min(CInt(spec(1)), text.Length - pos)
                rec.Fields.Add(New KeyValuePair(Of String, String)(spec(0).ToUpperInvariant(), text.Substring(pos, n)))
                pos += n
            End If
        Loop
        Return list
    End Function
End Class

''' <summary>What a service was sent: store\&lt;name&gt;.adi, one record a line, kept across restarts.</summary>
Public Class RecordStore
    Private ReadOnly mFile As String

    Public Sub New(name As String)
        mFile = Path.Combine(StoreDir, name & ".adi")
    End Sub

    Public Function All() As List(Of AdifRecord)
        SyncLock GetType(RecordStore)
            If Not File.Exists(mFile) Then Return New List(Of AdifRecord)
            Return AdifRecord.Parse(File.ReadAllText(mFile))
        End SyncLock
    End Function

    Public Sub Add(r As AdifRecord)
        SyncLock GetType(RecordStore)
            File.AppendAllText(mFile, r.ToLine() & vbCrLf)
        End SyncLock
    End Sub
End Class
