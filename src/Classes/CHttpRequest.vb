' Sends HTTP GET requests to a payment terminal at TerminalIpAddress:TerminalTcpPortNumber and
' returns 0 on success or Modules.ErrorCodes.ErrException when any exception is thrown. Each
' method builds a query URL with the escaped TerminalId, sets the timeout from TimeoutInSeconds,
' turns off keep-alive and reads the whole response body as text. PaymentSync sends a prepared
' INT_IN string and passes the reply back through sIntOt and to the viewer on Globals.Opener.
' ShvaFullCommunication only shows its reply on the viewer, and CheckPosConnection discards the
' body, so only reachability counts there. The four properties must be set before any call.
Imports System.IO
Imports System.Net
Namespace Classes
Public Class CHttpRequest
#Region " Attributes"
    Public Property TerminalId As String
    Public Property TimeoutInSeconds As Short
    Public Property TerminalIpAddress As String
    Public Property TerminalTcpPortNumber As Integer
#End Region
    ''' <summary>
    ''' sIntOt is assigned only once the body has been read; if an exception is thrown it keeps the
    ''' caller's value.
    ''' </summary>
    Public Function PaymentSync(sIntIn As String, ByRef sIntOt As String) As Short
        Dim myReq As WebRequest
        Dim myResp As WebResponse
        Dim strm As Stream
        Dim sr As StreamReader
        Dim sReq As String
        ' The values are escaped so that an & or = inside the INT_IN string cannot split the
        ' query; the address and port are inserted as they are.
        sReq = "http://" & TerminalIpAddress & ":" & TerminalTcpPortNumber & "/CASPITPAYMENTSYNC?TERMINALID=" & EncodeQueryValue(TerminalId) & "&INT_IN=" & EncodeQueryValue(sIntIn) & "&RANDOM=123456"
        Globals.Opener.DisplayHTTPRequestOnXmlViewer(sReq)
        ' Lets the viewer repaint before the blocking GetResponse call.
        Application.DoEvents()
        Debug.Print(sReq)
        Try
            myReq = WebRequest.Create(sReq)
            ' Timeout is in milliseconds, so 30 seconds becomes 30000.
            myReq.Timeout = TimeoutInSeconds * 1000
            DirectCast(myReq, HttpWebRequest).KeepAlive = False
            ' A timeout, a connection failure or an error status throws here, and the Catch turns
            ' it into the error code.
            myResp = myReq.GetResponse
            strm = myResp.GetResponseStream
            sr = New StreamReader(strm)
            sIntOt = sr.ReadToEnd
            sr.Close()
            myResp.Close()
            Globals.Opener.DisplayXmlOnXmlViewer(sIntOt)
        Catch ex As Exception
            Return Modules.ErrorCodes.ErrException
        End Try
        Return 0
    End Function
    ''' <summary>
    ''' Neither ByRef parameter is assigned in this method.
    ''' </summary>
    Public Function ShvaFullCommunication(ByRef sStatisNis As String, ByRef sStatisDollar As String) As Short
        Dim myReq As WebRequest
        Dim myResp As WebResponse
        Dim strm As Stream
        Dim sr As StreamReader
        Dim sReq As String
        Dim sResp As String
        sReq = "http://" & TerminalIpAddress & ":" & TerminalTcpPortNumber & "/CASPITSHVAFULLCOMMUNICATION?TERMINALID=" & EncodeQueryValue(TerminalId) & "&RANDOM=123456"
        Debug.Print(sReq)


        Try
            myReq = WebRequest.Create(sReq)
            myReq.Timeout = TimeoutInSeconds * 1000
            DirectCast(myReq, HttpWebRequest).KeepAlive = False
            ' Only this method turns off automatic redirects.
            DirectCast(myReq, HttpWebRequest).AllowAutoRedirect = False
            myResp = myReq.GetResponse
            strm = myResp.GetResponseStream
            sr = New StreamReader(strm)
            sResp = sr.ReadToEnd
            sr.Close()
            myResp.Close()
            Globals.Opener.DisplayXmlOnXmlViewer(sResp)
        Catch ex As Exception
            Return Modules.ErrorCodes.ErrException
        End Try
        Return 0
    End Function
    Public Function CheckPosConnection() As Short
        Dim myReq As WebRequest
        Dim myResp As WebResponse
        Dim strm As Stream
        Dim sr As StreamReader
        Dim sReq As String
        Dim sResp As String
        sReq = "http://" & TerminalIpAddress & ":" & TerminalTcpPortNumber & "/CASPITCHECKPOSCONNECTION?TERMINALID=" & EncodeQueryValue(TerminalId) & "&RANDOM=123456"
        Debug.Print(sReq)
        Try
            myReq = WebRequest.Create(sReq)
            myReq.Timeout = TimeoutInSeconds * 1000
            DirectCast(myReq, HttpWebRequest).KeepAlive = False
            myResp = myReq.GetResponse
            strm = myResp.GetResponseStream
            sr = New StreamReader(strm)
            sResp = sr.ReadToEnd
            sr.Close()
            myResp.Close()
        Catch ex As Exception
            Return Modules.ErrorCodes.ErrException
        End Try
        Return 0
    End Function
    ''' <summary>
    ''' Nothing becomes an empty value, so the parameter is still sent. For example, "12 34" is sent
    ''' as "12%2034".
    ''' </summary>
    Private Shared Function EncodeQueryValue(sValue As String) As String
        If sValue Is Nothing Then Return String.Empty
        Return Uri.EscapeDataString(sValue)
    End Function
End Class
End Namespace
