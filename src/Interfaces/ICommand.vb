' Contract for commands that report support, execute from a request or XML, and return XML.
Namespace Interfaces
Public Interface ICommand
    Function IsSupported() As Boolean
    ''' <summary>
    ''' ByRef lets an implementation replace the caller's request object, not just change its
    ''' contents.
    ''' </summary>
    Function Execute(ByRef deal As CaspitPayment.RequestTreatment) As Integer
    Function ExecuteXml(ByVal xml As String) As Integer
    Function GetXml() As String
End Interface
End Namespace
