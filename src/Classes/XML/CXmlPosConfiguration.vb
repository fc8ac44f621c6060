' Builds a POSConfigRequest that either only names the terminal or also sends the full set of
' terminal options, and parses the reply. BuildRequestXml fills RequestXML from the inherited
' option properties. ParseResponseXml reads ResponseXML, keeps ResultCode, and writes an indented
' copy of the reply back into it.
Imports System.Xml
Imports System.Text
Imports System.IO

Namespace Classes.XML
    Public Class CXmlPosConfiguration
        Inherits CXmlCommand
        ''' <summary>
        ''' With JustRetrievePosConfiguration set, the request carries TerminalId alone; otherwise
        ''' every option follows in a fixed order. Booleans go out as "1" or "0", and enum values as
        ''' their integer, so a member whose value is 2 is written as "2". Always returns 0.
        ''' </summary>
        Public Overrides Function BuildRequestXml() As Integer
            Dim setting As XmlWriterSettings = New XmlWriterSettings()
            Dim XmlStringBuilder As StringBuilder = New StringBuilder()

            setting.OmitXmlDeclaration = True
            setting.Indent = True
            setting.IndentChars = ("    ")


            Using writer As XmlWriter = XmlWriter.Create(XmlStringBuilder, setting)
                writer.WriteStartElement("POSConfigRequest")

                writer.WriteElementString("TerminalId", TerminalId)
                If JustRetrievePosConfiguration = False Then
                    ' VB string comparison treats Nothing as equal to String.Empty, so ShvaTime is
                    ' left out when it is either.
                    If ShvaTime <> String.Empty Then
                        writer.WriteElementString("ShvaTime", ShvaTime)
                    End If

                    writer.WriteElementString("TokenType", Convert.ToInt32(TokenType).ToString())

                    Dim flagText As String
                    If AskSignature = False Then flagText = "0" Else flagText = "1"
                    writer.WriteElementString("AskSignature", flagText)

                    If UseSignatureServer = False Then flagText = "0" Else flagText = "1"
                    writer.WriteElementString("UseSigServer", flagText)

                    writer.WriteElementString("SigServerType", Convert.ToInt32(SignatureServerType).ToString())

                    writer.WriteElementString("SignatureTimeout", SignatureTimeout.ToString())

                    If SendFullPANtoSignatureServer = False Then flagText = "0" Else flagText = "1"
                    writer.WriteElementString("SigFullPAN", flagText)

                    writer.WriteElementString("SigFileType", Convert.ToInt32(SignatureFileType).ToString())

                    If SelfServiceFlag Then flagText = "1" Else flagText = "0"
                    writer.WriteElementString("SelfService", flagText)

                    If SmartSignature Then flagText = "1" Else flagText = "0"
                    writer.WriteElementString("SmartSignature", flagText)

                    If BlockIdleSwipe Then flagText = "1" Else flagText = "0"
                    writer.WriteElementString("BlockIdleSwipe", flagText)

                    ' IIf evaluates both branches and returns Object; with two literals it gives
                    ' the same text as the If statements above.
                    flagText = IIf(SmartSwipe, "1", "0")
                    writer.WriteElementString("SmartSwipe", flagText)

                    flagText = IIf(BlockDoubleTrans, "1", "0")
                    writer.WriteElementString("BlockDoubleTrans", flagText)
                End If

                writer.WriteEndElement()
            End Using

            ' Set after End Using, once disposal has flushed the writer into the builder.
            RequestXML = XmlStringBuilder.ToString()

            Return 0
        End Function

        ''' <summary>
        ''' NULs become spaces, the reply is copied node by node into an indented form, and only
        ''' ResultCode is taken. A parse error returns ErrException and leaves ResponseXML as the
        ''' NUL-replaced reply. Success returns 0 whatever ResultCode holds.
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
                                    ' An empty element gives no EndElement node, so it is closed
                                    ' here.
                                    If reader.IsEmptyElement Then writer.WriteFullEndElement()
                                    LastElementName = reader.Name


                                Case XmlNodeType.Text
                                    writer.WriteString(reader.Value)
                                    If LastElementName = "ResultCode" Then
                                        ' Val keeps the leading number, so "7 " gives 7. A reply
                                        ' without ResultCode leaves the previous value in place.
                                        ResultCode = Val(reader.Value)
                                    End If

                                ' The declaration, unlisted node types and all attributes are left
                                ' out of the rebuilt copy.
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
                        Return Modules.ErrorCodes.ErrException
                    End Try

                End Using

            End Using

            ResponseXML = XmlStringBuilder.ToString()

            Return 0

        End Function
    End Class
End Namespace
