''' <summary>
''' Base for HTTP terminal commands: it holds the terminal id, address, port and the URI, and
''' subclasses supply request building and response parsing, each returning an integer status.
''' </summary>
Public MustInherit Class cHTTPCommand

   Public Property INT_IN As String

   Public Property TerminalId As String
   Public Property URI As String
   Public Property TerminalIPAddress As String
   Public Property TerminalTCPPortNumber As Integer

   ' HTTP Methods
   Public MustOverride Function BuildRequestHTTP() As Integer
   Public MustOverride Function ParseResponseHTTP() As Integer

End Class
