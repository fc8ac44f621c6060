' Two commands share one request and reply pattern. CXmlPrintBmp sends a terminal id and a full
' file path, and CXmlPrintLastBmp sends only the terminal id. Each builds RequestXML with no
' declaration and four-space indents. Each ParseResponseXml replaces NULs in ResponseXML, rewrites
' it as an indented copy and takes ResultCode through Val. It returns ErrException only when the
' XML cannot be read.
Imports System.Xml
Imports System.Text
Imports System.IO

Namespace Classes.XML
    Public Class CXmlPrintBmp
        Inherits CXmlCommand
        ''' <summary>
        ''' Sends TerminalId, then FullFilePath taken from FullPath. The path is element text, so
        ''' the writer escapes characters such as &amp; instead of breaking the markup. Always
        ''' returns 0.
        ''' </summary>
        Public Overrides Function BuildRequestXml() As Integer
            Dim setting As XmlWriterSettings = New XmlWriterSettings()
            Dim XmlStringBuilder As StringBuilder = New StringBuilder()

            setting.OmitXmlDeclaration = True
            setting.Indent = True
            setting.IndentChars = ("    ")

            Using writer As XmlWriter = XmlWriter.Create(XmlStringBuilder, setting)
                writer.WriteStartElement("PrintBMPRequest")

                writer.WriteElementString("TerminalId", TerminalId)
                writer.WriteElementString("FullFilePath", FullPath)

                writer.WriteEndElement()
            End Using

            ' Read after End Using, because disposing the writer flushes it into the builder.
            RequestXML = XmlStringBuilder.ToString()

            Return 0
        End Function

        ''' <summary>
        ''' A return of 0 means the reply parsed, not that ResultCode reports success. ResultCode is
        ''' not reset, so a reply without it keeps the earlier value.
        ''' </summary>
        Public Overrides Function ParseResponseXml() As Integer
            Dim XmlStringBuilder As StringBuilder = New StringBuilder()
            Dim LastElementName As String = ""

            ' A NUL character would make the XML reader throw, so each one becomes a space first.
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
                                    ' Empty tags give no EndElement node, so they are closed
                                    ' immediately and written as a start and end pair.
                                    If reader.IsEmptyElement Then writer.WriteFullEndElement()
                                    LastElementName = reader.Name


                                Case XmlNodeType.Text
                                    writer.WriteString(reader.Value)
                                    If LastElementName = "ResultCode" Then
                                        ' Val takes the leading number: "3abc" gives 3, and text
                                        ' without digits gives 0.
                                        ResultCode = Val(reader.Value)
                                    End If

                                ' The declaration is dropped, as are unlisted node types and every
                                ' attribute.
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
                        ' On failure, ResponseXML keeps the NUL-replaced reply instead of the
                        ' indented copy.
                        Return Modules.ErrorCodes.ErrException
                    End Try

                End Using

            End Using

            ResponseXML = XmlStringBuilder.ToString()

            Return 0

        End Function
    End Class
    ''' <summary>
    ''' Same shape as CXmlPrintBmp, but the PrintLastBMPRequest element holds only TerminalId.
    ''' </summary>
    Public Class CXmlPrintLastBmp
        Inherits CXmlCommand
        Public Overrides Function BuildRequestXml() As Integer
            Dim setting As XmlWriterSettings = New XmlWriterSettings()
            Dim XmlStringBuilder As StringBuilder = New StringBuilder()

            setting.OmitXmlDeclaration = True
            setting.Indent = True
            setting.IndentChars = ("    ")


            Using writer As XmlWriter = XmlWriter.Create(XmlStringBuilder, setting)

                writer.WriteStartElement("PrintLastBMPRequest")

                writer.WriteElementString("TerminalId", TerminalId)

                writer.WriteEndElement()
            End Using

            ' Set after End Using has flushed the writer into the builder. Always returns 0.
            RequestXML = XmlStringBuilder.ToString()

            Return 0
        End Function

        ''' <summary>
        ''' Parses line for line as CXmlPrintBmp.ParseResponseXml does, with the same NUL
        ''' replacement, empty-tag handling, Val conversion of ResultCode and ErrException on
        ''' unreadable XML.
        ''' </summary>
        Public Overrides Function ParseResponseXml() As Integer
            Dim XmlStringBuilder As StringBuilder = New StringBuilder()
            Dim LastElementName As String = ""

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
                                    If reader.IsEmptyElement Then writer.WriteFullEndElement()
                                    LastElementName = reader.Name


                                Case XmlNodeType.Text
                                    writer.WriteString(reader.Value)
                                    If LastElementName = "ResultCode" Then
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
                        ' ResponseXML then still holds the NUL-replaced reply, not an indented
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
