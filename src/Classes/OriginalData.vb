Imports System.Text

Namespace Classes
''' <summary>
''' Segments each start with 'A'. Each segment is a one-character tag, a two-character hex length,
''' then a value of length*2 characters.
''' </summary>
Class OriginalData
    Public Property DataPublic As String

    Public Property Parsing As String

    Public Sub New(ByVal data As String)
        DataPublic = data
        Parsing = BuildString()
    End Sub

    Private Function BuildString() As String
        Dim res As New StringBuilder()
        res.AppendLine(DataPublic)
        res.AppendLine(Environment.NewLine)
        ' Each length gives where the next segment starts, so an 'A' inside a length or a value is
        ' read as part of it.
        Dim pos As Int32 = 0
        Do While pos + 1 < DataPublic.Length
            Dim line As String = DataPublic.Substring(pos + 1)
            If Not String.IsNullOrEmpty(line) Then
                Dim tag As String = line.Substring(0, 1)
                Dim lenStr As String = line.Substring(1, 2)
                ' The length is hex here, unlike PosData: "0A" means 10 bytes, so 20 characters.
                Dim len As Int32 = Convert.ToInt16(lenStr, 16)
                ' Lengths 0 and 1 both read two characters. For example, "103123456" is tag 1,
                ' length 3, value "123456".
                len = If(len > 1, len * 2, 2)
                ' A segment shorter than its length throws.
                Dim data As String = line.Substring(3, len)
                pos += 4 + len
                Select Case tag
                    Case "1"
                        res.AppendLine("A1 - originUID - " & data)
                        Exit Select
                    Case "2"
                        res.AppendLine("A2 - origin tran date - " & data)
                        Exit Select
                    Case "3"
                        res.AppendLine("A3 - origin tran time - " & data)
                        Exit Select
                    Case "4"
                        res.AppendLine("A4 - origin amount - " & data)
                        Exit Select
                    Case "5"
                        res.AppendLine("A5 - authorized amount - " & data)
                        Exit Select
                    Case "6"
                        res.AppendLine("A6 - origin auth num - " & data)
                        Exit Select
                    Case "7"
                        res.AppendLine("A7 - origin auth code - " & data)
                        Exit Select
                    Case "8"
                        res.AppendLine("A8 - link incr auth - " & data)
                        Exit Select
                    Case "9"
                        res.AppendLine("A9 - Origin auth solek num - " & data)
                        Exit Select
                    ' Unknown tags add only a blank line.
                    Case Else
                        res.AppendLine("")
                        Exit Select
                End Select
            End If
        Loop

        Return res.ToString()
    End Function
End Class
End Namespace
