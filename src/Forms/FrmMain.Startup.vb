' Startup part of the main form: it holds a shared font, accessor properties over state fields
' kept elsewhere in the class, hover handlers shared by many controls, the Load handler and the
' status-strip builder. Load runs one long sequence. It fills the controls, reads general options
' from the registry and reads INI settings to decide between the payment service and a direct
' port. It then sets default visibility and values, and may start the device connection by calling
' btnGo_Click itself. UpdateStatusStrip is called from the load and needs cboDeviceType to already
' have a selected item when it runs.
Imports System.IO
Imports System.Reflection
Imports SmartRetailTester.Classes
Imports UtilsLib

Namespace Forms
    Partial Public Class FrmMain
        Inherits System.Windows.Forms.Form

#Region "Declarations"


        ''' <summary>
        ''' One bold 12-point Courier New font, created once and shared by every FrmMain instance
        ''' because the field is Shared.
        ''' </summary>
        Private Shared ReadOnly FontCourierNew As Font = New Font("Courier New", CType(12, Single), FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))

#End Region

#Region "===================================   FrmMain   ========================================================"

#Region "============================   Declarations   ========================================================"

        'Device Related
        Public Property XmlViewer As FrmXmlViewer
            Get
                Return Me._mFrmXmlViewer
            End Get
            Set(value As FrmXmlViewer)
                Me._mFrmXmlViewer = value
            End Set
        End Property

        ''' <summary>
        ''' Read-only only in the sense that the reference cannot be replaced; callers get the
        ''' dictionary itself and can add or remove ports in it.
        ''' </summary>
        Private ReadOnly Property SerialPortsDictionary As Dictionary(Of Integer, cSerialPort)
            Get
                Return Me._mDictSerialPorts
            End Get
        End Property

        Private Property FinalExit As Boolean
            Get
                Return Me._mBFinalExit
            End Get
            Set(value As Boolean)
                Me._mBFinalExit = value
            End Set
        End Property

        Private Property DuringPopulation As Boolean
            Get
                Return Me._mBDuringPopulation
            End Get
            Set(value As Boolean)
                Me._mBDuringPopulation = value
            End Set
        End Property

        Private ReadOnly Property KnownDevicesCollection As Collection
            Get
                Return Me._mColKnownDevices
            End Get
        End Property


#End Region

#End Region




