' Builds the XML request text for a set of terminal commands, and turns each command's XML reply
' into a re-indented string plus a few typed values. Each class derives from CXmlCommand and
' overrides two methods. BuildRequestXml writes one request element from the command's own
' properties into RequestXML. ParseResponseXml reads ResponseXML, copies it node by node into a
' fresh indented string, and picks out values such as ResultCode by the name of the element they
' sit in. The methods share state only through inherited properties, so inputs must be set before
' BuildRequestXml and the reply must already be in ResponseXML before ParseResponseXml.
Imports System.Text
Imports System.Xml

Namespace Classes.XML

#Region "HandleLeds"

    ''' <summary>
    ''' Sends the two LED settings for a terminal and reads back only a result code.
    ''' </summary>
    Public Class CXmlHandleLeds
        Inherits CXmlCommand

#Region "BuildXmlRequest HandleLeds"
        ''' <summary>
        ''' Writes a HandleLedsRequest element holding TerminalId and the two LED values, then
        ''' returns 0; a writer error is not turned into a code here but propagates to the caller.
        ''' </summary>
        Public Overrides Function BuildRequestXml() As Integer
            Dim oSettings As New XmlWriterSettings()

            Dim sbForXml As New StringBuilder

            ' Omitting the declaration makes RequestXML a bare element, and the four-space indent
            ' puts each child on its own line, e.g. "<HandleLedsRequest>" followed by "
            ' <TerminalId>...</TerminalId>".
            oSettings.OmitXmlDeclaration = True
            oSettings.Indent = True
            oSettings.IndentChars = ("    ")


            ' The Using block must close before sbForXml is read, because disposing the writer
            ' flushes its buffered output into the builder.
            Using oWriter As XmlWriter = XmlWriter.Create(sbForXml, oSettings)

                oWriter.WriteStartElement("HandleLedsRequest")
                oWriter.WriteElementString("TerminalId", Me.TerminalId)
                ' Each LED value passes through Convert.ToInt32, so the element carries its
                ' numeric value as decimal text rather than the value's own string form.
                oWriter.WriteElementString("MSRLed", Convert.ToInt32(Me.MSRLed).ToString)
                oWriter.WriteElementString("SmartCardReaderLed", Convert.ToInt32(Me.SmartCardReaderLed).ToString)

                oWriter.WriteEndElement()
            End Using

            Me.RequestXML = sbForXml.ToString
            Return 0
        End Function
#End Region

#Region "ParseXmlResponse HandleLeds"
        ''' <summary>
        ''' Rebuilds ResponseXML with uniform indentation and sets ResultCode from the text of a
        ''' ResultCode element; returns 0 once the whole reply has been read without an exception.
        ''' </summary>
        Public Overrides Function ParseResponseXml() As Integer
            Dim oSbForXml As New StringBuilder
            Dim oXmlSettingsReader As XmlReaderSettings
            Dim oXmlReader As XmlReader
            Dim oXmlSettingsTrimmer As XmlWriterSettings
            Dim oXmlTrimmer As XmlWriter
            Dim oNodeType As XmlNodeType
            Dim sCurrName As String

            ' sCurrName holds the name of the most recently opened element. Text is matched
            ' against it rather than against its real parent, so text that follows a closing tag
            ' is credited to the last element opened.
            sCurrName = ""

            oXmlSettingsReader = New XmlReaderSettings()
            ' Character 0 is not allowed in XML, so every NUL becomes a space before reading. The
            ' cleaned string is stored back, so ResponseXML loses its NULs even if parsing later
            ' fails. ResponseXML must not be Nothing, since Replace is called on it.
            ResponseXML = ResponseXML.Replace(Chr(0), " "c)
            ' With IgnoreWhitespace set, whitespace-only nodes are skipped, including runs of
            ' spaces left by trailing NULs, so only markup and real text reach the loop.
            oXmlSettingsReader.IgnoreWhitespace = True

            ' Creating the reader does not parse anything yet. Malformed input throws only inside
            ' Read, which is why the loop, not this call, sits in the Try that maps exceptions to
            ' an error code.
            oXmlReader = XmlReader.Create(New System.IO.StringReader(ResponseXML), oXmlSettingsReader)
            Try
                ' A second writer rebuilds the reply into oSbForXml with the same layout as the
                ' requests: no declaration and a four-space indent.
                oXmlSettingsTrimmer = New XmlWriterSettings()
                oXmlSettingsTrimmer.Indent = True
                oXmlSettingsTrimmer.IndentChars = ("    ")
                oXmlSettingsTrimmer.OmitXmlDeclaration = True
                oXmlTrimmer = XmlWriter.Create(oSbForXml, oXmlSettingsTrimmer)
                Try

                    ' The loop copies elements, text, processing instructions and comments. The
                    ' declaration, CDATA and every other node type are passed over. Attributes are
                    ' never copied, because only element names are written.
                    Do While (oXmlReader.Read())
                        oNodeType = oXmlReader.NodeType

                        If (oNodeType = XmlNodeType.Element) Then
                            oXmlTrimmer.WriteStartElement(oXmlReader.Name)
                            ' An empty element such as <ResultCode/> yields no EndElement node
                            ' from the reader, so it is closed at once. WriteFullEndElement writes
                            ' it as <ResultCode></ResultCode>.
                            If oXmlReader.IsEmptyElement Then oXmlTrimmer.WriteFullEndElement()
                            sCurrName = oXmlReader.Name
                        ElseIf (oNodeType = XmlNodeType.Text) Then

                            oXmlTrimmer.WriteString(oXmlReader.Value)

                            If sCurrName = "ResultCode" Then
                                ' Val reads the leading number and stops at the first character it
                                ' cannot use, so "0" gives 0, "12abc" gives 12 and "abc" gives 0.
                                ' A reply with no ResultCode text leaves the property as it was.
                                Me.ResultCode = Val(oXmlReader.Value)
                            End If
                        ElseIf (oNodeType = XmlNodeType.XmlDeclaration) Then
                        ElseIf (oNodeType = XmlNodeType.ProcessingInstruction) Then

                            oXmlTrimmer.WriteProcessingInstruction(oXmlReader.Name, oXmlReader.Value)
                        ElseIf (oNodeType = XmlNodeType.Comment) Then

                            oXmlTrimmer.WriteComment(oXmlReader.Value)

                        ElseIf (oNodeType = XmlNodeType.EndElement) Then

                            ' Each EndElement closes the writer's current element in full form,
                            ' which keeps the output's nesting identical to the reader's.
                            oXmlTrimmer.WriteFullEndElement()
                        End If
                    Loop


                Catch
                    ' Any exception in the loop, such as malformed XML, returns ErrException. Both
                    ' Finally blocks still dispose the writer and the reader, and ResponseXML
                    ' keeps the NUL-cleaned original rather than the partial rebuild.
                    Return Modules.ErrorCodes.ErrException
                Finally
                    If (Not (oXmlTrimmer) Is Nothing) Then
                        oXmlTrimmer.Dispose()
                    End If
                End Try
            Finally
                ' The reader is released in the outer Finally, so it is disposed on every exit,
                ' including the early Return from the Catch.
                If (Not (oXmlReader) Is Nothing) Then
                    oXmlReader.Dispose()
                End If
            End Try

            ' The builder is read only after the Finally above has disposed, and so flushed, the
            ' writer. The raw reply is then replaced by its re-indented copy.
            Me.ResponseXML = oSbForXml.ToString()

            Return 0
        End Function
#End Region

    End Class

#End Region

#Region "FetchSingleStatic"

    ''' <summary>
    ''' Requests the STATIS figures for one batch on a terminal and reads back two STATIS values
    ''' plus a result code.
    ''' </summary>
    Public Class CXmlFetchSingleStatic
        Inherits CXmlCommand

#Region "BuildXmlRequest FetchSingleStatic"
        ''' <summary>
        ''' Builds a SingleSTATISRequest element carrying TerminalId and BatchNumber, and returns 0.
        ''' </summary>
        Public Overrides Function BuildRequestXml() As Integer
            Dim oSettings As New XmlWriterSettings()

            Dim sbForXml As New StringBuilder

            oSettings.OmitXmlDeclaration = True
            oSettings.Indent = True
            oSettings.IndentChars = ("    ")


            Using oWriter As XmlWriter = XmlWriter.Create(sbForXml, oSettings)

                oWriter.WriteStartElement("SingleSTATISRequest")
                oWriter.WriteElementString("TerminalId", Me.TerminalId)
                oWriter.WriteElementString("BatchNumber", Me.BatchNumber)

                oWriter.WriteEndElement()
            End Using

            Me.RequestXML = sbForXml.ToString
            Return 0
        End Function
