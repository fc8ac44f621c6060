' Builds a text listing of reason lines picked by a flag string. The constructor stores the flags,
' loads one reason per line from AshReason.txt in the config directory, and then formats Parsing
' from the two.
Namespace Classes
Class AshReason

    Public Property ReasonList As List(Of String)
    Public Property DataPublic As String
    Public Property Parsing As String

    Public Sub New(data As String)
        DataPublic = data
        InitList()
        Parsing = BuildString()
    End Sub

    Private Function BuildString() As String
        ' If the file was missing, ReasonList stays Nothing and Parsing is the empty string.
        If ReasonList Is Nothing OrElse ReasonList.Count <= 0 Then
            Return ""
        End If

        Dim cnt = 0
        Dim sb = New System.Text.StringBuilder()
        sb.AppendLine(DataPublic)
        ' AppendLine of a newline adds two line breaks, which leaves a blank line between the
        ' flags and the reasons.
        sb.AppendLine(Environment.NewLine)
        For Each line As String In ReasonList
            If DataPublic.Substring(cnt, 1) = "1" Then
                sb.AppendLine(line)
            End If
            cnt += 1
        Next
        Return sb.ToString()
    End Function

    Private Sub InitList()
        If System.IO.File.Exists(UtilsLib.UtilsL.ConfigIniValue(UtilsLib.UtilsL.ConfigIniType.CONFIG_INI_TYPE_DIR_CONFIG, "AshReason.txt")) Then
            Dim lines() As String = System.IO.File.ReadAllLines(UtilsLib.UtilsL.ConfigIniValue(UtilsLib.UtilsL.ConfigIniType.CONFIG_INI_TYPE_DIR_CONFIG, "AshReason.txt"))
            ReasonList = New List(Of String)(lines)
        End If
    End Sub


End Class
End Namespace
