' Builds the CheckPOSConnectionRequest XML from the inherited TerminalId and reformats the reply.
' BuildRequestXml stores the request in RequestXML. Once ResponseXML holds the reply,
' ParseResponseXml copies it node by node into indented form, reads ResultCode along the way, and
' replaces ResponseXML with the copy. Both return 0 on success.
Imports System.Text
Imports System.Xml

Namespace Classes.XML
Public Class CXmlCheckPosConnection
    Inherits CXmlCommand

    Public Overrides Function BuildRequestXml() As Integer

        Dim xWriterSettings As XmlWriterSettings = New XmlWriterSettings
        Dim sStringBuilder As StringBuilder = New StringBuilder()
        xWriterSettings.OmitXmlDeclaration = True
        xWriterSettings.Indent = True
        xWriterSettings.IndentChars = ("    ")


        Using writer As XmlWriter = XmlWriter.Create(sStringBuilder, xWriterSettings)

            writer.WriteStartElement("CheckPOSConnectionRequest")
            writer.WriteElementString("TerminalId", TerminalId)
            writer.WriteEndElement()

        End Using


        RequestXML = sStringBuilder.ToString()
        Return 0
    End Function


    Public Overrides Function ParseResponseXml() As Integer
        Dim sStringBuilder As StringBuilder = New StringBuilder()
        Dim LastElementName = ""

        Dim readerSettings = New XmlReaderSettings()
        ' NUL characters are not allowed in XML and would make the reader fail, so each one
        ' becomes a space before parsing.
        ResponseXML = ResponseXML.Replace(Chr(0), Chr(32))
        readerSettings.IgnoreWhitespace = True

        Dim reader As XmlReader

        reader = XmlReader.Create(New System.IO.StringReader(ResponseXML), readerSettings)

        Try
            Dim writerSettings = New XmlWriterSettings()
            writerSettings.Indent = True
            writerSettings.IndentChars = ("    ")
            writerSettings.OmitXmlDeclaration = True

            Dim writer As XmlWriter = XmlWriter.Create(sStringBuilder, writerSettings)

            Try
                While reader.Read()
                    Select Case reader.NodeType
                        Case XmlNodeType.Element
                            ' ... Write start element with name.
                            writer.WriteStartElement(reader.Name)
                            ' A self-closing element produces no EndElement node, so it is closed
                            ' here at once.
                            If reader.IsEmptyElement Then writer.WriteFullEndElement()

                            LastElementName = reader.Name
                        Case XmlNodeType.Text
                            writer.WriteString(reader.Value)

                            If LastElementName = "ResultCode" Then
                                ' Val reads the leading number and gives 0 when there is none, so
                                ' "12abc" gives 12 and "" gives 0. If several ResultCode elements
                                ' occur, the last one wins.
                                ResultCode = CInt(Val(reader.Value))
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

            Catch ex As Exception
                ' Malformed input returns here, before the reassignment below, so ResponseXML
                ' keeps the NUL-replaced original. Both Finally blocks still dispose the writer
                ' and reader.
                Return Modules.ErrorCodes.ErrException
            Finally
                If Not writer Is Nothing Then
                    ' Disposing the writer flushes it into sStringBuilder, and that has to happen
                    ' before ResponseXML is read from the builder.
                    writer.Dispose()
                End If
            End Try

        Finally
            If Not reader Is Nothing Then
                reader.Dispose()
            End If
        End Try

        ResponseXML = sStringBuilder.ToString()


        Return 0
    End Function
End Class
End Namespace
