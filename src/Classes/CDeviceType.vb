' Pairs a device type with display text; ToString returns only the description, for display in
' list controls.
Namespace Classes
Public Class CDeviceType
    Public Property DeviceType() As CEnums.EnuDeviceType
    Public Property Description() As String

    Public Sub New(ByVal eDeviceType As CEnums.EnuDeviceType, ByVal sDescription As String)
        Me.DeviceType = eDeviceType
        Me.Description = sDescription
    End Sub

    Public Overrides Function ToString() As String
        Return Me.Description
    End Function

End Class
End Namespace
