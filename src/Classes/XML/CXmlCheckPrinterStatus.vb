' Builds a CheckPrinterStatusRequest around the inherited TerminalId and stores it in RequestXML.
' ParseResponseXml then rewrites ResponseXML as an indented copy while taking ResultCode from it.
' Success returns 0. A read or write failure returns ErrException and leaves ResponseXML
' unformatted apart from NUL replacement.
Imports System.Text
Imports System.Xml

Namespace Classes.XML
Public Class CXmlCheckPrinterStatus
    Inherits CXmlCommand

    Public Overrides Function BuildRequestXml() As Integer
        Dim xWriterSettings As XmlWriterSettings = New XmlWriterSettings
        Dim sStringBuilder As StringBuilder = New StringBuilder()
        xWriterSettings.OmitXmlDeclaration = True
        xWriterSettings.Indent = True
        xWriterSettings.IndentChars = ("    ")

        Using writer As XmlWriter = XmlWriter.Create(sStringBuilder, xWriterSettings)
            writer.WriteStartElement("CheckPrinterStatusRequest")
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
        ' XmlReader rejects the NUL character, so each NUL in the reply becomes a space before it
        ' is read.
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
                    ' Node types not listed, such as CDATA, are left out of the copy. The XML
                    ' declaration is read but skipped, matching OmitXmlDeclaration.
                    Select Case reader.NodeType
                        Case XmlNodeType.Element
                            ' ... Write start element with name.
                            writer.WriteStartElement(reader.Name)
                            ' Empty elements like <Status/> give no EndElement node, so the full
                            ' end tag is written immediately.
                            If reader.IsEmptyElement Then writer.WriteFullEndElement()

                            LastElementName = reader.Name
                        Case XmlNodeType.Text
                            writer.WriteString(reader.Value)

                            ' Val gives 0 for text without a leading number, so "OK" gives 0 and
                            ' "3" gives 3.
                            If LastElementName = "ResultCode" Then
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
                ' Returning from inside the Try still runs both Finally blocks, so the writer and
                ' reader are disposed on this path too.
                Return Modules.ErrorCodes.ErrException
            Finally
                If Not writer Is Nothing Then
                    writer.Dispose()
                End If
            End Try

        Finally
            If Not reader Is Nothing Then
                reader.Dispose()
            End If
        End Try

        ' This is reached only after the writer has been disposed and flushed, so the builder
        ' holds the whole reformatted reply.
        ResponseXML = sStringBuilder.ToString()


        Return 0
    End Function
End Class
End Namespace
