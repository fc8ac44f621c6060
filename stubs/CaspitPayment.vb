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

        ''' <summary>
        ''' Hands the signature and the transaction details to the Cardo signature server: its new
        ''' transaction id, or a status of 0 or less.
        ''' </summary>
        Public Function GetSigServerTransactionId(transactionDetails As String, signatureVector As String) As Int32
            Return SignatureServer.CollectSignature(transactionDetails, signatureVector)
        End Function

        ''' <summary>
        ''' Draws the vector text into a JPEG at jpegPath: 0, or -1 when the text cannot be read or
        ''' the file cannot be written. A point with pressure 1 ends its stroke.
        ''' </summary>
        Public Function MakeJpegFileFromSignatureVectorBlockData(jpegPath As String, vectorText As String) As Integer
            Dim vector = ReadVector(vectorText)
            If vector Is Nothing Then Return -1
            Try
                Using bmp As New System.Drawing.Bitmap(vector(0)(0), vector(0)(1)), g = System.Drawing.Graphics.FromImage(bmp), pen As New System.Drawing.Pen(System.Drawing.Color.Black, 3)
                    g.Clear(System.Drawing.Color.White)
                    For i = 1 To vector.Length - 2
                        If vector(i)(2) <> 1 Then g.DrawLine(pen, vector(i)(0), vector(i)(1), vector(i + 1)(0), vector(i + 1)(1))
                    Next
                    bmp.Save(jpegPath, System.Drawing.Imaging.ImageFormat.Jpeg)
                End Using
                Return 0
            Catch ex As Exception
                Return -1
            End Try
        End Function

        ''' <summary>
        ''' The records of vector text "maxX,maxY,count;x,y,pressure,time;...", each as numbers, or
        ''' Nothing when the size is not positive, a point lacks a field or a field is not a number.
        ''' </summary>
        Friend Shared Function ReadVector(vectorText As String) As Integer()()
            Try
                Dim records = vectorText.Trim().TrimEnd(";"c).Split(";"c).Select(Function(r) r.Split(","c).Select(Function(f) CInt(f)).ToArray()).ToArray()
                If records(0).Length < 3 OrElse records(0)(0) <= 0 OrElse records(0)(1) <= 0 OrElse records.Skip(1).Any(Function(p) p.Length < 4) Then Return Nothing
                Return records
            Catch ex As Exception
                Return Nothing
            End Try
        End Function
    End Class
End Namespace