#End Region

#Region "ParseXmlResponse FetchSingleStatic"
        ''' <summary>
        ''' Runs the same copy-and-pick pass as the other commands, but also keeps the text of the
        ''' STATIS_NIS and STATIS_Dollar elements.
        ''' </summary>
        Public Overrides Function ParseResponseXml() As Integer
            Dim oSbForXml As New StringBuilder
            Dim oXmlSettingsReader As XmlReaderSettings
            Dim oXmlReader As XmlReader
            Dim oXmlSettingsTrimmer As XmlWriterSettings
            Dim oXmlTrimmer As XmlWriter
            Dim oNodeType As XmlNodeType
            Dim sCurrName As String

            sCurrName = ""

            oXmlSettingsReader = New XmlReaderSettings()
            ResponseXML = ResponseXML.Replace(Chr(0), " "c)
            oXmlSettingsReader.IgnoreWhitespace = True

            oXmlReader = XmlReader.Create(New System.IO.StringReader(ResponseXML), oXmlSettingsReader)
            Try
                oXmlSettingsTrimmer = New XmlWriterSettings()
                oXmlSettingsTrimmer.Indent = True
                oXmlSettingsTrimmer.IndentChars = ("    ")
                oXmlSettingsTrimmer.OmitXmlDeclaration = True
                oXmlTrimmer = XmlWriter.Create(oSbForXml, oXmlSettingsTrimmer)
                Try

                    Do While (oXmlReader.Read())
                        oNodeType = oXmlReader.NodeType

                        If (oNodeType = XmlNodeType.Element) Then
                            oXmlTrimmer.WriteStartElement(oXmlReader.Name)
                            If oXmlReader.IsEmptyElement Then oXmlTrimmer.WriteFullEndElement()
                            sCurrName = oXmlReader.Name
                        ElseIf (oNodeType = XmlNodeType.Text) Then

                            oXmlTrimmer.WriteString(oXmlReader.Value)

                            ' The two STATIS values are stored as raw strings, unlike ResultCode,
                            ' so a value such as "12.50" is kept exactly as sent. If a name
                            ' appears twice, the last text read wins.
                            If sCurrName = "STATIS_NIS" Then
                                Me.STATIS_NIS = oXmlReader.Value
                            ElseIf sCurrName = "STATIS_Dollar" Then
                                Me.STATIS_Dollar = oXmlReader.Value
                            ElseIf sCurrName = "ResultCode" Then
                                Me.ResultCode = Val(oXmlReader.Value)
                            End If
                        ElseIf (oNodeType = XmlNodeType.XmlDeclaration) Then
                        ElseIf (oNodeType = XmlNodeType.ProcessingInstruction) Then

                            oXmlTrimmer.WriteProcessingInstruction(oXmlReader.Name, oXmlReader.Value)
                        ElseIf (oNodeType = XmlNodeType.Comment) Then

                            oXmlTrimmer.WriteComment(oXmlReader.Value)

                        ElseIf (oNodeType = XmlNodeType.EndElement) Then

                            oXmlTrimmer.WriteFullEndElement()
                        End If
                    Loop


                Catch
                    ' This Return comes before the final assignment, and nothing already set is
                    ' rolled back. Values read before the failure stay in STATIS_NIS,
                    ' STATIS_Dollar or ResultCode.
                    Return Modules.ErrorCodes.ErrException
                Finally
                    If (Not (oXmlTrimmer) Is Nothing) Then
                        oXmlTrimmer.Dispose()
                    End If
                End Try
            Finally
                If (Not (oXmlReader) Is Nothing) Then
                    oXmlReader.Dispose()
                End If
            End Try

            Me.ResponseXML = oSbForXml.ToString()

            Return 0
        End Function
