' Stand-in for Chilkat.Upload (a commercial library, not on NuGet): the members eQSL's upload (EQSL.UploadEQSLFile)
' calls. It posts the added fields and files as multipart/form-data with .NET's own HttpClient, in the background,
' and keeps the reply for the caller to read.
Imports System.Collections.Generic
Imports System.IO
Imports System.Net.Http
Imports System.Threading.Tasks

Public Class Upload
    Public Property VerboseLogging As Boolean
    Public Property Hostname As String = ""
    Public Property Ssl As Boolean
    Public Property Port As Integer = 80
    Public Property IdleTimeoutMs As Integer = 60000
    Public Property Path As String = "/"

    Public ReadOnly Property UploadInProgress As Boolean
        Get
            Return mTask IsNot Nothing AndAlso Not mTask.IsCompleted
        End Get
    End Property
    Public Property UploadSuccess As Boolean
    Public Property ResponseStatus As Integer
    Public Property ResponseHeader As String = ""
    Public Property ResponseBodyStr As String = ""
    Public Property LastErrorText As String = ""

    Private ReadOnly mParams As New List(Of KeyValuePair(Of String, String))
    Private ReadOnly mFiles As New List(Of KeyValuePair(Of String, String))
    Private mTask As Task

    Public Sub AddParam(name As String, value As String)
        mParams.Add(New KeyValuePair(Of String, String)(name, value))
    End Sub

    Public Sub AddFileReference(name As String, filePath As String)
        mFiles.Add(New KeyValuePair(Of String, String)(name, filePath))
    End Sub

    Public Sub SleepMs(ms As Integer)
        Threading.Thread.Sleep(ms)
    End Sub

    ''' <summary>Starts the POST and returns at once; UploadInProgress is True until the reply is in.</summary>
    Public Function BeginUpload() As Boolean
        UploadSuccess = False
        Dim url As String = If(Ssl, "https://", "http://") & Hostname & ":" & Port & Path
        mTask = Task.Run(Sub() DoUpload(url))
        Return True
    End Function

    Private Sub DoUpload(url As String)
        Try
            Using client As New HttpClient()
                client.Timeout = TimeSpan.FromMilliseconds(Math.Max(IdleTimeoutMs, 1000))
                Using form As New MultipartFormDataContent()
                    For Each p In mParams
                        form.Add(New StringContent(p.Value), p.Key)
                    Next
                    For Each f In mFiles
                        form.Add(New ByteArrayContent(File.ReadAllBytes(f.Value)), f.Key, IO.Path.GetFileName(f.Value))
                    Next
                    Using resp As HttpResponseMessage = client.PostAsync(url, form).Result
                        ResponseStatus = CInt(resp.StatusCode)
                        ResponseHeader = resp.Headers.ToString()
                        ResponseBodyStr = resp.Content.ReadAsStringAsync().Result
                        ' The request went through and a reply came back, whatever its status.
                        UploadSuccess = True
                    End Using
                End Using
            End Using
        Catch ex As Exception
            LastErrorText = ex.ToString()
            UploadSuccess = False
        End Try
    End Sub
End Class
