' Builds a TransactionQuery request from the terminal id, ECR number, INT_IN, timeout, record
' ordinal and an optional Track2. It parses the reply for INT_OT, the record count, the returned
' ordinal and the result code. The parse rewrites ResponseXML as an indented copy of the reply. If
' reading fails partway, it returns ErrException instead, and ResponseXML keeps the null-stripped
' input.
Imports System.Xml
Imports System.Xml.Serialization
Imports System.IO
Imports System.Text

Namespace Classes.XML

Public Class CXmlTransactionQuery
    Inherits CXmlCommand

    Public Overrides Function BuildRequestXml() As Integer

        Dim writerSettings As XmlWriterSettings = New XmlWriterSettings()
        Dim SBuilder As StringBuilder = New StringBuilder()

        writerSettings.OmitXmlDeclaration = True
        writerSettings.Indent = True
        writerSettings.IndentChars = "    "

        Using writer As XmlWriter = XmlWriter.Create(SBuilder, writerSettings)

            writer.WriteStartElement("TransactionQuery")

            writer.WriteElementString("TerminalId", TerminalId)
            writer.WriteElementString("ECRNumber", ECRNumber)
            ' INT_IN is trimmed of leading and trailing spaces before sending; it must not be
            ' Nothing, or Trim throws.
            writer.WriteElementString("INT_IN", INT_IN.Trim)
            writer.WriteElementString("Timeout", TimeoutInSeconds.ToString())
            writer.WriteElementString("OrdinalRecord", OrdinalRecord)
            ' Track2 is sent only when it has content. Nothing or an empty string omits the
            ' element entirely rather than writing an empty one.
            If Not String.IsNullOrEmpty(Track2) Then writer.WriteElementString("Track2", Track2)

            writer.WriteEndElement()
        End Using


        RequestXML = SBuilder.ToString()
        Return 0

    End Function

    Public Overrides Function ParseResponseXml() As Integer

        Dim SBuilder As StringBuilder = New StringBuilder()

        Dim LastElementName As String = ""

        Dim readerSettings = New XmlReaderSettings()
        ' ResponseXML must already hold the reply; null characters are swapped for spaces because
        ' the reader rejects them.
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
                                If reader.IsEmptyElement Then writer.WriteFullEndElement()
                                LastElementName = reader.Name

                                ' XmlReadNodeValue
                            Case XmlNodeType.Text

                                writer.WriteString(reader.Value)
                                If (LastElementName = "INT_OT") Then


                                    INT_OT = reader.Value

                                End If
                                If (LastElementName = "NumOfRecords") Then


                                    ' Tag receives Val of the record count, so "12" gives 12,
                                    ' "12abc" also gives 12, and non-numeric text gives 0.
                                    Tag = (Val(reader.Value))

                                End If
                                If (LastElementName = "OrdinalRecord") Then


                                    ' The ordinal from the reply overwrites OrdinalRecord, so a
                                    ' later BuildRequestXml on the same object sends the value
                                    ' last returned.
                                    OrdinalRecord = (Val(reader.Value))

                                End If

                                If (LastElementName = "ResultCode") Then
                                    ' An empty <ResultCode/> produces no text node, so ResultCode
                                    ' keeps its earlier value. Otherwise "7" gives 7 and
                                    ' non-numeric text gives 0.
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

                                ' Full end tags are always written, so an empty element in the
                                ' reply comes out as <X></X> rather than <X />.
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