#End Region

    End Class

#End Region

#Region "FetchTranFile"

    ''' <summary>
    ''' Requests a transaction file for a batch and reads back the batch and reference numbers that
    ''' the reply reports.
    ''' </summary>
    Public Class CXmlFetchTranFile
        Inherits CXmlCommand

#Region "BuildXmlRequest FetchTranFile"
        ''' <summary>
        ''' Builds a FetchTranFileRequest element. The path is sent under the element name
        ''' FullFilePath, while the value still comes from the FullPath property.
        ''' </summary>
        Public Overrides Function BuildRequestXml() As Integer
            Dim oSettings As New XmlWriterSettings()

            Dim sbForXml As New StringBuilder

            oSettings.OmitXmlDeclaration = True
            oSettings.Indent = True
            oSettings.IndentChars = ("    ")


            Using oWriter As XmlWriter = XmlWriter.Create(sbForXml, oSettings)

                oWriter.WriteStartElement("FetchTranFileRequest")
                oWriter.WriteElementString("TerminalId", Me.TerminalId)

                ' BatchNumber and AsmachtaShva are sent here, and ParseResponseXml overwrites them
                ' when the reply contains them. After a parse they hold the reply's values.
                oWriter.WriteElementString("BatchNumber", Me.BatchNumber)
                oWriter.WriteElementString("AsmachtaShva", Me.AsmachtaShva)
                oWriter.WriteElementString("FullFilePath", Me.FullPath)

                oWriter.WriteEndElement()
            End Using

            Me.RequestXML = sbForXml.ToString
            Return 0
        End Function
