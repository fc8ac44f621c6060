' Event data that carries a CFunctionInput; it is set once in the constructor and is read-only
' afterwards.
Imports SmartRetailTester.Classes

Namespace Forms
Public Class PinPadCommunicationUpdateEventArgs

    Private _input As CFunctionInput
    Public ReadOnly Property Input As CFunctionInput
        Get
            Return _input
        End Get
    End Property

    Public Sub New(ByVal input As CFunctionInput)
        Me._input = input
    End Sub
End Class
End Namespace
