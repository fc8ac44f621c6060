Namespace CaspitISO
    Public Class Iso8583
        Public Function BeforeParse(hex As String) As Object
            Throw New NotImplementedException()
        End Function
        Public Function HexStringToBinary(hex As String) As String
            Throw New NotImplementedException()
        End Function
    End Class
End Namespace
