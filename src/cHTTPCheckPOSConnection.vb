''' <summary>
''' Builds a GET URI for the terminal from its IP address and terminal id with a fixed RANDOM value;
''' parsing the response does nothing and returns 0.
''' </summary>
Public Class cHTTPCheckPOSConnection
   Inherits cHTTPCommand

   Public Overrides Function BuildRequestHTTP() As Integer
      URI = "http://" + TerminalIPAddress + "/CASPITCHECKPOSCONNECTION?TERMINALID=" + TerminalId + "&RANDOM=123456"
      Return 0
   End Function

   Public Overrides Function ParseResponseHTTP() As Integer
      Return 0
   End Function
End Class