#End Region

#Region "ParseXmlResponse FetchTranFile"
        ''' <summary>
        ''' Re-indents the reply and takes ResultCode, BatchNumber and AsmachtaShva from it; the
        ''' last two replace the values that were sent.
        ''' </summary>
        Public Overrides Function ParseResponseXml() As Integer
            Dim oSbForXml As New StringBuilder
            Dim oXmlSettingsReader As XmlReaderSettings
            Dim oXmlReader As XmlReader
            Dim oXmlSettingsTrimmer As XmlWriterSettings
            Dim oXmlTrimmer As XmlWriter
            Dim oNodeType As XmlNodeType
            Dim sCurrName As String

            sCurrName = ""

            oXmlSettingsReader = New XmlReaderSettings()
            ResponseXML = ResponseXML.Replace(Chr(0), " "c)
            oXmlSettingsReader.IgnoreWhitespace = True

            oXmlReader = XmlReader.Create(New System.IO.StringReader(ResponseXML), oXmlSettingsReader)
            Try
                oXmlSettingsTrimmer = New XmlWriterSettings()
                oXmlSettingsTrimmer.Indent = True
                oXmlSettingsTrimmer.IndentChars = ("    ")
                oXmlSettingsTrimmer.OmitXmlDeclaration = True
                oXmlTrimmer = XmlWriter.Create(oSbForXml, oXmlSettingsTrimmer)
                Try

                    Do While (oXmlReader.Read())
                        oNodeType = oXmlReader.NodeType

                        If (oNodeType = XmlNodeType.Element) Then
                            oXmlTrimmer.WriteStartElement(oXmlReader.Name)
                            If oXmlReader.IsEmptyElement Then oXmlTrimmer.WriteFullEndElement()
                            sCurrName = oXmlReader.Name
                        ElseIf (oNodeType = XmlNodeType.Text) Then

                            oXmlTrimmer.WriteString(oXmlReader.Value)

                            ' When the reply lacks a BatchNumber or AsmachtaShva element, the
                            ' request values stay in place. An empty element produces no text
                            ' node, so it also leaves the old value.
                            If sCurrName = "ResultCode" Then
                                Me.ResultCode = Val(oXmlReader.Value)
                            ElseIf sCurrName = "BatchNumber" Then
                                Me.BatchNumber = oXmlReader.Value
                            ElseIf sCurrName = "AsmachtaShva" Then
                                Me.AsmachtaShva = oXmlReader.Value
                            End If
                        ElseIf (oNodeType = XmlNodeType.XmlDeclaration) Then
                        ElseIf (oNodeType = XmlNodeType.ProcessingInstruction) Then

                            oXmlTrimmer.WriteProcessingInstruction(oXmlReader.Name, oXmlReader.Value)
                        ElseIf (oNodeType = XmlNodeType.Comment) Then

                            oXmlTrimmer.WriteComment(oXmlReader.Value)

                        ElseIf (oNodeType = XmlNodeType.EndElement) Then

                            oXmlTrimmer.WriteFullEndElement()
                        End If
                    Loop


                Catch
                    ' Values are assigned as each text node arrives. A failure part-way through
                    ' can therefore leave BatchNumber updated while AsmachtaShva still holds the
                    ' request value.
                    Return Modules.ErrorCodes.ErrException
                Finally
                    If (Not (oXmlTrimmer) Is Nothing) Then
                        oXmlTrimmer.Dispose()
                    End If
                End Try
            Finally
                If (Not (oXmlReader) Is Nothing) Then
                    oXmlReader.Dispose()
                End If
            End Try

            Me.ResponseXML = oSbForXml.ToString()

            Return 0
        End Function
#End Region

    End Class

#End Region

