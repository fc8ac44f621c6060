' Stand-in for the PinPad (a device): answers the signature commands 201-205 over TCP.
' Each connection carries one <Request>; the reply <Response> is computed from it and the
' signature the pad holds (captured from the vector signature file given at start).
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Xml.Linq

Namespace PinPad
    Module Program
        Private _sigFile As String
        Private _keptId As String
        Private _keptSig As String

        Sub Main(args As String())
            Dim port = If(args.Length > 0, CInt(args(0)), 20050)
            _sigFile = If(args.Length > 1, args(1), Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Signature.Sig"))
            Dim listener As New TcpListener(IPAddress.Loopback, port)
            listener.Start()
            Console.WriteLine("PinPad stand-in on 127.0.0.1:{0}, signature file {1}", port, _sigFile)
            Do
                Using client = listener.AcceptTcpClient()
                    Try
                        Serve(client)
                    Catch ex As Exception
                        Console.WriteLine("Bad request: " & ex.Message)
                    End Try
                End Using
            Loop
        End Sub

        ''' <summary>Reads one request up to its closing tag, answers it and logs one line.</summary>
        Private Sub Serve(client As TcpClient)
            client.ReceiveTimeout = 10000
            Dim stream = client.GetStream()
            Dim received As New MemoryStream
            Dim buffer(4095) As Byte
            Dim text = ""
            Do Until text.Contains("</Request>")
                Dim n = stream.Read(buffer, 0, buffer.Length)
                If n = 0 Then Throw New IOException("connection closed before </Request>")
                received.Write(buffer, 0, n)
                text = Encoding.UTF8.GetString(received.ToArray())
            Loop
            text = text.Substring(0, text.IndexOf("</Request>") + 10).TrimStart(ChrW(&HFEFF))
            Dim request = XDocument.Parse(text).Root
            Dim reply = Answer(request)
            Dim lines = String.Join(vbLf, reply.Elements().Select(Function(e) e.ToString()))
            Dim bytes = Encoding.UTF8.GetBytes("<Response>" & vbLf & lines & vbLf & "</Response>" & vbLf)
            stream.Write(bytes, 0, bytes.Length)
            Console.WriteLine("Command {0} RequestId {1} -> ResultCode {2}", reply.Element("Command").Value,
                              reply.Element("RequestId").Value, reply.Element("ResultCode").Value)
        End Sub

        ''' <summary>Builds the reply: Command and RequestId as sent, ResultCode, then the command's fields.</summary>
        Private Function Answer(request As XElement) As XElement
            Dim field = Function(name As String) If(request.Element(name) Is Nothing, "", request.Element(name).Value.Trim())
            Dim command = field("Command")
            Dim id = field("RequestId")
            Dim code = 0
            Dim data As New List(Of XElement)
            Select Case command
                Case "201", "205"
                    _keptSig = File.ReadAllText(_sigFile).Trim()
                    _keptId = id
                    If command = "205" Then code = OneBlock(field, id, data)
                Case "202"
                    code = Check(id)
                    If code = 0 Then
                        Dim number = CInt(Val(field("BlockNumber")))
                        Dim size = CInt(Val(field("BlockSize")))
                        If size < 1 Then size = 1024
                        Dim start = (number - 1) * size
                        If number < 1 OrElse start >= _keptSig.Length Then
                            code = 21001
                        Else
                            data.Add(New XElement("BlockNumber", number))
                            data.Add(New XElement("BlockSize", size))
                            data.Add(New XElement("BlockData", _keptSig.Substring(start, Math.Min(size, _keptSig.Length - start))))
                            data.Add(New XElement("MoreBlocks", If(start + size < _keptSig.Length, 1, 0)))
                        End If
                    End If
                Case "203"
                    If _keptSig Is Nothing Then code = 1007
                    _keptSig = Nothing
                    _keptId = Nothing
                Case "204"
                    code = OneBlock(field, id, data)
                Case Else
                    code = 10099
            End Select
            Dim reply As New XElement("Response", New XElement("Command", command), New XElement("RequestId", id),
                                      New XElement("ResultCode", code))
            reply.Add(data)
            Return reply
        End Function

        ''' <summary>1002 when no signature is kept, 1006 when it was kept under another RequestId, else 0.</summary>
        Private Function Check(id As String) As Integer
            If _keptSig Is Nothing Then Return 1002
            If id <> _keptId Then Return 1006
            Return 0
        End Function

        ''' <summary>The whole kept signature in one BlockData (Base64 when the request says Base64 Yes) with the file names.</summary>
        Private Function OneBlock(field As Func(Of String, String), id As String, data As List(Of XElement)) As Integer
            Dim code = Check(id)
            If code <> 0 Then Return code
            Dim base64 = field("Base64").ToLower() = "yes" OrElse field("Base64") = "1"
            Dim jpeg = field("FullJpegFileName")
            Dim sig = field("FullSigFileName")
            data.Add(New XElement("BlockData", If(base64, Convert.ToBase64String(Encoding.UTF8.GetBytes(_keptSig)), _keptSig)))
            data.Add(New XElement("Base64", If(base64, "Yes", "No")))
            data.Add(New XElement("FullJpegFileName", If(jpeg = "" OrElse jpeg.ToLower() = "default", id & ".jpg", jpeg)))
            data.Add(New XElement("FullSigFileName", If(sig = "" OrElse sig.ToLower() = "default", id & ".sig", sig)))
            Return 0
        End Function
    End Module
End Namespace
