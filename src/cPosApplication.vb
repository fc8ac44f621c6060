' Base for POS application types: the constructor stores the identity fields, creates an empty
' transaction-type list and then has the subclass fill it through PopulateAppStringList, whose
' return value is ignored.
Imports System.Collections.Generic


Public MustInherit Class cPosApplication

    Public Property PosApplication As SmartRetailTester.Classes.CEnums.EnuPosApplication


    Public Property Description As String


    Public Property ApplicationType As Integer

    Private m_AppStringList As List(Of cPosAppTranType)

    Protected MustOverride Function PopulateAppStringList() As Integer


    Public ReadOnly Property AppStringList() As List(Of cPosAppTranType)
        Get
            Return m_AppStringList
        End Get
    End Property


    Public Sub New(ByVal ePosApplication As SmartRetailTester.Classes.CEnums.EnuPosApplication, ByVal sDescription As String, ByVal lApplicationType As Long)
        PosApplication = ePosApplication
        Description = sDescription
        ApplicationType = lApplicationType
        ' The list must exist before the override runs, since it adds through AppStringList; the
        ' override runs before any subclass constructor body.
        m_AppStringList = New List(Of cPosAppTranType)

        PopulateAppStringList()
    End Sub

    Public Overrides Function ToString() As String
        Return Description
    End Function
End Class
