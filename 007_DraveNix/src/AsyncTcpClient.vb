Imports System.Net
Imports System.Net.Sockets
Imports System.Threading
Imports System.Text

Friend Class AsyncTcpClient

    Private Shared connectDone As New ManualResetEvent(False)
    Private Shared sendDone As New ManualResetEvent(False)
    Private Shared receiveDone As New ManualResetEvent(False)
    ' ManualResetEvent instances signal completion.
    Private appendMethod As Action(Of String)

    Private client As System.Net.Sockets.Socket
    Private syncLockObject As New Object
    Private IsAsyncClientShuttingDown As Boolean = False
    Private ipAddress As IPAddress = Nothing
    Private remoteEP As IPEndPoint = Nothing

    Public Function TryConnect(ByVal hostname As String, ByVal port As Integer, ByVal connectionTimeOutInSeconds As Integer, ByVal receiveCallback As Action(Of String)) As Boolean

        appendMethod = receiveCallback

        Try
            ' Establish the remote endpoint for the socket.
            Dim ipAddress As IPAddress = Nothing
            Dim remoteEP As IPEndPoint = Nothing

            ' The endpoint is always loopback; hostname is used only in trace messages.
            ipAddress = IPAddress.Loopback '**************************************
            remoteEP = New IPEndPoint(ipAddress, port)

            ' Connect to the remote endpoint.
            connectDone.Reset()
            client = New Socket(remoteEP.AddressFamily, SocketType.Stream, ProtocolType.Tcp)

            Dim iar = client.BeginConnect(remoteEP, New AsyncCallback(AddressOf ConnectCallback), client)
            ' Waits with no time limit for the connect attempt to finish; the timed wait below
            ' then gives ConnectCallback time to run.
            iar.AsyncWaitHandle.WaitOne()

            iar.AsyncWaitHandle.Dispose()
            ' The timeout is in seconds, converted to milliseconds, so 5 gives 5000.
            connectDone.WaitOne(connectionTimeOutInSeconds * 1000)

            ' Success is judged only by Socket.Connected, not by whether connectDone was signalled
            ' within the timeout.
            If Not Me.IsConnected Then
                PrintTrace("Connection to {0} failed.", hostname)
                Me.Close()
                Return False
            End If

            PrintTrace("AsyncTcpClient.Main: Connected to {0}.", client.RemoteEndPoint)

            ' Blocks until the first chunk arrives or the receive fails, so TryConnect does not
            ' return before the server sends something.
            Receive(client)

            Return True

        Catch ex As Exception
            PrintTrace("There was an error to connect to {0}. {1}", hostname, ex)
            Me.Close()
            Return False
        End Try

    End Function


    Public Sub Close()

        SyncLock syncLockObject
            Try
                ' Return inside Try still runs Finally, so client becomes Nothing on every path.
                If Not Me.IsConnected Then
                    If client IsNot Nothing Then client.Close()
                    PrintTrace("AsyncTcpClient.Close: Already closed.")
                    Return
                End If

                PrintTrace("AsyncTcpClient.Close: Closing connection.")
                ' Set before Shutdown so a receive callback completing because of it takes the
                ' shutdown branch.
                IsAsyncClientShuttingDown = True

                client.Shutdown(SocketShutdown.Both)

                sSleep(1000)

                client.Close()

                PrintTrace("AsyncTcpClient.Close: Closed connection.")

            Catch ex As Exception
                PrintTrace("AsyncTcpClient.Close: Closing connection failed with {0}.", ex)
            Finally
                ' If there was an error killing the connection, we want to clean up.
                client = Nothing
            End Try
        End SyncLock
    End Sub


    Private Sub ConnectCallback(ByVal ar As IAsyncResult)

        Try
            ' Retrieve the socket from the state object.
            Dim client As Socket = CType(ar.AsyncState, Socket)

            ' Complete the connection.
            client.EndConnect(ar)

            PrintTrace("AsyncTcpClient.ConnectCallback: Connected.")
            ' Signal that the connection has been made. (connectDone.Set())

        Catch ex As Exception
            PrintTrace("AsyncTcpClient.ConnectCallback: Connection failed with {0}.", ex)
            ' Signal that the connect failed. Don't reset the connectDone, so that our timeout doesn't block too long.
        Finally
            ' Set on both success and failure so the timed wait in TryConnect is released either
            ' way.
            connectDone.Set()
        End Try

    End Sub


    Private Sub Receive(ByVal client As Socket)

        Dim state As StateObject

        Try
            ' Create the state object.
            state = New StateObject
            state.workSocket = client

            If Not Me.IsConnected Then
                Exit Sub
            End If

            PrintTrace("AsyncTcpClient.Receive: Starting to receive from {0}.",
                       client.RemoteEndPoint)

            ' Begin receiving the data from the remote device.
            Dim se = client.BeginReceive(state.buffer,
                            0,
                            StateObject.BufferSize,
                            SocketFlags.None,
                            AddressOf ReceiveCallback, state)

            se.AsyncWaitHandle.WaitOne()
            se.AsyncWaitHandle.Dispose()
        Catch ex As Exception
            PrintTrace("AsyncTcpClient.ConnectCallback: Connection failed with {0}.", ex)
        End Try


    End Sub

    Private Sub ReceiveCallback(ByVal ar As IAsyncResult)
        ' Static, so it is shared by all calls and all instances; it holds a reference to the
        ' latest buffer, not a copy.
        Static PrevData(-1) As Byte
        ' Get the async object and socket
        Dim state As StateObject = CType(ar.AsyncState, StateObject)
        Dim handler As Socket = state.workSocket
        Dim content As String
        Dim bytesRead As Integer
        Dim se As IAsyncResult


        ' Cleanly shut down the connection.
        Try


            If (IsShuttingDown OrElse IsAsyncClientShuttingDown) AndAlso Me.IsConnected Then
                PrintTrace("AsyncTcpClient.ReceiveCallback: Shutting down connection to {0}.", handler.RemoteEndPoint)
                handler.EndReceive(ar)
                handler.Shutdown(SocketShutdown.Both)
                Exit Sub
            End If

            If IsNotObject(handler) Then
                PrintTrace("AsyncTcpClient.ReceiveCallback: Client object is Nothing (1).")
                Exit Sub
            End If

            If Not Me.IsConnected Then
                PrintTrace("AsyncTcpClient.ReceiveCallback: client is not connected (1).")
                Exit Sub
            End If

            'bytesRead holds the number of bytes that were read.
            bytesRead = handler.EndReceive(ar)

            If (bytesRead > 0) Then
                PrevData = state.buffer

                ' At most 1024 bytes per call; a line split across reads arrives in two calls and
                ' must be joined by the callback. Bytes above 127 decode as '?'.
                content = System.Text.Encoding.ASCII.GetString(PrevData, 0, bytesRead)

                ' Runs on the socket's callback thread, not the UI thread.
                appendMethod.Invoke(content)

                'Get the rest of the data.
                se = handler.BeginReceive(state.buffer, 0, StateObject.BufferSize, SocketFlags.None, AddressOf ReceiveCallback, state)

                ' This thread stays blocked until the next chunk arrives.
                se.AsyncWaitHandle.WaitOne()
                se.AsyncWaitHandle.Dispose()

            Else
                ' all the data has arrived, and the final call is made to the async callback
                PrintTrace("AsyncTcpClient.ReceiveCallback: bytesRead was '{0}'. Host likely shutdown.", bytesRead)

                ' Zero bytes read means the remote side closed its end.
                Me.Close()
            End If

        Catch ex As Exception
            Debug.Print("ReceiveCallback() Exception" & ex.Message)
            Me.Close()
        End Try
    End Sub


    Private Sub SendCallback(ByVal ar As IAsyncResult)

        Try
            ' Retrieve the socket from the state object.
            Dim client As Socket = CType(ar.AsyncState, Socket)

            'If the socket closed in the meantime, stop here.
            If Not Me.IsConnected Then
                Exit Sub
            End If

            ' Complete sending the data to the remote device.
            Dim bytesSent As Integer = client.EndSend(ar)

        Catch ex As Exception
            PrintTrace("SendCallback() Exception" & ex.Message)
        Finally
            ' Signal that the send attempt has finished, whether or not it succeeded.
            sendDone.Set()
        End Try
    End Sub 'SendCallback


    Public Sub Senddata(ByVal aMsg As String)
        'sends data

        'If the socket closed in the meantime, stop here.
        If Not Me.IsConnected Then
            Exit Sub
        End If

        Try 'to send data

            ' Nothing is appended, so the caller supplies any line terminator; characters outside
            ' ASCII are sent as '?'.
            Dim byteData() As Byte = System.Text.Encoding.ASCII.GetBytes(aMsg)

            'Verify connection state before sending.
            If Not Me.IsConnected Then
                MsgBox("Not connected to cluster.", MsgBoxStyle.Exclamation, "Not Connected")
            End If
            'Begin sending the data to the remote device.
            sendDone.Reset()
            client.BeginSend(byteData, 0, byteData.Length, SocketFlags.None, New AsyncCallback(AddressOf SendCallback), client)

        Catch ex As SocketException
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Telnet Connection Closed")

            Exit Sub
        Catch ex As Exception 'to send data
            PrintTrace("Senddata() Exception" & ex.Message)
            Exit Sub
        End Try
        'Wait for the data to be sent

        sendDone.WaitOne()

    End Sub

    ''' <summary>
    ''' Socket.Connected reflects the last I/O operation, so a dropped peer is only noticed after a
    ''' send or receive.
    ''' </summary>
    Friend ReadOnly Property IsConnected As Boolean
        Get
            Return client IsNot Nothing AndAlso client.Connected
        End Get
    End Property


End Class

''' <summary>
''' One instance per receive chain; its 1024-byte buffer is reused for every BeginReceive.
''' </summary>
Public Class StateObject
    ' Client socket.
    Public workSocket As Socket = Nothing
    ' Size of receive buffer.
    Public Const BufferSize As Integer = 1024
    ' Receive buffer.
    Public buffer(BufferSize - 1) As Byte
    ' Received data string.
    Public sb As New StringBuilder
End Class
