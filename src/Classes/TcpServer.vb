' Accepts TCP connections on a background thread and gives each accepted socket its own
' TcpSocketListener, passing it the ShowHostSentData callback. The constructors only build the
' listener. StartServer must be called to bind and start accepting, and StopServer tears
' everything down. The accept loop and StopServer share the stop flag and the list of listeners.
Imports System.Net.Sockets
Imports System.Net
Imports System.Threading

Namespace Classes
Public Class TcpServer
    Public Shared DEFAULT_IP_END_POINT As New IPEndPoint(IPAddress.Any, Modules.DEFAULT_PORT)
    Private _mServer As TcpListener = Nothing
    Private _mStopServer As Boolean = False
    Private _mServerThread As Thread = Nothing
    Private _mPurgingThread As Thread = Nothing
    Private _mSocketListenersList As ArrayList = New ArrayList

    Public ReadOnly Property Server() As TcpListener
        Get
            Return _mServer
        End Get
    End Property

    Public Property GetClient As Action(Of Socket)
    Public ShowHostSentData As Action(Of String)

    Private Shared ReadOnly Property IP() As String
        Get
            Dim strHostName As String = Dns.GetHostName()
            Return Dns.GetHostByName(strHostName).AddressList(0).ToString()
        End Get
    End Property

    Public Sub New()
        Init(DEFAULT_IP_END_POINT)
    End Sub

    Public Sub New(ByVal serverIp As IPAddress)
        Init(New IPEndPoint(serverIp, Modules.DEFAULT_PORT))
    End Sub

    Public Sub New(ByVal port As Integer)
        ' Binds to the first address the local host name resolves to, not to all interfaces as the
        ' default constructor does.
        Init(New IPEndPoint(IPAddress.Parse(IP), port))
    End Sub

    Public Sub New(ByVal serverIp As IPAddress, ByVal port As Integer)
        Init(New IPEndPoint(serverIp, port))
    End Sub

    Public Sub New(ByVal ipNport As IPEndPoint)
        Init(ipNport)
    End Sub

    Private Sub Init(ByVal ipNport As IPEndPoint)
        Try
            ' If the listener cannot be built, the field stays Nothing, and StartServer and
            ' StopServer then do nothing.
            _mServer = New TcpListener(ipNport)
        Catch ex As Exception
            _mServer = Nothing
        End Try
    End Sub

    Public Sub StartServer()
        If (_mServer Is Nothing = False) Then
            ' A fresh list is needed here because StopAllSocketListeners leaves this field as
            ' Nothing after a previous stop.
            _mSocketListenersList = New ArrayList
            _mStopServer = False
            _mServer.Start()
            _mServerThread = New Thread(New ThreadStart(AddressOf ServerThreadStart))
            _mServerThread.Start()
        End If
    End Sub

    Public Sub StopServer()
        If (_mServer Is Nothing = False) Then
            ' The flag is set before Stop so that the SocketException raised in the blocked
            ' AcceptSocket ends the loop instead of starting another wait.
            _mStopServer = True
            _mServer.Stop()
            If (_mServerThread Is Nothing = False) Then
                ' Waits at most 3210 milliseconds for the accept thread before forcing it to end.
                _mServerThread.Join(3210)
                If (_mServerThread.IsAlive = True) Then
                    _mServerThread.Abort()
                End If
                _mServerThread = Nothing
            End If
            If (_mPurgingThread Is Nothing = False) Then
                _mPurgingThread.Join(3210)
                If (_mPurgingThread.IsAlive = True) Then
                    _mPurgingThread.Abort()
                End If
                _mPurgingThread = Nothing
            End If
            _mServer = Nothing
            ' Listeners are stopped only after the accept thread has been joined or aborted, so
            ' the loop is no longer adding to the list while it is walked and cleared.
            StopAllSocketListeners()
        End If
    End Sub

    Private Sub StopAllSocketListeners()
        Dim objSocketListener As Object
        For Each objSocketListener In _mSocketListenersList
            objSocketListener.StopSocketListener()
        Next
        _mSocketListenersList.Clear()
        _mSocketListenersList = Nothing
    End Sub

    Private Sub ServerThreadStart()
        Dim objSocket As Socket = Nothing
        Dim objSocketListener As TcpSocketListener = Nothing
        While (_mStopServer = False)
            Try
                ' Blocks until a client connects. Each listener is added to the list before it
                ' starts, so StopServer can reach it.
                objSocket = _mServer.AcceptSocket()
                objSocketListener = New TcpSocketListener(objSocket)
                SyncLock (_mSocketListenersList)
                    _mSocketListenersList.Add(objSocketListener)
                End SyncLock
                objSocketListener.StartSocketListener(ShowHostSentData)
            Catch ex As SocketException
                _mStopServer = True
            End Try
        End While
    End Sub
End Class
End Namespace
