''' <summary>
''' The options job and the secondary windows that listen on a port.
''' </summary>
Public Class OptionsTests
    ''' <summary>
    ''' btnSaveMoreFieldsInRegistry_Click is private, so it is called by reflection with a null
    ''' sender. The test then sets each checked field to a different value in memory and reloads, so
    ''' only a round trip through the registry can bring back "True/1230/InterfaceTCP".
    ''' </summary>
    <Fact>
    Public Sub OptionsAndMoreFieldsAreSavedAndReadBack()
        Dim form = MainWindow.Form
        Dim options = Classes.Globals.RegistryManager.GeneralOptions
        options.IsTcpEnabled = True
        options.InterfaceType = CEnums.EnuInterface.InterfaceTCP
        form.txtShvaTime.Text = "1230"
        GetType(FrmMain).GetMethod("btnSaveMoreFieldsInRegistry_Click", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(form, {Nothing, EventArgs.Empty})
        options.IsTcpEnabled = False
        options.InterfaceType = CEnums.EnuInterface.InterfaceUSB
        options.ShvaTime = ""
        options.LoadAllOptionsFromRegistry()
        ' The read-back is captured before the restore steps, so the assertion sees the values the
        ' load produced, not the ones written afterwards.
        Dim readBack = options.IsTcpEnabled & "/" & options.ShvaTime & "/" & options.InterfaceType.ToString()
        ' Fixed values are put back and saved before the assertion runs, so a failing assertion
        ' still leaves the registry as later tests expect.
        options.IsTcpEnabled = False
        options.InterfaceType = CEnums.EnuInterface.InterfacePCL
        options.ShvaTime = ""
        options.SaveAllOptionsInRegistry()
        Assert.Equal("True/1230/InterfaceTCP", readBack)
    End Sub

    <Fact>
    Public Sub OptionsLoadedBeforeAnyWasSavedKeepTheDefaultPort()
        Dim options = Classes.Globals.RegistryManager.GeneralOptions
        ' Passing False makes DeleteSubKeyTree silent when the key is already gone. With no stored
        ' values, TCPPortNumber must come from the default. The Finally saves the options again,
        ' so the key exists for later tests.
        Microsoft.Win32.Registry.CurrentUser.DeleteSubKeyTree("EvtetecEMVtester", False)
        Try
            options.LoadAllOptionsFromRegistry()
            Assert.Equal(32123, options.TCPPortNumber)
        Finally
            options.SaveAllOptionsInRegistry()
        End Try
    End Sub

    <Fact>
    Public Sub OptionsOkTakesAClearedTcpPort()
        Dim options = Classes.Globals.RegistryManager.GeneralOptions
        ' The current port is kept so it can be written back once the dialog has saved its own
        ' value.
        Dim port = options.TCPPortNumber
        Dim flags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
        Using dialog As New FrmGeneralSettings
            ' The options are put into the dialog's private field, so OK writes into the shared
            ' GeneralOptions object itself. PopulateFormControls fills every box first, so only
            ' the port differs from what is stored.
            GetType(FrmGeneralSettings).GetField("_mPGeneralOptions", flags).SetValue(dialog, options)
            GetType(FrmGeneralSettings).GetMethod("PopulateFormControls", flags).Invoke(dialog, Nothing)
            dialog.txtTcpPort.Text = ""
            GetType(FrmGeneralSettings).GetMethod("OK_Button_Click", flags).Invoke(dialog, {Nothing, EventArgs.Empty})
        End Using
        Dim saved = options.TCPPortNumber
        options.TCPPortNumber = port
        options.SaveAllOptionsInRegistry()
        ' An emptied port box is expected to be saved as 0, not refused.
        Assert.Equal(0, saved)
    End Sub

    <Fact>
    Public Sub SwipeListenerFromItsMenuItemShowsTextSentToItsPort()
        Dim form = MainWindow.Form
        ' The listener takes its address and port from this "address/port" value.
        Classes.Globals.RegistryManager.GeneralOptions.IdleSwipeListener = "127.0.0.1/32126"
        form.SwipeListenerToolStripMenuItem.PerformClick()
        ' Last() picks the window this click opened, even if earlier listeners are still open.
        Dim listener = Application.OpenForms.OfType(Of SwipeListener)().Last()
        listener.btnStart.PerformClick()
        Try
            Send(32126, "first ")
            ' A length of 6 is "first " alone and 12 is both texts together. Waiting between the
            ' sends keeps them in order.
            WaitFor(Function() listener.txtReceivedData.Text.Length = 6)
            Send(32126, "second")
            WaitFor(Function() listener.txtReceivedData.Text.Length = 12)
        Finally
            listener.Close()
        End Try
        Assert.Equal("first second", listener.txtReceivedData.Text)
        ' Once the window is closed, its port must refuse connections, so Send throws.
        Assert.Throws(Of Net.Sockets.SocketException)(Sub() Send(32126, "closed"))
    End Sub

    <Fact>
    Public Sub StepsWindowShowsTextSentToItsPortAndHandedSteps()
        Dim steps As New FrmSteps(Net.IPAddress.Loopback, 32125)
        steps.Show()
        Send(32125, "card read")
        steps.AddStep("step two")
        ' The socket text is handled only while WaitFor pumps messages. AddStep writes to the box
        ' directly.
        WaitFor(Function() steps.txtSteps.Text.Contains("card read"))
        steps.Close()
        Assert.Contains("step two", steps.txtSteps.Text)
        Assert.Contains("card read", steps.txtSteps.Text)
    End Sub

    <Fact>
    Public Sub ServerCanBeStoppedBeforeItWasStarted()
        ' Record.Exception returns Nothing when the lambda throws nothing, so stopping a server
        ' that was never started must not throw.
        Assert.Null(Record.Exception(Sub() Call New TcpServer(Net.IPAddress.Loopback, 32125).StopServer()))
    End Sub

    Private Shared Sub Send(port As Integer, data As String)
        ' Using closes the connection right after the write, so each call is a separate connection
        ' carrying the system code page's bytes.
        Using client As New Net.Sockets.TcpClient("127.0.0.1", port)
            Dim bytes = Text.Encoding.Default.GetBytes(data)
            client.GetStream().Write(bytes, 0, bytes.Length)
        End Using
    End Sub

    ''' <summary>
    ''' Polls for at most five seconds and pumps window messages meanwhile, so handlers that run on
    ''' the UI thread get their turn. On timeout it returns silently, and the next assertion reports
    ''' the failure.
    ''' </summary>
    Private Shared Sub WaitFor(condition As Func(Of Boolean))
        Dim until = Now.AddSeconds(5)
        Do Until condition() OrElse Now > until
            Application.DoEvents()
        Loop
    End Sub
End Class
