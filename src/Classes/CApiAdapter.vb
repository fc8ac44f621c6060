' Holds the XML command given at construction in a settable property.
Namespace Classes
Public Class CApiAdapter

    Public Property XmlCommand() As XML.CXmlCommand

    Public Sub New(ByVal pXmlCommand As XML.CXmlCommand)
        XmlCommand = pXmlCommand
    End Sub


End Class
End Namespace
