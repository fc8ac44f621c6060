' Holds the settings, request and response of one XML command exchange. Derived classes produce
' the request through BuildRequestXml; once ResponseXML is set, ParseResponseXml logs and shows
' it, rewrites it node by node as indented XML, and records the text of the ResultCode element.
' PrintReceipt opens the receipt text file into a reader shared with pd_PrintPage. The handler
' draws a logo and as many lines from that reader as fit on each page, so the reader must stay
' open for the whole Print call. XmlParse copies the response to the form and to the
' last-transaction global.
Option Explicit On
Option Strict On
Imports System.Text
Imports System.Xml
Imports System.IO
Imports System.Drawing.Printing
Imports System.Drawing
Imports UtilsLib.UtilsL
Imports SmartRetailTester.Classes.Utils

Namespace Classes.XML
    ''' <summary>
    ''' MustInherit because each command must supply its own BuildRequestXml. Parsing and printing
    ''' have base versions that derived classes may override.
    ''' </summary>
    Public MustInherit Class CXmlCommand
        Public Property APICommand As CEnums.Functions
        Public Property TokenType As CEnums.EnuTokenType
        Public Property AskSignature As Boolean
        Public Property ShvaTime As String
        Public Property TerminalId As String
        Public Property FullPath As String
        Public Property TransactionId As String
        Protected Property ECRNumber As Integer
        Public Property SerialNumber As String
        Public Property SoftwareVersion As String
        Public Property IsClessDevice As Boolean
        Public Property IsSignatureDevice As Boolean
        Public Property ResultCode As Integer
        Public Property RequestXML As String
        Public Property ResponseXML As String

        Public Property SignatureServerType As CEnums.EnuSignatureServerType

        Public Property UseSignatureServer As Boolean
        Public Property SignatureTimeout As Integer
        Public Property SendFullPANtoSignatureServer As Boolean

        Public Property SignatureType As CEnums.EnuSignatureType
        Public Property TimeoutInSeconds As Integer
        Public Property PosApplicationType As Integer
        Public Property PosApplicationString As String
        Public Property Amount As String
        Public Property RequestId As String


        'Signature Capture
        Public Property SignatureFileType As CEnums.EnuSignatureFileType
        Public Property SelfServiceFlag As Boolean
        Public Property INT_IN As String

        Public Property INT_OT As String
        Public Property STATIS_NIS As String
        Public Property STATIS_Dollar As String

        Public Property BatchNumber As String

        Public Property AsmachtaShva As String

        Public Property MSRLed As CEnums.EnuLedColor
        Public Property SmartCardReaderLed As CEnums.EnuLedColor

        Public Property SmartSignature As Boolean

        Public Property JustRetrievePosConfiguration As Boolean
        Public Property BlockIdleSwipe As Boolean

        Friend Property Track1 As String
        Friend Property Track2 As String
        Friend Property Track3 As String
        Public Property Tag As Object

        Public Property OrdinalRecord As Integer = 1
        Public Property SmartSwipe As Boolean

        Public Property BlockDoubleTrans() As Boolean

        Public Property Command() As String

        Public Property Pan() As String

        Public Property CustomerReceipt() As String

        Public Property MerchantReceipt() As String

        Public Property SessionNumber As String

        Public Property DepositDate As String
        Public Property DepositReport As String

        Public Property AuthorizationCodeManpik As String

        ''' <summary>
        ''' Each derived command builds its request here. Like the other methods of this class, it
        ''' returns an integer status where 0 means success.
        ''' </summary>
        Public MustOverride Function BuildRequestXml() As Integer

        Public Overridable Function ParseResponseXml() As Integer

            Dim oSb As New StringBuilder()
            Dim ReturnCode As Integer
            Dim ElemName As String = ""
            Dim readerSettings As New XmlReaderSettings()

            ' A missing or empty response fails at once, before any logging or form update.
            If String.IsNullOrEmpty(ResponseXML) Then
                Return Modules.ErrorCodes.ErrXmlOutputParse
            End If

            Globals.Opener.AddToLog(String.Format("XML Response is {0}", ResponseXML), True)
            Globals.Opener.txtResponse.Text = ResponseXML
            ' Null characters are illegal in XML, so each one becomes a space before parsing. The
            ' log and the text box above still get the raw text, and the property itself keeps the
            ' replaced text.
            ResponseXML = ResponseXML.Replace(vbNullChar, " ")
            readerSettings.IgnoreWhitespace = True
            Try
                ' XmlReader.Create does not parse yet; malformed XML throws later inside Read and
                ' is caught by the inner handler.
                Using oReader As XmlReader = XmlReader.Create(New StringReader(ResponseXML), readerSettings)
                    Using oWriter As XmlWriter = XmlWriter.Create(oSb,
                                        New XmlWriterSettings() With {.Indent = True,
                                                                      .IndentChars = "    ",
                                                                      .OmitXmlDeclaration = True})
                        Try
                            While oReader.Read
                                Select Case oReader.NodeType
                                    ' ElemName remembers the last start tag, so the next text node
                                    ' is attributed to it.
                                    Case XmlNodeType.Element
                                        oWriter.WriteStartElement(oReader.Name)
                                        ElemName = oReader.Name

                                    Case XmlNodeType.Text
                                        oWriter.WriteString(oReader.Value)
                                        If (ElemName = "ResultCode") Then
                                            ' Val reads the leading number and ignores the rest,
                                            ' so "17abc" gives 17 and "abc" gives 0. An empty
                                            ' ResultCode element produces no text node and leaves
                                            ' ResultCode unchanged.
                                            ResultCode = CInt(Val(oReader.Value))
                                        End If

                                    ' The declaration is dropped on purpose, matching
                                    ' OmitXmlDeclaration in the writer settings.
                                    Case XmlNodeType.XmlDeclaration

                                    Case XmlNodeType.ProcessingInstruction
                                        oWriter.WriteProcessingInstruction(oReader.Name, oReader.Value)
                                    Case XmlNodeType.Comment
                                        oWriter.WriteComment(oReader.Value)
                                    Case XmlNodeType.EndElement
                                        ' WriteFullEndElement always writes a separate closing
                                        ' tag, so empty text yields a start and end pair rather
                                        ' than a self-closed tag.
                                        oWriter.WriteFullEndElement()
                                End Select
                            End While
                        Catch
                            ' Read errors return ErrException, while failures outside the read
                            ' loop give ErrXmlOutputParse. Returning here still disposes the
                            ' writer and the reader.
                            Return Modules.ErrorCodes.ErrException
                        End Try
                    End Using
                End Using

                ' Reached only after every node has been read without error.
                ReturnCode = 0
            Catch ex As Exception
                ReturnCode = Modules.ErrorCodes.ErrXmlOutputParse

            End Try

            Return ReturnCode

        End Function

        ''' <summary>
        ''' The base version prints nothing and reports success, so only derived classes that
        ''' override it print by copy type.
        ''' </summary>
        Public Overridable Function PrintReceipt(copyType As String) As Integer

            Return 0
        End Function


        ''' <summary>
        ''' The receipt path comes from the configuration, defaulting to Receipt.txt, and is read
        ''' with the system's default ANSI encoding.
        ''' </summary>
        Public Overridable Function PrintReceipt() As Integer
            Try
                ' open the file stream for the receipt
                _streamToPrint = New StreamReader(ConfigIniValue(ConfigIniType.Receipt_txt, "Receipt.txt"),
                                                  System.Text.Encoding.Default)
                ' The inner Finally closes the reader even if printing throws, and the outer Catch
                ' turns any failure into ErrException.
                Try
                    ' create the font
                    _printFont = New Drawing.Font("Arial", 10)

                    ' create the PrintDocument object
                    Dim pd As New PrintDocument

                    ' set the printer name (from persistent object)
                    pd.PrinterSettings.PrinterName = Globals.RegistryManager.GeneralOptions.PrinterName

                    'add the event handler.. 
                    '    (must be done before Print call)
                    AddHandler pd.PrintPage, AddressOf pd_PrintPage

                    ' call the printer event(s)
                    pd.Print()

                Finally
                    ' clean up
                    _streamToPrint.Close()
                    _streamToPrint = Nothing
                End Try

                Return 0
            Catch ex As Exception
                'there was an error reading the file
                Return Modules.ErrorCodes.ErrException
            End Try
        End Function

        ''' <summary>
        ''' Both fields are shared with pd_PrintPage, which reads from whatever position the
        ''' previous page left the stream at.
        ''' </summary>
        Private _streamToPrint As StreamReader
        Private _printFont As Drawing.Font

        ''' <summary>
        ''' Called once per page during pd.Print and continues reading where the last page stopped.
        ''' </summary>
        Private Sub pd_PrintPage(sender As Object, ev As PrintPageEventArgs)

            Dim lineCount As Integer
            Dim linesPerPage As Single = 0
            Dim yPosition As Single = 0
            Dim rightMargin As Single
            Dim topMargin As Single
            Dim nextLine As String = Nothing

            lineCount = 0

            ' define margins...
            rightMargin = ev.MarginBounds.Right
            topMargin = ev.MarginBounds.Top

            'payments is not all the page 
            linesPerPage = ev.MarginBounds.Height / _printFont.GetHeight(ev.Graphics)
            ' The logo is reloaded from the configured path on every page and disposed right after
            ' drawing, at x 40 and the page top.
            Using logo As Image = Image.FromFile(ConfigIniValue(ConfigIniType.Logo_gif, "Logo.gif"))
                ev.Graphics.DrawImage(logo, 40, yPosition)
            End Using
            Do While lineCount < linesPerPage

                nextLine = _streamToPrint.ReadLine()
                If nextLine Is Nothing Then
                    Exit Do
                End If
                ' Matching is on the whole line, exactly. The first Hebrew label is left as it is,
                ' "Date" gets a tab and the current date and time, and the other Hebrew label gets
                ' the amount.
                Select Case nextLine

                    Case "תאריך"

                    Case "Date"
                        nextLine &= vbTab & Date.Now.ToString
                    Case "סכום"
                        ' The amount is divided by 100, so 1250 prints as 12.5.
                        nextLine &= vbTab & (Globals.FunctionInput.Amount / 100).ToString

                End Select

                yPosition = topMargin + (lineCount *
                                         _printFont.GetHeight(ev.Graphics))

                ' With right-to-left format, the x coordinate is the right margin, and each line
                ' ends there.
                ev.Graphics.DrawString(nextLine, _printFont, Brushes.Black, rightMargin,
                                       yPosition, New StringFormat(StringFormatFlags.DirectionRightToLeft))
                ' increment the line count..
                lineCount += 1
            Loop

            ' A non-null last line means the page filled up before the file ended. If the file
            ' ends exactly at a page boundary, one more page, holding only the logo, is still
            ' printed.
            If nextLine IsNot Nothing Then
                ev.HasMorePages = True
            Else
                ev.HasMorePages = False
            End If
        End Sub

        ''' <summary>
        ''' Despite its name, this does no parsing: it only copies the response to the form,
        ''' LastTransString and Show_INT_OT, and always returns 0.
        ''' </summary>
        Protected Overridable Function XmlParse() As Integer
            Globals.Opener.txtResponse.Text = ResponseXML
            Globals.LastTransString = ResponseXML
            Globals.Opener.Show_INT_OT(ResponseXML)
            Return 0
        End Function
    End Class
End Namespace
