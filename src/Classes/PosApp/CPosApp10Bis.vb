' Gives this POS application two transaction types: the default regular one with an empty app
' string and refund as "D51"; the base constructor fills the list through PopulateAppStringList.
Namespace Classes.PosApp
Public Class CPosApp10Bis : Inherits cPosApplication

    Public Sub New(ByVal ePosApplication As SmartRetailTester.Classes.CEnums.EnuPosApplication, ByVal sDescription As String, ByVal lApplicationType As Long)
        MyBase.New(ePosApplication, sDescription, lApplicationType)
    End Sub

    Protected Overrides Function PopulateAppStringList() As Integer
        AppStringList.Add(New cPosAppTranType("", "Regular", True))
        AppStringList.Add(New cPosAppTranType("D51", "Refund"))
        Return 0
    End Function
End Class
End Namespace
