' Builds a readable listing of a flag string: reason lines are read from a file whose path comes
' from UtilsL's Pos config, and each "1" at position i of the data selects reason line i. The
' constructor must load the list before building Parsing.
Imports System.Text
Imports UtilsLib

Namespace Classes
Public Class Interpretation
    Public Property ReasonList As List(Of String)

    Public Property DataPublic As String

    Public Property Parsing As String

    Public Sub New(ByVal data As String)
        DataPublic = data
        InitList()
        Parsing = BuildString()
    End Sub

    Private Function BuildString() As String
        ' A missing reason file leaves the list Nothing, so Parsing is empty.
        If (ReasonList Is Nothing OrElse ReasonList.Count <= 0) Then Return ""
        Dim index As Integer = 0
        Dim res As New StringBuilder()
        res.AppendLine(DataPublic)
        res.AppendLine(Environment.NewLine)
        For Each reason As String In ReasonList
            If DataPublic.Substring(index, 1) = "1" Then
                res.AppendLine(reason)
            End If
            index += 1
        Next
        Return res.ToString()
    End Function

    Private Sub InitList()

        If (System.IO.File.Exists(UtilsL.ConfigIniValue(UtilsL.ConfigIniType.Pos, "AshReason.txt"))) Then
            Dim reasonLines As String() = System.IO.File.ReadAllLines(UtilsL.ConfigIniValue(UtilsL.ConfigIniType.Pos, "AshReason.txt"))
            ReasonList = New List(Of String)(reasonLines)
        End If
    End Sub
End Class
End Namespace
