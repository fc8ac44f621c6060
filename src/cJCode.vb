''' <summary>
''' Pairs an EnuJCodes value with description text; ToString returns only the description.
''' </summary>
Public Class cJCode
    Public Property JCode As Classes.CEnums.EnuJCodes
    Public Property Description As String

    Public Sub New(eJCode As Classes.CEnums.EnuJCodes, sDescription As String)

        JCode = eJCode
        Description = sDescription

    End Sub

    Public Overrides Function ToString() As String
        Return Description
    End Function

End Class
