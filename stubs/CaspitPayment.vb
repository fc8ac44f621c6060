' Replacement for CaspitPayment, the PinPad payment library (outside library, not available; it was
' also published as EvtetecPayment): builds the request XML and sends it to the PinPad over TCP,
' with only the members the program calls.
Imports System.IO
Imports System.Net.Sockets
Imports System.Text

Namespace CaspitPayment

    Public Delegate Sub StepReceivedDelegate(stepText As String)

    ''' <summary>
    ''' Where transaction steps go: the address and port they come from, and who receives them.
    ''' </summary>
    Public Class MyDelegates
        Public Property IpAddres As String
        Public Property Port As Integer
        Public Property stepProperty As StepReceivedDelegate
    End Class

    ''' <summary>
    ''' The reply of the PinPad, and how the library reaches it.
    ''' </summary>
    Public Class GlobalObject
        Public Property Xml As String
        Public Shared Property WithCaspitPaymentService As Boolean
        Public Shared Property UsbComPortNo As String
    End Class

    ''' <summary>
    ''' One request to the PinPad. Only the members that were set go into the XML.
    ''' </summary>
    Public Class Request
        Public Property Command As String
        Public Property RequestId As String
        Public Property TermNo As String
        Public Property TotalTimeout As String
        Public Property FirstTouchTimeout As String
        Public Property RaiseTimeout As String
        Public Property DisplayLine01 As String
        Public Property DisplayLine02 As String
        Public Property ClearButton As String
        Public Property CancelButton As String
        Public Property ApproveButton As String
        Public Property FullJpegFileName As String
        Public Property FullSigFileName As String
        Public Property BlockNumber As Integer?
        Public Property BlockSize As Integer?

        ''' <summary>
        ''' The request rooted at &lt;Request&gt;, one element a line, no XML declaration.
        ''' </summary>
        Public Function GetXml() As String
            Dim xml As New StringBuilder("<Request>" & vbCrLf)
            For Each member In Me.GetType().GetProperties()
                Dim value As Object = member.GetValue(Me, Nothing)
                If value IsNot Nothing Then
                    xml.Append(New XElement(member.Name, value).ToString()).Append(vbCrLf)
                End If
            Next
            Return xml.Append("</Request>").ToString()
        End Function
    End Class

    ''' <summary>
    ''' Sends requests to the PinPad at IpAddress:Port and reads its replies.
    ''' </summary>
    Public Class RequestTreatment
        Public Const RETVAL_COMMUNICATION_ERROR As Integer = 10001
        Public Const RETVAL_NO_RESPONSE_FROM_TERMINAL As Integer = 10002

        Public Property IpAddress As String
        Public Property Port As Integer
        Public Property Target As Integer
        Public Property Senderform As ContainerControl
        Public Property TimeoutInSeconds As Integer = 30

        Private _client As TcpClient

        Public Function PerformingTransactionObj(input As Request, output As GlobalObject) As Integer
            Dim response As String = ""
            Dim result As Integer = PerformingTransactionXml(input.GetXml(), response)
            output.Xml = response
            Return result
        End Function

        ''' <summary>
        ''' Sends a ready-made request XML and reads the reply until the PinPad closes the
        ''' connection. 0, or a communication error code.
        ''' </summary>
        Public Function PerformingTransactionXml(xml As String, ByRef response As String) As Integer
            response = ""
            Try
                _client = New TcpClient()
                _client.Connect(IpAddress, Port)
            Catch ex As SocketException
                StopServer()
                Return RETVAL_COMMUNICATION_ERROR
            End Try
            Try
                Dim stream As NetworkStream = _client.GetStream()
                stream.ReadTimeout = TimeoutInSeconds * 1000
                Dim data As Byte() = Encoding.UTF8.GetBytes(xml)
                stream.Write(data, 0, data.Length)
                response = New StreamReader(stream, Encoding.UTF8).ReadToEnd()
                Return If(response = "", RETVAL_NO_RESPONSE_FROM_TERMINAL, 0)
            Catch ex As IOException
                Return RETVAL_NO_RESPONSE_FROM_TERMINAL
            Finally
                StopServer()
            End Try
        End Function

        ''' <summary>
        ''' Closes the connection to the PinPad, if one is open.
        ''' </summary>
        Public Sub StopServer()
            If _client IsNot Nothing Then _client.Close()
            _client = Nothing
        End Sub

        Public Sub OnEcrClosing()
            StopServer()
        End Sub

        Public Function GetSigServerTransactionId(transactionDetails As String, signatureVector As String) As Int32
            Throw New NotImplementedException()
        End Function

        Public Function MakeJpegFileFromSignatureVectorBlockData(jpegPath As String, vectorText As String) As Integer
            Throw New NotImplementedException()
        End Function
    End Class
End Namespace
