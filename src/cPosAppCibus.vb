''' <summary>
''' Gives this POS application three transaction types: the default regular one with an empty app
''' string, manual as "D50" and cancellation as "D52"; the base constructor fills the list.
''' </summary>
Public Class cPosAppCibus : Inherits cPosApplication

    Public Sub New(ByVal ePosApplication As SmartRetailTester.Classes.CEnums.EnuPosApplication, ByVal sDescription As String, ByVal lApplicationType As Long)
        MyBase.New(ePosApplication, sDescription, lApplicationType)
    End Sub

    Protected Overrides Function PopulateAppStringList() As Integer

        AppStringList.Add(New cPosAppTranType("", "Regular", True))
        AppStringList.Add(New cPosAppTranType("D50", "Manual"))
        AppStringList.Add(New cPosAppTranType("D52", "Cancellation"))
        Return 0
    End Function
End Class
