' Sends a POS application request and handles its reply. BuildRequestXml writes a PosAppRequest
' element into RequestXML. ParseResponseXml reads ResponseXML, copies it into an indented form,
' takes ResultCode and the AppString text, and turns that text into a cReceipt with Json.NET. When
' the AutoPrintReceipt option is on, that Receipt is printed on the Printer made in the
' constructor: two copies when its R value is "00" or "0", an error slip otherwise. The
' PrintReceipt overload without arguments draws through a System.Drawing PrintDocument instead.
Imports System.Xml
Imports CaspitPayment
Imports System.Threading.Tasks
Imports System.Drawing.Printing
Imports UtilsLib
Imports Newtonsoft.Json
Imports System.IO
Imports System.Text
Imports System.Drawing.imaging


Namespace Classes.XML
    Public Class CXmlPosApplication
        Inherits CXmlCommand
        ''' <summary>
        ''' Replaced by each successful deserialization in ParseResponseXml; a print task may still
        ''' read it after ParseResponseXml has returned.
        ''' </summary>
        Public Property Receipt As New cReceipt
        ''' <summary>
        ''' Set only by the PrintReceipt overload without arguments; its page handler uses it to
        ''' measure and draw every row.
        ''' </summary>
        Public Property PrintFont As Font
        Private Property Title As String

        ''' <summary>
        ''' Created once in the constructor and reused for every slip this instance prints.
        ''' </summary>
        Public Property Printer As CPosPrinter


        ''' <summary>
        ''' Writes TerminalId, Timeout, AppType, the optional Amount and AppString, then RequestId,
        ''' in that order, with no XML declaration and four-space indents. Always returns 0. Amount,
        ''' PosApplicationString and RequestId are dereferenced, so none may be Nothing.
        ''' </summary>
        Public Overrides Function BuildRequestXml() As Integer
            Dim setting As XmlWriterSettings = New XmlWriterSettings()
            Dim XmlStringBuilder As StringBuilder = New StringBuilder()

            setting.OmitXmlDeclaration = True
            setting.Indent = True
            setting.IndentChars = ("    ")

            Using writer As XmlWriter = XmlWriter.Create(XmlStringBuilder, setting)

                writer.WriteStartElement("PosAppRequest")

                writer.WriteElementString("TerminalId", TerminalId)
                writer.WriteElementString("Timeout", TimeoutInSeconds.ToString())
                writer.WriteElementString("AppType", PosApplicationType.ToString())
                If (Amount.Trim.Length > 0) Then
                    writer.WriteElementString("Amount", Amount.Trim)
                End If
                ' Length is tested before trimming, so an all-space string still writes an
                ' AppString element that is empty after Trim.
                If (PosApplicationString.Length > 0) Then
                    writer.WriteElementString("AppString", PosApplicationString.Trim)
                End If
                writer.WriteElementString("RequestId", RequestId.Trim)

                writer.WriteEndElement()

            End Using

            ' Read only after End Using, because disposing the writer flushes it into the builder.
            RequestXML = XmlStringBuilder.ToString()


            Return 0
        End Function

        ''' <summary>
        ''' Returns 0 only when the XML parses and AppString holds a JSON receipt. Either failure
        ''' returns ErrException. The result does not reflect ResultCode, and ResultCode is not
        ''' reset here, so a reply without it keeps the earlier value.
        ''' </summary>
        Public Overrides Function ParseResponseXml() As Integer
            Dim XmlStringBuilder As StringBuilder = New StringBuilder()
            Dim LastElementName As String = ""
            ' A reply with no AppString must not reuse the previous reply's receipt.
            Tag = Nothing

            ' NUL characters are not allowed in XML and would make the reader throw, so each one
            ' becomes a space before parsing.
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
                                    ' An empty tag such as <X/> yields no EndElement node, so it
                                    ' is closed at once and written out as <X></X>.
                                    If reader.IsEmptyElement Then writer.WriteFullEndElement()
                                    ' This is not cleared at end tags, so text is credited to the
                                    ' most recently opened element.
                                    LastElementName = reader.Name


                                Case XmlNodeType.Text
                                    writer.WriteString(reader.Value)
                                    If LastElementName = "ResultCode" Then
                                        ' Val reads the leading number and ignores the rest. For
                                        ' example, "12abc" gives 12, and text with no leading
                                        ' digits gives 0.
                                        ResultCode = Val(reader.Value)
                                    End If
                                    If LastElementName = "AppString" Then
                                        Tag = reader.Value
                                    End If
                                ' The declaration is dropped, matching OmitXmlDeclaration on the
                                ' writer. Unlisted node types such as CDATA are dropped too.
                                ' Attributes are never copied, since only element names are
                                ' written.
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
                        ' On a parse error, ResponseXML keeps the NUL-replaced reply instead of
                        ' the indented copy, and nothing is printed.
                        Return Modules.ErrorCodes.ErrException
                    End Try

                End Using

            End Using

            ' Runs only after the whole reply parsed without error. Tag holds this reply's last
            ' AppString text. A missing, empty or non-JSON AppString returns 20006, as an XML error
            ' does.
            Try
                Receipt = JsonConvert.DeserializeObject(Of cReceipt)(Tag)
            Catch
                Return Modules.ErrorCodes.ErrException
            End Try
            ' The JSON text null deserializes without error to Nothing, so it is checked here.
            If Receipt Is Nothing Then Return Modules.ErrorCodes.ErrException

            If Globals.RegistryManager.GeneralOptions.AutoPrintReceipt Then
                If Receipt.R = "00" OrElse Receipt.R = "0" Then
                    Dim customerCopyTask As Task = New Task(Sub()
                                                              PrintReceipt("עותק ללקוח")
                                                          End Sub)
                    Dim registerCopyTask As Task = New Task(Sub()
                                                               PrintReceipt("עותק לקופה")
                                                           End Sub)

                    customerCopyTask.Start()
                    ' Wait blocks this thread until the customer copy finishes, so the two copies
                    ' never drive the shared Printer at once. The register copy is not waited for,
                    ' so this method can return while it is still printing.
                    customerCopyTask.Wait()
                    registerCopyTask.Start()
                Else
                    Dim errorSlipTask As Task = New Task(Sub()
                                                               PrintReceipt("שגיאה")
                                                           End Sub)
                    errorSlipTask.Start()
                End If

            End If

            ResponseXML = XmlStringBuilder.ToString()




            Return 0

        End Function

        ''' <summary>
        ''' Chooses the layout by label: the error label goes to PrintError, and any other label
        ''' goes to PrintAuthorize, which prints that label at the top and bottom. Always returns 0.
        ''' </summary>
        Public Overrides Function PrintReceipt(copyType As String) As Integer
            If copyType = "שגיאה" Then
                PrintError(copyType)
            Else
                PrintAuthorize(copyType)
            End If
            Return 0
        End Function

        ''' <summary>
        ''' Each slip first sets direction, alignment, font and weight, because one Printer object
        ''' serves every slip of this instance. Fields go out as label and value pairs, then the
        ''' barcode image, footer, cut and EndDoc.
        ''' </summary>
        Private Function PrintAuthorize(copyType As String) As Integer

            With Printer
                .RTL = True
                .AlignCenter()
                .NormalFont()
                .Bold = True
                .WriteLine(copyType)
                .Bold = False
                .WriteLine(Receipt.T + " " + Receipt.D)
                .FeedPaper(1)
                .WriteLine("מס. ATM:", Receipt.B)
                .WriteLine("מזהה מכשיר:", Receipt.O)
                .WriteLine("מס. עסקה:", Receipt.I)
                .DrawLine()
                .AlignCenter()
                .Bold = True
                .DrawLine()
                .WriteLine(Receipt.Y)
                .DrawLine()
                .Bold = False
                .WriteLine("סכום:", Receipt.A)
                .WriteLine("עמלה:", Receipt.S)
                .Bold = True
                .WriteLine("סה""כ", Receipt.F)
                .Bold = False
                .FeedPaper(1)
                .WriteLine("מס. כרטיס:", Receipt.L)
                .WriteLine("מזהה:", Receipt.K)
                ' A failure drawing the barcode image is only logged, so the slip is still
                ' finished, cut and ended.
                Try
                    .PrintImage(Receipt.BarcodeImage)
                Catch ex As Exception
                    Globals.DllLog(ex.Message)
                End Try
                .FeedPaper(2)
                .AlignCenter()
                .WriteLine(Receipt.N)
                .Bold = True
                .WriteLine(copyType)
                .CutPaper()
                .EndDoc()
            End With
            Return 0
        End Function

        ''' <summary>
        ''' Uses a PrintDocument instead of the Printer object, with the printer name read from the
        ''' general options at each call. Any exception, including one from Print, is logged and
        ''' returns ErrException.
        ''' </summary>
        Public Overrides Function PrintReceipt() As Integer
            Try
                PrintFont = New Font("Arial", 10)

                Dim pd As PrintDocument = New PrintDocument()
                pd.PrinterSettings.PrinterName = Globals.RegistryManager.GeneralOptions.PrinterName
                AddHandler pd.PrintPage, AddressOf pd_PrintPage
                pd.Print()


            Catch ex As Exception
                Globals.DllLog(ex.Message)
                Return Modules.ErrorCodes.ErrException
            End Try

            Return 0
        End Function
        ''' <summary>
        ''' Draws a single page. Row n sits at topMargin + n × line height; with a top margin of 100
        ''' and a 16-unit line, row 1 is at 116 and row 4 at 164. Centred text starts at (margin
        ''' width − text width) / 2, so a 150-wide string in a 650-wide margin starts at 250.
        ''' </summary>
        Private Sub pd_PrintPage(ByVal sender As Object, ByVal ev As PrintPageEventArgs)
            Dim linesPrinted As Integer = 0
            Dim yPos As Single = 0
            Dim leftMargin As Single = ev.MarginBounds.Left
            Dim topMargin As Single = ev.MarginBounds.Top
            Dim rightMargin As Single = ev.MarginBounds.Right


            Dim marginWidth As Single = ev.MarginBounds.Width

            Dim xcenterPos As Single = (marginWidth - ev.Graphics.MeasureString(Title, PrintFont).Width) / 2
            ev.Graphics.DrawString(Title, PrintFont, Brushes.Black, xcenterPos, yPos, New StringFormat(StringFormatFlags.DirectionRightToLeft))

            linesPrinted += 1

            yPos = topMargin + (linesPrinted * PrintFont.GetHeight(ev.Graphics))
            Dim timeAndDate = Receipt.T + " " + Receipt.D
            Dim posCenter = (marginWidth - ev.Graphics.MeasureString(timeAndDate, PrintFont).Width) / 2

            ev.Graphics.DrawString(timeAndDate, PrintFont, Brushes.Black, posCenter, yPos, New StringFormat(StringFormatFlags.DirectionRightToLeft))

            linesPrinted += 1

            yPos = topMargin + (linesPrinted * PrintFont.GetHeight(ev.Graphics))
            ev.Graphics.DrawString("", PrintFont, Brushes.Black, rightMargin, yPos, New StringFormat(StringFormatFlags.DirectionRightToLeft))

            linesPrinted += 1

            yPos = topMargin + (linesPrinted * PrintFont.GetHeight(ev.Graphics))
            ' Labels are drawn from rightMargin in right-to-left format, and their values from
            ' leftMargin on the same row.
            ev.Graphics.DrawString("מס. ATM:", PrintFont, Brushes.Black, rightMargin, yPos, New StringFormat(StringFormatFlags.DirectionRightToLeft))
            ev.Graphics.DrawString(Receipt.B, PrintFont, Brushes.Black, leftMargin, yPos)

            linesPrinted += 1

            yPos = topMargin + (linesPrinted * PrintFont.GetHeight(ev.Graphics))
            ev.Graphics.DrawString("מזהה מכשיר:", PrintFont, Brushes.Black, rightMargin, yPos, New StringFormat(StringFormatFlags.DirectionRightToLeft))
            ev.Graphics.DrawString(Receipt.O, PrintFont, Brushes.Black, leftMargin, yPos)

            linesPrinted += 1

            yPos = topMargin + (linesPrinted * PrintFont.GetHeight(ev.Graphics))
            ev.Graphics.DrawString(Title, PrintFont, Brushes.Black, xcenterPos, yPos, New StringFormat(StringFormatFlags.DirectionRightToLeft))
            ev.HasMorePages = False

        End Sub

        ''' <summary>
        ''' Uses the same header and field rows as the authorization slip, with the label set
        ''' between the rules. Receipt.R, the value ParseResponseXml tested against "00" and "0", is
        ''' printed after Receipt.L.
        ''' </summary>
        Private Sub PrintError(copyType As String)
            With Printer
                .RTL = True
                .AlignCenter()
                .NormalFont()

                .Bold = False
                .WriteLine(Receipt.T + " " + Receipt.D)
                .FeedPaper(1)
                .WriteLine("מס. ATM:", Receipt.B)
                .WriteLine("מזהה מכשיר:", Receipt.O)
                .WriteLine("מס. עסקה:", Receipt.I)
                .DrawLine()
                .AlignCenter()
                .Bold = True
                .DrawLine()
                .WriteLine(copyType)
                .DrawLine()
                .Bold = False
                .FeedPaper(1)
                .WriteLine("מס. כרטיס:", Receipt.L)
                .WriteLine("מס. שגיאה:", Receipt.R)
                .FeedPaper(2)
                .CutPaper()
                .EndDoc()

            End With

        End Sub

        ''' <summary>
        ''' Reads the printer name and logo path once, so later changes to those settings do not
        ''' reach this instance's Printer.
        ''' </summary>
        Public Sub New()
            Printer = New CPosPrinter(Globals.RegistryManager.GeneralOptions.PrinterName, UtilsL.ConfigIniValue(UtilsL.ConfigIniType.LogoPath, ""))

        End Sub
    End Class
End Namespace
