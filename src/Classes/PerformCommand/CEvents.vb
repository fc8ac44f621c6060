' Declares a one-string delegate type, public integer, string and abort fields, and two handlers
' each taking a record string.
Namespace Classes.PerformCommand
Public Class CEvents
    Public Delegate Sub UpdateListDelegate(ByVal itemName As String)
    Public _ivalue As Int32
    Public _svalue As String
    Public _abort As Boolean
    Public Sub ResponseReceived(ByVal record As String)

    End Sub

    Public Sub StepReceived(ByVal record As String)

    End Sub

End Class
End Namespace
