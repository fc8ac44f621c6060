' Holds one numbered field of a message: its number, field name and value, set through the
' constructor.
Namespace Classes
Public Class IsoField
    Public Property No As Integer

    Public Property Field As String

    Public Property Value As String

    Public Sub New(ByVal no As Integer, ByVal field As String, ByVal value As String)
        Me.No = no
        Me.Field = field
        Me.Value = value
    End Sub
End Class
End Namespace
