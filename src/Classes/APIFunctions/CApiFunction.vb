' Runs one function command against a shared RequestTreatment, with the message form shown and the
' server stopped both before and after the run; any exception is logged and returned as an error
' code.
Imports CaspitPayment

Namespace Classes.APIFunctions
Public Class CApiFunction

    Private _deal As RequestTreatment = New RequestTreatment()

    Public Function ExecuteApiFunction(pFunctionInput As CFunctionInput, qaXml As String) As Integer

        Try
            PublicMessageFormShow(True)
            _deal.StopServer()

            ' An empty qaXml runs the command against _deal; any other text goes to ExecuteXml,
            ' which never receives _deal.
            If (qaXml = String.Empty) Then Return pFunctionInput.Command.Execute(_deal)

            Return pFunctionInput.Command.ExecuteXml(qaXml)
        Catch ex As Exception
            DllLog(ex.Message)
            Return Modules.ErrorCodes.ErrException     'Technical error, please try again
        Finally
            PublicMessageFormShow(False)
            _deal.StopServer()
        End Try
    End Function

End Class
End Namespace
