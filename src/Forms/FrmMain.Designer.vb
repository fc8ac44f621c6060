Namespace Forms
Partial Class FrmMain
    Inherits System.Windows.Forms.Form

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        _mColKnownDevices = New Collection
        _mDictSerialPorts = New Dictionary(Of Integer, cSerialPort)
        _strBuilder = New Text.StringBuilder
        _functionInput = New Classes.CFunctionInput
        ApiFunctions = New Classes.APIFunctions.CApiFunction
        _onLoad = True
        _testerPath = UtilsLib.UtilsL.ConfigIniValue(UtilsLib.UtilsL.ConfigIniType.TesterData, "")
        _lastSignFile = UtilsLib.UtilsL.ConfigIniValue(UtilsLib.UtilsL.ConfigIniType.CaspitSignatureOutputFolder, "Signature.Sig")
        _pathQaXml = UtilsLib.UtilsL.ConfigIniValue(UtilsLib.UtilsL.ConfigIniType.QaPath, "Qa.XML")
        _pQaFile = New cQaFile(_pathQaXml)
        _filenameRequestXml = IO.Path.Combine(_testerPath, "Request.xml")
        _filenameResponseXml = IO.Path.Combine(_testerPath, "Response.xml")
        _filenameRequestQaXml = IO.Path.Combine(_testerPath, "RequestQa.xml")
        _filenameResponseQaXml = IO.Path.Combine(_testerPath, "ResponseQa.xml")
        _filenameRequestSimpleXml = IO.Path.Combine(_testerPath, "RequestSimple.xml")
        _filenameResponseSimpleXml = IO.Path.Combine(_testerPath, "ResponseSimple.xml")
        _pinpadConfiguration = IO.Path.Combine(_testerPath, "PinpadConfiguration.xml")

    End Sub

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.MyMenuStrip = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OptionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SwipeListenerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LastTransactionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.StartToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StopToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MyContextMenuStrip = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.RestoreToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.Run = New System.Windows.Forms.ToolStripMenuItem()
        Me.Rename = New System.Windows.Forms.ToolStripMenuItem()
        Me.Delete = New System.Windows.Forms.ToolStripMenuItem()
        Me.NotifyIcon = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.MyToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.MyOpenFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.MyStatusStrip = New System.Windows.Forms.StatusStrip()
        Me.StatusBarTerminalId = New System.Windows.Forms.ToolStripStatusLabel()
        Me.StatusBarInterface = New System.Windows.Forms.ToolStripStatusLabel()
        Me.StatusBarDevice = New System.Windows.Forms.ToolStripStatusLabel()
        Me.StatusBarLog = New System.Windows.Forms.ToolStripStatusLabel()
        Me.StatusBarWithMonitor = New System.Windows.Forms.ToolStripStatusLabel()
        Me.StatusBarProgressBar = New System.Windows.Forms.ToolStripProgressBar()
        Me.MyTabControl = New System.Windows.Forms.TabControl()
        Me.TabTester = New System.Windows.Forms.TabPage()
        Me.TabSimple = New System.Windows.Forms.TabPage()
        Me.TabCommunication = New System.Windows.Forms.TabPage()
        Me.TabMoreFields = New System.Windows.Forms.TabPage()
        Me.TabLog = New System.Windows.Forms.TabPage()
        Me.TabSignature = New System.Windows.Forms.TabPage()
        Me.TabReceipt = New System.Windows.Forms.TabPage()
        Me.TabDepositReport = New System.Windows.Forms.TabPage()
        Me.TabTRANParser = New System.Windows.Forms.TabPage()
        Me.TabQa = New System.Windows.Forms.TabPage()
        Me.grpRequestBuilder = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cboFunctions = New System.Windows.Forms.ComboBox()
        Me.LabelAmount = New System.Windows.Forms.Label()
        Me.txtAmount = New System.Windows.Forms.TextBox()
        Me.LabelTerminalNumber = New System.Windows.Forms.Label()
        Me.txtTermNo = New System.Windows.Forms.TextBox()
        Me.labelCurrency = New System.Windows.Forms.Label()
        Me.lstCurrencyCodes = New System.Windows.Forms.ListBox()
        Me.LabelContinueJ2 = New System.Windows.Forms.Label()
        Me.ComboBoxContinueJ2 = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtCardNumber = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtTransactionId = New System.Windows.Forms.TextBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.txtTrack2 = New System.Windows.Forms.TextBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.txtID = New System.Windows.Forms.TextBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.cmbIndexPayment = New System.Windows.Forms.ComboBox()
        Me.LabelFileNo = New System.Windows.Forms.Label()
        Me.txtFileNumber = New System.Windows.Forms.TextBox()
        Me.LabelCurrentRecord = New System.Windows.Forms.Label()
        Me.txtCurrentRecord = New System.Windows.Forms.TextBox()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.txtRecordsPerRequest = New System.Windows.Forms.TextBox()
        Me.CheckBoxGetToken = New System.Windows.Forms.CheckBox()
        Me.CheckBoxSwitchSend = New System.Windows.Forms.CheckBox()
        Me.CheckBoxMonitor = New System.Windows.Forms.CheckBox()
        Me.chkAllowCardInsideBefore = New System.Windows.Forms.CheckBox()
        Me.chkAllowCardInsideAfter = New System.Windows.Forms.CheckBox()
        Me.grpInstallments = New System.Windows.Forms.GroupBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtNoPayments = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtFirstPayment = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtNotFirstPayment = New System.Windows.Forms.TextBox()
        Me.PanelTester1 = New System.Windows.Forms.Panel()
        Me.labelCreditTerms = New System.Windows.Forms.Label()
        Me.lstCreditTerms = New System.Windows.Forms.ListBox()
        Me.LabelJCodes = New System.Windows.Forms.Label()
        Me.lstJCodes = New System.Windows.Forms.ListBox()
        Me.label_TransactionType_Action = New System.Windows.Forms.Label()
        Me.listBox_TransactionType_Action = New System.Windows.Forms.ListBox()
        Me.label_Mti_Language = New System.Windows.Forms.Label()
        Me.comboBox_Mti_Language = New System.Windows.Forms.ComboBox()
        Me.label_PanEntryMode_EntryMode = New System.Windows.Forms.Label()
        Me.comboBox_PanEntryMode_EntryMode = New System.Windows.Forms.ComboBox()
        Me.label_RetrieveFileName_ServiceId = New System.Windows.Forms.Label()
        Me.comboBox_RetrieveFileName_ServiceId = New System.Windows.Forms.ComboBox()
        Me.label_Cashback_Surcharge = New System.Windows.Forms.Label()
        Me.textBox_CashbackAmount_Surcharge = New System.Windows.Forms.TextBox()
        Me.labelStarsAmount = New System.Windows.Forms.Label()
        Me.txtStarsAmount = New System.Windows.Forms.TextBox()
        Me.labelAuthorizationNumber = New System.Windows.Forms.Label()
        Me.txtAuthorizationNumber = New System.Windows.Forms.TextBox()
        Me.labelComboBoxAuthCodeManpik = New System.Windows.Forms.Label()
        Me.comboBoxAuthCodeManpik = New System.Windows.Forms.ComboBox()
        Me.labelXField = New System.Windows.Forms.Label()
        Me.txtXField = New System.Windows.Forms.TextBox()
        Me.labelBoxOrdinalRecord = New System.Windows.Forms.Label()
        Me.textBoxOrdinalRecord = New System.Windows.Forms.TextBox()
        Me.labelPanCardNumber = New System.Windows.Forms.Label()
        Me.textBoxPanCardNumber = New System.Windows.Forms.TextBox()
        Me.PanelTester2 = New System.Windows.Forms.Panel()
        Me.grpExtraData = New System.Windows.Forms.GroupBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtAddOnData = New System.Windows.Forms.TextBox()
        Me.grpFetchTranData = New System.Windows.Forms.GroupBox()
        Me.lblAsmachta = New System.Windows.Forms.Label()
        Me.txtAsmachta = New System.Windows.Forms.TextBox()
        Me.lblBatchNumber = New System.Windows.Forms.Label()
        Me.txtBatchNumber = New System.Windows.Forms.TextBox()
        Me.grpFile = New System.Windows.Forms.GroupBox()
        Me.lblFileType = New System.Windows.Forms.Label()
        Me.txtFetchFileFullPath = New System.Windows.Forms.TextBox()
        Me.btnDeleteFetchedFile = New System.Windows.Forms.Button()
        Me.chkDeleteFetchedFileAutomatically = New System.Windows.Forms.CheckBox()
        Me.lblImageFile = New System.Windows.Forms.Label()
        Me.txtFullFilePath = New System.Windows.Forms.TextBox()
        Me.btnSelectFileImage = New System.Windows.Forms.Button()
        Me.panelSignatureCapture = New System.Windows.Forms.Panel()
        Me.LabelRequestId = New System.Windows.Forms.Label()
        Me.TextBoxRequestId = New System.Windows.Forms.TextBox()
        Me.LabelBlockNumber = New System.Windows.Forms.Label()
        Me.TextBoxBlockNumber = New System.Windows.Forms.TextBox()
        Me.LabelBlockSize = New System.Windows.Forms.Label()
        Me.TextBoxBlockSize = New System.Windows.Forms.TextBox()
        Me.GroupBoxSignatureTimeout = New System.Windows.Forms.GroupBox()
        Me.LabelFirstTouchTimeout = New System.Windows.Forms.Label()
        Me.txtFirstTouchTimeout = New System.Windows.Forms.TextBox()
        Me.LabelFirstTouchTimeoutSec = New System.Windows.Forms.Label()
        Me.LabelTotalTimeout = New System.Windows.Forms.Label()
        Me.TextBoxTotalTimeout = New System.Windows.Forms.TextBox()
        Me.LabelTotalTimeoutSec = New System.Windows.Forms.Label()
        Me.LabelRaiseTimeout = New System.Windows.Forms.Label()
        Me.TextBoxRaiseTimeout = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.GroupBoxSignatureDisplayLines = New System.Windows.Forms.GroupBox()
        Me.LabelDisplayLine01 = New System.Windows.Forms.Label()
        Me.TextBoxDisplayLine01 = New System.Windows.Forms.TextBox()
        Me.LabelDisplayLine02 = New System.Windows.Forms.Label()
        Me.TextBoxDisplayLine02 = New System.Windows.Forms.TextBox()
        Me.GroupBoxSignatureButtons = New System.Windows.Forms.GroupBox()
        Me.CheckBoxSignatureButtonClear = New System.Windows.Forms.CheckBox()
        Me.CheckBoxSignatureButtonCancel = New System.Windows.Forms.CheckBox()
        Me.CheckBoxSignatureButtonApprove = New System.Windows.Forms.CheckBox()
        Me.GroupBoxFiles = New System.Windows.Forms.GroupBox()
        Me.LabelJpeg = New System.Windows.Forms.Label()
        Me.TextBoxJpeg = New System.Windows.Forms.TextBox()
        Me.LabelSig = New System.Windows.Forms.Label()
        Me.TextBoxSig = New System.Windows.Forms.TextBox()
        Me.GroupBox4Lines = New System.Windows.Forms.GroupBox()
        Me.LabelLine1 = New System.Windows.Forms.Label()
        Me.TextBoxLine1 = New System.Windows.Forms.TextBox()
        Me.ComboBoxAlign1 = New System.Windows.Forms.ComboBox()
        Me.LabelLine2 = New System.Windows.Forms.Label()
        Me.TextBoxLine2 = New System.Windows.Forms.TextBox()
        Me.ComboBoxAlign2 = New System.Windows.Forms.ComboBox()
        Me.LabelLine3 = New System.Windows.Forms.Label()
        Me.TextBoxLine3 = New System.Windows.Forms.TextBox()
        Me.ComboBoxAlign3 = New System.Windows.Forms.ComboBox()
        Me.LabelLine4 = New System.Windows.Forms.Label()
        Me.TextBoxLine4 = New System.Windows.Forms.TextBox()
        Me.ComboBoxAlign4 = New System.Windows.Forms.ComboBox()
        Me.ButtonGo1 = New System.Windows.Forms.Button()
        Me.btnAbort = New System.Windows.Forms.Button()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.btnBuildXmlOnly = New System.Windows.Forms.Button()
        Me.ButtonCardo = New System.Windows.Forms.Button()
        Me.CheckBoxEndlessCycle = New System.Windows.Forms.CheckBox()
        Me.TextBoxMaximumLoopCounter = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.CheckBoxRequestAsciiMode = New System.Windows.Forms.CheckBox()
        Me.ButtonRunXml = New System.Windows.Forms.Button()
        Me.PaneltWebBrowser1 = New System.Windows.Forms.Panel()
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser()
        Me.txtRequestXML = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.buttonClearResponseXml = New System.Windows.Forms.Button()
        Me.PaneltWebBrowser2 = New System.Windows.Forms.Panel()
        Me.WebBrowser2 = New System.Windows.Forms.WebBrowser()
        Me.txtResponse = New System.Windows.Forms.TextBox()
        Me.lblErrorHandler = New System.Windows.Forms.Label()
        Me.labelSaveRequestToTests = New System.Windows.Forms.Label()
        Me.textBoxSaveRequestToTests = New System.Windows.Forms.TextBox()
        Me.buttonSaveRequestToTests = New System.Windows.Forms.Button()
        Me.panelConnectedError = New System.Windows.Forms.Panel()
        Me.labelConnectedError = New System.Windows.Forms.Label()
        Me.panelCheckPinpadConnectionOnStarting = New System.Windows.Forms.Panel()
        Me.labelCheckPinpadConnectionOnStarting = New System.Windows.Forms.Label()
        Me.lblSimpleTranType = New System.Windows.Forms.Label()
        Me.lstSimpleTranType = New System.Windows.Forms.ListBox()
        Me.lblSimpleAmount = New System.Windows.Forms.Label()
        Me.txtSimpleAmount = New System.Windows.Forms.TextBox()
        Me.ButtonGo8 = New System.Windows.Forms.Button()
        Me.txtSimpleRequest = New System.Windows.Forms.TextBox()
        Me.PanelWebBrowserRequestSimple = New System.Windows.Forms.Panel()
        Me.WebBrowser5 = New System.Windows.Forms.WebBrowser()
        Me.txtSimpleResponse = New System.Windows.Forms.TextBox()
        Me.PanelWebBrowserResponseSimple = New System.Windows.Forms.Panel()
        Me.WebBrowser6 = New System.Windows.Forms.WebBrowser()
        Me.grpConnection = New System.Windows.Forms.GroupBox()
        Me.lblSerialPort = New System.Windows.Forms.Label()
        Me.cboPorts = New System.Windows.Forms.ComboBox()
        Me.btnRefreshSerialPorts = New System.Windows.Forms.Button()
        Me.lblSerialPortComment = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.cboSerialPortSpeed = New System.Windows.Forms.ComboBox()
        Me.lblIPAddress = New System.Windows.Forms.Label()
        Me.txtIPAddress = New System.Windows.Forms.TextBox()
        Me.lblTCPPortNumber = New System.Windows.Forms.Label()
        Me.txtTCPPortNumber = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cboDeviceType = New System.Windows.Forms.ComboBox()
        Me.btnXmlViewer = New System.Windows.Forms.Button()
        Me.gprMoreFields = New System.Windows.Forms.GroupBox()
        Me.labelAddendumSettlRequest = New System.Windows.Forms.Label()
        Me.textBoxAddendumSettlRequest = New System.Windows.Forms.TextBox()
        Me.labelAddendumSettlResponse = New System.Windows.Forms.Label()
        Me.textBoxAddendumSettlResponse = New System.Windows.Forms.TextBox()
        Me.chkSkipDoubleTranCheck = New System.Windows.Forms.CheckBox()
        Me.btnSaveMoreFieldsInRegistry = New System.Windows.Forms.Button()
        Me.ButtonGo2 = New System.Windows.Forms.Button()
        Me.IpayParamslbl = New System.Windows.Forms.GroupBox()
        Me.IpayCodelbl = New System.Windows.Forms.Label()
        Me.TextBoxIpayCode = New System.Windows.Forms.TextBox()
        Me.IpayAmountlbl = New System.Windows.Forms.Label()
        Me.TextBoxIpayAmount = New System.Windows.Forms.TextBox()
        Me.IpayNumberlbl = New System.Windows.Forms.Label()
        Me.TextBoxIpayNumber = New System.Windows.Forms.TextBox()
        Me.IpayPercentlbl = New System.Windows.Forms.Label()
        Me.TextBoxIpayPercent = New System.Windows.Forms.TextBox()
        Me.gpbPPConfiguration = New System.Windows.Forms.GroupBox()
        Me.CheckBoxSetPinPadConfiguration1 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxGetPinPadConfigurationWithoutTerminalId1 = New System.Windows.Forms.CheckBox()
        Me.chkIdleSwipe = New System.Windows.Forms.CheckBox()
        Me.txtIdleSwipeAddress = New System.Windows.Forms.TextBox()
        Me.chkSmartSwipe = New System.Windows.Forms.CheckBox()
        Me.chkBlockDoubleTrans = New System.Windows.Forms.CheckBox()
        Me.chkAccessControl = New System.Windows.Forms.CheckBox()
        Me.CheckBoxPinpadLock = New System.Windows.Forms.CheckBox()
        Me.chkCardInside = New System.Windows.Forms.CheckBox()
        Me.CheckBoxBlockAutoSwitchBatchDelete = New System.Windows.Forms.CheckBox()
        Me.chkUseFullPAN = New System.Windows.Forms.CheckBox()
        Me.chkEnableTranSteps = New System.Windows.Forms.CheckBox()
        Me.txtTranStepsAddress = New System.Windows.Forms.TextBox()
        Me.chkMustTranSteps = New System.Windows.Forms.CheckBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtShvaTime = New System.Windows.Forms.TextBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.cboShvaTimerType = New System.Windows.Forms.ComboBox()
        Me.GroupBoxPinPadConfiguration = New System.Windows.Forms.GroupBox()
        Me.CheckBoxSetPinPadConfiguration2 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxGetPinPadConfigurationWithoutTerminalId2 = New System.Windows.Forms.CheckBox()
        Me.chkEnableTranSteps_2 = New System.Windows.Forms.CheckBox()
        Me.chkMustTranSteps_2 = New System.Windows.Forms.CheckBox()
        Me.txtTranStepsAddress_2 = New System.Windows.Forms.TextBox()
        Me.gpbGenericCommand = New System.Windows.Forms.GroupBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.cboSubCommand = New System.Windows.Forms.ComboBox()
        Me.labelAddressForPing = New System.Windows.Forms.Label()
        Me.txtAddressForPing = New System.Windows.Forms.TextBox()
        Me.gpbGenericCommand_2 = New System.Windows.Forms.GroupBox()
        Me.labelSubCommand_2 = New System.Windows.Forms.Label()
        Me.cboSubCommand_2 = New System.Windows.Forms.ComboBox()
        Me.labelAddressForPing_2 = New System.Windows.Forms.Label()
        Me.txtAddressForPing_2 = New System.Windows.Forms.TextBox()
        Me.ButtonClearLog = New System.Windows.Forms.Button()
        Me.ButtonSaveLogToFile = New System.Windows.Forms.Button()
        Me.lstLog = New System.Windows.Forms.ListBox()
        Me.PanelSignaturePicture1 = New System.Windows.Forms.Panel()
        Me.btnBrowseSignatureFile = New System.Windows.Forms.Button()
        Me.btnDisplaySignatureFile1 = New System.Windows.Forms.Button()
        Me.btnClearSignatureDisplay1 = New System.Windows.Forms.Button()
        Me.PanelSignaturePicture2 = New System.Windows.Forms.Panel()
        Me.LabelSignatureFilename2 = New System.Windows.Forms.Label()
        Me.txtSignatureFilename2 = New System.Windows.Forms.TextBox()
        Me.btnBrowseSignatureFile2 = New System.Windows.Forms.Button()
        Me.btnDisplaySignatureFile2 = New System.Windows.Forms.Button()
        Me.btnClearSignatureDisplay2 = New System.Windows.Forms.Button()
        Me.picSignature2 = New System.Windows.Forms.PictureBox()
        Me.LabelFinalNumberOfPoints = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.txtMerchantReceipt = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtCustomerReceipt = New System.Windows.Forms.TextBox()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.txtdepositReport = New System.Windows.Forms.TextBox()
        Me.ButtonAddTranFromClipboard = New System.Windows.Forms.Button()
        Me.listBoxBase64 = New System.Windows.Forms.ListBox()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.labelInterpretation = New System.Windows.Forms.Label()
        Me.listBoxInterpretation = New System.Windows.Forms.ListBox()
        Me.panelAdditionalInformationBottom = New System.Windows.Forms.Panel()
        Me.buttonCopyToClipboard = New System.Windows.Forms.Button()
        Me.ButtonGo9 = New System.Windows.Forms.Button()
        Me.btbDelete = New System.Windows.Forms.Button()
        Me.btnQaEdit = New System.Windows.Forms.Button()
        Me.ButtonEditRequest = New System.Windows.Forms.Button()
        Me.lblQaError = New System.Windows.Forms.Label()
        Me.lsvTest = New System.Windows.Forms.DataGridView()
        Me.txtQARequest = New System.Windows.Forms.TextBox()
        Me.PanelWebBrowserRequestTests = New System.Windows.Forms.Panel()
        Me.WebBrowser3 = New System.Windows.Forms.WebBrowser()
        Me.txtQAResponse = New System.Windows.Forms.TextBox()
        Me.PanelWebBrowserResponseTests = New System.Windows.Forms.Panel()
        Me.WebBrowser4 = New System.Windows.Forms.WebBrowser()
        Me.MyMenuStrip.SuspendLayout()
        Me.MyContextMenuStrip.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.MyStatusStrip.SuspendLayout()
        Me.MyTabControl.SuspendLayout()
        Me.TabTester.SuspendLayout()
        Me.TabSimple.SuspendLayout()
        Me.TabCommunication.SuspendLayout()
        Me.TabMoreFields.SuspendLayout()
        Me.TabLog.SuspendLayout()
        Me.TabSignature.SuspendLayout()
        Me.TabReceipt.SuspendLayout()
        Me.TabDepositReport.SuspendLayout()
        Me.TabTRANParser.SuspendLayout()
        Me.TabQa.SuspendLayout()
        Me.grpRequestBuilder.SuspendLayout()
        Me.grpInstallments.SuspendLayout()
        Me.PanelTester1.SuspendLayout()
        Me.PanelTester2.SuspendLayout()
        Me.grpExtraData.SuspendLayout()
        Me.grpFetchTranData.SuspendLayout()
        Me.grpFile.SuspendLayout()
        Me.panelSignatureCapture.SuspendLayout()
        Me.GroupBoxSignatureTimeout.SuspendLayout()
        Me.GroupBoxSignatureDisplayLines.SuspendLayout()
        Me.GroupBoxSignatureButtons.SuspendLayout()
        Me.GroupBoxFiles.SuspendLayout()
        Me.GroupBox4Lines.SuspendLayout()
        Me.PaneltWebBrowser1.SuspendLayout()
        Me.PaneltWebBrowser2.SuspendLayout()
        Me.panelConnectedError.SuspendLayout()
        Me.panelCheckPinpadConnectionOnStarting.SuspendLayout()
        Me.PanelWebBrowserRequestSimple.SuspendLayout()
        Me.PanelWebBrowserResponseSimple.SuspendLayout()
        Me.grpConnection.SuspendLayout()
        Me.gprMoreFields.SuspendLayout()
        Me.IpayParamslbl.SuspendLayout()
        Me.gpbPPConfiguration.SuspendLayout()
        Me.GroupBoxPinPadConfiguration.SuspendLayout()
        Me.gpbGenericCommand.SuspendLayout()
        Me.PanelSignaturePicture1.SuspendLayout()
        Me.PanelSignaturePicture2.SuspendLayout()
        CType(Me.picSignature2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelAdditionalInformationBottom.SuspendLayout()
        CType(Me.lsvTest, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelWebBrowserRequestTests.SuspendLayout()
        Me.PanelWebBrowserResponseTests.SuspendLayout()
        Me.SuspendLayout()
        '
        'MyMenuStrip
        '
        Me.MyMenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.ToolsToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.MyMenuStrip.Location = New System.Drawing.Point(0, 0)
        Me.MyMenuStrip.Name = "MyMenuStrip"
        Me.MyMenuStrip.Size = New System.Drawing.Size(1284, 24)
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExitToolStripMenuItem1})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem.Text = "&File"
        '
        'ExitToolStripMenuItem1
        '
        Me.ExitToolStripMenuItem1.Name = "ExitToolStripMenuItem1"
        Me.ExitToolStripMenuItem1.Size = New System.Drawing.Size(180, 22)
        Me.ExitToolStripMenuItem1.Text = "E&xit"
        '
        'ToolsToolStripMenuItem
        '
        Me.ToolsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OptionsToolStripMenuItem, Me.SwipeListenerToolStripMenuItem, Me.LastTransactionToolStripMenuItem, Me.ToolStripMenuItem1, Me.StartToolStripMenuItem, Me.StopToolStripMenuItem})
        Me.ToolsToolStripMenuItem.Name = "ToolsToolStripMenuItem"
        Me.ToolsToolStripMenuItem.Size = New System.Drawing.Size(46, 20)
        Me.ToolsToolStripMenuItem.Text = "&Tools"
        '
        'OptionsToolStripMenuItem
        '
        Me.OptionsToolStripMenuItem.Name = "OptionsToolStripMenuItem"
        Me.OptionsToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.OptionsToolStripMenuItem.Text = "&Options..."
        '
        'SwipeListenerToolStripMenuItem
        '
        Me.SwipeListenerToolStripMenuItem.Name = "SwipeListenerToolStripMenuItem"
        Me.SwipeListenerToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.SwipeListenerToolStripMenuItem.Text = "&Swipe Listener"
        '
        'LastTransactionToolStripMenuItem
        '
        Me.LastTransactionToolStripMenuItem.Name = "LastTransactionToolStripMenuItem"
        Me.LastTransactionToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.LastTransactionToolStripMenuItem.Text = "&Last Transaction"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(177, 6)
        '
        'StartToolStripMenuItem
        '
        Me.StartToolStripMenuItem.Name = "StartToolStripMenuItem"
        Me.StartToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.StartToolStripMenuItem.Text = "St&art"
        '
        'StopToolStripMenuItem
        '
        Me.StopToolStripMenuItem.Name = "StopToolStripMenuItem"
        Me.StopToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.StopToolStripMenuItem.Text = "Sto&p"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AboutToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.HelpToolStripMenuItem.Text = "&Help"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.AboutToolStripMenuItem.Text = "&About..."
        '
        'MyContextMenuStrip
        '
        Me.MyContextMenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RestoreToolStripMenuItem, Me.ExitToolStripMenuItem})
        Me.MyContextMenuStrip.Name = "MyContextMenuStrip"
        Me.MyContextMenuStrip.Size = New System.Drawing.Size(114, 48)
        '
        'RestoreToolStripMenuItem
        '
        Me.RestoreToolStripMenuItem.Name = "RestoreToolStripMenuItem"
        Me.RestoreToolStripMenuItem.Size = New System.Drawing.Size(113, 22)
        Me.RestoreToolStripMenuItem.Text = "Restore"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(113, 22)
        Me.ExitToolStripMenuItem.Text = "Exit"
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Run, Me.Rename, Me.Delete})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(118, 70)
        '
        'Run
        '
        Me.Run.Name = "Run"
        Me.Run.Size = New System.Drawing.Size(117, 22)
        Me.Run.Text = "Run"
        '
        'Rename
        '
        Me.Rename.Name = "Rename"
        Me.Rename.Size = New System.Drawing.Size(117, 22)
        Me.Rename.Text = "Rename"
        '
        'Delete
        '
        Me.Delete.Name = "Delete"
        Me.Delete.Size = New System.Drawing.Size(117, 22)
        Me.Delete.Text = "Delete"
        '
        'NotifyIcon
        '
        Me.NotifyIcon.ContextMenuStrip = Me.MyContextMenuStrip
        Me.NotifyIcon.Icon = System.Drawing.SystemIcons.Application
        Me.NotifyIcon.Text = "SmartRetailTester"
        '
        'MyStatusStrip
        '
        Me.MyStatusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StatusBarTerminalId, Me.StatusBarInterface, Me.StatusBarDevice, Me.StatusBarLog, Me.StatusBarWithMonitor, Me.StatusBarProgressBar})
        Me.MyStatusStrip.Location = New System.Drawing.Point(0, 789)
        Me.MyStatusStrip.Name = "MyStatusStrip"
        Me.MyStatusStrip.Size = New System.Drawing.Size(1284, 22)
        '
        'StatusBarTerminalId
        '
        Me.StatusBarTerminalId.Name = "StatusBarTerminalId"
        Me.StatusBarTerminalId.Size = New System.Drawing.Size(0, 17)
        '
        'StatusBarInterface
        '
        Me.StatusBarInterface.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.StatusBarInterface.Name = "StatusBarInterface"
        Me.StatusBarInterface.Size = New System.Drawing.Size(120, 17)
        Me.StatusBarInterface.Text = "Interface:"
        '
        'StatusBarDevice
        '
        Me.StatusBarDevice.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.StatusBarDevice.Name = "StatusBarDevice"
        Me.StatusBarDevice.Size = New System.Drawing.Size(100, 17)
        Me.StatusBarDevice.Text = "Device:"
        '
        'StatusBarLog
        '
        Me.StatusBarLog.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.StatusBarLog.Name = "StatusBarLog"
        Me.StatusBarLog.Size = New System.Drawing.Size(100, 17)
        Me.StatusBarLog.Text = "Log"
        '
        'StatusBarWithMonitor
        '
        Me.StatusBarWithMonitor.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.StatusBarWithMonitor.Name = "StatusBarWithMonitor"
        Me.StatusBarWithMonitor.Size = New System.Drawing.Size(120, 17)
        Me.StatusBarWithMonitor.Text = "Monitor"
        '
        'StatusBarProgressBar
        '
        Me.StatusBarProgressBar.Name = "StatusBarProgressBar"
        Me.StatusBarProgressBar.Size = New System.Drawing.Size(200, 16)
        '
        'MyTabControl
        '
        Me.MyTabControl.Controls.Add(Me.TabTester)
        Me.MyTabControl.Controls.Add(Me.TabSimple)
        Me.MyTabControl.Controls.Add(Me.TabCommunication)
        Me.MyTabControl.Controls.Add(Me.TabMoreFields)
        Me.MyTabControl.Controls.Add(Me.TabLog)
        Me.MyTabControl.Controls.Add(Me.TabSignature)
        Me.MyTabControl.Controls.Add(Me.TabReceipt)
        Me.MyTabControl.Controls.Add(Me.TabDepositReport)
        Me.MyTabControl.Controls.Add(Me.TabTRANParser)
        Me.MyTabControl.Controls.Add(Me.TabQa)
        Me.MyTabControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MyTabControl.Location = New System.Drawing.Point(0, 24)
        Me.MyTabControl.Name = "MyTabControl"
        Me.MyTabControl.Size = New System.Drawing.Size(1284, 765)
        Me.MyTabControl.TabIndex = 0
        '
        'TabTester
        '
        Me.TabTester.Controls.Add(Me.PaneltWebBrowser1)
        Me.TabTester.Controls.Add(Me.PaneltWebBrowser2)
        Me.TabTester.Controls.Add(Me.grpRequestBuilder)
        Me.TabTester.Controls.Add(Me.panelSignatureCapture)
        Me.TabTester.Controls.Add(Me.ButtonGo1)
        Me.TabTester.Controls.Add(Me.btnAbort)
        Me.TabTester.Controls.Add(Me.btnPrint)
        Me.TabTester.Controls.Add(Me.btnBuildXmlOnly)
        Me.TabTester.Controls.Add(Me.ButtonCardo)
        Me.TabTester.Controls.Add(Me.CheckBoxEndlessCycle)
        Me.TabTester.Controls.Add(Me.TextBoxMaximumLoopCounter)
        Me.TabTester.Controls.Add(Me.Label18)
        Me.TabTester.Controls.Add(Me.CheckBoxRequestAsciiMode)
        Me.TabTester.Controls.Add(Me.ButtonRunXml)
        Me.TabTester.Controls.Add(Me.txtRequestXML)
        Me.TabTester.Controls.Add(Me.Label28)
        Me.TabTester.Controls.Add(Me.buttonClearResponseXml)
        Me.TabTester.Controls.Add(Me.txtResponse)
        Me.TabTester.Controls.Add(Me.lblErrorHandler)
        Me.TabTester.Controls.Add(Me.labelSaveRequestToTests)
        Me.TabTester.Controls.Add(Me.textBoxSaveRequestToTests)
        Me.TabTester.Controls.Add(Me.buttonSaveRequestToTests)
        Me.TabTester.Controls.Add(Me.panelConnectedError)
        Me.TabTester.Controls.Add(Me.panelCheckPinpadConnectionOnStarting)
        Me.TabTester.Location = New System.Drawing.Point(4, 22)
        Me.TabTester.Name = "TabTester"
        Me.TabTester.Padding = New System.Windows.Forms.Padding(3)
        Me.TabTester.Size = New System.Drawing.Size(1276, 739)
        Me.TabTester.TabIndex = 0
        Me.TabTester.Tag = "Enable"
        Me.TabTester.Text = "Tester"
        Me.TabTester.UseVisualStyleBackColor = True
        '
        'TabSimple
        '
        Me.TabSimple.AllowDrop = True
        Me.TabSimple.Controls.Add(Me.lblSimpleTranType)
        Me.TabSimple.Controls.Add(Me.lstSimpleTranType)
        Me.TabSimple.Controls.Add(Me.lblSimpleAmount)
        Me.TabSimple.Controls.Add(Me.txtSimpleAmount)
        Me.TabSimple.Controls.Add(Me.ButtonGo8)
        Me.TabSimple.Controls.Add(Me.txtSimpleRequest)
        Me.TabSimple.Controls.Add(Me.PanelWebBrowserRequestSimple)
        Me.TabSimple.Controls.Add(Me.txtSimpleResponse)
        Me.TabSimple.Controls.Add(Me.PanelWebBrowserResponseSimple)
        Me.TabSimple.Location = New System.Drawing.Point(4, 22)
        Me.TabSimple.Name = "TabSimple"
        Me.TabSimple.Padding = New System.Windows.Forms.Padding(3)
        Me.TabSimple.Size = New System.Drawing.Size(1276, 739)
        Me.TabSimple.TabIndex = 1
        Me.TabSimple.Tag = "Enable"
        Me.TabSimple.Text = "Simple"
        Me.TabSimple.UseVisualStyleBackColor = True
        '
        'TabCommunication
        '
        Me.TabCommunication.Controls.Add(Me.grpConnection)
        Me.TabCommunication.Location = New System.Drawing.Point(4, 22)
        Me.TabCommunication.Name = "TabCommunication"
        Me.TabCommunication.Padding = New System.Windows.Forms.Padding(3)
        Me.TabCommunication.Size = New System.Drawing.Size(1276, 739)
        Me.TabCommunication.TabIndex = 2
        Me.TabCommunication.Tag = "Enable"
        Me.TabCommunication.Text = "Communication"
        Me.TabCommunication.UseVisualStyleBackColor = True
        '
        'TabMoreFields
        '
        Me.TabMoreFields.Controls.Add(Me.gprMoreFields)
        Me.TabMoreFields.Controls.Add(Me.IpayParamslbl)
        Me.TabMoreFields.Controls.Add(Me.gpbPPConfiguration)
        Me.TabMoreFields.Controls.Add(Me.GroupBoxPinPadConfiguration)
        Me.TabMoreFields.Controls.Add(Me.gpbGenericCommand)
        Me.TabMoreFields.Controls.Add(Me.gpbGenericCommand_2)
        Me.TabMoreFields.Location = New System.Drawing.Point(4, 22)
        Me.TabMoreFields.Name = "TabMoreFields"
        Me.TabMoreFields.Padding = New System.Windows.Forms.Padding(3)
        Me.TabMoreFields.Size = New System.Drawing.Size(1276, 739)
        Me.TabMoreFields.TabIndex = 3
        Me.TabMoreFields.Tag = "Enable"
        Me.TabMoreFields.Text = "More Fields"
        Me.TabMoreFields.UseVisualStyleBackColor = True
        '
        'TabLog
        '
        Me.TabLog.Controls.Add(Me.ButtonClearLog)
        Me.TabLog.Controls.Add(Me.ButtonSaveLogToFile)
        Me.TabLog.Controls.Add(Me.lstLog)
        Me.TabLog.Location = New System.Drawing.Point(4, 22)
        Me.TabLog.Name = "TabLog"
        Me.TabLog.Padding = New System.Windows.Forms.Padding(3)
        Me.TabLog.Size = New System.Drawing.Size(1276, 739)
        Me.TabLog.TabIndex = 4
        Me.TabLog.Tag = "Enable"
        Me.TabLog.Text = "Log"
        Me.TabLog.UseVisualStyleBackColor = True
        '
        'TabSignature
        '
        Me.TabSignature.Controls.Add(Me.PanelSignaturePicture1)
        Me.TabSignature.Controls.Add(Me.PanelSignaturePicture2)
        Me.TabSignature.Location = New System.Drawing.Point(4, 22)
        Me.TabSignature.Name = "TabSignature"
        Me.TabSignature.Padding = New System.Windows.Forms.Padding(3)
        Me.TabSignature.Size = New System.Drawing.Size(1276, 739)
        Me.TabSignature.TabIndex = 5
        Me.TabSignature.Tag = "Enable"
        Me.TabSignature.Text = "Signature"
        Me.TabSignature.UseVisualStyleBackColor = True
        '
        'TabReceipt
        '
        Me.TabReceipt.Controls.Add(Me.Label48)
        Me.TabReceipt.Controls.Add(Me.txtMerchantReceipt)
        Me.TabReceipt.Controls.Add(Me.Label19)
        Me.TabReceipt.Controls.Add(Me.txtCustomerReceipt)
        Me.TabReceipt.Location = New System.Drawing.Point(4, 22)
        Me.TabReceipt.Name = "TabReceipt"
        Me.TabReceipt.Padding = New System.Windows.Forms.Padding(3)
        Me.TabReceipt.Size = New System.Drawing.Size(1276, 739)
        Me.TabReceipt.TabIndex = 6
        Me.TabReceipt.Tag = "Enable"
        Me.TabReceipt.Text = "Receipt"
        Me.TabReceipt.UseVisualStyleBackColor = True
        '
        'TabDepositReport
        '
        Me.TabDepositReport.Controls.Add(Me.Label50)
        Me.TabDepositReport.Controls.Add(Me.txtdepositReport)
        Me.TabDepositReport.Location = New System.Drawing.Point(4, 22)
        Me.TabDepositReport.Name = "TabDepositReport"
        Me.TabDepositReport.Padding = New System.Windows.Forms.Padding(3)
        Me.TabDepositReport.Size = New System.Drawing.Size(1276, 739)
        Me.TabDepositReport.TabIndex = 7
        Me.TabDepositReport.Tag = "Enable"
        Me.TabDepositReport.Text = "Deposit Report"
        Me.TabDepositReport.UseVisualStyleBackColor = True
        '
        'TabTRANParser
        '
        Me.TabTRANParser.Controls.Add(Me.ButtonAddTranFromClipboard)
        Me.TabTRANParser.Controls.Add(Me.listBoxBase64)
        Me.TabTRANParser.Controls.Add(Me.DataGridView1)
        Me.TabTRANParser.Controls.Add(Me.labelInterpretation)
        Me.TabTRANParser.Controls.Add(Me.listBoxInterpretation)
        Me.TabTRANParser.Controls.Add(Me.panelAdditionalInformationBottom)
        Me.TabTRANParser.Location = New System.Drawing.Point(4, 22)
        Me.TabTRANParser.Name = "TabTRANParser"
        Me.TabTRANParser.Padding = New System.Windows.Forms.Padding(3)
        Me.TabTRANParser.Size = New System.Drawing.Size(1276, 739)
        Me.TabTRANParser.TabIndex = 8
        Me.TabTRANParser.Tag = "Enable"
        Me.TabTRANParser.Text = "TRAN Parser"
        Me.TabTRANParser.UseVisualStyleBackColor = True
        '
        'TabQa
        '
        Me.TabQa.Controls.Add(Me.ButtonGo9)
        Me.TabQa.Controls.Add(Me.btbDelete)
        Me.TabQa.Controls.Add(Me.btnQaEdit)
        Me.TabQa.Controls.Add(Me.ButtonEditRequest)
        Me.TabQa.Controls.Add(Me.lblQaError)
        Me.TabQa.Controls.Add(Me.lsvTest)
        Me.TabQa.Controls.Add(Me.txtQARequest)
        Me.TabQa.Controls.Add(Me.PanelWebBrowserRequestTests)
        Me.TabQa.Controls.Add(Me.txtQAResponse)
        Me.TabQa.Controls.Add(Me.PanelWebBrowserResponseTests)
        Me.TabQa.Location = New System.Drawing.Point(4, 22)
        Me.TabQa.Name = "TabQa"
        Me.TabQa.Padding = New System.Windows.Forms.Padding(3)
        Me.TabQa.Size = New System.Drawing.Size(1276, 739)
        Me.TabQa.TabIndex = 9
        Me.TabQa.Tag = "Enable"
        Me.TabQa.Text = "QA Tests"
        Me.TabQa.UseVisualStyleBackColor = True
        '
        'grpRequestBuilder
        '
        Me.grpRequestBuilder.Controls.Add(Me.Label2)
        Me.grpRequestBuilder.Controls.Add(Me.cboFunctions)
        Me.grpRequestBuilder.Controls.Add(Me.LabelAmount)
        Me.grpRequestBuilder.Controls.Add(Me.txtAmount)
        Me.grpRequestBuilder.Controls.Add(Me.LabelTerminalNumber)
        Me.grpRequestBuilder.Controls.Add(Me.txtTermNo)
        Me.grpRequestBuilder.Controls.Add(Me.labelCurrency)
        Me.grpRequestBuilder.Controls.Add(Me.lstCurrencyCodes)
        Me.grpRequestBuilder.Controls.Add(Me.LabelContinueJ2)
        Me.grpRequestBuilder.Controls.Add(Me.ComboBoxContinueJ2)
        Me.grpRequestBuilder.Controls.Add(Me.Label1)
        Me.grpRequestBuilder.Controls.Add(Me.txtCardNumber)
        Me.grpRequestBuilder.Controls.Add(Me.Label20)
        Me.grpRequestBuilder.Controls.Add(Me.txtTransactionId)
        Me.grpRequestBuilder.Controls.Add(Me.Label40)
        Me.grpRequestBuilder.Controls.Add(Me.txtTrack2)
        Me.grpRequestBuilder.Controls.Add(Me.Label39)
        Me.grpRequestBuilder.Controls.Add(Me.txtID)
        Me.grpRequestBuilder.Controls.Add(Me.Label41)
        Me.grpRequestBuilder.Controls.Add(Me.cmbIndexPayment)
        Me.grpRequestBuilder.Controls.Add(Me.LabelFileNo)
        Me.grpRequestBuilder.Controls.Add(Me.txtFileNumber)
        Me.grpRequestBuilder.Controls.Add(Me.LabelCurrentRecord)
        Me.grpRequestBuilder.Controls.Add(Me.txtCurrentRecord)
        Me.grpRequestBuilder.Controls.Add(Me.Label52)
        Me.grpRequestBuilder.Controls.Add(Me.txtRecordsPerRequest)
        Me.grpRequestBuilder.Controls.Add(Me.CheckBoxGetToken)
        Me.grpRequestBuilder.Controls.Add(Me.CheckBoxSwitchSend)
        Me.grpRequestBuilder.Controls.Add(Me.CheckBoxMonitor)
        Me.grpRequestBuilder.Controls.Add(Me.chkAllowCardInsideBefore)
        Me.grpRequestBuilder.Controls.Add(Me.chkAllowCardInsideAfter)
        Me.grpRequestBuilder.Controls.Add(Me.grpInstallments)
        Me.grpRequestBuilder.Controls.Add(Me.PanelTester1)
        Me.grpRequestBuilder.Controls.Add(Me.PanelTester2)
        Me.grpRequestBuilder.Location = New System.Drawing.Point(6, 6)
        Me.grpRequestBuilder.Name = "grpRequestBuilder"
        Me.grpRequestBuilder.Size = New System.Drawing.Size(400, 727)
        Me.grpRequestBuilder.TabIndex = 0
        Me.grpRequestBuilder.TabStop = False
        Me.grpRequestBuilder.Text = "Request Builder"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(10, 25)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(58, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Function:"
        '
        'cboFunctions
        '
        Me.cboFunctions.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFunctions.FormattingEnabled = True
        Me.cboFunctions.Location = New System.Drawing.Point(115, 22)
        Me.cboFunctions.Name = "cboFunctions"
        Me.cboFunctions.Size = New System.Drawing.Size(275, 21)
        Me.cboFunctions.TabIndex = 1
        '
        'LabelAmount
        '
        Me.LabelAmount.AutoSize = True
        Me.LabelAmount.Location = New System.Drawing.Point(10, 53)
        Me.LabelAmount.Name = "LabelAmount"
        Me.LabelAmount.Size = New System.Drawing.Size(46, 13)
        Me.LabelAmount.TabIndex = 2
        Me.LabelAmount.Text = "Amount:"
        '
        'txtAmount
        '
        Me.txtAmount.Location = New System.Drawing.Point(115, 50)
        Me.txtAmount.Name = "txtAmount"
        Me.txtAmount.Size = New System.Drawing.Size(100, 20)
        Me.txtAmount.TabIndex = 3
        '
        'LabelTerminalNumber
        '
        Me.LabelTerminalNumber.AutoSize = True
        Me.LabelTerminalNumber.Location = New System.Drawing.Point(225, 53)
        Me.LabelTerminalNumber.Name = "LabelTerminalNumber"
        Me.LabelTerminalNumber.Size = New System.Drawing.Size(82, 13)
        Me.LabelTerminalNumber.TabIndex = 4
        Me.LabelTerminalNumber.Text = "Terminal No.:"
        '
        'txtTermNo
        '
        Me.txtTermNo.Location = New System.Drawing.Point(318, 50)
        Me.txtTermNo.Name = "txtTermNo"
        Me.txtTermNo.Size = New System.Drawing.Size(72, 20)
        Me.txtTermNo.TabIndex = 5
        '
        'labelCurrency
        '
        Me.labelCurrency.AutoSize = True
        Me.labelCurrency.Location = New System.Drawing.Point(10, 80)
        Me.labelCurrency.Name = "labelCurrency"
        Me.labelCurrency.Size = New System.Drawing.Size(58, 13)
        Me.labelCurrency.TabIndex = 6
        Me.labelCurrency.Text = "Currency:"
        '
        'lstCurrencyCodes
        '
        Me.lstCurrencyCodes.FormattingEnabled = True
        Me.lstCurrencyCodes.Location = New System.Drawing.Point(115, 77)
        Me.lstCurrencyCodes.Name = "lstCurrencyCodes"
        Me.lstCurrencyCodes.Size = New System.Drawing.Size(100, 56)
        Me.lstCurrencyCodes.TabIndex = 7
        '
        'LabelContinueJ2
        '
        Me.LabelContinueJ2.AutoSize = True
        Me.LabelContinueJ2.Location = New System.Drawing.Point(225, 80)
        Me.LabelContinueJ2.Name = "LabelContinueJ2"
        Me.LabelContinueJ2.Size = New System.Drawing.Size(76, 13)
        Me.LabelContinueJ2.TabIndex = 8
        Me.LabelContinueJ2.Text = "Continue J2:"
        '
        'ComboBoxContinueJ2
        '
        Me.ComboBoxContinueJ2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxContinueJ2.FormattingEnabled = True
        Me.ComboBoxContinueJ2.Items.AddRange(New Object() {"No", "Yes"})
        Me.ComboBoxContinueJ2.Location = New System.Drawing.Point(318, 77)
        Me.ComboBoxContinueJ2.Name = "ComboBoxContinueJ2"
        Me.ComboBoxContinueJ2.Size = New System.Drawing.Size(72, 21)
        Me.ComboBoxContinueJ2.TabIndex = 9
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 143)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(76, 13)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "Card Number:"
        '
        'txtCardNumber
        '
        Me.txtCardNumber.Location = New System.Drawing.Point(115, 140)
        Me.txtCardNumber.Name = "txtCardNumber"
        Me.txtCardNumber.Size = New System.Drawing.Size(275, 20)
        Me.txtCardNumber.TabIndex = 11
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(10, 170)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(94, 13)
        Me.Label20.TabIndex = 12
        Me.Label20.Text = "Transaction Id:"
        '
        'txtTransactionId
        '
        Me.txtTransactionId.Location = New System.Drawing.Point(115, 167)
        Me.txtTransactionId.Name = "txtTransactionId"
        Me.txtTransactionId.Size = New System.Drawing.Size(275, 20)
        Me.txtTransactionId.TabIndex = 13
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(10, 197)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(52, 13)
        Me.Label40.TabIndex = 14
        Me.Label40.Text = "Track 2:"
        '
        'txtTrack2
        '
        Me.txtTrack2.Location = New System.Drawing.Point(115, 194)
        Me.txtTrack2.Name = "txtTrack2"
        Me.txtTrack2.Size = New System.Drawing.Size(275, 20)
        Me.txtTrack2.TabIndex = 15
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(10, 224)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(22, 13)
        Me.Label39.TabIndex = 16
        Me.Label39.Text = "ID:"
        '
        'txtID
        '
        Me.txtID.Location = New System.Drawing.Point(115, 221)
        Me.txtID.Name = "txtID"
        Me.txtID.Size = New System.Drawing.Size(100, 20)
        Me.txtID.TabIndex = 17
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(225, 224)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(88, 13)
        Me.Label41.TabIndex = 18
        Me.Label41.Text = "Index Payment:"
        '
        'cmbIndexPayment
        '
        Me.cmbIndexPayment.FormattingEnabled = True
        Me.cmbIndexPayment.Location = New System.Drawing.Point(318, 221)
        Me.cmbIndexPayment.Name = "cmbIndexPayment"
        Me.cmbIndexPayment.Size = New System.Drawing.Size(72, 21)
        Me.cmbIndexPayment.TabIndex = 19
        '
        'LabelFileNo
        '
        Me.LabelFileNo.AutoSize = True
        Me.LabelFileNo.Location = New System.Drawing.Point(10, 251)
        Me.LabelFileNo.Name = "LabelFileNo"
        Me.LabelFileNo.Size = New System.Drawing.Size(58, 13)
        Me.LabelFileNo.TabIndex = 20
        Me.LabelFileNo.Text = "File No.:"
        '
        'txtFileNumber
        '
        Me.txtFileNumber.Location = New System.Drawing.Point(115, 248)
        Me.txtFileNumber.Name = "txtFileNumber"
        Me.txtFileNumber.Size = New System.Drawing.Size(100, 20)
        Me.txtFileNumber.TabIndex = 21
        '
        'LabelCurrentRecord
        '
        Me.LabelCurrentRecord.AutoSize = True
        Me.LabelCurrentRecord.Location = New System.Drawing.Point(225, 251)
        Me.LabelCurrentRecord.Name = "LabelCurrentRecord"
        Me.LabelCurrentRecord.Size = New System.Drawing.Size(82, 13)
        Me.LabelCurrentRecord.TabIndex = 22
        Me.LabelCurrentRecord.Text = "Current Rec.:"
        '
        'txtCurrentRecord
        '
        Me.txtCurrentRecord.Location = New System.Drawing.Point(318, 248)
        Me.txtCurrentRecord.Name = "txtCurrentRecord"
        Me.txtCurrentRecord.Size = New System.Drawing.Size(72, 20)
        Me.txtCurrentRecord.TabIndex = 23
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(10, 278)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(100, 13)
        Me.Label52.TabIndex = 24
        Me.Label52.Text = "Records/Request:"
        '
        'txtRecordsPerRequest
        '
        Me.txtRecordsPerRequest.Location = New System.Drawing.Point(115, 275)
        Me.txtRecordsPerRequest.Name = "txtRecordsPerRequest"
        Me.txtRecordsPerRequest.Size = New System.Drawing.Size(100, 20)
        Me.txtRecordsPerRequest.TabIndex = 25
        Me.txtRecordsPerRequest.Text = "1"
        '
        'CheckBoxGetToken
        '
        Me.CheckBoxGetToken.AutoSize = True
        Me.CheckBoxGetToken.Location = New System.Drawing.Point(10, 303)
        Me.CheckBoxGetToken.Name = "CheckBoxGetToken"
        Me.CheckBoxGetToken.Size = New System.Drawing.Size(78, 17)
        Me.CheckBoxGetToken.TabIndex = 26
        Me.CheckBoxGetToken.Text = "Get Token"
        Me.CheckBoxGetToken.UseVisualStyleBackColor = True
        '
        'CheckBoxSwitchSend
        '
        Me.CheckBoxSwitchSend.AutoSize = True
        Me.CheckBoxSwitchSend.Location = New System.Drawing.Point(115, 303)
        Me.CheckBoxSwitchSend.Name = "CheckBoxSwitchSend"
        Me.CheckBoxSwitchSend.Size = New System.Drawing.Size(90, 17)
        Me.CheckBoxSwitchSend.TabIndex = 27
        Me.CheckBoxSwitchSend.Text = "Switch Send"
        Me.CheckBoxSwitchSend.UseVisualStyleBackColor = True
        '
        'CheckBoxMonitor
        '
        Me.CheckBoxMonitor.AutoSize = True
        Me.CheckBoxMonitor.Location = New System.Drawing.Point(225, 303)
        Me.CheckBoxMonitor.Name = "CheckBoxMonitor"
        Me.CheckBoxMonitor.Size = New System.Drawing.Size(96, 17)
        Me.CheckBoxMonitor.TabIndex = 28
        Me.CheckBoxMonitor.Text = "With Monitor"
        Me.CheckBoxMonitor.UseVisualStyleBackColor = True
        '
        'chkAllowCardInsideBefore
        '
        Me.chkAllowCardInsideBefore.AutoSize = True
        Me.chkAllowCardInsideBefore.Location = New System.Drawing.Point(10, 326)
        Me.chkAllowCardInsideBefore.Name = "chkAllowCardInsideBefore"
        Me.chkAllowCardInsideBefore.Size = New System.Drawing.Size(132, 17)
        Me.chkAllowCardInsideBefore.TabIndex = 29
        Me.chkAllowCardInsideBefore.Text = "Card inside before"
        Me.chkAllowCardInsideBefore.UseVisualStyleBackColor = True
        '
        'chkAllowCardInsideAfter
        '
        Me.chkAllowCardInsideAfter.AutoSize = True
        Me.chkAllowCardInsideAfter.Location = New System.Drawing.Point(170, 326)
        Me.chkAllowCardInsideAfter.Name = "chkAllowCardInsideAfter"
        Me.chkAllowCardInsideAfter.Size = New System.Drawing.Size(126, 17)
        Me.chkAllowCardInsideAfter.TabIndex = 30
        Me.chkAllowCardInsideAfter.Text = "Card inside after"
        Me.chkAllowCardInsideAfter.UseVisualStyleBackColor = True
        '
        'grpInstallments
        '
        Me.grpInstallments.Controls.Add(Me.Label10)
        Me.grpInstallments.Controls.Add(Me.txtNoPayments)
        Me.grpInstallments.Controls.Add(Me.Label12)
        Me.grpInstallments.Controls.Add(Me.txtFirstPayment)
        Me.grpInstallments.Controls.Add(Me.Label13)
        Me.grpInstallments.Controls.Add(Me.txtNotFirstPayment)
        Me.grpInstallments.Location = New System.Drawing.Point(10, 353)
        Me.grpInstallments.Name = "grpInstallments"
        Me.grpInstallments.Size = New System.Drawing.Size(380, 75)
        Me.grpInstallments.TabIndex = 31
        Me.grpInstallments.TabStop = False
        Me.grpInstallments.Text = "Installments"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(10, 22)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(58, 13)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "Payments:"
        '
        'txtNoPayments
        '
        Me.txtNoPayments.Location = New System.Drawing.Point(105, 19)
        Me.txtNoPayments.Name = "txtNoPayments"
        Me.txtNoPayments.Size = New System.Drawing.Size(80, 20)
        Me.txtNoPayments.TabIndex = 1
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(195, 22)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(88, 13)
        Me.Label12.TabIndex = 2
        Me.Label12.Text = "First Payment:"
        '
        'txtFirstPayment
        '
        Me.txtFirstPayment.Location = New System.Drawing.Point(290, 19)
        Me.txtFirstPayment.Name = "txtFirstPayment"
        Me.txtFirstPayment.Size = New System.Drawing.Size(80, 20)
        Me.txtFirstPayment.TabIndex = 3
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(10, 48)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(94, 13)
        Me.Label13.TabIndex = 4
        Me.Label13.Text = "Other Payments:"
        '
        'txtNotFirstPayment
        '
        Me.txtNotFirstPayment.Location = New System.Drawing.Point(105, 45)
        Me.txtNotFirstPayment.Name = "txtNotFirstPayment"
        Me.txtNotFirstPayment.Size = New System.Drawing.Size(80, 20)
        Me.txtNotFirstPayment.TabIndex = 5
        '
        'PanelTester1
        '
        Me.PanelTester1.Controls.Add(Me.labelCreditTerms)
        Me.PanelTester1.Controls.Add(Me.lstCreditTerms)
        Me.PanelTester1.Controls.Add(Me.LabelJCodes)
        Me.PanelTester1.Controls.Add(Me.lstJCodes)
        Me.PanelTester1.Controls.Add(Me.label_TransactionType_Action)
        Me.PanelTester1.Controls.Add(Me.listBox_TransactionType_Action)
        Me.PanelTester1.Controls.Add(Me.label_Mti_Language)
        Me.PanelTester1.Controls.Add(Me.comboBox_Mti_Language)
        Me.PanelTester1.Controls.Add(Me.label_PanEntryMode_EntryMode)
        Me.PanelTester1.Controls.Add(Me.comboBox_PanEntryMode_EntryMode)
        Me.PanelTester1.Controls.Add(Me.label_RetrieveFileName_ServiceId)
        Me.PanelTester1.Controls.Add(Me.comboBox_RetrieveFileName_ServiceId)
        Me.PanelTester1.Controls.Add(Me.label_Cashback_Surcharge)
        Me.PanelTester1.Controls.Add(Me.textBox_CashbackAmount_Surcharge)
        Me.PanelTester1.Controls.Add(Me.labelStarsAmount)
        Me.PanelTester1.Controls.Add(Me.txtStarsAmount)
        Me.PanelTester1.Controls.Add(Me.labelAuthorizationNumber)
        Me.PanelTester1.Controls.Add(Me.txtAuthorizationNumber)
        Me.PanelTester1.Controls.Add(Me.labelComboBoxAuthCodeManpik)
        Me.PanelTester1.Controls.Add(Me.comboBoxAuthCodeManpik)
        Me.PanelTester1.Controls.Add(Me.labelXField)
        Me.PanelTester1.Controls.Add(Me.txtXField)
        Me.PanelTester1.Controls.Add(Me.labelBoxOrdinalRecord)
        Me.PanelTester1.Controls.Add(Me.textBoxOrdinalRecord)
        Me.PanelTester1.Controls.Add(Me.labelPanCardNumber)
        Me.PanelTester1.Controls.Add(Me.textBoxPanCardNumber)
        Me.PanelTester1.Location = New System.Drawing.Point(6, 438)
        Me.PanelTester1.Name = "PanelTester1"
        Me.PanelTester1.Size = New System.Drawing.Size(388, 283)
        Me.PanelTester1.TabIndex = 32
        '
        'labelCreditTerms
        '
        Me.labelCreditTerms.AutoSize = True
        Me.labelCreditTerms.Location = New System.Drawing.Point(4, 3)
        Me.labelCreditTerms.Name = "labelCreditTerms"
        Me.labelCreditTerms.Size = New System.Drawing.Size(82, 13)
        Me.labelCreditTerms.TabIndex = 0
        Me.labelCreditTerms.Text = "Credit Terms:"
        '
        'lstCreditTerms
        '
        Me.lstCreditTerms.FormattingEnabled = True
        Me.lstCreditTerms.Location = New System.Drawing.Point(109, 0)
        Me.lstCreditTerms.Name = "lstCreditTerms"
        Me.lstCreditTerms.Size = New System.Drawing.Size(100, 69)
        Me.lstCreditTerms.TabIndex = 1
        '
        'LabelJCodes
        '
        Me.LabelJCodes.AutoSize = True
        Me.LabelJCodes.Location = New System.Drawing.Point(219, 3)
        Me.LabelJCodes.Name = "LabelJCodes"
        Me.LabelJCodes.Size = New System.Drawing.Size(46, 13)
        Me.LabelJCodes.TabIndex = 2
        Me.LabelJCodes.Text = "J Code:"
        '
        'lstJCodes
        '
        Me.lstJCodes.FormattingEnabled = True
        Me.lstJCodes.Location = New System.Drawing.Point(299, 0)
        Me.lstJCodes.Name = "lstJCodes"
        Me.lstJCodes.Size = New System.Drawing.Size(85, 69)
        Me.lstJCodes.TabIndex = 3
        '
        'label_TransactionType_Action
        '
        Me.label_TransactionType_Action.AutoSize = True
        Me.label_TransactionType_Action.Location = New System.Drawing.Point(4, 78)
        Me.label_TransactionType_Action.Name = "label_TransactionType_Action"
        Me.label_TransactionType_Action.Size = New System.Drawing.Size(46, 13)
        Me.label_TransactionType_Action.TabIndex = 4
        Me.label_TransactionType_Action.Text = "Action:"
        '
        'listBox_TransactionType_Action
        '
        Me.listBox_TransactionType_Action.FormattingEnabled = True
        Me.listBox_TransactionType_Action.Location = New System.Drawing.Point(109, 75)
        Me.listBox_TransactionType_Action.Name = "listBox_TransactionType_Action"
        Me.listBox_TransactionType_Action.Size = New System.Drawing.Size(100, 30)
        Me.listBox_TransactionType_Action.TabIndex = 5
        '
        'label_Mti_Language
        '
        Me.label_Mti_Language.AutoSize = True
        Me.label_Mti_Language.Location = New System.Drawing.Point(219, 78)
        Me.label_Mti_Language.Name = "label_Mti_Language"
        Me.label_Mti_Language.Size = New System.Drawing.Size(58, 13)
        Me.label_Mti_Language.TabIndex = 6
        Me.label_Mti_Language.Text = "Language:"
        '
        'comboBox_Mti_Language
        '
        Me.comboBox_Mti_Language.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboBox_Mti_Language.FormattingEnabled = True
        Me.comboBox_Mti_Language.Location = New System.Drawing.Point(299, 75)
        Me.comboBox_Mti_Language.Name = "comboBox_Mti_Language"
        Me.comboBox_Mti_Language.Size = New System.Drawing.Size(85, 21)
        Me.comboBox_Mti_Language.TabIndex = 7
        '
        'label_PanEntryMode_EntryMode
        '
        Me.label_PanEntryMode_EntryMode.AutoSize = True
        Me.label_PanEntryMode_EntryMode.Location = New System.Drawing.Point(4, 113)
        Me.label_PanEntryMode_EntryMode.Name = "label_PanEntryMode_EntryMode"
        Me.label_PanEntryMode_EntryMode.Size = New System.Drawing.Size(70, 13)
        Me.label_PanEntryMode_EntryMode.TabIndex = 8
        Me.label_PanEntryMode_EntryMode.Text = "Entry Mode:"
        '
        'comboBox_PanEntryMode_EntryMode
        '
        Me.comboBox_PanEntryMode_EntryMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboBox_PanEntryMode_EntryMode.FormattingEnabled = True
        Me.comboBox_PanEntryMode_EntryMode.Location = New System.Drawing.Point(109, 110)
        Me.comboBox_PanEntryMode_EntryMode.Name = "comboBox_PanEntryMode_EntryMode"
        Me.comboBox_PanEntryMode_EntryMode.Size = New System.Drawing.Size(100, 21)
        Me.comboBox_PanEntryMode_EntryMode.TabIndex = 9
        '
        'label_RetrieveFileName_ServiceId
        '
        Me.label_RetrieveFileName_ServiceId.AutoSize = True
        Me.label_RetrieveFileName_ServiceId.Location = New System.Drawing.Point(219, 113)
        Me.label_RetrieveFileName_ServiceId.Name = "label_RetrieveFileName_ServiceId"
        Me.label_RetrieveFileName_ServiceId.Size = New System.Drawing.Size(34, 13)
        Me.label_RetrieveFileName_ServiceId.TabIndex = 10
        Me.label_RetrieveFileName_ServiceId.Text = "File:"
        '
        'comboBox_RetrieveFileName_ServiceId
        '
        Me.comboBox_RetrieveFileName_ServiceId.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboBox_RetrieveFileName_ServiceId.FormattingEnabled = True
        Me.comboBox_RetrieveFileName_ServiceId.Location = New System.Drawing.Point(299, 110)
        Me.comboBox_RetrieveFileName_ServiceId.Name = "comboBox_RetrieveFileName_ServiceId"
        Me.comboBox_RetrieveFileName_ServiceId.Size = New System.Drawing.Size(85, 21)
        Me.comboBox_RetrieveFileName_ServiceId.TabIndex = 11
        '
        'label_Cashback_Surcharge
        '
        Me.label_Cashback_Surcharge.AutoSize = True
        Me.label_Cashback_Surcharge.Location = New System.Drawing.Point(4, 140)
        Me.label_Cashback_Surcharge.Name = "label_Cashback_Surcharge"
        Me.label_Cashback_Surcharge.Size = New System.Drawing.Size(58, 13)
        Me.label_Cashback_Surcharge.TabIndex = 12
        Me.label_Cashback_Surcharge.Text = "Cashback:"
        '
        'textBox_CashbackAmount_Surcharge
        '
        Me.textBox_CashbackAmount_Surcharge.Location = New System.Drawing.Point(109, 137)
        Me.textBox_CashbackAmount_Surcharge.Name = "textBox_CashbackAmount_Surcharge"
        Me.textBox_CashbackAmount_Surcharge.Size = New System.Drawing.Size(100, 20)
        Me.textBox_CashbackAmount_Surcharge.TabIndex = 13
        '
        'labelStarsAmount
        '
        Me.labelStarsAmount.AutoSize = True
        Me.labelStarsAmount.Location = New System.Drawing.Point(219, 140)
        Me.labelStarsAmount.Name = "labelStarsAmount"
        Me.labelStarsAmount.Size = New System.Drawing.Size(40, 13)
        Me.labelStarsAmount.TabIndex = 14
        Me.labelStarsAmount.Text = "Stars:"
        '
        'txtStarsAmount
        '
        Me.txtStarsAmount.Location = New System.Drawing.Point(299, 137)
        Me.txtStarsAmount.Name = "txtStarsAmount"
        Me.txtStarsAmount.Size = New System.Drawing.Size(85, 20)
        Me.txtStarsAmount.TabIndex = 15
        '
        'labelAuthorizationNumber
        '
        Me.labelAuthorizationNumber.AutoSize = True
        Me.labelAuthorizationNumber.Location = New System.Drawing.Point(4, 167)
        Me.labelAuthorizationNumber.Name = "labelAuthorizationNumber"
        Me.labelAuthorizationNumber.Size = New System.Drawing.Size(82, 13)
        Me.labelAuthorizationNumber.TabIndex = 16
        Me.labelAuthorizationNumber.Text = "Auth. Number:"
        '
        'txtAuthorizationNumber
        '
        Me.txtAuthorizationNumber.Location = New System.Drawing.Point(109, 164)
        Me.txtAuthorizationNumber.Name = "txtAuthorizationNumber"
        Me.txtAuthorizationNumber.Size = New System.Drawing.Size(100, 20)
        Me.txtAuthorizationNumber.TabIndex = 17
        '
        'labelComboBoxAuthCodeManpik
        '
        Me.labelComboBoxAuthCodeManpik.AutoSize = True
        Me.labelComboBoxAuthCodeManpik.Location = New System.Drawing.Point(219, 167)
        Me.labelComboBoxAuthCodeManpik.Name = "labelComboBoxAuthCodeManpik"
        Me.labelComboBoxAuthCodeManpik.Size = New System.Drawing.Size(70, 13)
        Me.labelComboBoxAuthCodeManpik.TabIndex = 18
        Me.labelComboBoxAuthCodeManpik.Text = "Auth. Code:"
        '
        'comboBoxAuthCodeManpik
        '
        Me.comboBoxAuthCodeManpik.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboBoxAuthCodeManpik.FormattingEnabled = True
        Me.comboBoxAuthCodeManpik.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5"})
        Me.comboBoxAuthCodeManpik.Location = New System.Drawing.Point(299, 164)
        Me.comboBoxAuthCodeManpik.Name = "comboBoxAuthCodeManpik"
        Me.comboBoxAuthCodeManpik.Size = New System.Drawing.Size(85, 21)
        Me.comboBoxAuthCodeManpik.TabIndex = 19
        '
        'labelXField
        '
        Me.labelXField.AutoSize = True
        Me.labelXField.Location = New System.Drawing.Point(4, 194)
        Me.labelXField.Name = "labelXField"
        Me.labelXField.Size = New System.Drawing.Size(52, 13)
        Me.labelXField.TabIndex = 20
        Me.labelXField.Text = "X Field:"
        '
        'txtXField
        '
        Me.txtXField.Location = New System.Drawing.Point(109, 191)
        Me.txtXField.Name = "txtXField"
        Me.txtXField.Size = New System.Drawing.Size(275, 20)
        Me.txtXField.TabIndex = 21
        '
        'labelBoxOrdinalRecord
        '
        Me.labelBoxOrdinalRecord.AutoSize = True
        Me.labelBoxOrdinalRecord.Location = New System.Drawing.Point(4, 221)
        Me.labelBoxOrdinalRecord.Name = "labelBoxOrdinalRecord"
        Me.labelBoxOrdinalRecord.Size = New System.Drawing.Size(94, 13)
        Me.labelBoxOrdinalRecord.TabIndex = 22
        Me.labelBoxOrdinalRecord.Text = "Ordinal Record:"
        '
        'textBoxOrdinalRecord
        '
        Me.textBoxOrdinalRecord.Location = New System.Drawing.Point(109, 218)
        Me.textBoxOrdinalRecord.Name = "textBoxOrdinalRecord"
        Me.textBoxOrdinalRecord.Size = New System.Drawing.Size(100, 20)
        Me.textBoxOrdinalRecord.TabIndex = 23
        '
        'labelPanCardNumber
        '
        Me.labelPanCardNumber.AutoSize = True
        Me.labelPanCardNumber.Location = New System.Drawing.Point(219, 221)
        Me.labelPanCardNumber.Name = "labelPanCardNumber"
        Me.labelPanCardNumber.Size = New System.Drawing.Size(28, 13)
        Me.labelPanCardNumber.TabIndex = 24
        Me.labelPanCardNumber.Text = "PAN:"
        '
        'textBoxPanCardNumber
        '
        Me.textBoxPanCardNumber.Location = New System.Drawing.Point(299, 218)
        Me.textBoxPanCardNumber.Name = "textBoxPanCardNumber"
        Me.textBoxPanCardNumber.Size = New System.Drawing.Size(85, 20)
        Me.textBoxPanCardNumber.TabIndex = 25
        '
        'PanelTester2
        '
        Me.PanelTester2.Controls.Add(Me.grpExtraData)
        Me.PanelTester2.Controls.Add(Me.grpFetchTranData)
        Me.PanelTester2.Controls.Add(Me.grpFile)
        Me.PanelTester2.Location = New System.Drawing.Point(6, 438)
        Me.PanelTester2.Name = "PanelTester2"
        Me.PanelTester2.Size = New System.Drawing.Size(388, 283)
        Me.PanelTester2.TabIndex = 33
        '
        'grpExtraData
        '
        Me.grpExtraData.Controls.Add(Me.Label16)
        Me.grpExtraData.Controls.Add(Me.txtAddOnData)
        Me.grpExtraData.Location = New System.Drawing.Point(0, 0)
        Me.grpExtraData.Name = "grpExtraData"
        Me.grpExtraData.Size = New System.Drawing.Size(388, 50)
        Me.grpExtraData.TabIndex = 0
        Me.grpExtraData.TabStop = False
        Me.grpExtraData.Text = "Extra Data"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(6, 22)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(76, 13)
        Me.Label16.TabIndex = 0
        Me.Label16.Text = "Add-on Data:"
        '
        'txtAddOnData
        '
        Me.txtAddOnData.Location = New System.Drawing.Point(100, 19)
        Me.txtAddOnData.Name = "txtAddOnData"
        Me.txtAddOnData.Size = New System.Drawing.Size(280, 20)
        Me.txtAddOnData.TabIndex = 1
        '
        'grpFetchTranData
        '
        Me.grpFetchTranData.Controls.Add(Me.lblAsmachta)
        Me.grpFetchTranData.Controls.Add(Me.txtAsmachta)
        Me.grpFetchTranData.Controls.Add(Me.lblBatchNumber)
        Me.grpFetchTranData.Controls.Add(Me.txtBatchNumber)
        Me.grpFetchTranData.Location = New System.Drawing.Point(0, 55)
        Me.grpFetchTranData.Name = "grpFetchTranData"
        Me.grpFetchTranData.Size = New System.Drawing.Size(388, 50)
        Me.grpFetchTranData.TabIndex = 1
        Me.grpFetchTranData.TabStop = False
        Me.grpFetchTranData.Text = "Fetch Transaction"
        '
        'lblAsmachta
        '
        Me.lblAsmachta.AutoSize = True
        Me.lblAsmachta.Location = New System.Drawing.Point(6, 22)
        Me.lblAsmachta.Name = "lblAsmachta"
        Me.lblAsmachta.Size = New System.Drawing.Size(58, 13)
        Me.lblAsmachta.TabIndex = 0
        Me.lblAsmachta.Text = "Asmachta:"
        '
        'txtAsmachta
        '
        Me.txtAsmachta.Location = New System.Drawing.Point(80, 19)
        Me.txtAsmachta.Name = "txtAsmachta"
        Me.txtAsmachta.Size = New System.Drawing.Size(100, 20)
        Me.txtAsmachta.TabIndex = 1
        '
        'lblBatchNumber
        '
        Me.lblBatchNumber.AutoSize = True
        Me.lblBatchNumber.Location = New System.Drawing.Point(190, 22)
        Me.lblBatchNumber.Name = "lblBatchNumber"
        Me.lblBatchNumber.Size = New System.Drawing.Size(64, 13)
        Me.lblBatchNumber.TabIndex = 2
        Me.lblBatchNumber.Text = "Batch No.:"
        '
        'txtBatchNumber
        '
        Me.txtBatchNumber.Location = New System.Drawing.Point(270, 19)
        Me.txtBatchNumber.Name = "txtBatchNumber"
        Me.txtBatchNumber.Size = New System.Drawing.Size(110, 20)
        Me.txtBatchNumber.TabIndex = 3
        '
        'grpFile
        '
        Me.grpFile.Controls.Add(Me.lblFileType)
        Me.grpFile.Controls.Add(Me.txtFetchFileFullPath)
        Me.grpFile.Controls.Add(Me.btnDeleteFetchedFile)
        Me.grpFile.Controls.Add(Me.chkDeleteFetchedFileAutomatically)
        Me.grpFile.Controls.Add(Me.lblImageFile)
        Me.grpFile.Controls.Add(Me.txtFullFilePath)
        Me.grpFile.Controls.Add(Me.btnSelectFileImage)
        Me.grpFile.Location = New System.Drawing.Point(0, 110)
        Me.grpFile.Name = "grpFile"
        Me.grpFile.Size = New System.Drawing.Size(388, 110)
        Me.grpFile.TabIndex = 2
        Me.grpFile.TabStop = False
        Me.grpFile.Text = "File"
        '
        'lblFileType
        '
        Me.lblFileType.AutoSize = True
        Me.lblFileType.Location = New System.Drawing.Point(6, 22)
        Me.lblFileType.Name = "lblFileType"
        Me.lblFileType.Size = New System.Drawing.Size(82, 13)
        Me.lblFileType.TabIndex = 0
        Me.lblFileType.Text = "Fetched File:"
        '
        'txtFetchFileFullPath
        '
        Me.txtFetchFileFullPath.Location = New System.Drawing.Point(90, 19)
        Me.txtFetchFileFullPath.Name = "txtFetchFileFullPath"
        Me.txtFetchFileFullPath.Size = New System.Drawing.Size(200, 20)
        Me.txtFetchFileFullPath.TabIndex = 1
        '
        'btnDeleteFetchedFile
        '
        Me.btnDeleteFetchedFile.Enabled = False
        Me.btnDeleteFetchedFile.Location = New System.Drawing.Point(296, 17)
        Me.btnDeleteFetchedFile.Name = "btnDeleteFetchedFile"
        Me.btnDeleteFetchedFile.Size = New System.Drawing.Size(85, 23)
        Me.btnDeleteFetchedFile.TabIndex = 2
        Me.btnDeleteFetchedFile.Text = "Delete"
        Me.btnDeleteFetchedFile.UseVisualStyleBackColor = True
        '
        'chkDeleteFetchedFileAutomatically
        '
        Me.chkDeleteFetchedFileAutomatically.AutoSize = True
        Me.chkDeleteFetchedFileAutomatically.Location = New System.Drawing.Point(9, 45)
        Me.chkDeleteFetchedFileAutomatically.Name = "chkDeleteFetchedFileAutomatically"
        Me.chkDeleteFetchedFileAutomatically.Size = New System.Drawing.Size(222, 17)
        Me.chkDeleteFetchedFileAutomatically.TabIndex = 3
        Me.chkDeleteFetchedFileAutomatically.Text = "Delete fetched file automatically"
        Me.chkDeleteFetchedFileAutomatically.UseVisualStyleBackColor = True
        '
        'lblImageFile
        '
        Me.lblImageFile.AutoSize = True
        Me.lblImageFile.Location = New System.Drawing.Point(6, 75)
        Me.lblImageFile.Name = "lblImageFile"
        Me.lblImageFile.Size = New System.Drawing.Size(70, 13)
        Me.lblImageFile.TabIndex = 4
        Me.lblImageFile.Text = "Image File:"
        '
        'txtFullFilePath
        '
        Me.txtFullFilePath.Location = New System.Drawing.Point(90, 72)
        Me.txtFullFilePath.Name = "txtFullFilePath"
        Me.txtFullFilePath.Size = New System.Drawing.Size(200, 20)
        Me.txtFullFilePath.TabIndex = 5
        '
        'btnSelectFileImage
        '
        Me.btnSelectFileImage.Location = New System.Drawing.Point(296, 70)
        Me.btnSelectFileImage.Name = "btnSelectFileImage"
        Me.btnSelectFileImage.Size = New System.Drawing.Size(85, 23)
        Me.btnSelectFileImage.TabIndex = 6
        Me.btnSelectFileImage.Text = "Select..."
        Me.btnSelectFileImage.UseVisualStyleBackColor = True
        '
        'panelSignatureCapture
        '
        Me.panelSignatureCapture.Controls.Add(Me.LabelRequestId)
        Me.panelSignatureCapture.Controls.Add(Me.TextBoxRequestId)
        Me.panelSignatureCapture.Controls.Add(Me.LabelBlockNumber)
        Me.panelSignatureCapture.Controls.Add(Me.TextBoxBlockNumber)
        Me.panelSignatureCapture.Controls.Add(Me.LabelBlockSize)
        Me.panelSignatureCapture.Controls.Add(Me.TextBoxBlockSize)
        Me.panelSignatureCapture.Controls.Add(Me.GroupBoxSignatureTimeout)
        Me.panelSignatureCapture.Controls.Add(Me.GroupBoxSignatureDisplayLines)
        Me.panelSignatureCapture.Controls.Add(Me.GroupBoxSignatureButtons)
        Me.panelSignatureCapture.Controls.Add(Me.GroupBoxFiles)
        Me.panelSignatureCapture.Controls.Add(Me.GroupBox4Lines)
        Me.panelSignatureCapture.Location = New System.Drawing.Point(412, 6)
        Me.panelSignatureCapture.Name = "panelSignatureCapture"
        Me.panelSignatureCapture.Size = New System.Drawing.Size(400, 727)
        Me.panelSignatureCapture.TabIndex = 1
        '
        'LabelRequestId
        '
        Me.LabelRequestId.AutoSize = True
        Me.LabelRequestId.Location = New System.Drawing.Point(4, 9)
        Me.LabelRequestId.Name = "LabelRequestId"
        Me.LabelRequestId.Size = New System.Drawing.Size(70, 13)
        Me.LabelRequestId.TabIndex = 0
        Me.LabelRequestId.Text = "Request Id:"
        '
        'TextBoxRequestId
        '
        Me.TextBoxRequestId.Location = New System.Drawing.Point(100, 6)
        Me.TextBoxRequestId.Name = "TextBoxRequestId"
        Me.TextBoxRequestId.Size = New System.Drawing.Size(150, 20)
        Me.TextBoxRequestId.TabIndex = 1
        '
        'LabelBlockNumber
        '
        Me.LabelBlockNumber.AutoSize = True
        Me.LabelBlockNumber.Location = New System.Drawing.Point(4, 36)
        Me.LabelBlockNumber.Name = "LabelBlockNumber"
        Me.LabelBlockNumber.Size = New System.Drawing.Size(82, 13)
        Me.LabelBlockNumber.TabIndex = 2
        Me.LabelBlockNumber.Text = "Block Number:"
        '
        'TextBoxBlockNumber
        '
        Me.TextBoxBlockNumber.Location = New System.Drawing.Point(100, 33)
        Me.TextBoxBlockNumber.Name = "TextBoxBlockNumber"
        Me.TextBoxBlockNumber.Size = New System.Drawing.Size(60, 20)
        Me.TextBoxBlockNumber.TabIndex = 3
        Me.TextBoxBlockNumber.Text = "1"
        '
        'LabelBlockSize
        '
        Me.LabelBlockSize.AutoSize = True
        Me.LabelBlockSize.Location = New System.Drawing.Point(180, 36)
        Me.LabelBlockSize.Name = "LabelBlockSize"
        Me.LabelBlockSize.Size = New System.Drawing.Size(70, 13)
        Me.LabelBlockSize.TabIndex = 4
        Me.LabelBlockSize.Text = "Block Size:"
        '
        'TextBoxBlockSize
        '
        Me.TextBoxBlockSize.Location = New System.Drawing.Point(260, 33)
        Me.TextBoxBlockSize.Name = "TextBoxBlockSize"
        Me.TextBoxBlockSize.Size = New System.Drawing.Size(60, 20)
        Me.TextBoxBlockSize.TabIndex = 5
        Me.TextBoxBlockSize.Text = "1024"
        '
        'GroupBoxSignatureTimeout
        '
        Me.GroupBoxSignatureTimeout.Controls.Add(Me.LabelFirstTouchTimeout)
        Me.GroupBoxSignatureTimeout.Controls.Add(Me.txtFirstTouchTimeout)
        Me.GroupBoxSignatureTimeout.Controls.Add(Me.LabelFirstTouchTimeoutSec)
        Me.GroupBoxSignatureTimeout.Controls.Add(Me.LabelTotalTimeout)
        Me.GroupBoxSignatureTimeout.Controls.Add(Me.TextBoxTotalTimeout)
        Me.GroupBoxSignatureTimeout.Controls.Add(Me.LabelTotalTimeoutSec)
        Me.GroupBoxSignatureTimeout.Controls.Add(Me.LabelRaiseTimeout)
        Me.GroupBoxSignatureTimeout.Controls.Add(Me.TextBoxRaiseTimeout)
        Me.GroupBoxSignatureTimeout.Controls.Add(Me.Label7)
        Me.GroupBoxSignatureTimeout.Location = New System.Drawing.Point(0, 62)
        Me.GroupBoxSignatureTimeout.Name = "GroupBoxSignatureTimeout"
        Me.GroupBoxSignatureTimeout.Size = New System.Drawing.Size(400, 100)
        Me.GroupBoxSignatureTimeout.TabIndex = 6
        Me.GroupBoxSignatureTimeout.TabStop = False
        Me.GroupBoxSignatureTimeout.Text = "Timeouts"
        '
        'LabelFirstTouchTimeout
        '
        Me.LabelFirstTouchTimeout.AutoSize = True
        Me.LabelFirstTouchTimeout.Location = New System.Drawing.Point(10, 22)
        Me.LabelFirstTouchTimeout.Name = "LabelFirstTouchTimeout"
        Me.LabelFirstTouchTimeout.Size = New System.Drawing.Size(76, 13)
        Me.LabelFirstTouchTimeout.TabIndex = 0
        Me.LabelFirstTouchTimeout.Text = "First Touch:"
        '
        'txtFirstTouchTimeout
        '
        Me.txtFirstTouchTimeout.Location = New System.Drawing.Point(100, 19)
        Me.txtFirstTouchTimeout.Name = "txtFirstTouchTimeout"
        Me.txtFirstTouchTimeout.Size = New System.Drawing.Size(60, 20)
        Me.txtFirstTouchTimeout.TabIndex = 1
        Me.txtFirstTouchTimeout.Text = "30"
        '
        'LabelFirstTouchTimeoutSec
        '
        Me.LabelFirstTouchTimeoutSec.AutoSize = True
        Me.LabelFirstTouchTimeoutSec.Location = New System.Drawing.Point(165, 22)
        Me.LabelFirstTouchTimeoutSec.Name = "LabelFirstTouchTimeoutSec"
        Me.LabelFirstTouchTimeoutSec.Size = New System.Drawing.Size(22, 13)
        Me.LabelFirstTouchTimeoutSec.TabIndex = 2
        Me.LabelFirstTouchTimeoutSec.Text = "sec"
        '
        'LabelTotalTimeout
        '
        Me.LabelTotalTimeout.AutoSize = True
        Me.LabelTotalTimeout.Location = New System.Drawing.Point(10, 48)
        Me.LabelTotalTimeout.Name = "LabelTotalTimeout"
        Me.LabelTotalTimeout.Size = New System.Drawing.Size(40, 13)
        Me.LabelTotalTimeout.TabIndex = 3
        Me.LabelTotalTimeout.Text = "Total:"
        '
        'TextBoxTotalTimeout
        '
        Me.TextBoxTotalTimeout.Location = New System.Drawing.Point(100, 45)
        Me.TextBoxTotalTimeout.Name = "TextBoxTotalTimeout"
        Me.TextBoxTotalTimeout.Size = New System.Drawing.Size(60, 20)
        Me.TextBoxTotalTimeout.TabIndex = 4
        Me.TextBoxTotalTimeout.Text = "60"
        '
        'LabelTotalTimeoutSec
        '
        Me.LabelTotalTimeoutSec.AutoSize = True
        Me.LabelTotalTimeoutSec.Location = New System.Drawing.Point(165, 48)
        Me.LabelTotalTimeoutSec.Name = "LabelTotalTimeoutSec"
        Me.LabelTotalTimeoutSec.Size = New System.Drawing.Size(22, 13)
        Me.LabelTotalTimeoutSec.TabIndex = 5
        Me.LabelTotalTimeoutSec.Text = "sec"
        '
        'LabelRaiseTimeout
        '
        Me.LabelRaiseTimeout.AutoSize = True
        Me.LabelRaiseTimeout.Location = New System.Drawing.Point(10, 74)
        Me.LabelRaiseTimeout.Name = "LabelRaiseTimeout"
        Me.LabelRaiseTimeout.Size = New System.Drawing.Size(40, 13)
        Me.LabelRaiseTimeout.TabIndex = 6
        Me.LabelRaiseTimeout.Text = "Raise:"
        '
        'TextBoxRaiseTimeout
        '
        Me.TextBoxRaiseTimeout.Location = New System.Drawing.Point(100, 71)
        Me.TextBoxRaiseTimeout.Name = "TextBoxRaiseTimeout"
        Me.TextBoxRaiseTimeout.Size = New System.Drawing.Size(60, 20)
        Me.TextBoxRaiseTimeout.TabIndex = 7
        Me.TextBoxRaiseTimeout.Text = "2"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(165, 74)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(22, 13)
        Me.Label7.TabIndex = 8
        Me.Label7.Text = "sec"
        '
        'GroupBoxSignatureDisplayLines
        '
        Me.GroupBoxSignatureDisplayLines.Controls.Add(Me.LabelDisplayLine01)
        Me.GroupBoxSignatureDisplayLines.Controls.Add(Me.TextBoxDisplayLine01)
        Me.GroupBoxSignatureDisplayLines.Controls.Add(Me.LabelDisplayLine02)
        Me.GroupBoxSignatureDisplayLines.Controls.Add(Me.TextBoxDisplayLine02)
        Me.GroupBoxSignatureDisplayLines.Location = New System.Drawing.Point(0, 168)
        Me.GroupBoxSignatureDisplayLines.Name = "GroupBoxSignatureDisplayLines"
        Me.GroupBoxSignatureDisplayLines.Size = New System.Drawing.Size(400, 75)
        Me.GroupBoxSignatureDisplayLines.TabIndex = 7
        Me.GroupBoxSignatureDisplayLines.TabStop = False
        Me.GroupBoxSignatureDisplayLines.Text = "Display Lines"
        '
        'LabelDisplayLine01
        '
        Me.LabelDisplayLine01.AutoSize = True
        Me.LabelDisplayLine01.Location = New System.Drawing.Point(10, 22)
        Me.LabelDisplayLine01.Name = "LabelDisplayLine01"
        Me.LabelDisplayLine01.Size = New System.Drawing.Size(46, 13)
        Me.LabelDisplayLine01.TabIndex = 0
        Me.LabelDisplayLine01.Text = "Line 1:"
        '
        'TextBoxDisplayLine01
        '
        Me.TextBoxDisplayLine01.Location = New System.Drawing.Point(100, 19)
        Me.TextBoxDisplayLine01.Name = "TextBoxDisplayLine01"
        Me.TextBoxDisplayLine01.Size = New System.Drawing.Size(290, 20)
        Me.TextBoxDisplayLine01.TabIndex = 1
        '
        'LabelDisplayLine02
        '
        Me.LabelDisplayLine02.AutoSize = True
        Me.LabelDisplayLine02.Location = New System.Drawing.Point(10, 48)
        Me.LabelDisplayLine02.Name = "LabelDisplayLine02"
        Me.LabelDisplayLine02.Size = New System.Drawing.Size(46, 13)
        Me.LabelDisplayLine02.TabIndex = 2
        Me.LabelDisplayLine02.Text = "Line 2:"
        '
        'TextBoxDisplayLine02
        '
        Me.TextBoxDisplayLine02.Location = New System.Drawing.Point(100, 45)
        Me.TextBoxDisplayLine02.Name = "TextBoxDisplayLine02"
        Me.TextBoxDisplayLine02.Size = New System.Drawing.Size(290, 20)
        Me.TextBoxDisplayLine02.TabIndex = 3
        '
        'GroupBoxSignatureButtons
        '
        Me.GroupBoxSignatureButtons.Controls.Add(Me.CheckBoxSignatureButtonClear)
        Me.GroupBoxSignatureButtons.Controls.Add(Me.CheckBoxSignatureButtonCancel)
        Me.GroupBoxSignatureButtons.Controls.Add(Me.CheckBoxSignatureButtonApprove)
        Me.GroupBoxSignatureButtons.Location = New System.Drawing.Point(0, 249)
        Me.GroupBoxSignatureButtons.Name = "GroupBoxSignatureButtons"
        Me.GroupBoxSignatureButtons.Size = New System.Drawing.Size(400, 48)
        Me.GroupBoxSignatureButtons.TabIndex = 8
        Me.GroupBoxSignatureButtons.TabStop = False
        Me.GroupBoxSignatureButtons.Text = "Buttons"
        '
        'CheckBoxSignatureButtonClear
        '
        Me.CheckBoxSignatureButtonClear.AutoSize = True
        Me.CheckBoxSignatureButtonClear.Checked = True
        Me.CheckBoxSignatureButtonClear.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxSignatureButtonClear.Location = New System.Drawing.Point(10, 20)
        Me.CheckBoxSignatureButtonClear.Name = "CheckBoxSignatureButtonClear"
        Me.CheckBoxSignatureButtonClear.Size = New System.Drawing.Size(54, 17)
        Me.CheckBoxSignatureButtonClear.TabIndex = 0
        Me.CheckBoxSignatureButtonClear.Text = "Clear"
        Me.CheckBoxSignatureButtonClear.UseVisualStyleBackColor = True
        '
        'CheckBoxSignatureButtonCancel
        '
        Me.CheckBoxSignatureButtonCancel.AutoSize = True
        Me.CheckBoxSignatureButtonCancel.Checked = True
        Me.CheckBoxSignatureButtonCancel.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxSignatureButtonCancel.Location = New System.Drawing.Point(130, 20)
        Me.CheckBoxSignatureButtonCancel.Name = "CheckBoxSignatureButtonCancel"
        Me.CheckBoxSignatureButtonCancel.Size = New System.Drawing.Size(60, 17)
        Me.CheckBoxSignatureButtonCancel.TabIndex = 1
        Me.CheckBoxSignatureButtonCancel.Text = "Cancel"
        Me.CheckBoxSignatureButtonCancel.UseVisualStyleBackColor = True
        '
        'CheckBoxSignatureButtonApprove
        '
        Me.CheckBoxSignatureButtonApprove.AutoSize = True
        Me.CheckBoxSignatureButtonApprove.Checked = True
        Me.CheckBoxSignatureButtonApprove.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxSignatureButtonApprove.Location = New System.Drawing.Point(250, 20)
        Me.CheckBoxSignatureButtonApprove.Name = "CheckBoxSignatureButtonApprove"
        Me.CheckBoxSignatureButtonApprove.Size = New System.Drawing.Size(66, 17)
        Me.CheckBoxSignatureButtonApprove.TabIndex = 2
        Me.CheckBoxSignatureButtonApprove.Text = "Approve"
        Me.CheckBoxSignatureButtonApprove.UseVisualStyleBackColor = True
        '
        'GroupBoxFiles
        '
        Me.GroupBoxFiles.Controls.Add(Me.LabelJpeg)
        Me.GroupBoxFiles.Controls.Add(Me.TextBoxJpeg)
        Me.GroupBoxFiles.Controls.Add(Me.LabelSig)
        Me.GroupBoxFiles.Controls.Add(Me.TextBoxSig)
        Me.GroupBoxFiles.Location = New System.Drawing.Point(0, 303)
        Me.GroupBoxFiles.Name = "GroupBoxFiles"
        Me.GroupBoxFiles.Size = New System.Drawing.Size(400, 75)
        Me.GroupBoxFiles.TabIndex = 9
        Me.GroupBoxFiles.TabStop = False
        Me.GroupBoxFiles.Text = "Files"
        '
        'LabelJpeg
        '
        Me.LabelJpeg.AutoSize = True
        Me.LabelJpeg.Location = New System.Drawing.Point(10, 22)
        Me.LabelJpeg.Name = "LabelJpeg"
        Me.LabelJpeg.Size = New System.Drawing.Size(64, 13)
        Me.LabelJpeg.TabIndex = 0
        Me.LabelJpeg.Text = "Jpeg File:"
        '
        'TextBoxJpeg
        '
        Me.TextBoxJpeg.Location = New System.Drawing.Point(100, 19)
        Me.TextBoxJpeg.Name = "TextBoxJpeg"
        Me.TextBoxJpeg.Size = New System.Drawing.Size(290, 20)
        Me.TextBoxJpeg.TabIndex = 1
        '
        'LabelSig
        '
        Me.LabelSig.AutoSize = True
        Me.LabelSig.Location = New System.Drawing.Point(10, 48)
        Me.LabelSig.Name = "LabelSig"
        Me.LabelSig.Size = New System.Drawing.Size(58, 13)
        Me.LabelSig.TabIndex = 2
        Me.LabelSig.Text = "Sig File:"
        '
        'TextBoxSig
        '
        Me.TextBoxSig.Location = New System.Drawing.Point(100, 45)
        Me.TextBoxSig.Name = "TextBoxSig"
        Me.TextBoxSig.Size = New System.Drawing.Size(290, 20)
        Me.TextBoxSig.TabIndex = 3
        '
        'GroupBox4Lines
        '
        Me.GroupBox4Lines.Controls.Add(Me.LabelLine1)
        Me.GroupBox4Lines.Controls.Add(Me.TextBoxLine1)
        Me.GroupBox4Lines.Controls.Add(Me.ComboBoxAlign1)
        Me.GroupBox4Lines.Controls.Add(Me.LabelLine2)
        Me.GroupBox4Lines.Controls.Add(Me.TextBoxLine2)
        Me.GroupBox4Lines.Controls.Add(Me.ComboBoxAlign2)
        Me.GroupBox4Lines.Controls.Add(Me.LabelLine3)
        Me.GroupBox4Lines.Controls.Add(Me.TextBoxLine3)
        Me.GroupBox4Lines.Controls.Add(Me.ComboBoxAlign3)
        Me.GroupBox4Lines.Controls.Add(Me.LabelLine4)
        Me.GroupBox4Lines.Controls.Add(Me.TextBoxLine4)
        Me.GroupBox4Lines.Controls.Add(Me.ComboBoxAlign4)
        Me.GroupBox4Lines.Location = New System.Drawing.Point(0, 384)
        Me.GroupBox4Lines.Name = "GroupBox4Lines"
        Me.GroupBox4Lines.Size = New System.Drawing.Size(400, 130)
        Me.GroupBox4Lines.TabIndex = 10
        Me.GroupBox4Lines.TabStop = False
        Me.GroupBox4Lines.Text = "4 Lines"
        '
        'LabelLine1
        '
        Me.LabelLine1.AutoSize = True
        Me.LabelLine1.Location = New System.Drawing.Point(10, 22)
        Me.LabelLine1.Name = "LabelLine1"
        Me.LabelLine1.Size = New System.Drawing.Size(46, 13)
        Me.LabelLine1.TabIndex = 0
        Me.LabelLine1.Text = "Line 1:"
        '
        'TextBoxLine1
        '
        Me.TextBoxLine1.Location = New System.Drawing.Point(70, 19)
        Me.TextBoxLine1.Name = "TextBoxLine1"
        Me.TextBoxLine1.Size = New System.Drawing.Size(220, 20)
        Me.TextBoxLine1.TabIndex = 1
        '
        'ComboBoxAlign1
        '
        Me.ComboBoxAlign1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxAlign1.FormattingEnabled = True
        Me.ComboBoxAlign1.Items.AddRange(New Object() {"Default", "Right", "Left", "Center"})
        Me.ComboBoxAlign1.Location = New System.Drawing.Point(300, 19)
        Me.ComboBoxAlign1.Name = "ComboBoxAlign1"
        Me.ComboBoxAlign1.Size = New System.Drawing.Size(90, 21)
        Me.ComboBoxAlign1.TabIndex = 2
        Me.ComboBoxAlign1.Tag = "1"
        '
        'LabelLine2
        '
        Me.LabelLine2.AutoSize = True
        Me.LabelLine2.Location = New System.Drawing.Point(10, 48)
        Me.LabelLine2.Name = "LabelLine2"
        Me.LabelLine2.Size = New System.Drawing.Size(46, 13)
        Me.LabelLine2.TabIndex = 3
        Me.LabelLine2.Text = "Line 2:"
        '
        'TextBoxLine2
        '
        Me.TextBoxLine2.Location = New System.Drawing.Point(70, 45)
        Me.TextBoxLine2.Name = "TextBoxLine2"
        Me.TextBoxLine2.Size = New System.Drawing.Size(220, 20)
        Me.TextBoxLine2.TabIndex = 4
        '
        'ComboBoxAlign2
        '
        Me.ComboBoxAlign2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxAlign2.FormattingEnabled = True
        Me.ComboBoxAlign2.Items.AddRange(New Object() {"Default", "Right", "Left", "Center"})
        Me.ComboBoxAlign2.Location = New System.Drawing.Point(300, 45)
        Me.ComboBoxAlign2.Name = "ComboBoxAlign2"
        Me.ComboBoxAlign2.Size = New System.Drawing.Size(90, 21)
        Me.ComboBoxAlign2.TabIndex = 5
        Me.ComboBoxAlign2.Tag = "2"
        '
        'LabelLine3
        '
        Me.LabelLine3.AutoSize = True
        Me.LabelLine3.Location = New System.Drawing.Point(10, 74)
        Me.LabelLine3.Name = "LabelLine3"
        Me.LabelLine3.Size = New System.Drawing.Size(46, 13)
        Me.LabelLine3.TabIndex = 6
        Me.LabelLine3.Text = "Line 3:"
        '
        'TextBoxLine3
        '
        Me.TextBoxLine3.Location = New System.Drawing.Point(70, 71)
        Me.TextBoxLine3.Name = "TextBoxLine3"
        Me.TextBoxLine3.Size = New System.Drawing.Size(220, 20)
        Me.TextBoxLine3.TabIndex = 7
        '
        'ComboBoxAlign3
        '
        Me.ComboBoxAlign3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxAlign3.FormattingEnabled = True
        Me.ComboBoxAlign3.Items.AddRange(New Object() {"Default", "Right", "Left", "Center"})
        Me.ComboBoxAlign3.Location = New System.Drawing.Point(300, 71)
        Me.ComboBoxAlign3.Name = "ComboBoxAlign3"
        Me.ComboBoxAlign3.Size = New System.Drawing.Size(90, 21)
        Me.ComboBoxAlign3.TabIndex = 8
        Me.ComboBoxAlign3.Tag = "3"
        '
        'LabelLine4
        '
        Me.LabelLine4.AutoSize = True
        Me.LabelLine4.Location = New System.Drawing.Point(10, 100)
        Me.LabelLine4.Name = "LabelLine4"
        Me.LabelLine4.Size = New System.Drawing.Size(46, 13)
        Me.LabelLine4.TabIndex = 9
        Me.LabelLine4.Text = "Line 4:"
        '
        'TextBoxLine4
        '
        Me.TextBoxLine4.Location = New System.Drawing.Point(70, 97)
        Me.TextBoxLine4.Name = "TextBoxLine4"
        Me.TextBoxLine4.Size = New System.Drawing.Size(220, 20)
        Me.TextBoxLine4.TabIndex = 10
        '
        'ComboBoxAlign4
        '
        Me.ComboBoxAlign4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxAlign4.FormattingEnabled = True
        Me.ComboBoxAlign4.Items.AddRange(New Object() {"Default", "Right", "Left", "Center"})
        Me.ComboBoxAlign4.Location = New System.Drawing.Point(300, 97)
        Me.ComboBoxAlign4.Name = "ComboBoxAlign4"
        Me.ComboBoxAlign4.Size = New System.Drawing.Size(90, 21)
        Me.ComboBoxAlign4.TabIndex = 11
        Me.ComboBoxAlign4.Tag = "4"
        '
        'ButtonGo1
        '
        Me.ButtonGo1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonGo1.Location = New System.Drawing.Point(830, 8)
        Me.ButtonGo1.Name = "ButtonGo1"
        Me.ButtonGo1.Size = New System.Drawing.Size(110, 45)
        Me.ButtonGo1.TabIndex = 2
        Me.ButtonGo1.Text = "Go"
        Me.ButtonGo1.UseVisualStyleBackColor = True
        '
        'btnAbort
        '
        Me.btnAbort.Location = New System.Drawing.Point(950, 8)
        Me.btnAbort.Name = "btnAbort"
        Me.btnAbort.Size = New System.Drawing.Size(80, 45)
        Me.btnAbort.TabIndex = 3
        Me.btnAbort.Text = "Abort"
        Me.btnAbort.UseVisualStyleBackColor = True
        Me.btnAbort.Visible = False
        '
        'btnPrint
        '
        Me.btnPrint.Location = New System.Drawing.Point(1180, 57)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(90, 23)
        Me.btnPrint.TabIndex = 3
        Me.btnPrint.Text = "Print"
        Me.btnPrint.UseVisualStyleBackColor = True
        '
        'btnBuildXmlOnly
        '
        Me.btnBuildXmlOnly.Location = New System.Drawing.Point(1040, 8)
        Me.btnBuildXmlOnly.Name = "btnBuildXmlOnly"
        Me.btnBuildXmlOnly.Size = New System.Drawing.Size(110, 45)
        Me.btnBuildXmlOnly.TabIndex = 4
        Me.btnBuildXmlOnly.Text = "Build XML Only"
        Me.btnBuildXmlOnly.UseVisualStyleBackColor = True
        '
        'ButtonCardo
        '
        Me.ButtonCardo.Location = New System.Drawing.Point(1160, 8)
        Me.ButtonCardo.Name = "ButtonCardo"
        Me.ButtonCardo.Size = New System.Drawing.Size(100, 45)
        Me.ButtonCardo.TabIndex = 5
        Me.ButtonCardo.Text = "Cardo"
        Me.ButtonCardo.UseVisualStyleBackColor = True
        '
        'CheckBoxEndlessCycle
        '
        Me.CheckBoxEndlessCycle.AutoSize = True
        Me.CheckBoxEndlessCycle.Location = New System.Drawing.Point(844, 59)
        Me.CheckBoxEndlessCycle.Name = "CheckBoxEndlessCycle"
        Me.CheckBoxEndlessCycle.Size = New System.Drawing.Size(54, 17)
        Me.CheckBoxEndlessCycle.TabIndex = 6
        Me.CheckBoxEndlessCycle.Text = "Cycle"
        Me.CheckBoxEndlessCycle.UseVisualStyleBackColor = True
        '
        'TextBoxMaximumLoopCounter
        '
        Me.TextBoxMaximumLoopCounter.Enabled = False
        Me.TextBoxMaximumLoopCounter.Location = New System.Drawing.Point(910, 57)
        Me.TextBoxMaximumLoopCounter.Name = "TextBoxMaximumLoopCounter"
        Me.TextBoxMaximumLoopCounter.Size = New System.Drawing.Size(50, 20)
        Me.TextBoxMaximumLoopCounter.TabIndex = 7
        Me.TextBoxMaximumLoopCounter.Text = "Till"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(818, 92)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(76, 13)
        Me.Label18.TabIndex = 8
        Me.Label18.Text = "Request XML:"
        '
        'CheckBoxRequestAsciiMode
        '
        Me.CheckBoxRequestAsciiMode.AutoSize = True
        Me.CheckBoxRequestAsciiMode.Enabled = False
        Me.CheckBoxRequestAsciiMode.Location = New System.Drawing.Point(1000, 90)
        Me.CheckBoxRequestAsciiMode.Name = "CheckBoxRequestAsciiMode"
        Me.CheckBoxRequestAsciiMode.Size = New System.Drawing.Size(54, 17)
        Me.CheckBoxRequestAsciiMode.TabIndex = 9
        Me.CheckBoxRequestAsciiMode.Text = "ASCII"
        Me.CheckBoxRequestAsciiMode.UseVisualStyleBackColor = True
        '
        'ButtonRunXml
        '
        Me.ButtonRunXml.Enabled = False
        Me.ButtonRunXml.Location = New System.Drawing.Point(1180, 86)
        Me.ButtonRunXml.Name = "ButtonRunXml"
        Me.ButtonRunXml.Size = New System.Drawing.Size(90, 23)
        Me.ButtonRunXml.TabIndex = 10
        Me.ButtonRunXml.Text = "Run XML"
        Me.ButtonRunXml.UseVisualStyleBackColor = True
        '
        'PaneltWebBrowser1
        '
        Me.PaneltWebBrowser1.Controls.Add(Me.WebBrowser1)
        Me.PaneltWebBrowser1.Location = New System.Drawing.Point(416, 575)
        Me.PaneltWebBrowser1.Name = "PaneltWebBrowser1"
        Me.PaneltWebBrowser1.Size = New System.Drawing.Size(196, 150)
        Me.PaneltWebBrowser1.TabIndex = 11
        Me.PaneltWebBrowser1.Visible = False
        '
        'WebBrowser1
        '
        Me.WebBrowser1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WebBrowser1.Location = New System.Drawing.Point(0, 0)
        Me.WebBrowser1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.Size = New System.Drawing.Size(196, 150)
        Me.WebBrowser1.TabIndex = 0
        '
        'txtRequestXML
        '
        Me.txtRequestXML.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRequestXML.Location = New System.Drawing.Point(818, 112)
        Me.txtRequestXML.Multiline = True
        Me.txtRequestXML.Name = "txtRequestXML"
        Me.txtRequestXML.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtRequestXML.Size = New System.Drawing.Size(452, 230)
        Me.txtRequestXML.TabIndex = 12
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(818, 350)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(82, 13)
        Me.Label28.TabIndex = 13
        Me.Label28.Text = "Response XML:"
        '
        'buttonClearResponseXml
        '
        Me.buttonClearResponseXml.Enabled = False
        Me.buttonClearResponseXml.Location = New System.Drawing.Point(1180, 344)
        Me.buttonClearResponseXml.Name = "buttonClearResponseXml"
        Me.buttonClearResponseXml.Size = New System.Drawing.Size(90, 23)
        Me.buttonClearResponseXml.TabIndex = 14
        Me.buttonClearResponseXml.Text = "Clear"
        Me.buttonClearResponseXml.UseVisualStyleBackColor = True
        '
        'PaneltWebBrowser2
        '
        Me.PaneltWebBrowser2.Controls.Add(Me.WebBrowser2)
        Me.PaneltWebBrowser2.Location = New System.Drawing.Point(614, 575)
        Me.PaneltWebBrowser2.Name = "PaneltWebBrowser2"
        Me.PaneltWebBrowser2.Size = New System.Drawing.Size(196, 150)
        Me.PaneltWebBrowser2.TabIndex = 15
        Me.PaneltWebBrowser2.Visible = False
        '
        'WebBrowser2
        '
        Me.WebBrowser2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WebBrowser2.Location = New System.Drawing.Point(0, 0)
        Me.WebBrowser2.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser2.Name = "WebBrowser2"
        Me.WebBrowser2.Size = New System.Drawing.Size(196, 150)
        Me.WebBrowser2.TabIndex = 0
        '
        'txtResponse
        '
        Me.txtResponse.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtResponse.Location = New System.Drawing.Point(818, 370)
        Me.txtResponse.Multiline = True
        Me.txtResponse.Name = "txtResponse"
        Me.txtResponse.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtResponse.Size = New System.Drawing.Size(452, 230)
        Me.txtResponse.TabIndex = 16
        '
        'lblErrorHandler
        '
        Me.lblErrorHandler.ForeColor = System.Drawing.Color.Red
        Me.lblErrorHandler.Location = New System.Drawing.Point(818, 606)
        Me.lblErrorHandler.Name = "lblErrorHandler"
        Me.lblErrorHandler.Size = New System.Drawing.Size(452, 40)
        Me.lblErrorHandler.TabIndex = 17
        '
        'labelSaveRequestToTests
        '
        Me.labelSaveRequestToTests.AutoSize = True
        Me.labelSaveRequestToTests.Location = New System.Drawing.Point(818, 655)
        Me.labelSaveRequestToTests.Name = "labelSaveRequestToTests"
        Me.labelSaveRequestToTests.Size = New System.Drawing.Size(130, 13)
        Me.labelSaveRequestToTests.TabIndex = 18
        Me.labelSaveRequestToTests.Text = "Save request as test:"
        '
        'textBoxSaveRequestToTests
        '
        Me.textBoxSaveRequestToTests.Location = New System.Drawing.Point(940, 652)
        Me.textBoxSaveRequestToTests.Name = "textBoxSaveRequestToTests"
        Me.textBoxSaveRequestToTests.Size = New System.Drawing.Size(230, 20)
        Me.textBoxSaveRequestToTests.TabIndex = 19
        '
        'buttonSaveRequestToTests
        '
        Me.buttonSaveRequestToTests.Enabled = False
        Me.buttonSaveRequestToTests.Location = New System.Drawing.Point(1180, 650)
        Me.buttonSaveRequestToTests.Name = "buttonSaveRequestToTests"
        Me.buttonSaveRequestToTests.Size = New System.Drawing.Size(90, 23)
        Me.buttonSaveRequestToTests.TabIndex = 20
        Me.buttonSaveRequestToTests.Text = "Save"
        Me.buttonSaveRequestToTests.UseVisualStyleBackColor = True
        '
        'panelConnectedError
        '
        Me.panelConnectedError.Controls.Add(Me.labelConnectedError)
        Me.panelConnectedError.Location = New System.Drawing.Point(818, 680)
        Me.panelConnectedError.Name = "panelConnectedError"
        Me.panelConnectedError.Size = New System.Drawing.Size(452, 50)
        Me.panelConnectedError.TabIndex = 21
        Me.panelConnectedError.Visible = False
        '
        'labelConnectedError
        '
        Me.labelConnectedError.Dock = System.Windows.Forms.DockStyle.Fill
        Me.labelConnectedError.ForeColor = System.Drawing.Color.Red
        Me.labelConnectedError.Location = New System.Drawing.Point(0, 0)
        Me.labelConnectedError.Name = "labelConnectedError"
        Me.labelConnectedError.Size = New System.Drawing.Size(452, 50)
        Me.labelConnectedError.TabIndex = 0
        Me.labelConnectedError.Text = "PinPad is not connected"
        Me.labelConnectedError.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'panelCheckPinpadConnectionOnStarting
        '
        Me.panelCheckPinpadConnectionOnStarting.Controls.Add(Me.labelCheckPinpadConnectionOnStarting)
        Me.panelCheckPinpadConnectionOnStarting.Location = New System.Drawing.Point(818, 680)
        Me.panelCheckPinpadConnectionOnStarting.Name = "panelCheckPinpadConnectionOnStarting"
        Me.panelCheckPinpadConnectionOnStarting.Size = New System.Drawing.Size(452, 50)
        Me.panelCheckPinpadConnectionOnStarting.TabIndex = 22
        '
        'labelCheckPinpadConnectionOnStarting
        '
        Me.labelCheckPinpadConnectionOnStarting.Dock = System.Windows.Forms.DockStyle.Fill
        Me.labelCheckPinpadConnectionOnStarting.Location = New System.Drawing.Point(0, 0)
        Me.labelCheckPinpadConnectionOnStarting.Name = "labelCheckPinpadConnectionOnStarting"
        Me.labelCheckPinpadConnectionOnStarting.Size = New System.Drawing.Size(452, 50)
        Me.labelCheckPinpadConnectionOnStarting.TabIndex = 0
        Me.labelCheckPinpadConnectionOnStarting.Text = "Checking the PinPad connection..."
        Me.labelCheckPinpadConnectionOnStarting.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSimpleTranType
        '
        Me.lblSimpleTranType.AutoSize = True
        Me.lblSimpleTranType.Location = New System.Drawing.Point(10, 13)
        Me.lblSimpleTranType.Name = "lblSimpleTranType"
        Me.lblSimpleTranType.Size = New System.Drawing.Size(106, 13)
        Me.lblSimpleTranType.TabIndex = 0
        Me.lblSimpleTranType.Text = "Transaction Type:"
        '
        'lstSimpleTranType
        '
        Me.lstSimpleTranType.FormattingEnabled = True
        Me.lstSimpleTranType.Items.AddRange(New Object() {"Info"})
        Me.lstSimpleTranType.Location = New System.Drawing.Point(110, 10)
        Me.lstSimpleTranType.Name = "lstSimpleTranType"
        Me.lstSimpleTranType.Size = New System.Drawing.Size(120, 30)
        Me.lstSimpleTranType.TabIndex = 1
        '
        'lblSimpleAmount
        '
        Me.lblSimpleAmount.AutoSize = True
        Me.lblSimpleAmount.Location = New System.Drawing.Point(250, 13)
        Me.lblSimpleAmount.Name = "lblSimpleAmount"
        Me.lblSimpleAmount.Size = New System.Drawing.Size(46, 13)
        Me.lblSimpleAmount.TabIndex = 2
        Me.lblSimpleAmount.Text = "Amount:"
        '
        'txtSimpleAmount
        '
        Me.txtSimpleAmount.Location = New System.Drawing.Point(310, 10)
        Me.txtSimpleAmount.Name = "txtSimpleAmount"
        Me.txtSimpleAmount.Size = New System.Drawing.Size(120, 20)
        Me.txtSimpleAmount.TabIndex = 3
        '
        'ButtonGo8
        '
        Me.ButtonGo8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonGo8.Location = New System.Drawing.Point(450, 6)
        Me.ButtonGo8.Name = "ButtonGo8"
        Me.ButtonGo8.Size = New System.Drawing.Size(110, 40)
        Me.ButtonGo8.TabIndex = 4
        Me.ButtonGo8.Text = "Go"
        Me.ButtonGo8.UseVisualStyleBackColor = True
        '
        'txtSimpleRequest
        '
        Me.txtSimpleRequest.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSimpleRequest.Location = New System.Drawing.Point(10, 60)
        Me.txtSimpleRequest.Multiline = True
        Me.txtSimpleRequest.Name = "txtSimpleRequest"
        Me.txtSimpleRequest.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtSimpleRequest.Size = New System.Drawing.Size(625, 200)
        Me.txtSimpleRequest.TabIndex = 5
        '
        'PanelWebBrowserRequestSimple
        '
        Me.PanelWebBrowserRequestSimple.Controls.Add(Me.WebBrowser5)
        Me.PanelWebBrowserRequestSimple.Location = New System.Drawing.Point(10, 266)
        Me.PanelWebBrowserRequestSimple.Name = "PanelWebBrowserRequestSimple"
        Me.PanelWebBrowserRequestSimple.Size = New System.Drawing.Size(625, 465)
        Me.PanelWebBrowserRequestSimple.TabIndex = 6
        '
        'WebBrowser5
        '
        Me.WebBrowser5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WebBrowser5.Location = New System.Drawing.Point(0, 0)
        Me.WebBrowser5.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser5.Name = "WebBrowser5"
        Me.WebBrowser5.Size = New System.Drawing.Size(625, 465)
        Me.WebBrowser5.TabIndex = 0
        '
        'txtSimpleResponse
        '
        Me.txtSimpleResponse.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSimpleResponse.Location = New System.Drawing.Point(641, 60)
        Me.txtSimpleResponse.Multiline = True
        Me.txtSimpleResponse.Name = "txtSimpleResponse"
        Me.txtSimpleResponse.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtSimpleResponse.Size = New System.Drawing.Size(625, 200)
        Me.txtSimpleResponse.TabIndex = 7
        '
        'PanelWebBrowserResponseSimple
        '
        Me.PanelWebBrowserResponseSimple.Controls.Add(Me.WebBrowser6)
        Me.PanelWebBrowserResponseSimple.Location = New System.Drawing.Point(641, 266)
        Me.PanelWebBrowserResponseSimple.Name = "PanelWebBrowserResponseSimple"
        Me.PanelWebBrowserResponseSimple.Size = New System.Drawing.Size(625, 465)
        Me.PanelWebBrowserResponseSimple.TabIndex = 8
        '
        'WebBrowser6
        '
        Me.WebBrowser6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WebBrowser6.Location = New System.Drawing.Point(0, 0)
        Me.WebBrowser6.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser6.Name = "WebBrowser6"
        Me.WebBrowser6.Size = New System.Drawing.Size(625, 465)
        Me.WebBrowser6.TabIndex = 0
        '
        'grpConnection
        '
        Me.grpConnection.Controls.Add(Me.lblSerialPort)
        Me.grpConnection.Controls.Add(Me.cboPorts)
        Me.grpConnection.Controls.Add(Me.btnRefreshSerialPorts)
        Me.grpConnection.Controls.Add(Me.lblSerialPortComment)
        Me.grpConnection.Controls.Add(Me.Label37)
        Me.grpConnection.Controls.Add(Me.cboSerialPortSpeed)
        Me.grpConnection.Controls.Add(Me.lblIPAddress)
        Me.grpConnection.Controls.Add(Me.txtIPAddress)
        Me.grpConnection.Controls.Add(Me.lblTCPPortNumber)
        Me.grpConnection.Controls.Add(Me.txtTCPPortNumber)
        Me.grpConnection.Controls.Add(Me.Label3)
        Me.grpConnection.Controls.Add(Me.cboDeviceType)
        Me.grpConnection.Controls.Add(Me.btnXmlViewer)
        Me.grpConnection.Location = New System.Drawing.Point(10, 10)
        Me.grpConnection.Name = "grpConnection"
        Me.grpConnection.Size = New System.Drawing.Size(460, 215)
        Me.grpConnection.TabIndex = 0
        Me.grpConnection.TabStop = False
        Me.grpConnection.Text = "Connection"
        '
        'lblSerialPort
        '
        Me.lblSerialPort.AutoSize = True
        Me.lblSerialPort.Location = New System.Drawing.Point(10, 25)
        Me.lblSerialPort.Name = "lblSerialPort"
        Me.lblSerialPort.Size = New System.Drawing.Size(76, 13)
        Me.lblSerialPort.TabIndex = 0
        Me.lblSerialPort.Text = "Serial Port:"
        '
        'cboPorts
        '
        Me.cboPorts.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPorts.FormattingEnabled = True
        Me.cboPorts.Location = New System.Drawing.Point(100, 22)
        Me.cboPorts.Name = "cboPorts"
        Me.cboPorts.Size = New System.Drawing.Size(250, 21)
        Me.cboPorts.TabIndex = 1
        '
        'btnRefreshSerialPorts
        '
        Me.btnRefreshSerialPorts.Location = New System.Drawing.Point(360, 21)
        Me.btnRefreshSerialPorts.Name = "btnRefreshSerialPorts"
        Me.btnRefreshSerialPorts.Size = New System.Drawing.Size(90, 23)
        Me.btnRefreshSerialPorts.TabIndex = 2
        Me.btnRefreshSerialPorts.Text = "Refresh"
        Me.btnRefreshSerialPorts.UseVisualStyleBackColor = True
        '
        'lblSerialPortComment
        '
        Me.lblSerialPortComment.AutoSize = True
        Me.lblSerialPortComment.ForeColor = System.Drawing.Color.Red
        Me.lblSerialPortComment.Location = New System.Drawing.Point(100, 48)
        Me.lblSerialPortComment.Name = "lblSerialPortComment"
        Me.lblSerialPortComment.Size = New System.Drawing.Size(4, 13)
        Me.lblSerialPortComment.TabIndex = 3
        Me.lblSerialPortComment.Text = ""
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(10, 73)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(70, 13)
        Me.Label37.TabIndex = 4
        Me.Label37.Text = "Port Speed:"
        '
        'cboSerialPortSpeed
        '
        Me.cboSerialPortSpeed.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSerialPortSpeed.FormattingEnabled = True
        Me.cboSerialPortSpeed.Location = New System.Drawing.Point(100, 70)
        Me.cboSerialPortSpeed.Name = "cboSerialPortSpeed"
        Me.cboSerialPortSpeed.Size = New System.Drawing.Size(120, 21)
        Me.cboSerialPortSpeed.TabIndex = 5
        '
        'lblIPAddress
        '
        Me.lblIPAddress.AutoSize = True
        Me.lblIPAddress.Location = New System.Drawing.Point(10, 100)
        Me.lblIPAddress.Name = "lblIPAddress"
        Me.lblIPAddress.Size = New System.Drawing.Size(70, 13)
        Me.lblIPAddress.TabIndex = 6
        Me.lblIPAddress.Text = "IP Address:"
        '
        'txtIPAddress
        '
        Me.txtIPAddress.Location = New System.Drawing.Point(100, 97)
        Me.txtIPAddress.Name = "txtIPAddress"
        Me.txtIPAddress.Size = New System.Drawing.Size(150, 20)
        Me.txtIPAddress.TabIndex = 7
        '
        'lblTCPPortNumber
        '
        Me.lblTCPPortNumber.AutoSize = True
        Me.lblTCPPortNumber.Location = New System.Drawing.Point(10, 127)
        Me.lblTCPPortNumber.Name = "lblTCPPortNumber"
        Me.lblTCPPortNumber.Size = New System.Drawing.Size(58, 13)
        Me.lblTCPPortNumber.TabIndex = 8
        Me.lblTCPPortNumber.Text = "TCP Port:"
        '
        'txtTCPPortNumber
        '
        Me.txtTCPPortNumber.Location = New System.Drawing.Point(100, 124)
        Me.txtTCPPortNumber.Name = "txtTCPPortNumber"
        Me.txtTCPPortNumber.Size = New System.Drawing.Size(80, 20)
        Me.txtTCPPortNumber.TabIndex = 9
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(10, 154)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(76, 13)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "Device Type:"
        '
        'cboDeviceType
        '
        Me.cboDeviceType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDeviceType.FormattingEnabled = True
        Me.cboDeviceType.Location = New System.Drawing.Point(100, 151)
        Me.cboDeviceType.Name = "cboDeviceType"
        Me.cboDeviceType.Size = New System.Drawing.Size(120, 21)
        Me.cboDeviceType.TabIndex = 11
        '
        'btnXmlViewer
        '
        Me.btnXmlViewer.Location = New System.Drawing.Point(100, 180)
        Me.btnXmlViewer.Name = "btnXmlViewer"
        Me.btnXmlViewer.Size = New System.Drawing.Size(120, 23)
        Me.btnXmlViewer.TabIndex = 12
        Me.btnXmlViewer.Text = "XML Viewer"
        Me.btnXmlViewer.UseVisualStyleBackColor = True
        '
        'gprMoreFields
        '
        Me.gprMoreFields.Controls.Add(Me.labelAddendumSettlRequest)
        Me.gprMoreFields.Controls.Add(Me.textBoxAddendumSettlRequest)
        Me.gprMoreFields.Controls.Add(Me.labelAddendumSettlResponse)
        Me.gprMoreFields.Controls.Add(Me.textBoxAddendumSettlResponse)
        Me.gprMoreFields.Controls.Add(Me.chkSkipDoubleTranCheck)
        Me.gprMoreFields.Controls.Add(Me.btnSaveMoreFieldsInRegistry)
        Me.gprMoreFields.Controls.Add(Me.ButtonGo2)
        Me.gprMoreFields.Location = New System.Drawing.Point(10, 10)
        Me.gprMoreFields.Name = "gprMoreFields"
        Me.gprMoreFields.Size = New System.Drawing.Size(420, 290)
        Me.gprMoreFields.TabIndex = 0
        Me.gprMoreFields.TabStop = False
        Me.gprMoreFields.Text = "More Fields"
        '
        'labelAddendumSettlRequest
        '
        Me.labelAddendumSettlRequest.AutoSize = True
        Me.labelAddendumSettlRequest.Location = New System.Drawing.Point(10, 22)
        Me.labelAddendumSettlRequest.Name = "labelAddendumSettlRequest"
        Me.labelAddendumSettlRequest.Size = New System.Drawing.Size(142, 13)
        Me.labelAddendumSettlRequest.TabIndex = 0
        Me.labelAddendumSettlRequest.Text = "Addendum Settl Request:"
        '
        'textBoxAddendumSettlRequest
        '
        Me.textBoxAddendumSettlRequest.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textBoxAddendumSettlRequest.Location = New System.Drawing.Point(10, 40)
        Me.textBoxAddendumSettlRequest.Multiline = True
        Me.textBoxAddendumSettlRequest.Name = "textBoxAddendumSettlRequest"
        Me.textBoxAddendumSettlRequest.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.textBoxAddendumSettlRequest.Size = New System.Drawing.Size(400, 70)
        Me.textBoxAddendumSettlRequest.TabIndex = 1
        '
        'labelAddendumSettlResponse
        '
        Me.labelAddendumSettlResponse.AutoSize = True
        Me.labelAddendumSettlResponse.Location = New System.Drawing.Point(10, 118)
        Me.labelAddendumSettlResponse.Name = "labelAddendumSettlResponse"
        Me.labelAddendumSettlResponse.Size = New System.Drawing.Size(148, 13)
        Me.labelAddendumSettlResponse.TabIndex = 2
        Me.labelAddendumSettlResponse.Text = "Addendum Settl Response:"
        '
        'textBoxAddendumSettlResponse
        '
        Me.textBoxAddendumSettlResponse.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textBoxAddendumSettlResponse.Location = New System.Drawing.Point(10, 136)
        Me.textBoxAddendumSettlResponse.Multiline = True
        Me.textBoxAddendumSettlResponse.Name = "textBoxAddendumSettlResponse"
        Me.textBoxAddendumSettlResponse.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.textBoxAddendumSettlResponse.Size = New System.Drawing.Size(400, 70)
        Me.textBoxAddendumSettlResponse.TabIndex = 3
        '
        'chkSkipDoubleTranCheck
        '
        Me.chkSkipDoubleTranCheck.AutoSize = True
        Me.chkSkipDoubleTranCheck.Location = New System.Drawing.Point(10, 216)
        Me.chkSkipDoubleTranCheck.Name = "chkSkipDoubleTranCheck"
        Me.chkSkipDoubleTranCheck.Size = New System.Drawing.Size(198, 17)
        Me.chkSkipDoubleTranCheck.TabIndex = 4
        Me.chkSkipDoubleTranCheck.Text = "Skip double transaction check"
        Me.chkSkipDoubleTranCheck.UseVisualStyleBackColor = True
        '
        'btnSaveMoreFieldsInRegistry
        '
        Me.btnSaveMoreFieldsInRegistry.Location = New System.Drawing.Point(10, 245)
        Me.btnSaveMoreFieldsInRegistry.Name = "btnSaveMoreFieldsInRegistry"
        Me.btnSaveMoreFieldsInRegistry.Size = New System.Drawing.Size(110, 30)
        Me.btnSaveMoreFieldsInRegistry.TabIndex = 5
        Me.btnSaveMoreFieldsInRegistry.Text = "Save"
        Me.btnSaveMoreFieldsInRegistry.UseVisualStyleBackColor = True
        '
        'ButtonGo2
        '
        Me.ButtonGo2.Location = New System.Drawing.Point(300, 245)
        Me.ButtonGo2.Name = "ButtonGo2"
        Me.ButtonGo2.Size = New System.Drawing.Size(110, 30)
        Me.ButtonGo2.TabIndex = 6
        Me.ButtonGo2.Text = "Go"
        Me.ButtonGo2.UseVisualStyleBackColor = True
        '
        'IpayParamslbl
        '
        Me.IpayParamslbl.Controls.Add(Me.IpayCodelbl)
        Me.IpayParamslbl.Controls.Add(Me.TextBoxIpayCode)
        Me.IpayParamslbl.Controls.Add(Me.IpayAmountlbl)
        Me.IpayParamslbl.Controls.Add(Me.TextBoxIpayAmount)
        Me.IpayParamslbl.Controls.Add(Me.IpayNumberlbl)
        Me.IpayParamslbl.Controls.Add(Me.TextBoxIpayNumber)
        Me.IpayParamslbl.Controls.Add(Me.IpayPercentlbl)
        Me.IpayParamslbl.Controls.Add(Me.TextBoxIpayPercent)
        Me.IpayParamslbl.Location = New System.Drawing.Point(10, 310)
        Me.IpayParamslbl.Name = "IpayParamslbl"
        Me.IpayParamslbl.Size = New System.Drawing.Size(420, 90)
        Me.IpayParamslbl.TabIndex = 1
        Me.IpayParamslbl.TabStop = False
        Me.IpayParamslbl.Text = "Ipay Params"
        '
        'IpayCodelbl
        '
        Me.IpayCodelbl.AutoSize = True
        Me.IpayCodelbl.Location = New System.Drawing.Point(10, 25)
        Me.IpayCodelbl.Name = "IpayCodelbl"
        Me.IpayCodelbl.Size = New System.Drawing.Size(34, 13)
        Me.IpayCodelbl.TabIndex = 0
        Me.IpayCodelbl.Text = "Code:"
        '
        'TextBoxIpayCode
        '
        Me.TextBoxIpayCode.Location = New System.Drawing.Point(100, 22)
        Me.TextBoxIpayCode.Name = "TextBoxIpayCode"
        Me.TextBoxIpayCode.Size = New System.Drawing.Size(100, 20)
        Me.TextBoxIpayCode.TabIndex = 1
        '
        'IpayAmountlbl
        '
        Me.IpayAmountlbl.AutoSize = True
        Me.IpayAmountlbl.Location = New System.Drawing.Point(210, 25)
        Me.IpayAmountlbl.Name = "IpayAmountlbl"
        Me.IpayAmountlbl.Size = New System.Drawing.Size(46, 13)
        Me.IpayAmountlbl.TabIndex = 2
        Me.IpayAmountlbl.Text = "Amount:"
        '
        'TextBoxIpayAmount
        '
        Me.TextBoxIpayAmount.Location = New System.Drawing.Point(300, 22)
        Me.TextBoxIpayAmount.Name = "TextBoxIpayAmount"
        Me.TextBoxIpayAmount.Size = New System.Drawing.Size(100, 20)
        Me.TextBoxIpayAmount.TabIndex = 3
        '
        'IpayNumberlbl
        '
        Me.IpayNumberlbl.AutoSize = True
        Me.IpayNumberlbl.Location = New System.Drawing.Point(10, 55)
        Me.IpayNumberlbl.Name = "IpayNumberlbl"
        Me.IpayNumberlbl.Size = New System.Drawing.Size(46, 13)
        Me.IpayNumberlbl.TabIndex = 4
        Me.IpayNumberlbl.Text = "Number:"
        '
        'TextBoxIpayNumber
        '
        Me.TextBoxIpayNumber.Location = New System.Drawing.Point(100, 52)
        Me.TextBoxIpayNumber.Name = "TextBoxIpayNumber"
        Me.TextBoxIpayNumber.Size = New System.Drawing.Size(100, 20)
        Me.TextBoxIpayNumber.TabIndex = 5
        '
        'IpayPercentlbl
        '
        Me.IpayPercentlbl.AutoSize = True
        Me.IpayPercentlbl.Location = New System.Drawing.Point(210, 55)
        Me.IpayPercentlbl.Name = "IpayPercentlbl"
        Me.IpayPercentlbl.Size = New System.Drawing.Size(52, 13)
        Me.IpayPercentlbl.TabIndex = 6
        Me.IpayPercentlbl.Text = "Percent:"
        '
        'TextBoxIpayPercent
        '
        Me.TextBoxIpayPercent.Location = New System.Drawing.Point(300, 52)
        Me.TextBoxIpayPercent.Name = "TextBoxIpayPercent"
        Me.TextBoxIpayPercent.Size = New System.Drawing.Size(100, 20)
        Me.TextBoxIpayPercent.TabIndex = 7
        '
        'gpbPPConfiguration
        '
        Me.gpbPPConfiguration.Controls.Add(Me.CheckBoxSetPinPadConfiguration1)
        Me.gpbPPConfiguration.Controls.Add(Me.CheckBoxGetPinPadConfigurationWithoutTerminalId1)
        Me.gpbPPConfiguration.Controls.Add(Me.chkIdleSwipe)
        Me.gpbPPConfiguration.Controls.Add(Me.txtIdleSwipeAddress)
        Me.gpbPPConfiguration.Controls.Add(Me.chkSmartSwipe)
        Me.gpbPPConfiguration.Controls.Add(Me.chkBlockDoubleTrans)
        Me.gpbPPConfiguration.Controls.Add(Me.chkAccessControl)
        Me.gpbPPConfiguration.Controls.Add(Me.CheckBoxPinpadLock)
        Me.gpbPPConfiguration.Controls.Add(Me.chkCardInside)
        Me.gpbPPConfiguration.Controls.Add(Me.CheckBoxBlockAutoSwitchBatchDelete)
        Me.gpbPPConfiguration.Controls.Add(Me.chkUseFullPAN)
        Me.gpbPPConfiguration.Controls.Add(Me.chkEnableTranSteps)
        Me.gpbPPConfiguration.Controls.Add(Me.txtTranStepsAddress)
        Me.gpbPPConfiguration.Controls.Add(Me.chkMustTranSteps)
        Me.gpbPPConfiguration.Controls.Add(Me.Label21)
        Me.gpbPPConfiguration.Controls.Add(Me.txtShvaTime)
        Me.gpbPPConfiguration.Controls.Add(Me.Label44)
        Me.gpbPPConfiguration.Controls.Add(Me.cboShvaTimerType)
        Me.gpbPPConfiguration.Location = New System.Drawing.Point(440, 10)
        Me.gpbPPConfiguration.Name = "gpbPPConfiguration"
        Me.gpbPPConfiguration.Size = New System.Drawing.Size(420, 400)
        Me.gpbPPConfiguration.TabIndex = 2
        Me.gpbPPConfiguration.TabStop = False
        Me.gpbPPConfiguration.Text = "PinPad Configuration"
        '
        'CheckBoxSetPinPadConfiguration1
        '
        Me.CheckBoxSetPinPadConfiguration1.AutoSize = True
        Me.CheckBoxSetPinPadConfiguration1.Location = New System.Drawing.Point(10, 22)
        Me.CheckBoxSetPinPadConfiguration1.Name = "CheckBoxSetPinPadConfiguration1"
        Me.CheckBoxSetPinPadConfiguration1.Size = New System.Drawing.Size(168, 17)
        Me.CheckBoxSetPinPadConfiguration1.TabIndex = 0
        Me.CheckBoxSetPinPadConfiguration1.Text = "Set PinPad configuration"
        Me.CheckBoxSetPinPadConfiguration1.UseVisualStyleBackColor = True
        '
        'CheckBoxGetPinPadConfigurationWithoutTerminalId1
        '
        Me.CheckBoxGetPinPadConfigurationWithoutTerminalId1.AutoSize = True
        Me.CheckBoxGetPinPadConfigurationWithoutTerminalId1.Location = New System.Drawing.Point(10, 45)
        Me.CheckBoxGetPinPadConfigurationWithoutTerminalId1.Name = "CheckBoxGetPinPadConfigurationWithoutTerminalId1"
        Me.CheckBoxGetPinPadConfigurationWithoutTerminalId1.Size = New System.Drawing.Size(246, 17)
        Me.CheckBoxGetPinPadConfigurationWithoutTerminalId1.TabIndex = 1
        Me.CheckBoxGetPinPadConfigurationWithoutTerminalId1.Text = "Get configuration without terminal id"
        Me.CheckBoxGetPinPadConfigurationWithoutTerminalId1.UseVisualStyleBackColor = True
        '
        'chkIdleSwipe
        '
        Me.chkIdleSwipe.AutoSize = True
        Me.chkIdleSwipe.Location = New System.Drawing.Point(10, 75)
        Me.chkIdleSwipe.Name = "chkIdleSwipe"
        Me.chkIdleSwipe.Size = New System.Drawing.Size(84, 17)
        Me.chkIdleSwipe.TabIndex = 2
        Me.chkIdleSwipe.Text = "Idle swipe"
        Me.chkIdleSwipe.UseVisualStyleBackColor = True
        '
        'txtIdleSwipeAddress
        '
        Me.txtIdleSwipeAddress.Enabled = False
        Me.txtIdleSwipeAddress.Location = New System.Drawing.Point(150, 73)
        Me.txtIdleSwipeAddress.Name = "txtIdleSwipeAddress"
        Me.txtIdleSwipeAddress.Size = New System.Drawing.Size(250, 20)
        Me.txtIdleSwipeAddress.TabIndex = 3
        '
        'chkSmartSwipe
        '
        Me.chkSmartSwipe.AutoSize = True
        Me.chkSmartSwipe.Location = New System.Drawing.Point(10, 100)
        Me.chkSmartSwipe.Name = "chkSmartSwipe"
        Me.chkSmartSwipe.Size = New System.Drawing.Size(90, 17)
        Me.chkSmartSwipe.TabIndex = 4
        Me.chkSmartSwipe.Text = "Smart swipe"
        Me.chkSmartSwipe.UseVisualStyleBackColor = True
        '
        'chkBlockDoubleTrans
        '
        Me.chkBlockDoubleTrans.AutoSize = True
        Me.chkBlockDoubleTrans.Location = New System.Drawing.Point(10, 125)
        Me.chkBlockDoubleTrans.Name = "chkBlockDoubleTrans"
        Me.chkBlockDoubleTrans.Size = New System.Drawing.Size(174, 17)
        Me.chkBlockDoubleTrans.TabIndex = 5
        Me.chkBlockDoubleTrans.Text = "Block double transactions"
        Me.chkBlockDoubleTrans.UseVisualStyleBackColor = True
        '
        'chkAccessControl
        '
        Me.chkAccessControl.AutoSize = True
        Me.chkAccessControl.Location = New System.Drawing.Point(10, 150)
        Me.chkAccessControl.Name = "chkAccessControl"
        Me.chkAccessControl.Size = New System.Drawing.Size(108, 17)
        Me.chkAccessControl.TabIndex = 6
        Me.chkAccessControl.Text = "Access control"
        Me.chkAccessControl.UseVisualStyleBackColor = True
        '
        'CheckBoxPinpadLock
        '
        Me.CheckBoxPinpadLock.AutoSize = True
        Me.CheckBoxPinpadLock.Location = New System.Drawing.Point(10, 175)
        Me.CheckBoxPinpadLock.Name = "CheckBoxPinpadLock"
        Me.CheckBoxPinpadLock.Size = New System.Drawing.Size(90, 17)
        Me.CheckBoxPinpadLock.TabIndex = 7
        Me.CheckBoxPinpadLock.Text = "PinPad lock"
        Me.CheckBoxPinpadLock.UseVisualStyleBackColor = True
        '
        'chkCardInside
        '
        Me.chkCardInside.AutoSize = True
        Me.chkCardInside.Location = New System.Drawing.Point(10, 200)
        Me.chkCardInside.Name = "chkCardInside"
        Me.chkCardInside.Size = New System.Drawing.Size(90, 17)
        Me.chkCardInside.TabIndex = 8
        Me.chkCardInside.Text = "Card inside"
        Me.chkCardInside.UseVisualStyleBackColor = True
        '
        'CheckBoxBlockAutoSwitchBatchDelete
        '
        Me.CheckBoxBlockAutoSwitchBatchDelete.AutoSize = True
        Me.CheckBoxBlockAutoSwitchBatchDelete.Location = New System.Drawing.Point(10, 225)
        Me.CheckBoxBlockAutoSwitchBatchDelete.Name = "CheckBoxBlockAutoSwitchBatchDelete"
        Me.CheckBoxBlockAutoSwitchBatchDelete.Size = New System.Drawing.Size(204, 17)
        Me.CheckBoxBlockAutoSwitchBatchDelete.TabIndex = 9
        Me.CheckBoxBlockAutoSwitchBatchDelete.Text = "Block auto switch batch delete"
        Me.CheckBoxBlockAutoSwitchBatchDelete.UseVisualStyleBackColor = True
        '
        'chkUseFullPAN
        '
        Me.chkUseFullPAN.AutoSize = True
        Me.chkUseFullPAN.Location = New System.Drawing.Point(10, 250)
        Me.chkUseFullPAN.Name = "chkUseFullPAN"
        Me.chkUseFullPAN.Size = New System.Drawing.Size(96, 17)
        Me.chkUseFullPAN.TabIndex = 10
        Me.chkUseFullPAN.Text = "Use full PAN"
        Me.chkUseFullPAN.UseVisualStyleBackColor = True
        '
        'chkEnableTranSteps
        '
        Me.chkEnableTranSteps.AutoSize = True
        Me.chkEnableTranSteps.Location = New System.Drawing.Point(10, 280)
        Me.chkEnableTranSteps.Name = "chkEnableTranSteps"
        Me.chkEnableTranSteps.Size = New System.Drawing.Size(126, 17)
        Me.chkEnableTranSteps.TabIndex = 11
        Me.chkEnableTranSteps.Text = "Enable tran steps"
        Me.chkEnableTranSteps.UseVisualStyleBackColor = True
        '
        'txtTranStepsAddress
        '
        Me.txtTranStepsAddress.Enabled = False
        Me.txtTranStepsAddress.Location = New System.Drawing.Point(150, 278)
        Me.txtTranStepsAddress.Name = "txtTranStepsAddress"
        Me.txtTranStepsAddress.Size = New System.Drawing.Size(250, 20)
        Me.txtTranStepsAddress.TabIndex = 12
        '
        'chkMustTranSteps
        '
        Me.chkMustTranSteps.AutoSize = True
        Me.chkMustTranSteps.Location = New System.Drawing.Point(10, 305)
        Me.chkMustTranSteps.Name = "chkMustTranSteps"
        Me.chkMustTranSteps.Size = New System.Drawing.Size(114, 17)
        Me.chkMustTranSteps.TabIndex = 13
        Me.chkMustTranSteps.Text = "Must tran steps"
        Me.chkMustTranSteps.UseVisualStyleBackColor = True
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(10, 338)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(64, 13)
        Me.Label21.TabIndex = 14
        Me.Label21.Text = "Shva Time:"
        '
        'txtShvaTime
        '
        Me.txtShvaTime.Location = New System.Drawing.Point(150, 335)
        Me.txtShvaTime.Name = "txtShvaTime"
        Me.txtShvaTime.Size = New System.Drawing.Size(120, 20)
        Me.txtShvaTime.TabIndex = 15
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(10, 365)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(70, 13)
        Me.Label44.TabIndex = 16
        Me.Label44.Text = "Timer Type:"
        '
        'cboShvaTimerType
        '
        Me.cboShvaTimerType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboShvaTimerType.FormattingEnabled = True
        Me.cboShvaTimerType.Location = New System.Drawing.Point(150, 362)
        Me.cboShvaTimerType.Name = "cboShvaTimerType"
        Me.cboShvaTimerType.Size = New System.Drawing.Size(120, 21)
        Me.cboShvaTimerType.TabIndex = 17
        '
        'GroupBoxPinPadConfiguration
        '
        Me.GroupBoxPinPadConfiguration.Controls.Add(Me.CheckBoxSetPinPadConfiguration2)
        Me.GroupBoxPinPadConfiguration.Controls.Add(Me.CheckBoxGetPinPadConfigurationWithoutTerminalId2)
        Me.GroupBoxPinPadConfiguration.Controls.Add(Me.chkEnableTranSteps_2)
        Me.GroupBoxPinPadConfiguration.Controls.Add(Me.chkMustTranSteps_2)
        Me.GroupBoxPinPadConfiguration.Controls.Add(Me.txtTranStepsAddress_2)
        Me.GroupBoxPinPadConfiguration.Location = New System.Drawing.Point(870, 10)
        Me.GroupBoxPinPadConfiguration.Name = "GroupBoxPinPadConfiguration"
        Me.GroupBoxPinPadConfiguration.Size = New System.Drawing.Size(400, 140)
        Me.GroupBoxPinPadConfiguration.TabIndex = 3
        Me.GroupBoxPinPadConfiguration.TabStop = False
        Me.GroupBoxPinPadConfiguration.Text = "PinPad Configuration 2"
        '
        'CheckBoxSetPinPadConfiguration2
        '
        Me.CheckBoxSetPinPadConfiguration2.AutoSize = True
        Me.CheckBoxSetPinPadConfiguration2.Location = New System.Drawing.Point(10, 22)
        Me.CheckBoxSetPinPadConfiguration2.Name = "CheckBoxSetPinPadConfiguration2"
        Me.CheckBoxSetPinPadConfiguration2.Size = New System.Drawing.Size(168, 17)
        Me.CheckBoxSetPinPadConfiguration2.TabIndex = 0
        Me.CheckBoxSetPinPadConfiguration2.Text = "Set PinPad configuration"
        Me.CheckBoxSetPinPadConfiguration2.UseVisualStyleBackColor = True
        '
        'CheckBoxGetPinPadConfigurationWithoutTerminalId2
        '
        Me.CheckBoxGetPinPadConfigurationWithoutTerminalId2.AutoSize = True
        Me.CheckBoxGetPinPadConfigurationWithoutTerminalId2.Location = New System.Drawing.Point(10, 45)
        Me.CheckBoxGetPinPadConfigurationWithoutTerminalId2.Name = "CheckBoxGetPinPadConfigurationWithoutTerminalId2"
        Me.CheckBoxGetPinPadConfigurationWithoutTerminalId2.Size = New System.Drawing.Size(246, 17)
        Me.CheckBoxGetPinPadConfigurationWithoutTerminalId2.TabIndex = 1
        Me.CheckBoxGetPinPadConfigurationWithoutTerminalId2.Text = "Get configuration without terminal id"
        Me.CheckBoxGetPinPadConfigurationWithoutTerminalId2.UseVisualStyleBackColor = True
        '
        'chkEnableTranSteps_2
        '
        Me.chkEnableTranSteps_2.AutoSize = True
        Me.chkEnableTranSteps_2.Enabled = False
        Me.chkEnableTranSteps_2.Location = New System.Drawing.Point(10, 75)
        Me.chkEnableTranSteps_2.Name = "chkEnableTranSteps_2"
        Me.chkEnableTranSteps_2.Size = New System.Drawing.Size(126, 17)
        Me.chkEnableTranSteps_2.TabIndex = 2
        Me.chkEnableTranSteps_2.Text = "Enable tran steps"
        Me.chkEnableTranSteps_2.UseVisualStyleBackColor = True
        '
        'chkMustTranSteps_2
        '
        Me.chkMustTranSteps_2.AutoSize = True
        Me.chkMustTranSteps_2.Enabled = False
        Me.chkMustTranSteps_2.Location = New System.Drawing.Point(200, 75)
        Me.chkMustTranSteps_2.Name = "chkMustTranSteps_2"
        Me.chkMustTranSteps_2.Size = New System.Drawing.Size(114, 17)
        Me.chkMustTranSteps_2.TabIndex = 3
        Me.chkMustTranSteps_2.Text = "Must tran steps"
        Me.chkMustTranSteps_2.UseVisualStyleBackColor = True
        '
        'txtTranStepsAddress_2
        '
        Me.txtTranStepsAddress_2.Enabled = False
        Me.txtTranStepsAddress_2.Location = New System.Drawing.Point(10, 105)
        Me.txtTranStepsAddress_2.Name = "txtTranStepsAddress_2"
        Me.txtTranStepsAddress_2.Size = New System.Drawing.Size(380, 20)
        Me.txtTranStepsAddress_2.TabIndex = 4
        '
        'gpbGenericCommand
        '
        Me.gpbGenericCommand.Controls.Add(Me.Label45)
        Me.gpbGenericCommand.Controls.Add(Me.cboSubCommand)
        Me.gpbGenericCommand.Controls.Add(Me.labelAddressForPing)
        Me.gpbGenericCommand.Controls.Add(Me.txtAddressForPing)
        Me.gpbGenericCommand.Location = New System.Drawing.Point(870, 160)
        Me.gpbGenericCommand.Name = "gpbGenericCommand"
        Me.gpbGenericCommand.Size = New System.Drawing.Size(400, 85)
        Me.gpbGenericCommand.TabIndex = 4
        Me.gpbGenericCommand.TabStop = False
        Me.gpbGenericCommand.Text = "Generic Command"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(10, 25)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(76, 13)
        Me.Label45.TabIndex = 0
        Me.Label45.Text = "Sub Command:"
        '
        'cboSubCommand
        '
        Me.cboSubCommand.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSubCommand.FormattingEnabled = True
        Me.cboSubCommand.Location = New System.Drawing.Point(120, 22)
        Me.cboSubCommand.Name = "cboSubCommand"
        Me.cboSubCommand.Size = New System.Drawing.Size(270, 21)
        Me.cboSubCommand.TabIndex = 1
        '
        'labelAddressForPing
        '
        Me.labelAddressForPing.AutoSize = True
        Me.labelAddressForPing.Location = New System.Drawing.Point(10, 55)
        Me.labelAddressForPing.Name = "labelAddressForPing"
        Me.labelAddressForPing.Size = New System.Drawing.Size(106, 13)
        Me.labelAddressForPing.TabIndex = 2
        Me.labelAddressForPing.Text = "Address for ping:"
        '
        'txtAddressForPing
        '
        Me.txtAddressForPing.Location = New System.Drawing.Point(120, 52)
        Me.txtAddressForPing.Name = "txtAddressForPing"
        Me.txtAddressForPing.Size = New System.Drawing.Size(270, 20)
        Me.txtAddressForPing.TabIndex = 3
        '
        'gpbGenericCommand_2
        '
        Me.gpbGenericCommand_2.Controls.Add(Me.labelSubCommand_2)
        Me.gpbGenericCommand_2.Controls.Add(Me.cboSubCommand_2)
        Me.gpbGenericCommand_2.Controls.Add(Me.labelAddressForPing_2)
        Me.gpbGenericCommand_2.Controls.Add(Me.txtAddressForPing_2)
        Me.gpbGenericCommand_2.Location = New System.Drawing.Point(870, 255)
        Me.gpbGenericCommand_2.Name = "gpbGenericCommand_2"
        Me.gpbGenericCommand_2.Size = New System.Drawing.Size(400, 85)
        Me.gpbGenericCommand_2.TabIndex = 5
        Me.gpbGenericCommand_2.TabStop = False
        Me.gpbGenericCommand_2.Text = "Generic Command 2"
        '
        'labelSubCommand_2
        '
        Me.labelSubCommand_2.AutoSize = True
        Me.labelSubCommand_2.Location = New System.Drawing.Point(10, 25)
        Me.labelSubCommand_2.Name = "labelSubCommand_2"
        Me.labelSubCommand_2.Size = New System.Drawing.Size(76, 13)
        Me.labelSubCommand_2.TabIndex = 0
        Me.labelSubCommand_2.Text = "Sub Command:"
        '
        'cboSubCommand_2
        '
        Me.cboSubCommand_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSubCommand_2.FormattingEnabled = True
        Me.cboSubCommand_2.Location = New System.Drawing.Point(120, 22)
        Me.cboSubCommand_2.Name = "cboSubCommand_2"
        Me.cboSubCommand_2.Size = New System.Drawing.Size(270, 21)
        Me.cboSubCommand_2.TabIndex = 1
        '
        'labelAddressForPing_2
        '
        Me.labelAddressForPing_2.AutoSize = True
        Me.labelAddressForPing_2.Location = New System.Drawing.Point(10, 55)
        Me.labelAddressForPing_2.Name = "labelAddressForPing_2"
        Me.labelAddressForPing_2.Size = New System.Drawing.Size(106, 13)
        Me.labelAddressForPing_2.TabIndex = 2
        Me.labelAddressForPing_2.Text = "Address for ping:"
        '
        'txtAddressForPing_2
        '
        Me.txtAddressForPing_2.Location = New System.Drawing.Point(120, 52)
        Me.txtAddressForPing_2.Name = "txtAddressForPing_2"
        Me.txtAddressForPing_2.Size = New System.Drawing.Size(270, 20)
        Me.txtAddressForPing_2.TabIndex = 3
        '
        'ButtonClearLog
        '
        Me.ButtonClearLog.Enabled = False
        Me.ButtonClearLog.Location = New System.Drawing.Point(10, 8)
        Me.ButtonClearLog.Name = "ButtonClearLog"
        Me.ButtonClearLog.Size = New System.Drawing.Size(110, 25)
        Me.ButtonClearLog.TabIndex = 0
        Me.ButtonClearLog.Text = "Clear Log"
        Me.ButtonClearLog.UseVisualStyleBackColor = True
        '
        'ButtonSaveLogToFile
        '
        Me.ButtonSaveLogToFile.Enabled = False
        Me.ButtonSaveLogToFile.Location = New System.Drawing.Point(130, 8)
        Me.ButtonSaveLogToFile.Name = "ButtonSaveLogToFile"
        Me.ButtonSaveLogToFile.Size = New System.Drawing.Size(130, 25)
        Me.ButtonSaveLogToFile.TabIndex = 1
        Me.ButtonSaveLogToFile.Text = "Save Log to File"
        Me.ButtonSaveLogToFile.UseVisualStyleBackColor = True
        '
        'lstLog
        '
        Me.lstLog.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstLog.FormattingEnabled = True
        Me.lstLog.HorizontalScrollbar = True
        Me.lstLog.Location = New System.Drawing.Point(10, 40)
        Me.lstLog.Name = "lstLog"
        Me.lstLog.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.lstLog.Size = New System.Drawing.Size(1256, 690)
        Me.lstLog.TabIndex = 2
        '
        'PanelSignaturePicture1
        '
        Me.PanelSignaturePicture1.Controls.Add(Me.btnBrowseSignatureFile)
        Me.PanelSignaturePicture1.Controls.Add(Me.btnDisplaySignatureFile1)
        Me.PanelSignaturePicture1.Controls.Add(Me.btnClearSignatureDisplay1)
        Me.PanelSignaturePicture1.Location = New System.Drawing.Point(10, 10)
        Me.PanelSignaturePicture1.Name = "PanelSignaturePicture1"
        Me.PanelSignaturePicture1.Size = New System.Drawing.Size(1256, 40)
        Me.PanelSignaturePicture1.TabIndex = 0
        '
        'btnBrowseSignatureFile
        '
        Me.btnBrowseSignatureFile.Location = New System.Drawing.Point(0, 5)
        Me.btnBrowseSignatureFile.Name = "btnBrowseSignatureFile"
        Me.btnBrowseSignatureFile.Size = New System.Drawing.Size(170, 28)
        Me.btnBrowseSignatureFile.TabIndex = 0
        Me.btnBrowseSignatureFile.Text = "Browse Signature File..."
        Me.btnBrowseSignatureFile.UseVisualStyleBackColor = True
        '
        'btnDisplaySignatureFile1
        '
        Me.btnDisplaySignatureFile1.Location = New System.Drawing.Point(180, 5)
        Me.btnDisplaySignatureFile1.Name = "btnDisplaySignatureFile1"
        Me.btnDisplaySignatureFile1.Size = New System.Drawing.Size(140, 28)
        Me.btnDisplaySignatureFile1.TabIndex = 1
        Me.btnDisplaySignatureFile1.Text = "Display Signature"
        Me.btnDisplaySignatureFile1.UseVisualStyleBackColor = True
        '
        'btnClearSignatureDisplay1
        '
        Me.btnClearSignatureDisplay1.Location = New System.Drawing.Point(330, 5)
        Me.btnClearSignatureDisplay1.Name = "btnClearSignatureDisplay1"
        Me.btnClearSignatureDisplay1.Size = New System.Drawing.Size(120, 28)
        Me.btnClearSignatureDisplay1.TabIndex = 2
        Me.btnClearSignatureDisplay1.Text = "Clear Display"
        Me.btnClearSignatureDisplay1.UseVisualStyleBackColor = True
        '
        'PanelSignaturePicture2
        '
        Me.PanelSignaturePicture2.Controls.Add(Me.LabelSignatureFilename2)
        Me.PanelSignaturePicture2.Controls.Add(Me.txtSignatureFilename2)
        Me.PanelSignaturePicture2.Controls.Add(Me.btnBrowseSignatureFile2)
        Me.PanelSignaturePicture2.Controls.Add(Me.btnDisplaySignatureFile2)
        Me.PanelSignaturePicture2.Controls.Add(Me.btnClearSignatureDisplay2)
        Me.PanelSignaturePicture2.Controls.Add(Me.picSignature2)
        Me.PanelSignaturePicture2.Controls.Add(Me.LabelFinalNumberOfPoints)
        Me.PanelSignaturePicture2.Location = New System.Drawing.Point(10, 56)
        Me.PanelSignaturePicture2.Name = "PanelSignaturePicture2"
        Me.PanelSignaturePicture2.Size = New System.Drawing.Size(1256, 675)
        Me.PanelSignaturePicture2.TabIndex = 1
        '
        'LabelSignatureFilename2
        '
        Me.LabelSignatureFilename2.AutoSize = True
        Me.LabelSignatureFilename2.Location = New System.Drawing.Point(0, 9)
        Me.LabelSignatureFilename2.Name = "LabelSignatureFilename2"
        Me.LabelSignatureFilename2.Size = New System.Drawing.Size(94, 13)
        Me.LabelSignatureFilename2.TabIndex = 0
        Me.LabelSignatureFilename2.Text = "Signature File:"
        '
        'txtSignatureFilename2
        '
        Me.txtSignatureFilename2.Location = New System.Drawing.Point(90, 6)
        Me.txtSignatureFilename2.Name = "txtSignatureFilename2"
        Me.txtSignatureFilename2.Size = New System.Drawing.Size(700, 20)
        Me.txtSignatureFilename2.TabIndex = 1
        '
        'btnBrowseSignatureFile2
        '
        Me.btnBrowseSignatureFile2.Location = New System.Drawing.Point(800, 4)
        Me.btnBrowseSignatureFile2.Name = "btnBrowseSignatureFile2"
        Me.btnBrowseSignatureFile2.Size = New System.Drawing.Size(90, 24)
        Me.btnBrowseSignatureFile2.TabIndex = 2
        Me.btnBrowseSignatureFile2.Text = "Browse..."
        Me.btnBrowseSignatureFile2.UseVisualStyleBackColor = True
        '
        'btnDisplaySignatureFile2
        '
        Me.btnDisplaySignatureFile2.Location = New System.Drawing.Point(900, 4)
        Me.btnDisplaySignatureFile2.Name = "btnDisplaySignatureFile2"
        Me.btnDisplaySignatureFile2.Size = New System.Drawing.Size(90, 24)
        Me.btnDisplaySignatureFile2.TabIndex = 3
        Me.btnDisplaySignatureFile2.Text = "Display"
        Me.btnDisplaySignatureFile2.UseVisualStyleBackColor = True
        '
        'btnClearSignatureDisplay2
        '
        Me.btnClearSignatureDisplay2.Enabled = False
        Me.btnClearSignatureDisplay2.Location = New System.Drawing.Point(1000, 4)
        Me.btnClearSignatureDisplay2.Name = "btnClearSignatureDisplay2"
        Me.btnClearSignatureDisplay2.Size = New System.Drawing.Size(90, 24)
        Me.btnClearSignatureDisplay2.TabIndex = 4
        Me.btnClearSignatureDisplay2.Text = "Clear"
        Me.btnClearSignatureDisplay2.UseVisualStyleBackColor = True
        '
        'picSignature2
        '
        Me.picSignature2.BackColor = System.Drawing.Color.White
        Me.picSignature2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picSignature2.Location = New System.Drawing.Point(0, 40)
        Me.picSignature2.Name = "picSignature2"
        Me.picSignature2.Size = New System.Drawing.Size(800, 480)
        Me.picSignature2.TabIndex = 5
        Me.picSignature2.TabStop = False
        '
        'LabelFinalNumberOfPoints
        '
        Me.LabelFinalNumberOfPoints.AutoSize = True
        Me.LabelFinalNumberOfPoints.Location = New System.Drawing.Point(0, 530)
        Me.LabelFinalNumberOfPoints.Name = "LabelFinalNumberOfPoints"
        Me.LabelFinalNumberOfPoints.Size = New System.Drawing.Size(112, 13)
        Me.LabelFinalNumberOfPoints.TabIndex = 6
        Me.LabelFinalNumberOfPoints.Text = "Total Points No: 0"
        Me.LabelFinalNumberOfPoints.Visible = False
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(10, 10)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(106, 13)
        Me.Label48.TabIndex = 0
        Me.Label48.Text = "Merchant Receipt:"
        '
        'txtMerchantReceipt
        '
        Me.txtMerchantReceipt.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMerchantReceipt.Location = New System.Drawing.Point(10, 30)
        Me.txtMerchantReceipt.Multiline = True
        Me.txtMerchantReceipt.Name = "txtMerchantReceipt"
        Me.txtMerchantReceipt.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtMerchantReceipt.Size = New System.Drawing.Size(620, 700)
        Me.txtMerchantReceipt.TabIndex = 1
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(646, 10)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(106, 13)
        Me.Label19.TabIndex = 2
        Me.Label19.Text = "Customer Receipt:"
        '
        'txtCustomerReceipt
        '
        Me.txtCustomerReceipt.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCustomerReceipt.Location = New System.Drawing.Point(646, 30)
        Me.txtCustomerReceipt.Multiline = True
        Me.txtCustomerReceipt.Name = "txtCustomerReceipt"
        Me.txtCustomerReceipt.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtCustomerReceipt.Size = New System.Drawing.Size(620, 700)
        Me.txtCustomerReceipt.TabIndex = 3
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(10, 10)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(94, 13)
        Me.Label50.TabIndex = 0
        Me.Label50.Text = "Deposit Report:"
        '
        'txtdepositReport
        '
        Me.txtdepositReport.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtdepositReport.Location = New System.Drawing.Point(10, 30)
        Me.txtdepositReport.Multiline = True
        Me.txtdepositReport.Name = "txtdepositReport"
        Me.txtdepositReport.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtdepositReport.Size = New System.Drawing.Size(1256, 700)
        Me.txtdepositReport.TabIndex = 1
        '
        'ButtonAddTranFromClipboard
        '
        Me.ButtonAddTranFromClipboard.Location = New System.Drawing.Point(10, 8)
        Me.ButtonAddTranFromClipboard.Name = "ButtonAddTranFromClipboard"
        Me.ButtonAddTranFromClipboard.Size = New System.Drawing.Size(170, 25)
        Me.ButtonAddTranFromClipboard.TabIndex = 0
        Me.ButtonAddTranFromClipboard.Text = "Add from Clipboard"
        Me.ButtonAddTranFromClipboard.UseVisualStyleBackColor = True
        '
        'listBoxBase64
        '
        Me.listBoxBase64.FormattingEnabled = True
        Me.listBoxBase64.HorizontalScrollbar = True
        Me.listBoxBase64.Location = New System.Drawing.Point(10, 40)
        Me.listBoxBase64.Name = "listBoxBase64"
        Me.listBoxBase64.Size = New System.Drawing.Size(170, 690)
        Me.listBoxBase64.TabIndex = 1
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Location = New System.Drawing.Point(190, 10)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.Size = New System.Drawing.Size(780, 720)
        Me.DataGridView1.TabIndex = 2
        '
        'labelInterpretation
        '
        Me.labelInterpretation.AutoSize = True
        Me.labelInterpretation.Location = New System.Drawing.Point(980, 10)
        Me.labelInterpretation.Name = "labelInterpretation"
        Me.labelInterpretation.Size = New System.Drawing.Size(94, 13)
        Me.labelInterpretation.TabIndex = 3
        Me.labelInterpretation.Text = "Interpretation:"
        '
        'listBoxInterpretation
        '
        Me.listBoxInterpretation.FormattingEnabled = True
        Me.listBoxInterpretation.HorizontalScrollbar = True
        Me.listBoxInterpretation.Location = New System.Drawing.Point(980, 30)
        Me.listBoxInterpretation.Name = "listBoxInterpretation"
        Me.listBoxInterpretation.Size = New System.Drawing.Size(286, 650)
        Me.listBoxInterpretation.TabIndex = 4
        '
        'panelAdditionalInformationBottom
        '
        Me.panelAdditionalInformationBottom.Controls.Add(Me.buttonCopyToClipboard)
        Me.panelAdditionalInformationBottom.Enabled = False
        Me.panelAdditionalInformationBottom.Location = New System.Drawing.Point(980, 685)
        Me.panelAdditionalInformationBottom.Name = "panelAdditionalInformationBottom"
        Me.panelAdditionalInformationBottom.Size = New System.Drawing.Size(286, 45)
        Me.panelAdditionalInformationBottom.TabIndex = 5
        '
        'buttonCopyToClipboard
        '
        Me.buttonCopyToClipboard.Location = New System.Drawing.Point(0, 8)
        Me.buttonCopyToClipboard.Name = "buttonCopyToClipboard"
        Me.buttonCopyToClipboard.Size = New System.Drawing.Size(150, 28)
        Me.buttonCopyToClipboard.TabIndex = 0
        Me.buttonCopyToClipboard.Text = "Copy to Clipboard"
        Me.buttonCopyToClipboard.UseVisualStyleBackColor = True
        '
        'ButtonGo9
        '
        Me.ButtonGo9.Enabled = False
        Me.ButtonGo9.Location = New System.Drawing.Point(10, 8)
        Me.ButtonGo9.Name = "ButtonGo9"
        Me.ButtonGo9.Size = New System.Drawing.Size(100, 25)
        Me.ButtonGo9.TabIndex = 0
        Me.ButtonGo9.Text = "Run Test"
        Me.ButtonGo9.UseVisualStyleBackColor = True
        '
        'btbDelete
        '
        Me.btbDelete.Enabled = False
        Me.btbDelete.Location = New System.Drawing.Point(115, 8)
        Me.btbDelete.Name = "btbDelete"
        Me.btbDelete.Size = New System.Drawing.Size(90, 25)
        Me.btbDelete.TabIndex = 1
        Me.btbDelete.Text = "Delete"
        Me.btbDelete.UseVisualStyleBackColor = True
        '
        'btnQaEdit
        '
        Me.btnQaEdit.Enabled = False
        Me.btnQaEdit.Location = New System.Drawing.Point(210, 8)
        Me.btnQaEdit.Name = "btnQaEdit"
        Me.btnQaEdit.Size = New System.Drawing.Size(90, 25)
        Me.btnQaEdit.TabIndex = 2
        Me.btnQaEdit.Text = "Rename"
        Me.btnQaEdit.UseVisualStyleBackColor = True
        '
        'ButtonEditRequest
        '
        Me.ButtonEditRequest.Enabled = False
        Me.ButtonEditRequest.Location = New System.Drawing.Point(305, 8)
        Me.ButtonEditRequest.Name = "ButtonEditRequest"
        Me.ButtonEditRequest.Size = New System.Drawing.Size(90, 25)
        Me.ButtonEditRequest.TabIndex = 3
        Me.ButtonEditRequest.Text = "Edit File"
        Me.ButtonEditRequest.UseVisualStyleBackColor = True
        '
        'lblQaError
        '
        Me.lblQaError.AutoSize = True
        Me.lblQaError.ForeColor = System.Drawing.Color.Red
        Me.lblQaError.Location = New System.Drawing.Point(405, 13)
        Me.lblQaError.Name = "lblQaError"
        Me.lblQaError.Size = New System.Drawing.Size(4, 13)
        Me.lblQaError.TabIndex = 4
        Me.lblQaError.Text = ""
        '
        'lsvTest
        '
        Me.lsvTest.AllowUserToAddRows = False
        Me.lsvTest.AllowUserToDeleteRows = False
        Me.lsvTest.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.lsvTest.Location = New System.Drawing.Point(10, 40)
        Me.lsvTest.MultiSelect = False
        Me.lsvTest.Name = "lsvTest"
        Me.lsvTest.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.lsvTest.Size = New System.Drawing.Size(500, 690)
        Me.lsvTest.TabIndex = 5
        '
        'txtQARequest
        '
        Me.txtQARequest.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtQARequest.Location = New System.Drawing.Point(520, 10)
        Me.txtQARequest.Multiline = True
        Me.txtQARequest.Name = "txtQARequest"
        Me.txtQARequest.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtQARequest.Size = New System.Drawing.Size(746, 150)
        Me.txtQARequest.TabIndex = 6
        '
        'PanelWebBrowserRequestTests
        '
        Me.PanelWebBrowserRequestTests.Controls.Add(Me.WebBrowser3)
        Me.PanelWebBrowserRequestTests.Location = New System.Drawing.Point(520, 166)
        Me.PanelWebBrowserRequestTests.Name = "PanelWebBrowserRequestTests"
        Me.PanelWebBrowserRequestTests.Size = New System.Drawing.Size(746, 210)
        Me.PanelWebBrowserRequestTests.TabIndex = 7
        '
        'WebBrowser3
        '
        Me.WebBrowser3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WebBrowser3.Location = New System.Drawing.Point(0, 0)
        Me.WebBrowser3.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser3.Name = "WebBrowser3"
        Me.WebBrowser3.Size = New System.Drawing.Size(746, 210)
        Me.WebBrowser3.TabIndex = 0
        '
        'txtQAResponse
        '
        Me.txtQAResponse.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtQAResponse.Location = New System.Drawing.Point(520, 384)
        Me.txtQAResponse.Multiline = True
        Me.txtQAResponse.Name = "txtQAResponse"
        Me.txtQAResponse.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtQAResponse.Size = New System.Drawing.Size(746, 150)
        Me.txtQAResponse.TabIndex = 8
        '
        'PanelWebBrowserResponseTests
        '
        Me.PanelWebBrowserResponseTests.Controls.Add(Me.WebBrowser4)
        Me.PanelWebBrowserResponseTests.Location = New System.Drawing.Point(520, 540)
        Me.PanelWebBrowserResponseTests.Name = "PanelWebBrowserResponseTests"
        Me.PanelWebBrowserResponseTests.Size = New System.Drawing.Size(746, 190)
        Me.PanelWebBrowserResponseTests.TabIndex = 9
        '
        'WebBrowser4
        '
        Me.WebBrowser4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WebBrowser4.Location = New System.Drawing.Point(0, 0)
        Me.WebBrowser4.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser4.Name = "WebBrowser4"
        Me.WebBrowser4.Size = New System.Drawing.Size(746, 190)
        Me.WebBrowser4.TabIndex = 0
        '
        'FrmMain
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1284, 811)
        Me.Controls.Add(Me.MyTabControl)
        Me.Controls.Add(Me.MyStatusStrip)
        Me.Controls.Add(Me.MyMenuStrip)
        Me.MainMenuStrip = Me.MyMenuStrip
        Me.Name = "FrmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "SmartRetailTester"
        Me.MyMenuStrip.ResumeLayout(False)
        Me.MyMenuStrip.PerformLayout()
        Me.MyContextMenuStrip.ResumeLayout(False)
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.MyStatusStrip.ResumeLayout(False)
        Me.MyStatusStrip.PerformLayout()
        Me.MyTabControl.ResumeLayout(False)
        Me.TabTester.ResumeLayout(False)
        Me.TabTester.PerformLayout()
        Me.TabSimple.ResumeLayout(False)
        Me.TabSimple.PerformLayout()
        Me.TabCommunication.ResumeLayout(False)
        Me.TabMoreFields.ResumeLayout(False)
        Me.TabLog.ResumeLayout(False)
        Me.TabSignature.ResumeLayout(False)
        Me.TabReceipt.ResumeLayout(False)
        Me.TabReceipt.PerformLayout()
        Me.TabDepositReport.ResumeLayout(False)
        Me.TabDepositReport.PerformLayout()
        Me.TabTRANParser.ResumeLayout(False)
        Me.TabTRANParser.PerformLayout()
        Me.TabQa.ResumeLayout(False)
        Me.TabQa.PerformLayout()
        Me.grpRequestBuilder.ResumeLayout(False)
        Me.grpRequestBuilder.PerformLayout()
        Me.grpInstallments.ResumeLayout(False)
        Me.grpInstallments.PerformLayout()
        Me.PanelTester1.ResumeLayout(False)
        Me.PanelTester1.PerformLayout()
        Me.PanelTester2.ResumeLayout(False)
        Me.grpExtraData.ResumeLayout(False)
        Me.grpExtraData.PerformLayout()
        Me.grpFetchTranData.ResumeLayout(False)
        Me.grpFetchTranData.PerformLayout()
        Me.grpFile.ResumeLayout(False)
        Me.grpFile.PerformLayout()
        Me.panelSignatureCapture.ResumeLayout(False)
        Me.panelSignatureCapture.PerformLayout()
        Me.GroupBoxSignatureTimeout.ResumeLayout(False)
        Me.GroupBoxSignatureTimeout.PerformLayout()
        Me.GroupBoxSignatureDisplayLines.ResumeLayout(False)
        Me.GroupBoxSignatureDisplayLines.PerformLayout()
        Me.GroupBoxSignatureButtons.ResumeLayout(False)
        Me.GroupBoxSignatureButtons.PerformLayout()
        Me.GroupBoxFiles.ResumeLayout(False)
        Me.GroupBoxFiles.PerformLayout()
        Me.GroupBox4Lines.ResumeLayout(False)
        Me.GroupBox4Lines.PerformLayout()
        Me.PaneltWebBrowser1.ResumeLayout(False)
        Me.PaneltWebBrowser2.ResumeLayout(False)
        Me.panelConnectedError.ResumeLayout(False)
        Me.panelConnectedError.PerformLayout()
        Me.panelCheckPinpadConnectionOnStarting.ResumeLayout(False)
        Me.panelCheckPinpadConnectionOnStarting.PerformLayout()
        Me.PanelWebBrowserRequestSimple.ResumeLayout(False)
        Me.PanelWebBrowserResponseSimple.ResumeLayout(False)
        Me.grpConnection.ResumeLayout(False)
        Me.grpConnection.PerformLayout()
        Me.gprMoreFields.ResumeLayout(False)
        Me.gprMoreFields.PerformLayout()
        Me.IpayParamslbl.ResumeLayout(False)
        Me.IpayParamslbl.PerformLayout()
        Me.gpbPPConfiguration.ResumeLayout(False)
        Me.gpbPPConfiguration.PerformLayout()
        Me.GroupBoxPinPadConfiguration.ResumeLayout(False)
        Me.GroupBoxPinPadConfiguration.PerformLayout()
        Me.gpbGenericCommand.ResumeLayout(False)
        Me.gpbGenericCommand.PerformLayout()
        Me.PanelSignaturePicture1.ResumeLayout(False)
        Me.PanelSignaturePicture2.ResumeLayout(False)
        Me.PanelSignaturePicture2.PerformLayout()
        CType(Me.picSignature2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelAdditionalInformationBottom.ResumeLayout(False)
        CType(Me.lsvTest, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelWebBrowserRequestTests.ResumeLayout(False)
        Me.PanelWebBrowserResponseTests.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub


    Friend WithEvents NotifyIcon As System.Windows.Forms.NotifyIcon
    Friend WithEvents MyContextMenuStrip As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents MyMenuStrip As System.Windows.Forms.MenuStrip
    Friend WithEvents MyToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RestoreToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OptionsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MyOpenFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents MySerialPort As System.IO.Ports.SerialPort
    Friend WithEvents TabTester As System.Windows.Forms.TabPage
    Friend WithEvents grpRequestBuilder As System.Windows.Forms.GroupBox
    Friend WithEvents txtCardNumber As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents grpFetchTranData As System.Windows.Forms.GroupBox
    Friend WithEvents txtAsmachta As System.Windows.Forms.TextBox
    Friend WithEvents lblAsmachta As System.Windows.Forms.Label
    Friend WithEvents txtBatchNumber As System.Windows.Forms.TextBox
    Friend WithEvents lblBatchNumber As System.Windows.Forms.Label
    Friend WithEvents grpFile As System.Windows.Forms.GroupBox
    Friend WithEvents btnDeleteFetchedFile As System.Windows.Forms.Button
    Friend WithEvents lblFileType As System.Windows.Forms.Label
    Friend WithEvents txtFetchFileFullPath As System.Windows.Forms.TextBox
    Friend WithEvents lblImageFile As System.Windows.Forms.Label
    Friend WithEvents btnSelectFileImage As System.Windows.Forms.Button
    Friend WithEvents txtFullFilePath As System.Windows.Forms.TextBox
    Friend WithEvents grpExtraData As System.Windows.Forms.GroupBox
    Friend WithEvents txtAddOnData As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtTermNo As System.Windows.Forms.TextBox
    Friend WithEvents LabelTerminalNumber As System.Windows.Forms.Label
    Friend WithEvents labelAuthorizationNumber As System.Windows.Forms.Label
    Friend WithEvents LabelJCodes As System.Windows.Forms.Label
    Friend WithEvents lstJCodes As System.Windows.Forms.ListBox
    Friend WithEvents grpInstallments As System.Windows.Forms.GroupBox
    Friend WithEvents txtNotFirstPayment As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtFirstPayment As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtNoPayments As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtStarsAmount As System.Windows.Forms.TextBox
    Friend WithEvents labelStarsAmount As System.Windows.Forms.Label
    Friend WithEvents label_TransactionType_Action As System.Windows.Forms.Label
    Friend WithEvents labelCreditTerms As System.Windows.Forms.Label
    Friend WithEvents label_Mti_Language As System.Windows.Forms.Label
    Friend WithEvents listBox_TransactionType_Action As System.Windows.Forms.ListBox
    Friend WithEvents lstCurrencyCodes As System.Windows.Forms.ListBox
    Friend WithEvents lstCreditTerms As System.Windows.Forms.ListBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cboFunctions As System.Windows.Forms.ComboBox
    Friend WithEvents labelCurrency As System.Windows.Forms.Label
    Friend WithEvents ButtonGo1 As System.Windows.Forms.Button
End Class
End Namespace
