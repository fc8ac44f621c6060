' Pairs a credit-term value with its display text; ToString returns only the text, so list
' controls show the description.
Namespace Classes
Public Class CCreditTerm
    Public Property CreditTerm() As CEnums.EnuCreditTerms
    Public Property Description() As String

    Public Sub New(ByVal eCreditTerm As CEnums.EnuCreditTerms, ByVal sDescription As String)
        Me.CreditTerm = eCreditTerm
        Me.Description = sDescription
    End Sub

    Public Overrides Function ToString() As String
        Return Me.Description
    End Function

End Class
End Namespace
