' Builds the list of serial ports for the pinpad, and runs one or more command passes from the Go
' button. PopulatePortsCombobox merges three Windows Management queries with the names reported by
' SerialPort into SerialPortsDictionary, and then fills cboPorts from it. btnGo_Click repeats Go
' while LoopCounter is above zero. Go saves options, may open a steps window, and calls
' PerformCommand. PerformCommand fills the shared _functionInput, picks its command class in
' InitCommand and runs it through PrepareApiFunctionsExecuteApiFunction. PrepareWebBrowser writes
' the request and response XML to files for the two browsers and loads the pinpad settings that
' Command13Response stores.
#Region "Imports"

Imports System.IO
Imports CaspitPayment.Caspit
Imports System.Xml
Imports System.Windows.Forms
Imports System.Management
Imports System.Net
Imports SmartRetailTester.Forms
Imports SmartRetailTester.Classes
Imports System.Threading
Imports Logging

Imports UtilsLib

#End Region

Namespace Forms
Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

#Region "Fields"

#End Region

#Region "Properties"

#End Region

    ' ReSharper disable once InconsistentNaming
    Private Function PopulatePortsCombobox() As Integer

        ' index ends up holding the COM number parsed last by either loop, and that is what the
        ' function returns. It is not a count, and it stays 0 when no port is found.
        Dim index As Integer
        Dim i As Integer
        Dim lastAddedIndex As Integer = -1

        Dim selectThisIndex = -1

        index = 0
        i = 0
        ' DuringPopulation stays True for the whole rebuild and is cleared in Finally, so an
        ' exception cannot leave it set.
        DuringPopulation = True
        Try
            cboPorts.Items.Clear()

            ' ConnectedDevices is rebuilt on each call. It is a 1-based VB Collection, which is
            ' why the unknown-port loop reads item i + 1.
            ConnectedDevices = New Microsoft.VisualBasic.Collection
            Using searcher = New ManagementObjectSearcher("root\CIMV2", "SELECT * FROM Win32_PnPEntity WHERE Caption like '%(COM%'")
                For Each queryObject As ManagementObject In searcher.Get
                    ConnectedDevices.Add(CStr(queryObject("Caption")))
                Next
            End Using

            ' A USB hub is added when its uppercased caption contains any name from
            ' KnownDevicesCollection. Exit For stops after the first match, so a hub that matches
            ' two names is added only once.
            Dim usbHubSelect As New ManagementObjectSearcher("SELECT * FROM Win32_USBHUB")
            Dim comPortNames = IO.Ports.SerialPort.GetPortNames()
            For Each usbHub As ManagementObject In usbHubSelect.Get
                For Each deviceName As String In KnownDevicesCollection
                    If usbHub("Caption").ToString.ToUpper.Contains(deviceName) Then

                        ConnectedDevices.Add(usbHub("Caption").ToString)
                        Exit For
                    End If
                Next
            Next

            ' Serial ports whose caption has "(COM" get a full description keyed by port number. A
            ' DeviceID of "COM3" gives Substring(3) = "3", so the key is 3. The dictionary is not
            ' cleared here, so entries from earlier refreshes remain until the removal loop below.
            Dim serialPortsSelect As New ManagementObjectSearcher("SELECT * FROM WIN32_SERIALPORT")
            For Each serialPort As ManagementObject In serialPortsSelect.Get
                If serialPort("Caption").ToString.Contains("(COM") Then
                    Dim comport = New cSerialPort
                    index = CInt(serialPort("DeviceID").ToString.Substring(3))
                    comport.COMPortNumber = index
                    comport.COMPortString = serialPort("DeviceID")
                    comport.Description = comport.COMPortString & " - " & serialPort("Description").ToString
                    If Not SerialPortsDictionary.ContainsKey(comport.COMPortNumber) Then
                        SerialPortsDictionary.Add(comport.COMPortNumber, comport)
                    End If
                End If
            Next


            ' Ports that the OS reports but that no query described are given a caption from
            ' ConnectedDevices, in order. For example, with GetPortNames = COM1, COM5 and COM1
            ' already known, COM5 takes item 1. When the captions run out, it gets "Unknown
            ' Device!".
            For Each portName As String In comPortNames
                ' Substring(3) expects a "COM" prefix. A name whose remainder is not numeric makes
                ' CInt throw, and the Catch below logs it.
                index = CInt(portName.Substring(3))
                If SerialPortsDictionary.ContainsKey(index) Then
                    Continue For
                End If
                Dim unknownDeviceStr As String
                If ConnectedDevices.Count > i Then

                    unknownDeviceStr = ConnectedDevices(i + 1)
                Else
                    unknownDeviceStr = "Unknown Device!"
                End If

                Dim comport = New cSerialPort
                comport.COMPortNumber = index
                comport.COMPortString = "COM" & index
                comport.Description = comport.COMPortString & " - " & unknownDeviceStr
                comport.IsUnknownDevice = True
                ' Port numbers already in the dictionary were skipped above, so this Add does not
                ' meet an existing key.
                SerialPortsDictionary.Add(comport.COMPortNumber, comport)
                i += 1
            Next

            'Remove com ports that were erased from end client.
            For Each thisKeyValue As KeyValuePair(Of Integer, cSerialPort) In SerialPortsDictionary.ToList()
                ' ToList takes a snapshot, so entries can be removed while looping. Any entry
                ' whose port name GetPortNames no longer reports is dropped.
                If Not comPortNames.Contains(thisKeyValue.Value.COMPortString) Then
                    SerialPortsDictionary.Remove(thisKeyValue.Key)
                End If
            Next
            For Each port As cSerialPort In SerialPortsDictionary.Values
                ' Items.Add returns the new item's index, so lastAddedIndex ends at the index of
                ' the final dictionary value.
                lastAddedIndex = cboPorts.Items.Add(port)
            Next


            ' selectThisIndex is never changed before this point, so the last port added to the
            ' combo box always becomes the selection; with no port it stays -1.
            If selectThisIndex = -1 Then
                selectThisIndex = lastAddedIndex
            End If
            If selectThisIndex <> -1 Then
                'If portName come back again select it.
                cboPorts.SelectedIndex = selectThisIndex
            Else
                If cboPorts.Items.Count > 0 Then
                    cboPorts.SelectedIndex = 0
                End If
            End If
        Catch ex As Exception
            ' On failure the message is logged, and whatever items were already added to cboPorts
            ' stay in it.
            AddToLog(ex.Message, True)
        Finally
            DuringPopulation = False
        End Try
        Return index
    End Function

    Private Sub btnRefreshSerialPorts_Click(sender As Object, e As EventArgs) Handles btnRefreshSerialPorts.Click

        ' The returned port number is ignored here; the call only rebuilds the combo box.
        PopulatePortsCombobox()
    End Sub

    Private Sub cboPorts_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboPorts.SelectedIndexChanged
        CboPortsSelectedIndexChanged()
    End Sub

    ' ReSharper disable once InconsistentNaming
    Private Function PopulateKnownDevicesCollection() As Integer
        ' The names are uppercase because they are compared with uppercased hub captions. Each
        ' call appends them again, since the collection is not cleared here.
        KnownDevicesCollection.Add("INGENICO")
        KnownDevicesCollection.Add("SAGEM")
        KnownDevicesCollection.Add("IPP")
        KnownDevicesCollection.Add("IST")
        KnownDevicesCollection.Add("TELIUM")
        Return 0
    End Function

    Private Sub RestoreToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RestoreToolStripMenuItem.Click
        ' Restores the form from the tray: the tray icon is hidden and the window is shown again.
        NotifyIcon.Visible = False
        Visible = True
    End Sub

    Private Sub NotifyIcon_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles NotifyIcon.MouseDoubleClick
        NotifyIcon.Visible = False
        Visible = True
    End Sub

    ''' <summary>
    ''' close application after all consequences
    ''' </summary>
    Private Sub CloseEverything()
        ' The Exit menu handlers set FinalExit before calling this.
        Me.Close()
    End Sub

    Private Function PopulateControls() As Integer

        Dim result As Integer

        ' Each result overwrites the previous one and none is checked, so the function returns 0
        ' whatever the helpers report.
        result = PopulateCreditTermsListbox()
        result = PopulateCurrencyCodesListbox()
        result = PopulateFunctionsCombobox()
        result = PopulateTransactionCodesListbox()
        result = RetrieveFileListbox()
        result = PopulateTransactionTypesListbox()
        result = PopulateJCodesListbox()
        result = PopulateDeviceTypeCombobox()
        result = PopulateSerialPortSpeedCombobox()
        PopulateMti()
        PopulateIndexPayment()
        PopulateShvaTimerType()
        PopulateSubCommand()

        Return 0
    End Function

    Private Sub ExitToolStripMenuItem1_Click_1(sender As Object, e As EventArgs) Handles ExitToolStripMenuItem1.Click, ExitToolStripMenuItem.Click
        FinalExit = True
        CloseEverything()
    End Sub

    Private Sub SwipeListenerToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SwipeListenerToolStripMenuItem.Click
        ' IdleSwipeListener is read as "address/port", split on '/'. A value without '/' makes
        ' listener(1) throw, and an invalid address makes IPAddress.Parse throw.
        Dim listener = Globals.RegistryManager.GeneralOptions.IdleSwipeListener.Split("/"c)
        Call New SwipeListener(IPAddress.Parse(listener(0)), CInt(listener(1))).Show(Me)
    End Sub

    Private Sub OptionsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OptionsToolStripMenuItem.Click
        Dim responseFromClickOn As MsgBoxResult

        ' The dialog edits GeneralOptions; controls and the status strip are refreshed only when
        ' it returns Ok.
        responseFromClickOn = FrmGeneralSettings.ShowDialog(Globals.RegistryManager.GeneralOptions)

        If responseFromClickOn <> MsgBoxResult.Ok Then
            Exit Sub '<-------- only ok from general settings form will move on 
        End If

        UpdateControls()

        ' The Start item is enabled only when the payment service is in use, and only then is the
        ' status strip updated.
        StartToolStripMenuItem.Enabled = CaspitPayment.GlobalObject.WithCaspitPaymentService
        If StartToolStripMenuItem.Enabled Then
            UpdateStatusStrip()
        End If

    End Sub

    ''' <summary>
    ''' The payment service is a Windows service. Where it cannot be reached, the attempt fails
    ''' and the error label says why.
    ''' </summary>
    Private Sub StartStopToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles StartToolStripMenuItem.Click, StopToolStripMenuItem.Click
        Dim serviceName = Globals.RegistryManager.GeneralOptions.CaspitPaymentServiceName
        ' One handler serves both menu items; the sender decides whether to start or stop.
        ' ServiceController.Start and Stop return without waiting for the new state, so the
        ' message reports a request that was sent.
        Dim start As Boolean = sender Is StartToolStripMenuItem
        Try
            Dim service As New ServiceProcess.ServiceController(serviceName)
            If start Then service.Start() Else service.Stop()
            ShowErrorHandler("Service " & serviceName & If(start, " started", " stopped"))
        Catch ex As Exception
            ShowErrorHandler("Cannot " & If(start, "start", "stop") & " service " & serviceName & ": " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Size and position are always derived from the stored _buttonGo1* values, so repeated calls
    ''' do not drift. Idle is base left+2 and width-4, busy is base left-2 and width+4, an 8-pixel
    ''' difference between the two states.
    ''' </summary>
    Private Sub SetButtonGo1(isEnabled As Boolean)

        If isEnabled Then
            ' Turns the whole form back on if a cycle pass had disabled it.
            If Not Enabled Then
                Enabled = isEnabled
            End If

            ButtonGo1.Left = _buttonGo1Left + 2
            ButtonGo1.Top = _buttonGo1Top + 2
            ButtonGo1.Height = _buttonGo1Height - 4
            ButtonGo1.Width = _buttonGo1Width - 4

            ButtonGo1.Text = "Go"
            ButtonGo1.BackColor = Drawing.Color.Transparent

        Else

            ' The form is disabled only while LoopCounter > 0. btnGo_Click decrements before each
            ' pass, so a single run or the last pass of a cycle leaves the form enabled.
            ' PrepareApiFunctionsExecuteApiFunction depends on this.
            If LoopCounter > 0 Then
                Enabled = isEnabled
            End If
            ButtonGo1.Left = _buttonGo1Left - 2
            ButtonGo1.Top = _buttonGo1Top - 2
            ButtonGo1.Height = _buttonGo1Height + 4
            ButtonGo1.Width = _buttonGo1Width + 4

            ButtonGo1.Text = "      In Process..."
            ButtonGo1.BackColor = System.Drawing.Color.Azure

        End If
        ' Repaints at once, because the click handler keeps the UI thread busy until Go returns.
        ButtonGo1.Refresh()
    End Sub

    ''' <summary>
    ''' handles both functional GO button and QA Test Programmatic Go
    ''' </summary>
    Private Sub btnGo_Click(sender As Object, e As EventArgs) Handles ButtonGo1.Click, ButtonGo2.Click

        panelConnectedError.Visible = False
        WebBrowser1.Visible = True

        If CheckBoxEndlessCycle.Checked Then
            ' "Till", an empty box or "0" become 10 passes, and "3" gives 3. Text that is not
            ' numeric makes Convert.ToInt32 throw.
            If TextBoxMaximumLoopCounter.Text = "Till" Or TextBoxMaximumLoopCounter.Text = "" Or TextBoxMaximumLoopCounter.Text = "0" Then
                TextBoxMaximumLoopCounter.Text = "10"
            End If

            LoopCounter = Convert.ToInt32(TextBoxMaximumLoopCounter.Text)
        Else
            LoopCounter = 1
            TextBoxMaximumLoopCounter.Text = "1"
        End If


        While LoopCounter > 0

            ' The count goes down before the pass, so the box shows the passes still to run. With
            ' 3, it shows 2, 1 and then 0.
            LoopCounter = LoopCounter - 1


            If CheckBoxEndlessCycle.Checked Then
                TextBoxMaximumLoopCounter.Text = LoopCounter
                TextBoxMaximumLoopCounter.Refresh()
                ' DoEvents lets a click on btnAbort run between passes. That click sets
                ' LoopCounter to 0, which ends the loop.
                Application.DoEvents()
            End If

            PrepareWebBrowser(False)

            If MyTabControl.SelectedIndex <> 0 Then
                MyTabControl.SelectedIndex = 0
                MyTabControl.Refresh()
            End If

            LabelFinalNumberOfPoints.Visible = False

            PaneltWebBrowser1.Visible = False
            PaneltWebBrowser2.Visible = False
            SetButtonGo1(False)

            ' With Functions.None, PerformCommand takes the function from cboFunctions.
            Go(CEnums.Functions.None)  '<-------- Go !!!!
            SetButtonGo1(True)
            If lsvTest.SelectedRows.Count > 0 Then
                lsvTest.SelectedRows(0).Selected = False
            End If
            ' Results are shown only when the form is not loading.
            If _onLoad = False Then
                PrepareWebBrowser(True)
            End If

            If CheckBoxEndlessCycle.Checked Then
                Application.DoEvents()
            Else
                Return '<------ dont prepare Browser after GO unless is a cycle
            End If
            ' The Abort button appears only after the first pass of a cycle.
            btnAbort.Visible = True


        End While

    End Sub

    Private Sub btnAbort_Click(sender As Object, e As EventArgs) Handles btnAbort.Click
        ' No pass is left, so the cycle in btnGo_Click ends once the current pass is done.
        LoopCounter = 0
    End Sub

    Protected Sub ShowProgress(ByVal totalMessages As Integer, ByVal messagesSoFar As Integer, ByVal done As Boolean)

        ' Only the number of messages so far is shown.
        textBoxSaveRequestToTests.Text = messagesSoFar.ToString()

    End Sub

    ''' <summary>
    ''' This function pretends to have same functionality like the "go" button on form.
    ''' It also saves the general options in the registry, for later usage.
    ''' </summary>
    Public Function Go(Optional ByVal eApiFunctionCode As CEnums.Functions = CEnums.Functions.None) As Integer
        ' Always returns 0. Failures are reported through ErrorHandler, and the progress bar then
        ' drops to 0; otherwise it goes 1, 44, 100.
        Dim result As Integer
        lblErrorHandler.Text = ""
        UpdateProgressBar(1)

        If Globals.RegistryManager.GeneralOptions.IsTcpEnabled Then
            ' Any earlier steps window is closed first. The new one and the delegate object get
            ' the ShvaComIp address from the config ini and the TCP port, and AddStep is set as
            ' the step callback.
            If Not Globals.steps Is Nothing Then Globals.steps.Close()
            Dim stepNew = New FrmSteps(IPAddress.Parse(UtilsLib.UtilsL.ConfigIniValue(UtilsL.ConfigIniType.ShvaComIp, "")), Globals.RegistryManager.GeneralOptions.TCPPortNumber)

            Dim myDelegatesNew = Globals.myDelegatesNew

            myDelegatesNew.IpAddres = UtilsLib.UtilsL.ConfigIniValue(UtilsL.ConfigIniType.ShvaComIp, "")

            myDelegatesNew.Port = Globals.RegistryManager.GeneralOptions.TCPPortNumber

            myDelegatesNew.stepProperty = New CaspitPayment.StepReceivedDelegate(AddressOf AddStep)

            Globals.myDelegates = myDelegatesNew
            Globals.steps = stepNew

            Globals.steps.Show(Me)
        End If
        AddToLog("----------------[ Go ]----------------", True)

        ' The current IP and update folder are written to the registry on every run, so the last
        ' values are kept.
        Globals.RegistryManager.GeneralOptions.POSIPAddress = txtIPAddress.Text
        Globals.RegistryManager.GeneralOptions.SoftwareUpdateFolder = txtFullFilePath.Text
        Globals.RegistryManager.GeneralOptions.SaveAllOptionsInRegistry()

        UpdateProgressBar(44)

        result = PerformCommand(eApiFunctionCode, False)
        If result <> 0 Then
            Globals.ErrorHandler.HandleError(result)
            UpdateProgressBar(0)
        Else
            UpdateProgressBar(100)
        End If

        Return 0

    End Function


    Private Function PerformCommand(Optional ByVal aEApiFunctionCode As CEnums.Functions = CEnums.Functions.None, Optional qatestTab As Boolean = False) As Integer
        Dim eApiFunctionCode As CEnums.Functions
        Dim result As Integer
        Dim resultPciDll As Integer


        Try

            ' The PCI DLL is prepared only for interfaces other than the web service. A non-zero
            ' result ends the run before the function is read.
            If Globals.RegistryManager.GeneralOptions.InterfaceType <> CEnums.EnuInterface.InterfaceWS Then
                resultPciDll = PrepareAshraitPciDll()

                If resultPciDll <> 0 Then
                    Return resultPciDll
                End If
            End If

            If aEApiFunctionCode = CEnums.Functions.None Then
                eApiFunctionCode = CType(cboFunctions.SelectedItem, CEnums.Functions)
            Else
                eApiFunctionCode = aEApiFunctionCode
            End If

        Catch ex As Exception

            Globals.DllLog(ex.Message)
            ' An exception here leaves _functionInput untouched and returns ErrException.
            Return Modules.ErrorCodes.ErrException

        End Try
        ' _functionInput is a field reused on every run. CollectFunctionInput fills it from the
        ' form, and any non-zero result is returned without executing.
        _functionInput.ApiFunctionCode = eApiFunctionCode

        result = CollectFunctionInput(_functionInput)
        If result = 0 Then
            _functionInput.IsBuildXmlOnly = False
            ClearOutputFields()
            Globals.FunctionInput = _functionInput
            InitCommand(_functionInput)
            ' The empty string is passed as qaXml for a normal run.
            result = PrepareApiFunctionsExecuteApiFunction(String.Empty)

        End If
        Return result

    End Function

    ''' <summary>
    ''' Sets the command class that runs pFunctionInput.ApiFunctionCode.
    ''' </summary>
    Private Sub InitCommand(pFunctionInput As CFunctionInput)
        ' Only the five signature functions get a Command object here; other codes leave Command
        ' as it is.
        Select Case pFunctionInput.ApiFunctionCode
            Case CEnums.Functions.Performing_Signature
                pFunctionInput.Command = New Commands.PerformingSignature()
            Case CEnums.Functions.Get_Signature_Blocks
                pFunctionInput.Command = New Commands.GetSignatureFile()
            Case CEnums.Functions.Delete_Signature_Blocks
                pFunctionInput.Command = New Commands.DeleteSignatureFile()
            Case CEnums.Functions.Signature_To_One_Block
                pFunctionInput.Command = New Commands.GetSignatureFileToOneBlock()
            Case CEnums.Functions.Performing_Signature_With_Files
                pFunctionInput.Command = New Commands.PerformingAndMakeSignature()
        End Select
    End Sub

    Public Sub ShowErrorHandler(errorMessage As String)
        lblErrorHandler.Text = errorMessage
    End Sub

    ''' <summary>
    ''' Logs the INT_OT record of a reply, when it holds one.
    ''' </summary>
    Public Sub Show_INT_OT(responseXml As String)
        ' Takes the text between the first <INT_OT> and </INT_OT>; an empty result means nothing
        ' is logged.
        Dim intOt As String = UtilsL.GetStringBetweenTwoStrings(responseXml, "<INT_OT>", "</INT_OT>")
        If intOt <> "" Then AddToLog("INT_OT: " & intOt, True)
    End Sub

    ''' <summary>
    ''' Adds a transaction step to the steps window.
    ''' </summary>
    Private Sub AddStep(stepText As String)
        ' Globals.steps is the window that Go creates when TCP is enabled. The stepProperty
        ' delegate set up there routes each step here.
        Globals.steps.AddStep(stepText)
    End Sub

    Private Function PrepareWebBrowserFile(filename As String, xml As String) As Uri

        Try

            ' An empty XML is replaced by a stub EMV_Output with ResultCode -1, so the browser
            ' still has something to show.
            If xml = "" Then

                xml = "<?xml version=""1.0""?>" & vbCrLf & "<EMV_Output>" & vbCrLf & "<ResultCode>-1</ResultCode>" &
                      vbCrLf & "</EMV_Output>"

            End If
            If Not Globals.RegistryManager.GeneralOptions.SmartSignature Then
                ' Comments from DictionaryHelp are added only when SmartSignature is off. If any
                ' step throws, the function returns Nothing and the browser's Url becomes Nothing.
                xml = DictionaryHelp.AddCommentsToXml(xml)
            End If
            System.IO.File.WriteAllText(filename, xml)
            Return New Uri(filename)

        Catch ex As Exception

        End Try

    End Function

    Private Function Command13Response() As Object
        Dim commandNumber As Integer
        ' Reads the number between <Command> and the next "</"; for example
        ' "<Command>13</Command>" gives 13. Only a command 13 response is stored in
        ' _pinpadConfiguration.
        commandNumber = UtilsL.NumberString(UtilsL.GetStringBetweenTwoStrings(txtResponse.Text, "<Command>", "</"))
        Dim writer As StreamWriter
        If commandNumber = 13 Then
            System.IO.File.WriteAllText(_pinpadConfiguration, txtResponse.Text)
            ' CreateText truncates the file that was just written. The file ends up holding the
            ' response followed by a line break.
            writer = File.CreateText(_pinpadConfiguration)

            Try
                writer.WriteLine(txtResponse.Text)

            Finally

                If Not writer Is Nothing Then writer.Dispose()
            End Try
        End If
        ' The stored file may come from an earlier run. The check boxes then show the last saved
        ' pinpad settings even when the current response is another command.
        If IO.File.Exists(_pinpadConfiguration) Then

            Dim pinpadCommand13response = IO.File.ReadAllText(_pinpadConfiguration)

            Dim shvaTime = UtilsL.GetStringBetweenTwoStrings(pinpadCommand13response, "<ShvaTime>", "</")
            If shvaTime <> "" Then
                txtShvaTime.Text = shvaTime
            End If
            ' Each box is checked exactly when its tag holds "1". A missing tag or any other value
            ' leaves the box unchecked.
            chkIdleSwipe.Checked = UtilsL.GetStringBetweenTwoStrings(pinpadCommand13response, "<EnableIdleSwipe>", "</") = "1"
            chkSmartSwipe.Checked = UtilsL.GetStringBetweenTwoStrings(pinpadCommand13response, "<EnableSmartSwipe>", "</") = "1"
            chkBlockDoubleTrans.Checked = UtilsL.GetStringBetweenTwoStrings(pinpadCommand13response, "<BlockDoubleTrans>", "</") = "1"
            chkAccessControl.Checked = UtilsL.GetStringBetweenTwoStrings(pinpadCommand13response, "<AccessControl>", "</") = "1"
            CheckBoxPinpadLock.Checked = UtilsL.GetStringBetweenTwoStrings(pinpadCommand13response, "<PinpadLock>", "</") = "1"
            chkCardInside.Checked = UtilsL.GetStringBetweenTwoStrings(pinpadCommand13response, "<CardInside>", "</") = "1"
            CheckBoxBlockAutoSwitchBatchDelete.Checked = UtilsL.GetStringBetweenTwoStrings(pinpadCommand13response, "<BlockAutoSwitchBatchDelete>", "</") = "1"
            chkMustTranSteps.Checked = UtilsL.GetStringBetweenTwoStrings(pinpadCommand13response, "<MustTransSteps>", "</") = "1"
            chkUseFullPAN.Checked = UtilsL.GetStringBetweenTwoStrings(pinpadCommand13response, "<EnableFullPan>", "</") = "1"

            If CheckBoxMonitor.Checked Then
                ' While the monitor is checked, transaction steps are forced on whatever the file
                ' says.
                chkEnableTranSteps.Checked = True
            Else

                chkEnableTranSteps.Checked = UtilsL.GetStringBetweenTwoStrings(pinpadCommand13response, "<EnableTransSteps>", "</") = "1"
            End If

            Dim transStepsAddress = UtilsL.GetStringBetweenTwoStrings(pinpadCommand13response, "<TransStepsAddress>", "</")
            'allways show ars transstep address 24321, if pc monitor is enable.
            If transStepsAddress.Contains("24321") AndAlso (Not CheckBoxMonitor.Checked Or Not chkEnableTranSteps.Checked) Then
                transStepsAddress = ""
            End If
            txtTranStepsAddress.Text = transStepsAddress
        End If
    End Function

    Private Function PrepareWebBrowser(view As Boolean)



        ' With view True, both XML files are written and loaded, and the response side is used
        ' only when ResponseReady. With view False, the code only hides the panels and disables
        ' the ASCII check box, which is unchecked in both cases.
        If view Then

            WebBrowser1.Url = PrepareWebBrowserFile(_filenameRequestXml, txtRequestXML.Text)
            If ResponseReady() Then
                WebBrowser2.Url = PrepareWebBrowserFile(_filenameResponseXml, txtResponse.Text)
                Command13Response()
                txtXField.Text = UtilsL.ConfigIniValue(UtilsL.ConfigIniType.VirtualFieldInThirdLine, "")
            End If


        End If

        CheckBoxRequestAsciiMode.Checked = False
        CheckBoxRequestAsciiMode.Enabled = view
        PaneltWebBrowser1.Visible = view
        PaneltWebBrowser2.Visible = view AndAlso ResponseReady()

        Return True


    End Function

    Private Function PrepareApiFunctionsExecuteApiFunction(qaXml As String) As Integer
        ' Enabled tells a normal run from a cycle pass, since SetButtonGo1(False) disables the
        ' form only while passes remain. A normal run clears the view before executing. A cycle
        ' pass skips that and shows its results itself after executing, because btnGo_Click shows
        ' them only when the endless cycle is off.
        Me.Cursor = Windows.Forms.Cursors.WaitCursor

        Dim Result As Integer
        If Enabled Then
            PrepareWebBrowser(False)

            SetButtonGo1(False)
        End If

        Result = ApiFunctions.ExecuteApiFunction(_functionInput, qaXml)

        If Result <> 0 Then Globals.ErrorHandler.HandleError(Result)
        Me.Cursor = Windows.Forms.Cursors.Default

        If Not Enabled Then
            SetButtonGo1(False)
            PrepareWebBrowser(True)
        End If


        ' Setting TopMost on and then off brings the form to the front after the run without
        ' keeping it on top.
        Me.TopMost = True
        Me.TopMost = False

        Return Result
    End Function

    ''' <summary>
    ''' when running return gift card again, clear output data objects, so previous load functions will not cause problems
    ''' </summary>
    Public Sub ClearOutputFields()
        ' Clears the previous run's outputs. The transaction list is cleared by calling its button
        ' handler directly with Nothing arguments.
        textBoxAddendumSettlResponse.Text = ""
        txtSimpleResponse.Text = ""
        txtQAResponse.Text = ""
        lblQaError.Text = String.Empty
        txtResponse.Text = String.Empty
        lblErrorHandler.Text = String.Empty
        txtTransactionId.Text = String.Empty
        txtdepositReport.Text = String.Empty
        txtCustomerReceipt.Text = String.Empty
        txtMerchantReceipt.Text = String.Empty
        btnClearTRANListView_Click(Nothing, Nothing)

    End Sub

    ''' <summary>
    ''' Converts a string to an Int32. If the string is empty it returns 0,
    ''' if it is not a base-10 number it returns 1.
    ''' </summary>
    Private Function ConvertToInt32(ByVal inputStr As String) As Int32
        ' handle the most likely suspects first
        If String.IsNullOrEmpty(inputStr) Then
            ' For example, "" gives 0, "12" gives 12 and "abc" gives 1. "99999999999" also gives
            ' 1, because the OverflowException is caught too.
            Return 0
        Else
            ' not the most common case, so the rest of the work for us is
            ' in a Try/Catch, rather than in checks.
            Try
                Return Convert.ToInt32(inputStr)
            Catch iFE As Exception
                ' not a base-10
                Return 1
            End Try
        End If
    End Function

End Class
End Namespace
