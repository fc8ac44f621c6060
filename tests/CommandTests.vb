''' <summary>
''' The signature commands: a function chosen in cboFunctions and sent with Go, against the PinPad
''' stand-in and against no PinPad.
''' </summary>
Public Class CommandTests
    ''' <summary>
    ''' Selects the Tester tab and the function, then clicks Go. It returns the request text
    ''' followed by the reply text, so one regex can check both the request sent and the answer; the
    ''' tests' (?s) lets .* cross the line breaks between them.
    ''' </summary>
    Private Function Go(f As CEnums.Functions) As String
        MainWindow.Form.MyTabControl.SelectedIndex = 0
        MainWindow.Form.cboFunctions.SelectedItem = f
        MainWindow.Form.ButtonGo1.PerformClick()
        ' The window is shared: the function chosen at start is put back.
        MainWindow.Form.cboFunctions.SelectedItem = CEnums.Functions.Performing_Signature
        Return MainWindow.Form.txtRequestXML.Text & MainWindow.Form.txtResponse.Text
    End Function

    <Fact>
    Public Sub GoShowsRequestAndReplyForEachFunction()
        PinPadStandIn.EnsureRunning()
        MainWindow.Form.TextBoxBlockSize.Text = "100"
        Assert.Matches("(?s)<Command>201</Command>.*<Response>.*<ResultCode>0<", Go(CEnums.Functions.Performing_Signature))
        Dim block = IO.File.ReadAllText(IO.Path.Combine(IO.Path.GetDirectoryName(GetType(CommandTests).Assembly.Location), "Signature.Sig")).Substring(0, 100)
        Assert.Matches("(?s)<BlockSize>100</BlockSize>.*<ResultCode>0<.*<BlockData>" & block & "</BlockData>\s*<MoreBlocks>1<", Go(CEnums.Functions.Get_Signature_Blocks))
        Assert.Matches("(?s)<Command>204</Command>.*<ResultCode>0<.*<BlockData>", Go(CEnums.Functions.Signature_To_One_Block))
        Assert.Matches("(?s)<Command>205</Command>.*<DisplayLine01>.*<ResultCode>0<", Go(CEnums.Functions.Performing_Signature_With_Files))
        ' 203 returns 0 because a signature is still kept, and it clears that signature. This is
        ' why the next 202 finds nothing and answers 1002.
        Assert.Matches("(?s)<Command>203</Command>.*<ResultCode>0<", Go(CEnums.Functions.Delete_Signature_Blocks))
        Assert.Matches("(?s)<Command>202</Command>.*<ResultCode>1002<", Go(CEnums.Functions.Get_Signature_Blocks))
        Assert.Equal(100, MainWindow.Form.StatusBarProgressBar.Value)
        MainWindow.Form.TextBoxBlockSize.Text = "1024"
    End Sub

    <Fact>
    Public Sub XmlReaderPatchOpensEachSelfClosingTagInPlace()
        ' Each self-closing tag becomes an open and close pair in the same place, with its
        ' attributes kept and the order of the elements unchanged.
        Assert.Equal("<a><b x=""1""></b><c></c></a>", GlobalFunction.XMLReaderPatch("<a><b x=""1""/><c/></a>"))
    End Sub

    <Fact>
    Public Sub OnlySignatureCapturesReadTheCaptureFields()
        Dim input As New CFunctionInput
        MainWindow.Form.cboFunctions.SelectedItem = CEnums.Functions.Get_Signature_Blocks
        GetType(FrmMain).GetMethod("CollectFunctionInput", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(MainWindow.Form, {input})
        MainWindow.Form.cboFunctions.SelectedItem = CEnums.Functions.Performing_Signature
        Assert.Equal(0, input.FirstTouchTimeout)
    End Sub

    <Fact>
    Public Sub SimpleGoRunsPerformingSignature()
        PinPadStandIn.EnsureRunning()
        Dim f = MainWindow.Form
        f.MyTabControl.SelectedTab = f.TabSimple
        f.txtSimpleAmount.Text = "100"
        ' ButtonGo8 on the Simple tab sends a 201 for the amount typed. Both the request and the
        ' reply are checked in the Simple tab's own text boxes.
        f.ButtonGo8.PerformClick()
        Assert.Contains("<Command>201</Command>", f.txtSimpleRequest.Text)
        Assert.Contains("<ResultCode>0</ResultCode>", f.txtSimpleResponse.Text)
    End Sub

    <Fact>
    Public Sub ReplyCommentsExplainTheAshStatus()
        ' The comment is expected right after the element, on the same line, with the element's
        ' text left unchanged.
        Assert.Contains("<AshStatus>1</AshStatus><!-- Blocked card -->", DictionaryHelp.AddCommentsToXml("<Response>" & vbCrLf & "<AshStatus>1</AshStatus>" & vbCrLf & "</Response>"))
    End Sub

    <Fact>
    Public Sub GoWithNoPinPadShowsTheError()
        Dim port = UtilsLib.UtilsL.ConfigIniValue(UtilsLib.UtilsL.ConfigIniType.CONFIG_INI_TYPE_TERMINAL_PORT, "")
        Try
            ' Each command keeps the library's own code (or 20023 when the library throws, here on a
            ' port out of range) ahead of the parse result, on Go and on Run XML.
            For Each c In {("1", "Communication error (Error code 10001)"), ("70000", "CaspitPayment.Dll Calling (Error code 20023)")}
                UtilsLib.UtilsL.ConfigIniValue(UtilsLib.UtilsL.ConfigIniType.CONFIG_INI_TYPE_TERMINAL_PORT, c.Item1)
                For Each f In {CEnums.Functions.Performing_Signature, CEnums.Functions.Signature_To_One_Block, CEnums.Functions.Get_Signature_Blocks,
                               CEnums.Functions.Performing_Signature_With_Files, CEnums.Functions.Delete_Signature_Blocks}
                    Go(f)
                    ' Prefixing f on both sides makes a failing assert name the function that
                    ' failed.
                    Assert.Equal(f & " " & c.Item2, f & " " & MainWindow.Form.lblErrorHandler.Text)
                    Assert.Equal(0, MainWindow.Form.StatusBarProgressBar.Value)
                    ' Go put back Performing_Signature, so f is selected again before Run XML. Run
                    ' XML resends the request text that Go left in the box.
                    MainWindow.Form.cboFunctions.SelectedItem = f
                    ' Cleared, so the next assert can only pass if Run XML sets the error itself
                    ' rather than leaving Go's message in place.
                    MainWindow.Form.lblErrorHandler.Text = ""
                    MainWindow.Form.ButtonRunXml.PerformClick()
                    Assert.Equal(f & " " & c.Item2, f & " " & MainWindow.Form.lblErrorHandler.Text)
                Next
            Next
            MainWindow.Form.cboFunctions.SelectedItem = CEnums.Functions.Performing_Signature
        Finally
            UtilsLib.UtilsL.ConfigIniValue(UtilsLib.UtilsL.ConfigIniType.CONFIG_INI_TYPE_TERMINAL_PORT, port)
        End Try
    End Sub

    <Fact>
    Public Sub TheTerminalCommandsParseEmptyElementsAndReceipts()
        For Each c As Classes.XML.CXmlCommand In {New Classes.XML.CXmlHandleLeds, New Classes.XML.CXmlPosConfiguration, New Classes.XML.CXmlSoftwareUpdate,
                                                  New Classes.XML.CXmlPrintBmp, New Classes.XML.CXmlPrintLastBmp, New Classes.XML.CXmlShvaFullCommunication, New Classes.XML.CXmlSignAgain}
            ' Each command must parse a reply that holds an empty <Total/> with result 0. It must
            ' also rewrite ResponseXML with that element as an open and close pair.
            c.ResponseXML = "<Response><Total/><ResultCode>0</ResultCode></Response>"
            Assert.Equal(0, c.ParseResponseXml())
            Assert.Matches("<Response>\s*<Total></Total>\s*<ResultCode>0</ResultCode>\s*</Response>", c.ResponseXML)
        Next
        ' The constructor needs an installed printer; parsing does not.
        Dim app = CType(Runtime.Serialization.FormatterServices.GetUninitializedObject(GetType(Classes.XML.CXmlPosApplication)), Classes.XML.CXmlPosApplication)
        app.ResponseXML = "<Response><AppString>{""I"":7}</AppString></Response>"
        Assert.Equal(0, app.ParseResponseXml())
        Assert.Equal(7, app.Receipt.I)
        ' A ResultCode of 1 with no AppString, an empty AppString, and an AppString that does not
        ' parse as the receipt each give 20006.
        For Each reply In {"<Response><ResultCode>1</ResultCode></Response>", "<Response><AppString/></Response>", "<Response><AppString>7,</AppString></Response>"}
            app.ResponseXML = reply
            Assert.Equal(20006, app.ParseResponseXml())
        Next
    End Sub

    <Fact>
    Public Sub HttpRequestsGoToTheTerminalPortAndStopAtTheTimeout()
        ' Port 0 lets the system pick a free port, which is read back from LocalEndpoint for the
        ' request.
        Dim terminal As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        terminal.Start()
        Dim request As New CHttpRequest With {.TerminalIpAddress = "127.0.0.1", .TerminalTcpPortNumber = CType(terminal.LocalEndpoint, Net.IPEndPoint).Port, .TimeoutInSeconds = 1}
        Try
            ' The terminal answers the first request and leaves the second unanswered.
            Threading.Tasks.Task.Run(Sub()
                                         Using client = terminal.AcceptTcpClient()
                                             ' Reads the request once, up to 4096 bytes, without
                                             ' looking at it. Any request then gets the same
                                             ' reply.
                                             client.GetStream().Read(New Byte(4095) {}, 0, 4096)
                                             ' A minimal HTTP reply with status 200 and an empty
                                             ' body, which CheckPosConnection reports as 0.
                                             Dim reply = Text.Encoding.ASCII.GetBytes("HTTP/1.0 200 OK" & vbCrLf & "Content-Length: 0" & vbCrLf & vbCrLf)
                                             client.GetStream().Write(reply, 0, reply.Length)
                                         End Using
                                     End Sub)
            Assert.Equal(0S, request.CheckPosConnection())
            Dim watch = Stopwatch.StartNew()
            ' The listener still accepts the connection at the socket level, but nothing reads or
            ' answers it. The call has to give up after its 1-second timeout and return 20006; the
            ' 10-second bound only checks that it does not hang.
            Assert.Equal(20006S, request.CheckPosConnection())
            Assert.InRange(watch.Elapsed.TotalSeconds, 0, 10)
        Finally
            ' Stopping in Finally frees the port even when an assert fails.
            terminal.Stop()
        End Try
    End Sub
End Class
