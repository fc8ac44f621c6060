' Pairs a Functions enum value with a readable description set once at construction; both
' properties stay publicly settable afterwards.
Namespace Classes
Public Class CApiFunctionCode

    Public Property ApiFunctionCode() As CEnums.Functions
    Public Property Description() As String

    Public Sub New(ByVal eApiFunctionCode As CEnums.Functions, ByVal sDescription As String)
        ApiFunctionCode = eApiFunctionCode
        Description = sDescription
    End Sub

    ''' <summary>
    ''' Overridden so string conversion yields Description instead of the type name.
    ''' </summary>
    Public Overrides Function ToString() As String
        Return Description
    End Function
End Class
End Namespace
