' Stand-in for NDde's DdeClient. DDE (Dynamic Data Exchange) is a Windows messaging service and
' there is no DDE server (CI-V Commander, Ham Radio Deluxe) here: Connect fails with a
' DdeException as the real client does when the server is not running. Only the members the
' program calls are present.
Imports System.ComponentModel

Namespace Client

    Public Class DdeClient
        Implements IDisposable

        Public Event Advise As EventHandler(Of DdeAdviseEventArgs)
        Public Event Disconnected As EventHandler(Of DdeDisconnectedEventArgs)

        Private ReadOnly _service As String
        Private ReadOnly _topic As String

        Public Sub New(ByVal service As String, ByVal topic As String)
            _service = service
            _topic = topic
        End Sub

        Public Sub New(ByVal service As String, ByVal topic As String, ByVal synchronizingObject As ISynchronizeInvoke)
            Me.New(service, topic)
        End Sub

        Public ReadOnly Property IsConnected As Boolean
            Get
                Return False
            End Get
        End Property

        Public Sub Connect()
            Throw New DdeException("The client failed to initiate a conversation with " & _service & "|" & _topic & " (no DDE on this system).")
        End Sub

        Public Sub Disconnect()
        End Sub

        Public Sub StartAdvise(ByVal item As String, ByVal format As Integer, ByVal hot As Boolean, ByVal timeout As Integer)
            Throw NotConnected()
        End Sub

        Public Function Request(ByVal item As String, ByVal timeout As Integer) As String
            Throw NotConnected()
        End Function

        Public Function TryExecute(ByVal command As String, ByVal timeout As Integer) As Integer
            Return 1
        End Function

        Private Function NotConnected() As DdeException
            Return New DdeException("The client is not connected.")
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    Public Class DdeAdviseEventArgs
        Inherits EventArgs
        Private ReadOnly _text As String
        Public Sub New(ByVal text As String)
            _text = text
        End Sub
        Public ReadOnly Property Text As String
            Get
                Return _text
            End Get
        End Property
    End Class

    Public Class DdeDisconnectedEventArgs
        Inherits EventArgs
    End Class

End Namespace

Public Class DdeException
    Inherits Exception
    Public Sub New(ByVal message As String)
        MyBase.New(message)
    End Sub
End Class
