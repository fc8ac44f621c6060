' Builds a SoftwareUpdate request that lists every file in the configured image directory. It also
' parses the terminal's reply by copying it node by node into an indented XML string, pulling out
' the software version and result code along the way. BuildRequestXml reads the path, terminal id
' and timeout, and leaves the fragment in RequestXML. ParseResponseXml expects ResponseXML to
' already hold the reply, and replaces it with the reformatted copy on success.
Imports System.Xml
Imports System.Xml.Serialization
Imports System.IO
Imports System.Text

Namespace Classes.XML

Public Class CXmlSoftwareUpdate
    Inherits CXmlCommand

    Public Overrides Function BuildRequestXml() As Integer

        ' An empty path stops here with code 20001 and leaves RequestXML untouched, so no request
        ' is built without a directory to scan.
        If (Globals.FunctionInput.ImageFullFilePath = String.Empty) Then

            Return 20001

        End If

        Dim ImageDIR As DirectoryInfo = New DirectoryInfo(Globals.FunctionInput.ImageFullFilePath)

        Dim writerSettings As XmlWriterSettings = New XmlWriterSettings()
        Dim SBuilder As StringBuilder = New StringBuilder()

        writerSettings.OmitXmlDeclaration = True
        writerSettings.Indent = True
        writerSettings.IndentChars = "    "

        Using writer As XmlWriter = XmlWriter.Create(SBuilder, writerSettings)

            writer.WriteStartElement("SoftwareUpdate")

            writer.WriteElementString("TerminalId", TerminalId)
            writer.WriteElementString("Timeout", TimeoutInSeconds)

            ' GetFiles lists only the top level of the directory, not subfolders. An empty
            ' directory yields no Filename elements, and a missing one throws out of this method
            ' because nothing here catches it.
            For Each imageFile As FileInfo In ImageDIR.GetFiles()
                writer.WriteElementString("Filename", imageFile.FullName)
            Next
            writer.WriteEndElement()

        End Using

        RequestXML = SBuilder.ToString()
        Return 0

    End Function

    Public Overrides Function ParseResponseXml() As Integer

        Dim SBuilder As StringBuilder = New StringBuilder()

        Dim LastElementName As String = ""

        Dim readerSettings = New XmlReaderSettings()
        ' Null characters are not legal in XML and would make the reader throw, so each one is
        ' turned into a space first.
        ResponseXML = ResponseXML.Replace(ControlChars.NullChar, " "c)
        readerSettings.IgnoreWhitespace = True

        Using reader As XmlReader = XmlReader.Create(New StringReader(ResponseXML), readerSettings)

            Dim writerSettings = New XmlWriterSettings()

            writerSettings.Indent = True
            writerSettings.IndentChars = "    "
            writerSettings.OmitXmlDeclaration = True

            Using writer As XmlWriter = XmlWriter.Create(SBuilder, writerSettings)

                Try

                    While reader.Read()
                        Select Case (reader.NodeType)
                            Case XmlNodeType.Element

                                writer.WriteStartElement(reader.Name)
                                ' An empty element such as <Tag/> produces no EndElement node, so
                                ' it is closed at once; otherwise the elements after it would be
                                ' written nested inside it.
                                If reader.IsEmptyElement Then writer.WriteFullEndElement()
                                LastElementName = reader.Name

                                ' XmlReadNodeValue
                            Case XmlNodeType.Text

                                writer.WriteString(reader.Value)
                                If (LastElementName = "SoftwareVersion") Then

                                    ' Val reads the leading number and ignores the rest, so
                                    ' "2.10abc" gives 2.1 and text with no leading digits gives 0.
                                    SoftwareVersion = Val(reader.Value)

                                End If

                                If (LastElementName = "ResultCode") Then
                                    ResultCode = CInt(Val(reader.Value))
                                End If

                            Case XmlNodeType.XmlDeclaration

                                ' XmlReadIgnoredXmlNode
                            Case XmlNodeType.ProcessingInstruction

                                writer.WriteProcessingInstruction(reader.Name, reader.Value)

                                ' XmlReadIgnoredXmlNode
                            Case XmlNodeType.Comment

                                writer.WriteComment(reader.Value)

                                ' XmlReadEndElementWithFullTags
                            Case XmlNodeType.EndElement

                                writer.WriteFullEndElement()

                        End Select
                    End While
                Catch
                    Return Modules.ErrorCodes.ErrException

                End Try

            End Using

        End Using

        ResponseXML = SBuilder.ToString()
        Return 0

    End Function

End Class
End Namespace
