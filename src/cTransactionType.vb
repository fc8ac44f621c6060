' Pairs a TransactionTypes value with display text. ToString returns that text, so a list or combo
' box holding these objects shows the description.
Imports SmartRetailTester.Classes.CEnums
Public Class cTransactionType

  Property TransactionType As TransactionTypes
  Property Description As String

  Public Sub New(eTransactionType As TransactionTypes, sDescription As String)
    Me.TransactionType = eTransactionType
    Me.Description = sDescription
  End Sub

  Public Overrides Function ToString() As String
    Return Description
  End Function

End Class
