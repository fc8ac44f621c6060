' Builds a SwipeRequest fragment from the terminal id, ECR number and timeout, and parses the
' reply into three track strings, an error code and a description. The parse pass reads
' ResponseXML, which must be set beforehand, and writes every element, text, comment and
' processing instruction back out with four-space indentation. It then replaces ResponseXML with
' that copy; attributes, CDATA and the XML declaration are not carried over.
Imports System.Xml
Imports System.Xml.Serialization
Imports System.IO
Imports System.Text

Namespace Classes.XML

Public Class CXmlSwipeRequest
    Inherits CXmlCommand

    Public Overrides Function BuildRequestXml() As Integer

        Dim writerSettings As XmlWriterSettings = New XmlWriterSettings()
        Dim SBuilder As StringBuilder = New StringBuilder()

        writerSettings.OmitXmlDeclaration = True
        writerSettings.Indent = True
        writerSettings.IndentChars = "    "

        Using writer As XmlWriter = XmlWriter.Create(SBuilder, writerSettings)

            writer.WriteStartElement("SwipeRequest")

            ' WriteElementString escapes characters such as < and & in the values, so field
            ' contents cannot break the element structure.
            writer.WriteElementString("TerminalId", TerminalId)
            writer.WriteElementString("ECRNumber", ECRNumber)
            writer.WriteElementString("Timeout", TimeoutInSeconds.ToString())
            writer.WriteEndElement()

        End Using

        ' This is read only after the Using block has disposed the writer, which flushes its
        ' buffered output into SBuilder; reading inside the block could miss the tail.
        RequestXML = SBuilder.ToString()
        Return 0

    End Function

    Public Overrides Function ParseResponseXml() As Integer

        Dim SBuilder As StringBuilder = New StringBuilder()

        Dim LastElementName As String = ""

        Dim readerSettings = New XmlReaderSettings()
        ResponseXML = ResponseXML.Replace(ControlChars.NullChar, " "c)
        ' With whitespace ignored, the reply's own indentation is dropped and the writer lays the
        ' copy out anew.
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
                                If reader.IsEmptyElement Then writer.WriteFullEndElement()
                                ' Text nodes are attributed to the most recent start element, so
                                ' the text inside <Track2>...</Track2> lands in Track2.
                                LastElementName = reader.Name

                                ' XmlReadNodeValue
                            Case XmlNodeType.Text

                                writer.WriteString(reader.Value)

                                If (LastElementName = "Track1") Then

                                    ' The track text is stored exactly as read, with entity
                                    ' references already decoded by the reader.
                                    Track1 = reader.Value

                                End If
                                If (LastElementName = "Track2") Then

                                    Track2 = reader.Value

                                End If
                                If (LastElementName = "Track3") Then

                                    Track3 = reader.Value

                                End If
                                If (LastElementName = "ErrorCode") Then
                                    ' The reply's ErrorCode fills ResultCode. CInt rounds half to
                                    ' even, so "2.5" gives 2 and "3.5" gives 4, and non-numeric
                                    ' text gives 0.
                                    ResultCode = CInt(Val(reader.Value))

                                End If
                                If (LastElementName = "Desc") Then

                                    ' Desc is kept as a string in Tag.
                                    Tag = (reader.Value)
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
