' Lists the 1-based positions of the set bits in a hex bitmap, under the raw hex, as the Parsing
' text.
Imports CaspitISO
Namespace Classes
Public Class BitMap1

    Public Property DataPublic As String
    Public Property Parsing As String

    Public Sub New(data As String)
        DataPublic = data
        Parsing = BuildString()
    End Sub

    Private Function BuildString() As String
        Dim sb = New System.Text.StringBuilder()
        sb.AppendLine(DataPublic)

        Dim iso = New Iso8583()
        Dim bits As String = iso.HexStringToBinary(DataPublic)

        ' Each "1" character in the converted string is reported by its position, so "0110" lists
        ' 2 and 3.
        For i As Integer = 0 To bits.Length - 1
            If bits.Substring(i, 1) = "1" Then
                sb.AppendLine((i + 1).ToString())
            End If
        Next

        Return sb.ToString()
    End Function

End Class
End Namespace
