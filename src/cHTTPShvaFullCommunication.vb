''' <summary>
''' Both the request-building and the response-parsing override just return 0.
''' </summary>
Public Class cHTTPShvaFullCommunication
   Inherits cHTTPCommand

   Public Overrides Function BuildRequestHTTP() As Integer
      Return 0
   End Function

   Public Overrides Function ParseResponseHTTP() As Integer
      Return 0
   End Function
End Class