#Region "FetchStatis"

    ''' <summary>
    ''' Asks the terminal for its STATIS data using a path, and checks only the result code.
    ''' </summary>
    Public Class CXmlFetchStatis
        Inherits CXmlCommand

#Region "BuildXmlRequest FetchStatis"
        ''' <summary>
        ''' Builds a FetchSTATISRequest element with TerminalId and FullPath and nothing else, then
        ''' returns 0.
        ''' </summary>
        Public Overrides Function BuildRequestXml() As Integer
            Dim oSettings As New XmlWriterSettings()

            Dim sbForXml As New StringBuilder

            oSettings.OmitXmlDeclaration = True
            oSettings.Indent = True
            oSettings.IndentChars = ("    ")


            Using oWriter As XmlWriter = XmlWriter.Create(sbForXml, oSettings)

                oWriter.WriteStartElement("FetchSTATISRequest")
                oWriter.WriteElementString("TerminalId", Me.TerminalId)
                oWriter.WriteElementString("FullPath", Me.FullPath)

                oWriter.WriteEndElement()
            End Using

            Me.RequestXML = sbForXml.ToString
            Return 0
        End Function
#End Region

#Region "ParseXmlResponse FetchStatis"
        ''' <summary>
        ''' Only ResultCode is extracted. Anything else in the reply is kept only inside the rebuilt
        ''' ResponseXML string.
        ''' </summary>
        Public Overrides Function ParseResponseXml() As Integer
            Dim oSbForXml As New StringBuilder
            Dim oXmlSettingsReader As XmlReaderSettings
            Dim oXmlReader As XmlReader
            Dim oXmlSettingsTrimmer As XmlWriterSettings
            Dim oXmlTrimmer As XmlWriter
            Dim oNodeType As XmlNodeType
            Dim sCurrName As String

            sCurrName = ""

            oXmlSettingsReader = New XmlReaderSettings()
            ResponseXML = ResponseXML.Replace(Chr(0), " "c)
            oXmlSettingsReader.IgnoreWhitespace = True

            oXmlReader = XmlReader.Create(New System.IO.StringReader(ResponseXML), oXmlSettingsReader)
            Try
                oXmlSettingsTrimmer = New XmlWriterSettings()
                oXmlSettingsTrimmer.Indent = True
                oXmlSettingsTrimmer.IndentChars = ("    ")
                oXmlSettingsTrimmer.OmitXmlDeclaration = True
                oXmlTrimmer = XmlWriter.Create(oSbForXml, oXmlSettingsTrimmer)
                Try

                    Do While (oXmlReader.Read())
                        oNodeType = oXmlReader.NodeType

                        If (oNodeType = XmlNodeType.Element) Then
                            oXmlTrimmer.WriteStartElement(oXmlReader.Name)
                            If oXmlReader.IsEmptyElement Then oXmlTrimmer.WriteFullEndElement()
                            sCurrName = oXmlReader.Name
                        ElseIf (oNodeType = XmlNodeType.Text) Then

                            oXmlTrimmer.WriteString(oXmlReader.Value)

                            ' For a reply holding <ResultCode>3</ResultCode>, the Element branch
                            ' sets sCurrName to "ResultCode", and the following text "3" is
                            ' written out and turned into 3 by Val.
                            If sCurrName = "ResultCode" Then
                                Me.ResultCode = Val(oXmlReader.Value)
                            End If
                        ElseIf (oNodeType = XmlNodeType.XmlDeclaration) Then
                        ElseIf (oNodeType = XmlNodeType.ProcessingInstruction) Then

                            oXmlTrimmer.WriteProcessingInstruction(oXmlReader.Name, oXmlReader.Value)
                        ElseIf (oNodeType = XmlNodeType.Comment) Then

                            oXmlTrimmer.WriteComment(oXmlReader.Value)

                        ElseIf (oNodeType = XmlNodeType.EndElement) Then

                            oXmlTrimmer.WriteFullEndElement()
                        End If
                    Loop


                Catch
                    Return Modules.ErrorCodes.ErrException
                Finally
                    If (Not (oXmlTrimmer) Is Nothing) Then
                        oXmlTrimmer.Dispose()
                    End If
                End Try
            Finally
                If (Not (oXmlReader) Is Nothing) Then
                    oXmlReader.Dispose()
                End If
            End Try

            Me.ResponseXML = oSbForXml.ToString()

            Return 0
        End Function
#End Region

    End Class

#End Region

#Region "FetchSignatureFile"

    ''' <summary>
    ''' Requests the signature of one transaction, giving a path and a signature type, and checks
    ''' only the result code.
    ''' </summary>
    Public Class CXmlFetchSignatureFile
        Inherits CXmlCommand

#Region "BuildXmlRequest FetchSignatureFile"
        ''' <summary>
        ''' Builds a FetchSignatureRequest element. The transaction goes out under the name TranId,
        ''' taken from TransactionId, and SignatureType is converted with Convert.ToInt32 like the
        ''' LED values.
        ''' </summary>
        Public Overrides Function BuildRequestXml() As Integer
            Dim oSettings As New XmlWriterSettings()

            Dim sbForXml As New StringBuilder

            oSettings.OmitXmlDeclaration = True
            oSettings.Indent = True
            oSettings.IndentChars = ("    ")

            Using oWriter As XmlWriter = XmlWriter.Create(sbForXml, oSettings)

                oWriter.WriteStartElement("FetchSignatureRequest")
                oWriter.WriteElementString("TerminalId", Me.TerminalId)
                oWriter.WriteElementString("TranId", Me.TransactionId)
                oWriter.WriteElementString("FullPath", Me.FullPath)
                oWriter.WriteElementString("SignatureType", Convert.ToInt32(Me.SignatureType).ToString)

                oWriter.WriteEndElement()
            End Using

            ' The unqualified RequestXML is the same inherited property the other classes set
            ' through Me.
            RequestXML = sbForXml.ToString
            Return 0
        End Function
