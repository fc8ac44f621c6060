' Sends a SignAgainRequest with the terminal, a transaction id and a timeout, and parses the reply
' for ResultCode. On success, an indented copy of the reply replaces ResponseXML.
Imports System.Xml
Imports System.Text
Imports System.IO


Namespace Classes.XML
    Public Class CXmlSignAgain
        Inherits CXmlCommand
        ''' <summary>
        ''' Element order is TerminalId, then TranId from TransactionId, then Timeout from
        ''' TimeoutInSeconds. Always returns 0.
        ''' </summary>
        Public Overrides Function BuildRequestXml() As Integer
            Dim setting As XmlWriterSettings = New XmlWriterSettings()
            Dim XmlStringBuilder As StringBuilder = New StringBuilder()

            setting.OmitXmlDeclaration = True
            setting.Indent = True
            setting.IndentChars = ("    ")

            Using writer As XmlWriter = XmlWriter.Create(XmlStringBuilder, setting)
                writer.WriteStartElement("SignAgainRequest")

                writer.WriteElementString("TerminalId", TerminalId)
                writer.WriteElementString("TranId", TransactionId)
                writer.WriteElementString("Timeout", TimeoutInSeconds.ToString())

                writer.WriteEndElement()
            End Using

            ' Set after End Using, when disposal has flushed the writer into the builder.
            RequestXML = XmlStringBuilder.ToString()


            Return 0
        End Function

        ''' <summary>
        ''' Returns 0 whenever the XML reads, whatever ResultCode says. ResultCode is not reset, so
        ''' a reply without it keeps the earlier value.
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
                                    ' An empty tag yields no EndElement node, so it is closed at
                                    ' once.
                                    If reader.IsEmptyElement Then writer.WriteFullEndElement()
                                    LastElementName = reader.Name


                                Case XmlNodeType.Text
                                    writer.WriteString(reader.Value)
                                    If LastElementName = "ResultCode" Then
                                        ' Val takes the leading number: "4 x" gives 4, and text
                                        ' without digits gives 0.
                                        ResultCode = Val(reader.Value)
                                    End If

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
                        ' ResponseXML then keeps the NUL-replaced reply rather than an indented
                        ' copy.
                        Return Modules.ErrorCodes.ErrException
                    End Try

                End Using

            End Using

            ResponseXML = XmlStringBuilder.ToString()

            Return 0

        End Function
    End Class
End Namespace
