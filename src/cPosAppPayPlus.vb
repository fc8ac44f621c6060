''' <summary>
''' Gives this POS application three transaction types: the default regular one as "D01", debit as
''' "D02S0" and cancellation as "D52"; the base constructor fills the list.
''' </summary>
Public Class cPosAppPayPlus : Inherits cPosApplication

    Public Sub New(ByVal ePosApplication As SmartRetailTester.Classes.CEnums.EnuPosApplication, ByVal sDescription As String, ByVal lApplicationType As Long)
        MyBase.New(ePosApplication, sDescription, lApplicationType)
    End Sub

    Protected Overrides Function PopulateAppStringList() As Integer
        AppStringList.Add(New cPosAppTranType("D01", "Regular", True))
        AppStringList.Add(New cPosAppTranType("D02S0", "Debit"))
        AppStringList.Add(New cPosAppTranType("D52", "Cancellation"))
        Return 0
    End Function
End Class