#End Region

#Region "ParseXmlResponse FetchSignatureFile"
        ''' <summary>
        ''' Re-indents the reply and extracts only ResultCode; a failure returns ErrException and
        ''' leaves ResponseXML as the NUL-cleaned input.
        ''' </summary>
        Public Overrides Function ParseResponseXml() As Integer
            Dim oSbForXml As New StringBuilder
            Dim oXmlSettingsReader As XmlReaderSettings
            Dim oXmlReader As XmlReader
            Dim oXmlSettingsTrimmer As XmlWriterSettings
            Dim oXmlTrimmer As XmlWriter
            Dim oNodeType As XmlNodeType
            Dim sCurrName As String

            sCurrName = ""

            oXmlSettingsReader = New XmlReaderSettings()
            ResponseXML = ResponseXML.Replace(Chr(0), " "c)
            oXmlSettingsReader.IgnoreWhitespace = True

            oXmlReader = XmlReader.Create(New System.IO.StringReader(ResponseXML), oXmlSettingsReader)
            Try
                oXmlSettingsTrimmer = New XmlWriterSettings()
                oXmlSettingsTrimmer.Indent = True
                oXmlSettingsTrimmer.IndentChars = ("    ")
                oXmlSettingsTrimmer.OmitXmlDeclaration = True
                oXmlTrimmer = XmlWriter.Create(oSbForXml, oXmlSettingsTrimmer)
                Try

                    Do While (oXmlReader.Read())
                        oNodeType = oXmlReader.NodeType

                        If (oNodeType = XmlNodeType.Element) Then
                            oXmlTrimmer.WriteStartElement(oXmlReader.Name)
                            If oXmlReader.IsEmptyElement Then oXmlTrimmer.WriteFullEndElement()
                            sCurrName = oXmlReader.Name
                        ElseIf (oNodeType = XmlNodeType.Text) Then

                            oXmlTrimmer.WriteString(oXmlReader.Value)

                            If sCurrName = "ResultCode" Then
                                Me.ResultCode = Val(oXmlReader.Value)
                            End If
                        ElseIf (oNodeType = XmlNodeType.XmlDeclaration) Then
                        ElseIf (oNodeType = XmlNodeType.ProcessingInstruction) Then

                            oXmlTrimmer.WriteProcessingInstruction(oXmlReader.Name, oXmlReader.Value)
                        ElseIf (oNodeType = XmlNodeType.Comment) Then

                            oXmlTrimmer.WriteComment(oXmlReader.Value)

                        ElseIf (oNodeType = XmlNodeType.EndElement) Then

                            oXmlTrimmer.WriteFullEndElement()
                        End If
                    Loop


                Catch
                    Return Modules.ErrorCodes.ErrException
                Finally
                    If (Not (oXmlTrimmer) Is Nothing) Then
                        oXmlTrimmer.Dispose()
                    End If
                End Try
            Finally
                If (Not (oXmlReader) Is Nothing) Then
                    oXmlReader.Dispose()
                End If
            End Try

            ' The unqualified ResponseXML is the same inherited property, so the rebuilt text
            ' replaces the reply here too.
            ResponseXML = oSbForXml.ToString()

            Return 0
        End Function
#End Region

    End Class

#End Region

