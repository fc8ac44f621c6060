' Static text helpers: they fill a ListBox with the names of an enum's values, expand self-closing
' XML tags into open and close pairs, and reorder Hebrew text for display. HebrewReverse calls
' IsHebrew twice over: first to decide whether to touch the message at all, then to decide per
' word whether to reverse its letters.
Imports System.Text.RegularExpressions

Public Class GlobalFunction

    Public Shared Sub EnumToListBox(ByVal enumType As Type, ByRef theListBox As ListBox)
        Dim Values As Array = [Enum].GetValues(enumType)
        Dim Item As String
        Dim iValue As Integer

        For Each iValue In Values
            Item = [Enum].GetName(enumType, iValue)

            theListBox.Items.Add(Item)
        Next
    End Sub
    ' Microsoft new xml reader have a bug and do not detect the end and the parse failing. 
    Public Shared Function XMLReaderPatch(ByVal rawXML As String) As String

        If String.IsNullOrEmpty(rawXML) Then
            Return rawXML
        End If

        ' For example, <br class="x"/> becomes <br class="x"></br>; an attribute part containing
        ' <, | or > is not matched, so that tag stays as it is.
        Dim pattern As String = "<([^\s<>/]+)(\s[^<|>]*)?/>"
        Dim replacement As String = "<$1$2></$1>"
        Dim rgx As New Regex(pattern)
        Return rgx.Replace(rawXML, replacement)

    End Function


    Public Shared Function HebrewReverse(ByVal message As String) As String
        Dim result As String = String.Empty
        Dim st As New Stack()
        message = message.Trim()

        If String.IsNullOrEmpty(message) Then
            Return message
        End If
        If Not IsHebrew(message) Then
            Return message
        End If
        ' Repeated separators produce empty words, and each empty word still adds an extra space
        ' to the result.
        Dim words() As String = message.Split(Chr(32), Chr(9), Chr(13))
        For Each word As String In words
            If IsHebrew(word) Then
                st.Push(StrReverse(word) & " ")
            Else
                st.Push(word & " ")
            End If
        Next
        ' A Stack enumerates the last word pushed first, so word order is reversed: "abc" followed
        ' by a Hebrew word W gives W with its letters reversed, a space, "abc", and a trailing
        ' space.
        For Each word As String In st
            result = result & word
        Next
        Return result


    End Function
    Public Shared Function IsHebrew(ByVal strCompare As [String]) As Boolean
        Dim auchrHebrewCharacters As Char()
        If [String].IsNullOrEmpty(strCompare) Then
            Return False
        End If

        auchrHebrewCharacters = strCompare.ToCharArray()

        For Each [character] As Char In auchrHebrewCharacters
            ' 1488 to 1514 is Unicode U+05D0 to U+05EA, the Hebrew letters alef through tav; a
            ' single such character is enough to return True.
            If (AscW([character]) >= 1488) AndAlso (AscW([character]) <= 1514) Then
                Return True
            End If
        Next


        Return False
    End Function

End Class
