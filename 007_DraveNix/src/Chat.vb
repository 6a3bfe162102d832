Imports System.Net
Imports System.Net.Sockets
Imports System.Text

''' <summary>
''' Utility - "CHAT ROOM" window: short text lines between stations over UDP. A line is sent as
''' "CALL: text" to the address and port in Settings.ini (ChatIpAddress, default 127.0.0.1;
''' ChatIpPort, default 55104); lines arriving on that port are listed.
''' </summary>
Public Class Chat
    Inherits Form

    Friend WithEvents TxtLines As New TextBox
    Friend WithEvents TxtMessage As New TextBox
    Friend WithEvents BtnSend As New Button
    Private Listener As UdpClient

    Public Sub New()
        Text = "Chat Room"
        ClientSize = New Size(420, 300)
        TxtLines.Multiline = True
        TxtLines.ReadOnly = True
        TxtLines.ScrollBars = ScrollBars.Vertical
        TxtLines.SetBounds(8, 8, 404, 250)
        TxtMessage.SetBounds(8, 266, 320, 24)
        BtnSend.Text = "Send"
        BtnSend.SetBounds(334, 265, 78, 26)
        Controls.AddRange(New Control() {TxtLines, TxtMessage, BtnSend})
        AcceptButton = BtnSend
    End Sub

    Private ReadOnly Property ChatPort As Integer
        Get
            Return CInt(Val(GetSettings("ChatIpPort", "55104")))
        End Get
    End Property

    Private Sub Chat_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Listener = New UdpClient(ChatPort)
            Listener.BeginReceive(AddressOf LineReceived, Nothing)
        Catch ex As SocketException
            TxtLines.AppendText("Port " & ChatPort & " is in use: " & ex.Message & vbCrLf)
        End Try
    End Sub

    Private Sub LineReceived(ar As IAsyncResult)
        Dim remote As New IPEndPoint(IPAddress.Any, 0)
        Dim data As Byte()
        Try
            data = Listener.EndReceive(ar, remote)
        Catch ex As ObjectDisposedException
            Exit Sub
        End Try
        Dim line As String = Encoding.UTF8.GetString(data)
        BeginInvoke(Sub() TxtLines.AppendText(line & vbCrLf))
        Listener.BeginReceive(AddressOf LineReceived, Nothing)
    End Sub

    Private Sub BtnSend_Click(sender As Object, e As EventArgs) Handles BtnSend.Click
        If TxtMessage.Text.Trim = "" Then Exit Sub
        Dim data As Byte() = Encoding.UTF8.GetBytes(MyCall & ": " & TxtMessage.Text)
        Using sender2 As New UdpClient()
            sender2.Send(data, data.Length, GetSettings("ChatIpAddress", "127.0.0.1"), ChatPort)
        End Using
        TxtMessage.Clear()
    End Sub

    Private Sub Chat_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        If Listener IsNot Nothing Then Listener.Close()
    End Sub
End Class
