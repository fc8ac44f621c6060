' Collects the main form's controls into the function-input object and pushes terminal, port and
' timeout settings into the shared payment-DLL and HTTP-request objects in Classes.Globals. It
' also fills the selection lists and combos, switches the connection controls by interface type,
' drives the XML viewer window, writes the on-screen log and handles closing and disposal. The
' Populate methods must run before CollectFunctionInput and PrepareAshraitPciDll, because those
' read SelectedItem from lstJCodes and cboSerialPortSpeed without checking it. Persistent settings
' come from Classes.Globals.RegistryManager.GeneralOptions and the config ini. Console text
' arrives through _strBuilder.
Imports UtilsLib.UtilsL

Namespace Forms
Partial Public Class FrmMain
    Inherits Form

#Region "Data Members"

#End Region

#Region "Constants and properties"

#End Region

#Region "Properties"

#End Region

#Region "Functions and subroutines"

    ''' <summary>
    ''' Fills pFunctionInput from the form and returns 0 on success. It returns the non-zero code
    ''' from BuildUserDataField as is, or ErrException when any step throws. A non-numeric ID, or no
    ''' selected J code (oJCode is then Nothing when .JCode is read), ends up as ErrException after
    ''' the message is written to the DLL log. Fields already set on the passed object are kept
    ''' unless a step below overwrites them.
    ''' </summary>
    Private Function CollectFunctionInput(ByRef pFunctionInput As Classes.CFunctionInput) As Integer

        Dim iResult As Integer
        Dim oJCode As cJCode

        Try

            pFunctionInput.Amount = ConvertToInt32(txtAmount.Text)
            pFunctionInput.StarsAmount = ConvertToInt32(txtStarsAmount.Text)
            pFunctionInput.AuthorizationNumber = txtAuthorizationNumber.Text.Trim()

            ' The combo's position, not its text, is sent as the code: index 2 becomes "2". With
            ' no selection the code is the empty string.
            If comboBoxAuthCodeManpik.SelectedIndex > -1 Then
                pFunctionInput.AuthorizationCodeManpik = CStr(comboBoxAuthCodeManpik.SelectedIndex)
            Else
                pFunctionInput.AuthorizationCodeManpik = ""
            End If

            pFunctionInput.TermNo = ConvertToInt32(txtTermNo.Text)
            pFunctionInput.FileNo = ConvertToInt32(txtFileNumber.Text)
            pFunctionInput.Zdata = txtAddOnData.Text
            pFunctionInput.CurrentRecord = ConvertToInt32(txtCurrentRecord.Text)
            pFunctionInput.RecordsPerRequest = ConvertToInt32(txtRecordsPerRequest.Text.Trim)
            pFunctionInput.FirstPayment = ConvertToInt32(txtFirstPayment.Text)
            pFunctionInput.NotFirstPayment = ConvertToInt32(txtNotFirstPayment.Text)

            oJCode = lstJCodes.SelectedItem
            pFunctionInput.J = oJCode.JCode

            ' Transaction steps are always turned off here, whatever the caller set before.
            pFunctionInput.MustTranSteps = False
            pFunctionInput.EnableTranSteps = False
            pFunctionInput.TranStepsAddress = ""
            pFunctionInput.RequestId = TextBoxRequestId.Text

            ' Timeouts, display lines and button flags are read only for the two
            ' Performing_Signature functions. For other functions these fields keep whatever value
            ' the object already had.
            If ((cboFunctions.SelectedItem = Classes.CEnums.Functions.Performing_Signature) _
            Or cboFunctions.SelectedItem = Classes.CEnums.Functions.Performing_Signature_With_Files) Then
                pFunctionInput.FirstTouchTimeout = ConvertToInt32(txtFirstTouchTimeout.Text)
                pFunctionInput.TotalTimeout = ConvertToInt32(TextBoxTotalTimeout.Text)
                pFunctionInput.RaiseTimeout = ConvertToInt32(TextBoxRaiseTimeout.Text)
                pFunctionInput.DisplayLine01 = TextBoxDisplayLine01.Text
                pFunctionInput.DisplayLine02 = TextBoxDisplayLine02.Text

                ' Each signature-screen button is sent as the text "1" when its box is checked and
                ' "0" when it is not.
                If CheckBoxSignatureButtonClear.Checked Then
                    pFunctionInput.ClearButton = "1"
                Else

                    pFunctionInput.ClearButton = "0"
                End If
                If CheckBoxSignatureButtonCancel.Checked Then
                    pFunctionInput.CancelButton = "1"
                Else

                    pFunctionInput.CancelButton = "0"
                End If
                If CheckBoxSignatureButtonApprove.Checked Then
                    pFunctionInput.ApproveButton = "1"
                Else

                    pFunctionInput.ApproveButton = "0"
                End If
            End If


            ' File names are taken for Signature_To_One_Block and Performing_Signature_With_Files
            ' only. The latter is the one function that gets both the timeouts above and these
            ' file names.
            If cboFunctions.SelectedItem = Classes.CEnums.Functions.Signature_To_One_Block _
                Or cboFunctions.SelectedItem = Classes.CEnums.Functions.Performing_Signature_With_Files Then
                pFunctionInput.FullJpegFileName = TextBoxJpeg.Text
                pFunctionInput.FullSigFileName = TextBoxSig.Text
            End If


            If cboFunctions.SelectedItem = Classes.CEnums.Functions.Get_Signature_Blocks Then
                pFunctionInput.BlockNumber = ConvertToInt32(TextBoxBlockNumber.Text)
                pFunctionInput.BlockSize = ConvertToInt32(TextBoxBlockSize.Text)
            End If


            pFunctionInput.SkipDoubleTranCheck = chkSkipDoubleTranCheck.Checked

            pFunctionInput.PinpadLock = CheckBoxPinpadLock.Checked

            ' SignatureTimeout is not read from any control. A value of 0 on the incoming object
            ' becomes 30, and any non-zero value set earlier is kept.
            If pFunctionInput.SignatureTimeout = 0 Then
                pFunctionInput.SignatureTimeout = 30
            End If

            pFunctionInput.BlockAutoSwitchBatchDelete = CheckBoxBlockAutoSwitchBatchDelete.Checked
            pFunctionInput.SwitchSend = CheckBoxSwitchSend.Checked
            pFunctionInput.GetToken = CheckBoxGetToken.Checked
            pFunctionInput.CardNumber = txtCardNumber.Text

            ' Evtetec PerformCommand function
            pFunctionInput.UseCaspitPerformCommandFunction = Classes.Globals.Opener.UseCaspitPerformCommand
            ' These two flags come from global settings rather than from the form, so the
            ' user-data field build below sees the current configuration.
            pFunctionInput.AutoBuildUserDataField = Classes.Globals.RegistryManager.GeneralOptions.AutoBuildUserDataField

            pFunctionInput.TransactionId = txtTransactionId.Text.Trim()
            pFunctionInput.SignatureType = Classes.CEnums.EnuSignatureType.SignatureTypeVector
            pFunctionInput.BlockIdleSwipe = chkIdleSwipe.Checked
            ' The address is copied only while idle swipe is checked; otherwise the object keeps
            ' its previous address.
            If chkIdleSwipe.Checked Then
                pFunctionInput.IdleSwipeAddress = txtIdleSwipeAddress.Text
            End If

            ' To build userdata field
            iResult = pFunctionInput.BuildUserDataField()
            ' Fields assigned below this point are set after the user-data field has been built.
            ' Moving any of them above the call changes what the build can see.
            If iResult <> 0 Then Return iResult

            ' An empty box is written back as "0" so CInt does not throw on it. Any other
            ' non-numeric text still throws and returns ErrException.
            If textBoxOrdinalRecord.Text = "" Then
                textBoxOrdinalRecord.Text = "0"
            End If

            pFunctionInput.OrdinalRecord = CInt(textBoxOrdinalRecord.Text)
            pFunctionInput.SmartSwipe = chkSmartSwipe.Checked
            pFunctionInput.BlockDoubleTrans = chkBlockDoubleTrans.Checked
            pFunctionInput.AccessControl = chkAccessControl.Checked
            ' An empty ID box leaves Id unchanged instead of setting it to 0.
            If Not String.IsNullOrEmpty(txtID.Text) Then
                pFunctionInput.Id = CInt(txtID.Text)
            End If

            pFunctionInput.Track2 = txtTrack2.Text
            pFunctionInput.EnableFullPAN = chkUseFullPAN.Checked
            pFunctionInput.AllowCardInsideBefore = chkAllowCardInsideBefore.Checked
            pFunctionInput.AllowCardInsideAfter = chkAllowCardInsideAfter.Checked

            pFunctionInput.IpayAmount = TextBoxIpayAmount.Text.Trim()
            pFunctionInput.IpayCode = TextBoxIpayCode.Text.Trim()
            pFunctionInput.IpayPercent = TextBoxIpayPercent.Text.Trim()
            pFunctionInput.IpayNumber = TextBoxIpayNumber.Text.Trim()

            pFunctionInput.AddendumSettl = textBoxAddendumSettlRequest.Text.Trim()

            Return 0
        Catch ex As Exception
            Classes.Globals.DllLog(ex.Message)
            Return Modules.ErrorCodes.ErrException
        End Try
    End Function

#End Region

#Region "User changed input -- Events"

    ''' <summary>
    ''' Copies the port, speed, terminal id and timeout settings into the shared payment DLL and
    ''' HTTP request objects. It returns 0, or ErrNoTimeoutDefined when the configured timeout is
    ''' not positive.
    ''' </summary>
    Private Function PrepareAshraitPciDll() As Integer

        ' The serial port may be unselected and is then left as it was. The speed combo must have
        ' a selection, because NumericCode is called on it without a check.
        Dim oSerialPort As cSerialPort = cboPorts.SelectedItem
        Dim oSerialPortSpeed As Classes.CSerialPortSpeed = cboSerialPortSpeed.SelectedItem
        If oSerialPort IsNot Nothing Then
            Classes.Globals.AshraitPCIDll.SerialPortNumber = oSerialPort.COMPortNumber
        End If
        Classes.Globals.AshraitPCIDll.SerialPortSpeedCode = oSerialPortSpeed.NumericCode()

        ' The terminal id is copied before the timeout check, so it is updated even when the
        ' method returns an error.
        Classes.Globals.AshraitPCIDll.TerminalId = ConfigIniValue(ConfigIniType.TerminalId, "")
        Classes.Globals.HTTPRequest.TerminalId = Classes.Globals.AshraitPCIDll.TerminalId

        ' When the timeout is not positive, the method returns before any timeout, IP address or
        ' TCP port is assigned, so those keep their previous values.
        If NumberString(ConfigIniValue(ConfigIniType.TimeoutInSeconds, "")) <= 0 Then
            Return Modules.ErrorCodes.ErrNoTimeoutDefined
        Else
            Classes.Globals.AshraitPCIDll.TimeoutInSeconds = NumberString(ConfigIniValue(ConfigIniType.TimeoutInSeconds, ""))
            Classes.Globals.HTTPRequest.TimeoutInSeconds = NumberString(ConfigIniValue(ConfigIniType.TimeoutInSeconds, ""))

            ' The HTTP target address and port come from registry options. The DLL's TCP port
            ' below comes from the text box, so the two can differ.
            Classes.Globals.HTTPRequest.TerminalIpAddress = Classes.Globals.RegistryManager.GeneralOptions.POSIPAddress
            Classes.Globals.HTTPRequest.TerminalTcpPortNumber = Classes.Globals.RegistryManager.GeneralOptions.TCPPortNumber

            Classes.Globals.AshraitPCIDll.TcpPortNumber = NumberString(txtTCPPortNumber.Text)

            Return 0
        End If
    End Function
    Private Function PopulateFunctionsCombobox() As Integer
        '-----------------------------------------------------------------------------------------------
        ' Name        :     PopulateFunctionsCombobox
        ' Description :     Populate functions combobox on form load
        ' Parameters  :     None
        ' Return      :     0  valid function
        '-----------------------------------------------------------------------------------------------

        cboFunctions.Items.Clear()
        ' The combo is bound to the array of enum values, so SelectedItem is a Functions value
        ' that CollectFunctionInput compares directly.
        cboFunctions.DataSource = System.Enum.GetValues(GetType(Classes.CEnums.Functions))
        ' Index 1 selects the second value of the enum as the default.
        cboFunctions.SelectedIndex = 1

        Return 0
    End Function

    Private Function PopulateTransactionTypesListbox() As Integer
        '-----------------------------------------------------------------------------------------------
        ' Name        :     PopulateTransactionTypesListbox
        ' Description :     Populate Transaction Types listbox on form load
        ' Parameters  :     None
        ' Return      :     0  valid function
        '-----------------------------------------------------------------------------------------------

        listBox_TransactionType_Action.Items.Clear()
        listBox_TransactionType_Action.Items.Add("Info")
        listBox_TransactionType_Action.SelectedIndex = 0

        Return 0
    End Function

    Private Function PopulateCreditTermsListbox() As Integer
        '-----------------------------------------------------------------------------------------------
        ' Name        :     PopulateCreditTermsListbox
        ' Description :     Populate Credit terms listbox
        ' Parameters  :     None
        ' Return      :     0  valid function
        '-----------------------------------------------------------------------------------------------

        lstCreditTerms.Items.Clear()
        ' Items.Add returns the new item's index; keeping it lets the first entry (Regular) be
        ' selected at the end regardless of later additions.
        Dim iPrimarySelectedIndex As Integer = lstCreditTerms.Items.Add(
            New Classes.CCreditTerm(Classes.CEnums.EnuCreditTerms.CreditTermRegular, "Regular     : 1"))

        lstCreditTerms.Items.Add(
            New Classes.CCreditTerm(Classes.CEnums.EnuCreditTerms.CreditTermIsracredit, "IsraCredit  : 2"))
        lstCreditTerms.Items.Add(
            New Classes.CCreditTerm(Classes.CEnums.EnuCreditTerms.CreditTermImmediate, "Immediate   : 3"))
        lstCreditTerms.Items.Add(
            New Classes.CCreditTerm(Classes.CEnums.EnuCreditTerms.CreditTermCredit, "Credit      : 6"))
        lstCreditTerms.Items.Add(
            New Classes.CCreditTerm(Classes.CEnums.EnuCreditTerms.CreditTermInstallments,
                                    "Installments: 8"))
        lstCreditTerms.SelectedIndex = iPrimarySelectedIndex

        Return 0
    End Function

    Private Function PopulateCurrencyCodesListbox() As Integer
        '-----------------------------------------------------------------------------------------------
        ' Name        :     PopulateCurrencyCodesListbox
        ' Description :     Populate Currency listbox
        ' Parameters  :     None
        ' Return      :     0  valid function
        '-----------------------------------------------------------------------------------------------

        lstCurrencyCodes.Items.Clear()
        ' The NIS entry's index is kept so it becomes the default selection.
        Dim iPrimarySelectedIndex As Integer = lstCurrencyCodes.Items.Add(
            New Classes.CCurrencyCode(Classes.CEnums.EnuCurrencyCode.CurrencyCodeNIS, "NIS    : 376"))
        lstCurrencyCodes.Items.Add(
            New Classes.CCurrencyCode(Classes.CEnums.EnuCurrencyCode.CurrencyCodeDollar, "Dollar : 840"))
        lstCurrencyCodes.Items.Add(
            New Classes.CCurrencyCode(Classes.CEnums.EnuCurrencyCode.CurrencyCodeEuro, "Euro   : 978"))
        lstCurrencyCodes.SelectedIndex = iPrimarySelectedIndex

        Return 0
    End Function


    ''' <summary>
    ''' Binds a dictionary of enum member to description, so the combo displays the description and
    ''' its Key is the enum value.
    ''' </summary>
    Private Function PopulateTransactionCodesListbox() As Integer
        '-----------------------------------------------------------------------------------------------
        ' Name        :     PopulateTransactionCodesListbox
        ' Description :     Populate PAN entry mode combobox on form load
        ' Parameters  :     None
        ' Return      :     0  valid function
        '-----------------------------------------------------------------------------------------------

        Me.comboBox_PanEntryMode_EntryMode.Items.Clear()
        Me.comboBox_PanEntryMode_EntryMode.DisplayMember = "Value"
        Me.comboBox_PanEntryMode_EntryMode.ValueMember = "Key"
        Dim list As New Dictionary(Of Classes.CEnums.Enu_PanEntryMode_EntryMode, String)
        ' Assigning through the indexer overwrites instead of throwing, so duplicate enum values
        ' leave a single entry.
        For Each member As Classes.CEnums.Enu_PanEntryMode_EntryMode In System.Enum.GetValues(GetType(Classes.CEnums.Enu_PanEntryMode_EntryMode))
            list(member) = Modules.EnumDescription.GetDescription(member)
        Next
        ' BindingSource over a dictionary exposes KeyValuePair items, which is what makes the
        ' "Value" and "Key" members above resolve.
        Me.comboBox_PanEntryMode_EntryMode.DataSource = New BindingSource(list, vbNullString)
        Me.comboBox_PanEntryMode_EntryMode.SelectedIndex = 0

        Return 0
    End Function

    ''' <summary>
    ''' Fills the retrieve-file service id combo the same way as the PAN entry mode combo: the
    ''' description is shown and the enum value is the Key.
    ''' </summary>
    Private Function RetrieveFileListbox() As Integer
        '-----------------------------------------------------------------------------------------------
        ' Name        :     RetrieveFileListbox
        ' Description :     Populate retrieve file service id combobox on form load
        ' Parameters  :     None
        ' Return      :     0  valid function
        '-----------------------------------------------------------------------------------------------

        Me.comboBox_RetrieveFileName_ServiceId.Items.Clear()
        Me.comboBox_RetrieveFileName_ServiceId.DisplayMember = "Value"
        Me.comboBox_RetrieveFileName_ServiceId.ValueMember = "Key"
        Dim list As New Dictionary(Of Classes.CEnums.Enum_RetrieveFile_ServiceId, String)
        For Each member As Classes.CEnums.Enum_RetrieveFile_ServiceId In System.Enum.GetValues(GetType(Classes.CEnums.Enum_RetrieveFile_ServiceId))
            list(member) = Modules.EnumDescription.GetDescription(member)
        Next
        Me.comboBox_RetrieveFileName_ServiceId.DataSource = New BindingSource(list, vbNullString)
        Me.comboBox_RetrieveFileName_ServiceId.SelectedIndex = 0

        Return 0
    End Function


    ''' <summary>
    ''' Index 3 (J4) is captured from Add and becomes the default; CollectFunctionInput reads the
    ''' selected cJCode's JCode.
    ''' </summary>
    Private Function PopulateJCodesListbox() As Integer
        '-----------------------------------------------------------------------------------------------
        ' Name        :     PopulateJCodesListbox
        ' Description :     Populate J codes listbox on form load
        ' Parameters  :     None
        ' Return      :     0  valid function
        '-----------------------------------------------------------------------------------------------

        lstJCodes.Items.Clear()
        lstJCodes.Items.Add(New cJCode(Classes.CEnums.EnuJCodes.J1, "J1"))
        lstJCodes.Items.Add(New cJCode(Classes.CEnums.EnuJCodes.J2, "J2"))
        lstJCodes.Items.Add(New cJCode(Classes.CEnums.EnuJCodes.J3, "J3"))
        Dim iPrimarySelectedIndex As Integer = lstJCodes.Items.Add(New cJCode(Classes.CEnums.EnuJCodes.J4, "J4"))
        lstJCodes.Items.Add(New cJCode(Classes.CEnums.EnuJCodes.J5, "J5"))
        lstJCodes.Items.Add(New cJCode(Classes.CEnums.EnuJCodes.J6, "J6"))
        lstJCodes.Items.Add(New cJCode(Classes.CEnums.EnuJCodes.J7, "J7"))
        lstJCodes.Items.Add(New cJCode(Classes.CEnums.EnuJCodes.J8, "J8"))
        lstJCodes.Items.Add(New cJCode(Classes.CEnums.EnuJCodes.J49, "J49"))
        lstJCodes.SelectedIndex = iPrimarySelectedIndex

        Return 0
    End Function


    Private Function PopulateDeviceTypeCombobox() As Integer
        '-----------------------------------------------------------------------------------------------
        ' Name        :     PopulateDeviceTypeCombobox
        ' Description :     Populate Device Types combobox
        ' Parameters  :     None
        ' Return      :     0  valid function
        '-----------------------------------------------------------------------------------------------

        cboDeviceType.Items.Clear()
        cboDeviceType.Items.Add(
            New Classes.CDeviceType(Classes.CEnums.EnuDeviceType.DeviceTypeiPP, "iPP"))

        ' The second entry, iCT, is the default device type.
        Dim iPrimarySelectedIndex As Integer = cboDeviceType.Items.Add(
            New Classes.CDeviceType(Classes.CEnums.EnuDeviceType.DeviceTypeiCT, "iCT"))

        cboDeviceType.Items.Add(
            New Classes.CDeviceType(Classes.CEnums.EnuDeviceType.DeviceTypeiSC, "iSC"))
        cboDeviceType.Items.Add(
            New Classes.CDeviceType(Classes.CEnums.EnuDeviceType.DeviceTypeiWL, "iWL"))
        cboDeviceType.SelectedIndex = iPrimarySelectedIndex

        Return 0

    End Function


    Private Function PopulateSerialPortSpeedCombobox() As Integer
        '-----------------------------------------------------------------------------------------------
        ' Name        :     PopulateSerialPortSpeedCombobox
        ' Description :     Populate serial port speed combobox
        ' Parameters  :     None
        ' Return      :     0  valid function
        '-----------------------------------------------------------------------------------------------

        cboSerialPortSpeed.Items.Clear()
        ' 9600 is the default speed; PrepareAshraitPciDll converts the selection with NumericCode.
        Dim iPrimarySelectedIndex As Integer = cboSerialPortSpeed.Items.Add(
            New Classes.CSerialPortSpeed(Classes.CEnums.EnuSerialPortSpeed.SerialSpeed9600, "9600"))
        cboSerialPortSpeed.Items.Add(
            New Classes.CSerialPortSpeed(Classes.CEnums.EnuSerialPortSpeed.SerialSpeed19200, "19200"))
        cboSerialPortSpeed.Items.Add(
            New Classes.CSerialPortSpeed(Classes.CEnums.EnuSerialPortSpeed.SerialSpeed38400, "38400"))
        cboSerialPortSpeed.Items.Add(
            New Classes.CSerialPortSpeed(Classes.CEnums.EnuSerialPortSpeed.SerialSpeed57600, "57600"))
        cboSerialPortSpeed.Items.Add(
            New Classes.CSerialPortSpeed(Classes.CEnums.EnuSerialPortSpeed.SerialSpeed115200, "115200"))
        cboSerialPortSpeed.SelectedIndex = iPrimarySelectedIndex

        Return 0

    End Function

    Private Sub PopulateMti()
        comboBox_Mti_Language.DataSource = System.Enum.GetValues(GetType(Classes.CEnums.Mti))
    End Sub

    Private Sub PopulateIndexPayment()
        cmbIndexPayment.DataSource = System.Enum.GetValues(GetType(Classes.CEnums.IndexPayment))
    End Sub

    Private Sub PopulateShvaTimerType()
        cboShvaTimerType.DataSource = System.Enum.GetValues(GetType(Classes.CEnums.ShvaTimerType))
    End Sub

    ''' <summary>
    ''' Both combos are bound to separate arrays of the same enum, so an index in one refers to the
    ''' same value in the other.
    ''' </summary>
    Private Sub PopulateSubCommand()
        cboSubCommand.DataSource = System.Enum.GetValues(GetType(Classes.CEnums.SubCommand))
        cboSubCommand_2.DataSource = System.Enum.GetValues(GetType(Classes.CEnums.SubCommand))
    End Sub

    Private Sub cboSubCommand_2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboSubCommand_2.SelectedIndexChanged
        ' Mirroring runs one way only: a change in cboSubCommand_2 sets cboSubCommand, not the
        ' reverse.
        cboSubCommand.SelectedIndex = cboSubCommand_2.SelectedIndex
    End Sub

    Private Sub btnSelectFileImage_Click(sender As Object, e As EventArgs) _
            Handles btnSelectFileImage.Click

    End Sub


    ''' <summary>
    ''' Switches the connection group to match the configured interface type, enabling the controls
    ''' that type uses and filling them from registry options.
    ''' </summary>
    Private Sub UpdateControls()

        '---------------------------------------------------------------
        ' Update controls on form 
        '---------------------------------------------------------------

        Select Case Classes.Globals.RegistryManager.GeneralOptions.InterfaceType
            ' HTTP, TCP and Socket all show the registry IP address and port. Only HTTP and USB
            ' set the XML viewer button; TCP, WS and Socket leave it in its current state.
            Case Classes.CEnums.EnuInterface.InterfaceHTTP
                grpConnection.Text = "HTTP Settings"
                cboPorts.Enabled = False
                btnRefreshSerialPorts.Enabled = False
                lblSerialPortComment.Visible = False

                txtIPAddress.Enabled = True
                txtTCPPortNumber.Enabled = True
                txtIPAddress.Text = Classes.Globals.RegistryManager.GeneralOptions.POSIPAddress
                txtTCPPortNumber.Text = CStr(Classes.Globals.RegistryManager.GeneralOptions.TCPPortNumber)

                btnXmlViewer.Enabled = True
            Case Classes.CEnums.EnuInterface.InterfaceUSB
                grpConnection.Text = "USB Settings"
                lblSerialPortComment.Visible = True
                txtIPAddress.Enabled = False
                txtTCPPortNumber.Enabled = False

                ' With a forced port number the port list is locked and the label shows that
                ' number. Otherwise the label is refreshed from the currently selected port.
                If Classes.Globals.RegistryManager.GeneralOptions.ForceSerialPortNumber = True Then
                    cboPorts.Enabled = False
                    lblSerialPortComment.Text = "Forcing serial port number " _
                                                & Classes.Globals.RegistryManager.GeneralOptions.SerialPortNumber.ToString
                Else
                    cboPorts.Enabled = True
                    CboPortsSelectedIndexChanged()
                End If

                ' The refresh button follows the port list, so it is usable only when the port can
                ' be chosen.
                btnRefreshSerialPorts.Enabled = cboPorts.Enabled
                btnXmlViewer.Enabled = False
            Case Classes.CEnums.EnuInterface.InterfaceTCP
                grpConnection.Text = "TCP Settings"
                cboPorts.Enabled = False
                btnRefreshSerialPorts.Enabled = False
                lblSerialPortComment.Visible = False

                txtIPAddress.Enabled = True
                txtTCPPortNumber.Enabled = True
                txtIPAddress.Text = Classes.Globals.RegistryManager.GeneralOptions.POSIPAddress
                txtTCPPortNumber.Text = CStr(Classes.Globals.RegistryManager.GeneralOptions.TCPPortNumber)

            Case Classes.CEnums.EnuInterface.InterfaceWS
                grpConnection.Text = "WS Settings"
                cboPorts.Enabled = False
                btnRefreshSerialPorts.Enabled = False
                lblSerialPortComment.Visible = False

                ' WS uses neither address nor port, so both boxes are emptied and disabled.
                txtIPAddress.Enabled = False
                txtTCPPortNumber.Enabled = False
                txtIPAddress.Text = String.Empty
                txtTCPPortNumber.Text = String.Empty

            Case Classes.CEnums.EnuInterface.InterfaceSocket
                grpConnection.Text = "Socket Settings"
                cboPorts.Enabled = False
                btnRefreshSerialPorts.Enabled = False
                lblSerialPortComment.Visible = False

                txtIPAddress.Enabled = True
                txtTCPPortNumber.Enabled = True
                txtIPAddress.Text = Classes.Globals.RegistryManager.GeneralOptions.POSIPAddress
                txtTCPPortNumber.Text = CStr(Classes.Globals.RegistryManager.GeneralOptions.TCPPortNumber)
        End Select

        ' The fetched-file path is refreshed for every interface type.
        txtFetchFileFullPath.Text = Classes.Globals.RegistryManager.GeneralOptions.TranFileName
    End Sub


    ''' <summary>
    ''' Sets the port comment label for the selected port: it is blank for Ingenico or unknown
    ''' devices and shows a red warning for any other device. It returns quietly when nothing is
    ''' selected.
    ''' </summary>
    Private Sub CboPortsSelectedIndexChanged()
        '-----------------------------------------------------------------------------------------------
        ' Name        :     CboPortsSelectedIndexChanged
        ' Description :     Handle change of selected port
        ' Parameters  :     None
        '-----------------------------------------------------------------------------------------------

        If cboPorts.SelectedIndex < 0 Then
            Return
        End If

        Dim oSerialPort As cSerialPort = CType(cboPorts.Items(cboPorts.SelectedIndex), cSerialPort)

        If oSerialPort Is Nothing Then
            Return
        End If

        'If ingenico device or unknown device 
        If oSerialPort.IsIngenicoDevice Or oSerialPort.IsUnknownDevice Then
            lblSerialPortComment.Text = ""
        Else
            lblSerialPortComment.ForeColor = Color.Red
            lblSerialPortComment.Text = "Device not supported!"
        End If

    End Sub


    ''' <summary>
    ''' Creates a new viewer when none exists or the old one was disposed, and shows it only when it
    ''' has no window handle, so a viewer already on screen is not shown twice.
    ''' </summary>
    Private Sub btnXmlViewer_Click(sender As Object, e As EventArgs) _
            Handles btnXmlViewer.Click

        If XmlViewer Is Nothing Then
            XmlViewer = New FrmXmlViewer
        ElseIf XmlViewer.IsDisposed Then
            XmlViewer = New FrmXmlViewer
        End If

        If XmlViewer.IsHandleCreated = False Then
            XmlViewer.Show(Me)
        End If

    End Sub

    ''' <summary>
    ''' Writes the XML into the viewer only while it is open. A missing, disposed or never-shown
    ''' viewer makes this a silent no-op.
    ''' </summary>
    Public Sub DisplayXmlOnXmlViewer(sXml As String)
        '---------------------------------------------------------------
        ' Display XML request on XMLViewer
        '---------------------------------------------------------------

        If XmlViewer Is Nothing Then Exit Sub
        If XmlViewer.IsDisposed = True Then Exit Sub
        If XmlViewer.IsHandleCreated = False Then Exit Sub
        XmlViewer.txtXML.Text = sXml

    End Sub


    ''' <summary>
    ''' Same guards as DisplayXmlOnXmlViewer, but fills the HTTP request box.
    ''' </summary>
    Public Sub DisplayHTTPRequestOnXmlViewer(sHTTPRequest As String)
        '---------------------------------------------------------------
        ' Display HTTP request on XMLViewer
        '---------------------------------------------------------------

        If XmlViewer Is Nothing Then Exit Sub
        If XmlViewer.IsDisposed = True Then Exit Sub
        If XmlViewer.IsHandleCreated = False Then Exit Sub
        XmlViewer.txtHttpRequest.Text = sHTTPRequest

    End Sub

    Private Sub LastTransactionToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LastTransactionToolStripMenuItem.Click
        ' The last transaction kept is shown in the XML viewer.
        btnXmlViewer_Click(sender, e)
        DisplayXmlOnXmlViewer(Classes.Globals.LastTransString)
    End Sub


    ''' <summary>
    ''' Does nothing for an empty path or a missing file. ShowErrorHandler reports both the failure
    ''' and the success message.
    ''' </summary>
    Private Sub btnDeleteTranFile_Click(sender As Object, e As EventArgs) _
            Handles btnDeleteFetchedFile.Click

        If txtFetchFileFullPath.Text.Trim = String.Empty Then
            Exit Sub
        End If
        Dim lFileexists As Boolean
        Try
            lFileexists = My.Computer.FileSystem.FileExists(txtFetchFileFullPath.Text)
            If lFileexists = False Then
                Exit Sub
            End If
            My.Computer.FileSystem.DeleteFile(txtFetchFileFullPath.Text)

        Catch ex As Exception
            ShowErrorHandler("Error while deleting file " & txtFetchFileFullPath.Text)
            Exit Sub
        End Try

        ShowErrorHandler("File " & txtFetchFileFullPath.Text & " deleted")
    End Sub

    ''' <summary>
    ''' The status strip is refreshed whenever the device type changes.
    ''' </summary>
    Private Sub cboDeviceType_SelectedIndexChanged(sender As Object, e As EventArgs) _
            Handles cboDeviceType.SelectedIndexChanged

        UpdateStatusStrip()
    End Sub


#End Region


#Region "Log to screen"

    ''' <summary>
    ''' Add a line to log box, add date time stamp if requested
    ''' </summary>
    ''' <param name="sLogLine"></param>
    ''' <param name="bAddDateTimeStamp"></param>
    ''' <returns>Always zero</returns>
    Public Function AddToLog(sLogLine As String, Optional bAddDateTimeStamp As Boolean = True) As Integer

        ' Logging happens only when the config ini Log value is exactly "1"; any other value
        ' returns 0 without touching the list.
        Dim sLogLineToWrite As String = String.Empty

        If ConfigIniValue(ConfigIniType.Log, "") <> "1" Then
            Return 0
        End If

        ButtonClearLog.Enabled = True
        ButtonSaveLogToFile.Enabled = True

        Dim results As String()
        ' Past 10000 lines the whole list is cleared rather than trimmed, so the next line starts
        ' an empty log.
        If lstLog.Items.Count > 10000 Then
            lstLog.Items.Clear()
        End If

        ' Only stamped lines are split into separate rows. Unstamped text is added as one item
        ' even if it has line breaks.
        If bAddDateTimeStamp = True Then
            sLogLineToWrite = Format(Now(), "dd/MM/yyyy HH:mm:ss") & " " & sLogLine
            results = sLogLineToWrite.Split(vbCrLf)
            For i = 0 To results.Count - 1
                lstLog.Items.Add(results(i))
            Next
        Else
            sLogLineToWrite = sLogLine
            lstLog.Items.Add(sLogLineToWrite)
        End If

        Return 0

    End Function

    Private Delegate Sub AddToListTranBoxDelegate(ByVal record As String)
    ''' <summary>
    ''' Adds a Base64 record to the list from any thread. Off the UI thread, Invoke runs this same
    ''' method again on the UI thread and waits for it.
    ''' </summary>
    Public Sub AddToListTranBox(ByVal record As String)
        '---------------------------------------------------------------
        ' Display Base64 on screen
        '---------------------------------------------------------------

        If InvokeRequired Then
            Invoke(New AddToListTranBoxDelegate(AddressOf AddToListTranBox), record)
        Else
            listBoxBase64.Items.Add(record)

        End If
    End Sub

    Private Delegate Sub UpdateListDelegate(ByVal record As String)
    ''' <summary>
    ''' Safe to call from any thread: a non-UI caller is marshalled through Invoke back into this
    ''' method.
    ''' </summary>
    Public Sub UpdateList(ByVal record As String)
        '---------------------------------------------------------------
        ' Display tran on screen
        '---------------------------------------------------------------

        If InvokeRequired Then
            Invoke(New UpdateListDelegate(AddressOf UpdateList), record)
        Else
            ' Text is accumulated in _strBuilder and shown only once the closing EvtetecResponse
            ' tag has arrived, so partial responses never reach txtResponse. The builder is
            ' cleared only after a complete response has been shown.
            If _strBuilder.ToString().IndexOf("</EvtetecResponse>", StringComparison.Ordinal) > -1 Then
                txtResponse.Text = _strBuilder.ToString()
                _strBuilder.Clear()
            End If

        End If
    End Sub

    ''' <summary>
    ''' Empties the log and disables the buttons again until AddToLog writes the next line.
    ''' </summary>
    Private Sub btnClearLog_Click(sender As Object, e As EventArgs) _
            Handles ButtonClearLog.Click

        lstLog.Items.Clear()
        ButtonClearLog.Enabled = False
        ButtonSaveLogToFile.Enabled = False

    End Sub

    Private Sub lstLog_KeyDown(sender As Object, e As KeyEventArgs) Handles lstLog.KeyDown
        ' Ctrl+C copies the selected lines, one a line.
        If e.Control AndAlso e.KeyCode = Keys.C AndAlso lstLog.SelectedItems.Count > 0 Then
            ' Cast(Of String) works because AddToLog adds only strings to this list.
            Clipboard.SetText(String.Join(vbCrLf, lstLog.SelectedItems.Cast(Of String)))
        End If
    End Sub

    ''' <summary>
    ''' The value must lie within the progress bar's Minimum and Maximum, or WinForms throws.
    ''' Refresh repaints the strip at once, without waiting for the message loop. FormClosing also
    ''' reads this value.
    ''' </summary>
    Public Sub UpdateProgressBar(iPercent As Integer)
        StatusBarProgressBar.Value = iPercent
        MyStatusStrip.Refresh()

    End Sub

#End Region

#Region "Tabpage more fields"


    ''' <summary>
    ''' Loads the two more-fields controls from registry options; btnSaveMoreFieldsInRegistry_Click
    ''' writes them back.
    ''' </summary>
    Private Sub UpdateControlsOnTabMoreFields()

        txtShvaTime.Text = Classes.Globals.RegistryManager.GeneralOptions.ShvaTime
        chkIdleSwipe.Checked = Classes.Globals.RegistryManager.GeneralOptions.BlockIdleSwipe

    End Sub
    Private Sub btnSaveMoreFieldsInRegistry_Click(sender As Object, e As EventArgs) _
            Handles btnSaveMoreFieldsInRegistry.Click
        Classes.Globals.RegistryManager.GeneralOptions.ShvaTime = txtShvaTime.Text
        Classes.Globals.RegistryManager.GeneralOptions.BlockIdleSwipe = chkIdleSwipe.Checked
        ' This saves every general option, not just the two fields set above.
        Classes.Globals.RegistryManager.GeneralOptions.SaveAllOptionsInRegistry()
    End Sub

#End Region

    ''' <summary>
    ''' Disposes the designer components, then the base form. The End statement in Finally then
    ''' terminates the application, so no code after a call to this method runs.
    ''' </summary>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
            GC.SuppressFinalize(Me)
            End
        End Try
    End Sub

    Private Sub frmMain_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' While the bar reads 44 or 45 the close is cancelled and the value rises by one. From 44,
        ' the first close gives 45, the second gives 46, and the third is let through.
        If (StatusBarProgressBar.Value = 44 Or StatusBarProgressBar.Value = 45) Then
            StatusBarProgressBar.Value += 1
            e.Cancel = True
        Else
            ' Otherwise the payment layer is told the ECR is closing and the transactions are
            ' saved before the form is disposed, and disposing it ends the process.
            Dim requestTreatment As New CaspitPayment.RequestTreatment()
            requestTreatment.OnEcrClosing()
            Classes.Globals.SaveTransactions()
            MyBase.Dispose(True)
        End If
    End Sub
    Private Sub DisableTabPages()

        ' Only tab pages whose Tag is the text "Enable" stay; a Nothing, empty or other Tag
        ' removes the page.
        For Each oTabPage In MyTabControl.TabPages
            Dim bRemove As Boolean = (oTabPage.Tag = String.Empty OrElse oTabPage.Tag = Nothing)
            If oTabPage.Tag <> "Enable" Then bRemove = True
            If bRemove Then MyTabControl.TabPages.Remove(oTabPage)
        Next
    End Sub


#Region "Getting Struct"

#End Region


End Class
End Namespace
