' Declares a callback type that receives one item name and returns nothing.
Namespace Forms
Public Delegate Sub UpdateStepsForms(ByVal itemName As String)
End Namespace
