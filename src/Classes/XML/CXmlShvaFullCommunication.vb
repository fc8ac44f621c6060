' Sends a ShvaFullCommunicationRequest naming only the terminal, and parses the reply for
' ResultCode plus the text of STATIS_NIS and STATIS_Dollar. On success, an indented copy of the
' reply replaces ResponseXML.
Imports System.Xml
Imports System.Text
Imports System.IO


Namespace Classes.XML
    Public Class CXmlShvaFullCommunication
        Inherits CXmlCommand
        ''' <summary>
        ''' Writes TerminalId alone. RequestXML is set once End Using has flushed the writer. Always
        ''' returns 0.
        ''' </summary>
        Public Overrides Function BuildRequestXml() As Integer
            Dim setting As XmlWriterSettings = New XmlWriterSettings()
            Dim XmlStringBuilder As StringBuilder = New StringBuilder()

            setting.OmitXmlDeclaration = True
            setting.Indent = True
            setting.IndentChars = ("    ")

            Using writer As XmlWriter = XmlWriter.Create(XmlStringBuilder, setting)
                writer.WriteStartElement("ShvaFullCommunicationRequest")

                writer.WriteElementString("TerminalId", TerminalId)

                writer.WriteEndElement()
            End Using

            RequestXML = XmlStringBuilder.ToString()


            Return 0
        End Function

        ''' <summary>
        ''' Returns ErrException only when the XML cannot be read. None of the three values is reset
        ''' first, so an element missing from the reply keeps its earlier value.
        ''' </summary>
        Public Overrides Function ParseResponseXml() As Integer
            Dim XmlStringBuilder As StringBuilder = New StringBuilder()
            Dim LastElementName As String = ""

            ' NUL characters would make the reader throw, so each becomes a space.
            ResponseXML = ResponseXML.Replace(Chr(0), " ")

            Dim readerSettings As New XmlReaderSettings()
            readerSettings.IgnoreWhitespace = True


            Using reader As XmlReader = XmlReader.Create(New StringReader(ResponseXML), readerSettings)

                Using writer As XmlWriter = XmlWriter.Create(XmlStringBuilder, New XmlWriterSettings() With {.Indent = True, .IndentChars = "    ", .OmitXmlDeclaration = True})
                    Try
                        While reader.Read

                            Select Case reader.NodeType
                                Case XmlNodeType.Element
                                    writer.WriteStartElement(reader.Name)
                                    ' An empty tag gives no EndElement node, so it is closed at
                                    ' once.
                                    If reader.IsEmptyElement Then writer.WriteFullEndElement()
                                    LastElementName = reader.Name


                                Case XmlNodeType.Text
                                    writer.WriteString(reader.Value)
                                    ' The two STATIS values are kept as raw text, unlike
                                    ' ResultCode, which goes through Val. For example, "150.5"
                                    ' stays "150.5", while a ResultCode of "0 " becomes 0.
                                    If LastElementName = "STATIS_NIS" Then
                                        STATIS_NIS = reader.Value
                                    End If
                                    If LastElementName = "STATIS_Dollar" Then
                                        STATIS_Dollar = reader.Value
                                    End If
                                    If LastElementName = "ResultCode" Then
                                        ResultCode = Val(reader.Value)
                                    End If

                                ' The declaration, unlisted node types and attributes are not
                                ' copied.
                                Case XmlNodeType.XmlDeclaration
                                Case XmlNodeType.ProcessingInstruction
                                    writer.WriteProcessingInstruction(reader.Name, reader.Value)

                                Case XmlNodeType.Comment
                                    writer.WriteComment(reader.Value)

                                Case XmlNodeType.EndElement
                                    writer.WriteFullEndElement()

                            End Select
                        End While

                    Catch
                        ' ResponseXML then keeps the NUL-replaced reply.
                        Return Modules.ErrorCodes.ErrException
                    End Try

                End Using

            End Using

            ResponseXML = XmlStringBuilder.ToString()

            Return 0

        End Function
    End Class
End Namespace
