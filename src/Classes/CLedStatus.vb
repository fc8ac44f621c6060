' Wraps one LED colour enum value for display as text: ToString maps green, off and red to their
' names and any other value to "Invalid".
Namespace Classes
Public Class CLedStatus

    Public Property LedStatus As CEnums.EnuLedColor

    Public Sub New(eLedStatus As CEnums.EnuLedColor)
        LedStatus = eLedStatus
    End Sub

    Public Overrides Function ToString() As String
        Select Case LedStatus
            Case CEnums.EnuLedColor.LedColorGreen
                Return "Green"
            Case CEnums.EnuLedColor.LedColorOff
                Return "Off"
            Case CEnums.EnuLedColor.LedColorRed
                Return "Red"
            Case Else
                Return "Invalid"
        End Select

    End Function

End Class

End Namespace
