' Runs a TcpServer on a fixed address and port and appends whatever text it reports into a text
' box. Start creates a new server, hooks the AppendToReceivedData callback and starts it. Stop and
' form closing both call StopServer.
Imports System.ComponentModel
Imports System.Net
Imports SmartRetailTester.Classes

Namespace Forms
Public Class SwipeListener

    ''' <summary>
    ''' Stays Nothing until Start is first clicked.
    ''' </summary>
    Private _server As TcpServer = Nothing
    ReadOnly _port As Integer
    ReadOnly _localAddr As IPAddress
    Public Sub New(address As IPAddress, port As Integer)
        ' This call is required by the designer.
        InitializeComponent()
        _port = port
        _localAddr = address
        lblListener.Text = address.ToString() & "/" & port
        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Private Sub SwipeListener_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        DisposeServer(True)
    End Sub

    ''' <summary>
    ''' Stops the server only when Disposing is True and a server exists; with False it does
    ''' nothing.
    ''' </summary>
    Protected Overloads Sub DisposeServer(ByVal Disposing As Boolean)
        ' do disposal of this instance
        If Disposing Then
            If _server IsNot Nothing Then
                _server.StopServer()
            End If
        End If
    End Sub

    ''' <summary>
    ''' The server may call this from another thread. InvokeRequired then re-runs it on the UI
    ''' thread through the delegate before the text box is touched.
    ''' </summary>
    Private Sub AppendToReceivedData(record As String)
        If InvokeRequired Then
            Invoke(New UpdateListDelegate(AddressOf AppendToReceivedData), record)
        Else
            Me.txtReceivedData.AppendText(record)
        End If
    End Sub

    Private Delegate Sub UpdateListDelegate(record As String)

    
    Private Sub btnStart_Click(sender As Object, e As EventArgs) Handles btnStart.Click
        txtReceivedData.Clear()
        Try
            ' Each Start builds a fresh server for the stored address and port. The Clear above
            ' discards text left from the previous run.
            _server = New TcpServer(_localAddr, _port)
            _server.ShowHostSentData = AddressOf AppendToReceivedData
            _server.StartServer()
            btnStart.Enabled = False
            btnStop.Enabled = True
            txtStatus.Text = "Listener started..." & Environment.NewLine
        Catch exp As Exception
            Globals.DllLog("Start Listener Error - " & exp.Message)
            txtStatus.Text = "Start Listener Error"
            _server.StopServer()
        End Try
    End Sub

    Private Sub btnStop_Click(sender As Object, e As EventArgs) Handles btnStop.Click
        Try
            _server.StopServer()
            btnStart.Enabled = True
            btnStop.Enabled = False
            txtStatus.Text = "Listener stopped!"
        Catch exp As Exception
          
        End Try
    End Sub
End Class
End Namespace
