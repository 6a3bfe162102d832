' Stand-in for norvanco.http.MultipartForm (outside code, not on NuGet): the members Club Log's upload
' (ClubLog.UploadToClubLog) calls. sendFile posts the fields and the file as multipart/form-data with .NET's own
' HttpClient and returns "<status code> - <reply body>" (" - <message>" when no reply came), the form the caller reads.
Imports System.Collections.Generic
Imports System.IO
Imports System.Net.Http

Public Class MultipartForm
    Private ReadOnly mUrl As String
    Private ReadOnly mFields As New List(Of KeyValuePair(Of String, String))

    Public Sub New(url As String)
        mUrl = url
    End Sub

    Public Sub setField(name As String, value As String)
        mFields.Add(New KeyValuePair(Of String, String)(name, value))
    End Sub

    Public Function sendFile(fieldName As String, filePath As String) As String
        Try
            Using client As New HttpClient(), form As New MultipartFormDataContent()
                For Each f In mFields
                    form.Add(New StringContent(If(f.Value, "")), f.Key)
                Next
                form.Add(New ByteArrayContent(File.ReadAllBytes(filePath)), fieldName, Path.GetFileName(filePath))
                Using resp As HttpResponseMessage = client.PostAsync(mUrl, form).Result
                    Return CInt(resp.StatusCode).ToString() & " - " & resp.Content.ReadAsStringAsync().Result
                End Using
            End Using
        Catch ex As Exception
            Return " - " & ex.Message
        End Try
    End Function
End Class
