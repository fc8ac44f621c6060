' Reads an already-connected socket on its own background thread and passes each received chunk,
' decoded with the system default encoding, to the SendDataBack callback. A caller builds it with
' the socket, starts it with or without a callback, and ends it with StopSocketListener. The
' caller and the listener thread share the socket, the thread and the stop and delete flags, and
' IsMarkedForDeletion shows an owner when reading has ended.
Imports System.Net.Sockets
Imports System.Threading
Imports System.Text

Namespace Classes

Public Class TcpSocketListener
#Region " Class members "

    Public Sub New(ByVal clientSocket As Socket)
        _mClientSocket = clientSocket
    End Sub

    Public Sub StartSocketListener(ByVal action As Action(Of String))
        If _mClientSocket IsNot Nothing Then
            SendDataBack = action
            _mClientListenerThread = New Thread(AddressOf SocketListenerThreadStart)
            _mClientListenerThread.Start()
        End If
    End Sub

    Public Sub StartSocketListener()
        If _mClientSocket IsNot Nothing Then

            _mClientListenerThread = New Thread(AddressOf SocketListenerThreadStart)
            _mClientListenerThread.Start()
        End If
    End Sub

    Private Sub SocketListenerThreadStart()
        Dim rcvByteCount As Integer = 0
        ' A VB array bound of 1024 gives 1,025 elements, so one Receive returns at most 1,025
        ' bytes.
        Dim rcvBytes = New Byte(1024) {}

        While Not _mStopClient
            Try
                ' The Finally below sets the stop flag whether Receive succeeds or throws, so each
                ' started thread performs one Receive and then leaves the loop.
                rcvByteCount = _mClientSocket.Receive(rcvBytes)
                If SendDataBack IsNot Nothing Then
                    SendDataBack(System.Text.Encoding.Default.GetString(rcvBytes, 0, rcvByteCount))
                End If


            Catch e As SocketException
                Globals.DllLog(e.Message)
            Finally
                _mStopClient = True
                _mMarkedForDeletion = True
            End Try
        End While

    End Sub

    Public Sub StopSocketListener()
        If _mClientSocket IsNot Nothing Then
            Try
                _mStopClient = True
                _mClientSocket.Close()
                ' Closing the socket first lets a Receive blocked on the listener thread return,
                ' so this Join, capped at 3,210 ms, can normally finish.
                _mClientListenerThread.Join(3210)
                If _mClientListenerThread.IsAlive Then
                    _mClientListenerThread.Abort()
                End If
                _mClientListenerThread = Nothing
                _mClientSocket = Nothing
                _mMarkedForDeletion = True
            Catch e As SocketException
            End Try
        End If
    End Sub

    Public Function IsMarkedForDeletion() As Boolean
        Return _mMarkedForDeletion
    End Function

#End Region

#Region " Class private members "

    Private _mClientSocket As Socket = Nothing
    Private _mStopClient As Boolean = False
    Private _mClientListenerThread As Thread = Nothing
    Private _mMarkedForDeletion As Boolean = False
    Private _mOneLineBuf As StringBuilder = New StringBuilder()
    Public SendDataBack As System.Action(Of String)
#End Region

End Class

End Namespace
