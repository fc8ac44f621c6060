' Pairs a CEnums PAN entry mode value with display text; ToString returns the text, so the object
' shows as its description.
Namespace Classes
Public Class PanEntryMode

    Public Property TransactionCode As CEnums.Enu_PanEntryMode_EntryMode

    Public Property Description As String

    Public Sub New(ByVal eTransactionCode As CEnums.Enu_PanEntryMode_EntryMode, ByVal sDescription As String)
        TransactionCode = eTransactionCode
        Description = sDescription
    End Sub

    Public Overrides Function ToString() As String
        Return Description
    End Function
End Class
End Namespace
