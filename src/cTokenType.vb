''' <summary>
''' Pairs a token type value with its display text, so the combo box shows the text while the
''' selected item still carries the enum value.
''' </summary>
Public Class cTokenType
    'This class represents Token Type object.
    'It is used inside cbTokenType control

    Public Property TokenType As Classes.CEnums.EnuTokenType
    Public Property Description As String

    Public Sub New(ByVal eTokenType As Classes.CEnums.EnuTokenType, ByVal sDescription As String)
        'Initializes the class
        TokenType = eTokenType
        Description = sDescription
    End Sub

    'This function overrides the inherited ToString function.
    'It is done in order to return the item description when ToString is called 
    ' The returned result is added to the dropdown control
    Public Overrides Function ToString() As String
        Return Description
    End Function
End Class
