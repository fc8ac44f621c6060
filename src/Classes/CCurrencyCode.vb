' Pairs a currency code with display text; ToString returns just that text, so bound lists show
' the description.
Namespace Classes
Public Class CCurrencyCode
    Public Property CurrencyCode() As CEnums.EnuCurrencyCode
    Public Property Description() As String

    Public Sub New(ByVal eCurrencyCode As CEnums.EnuCurrencyCode, ByVal sDescription As String)
        Me.CurrencyCode = eCurrencyCode
        Me.Description = sDescription
    End Sub

    Public Overrides Function ToString() As String
        Return Me.Description
    End Function

End Class
End Namespace
