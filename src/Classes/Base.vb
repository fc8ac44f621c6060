' Decodes a string of hex digit pairs into characters and keeps the result in Parsing.
Imports System.Text

Namespace Classes
Public Class Base


    Public Property Parsing As String

    Public Sub New(data As String)
        Parsing = HexString2Ascii(data)
    End Sub

    Private Function HexString2Ascii(hexString As String) As String
        Dim sb As StringBuilder = New StringBuilder()

        ' Each pair becomes one character, so "4142" gives "AB". An odd trailing digit is skipped,
        ' and an empty input gives "".
        For i As Integer = 0 To hexString.Length - 2 Step 2
            sb.Append(Convert.ToChar(Int32.Parse(hexString.Substring(i, 2), Globalization.NumberStyles.HexNumber)))
        Next

        Return sb.ToString()

    End Function

End Class
End Namespace
