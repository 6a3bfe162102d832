Imports System.Net
Imports System.Net.Sockets
Imports System.Runtime.Remoting.Contexts
Imports System.Threading


Public Class TCPClient1
    Dim tcpClnt As TcpClient
    Dim networkStream As NetworkStream

    'Delegate and event declarations
    Public Delegate Sub ReceiveEventHandler(msg As String)
    Public Delegate Sub DisconnectedEventHandler()
    Public Event Receive As ReceiveEventHandler
    Public Event Disconnected As DisconnectedEventHandler

    'Property variables
    Private mIpAddr As String
    Private mPort As Integer
    Private mMessage As String

    'Thread
    Private ctThread As Thread
    Private infiniteCounter As Integer
    Private CloseStream As Boolean

    'Receiving class level variables
    Private arData(1024) As Byte           'Received data buffer
    Private objText As New System.Text.StringBuilder 'contains received data

    'Properties
    Public Property IpAddr() As String
        Get
            Return mIpAddr
        End Get
        Set
            mIpAddr = Value
        End Set
    End Property

    Public Property Port() As Integer
        Get
            Return mPort
        End Get
        Set
            mPort = Value
        End Set
    End Property

    Public ReadOnly Property IsOpen() As Boolean
        Get
            If (tcpClnt Is Nothing) = True Then
                Return False
            Else
                ' Connected reflects the last socket operation, not the live link state.
                Return tcpClnt.Connected
            End If
        End Get
    End Property

    Public ReadOnly Property Message() As String
        Get
            Return mMessage
        End Get
    End Property


    Public ReadOnly Property LocalIp() As String
        Get
            Dim hostName As String = Dns.GetHostName()
            Dim ipe As IPHostEntry = Dns.GetHostEntry(hostName)
            Dim ip As IPAddress() = ipe.AddressList
            ' This takes the first host address, which may be an IPv6 address.
            Return ip(0).ToString
        End Get
    End Property

    Public Function Connect() As Boolean
        Try
            tcpClnt = New TcpClient
            tcpClnt.Connect(mIpAddr, mPort)
            networkStream = tcpClnt.GetStream()
            ' Reads 1024 bytes at a time into arData. Rcv restarts the read after each chunk.
            tcpClnt.GetStream.BeginRead(arData, 0, 1024, AddressOf Rcv, Nothing)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function Disconnect() As Boolean
        Try
            ' If Connect was never called, tcpClnt is Nothing. The exception is caught and False
            ' is returned.
            tcpClnt.GetStream.Close()
            tcpClnt.Close()
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function Send(txtMsg As String) As Boolean
        Try
            txtMsg = txtMsg & vbCrLf    'i.e. message has to always end with a newline character
            ' ASCII encoding turns any non-ASCII character into "?".
            tcpClnt.GetStream.Write(System.Text.Encoding.ASCII.GetBytes(txtMsg), 0, System.Text.Encoding.ASCII.GetBytes(txtMsg).Length)
            Return True
        Catch ex As Exception
            ' With no Return on this path, Send yields False after raising Disconnected.
            tcpClnt.Close()
            RaiseEvent Disconnected()
        End Try
    End Function
    ''' <summary>
    ''' infiniteCounter is reset to 1 on every pass, so the loop runs until disconnect, CloseStream
    ''' or an exception.
    ''' </summary>
    Public Sub getMessage()
        Try

            infiniteCounter = 1
            Do
                infiniteCounter = 1
                If Not tcpClnt.Connected Then
                    tcpClnt.Close()
                    RaiseEvent Disconnected()
                    Exit Do
                End If

                networkStream = tcpClnt.GetStream
                Dim bytesFrom(10024) As Byte
                Dim dataFromClient As String
                Dim bufferSize As Integer = 0
                bufferSize = CInt(tcpClnt.ReceiveBufferSize)
                While Not networkStream.DataAvailable
                    If Not networkStream.CanRead Then
                        tcpClnt.Close()
                        RaiseEvent Disconnected()
                        Exit Do
                    End If
                    If Not tcpClnt.Connected Then
                        tcpClnt.Close()
                        RaiseEvent Disconnected()
                        Exit Do
                    End If
                    If CloseStream = True Then
                        Exit Do
                    End If
                    Thread.Sleep(200)
                End While
                Dim countRead As Integer = networkStream.Read(bytesFrom, 0, bufferSize)
                ' Only the bytes read are decoded, so the string carries no trailing NUL
                ' characters.
                dataFromClient = CStr(System.Text.Encoding.ASCII.GetString(bytesFrom, 0, countRead))

                mMessage = dataFromClient

                System.Diagnostics.Debug.Print(mMessage)

                RaiseEvent Receive(mMessage)
                Thread.Sleep(200)
                infiniteCounter += 1
            Loop While infiniteCounter <= 2
        Catch ex As Exception
            tcpClnt.Close()
            RaiseEvent Disconnected()
        End Try
    End Sub

    ''' <summary>
    ''' This runs on a thread-pool thread, so Receive and Disconnected handlers that touch controls
    ''' must marshal to the UI thread.
    ''' </summary>
    Private Sub Rcv(ar As IAsyncResult)
        Dim bytesread As Integer
        Try
            'Is connection open
            If Not tcpClnt.Connected Then Exit Sub
            'If connection is open, read data until the buffer is empty

            SyncLock (tcpClnt.GetStream)
                bytesread = tcpClnt.GetStream.EndRead(ar)
            End SyncLock

            ' A zero-byte read means the remote side closed the connection, so the read chain ends
            ' here.
            If bytesread = 0 Then
                'Connection is broken
                RaiseEvent Disconnected()
                Exit Sub
            End If

            'Read data into the text buffer
            BuildString(arData, 0, bytesread)

            'Start a new asychronous read into databuffer
            SyncLock (tcpClnt.GetStream)
                ' The next read is started only after this chunk has been raised, so chunks arrive
                ' one at a time and in order.
                tcpClnt.GetStream.BeginRead(arData, 0, 1024, AddressOf Rcv, Nothing)
            End SyncLock

        Catch ex As Exception
            RaiseEvent Disconnected()
        End Try
    End Sub

    Private Sub BuildString(Bytes() As Byte, ByVal offset As Integer, ByVal count As Integer)
        ' A new builder for each chunk means nothing carries over. One Receive may hold part of a
        ' line or several lines.
        objText = New System.Text.StringBuilder
        Dim datSingleChar As String
        'Reads chars from byte buffer until count number of characters have been read
        For i As Integer = offset To (offset + count - 1)
            ' Each byte becomes the character with that code, with no line splitting.
            datSingleChar = ChrW(Bytes(i))
            objText.Append(datSingleChar)
        Next

        RaiseEvent Receive(objText.ToString)
    End Sub
End Class