#Region "Shared events"

        ''' <summary>
        ''' One handler serves every button listed; sender tells which one. A new button needs
        ''' adding to both this list and the MouseLeave list, or its hover effect will be applied
        ''' and never removed.
        ''' </summary>
        Private Sub btn_MouseEnter(sender As System.Object, e As System.EventArgs) Handles ButtonAddTranFromClipboard.MouseEnter, btbDelete.MouseEnter, btnClearSignatureDisplay2.MouseEnter, btnDisplaySignatureFile2.MouseEnter, btnBrowseSignatureFile2.MouseEnter, btnBuildXmlOnly.MouseEnter, btnQaEdit.MouseEnter, buttonCopyToClipboard.MouseEnter, ButtonClearLog.MouseEnter, buttonClearResponseXml.MouseEnter, buttonSaveRequestToTests.MouseEnter, ButtonEditRequest.MouseEnter, ButtonGo1.MouseEnter, ButtonGo9.MouseEnter, ButtonRunXml.MouseEnter, ButtonSaveLogToFile.MouseEnter, ButtonGo2.MouseEnter, btnSaveMoreFieldsInRegistry.MouseEnter, ButtonGo8.MouseEnter, ButtonCardo.MouseEnter
            Util.ButtonMouseEnter(sender, 1)
        End Sub

        Private Sub btn_MouseLeave(sender As System.Object, e As System.EventArgs) Handles ButtonAddTranFromClipboard.MouseLeave, btbDelete.MouseLeave, btnClearSignatureDisplay2.MouseLeave, btnDisplaySignatureFile2.MouseLeave, btnBrowseSignatureFile2.MouseLeave, btnBuildXmlOnly.MouseLeave, btnQaEdit.MouseLeave, buttonCopyToClipboard.MouseLeave, ButtonClearLog.MouseLeave, buttonClearResponseXml.MouseLeave, buttonSaveRequestToTests.MouseLeave, ButtonEditRequest.MouseLeave, ButtonGo1.MouseLeave, ButtonGo9.MouseLeave, ButtonRunXml.MouseLeave, ButtonSaveLogToFile.MouseLeave, ButtonGo2.MouseLeave, btnSaveMoreFieldsInRegistry.MouseLeave, ButtonGo8.MouseLeave, ButtonCardo.MouseLeave
            Util.ButtonMouseLeave(sender)
        End Sub

        ''' <summary>
        ''' Same pairing rule as the buttons: each checkbox here must also appear in the MouseLeave
        ''' list below.
        ''' </summary>
        Private Sub checkBox_MouseEnter(sender As System.Object, e As System.EventArgs) Handles chkCardInside.MouseEnter, chkBlockDoubleTrans.MouseEnter, chkAllowCardInsideAfter.MouseEnter, chkAllowCardInsideBefore.MouseEnter, chkAccessControl.MouseEnter, chkDeleteFetchedFileAutomatically.MouseEnter, chkEnableTranSteps.MouseEnter, chkMustTranSteps.MouseEnter, chkSmartSwipe.MouseEnter, chkIdleSwipe.MouseEnter, chkUseFullPAN.MouseEnter, CheckBoxBlockAutoSwitchBatchDelete.MouseEnter, CheckBoxGetPinPadConfigurationWithoutTerminalId1.MouseEnter, CheckBoxPinpadLock.MouseEnter, CheckBoxRequestAsciiMode.MouseEnter, CheckBoxSetPinPadConfiguration1.MouseEnter, CheckBoxSignatureButtonApprove.MouseEnter, CheckBoxSignatureButtonCancel.MouseEnter, CheckBoxSignatureButtonClear.MouseEnter, CheckBoxSwitchSend.MouseEnter, CheckBoxGetToken.MouseEnter, CheckBoxMonitor.MouseEnter
            Util.CheckBoxMouseEnter(sender)
        End Sub

        Private Sub checkBox_MouseLeave(sender As System.Object, e As System.EventArgs) Handles chkCardInside.MouseLeave, chkBlockDoubleTrans.MouseLeave, chkAllowCardInsideAfter.MouseLeave, chkAllowCardInsideBefore.MouseLeave, chkAccessControl.MouseLeave, chkDeleteFetchedFileAutomatically.MouseLeave, chkEnableTranSteps.MouseLeave, chkMustTranSteps.MouseLeave, chkSmartSwipe.MouseLeave, chkIdleSwipe.MouseLeave, chkUseFullPAN.MouseLeave, CheckBoxBlockAutoSwitchBatchDelete.MouseLeave, CheckBoxGetPinPadConfigurationWithoutTerminalId1.MouseLeave, CheckBoxPinpadLock.MouseLeave, CheckBoxRequestAsciiMode.MouseLeave, CheckBoxSetPinPadConfiguration1.MouseLeave, CheckBoxSignatureButtonApprove.MouseLeave, CheckBoxSignatureButtonCancel.MouseLeave, CheckBoxSignatureButtonClear.MouseLeave, CheckBoxSwitchSend.MouseLeave, CheckBoxGetToken.MouseLeave, CheckBoxMonitor.MouseLeave
            Util.CheckBoxMouseLeave(sender)
        End Sub

#End Region

        Private Sub frmMain_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
            ' Any exception below skips every remaining step of the load and shows its message in
            ' the error label, but the form still opens. Only the registry read has its own
            ' handler.
            Try
                Globals.RegistryManager.GeneralOptions.SmartSignature = False

                txtRequestXML.Text = ""
                ' Controls are cleared and populated before the registry options are read, and
                ' UpdateControls runs only after that read, so the controls exist before they are
                ' set from the loaded options.
                ClearOutputFields()

                PopulateKnownDevicesCollection()

                PopulateControls()
                PopulatePortsCombobox()

                Try

                    Globals.RegistryManager.GeneralOptions.LoadAllOptionsFromRegistry()
                Catch ex As Exception
                    ' A registry failure is reported without the exception text, and the load
                    ' carries on with whatever option values are already in place.
                    ShowErrorHandler("Error reading general options from the registry")
                End Try

                UpdateControls()
                UpdateControlsOnTabMoreFields()

                CaspitPayment.GlobalObject.WithCaspitPaymentService = UtilsL.ConfigIniValue(UtilsL.ConfigIniType.CaspitPaymentService, "")

                'using CaspitPaymentService
                If (CaspitPayment.GlobalObject.WithCaspitPaymentService) Then
                    CaspitPayment.GlobalObject.UsbComPortNo = "0"
                    UtilsL.ConfigIniValue(UtilsL.ConfigIniType.UsbComPortIndex, "0")
                Else
                    CaspitPayment.GlobalObject.UsbComPortNo = UtilsL.ConfigIniValue(UtilsL.ConfigIniType.UsbComPortNo, "")
                End If


                StartToolStripMenuItem.Enabled = CaspitPayment.GlobalObject.WithCaspitPaymentService
                UpdateStatusStrip()
                InitializeLsvTest()
                ' Amount is copied from the box's designer text here, before the box is emptied
                ' further down, so the property keeps that initial value.
                Me.Amount = txtAmount.Text


                ' Uses whatever terminal number is in txtTermNo at this point, because the box is
                ' only reset to "001" later. A serial "12" with terminal "001" gives "12001"
                ' followed by ten timestamp digits.
                txtXField.Text = UtilsL.ConfigIniValue(UtilsL.ConfigIniType.SerialNumber, "") & txtTermNo.Text & Now.ToString("yyMMddHHss")
                Me.DisableTabPages()
                ' Sizes the drop-down to show every item without a scrollbar; for example, 8 items
                ' of 13 pixels give 104. With no items the height would be zero, which the
                ' ComboBox rejects with an exception, ending the load in the catch below.
                comboBoxAuthCodeManpik.DropDownHeight = comboBoxAuthCodeManpik.ItemHeight * comboBoxAuthCodeManpik.Items.Count

                ' Records ButtonGo1's bounds, as they are when the form loads, in class fields.
                _buttonGo1Left = ButtonGo1.Left
                _buttonGo1Top = ButtonGo1.Top
                _buttonGo1Height = ButtonGo1.Height
                _buttonGo1Width = ButtonGo1.Width

                'Display the version number of the application
                Me.Text = Assembly.GetExecutingAssembly().GetName().Name & " " & _
                          Assembly.GetExecutingAssembly().GetName().Version.ToString()

                Command13Response()

                ' The monitor checkbox mirrors the transaction-steps setting and can only be
                ' changed when that setting is on. UpdateStatusStrip already ran above, so the
                ' status strip shows the monitor state from before this line.
                chkEnableTranSteps.Checked = (UtilsL.ConfigIniValue(UtilsL.ConfigIniType.EnableTranSteps, "") = "1")
                CheckBoxMonitor.Checked = chkEnableTranSteps.Checked
                CheckBoxMonitor.Enabled = CheckBoxMonitor.Checked

                If System.IO.Directory.Exists(_testerPath) = False Then
                    System.IO.Directory.CreateDirectory(_testerPath)
                End If


                txtSignatureFilename2.Text = _lastSignFile

                ButtonCardo.Visible = UtilsL.ConfigIniValue(UtilsL.ConfigIniType.Cardo, "") = "1"


                ' The optional input fields start hidden; nothing in this method makes them
                ' visible again.
                grpFile.Visible = False
                LabelJCodes.Visible = False
                lstJCodes.Visible = False
                labelXField.Visible = False
                txtXField.Visible = False

                labelCreditTerms.Visible = False
                lstCreditTerms.Visible = False

                label_RetrieveFileName_ServiceId.Visible = False
                comboBox_RetrieveFileName_ServiceId.Visible = False

                label_Cashback_Surcharge.Visible = False
                textBox_CashbackAmount_Surcharge.Visible = False

                label_Mti_Language.Visible = False
                comboBox_Mti_Language.Visible = False

                label_TransactionType_Action.Visible = False
                listBox_TransactionType_Action.Visible = False

                label_PanEntryMode_EntryMode.Visible = False
                comboBox_PanEntryMode_EntryMode.Visible = False

                labelStarsAmount.Visible = False
                txtStarsAmount.Visible = False


                labelAuthorizationNumber.Visible = False
                txtAuthorizationNumber.Visible = False

                labelComboBoxAuthCodeManpik.Visible = False
                comboBoxAuthCodeManpik.Visible = False

                PanelTester1.Visible = False
                PanelTester2.Visible = False

                grpExtraData.Visible = False
                grpFetchTranData.Visible = False

                labelBoxOrdinalRecord.Visible = False
                textBoxOrdinalRecord.Visible = False

                labelPanCardNumber.Visible = False
                textBoxPanCardNumber.Visible = False

                panelSignatureCapture.Visible = True

                CheckBoxEndlessCycle.Visible = False

                ' The checkbox is moved to fixed pixel coordinates even though it stays hidden.
                CheckBoxEndlessCycle.Left = 844
                CheckBoxEndlessCycle.Top = 59

                TextBoxMaximumLoopCounter.Visible = False

                txtAmount.Text = ""

                PanelSignaturePicture1.Visible = True
                PanelSignaturePicture2.Visible = True

                ' Twelve timestamp digits plus "00" make a 14-character request id.
                TextBoxRequestId.Text = Now.ToString("yyyyMMddHHmm") & "00"
                ComboBoxContinueJ2.SelectedIndex = 0

                ' Repaints synchronously so the layout changes above are drawn before the
                ' automatic start below runs.
                Me.Refresh()

                CaspitPayment.GlobalObject.WithCaspitPaymentService = UtilsL.ConfigIniValue(UtilsL.ConfigIniType.CaspitPaymentService, "")
                'using CaspitPaymentService
                CaspitPayment.GlobalObject.UsbComPortNo = "0"
                If (CaspitPayment.GlobalObject.WithCaspitPaymentService) Then
                    UtilsL.ConfigIniValue(UtilsL.ConfigIniType.UsbComPortIndex, "0")
                    CaspitPayment.GlobalObject.UsbComPortNo = "0"
                Else
                    CaspitPayment.GlobalObject.UsbComPortNo = UtilsL.ConfigIniValue(UtilsL.ConfigIniType.UsbComPortNo, "")
                End If
                ' The device connection starts on its own when the payment service is in use, or
                ' when both the USB port number and the port index are "0". With the service off,
                ' port "0" and index "3", nothing starts and the user must press ButtonGo1.
                If ((CaspitPayment.GlobalObject.WithCaspitPaymentService) Or (CaspitPayment.GlobalObject.UsbComPortNo = "0" AndAlso UtilsL.ConfigIniValue(UtilsL.ConfigIniType.UsbComPortIndex, "") = "0")) Then
                    ' The handler is invoked directly with no event arguments, so btnGo_Click must
                    ' not rely on e.
                    btnGo_Click(ButtonGo1, Nothing)
                End If

                ' Cleared only after the automatic start, so that call still sees the load-time
                ' value. If any earlier step throws, the flag is never cleared here.
                _onLoad = False

                ' The terminal number and raise timeout get their defaults after the automatic
                ' start, so btnGo_Click sees the values these boxes held before.
                txtTermNo.Text = "001"
                txtTermNo.Visible = True

                TextBoxRaiseTimeout.Text = "2"
                TextBoxRaiseTimeout.Visible = True

                txtRequestXML.Text = ""

                WebBrowser1.Visible = False
                panelCheckPinpadConnectionOnStarting.Visible = False
                cboFunctions.DropDownHeight = cboFunctions.ItemHeight * cboFunctions.Items.Count
                ' Needs at least two items in cboFunctions; otherwise the index is out of range
                ' and the load ends in the catch.
                cboFunctions.SelectedIndex = 1

            Catch ex As Exception
                ShowErrorHandler("Error loading the main window: " & ex.Message)
            End Try
            ' Runs after the Try block, so it is reached whether the load succeeded or not.
            Globals.PublicMessageFormShow(False)


        End Sub
        ''' <summary>
        ''' Builds the status-strip texts from INI settings and current control state. It writes
        ''' nothing else on the form.
        ''' </summary>
        Private Sub UpdateStatusStrip()
            StatusBarTerminalId.Text = ""

            Dim interface_type As String

            If UtilsL.ConfigIniValue(UtilsL.ConfigIniType.CaspitPaymentService, "") = "1" Then  'using CaspitPaymentService
                UtilsL.ConfigIniValue(UtilsL.ConfigIniType.UsbComPortIndex, "0")
                UtilsL.ConfigIniValue(UtilsL.ConfigIniType.UsbComPortNo, "0")
                interface_type = "CaspitPaymentService"
            Else
                interface_type = "Direct PCL"
                Dim CommPortValue As String
                CommPortValue = UtilsL.ConfigIniValue(UtilsL.ConfigIniType.UsbComPortNo, "")
                If CommPortValue <> "0" Then
                    interface_type = "Direct USB Port: " & CommPortValue
                Else
                    Dim UsbComPortIndex As String = UtilsL.ConfigIniValue(UtilsL.ConfigIniType.UsbComPortIndex, "")
                    If UsbComPortIndex <> "0" Then
                        interface_type = UtilsL.ConfigIniValue(UtilsL.ConfigIniType.UsbComPortIndex, "") & ":" & UtilsL.ConfigIniValue(UtilsL.ConfigIniType.UsbComPortName, "") & "/"
                    End If
                End If
            End If
            StatusBarInterface.Text = "Interface: " & interface_type

            ' No selection makes device Nothing, and reading Description then throws a
            ' NullReferenceException; during the load this lands in the load's catch.
            Dim device As CDeviceType = CType(cboDeviceType.SelectedItem, CDeviceType)
            StatusBarDevice.Text = String.Format("Device: {0}", device.Description)
            If UtilsL.ConfigIniValue(UtilsL.ConfigIniType.Log, "") = "1" Then
                StatusBarLog.Text = "Log Enabled"
            Else
                StatusBarLog.Text = "Log Disabled"
            End If
            ' Reflects the checkbox at the moment of the call, so it must be called again after
            ' CheckBoxMonitor changes for the strip to stay current.
            If CheckBoxMonitor.Checked = True Then
                StatusBarWithMonitor.Text = "With Monitor"
            Else
                StatusBarWithMonitor.Text = "Without Monitor"
            End If
        End Sub
        Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
            ' Opens the about box through the form's default instance and blocks until it is
            ' closed.
            FrmAboutBox.ShowDialog()
        End Sub


    End Class

End Namespace
