' A modal settings dialog that shows terminal, connection, logging and printer options and writes
' the user's edits back on OK. Callers use ShowDialog(pGeneralOptions), which keeps the options
' object in a field, fills the controls from ConfigIniValue entries and that object, builds the
' printer list, and only then shows the form. The OK handler reads the controls back into the same
' object, saves it to the registry and passes the INI-backed fields to ConfigIniValue. Cancel
' closes without writing anything. Key-press and CheckedChanged handlers filter typed input and
' keep dependent controls enabled to match their checkboxes.
Imports UtilsLib.UtilsL
Imports CaspitPayment.GlobalObject
Imports SmartRetailTester.Classes
Imports SmartRetailTester.Classes.Globals

Namespace Forms
Public Class FrmGeneralSettings
    ''' <summary>
    ''' Both dialog buttons share one hover look, handled by Util.
    ''' </summary>
    Private Sub btn_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cancel_Button.MouseEnter, OK_Button.MouseEnter
        Util.ButtonMouseEnter(sender, 1)
    End Sub

    Private Sub btn_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cancel_Button.MouseLeave, OK_Button.MouseLeave
        Util.ButtonMouseLeave(sender)
    End Sub

    ''' <summary>
    ''' Every checkbox on the form gets the same hover styling through Util.
    ''' </summary>
    Private Sub checkBox_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkLogEnabled.MouseEnter, chkForceSerialPortNumber.MouseEnter, chkAutoBuildUserDataField.MouseEnter, chkAlertMBox.MouseEnter, chkAutoPrintReceipt.MouseEnter, chbTcpServerEnabled.MouseEnter, CheckBoxAddToXmlComments.MouseEnter
        Util.CheckBoxMouseEnter(sender)
    End Sub

    Private Sub checkBox_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkLogEnabled.MouseLeave, chkForceSerialPortNumber.MouseLeave, chkAutoBuildUserDataField.MouseLeave, chkAlertMBox.MouseLeave, chkAutoPrintReceipt.MouseLeave, chbTcpServerEnabled.MouseLeave, CheckBoxAddToXmlComments.MouseLeave
        Util.CheckBoxMouseLeave(sender)
    End Sub

    ''' <summary>
    ''' Read-only access to the options object handed to ShowDialog; every load and save step on
    ''' this form goes through it.
    ''' </summary>
    Private ReadOnly Property GeneralOptions() As CGeneralOptions
        Get
            Return _mPGeneralOptions
        End Get
    End Property

    Private _mPGeneralOptions As CGeneralOptions
    ''' <summary>
    ''' The field must be set before the two populate calls, because both read GeneralOptions;
    ''' passing Nothing makes the first property read in PopulateFormControls throw.
    ''' </summary>
    Public Overloads Function ShowDialog(ByVal pGeneralOptions As CGeneralOptions) As DialogResult
        _mPGeneralOptions = pGeneralOptions

        PopulateFormControls()
        PopulateInstalledPrintersCombo()
        Return Me.ShowDialog()
    End Function


    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click

        ' mandatory settings
        GeneralOptions.TerminalId = txtTerminalId.Text
        ' The checkbox is the inverse of SmartSignature; PopulateFormControls applies the same
        ' inversion, so a load followed by OK keeps the value.
        GeneralOptions.SmartSignature = (CheckBoxAddToXmlComments.Checked = False)

        ' Typed text here is digits only; as with the serial port below, Val gives 0 for empty
        ' text and stops at the first non-digit of pasted text.
        GeneralOptions.TCPPortNumber = Val(txtTcpPort.Text)
        ' Empty text falls back to the default listener address, but text of only spaces is not
        ' empty, so Trim turns it into an empty string.
        GeneralOptions.IdleSwipeListener = IIf(String.IsNullOrEmpty(txtIdleSwipeListener.Text), "127.0.0.1/1200", txtIdleSwipeListener.Text.Trim)

        ' InterfaceType is only ever set to TCP here; unchecking the box leaves whatever
        ' InterfaceType the object already held.
        If chbTcpServerEnabled.Checked = True Then
            GeneralOptions.InterfaceType = CEnums.EnuInterface.InterfaceTCP
        End If
        GeneralOptions.ForceSerialPortNumber = chkForceSerialPortNumber.Checked
        GeneralOptions.SerialPortNumber = Val(txtForcedSerialPortNumber.Text)
        GeneralOptions.IsTcpEnabled = chbTcpServerEnabled.Checked
        GeneralOptions.AutoBuildUserDataField = chkAutoBuildUserDataField.Checked
        GeneralOptions.PrinterName = cmbPrinters.Text
        GeneralOptions.AutoPrintReceipt = chkAutoPrintReceipt.Checked
        GeneralOptions.AlertMessageBox = chkAlertMBox.Checked
        ' An empty box keeps the service name already stored in the options object.
        If Not String.IsNullOrEmpty(txtCaspitPaymentServiceName.Text) Then GeneralOptions.CaspitPaymentServiceName = txtCaspitPaymentServiceName.Text

        ' The registry save covers only GeneralOptions; the following INI fields take the raw
        ' text-box strings, so they are not passed through Val.
        GeneralOptions.SaveAllOptionsInRegistry()
        ConfigIniValue(ConfigIniType.terminalId, txtTerminalId.Text)
        ConfigIniValue(ConfigIniType.TransactionTimeout, txtTransactionTimeout.Text)
        ConfigIniValue(ConfigIniType.IpAddress, txtWindowsServiceIP.Text)
        ConfigIniValue(ConfigIniType.IpPort, txtWindowsServicePort.Text)

        ' The log flag is stored as "1" or "0"; on load only an exact "1" checks the box.
        If chkLogEnabled.Checked = True Then
            ConfigIniValue(ConfigIniType.LogEnabled, "1")
        Else
            ConfigIniValue(ConfigIniType.LogEnabled, "0")
        End If

        ' Setting DialogResult makes the ShowDialog call in ShowDialog(pGeneralOptions) return OK
        ' to the caller.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK

        Me.Close()

    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub PopulateFormControls()

        txtTerminalId.Text = ConfigIniValue(ConfigIniType.terminalId, "")
        txtTransactionTimeout.Text = ConfigIniValue(ConfigIniType.TransactionTimeout, "")
        txtWindowsServiceIP.Text = ConfigIniValue(ConfigIniType.IpAddress, "")
        txtWindowsServicePort.Text = ConfigIniValue(ConfigIniType.IpPort, "")
        chkLogEnabled.Checked = (ConfigIniValue(ConfigIniType.LogEnabled, "") = "1")


        ' The registry reload runs on RegistryManager's options before the GeneralOptions fields
        ' below are copied into controls.
        RegistryManager.GeneralOptions.LoadAllOptionsFromRegistry()
        CheckBoxAddToXmlComments.Checked = Not GeneralOptions.SmartSignature
        txtIdleSwipeListener.Text = GeneralOptions.IdleSwipeListener
        txtTcpPort.Text = GeneralOptions.TCPPortNumber

        chkForceSerialPortNumber.Checked = GeneralOptions.ForceSerialPortNumber
        txtForcedSerialPortNumber.Text = GeneralOptions.SerialPortNumber
        txtForcedSerialPortNumber.Enabled = GeneralOptions.ForceSerialPortNumber
        chbTcpServerEnabled.Checked = GeneralOptions.IsTcpEnabled
        ' Enabled is set explicitly because CheckedChanged fires only when Checked actually
        ' changes, so an unchanged value would leave the port box in its designer state.
        txtTcpPort.Enabled = chbTcpServerEnabled.Checked
        lblTcpPort.Enabled = chbTcpServerEnabled.Checked
        chkAutoBuildUserDataField.Checked = GeneralOptions.AutoBuildUserDataField

        WithCaspitPaymentService = ConfigIniValue(ConfigIniType.InterfaceType, "")
        ' "0" stands for no USB COM port; in service mode it stays "0" and no INI port is read.
        UsbComPortNo = "0"
        If WithCaspitPaymentService Then
            ConfigIniValue(ConfigIniType.CaspitPaymentPortName, "0")

        Else
            UsbComPortNo = ConfigIniValue(ConfigIniType.UsbCOMPort, "")

        End If
        CheckBoxWithCaspitPaymentService.Checked = WithCaspitPaymentService

        ' Visibility follows the service flag only at load time; toggling the checkbox later
        ' changes Enabled, not Visible.
        GroupBoxWindowsService.Visible = CheckBoxWithCaspitPaymentService.Checked

        If GroupBoxWindowsService.Visible = False Then
            LabelUsbPort.Visible = True
            ' A non-"0" COM number wins, e.g. "3" shows "(COM3)"; otherwise a port name other than
            ' "0" is shown as name:port/, and if both are "0" the label keeps its existing text.
            If Not UsbComPortNo = "0" Then
                LabelUsbPort.Text = "Direct using USB Port: (COM" & UsbComPortNo & ")"

            ElseIf ConfigIniValue(ConfigIniType.CaspitPaymentPortName, "") <> "0" Then
                LabelUsbPort.Text = ConfigIniValue(ConfigIniType.CaspitPaymentPortName, "") & ":" & ConfigIniValue(ConfigIniType.CaspitPaymentPort, "") & "/"
            End If

        End If
        chkAutoPrintReceipt.Checked = GeneralOptions.AutoPrintReceipt
        chkAlertMBox.Checked = GeneralOptions.AlertMessageBox
        txtCaspitPaymentServiceName.Text = GeneralOptions.CaspitPaymentServiceName

    End Sub

    Private Sub chkForceSerialPortNumber_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkForceSerialPortNumber.CheckedChanged
        txtForcedSerialPortNumber.Enabled = chkForceSerialPortNumber.Checked
    End Sub

    Private Sub PopulateInstalledPrintersCombo()
        ' Add list of installed printers found to the combo box.
        ' The printerName string will be used to provide the display string.
        Dim index As Integer
        Dim defaultPrinterIndex As Integer = -1
        For index = 0 To Printing.PrinterSettings.InstalledPrinters.Count - 1
            ' The loop index is used directly as the combo index, so the saved printer is matched
            ' by its position in InstalledPrinters; e.g. a match at index 1 selects combo item 1.
            Dim printerName As String = Printing.PrinterSettings.InstalledPrinters.Item(index)
            If Not cmbPrinters.Items.Contains(printerName) Then cmbPrinters.Items.Add(printerName)

            If printerName.Equals(GeneralOptions.PrinterName) Then
                defaultPrinterIndex = index
            End If

        Next

        ' Try to set the saved printer as the selected item.
        If cmbPrinters.Items.Count >= 0 AndAlso defaultPrinterIndex <> -1 Then
            cmbPrinters.SelectedIndex = defaultPrinterIndex
        ElseIf cmbPrinters.Items.Count > 0 Then
            ' When the saved printer is not installed, the first printer is selected; with no
            ' printers nothing is selected and OK saves whatever text the combo holds.
            cmbPrinters.SelectedIndex = 0
        End If
    End Sub


    Private Sub chbTcpServerEnabled_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chbTcpServerEnabled.CheckedChanged
        txtTcpPort.Enabled = chbTcpServerEnabled.Checked
        lblTcpPort.Enabled = chbTcpServerEnabled.Checked
    End Sub

    Private Sub txtEditDigit_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTcpPort.KeyPress, txtWindowsServicePort.KeyPress, txtTransactionTimeout.KeyPress, txtTerminalId.KeyPress, txtForcedSerialPortNumber.KeyPress
        ' Backspace is always accepted; any other key is swallowed by setting Handled unless it is
        ' a digit or a control character, so "7" passes and "a" does not.
        If (e.KeyChar <> ControlChars.Back) Then
            e.Handled = Not (Char.IsDigit(e.KeyChar) OrElse Char.IsControl(e.KeyChar))
        End If
    End Sub

    Private Sub CheckBoxWithCaspitPaymentService_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxWithCaspitPaymentService.CheckedChanged
        ' Only Enabled changes here, so a group hidden at load stays hidden whatever the checkbox
        ' shows.
        GroupBoxWindowsService.Enabled = CheckBoxWithCaspitPaymentService.Checked
    End Sub


    Private Sub FrmGeneralSettings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If cmbPrinters.Items.Count > 0 Then
            ' Load runs inside ShowDialog after the printer list is filled, so the count is final;
            ' e.g. 4 printers at 15 pixels each give a 60-pixel list that shows every entry
            ' without scrolling.
            cmbPrinters.DropDownHeight = cmbPrinters.ItemHeight * cmbPrinters.Items.Count
        End If

    End Sub


    Private Sub txtAddress_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtWindowsServiceIP.KeyPress, txtIdleSwipeListener.KeyPress
        ' Both address boxes share the character filter in Util.AddressKeyPress.
        Util.AddressKeyPress(sender, e)
    End Sub

End Class
End Namespace
