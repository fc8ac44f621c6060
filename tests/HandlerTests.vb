''' <summary>
''' The Tester tab's buttons and the Tools menu items that had no handler, then the input boxes'
''' rules.
''' </summary>
Public Class HandlerTests
    Private Shared Sub Raise(handler As String, ParamArray args As Object())
        ' Calls a private instance handler of the shared form by name, with sender and event args.
        ' A misspelled name makes GetMethod return Nothing, and Invoke then throws.
        GetType(FrmMain).GetMethod(handler, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(MainWindow.Form, args)
    End Sub

    ''' <summary>
    ''' Puts the shared form back on the Tester tab with Performing_Signature, so each test starts
    ''' from the same state whatever ran before it.
    ''' </summary>
    Private Shared Function Tester() As FrmMain
        MainWindow.Form.MyTabControl.SelectedIndex = 0
        MainWindow.Form.cboFunctions.SelectedItem = CEnums.Functions.Performing_Signature
        Return MainWindow.Form
    End Function

    <Fact>
    Public Sub RunXmlSendsTheRequestAsItStands()
        PinPadStandIn.EnsureRunning()
        Dim f = Tester()
        f.txtRequestXML.Text = "<Request><Command>203</Command><RequestId>9</RequestId></Request>"
        f.ButtonRunXml.PerformClick()
        Assert.Matches("(?s)<Command>203</Command>.*<RequestId>9</RequestId>.*<ResultCode>", f.txtResponse.Text)
    End Sub

    <Fact>
    Public Sub BuildXmlOnlyShowsTheRequestAndSendsNothing()
        Dim f = Tester()
        f.txtResponse.Text = "<Response></Response>"
        f.btnBuildXmlOnly.PerformClick()
        Assert.Contains("<Command>201</Command>", f.txtRequestXML.Text)
        ' Concatenating the reply and the error label checks that both are empty with a single
        ' assert.
        Assert.Equal("", f.txtResponse.Text & f.lblErrorHandler.Text)
    End Sub

    <Fact>
    Public Sub ClearEmptiesTheReply()
        Dim f = Tester()
        f.txtResponse.Text = "<Response></Response>"
        f.buttonClearResponseXml.PerformClick()
        Assert.Equal("", f.txtResponse.Text)
        Assert.False(f.buttonClearResponseXml.Enabled)
    End Sub

    <Fact>
    Public Sub AbortEndsTheCycleAfterTheCurrentPass()
        Dim f = Tester()
        ' Endless cycle with a maximum of 3. btnAbort is hidden first, so that its becoming
        ' visible during Go raises VisibleChanged and the handler clicks Abort during the first
        ' pass.
        f.CheckBoxEndlessCycle.Checked = True
        f.TextBoxMaximumLoopCounter.Text = "3"
        f.btnAbort.Visible = False
        Dim abort As EventHandler = Sub() f.btnAbort.PerformClick()
        AddHandler f.btnAbort.VisibleChanged, abort
        f.ButtonGo1.PerformClick()
        RemoveHandler f.btnAbort.VisibleChanged, abort
        ' "2" shows that exactly one pass counted down from 3 before the abort ended the cycle.
        ' The handler is removed before this, so later Go clicks are not aborted.
        Assert.Equal("2", f.TextBoxMaximumLoopCounter.Text)
        f.CheckBoxEndlessCycle.Checked = False
    End Sub

    <Fact>
    Public Sub PrintWithNoPrinterReportsTheError()
        Dim f = Tester()
        ' For a folder setting, ConfigIniValue returns the full path in that folder. This writes a
        ' Receipt.txt there, so Print has a receipt to send and fails only at the printer.
        IO.File.WriteAllText(UtilsLib.UtilsL.ConfigIniValue(UtilsLib.UtilsL.ConfigIniType.Receipt_txt, "Receipt.txt"), "Date")
        f.lblErrorHandler.Text = ""
        f.btnPrint.PerformClick()
        Assert.Equal("Exception (Error code 20006)", f.lblErrorHandler.Text)
    End Sub

    <Fact>
    Public Sub StartReportsWhatHappened()
        Dim f = Tester()
        ' Enabled first, because the click does nothing on a disabled item.
        f.StartToolStripMenuItem.Enabled = True
        f.StartToolStripMenuItem.PerformClick()
        Assert.StartsWith("Cannot start service " & Classes.Globals.RegistryManager.GeneralOptions.CaspitPaymentServiceName & ": ", f.lblErrorHandler.Text)
    End Sub

    <Fact>
    Public Sub StopReportsWhatHappened()
        Dim f = Tester()
        f.StopToolStripMenuItem.PerformClick()
        Assert.StartsWith("Cannot stop service " & Classes.Globals.RegistryManager.GeneralOptions.CaspitPaymentServiceName & ": ", f.lblErrorHandler.Text)
    End Sub

    <Fact>
    Public Sub LastTransactionShowsTheLastReply()
        Dim f = Tester()
        Classes.Globals.LastTransString = "<Response><Command>201</Command></Response>"
        f.LastTransactionToolStripMenuItem.PerformClick()
        Assert.Equal(Classes.Globals.LastTransString, f.XmlViewer.txtXML.Text)
        f.XmlViewer.Close()
    End Sub

    <Fact>
    Public Sub LastReplyIsKeptAtCloseForTheNextStart()
        ' The variable is set only for the child process started below. That makes this one test
        ' run two ways.
        Dim reply = Environment.GetEnvironmentVariable("REPLY_AT_CLOSE")
        If reply IsNot Nothing Then
            ' The child run: closing the main window ends this process.
            Classes.Globals.LastTransString = reply
            MainWindow.Form.Close()
            Return
        End If
        ' Deleted first, so what Last Transaction shows below cannot come from a file left by an
        ' earlier run.
        IO.File.Delete(UtilsLib.UtilsL.ConfigIniValue(UtilsLib.UtilsL.ConfigIniType.CONFIG_INI_TYPE_DIR_DATA, "TransXmlFile.txt"))
        ' Runs this same test method alone in a new process under mono, with the runner taken from
        ' this process's command line.
        Dim child As New ProcessStartInfo("mono", $"""{Environment.GetCommandLineArgs()(0)}"" ""{GetType(HandlerTests).Assembly.Location}"" -noshadow -noappdomain -method SmartRetailTester.Tests.HandlerTests.LastReplyIsKeptAtCloseForTheNextStart") With {.UseShellExecute = False, .RedirectStandardOutput = True}
        child.EnvironmentVariables("REPLY_AT_CLOSE") = "<Response><Command>202</Command></Response>"
        Dim run = Process.Start(child)
        ' Reading the output to the end before WaitForExit keeps a full output pipe from blocking
        ' the child.
        run.StandardOutput.ReadToEnd()
        run.WaitForExit()
        ' The next start: Globals loads the kept reply, and Last Transaction shows it.
        GetType(Classes.Globals).GetMethod("LoadTransFromXmlFile", Reflection.BindingFlags.Static Or Reflection.BindingFlags.NonPublic).Invoke(Nothing, Nothing)
        Dim f = Tester()
        f.LastTransactionToolStripMenuItem.PerformClick()
        Assert.Equal(child.EnvironmentVariables("REPLY_AT_CLOSE"), f.XmlViewer.txtXML.Text)
        f.XmlViewer.Close()
    End Sub

    <Fact>
    Public Sub NumberBoxesTakeTextThatIsNoInteger()
        Dim f = MainWindow.Form
        f.TextBoxBlockSize.Text = "99999999999"
        ' A value beyond Integer's range (2147483647) is expected to become 7777 when the box is
        ' left.
        Raise("TextBoxBlockSize_Leave", f.TextBoxBlockSize, EventArgs.Empty)
        Assert.Equal("7777", f.TextBoxBlockSize.Text)
        f.TextBoxBlockSize.Text = "1024"
        Using simple As New FrmSimpleTester
            simple.txtSimpleAmount.Text = "abc"
            GetType(FrmSimpleTester).GetMethod("txtSimpleAmount_Leave", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(simple, {simple.txtSimpleAmount, EventArgs.Empty})
            ' Letters in the Simple amount box are expected to give an Amount of 1.
            Assert.Equal(1, GetType(FrmSimpleTester).GetProperty("Amount", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(simple))
        End Using
    End Sub

    <Fact>
    Public Sub InputBoxesKeepTheirRules()
        Dim f = MainWindow.Form
        ' Each entry holds the box, the text typed, and the text expected after leaving the box;
        ' for example, 101 payments becomes 100 and the total timeout becomes Integer's maximum.
        ' The boxes are Object here, so c(0).Text is late-bound.
        For Each c In {({f.txtTermNo, "5", "1"}), ({f.txtFileNumber, "20", "14"}), ({f.txtCurrentRecord, "9", "6"}), ({f.txtNotFirstPayment, "5000", "4096"}),
                       ({f.txtNoPayments, "101", "100"}), ({f.TextBoxTotalTimeout, "99999999999", "2147483647"})}
            c(0).Text = c(1)
            Raise("txtNumber_Leave", c(0), EventArgs.Empty)
            Assert.Equal(c(2), c(0).Text)
        Next
        ' Puts back a normal timeout for later tests.
        f.TextBoxTotalTimeout.Text = "60"

        f.txtSimpleAmount.Text = "250"
        ' Typing in the Simple tab's amount box is expected to show in the Tester tab's amount
        ' box.
        Assert.Equal("250", f.txtAmount.Text)

        ' The box is filled with a full address first, so each key is judged against that text.
        ' The result is True when the key is let through, that is, when Handled stays False.
        Dim typed = Function(key As Char)
                        f.txtAddressForPing_2.Text = "1.2.3.4"
                        Dim e As New KeyPressEventArgs(key)
                        Raise("txtAddressForPing_KeyPress", f.txtAddressForPing_2, e)
                        Return Not e.Handled
                    End Function
        ' And and Or do not short-circuit, so every key in each assert is tried even after one
        ' fails.
        Assert.True(typed("/"c) And typed("7"c) And typed(ControlChars.Back))
        Assert.False(typed("."c) Or typed("a"c))

        f.CheckBoxSetPinPadConfiguration1.Checked = True
        f.chkEnableTranSteps.Checked = True
        Assert.True(f.chkMustTranSteps.Enabled And f.txtTranStepsAddress.Enabled)
        f.CheckBoxSetPinPadConfiguration1.Checked = False
        ' Unchecking the configuration box must also uncheck the trans steps box and disable every
        ' control that depends on it.
        Assert.False(f.chkEnableTranSteps.Checked Or f.chkEnableTranSteps.Enabled Or f.chkMustTranSteps.Enabled Or f.txtTranStepsAddress.Enabled)
        f.chkEnableTranSteps_2.Checked = True
        Assert.True(f.txtTranStepsAddress_2.Enabled)
        f.chkEnableTranSteps_2.Checked = False
        Assert.False(f.txtTranStepsAddress_2.Enabled)
        ' Toggled from whatever state earlier tests left, so the change always raises the event;
        ' the address box must then follow the check.
        f.chkIdleSwipe.Checked = Not f.chkIdleSwipe.Checked
        Assert.Equal(f.chkIdleSwipe.Checked, f.txtIdleSwipeAddress.Enabled)

        f.cboSubCommand_2.SelectedIndex = 1
        ' The two sub-command lists are expected to stay on the same index.
        Assert.Equal(1, f.cboSubCommand.SelectedIndex)

        f.lstLog.Items.AddRange({"one", "two"})
        ' Cleared first, so only the two items added here are selected. Ctrl+C must then copy them
        ' joined by CrLf.
        f.lstLog.ClearSelected()
        f.lstLog.SetSelected(f.lstLog.Items.Count - 2, True)
        f.lstLog.SetSelected(f.lstLog.Items.Count - 1, True)
        Raise("lstLog_KeyDown", f.lstLog, New KeyEventArgs(Keys.Control Or Keys.C))
        Assert.Equal("one" & vbCrLf & "two", Clipboard.GetText())
    End Sub
End Class
