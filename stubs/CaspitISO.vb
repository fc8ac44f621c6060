' Replacement for the CaspitISO ISO 8583 parser (outside library, not available): splits a record
' given as hex into its message type, bitmap and fields, for the transaction-parser tab.
Imports System.Data
Imports System.Text
Imports System.Text.RegularExpressions

Namespace CaspitISO
Public Class Iso8583

    ''' <summary>
    ''' Field number to name and format in ISO 8583 notation: n is packed BCD counted in digits (an
    ''' odd count has a leading 0 pad nibble), z is track 2 packed the same way, an/ans/b are bytes.
    ''' ".." is LLVAR with a 1-byte BCD length and "..." is LLLVAR with a 2-byte BCD length.
    ''' </summary>
    Private Shared ReadOnly Fields As New Dictionary(Of Integer, String()) From {
        {2, {"Primary account number", "n..19"}},
        {3, {"Processing code", "n6"}},
        {4, {"Amount, transaction", "n12"}},
        {7, {"Transmission date and time", "n10"}},
        {11, {"System trace audit number", "n6"}},
        {12, {"Time, local transaction", "n6"}},
        {13, {"Date, local transaction", "n4"}},
        {14, {"Date, expiration", "n4"}},
        {22, {"POS entry mode", "n3"}},
        {24, {"Network international identifier", "n3"}},
        {25, {"POS condition code", "n2"}},
        {35, {"Track 2 data", "z..37"}},
        {37, {"Retrieval reference number", "an12"}},
        {38, {"Authorization identification response", "an6"}},
        {39, {"Response code", "an2"}},
        {41, {"Card acceptor terminal identification", "ans8"}},
        {42, {"Card acceptor identification code", "ans15"}},
        {49, {"Currency code, transaction", "n3"}},
        {55, {"ICC data", "b...255"}},
        {59, {"Message specs", "n...999"}},
        {60, {"Ash reason", "n...999"}},
        {61, {"POS data", "b...999"}},
        {62, {"Private data", "ans...999"}},
        {63, {"Private data", "ans...999"}},
        {90, {"Original data elements", "b...999"}},
        {104, {"Private data", "ans...999"}},
        {111, {"Private data", "ans...999"}},
        {113, {"Private data", "ans...999"}},
        {118, {"Private data", "ans...999"}},
        {121, {"Private data", "ans...999"}},
        {122, {"Private data", "ans...999"}},
        {123, {"Private data", "ans...999"}},
        {126, {"Private data", "ans...999"}}
    }

    ''' <summary>
    ''' Returns one row per element in message order: No 0 the MTI, No 1 the whole bitmap, then each
    ''' present field. Value is the hex of the field data without its length prefix; BCD fields give
    ''' their digits without the pad nibble. Throws FormatException saying why when the record does
    ''' not parse.
    ''' </summary>
    Public Function BeforeParse(hex As String) As DataTable
        Dim table As New DataTable("Iso8583")
        table.Columns.Add("No", GetType(Integer))
        table.Columns.Add("Field", GetType(String))
        table.Columns.Add("Value", GetType(String))

        If hex.Length < 20 OrElse Not IsDigits(hex.Substring(0, 4)) Then
            Throw New FormatException("Not an ISO 8583 record: it must start with a 2-byte BCD message type and an 8-byte bitmap.")
        End If
        table.Rows.Add(0, "Message type", hex.Substring(0, 4))

        Dim bits = HexStringToBinary(hex.Substring(4, 16))
        If bits(0) = "1"c Then
            If hex.Length < 36 Then Throw New FormatException("Record ends inside the secondary bitmap.")
            bits = HexStringToBinary(hex.Substring(4, 32))
        End If
        table.Rows.Add(1, "Bitmap", hex.Substring(4, bits.Length \ 4))

        ' Position and sizes below are in hex characters, two per byte.
        Dim pos = 4 + bits.Length \ 4
        For no As Integer = 2 To bits.Length
            If bits(no - 1) <> "1"c Then Continue For
            If Not Fields.ContainsKey(no) Then
                Throw New FormatException(String.Format("Field {0} is set in the bitmap but the parser has no format for it.", no))
            End If

            Dim m = Regex.Match(Fields(no)(1), "^([a-z]+)(\.*)(\d+)$")
            Dim isBcd = m.Groups(1).Value = "n" OrElse m.Groups(1).Value = "z"
            Dim prefix = If(m.Groups(2).Length = 3, 4, m.Groups(2).Length)
            Dim size = CInt(m.Groups(3).Value)
            If prefix > 0 Then
                Dim lenText = If(pos + prefix <= hex.Length, hex.Substring(pos, prefix), "")
                If Not IsDigits(lenText) OrElse CInt(lenText) > size Then
                    Throw New FormatException(String.Format("Field {0} has length '{1}' at byte {2}, which is not BCD or is over its maximum {3}.", no, lenText, pos \ 2, size))
                End If
                size = CInt(lenText)
                pos += prefix
            End If

            Dim width = If(isBcd, size + size Mod 2, size * 2)
            If pos + width > hex.Length Then
                Throw New FormatException(String.Format("Field {0} needs {1} bytes at byte {2} but the record has {3}.", no, width \ 2, pos \ 2, hex.Length \ 2))
            End If
            Dim value = hex.Substring(pos, width)
            If isBcd Then value = value.Substring(size Mod 2)
            If m.Groups(1).Value = "n" AndAlso Not IsDigits(value) Then
                Throw New FormatException(String.Format("Field {0} is numeric but holds '{1}'.", no, value))
            End If
            table.Rows.Add(no, Fields(no)(0), value)
            pos += width
        Next

        If pos <> hex.Length Then
            Throw New FormatException(String.Format("{0} bytes are left over after the last field.", (hex.Length - pos) \ 2))
        End If
        Return table
    End Function

    ''' <summary>
    ''' Four binary digits per hex digit, leading zeros kept, so "0A" gives "00001010".
    ''' </summary>
    Public Function HexStringToBinary(hex As String) As String
        Dim sb As New StringBuilder(hex.Length * 4)
        For Each c As Char In hex
            sb.Append(Convert.ToString(Convert.ToInt32(c.ToString(), 16), 2).PadLeft(4, "0"c))
        Next
        Return sb.ToString()
    End Function

    Private Shared Function IsDigits(text As String) As Boolean
        Return text.Length > 0 AndAlso text.All(Function(c) c >= "0"c AndAlso c <= "9"c)
    End Function

End Class
End Namespace
