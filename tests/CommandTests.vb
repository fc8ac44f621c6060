''' <summary>
''' The signature commands: a function chosen in cboFunctions and sent with Go, against the PinPad
''' stand-in and against no PinPad.
''' </summary>
Public Class CommandTests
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
        Assert.Matches("(?s)<Command>203</Command>.*<ResultCode>0<", Go(CEnums.Functions.Delete_Signature_Blocks))
        Assert.Matches("(?s)<Command>202</Command>.*<ResultCode>1002<", Go(CEnums.Functions.Get_Signature_Blocks))
        Assert.Equal(100, MainWindow.Form.StatusBarProgressBar.Value)
        MainWindow.Form.TextBoxBlockSize.Text = "1024"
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
        f.ButtonGo8.PerformClick()
        Assert.Contains("<Command>201</Command>", f.txtSimpleRequest.Text)
        Assert.Contains("<ResultCode>0</ResultCode>", f.txtSimpleResponse.Text)
    End Sub

    <Fact>
    Public Sub GoWithNoPinPadShowsTheError()
        Dim port = UtilsLib.UtilsL.ConfigIniValue(UtilsLib.UtilsL.ConfigIniType.CONFIG_INI_TYPE_TERMINAL_PORT, "")
        UtilsLib.UtilsL.ConfigIniValue(UtilsLib.UtilsL.ConfigIniType.CONFIG_INI_TYPE_TERMINAL_PORT, "1")
        Try
            Go(CEnums.Functions.Performing_Signature)
            Assert.Equal("Xml Output Not Valid Format (Error code 20022)", MainWindow.Form.lblErrorHandler.Text)
            Assert.Equal(0, MainWindow.Form.StatusBarProgressBar.Value)
            ' This command keeps the library's own code ahead of the parse result.
            Go(CEnums.Functions.Signature_To_One_Block)
            Assert.Equal("Communication error (Error code 10001)", MainWindow.Form.lblErrorHandler.Text)
        Finally
            UtilsLib.UtilsL.ConfigIniValue(UtilsLib.UtilsL.ConfigIniType.CONFIG_INI_TYPE_TERMINAL_PORT, port)
        End Try
    End Sub
End Class
