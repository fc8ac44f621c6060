''' <summary>
''' Splits one fixed-width record into named text fields at construction. It reads three 8-character
''' values, a 2-character number, a 4-character difference and a 1-character code, with filler
''' fields between them. The row must hold at least 46 characters, or Substring throws
''' ArgumentOutOfRangeException; any characters after the 46th are ignored.
''' </summary>
Public Class DataFile
    Private Data As String
    Public Property FirstTransactionDate As String
    Public Property SendTransactionsLastDate As String
    Public Property UpdateBlocksDate As String
    Public Property SendTransactionsFileNumber As String
    Public Property Filler1 As String
    Public Property PackageBlocksDifference As String
    Public Property Filler2 As String
    Public Property TransactionCompleteCode As String
    Public Property Filler3 As String

    Public Sub New(ByVal DataRow As String)
        Data = DataRow
        ParseData()
    End Sub

    Private Sub ParseData()
        FirstTransactionDate = Data.Substring(0, 8)
        SendTransactionsLastDate = Data.Substring(8, 8)
        UpdateBlocksDate = Data.Substring(16, 8)
        SendTransactionsFileNumber = Data.Substring(24, 2)
        Filler1 = Data.Substring(26, 1)
        PackageBlocksDifference = Data.Substring(27, 4)
        Filler2 = Data.Substring(31, 1)
        TransactionCompleteCode = Data.Substring(32, 1)
        Filler3 = Data.Substring(33, 13)
    End Sub
End Class
