' Holds one transaction type of a POS application: the app string, its display name and whether it
' is the default; ToString returns the name.
Imports Microsoft.VisualBasic

Public Class cPosAppTranType

    Public Property AppString As String

    Public Property Description As String

    Public Property IsDefault As Boolean


    ''' <summary>
    ''' IsDefault stays False through this constructor.
    ''' </summary>
    Public Sub New(ByVal sAppString As String, ByVal sDescription As String)
        AppString = sAppString
        Description = sDescription
    End Sub

    Public Sub New(ByVal sAppString As String, ByVal sDescription As String, ByVal bIsDefault As Boolean)
        Me.New(sAppString, sDescription)
        IsDefault = bIsDefault
    End Sub

    Public Overrides Function ToString() As String
        Return Description
    End Function
End Class