#Region "IdleSwipe"
    ''' <summary>
    ''' Handles the reply for a card swipe made while idle; it builds no request body of its own.
    ''' </summary>
    Public Class CXmlIdleSwipe
        Inherits CXmlCommand

#Region "BuildXmlRequest IdleSwipe"
        ''' <summary>
        ''' Writes nothing: RequestXML is left untouched and 0 is returned.
        ''' </summary>
        Public Overrides Function BuildRequestXml() As Integer

            Return 0
        End Function
#End Region

#Region "ParseXmlResponse IdleSwipe"
        ''' <summary>
        ''' Re-indents the swipe reply and extracts only ResultCode, using the same node-by-node
        ''' copy as the other commands.
        ''' </summary>
        Public Overrides Function ParseResponseXml() As Integer
            Dim oSbForXml As New StringBuilder
            Dim oXmlSettingsReader As XmlReaderSettings
            Dim oXmlReader As XmlReader
            Dim oXmlSettingsTrimmer As XmlWriterSettings
            Dim oXmlTrimmer As XmlWriter
            Dim oNodeType As XmlNodeType
            Dim sCurrName As String

            sCurrName = ""

            oXmlSettingsReader = New XmlReaderSettings()
            ResponseXML = ResponseXML.Replace(Chr(0), " "c)
            oXmlSettingsReader.IgnoreWhitespace = True

            oXmlReader = XmlReader.Create(New System.IO.StringReader(ResponseXML), oXmlSettingsReader)
            Try
                oXmlSettingsTrimmer = New XmlWriterSettings()
                oXmlSettingsTrimmer.Indent = True
                oXmlSettingsTrimmer.IndentChars = ("    ")
                oXmlSettingsTrimmer.OmitXmlDeclaration = True
                oXmlTrimmer = XmlWriter.Create(oSbForXml, oXmlSettingsTrimmer)
                Try
                    Do While (oXmlReader.Read())
                        oNodeType = oXmlReader.NodeType

                        If (oNodeType = XmlNodeType.Element) Then
                            oXmlTrimmer.WriteStartElement(oXmlReader.Name)
                            If oXmlReader.IsEmptyElement Then oXmlTrimmer.WriteFullEndElement()
                            sCurrName = oXmlReader.Name
                        ElseIf (oNodeType = XmlNodeType.Text) Then

                            oXmlTrimmer.WriteString(oXmlReader.Value)

                            If sCurrName = "ResultCode" Then
                                Me.ResultCode = Val(oXmlReader.Value)
                            End If
                        ElseIf (oNodeType = XmlNodeType.XmlDeclaration) Then
                        ElseIf (oNodeType = XmlNodeType.ProcessingInstruction) Then

                            oXmlTrimmer.WriteProcessingInstruction(oXmlReader.Name, oXmlReader.Value)
                        ElseIf (oNodeType = XmlNodeType.Comment) Then

                            oXmlTrimmer.WriteComment(oXmlReader.Value)

                        ElseIf (oNodeType = XmlNodeType.EndElement) Then

                            oXmlTrimmer.WriteFullEndElement()
                        End If
                    Loop


                Catch
                    Return Modules.ErrorCodes.ErrException
                Finally
                    If (Not (oXmlTrimmer) Is Nothing) Then
                        oXmlTrimmer.Dispose()
                    End If
                End Try
            Finally
                If (Not (oXmlReader) Is Nothing) Then
                    oXmlReader.Dispose()
                End If
            End Try

            ' ToString without parentheses is the same call as in the other classes, and it also
            ' runs only after the writer has been flushed.
            Me.ResponseXML = oSbForXml.ToString

            Return 0
        End Function
#End Region
    End Class
#End Region

#Region "Payment"

    ''' <summary>
    ''' Starts a synchronous payment. It sends the terminal, a timeout and an input string, plus
    ''' card track data when present, and reads back an output string and a result code.
    ''' </summary>
    Public Class CXmlPaymentSync
        Inherits CXmlCommand

#Region "BuildXmlRequest Payment"
        ''' <summary>
        ''' Builds a PaymentSyncRequest element whose children depend on Track2 being set, then
        ''' returns 0.
        ''' </summary>
        Public Overrides Function BuildRequestXml() As Integer
            Dim oSettings As New XmlWriterSettings()

            Dim sbForXml As New StringBuilder

            oSettings.OmitXmlDeclaration = True
            oSettings.Indent = True
            oSettings.IndentChars = ("    ")


            Using oWriter As XmlWriter = XmlWriter.Create(sbForXml, oSettings)

                oWriter.WriteStartElement("PaymentSyncRequest")
                oWriter.WriteElementString("TerminalId", Me.TerminalId)
                ' TimeoutInSeconds is written with ToString, so a value of 60 becomes
                ' <Timeout>60</Timeout>.
                oWriter.WriteElementString("Timeout", Me.TimeoutInSeconds.ToString)

                ' INT_IN is trimmed before writing, so " 100 " goes out as "100". INT_IN must be
                ' set, because Trim is called on it.
                oWriter.WriteElementString("INT_IN", Me.INT_IN.Trim)

                ' Track2 is optional. When it is Nothing or empty, the element is left out
                ' entirely rather than sent empty, so the request then has only three children.
                If Not String.IsNullOrEmpty(Me.Track2) Then
                    oWriter.WriteElementString("Track2", Me.Track2)
                End If
                oWriter.WriteEndElement()
            End Using

            Me.RequestXML = sbForXml.ToString
            Return 0
        End Function
#End Region

#Region "ParseXmlResponse Payment"
        ''' <summary>
        ''' Re-indents the payment reply and reads INT_OT and ResultCode from it; returns
        ''' ErrException if the reply cannot be read.
        ''' </summary>
        Public Overrides Function ParseResponseXml() As Integer

            Dim oSbForXml As New StringBuilder
            Dim oXmlSettingsReader As XmlReaderSettings
            Dim oXmlReader As XmlReader
            Dim oXmlSettingsTrimmer As XmlWriterSettings
            Dim oXmlTrimmer As XmlWriter
            Dim oNodeType As XmlNodeType
            Dim sCurrName As String

            sCurrName = ""

            oXmlSettingsReader = New XmlReaderSettings()
            ResponseXML = ResponseXML.Replace(Chr(0), " "c)
            oXmlSettingsReader.IgnoreWhitespace = True

            oXmlReader = XmlReader.Create(New System.IO.StringReader(ResponseXML), oXmlSettingsReader)
            Try
                oXmlSettingsTrimmer = New XmlWriterSettings()
                oXmlSettingsTrimmer.Indent = True
                oXmlSettingsTrimmer.IndentChars = ("    ")
                oXmlSettingsTrimmer.OmitXmlDeclaration = True
                oXmlTrimmer = XmlWriter.Create(oSbForXml, oXmlSettingsTrimmer)
                Try

                    Do While (oXmlReader.Read())
                        oNodeType = oXmlReader.NodeType

                        If (oNodeType = XmlNodeType.Element) Then
                            oXmlTrimmer.WriteStartElement(oXmlReader.Name)
                            If oXmlReader.IsEmptyElement Then oXmlTrimmer.WriteFullEndElement()
                            sCurrName = oXmlReader.Name
                        ElseIf (oNodeType = XmlNodeType.Text) Then

                            oXmlTrimmer.WriteString(oXmlReader.Value)

                            ' INT_OT keeps the raw reply text without trimming or conversion. An
                            ' empty INT_OT element yields no text node, so any earlier INT_OT
                            ' value remains.
                            If sCurrName = "INT_OT" Then
                                Me.INT_OT = oXmlReader.Value
                            ElseIf sCurrName = "ResultCode" Then
                                Me.ResultCode = Val(oXmlReader.Value)
                            End If
                        ElseIf (oNodeType = XmlNodeType.XmlDeclaration) Then
                        ElseIf (oNodeType = XmlNodeType.ProcessingInstruction) Then

                            oXmlTrimmer.WriteProcessingInstruction(oXmlReader.Name, oXmlReader.Value)
                        ElseIf (oNodeType = XmlNodeType.Comment) Then

                            oXmlTrimmer.WriteComment(oXmlReader.Value)

                        ElseIf (oNodeType = XmlNodeType.EndElement) Then

                            oXmlTrimmer.WriteFullEndElement()
                        End If
                    Loop


                Catch
                    ' A failed parse returns here with INT_OT possibly already set from the part
                    ' of the reply read before the error.
                    Return Modules.ErrorCodes.ErrException
                Finally
                    If (Not (oXmlTrimmer) Is Nothing) Then
                        oXmlTrimmer.Dispose()
                    End If
                End Try
            Finally
                If (Not (oXmlReader) Is Nothing) Then
                    oXmlReader.Dispose()
                End If
            End Try

            Me.ResponseXML = oSbForXml.ToString()

            Return 0
        End Function
#End Region

    End Class

#End Region
End Namespace
