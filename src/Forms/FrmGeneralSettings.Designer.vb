Namespace Forms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmGeneralSettings
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmGeneralSettings))
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.gprGeneralSettings = New System.Windows.Forms.GroupBox()
        Me.LabelUsbPort = New System.Windows.Forms.Label()
        Me.CheckBoxAddToXmlComments = New System.Windows.Forms.CheckBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.CheckBoxWithCaspitPaymentService = New System.Windows.Forms.CheckBox()
        Me.GroupBoxWindowsService = New System.Windows.Forms.GroupBox()
        Me.lblWindowsServiceIP = New System.Windows.Forms.Label()
        Me.txtWindowsServiceIP = New System.Windows.Forms.TextBox()
        Me.lblWindowsServicePort = New System.Windows.Forms.Label()
        Me.txtIdleSwipeListener = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtWindowsServicePort = New System.Windows.Forms.TextBox()
        Me.txtCaspitPaymentServiceName = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.chbTcpServerEnabled = New System.Windows.Forms.CheckBox()
        Me.txtTcpPort = New System.Windows.Forms.TextBox()
        Me.lblTcpPort = New System.Windows.Forms.Label()
        Me.chkAlertMBox = New System.Windows.Forms.CheckBox()
        Me.grpPrinter = New System.Windows.Forms.GroupBox()
        Me.chkAutoPrintReceipt = New System.Windows.Forms.CheckBox()
        Me.cmbPrinters = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtTerminalId = New System.Windows.Forms.TextBox()
        Me.chkAutoBuildUserDataField = New System.Windows.Forms.CheckBox()
        Me.txtTransactionTimeout = New System.Windows.Forms.TextBox()
        Me.chkLogEnabled = New System.Windows.Forms.CheckBox()
        Me.txtForcedSerialPortNumber = New System.Windows.Forms.TextBox()
        Me.chkForceSerialPortNumber = New System.Windows.Forms.CheckBox()
        Me.PanelButtons = New System.Windows.Forms.Panel()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.gprGeneralSettings.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBoxWindowsService.SuspendLayout()
        Me.grpPrinter.SuspendLayout()
        Me.PanelButtons.SuspendLayout()
        Me.SuspendLayout()
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.OK_Button.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.OK_Button.Location = New System.Drawing.Point(12, 9)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(100, 25)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "OK"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(313, 9)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(100, 25)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "Cancel"
        '
        'gprGeneralSettings
        '
        Me.gprGeneralSettings.Controls.Add(Me.LabelUsbPort)
        Me.gprGeneralSettings.Controls.Add(Me.CheckBoxAddToXmlComments)
        Me.gprGeneralSettings.Controls.Add(Me.Panel1)
        Me.gprGeneralSettings.Controls.Add(Me.GroupBoxWindowsService)
        Me.gprGeneralSettings.Controls.Add(Me.Label5)
        Me.gprGeneralSettings.Controls.Add(Me.chbTcpServerEnabled)
        Me.gprGeneralSettings.Controls.Add(Me.txtTcpPort)
        Me.gprGeneralSettings.Controls.Add(Me.lblTcpPort)
        Me.gprGeneralSettings.Controls.Add(Me.chkAlertMBox)
        Me.gprGeneralSettings.Controls.Add(Me.grpPrinter)
        Me.gprGeneralSettings.Controls.Add(Me.Label2)
        Me.gprGeneralSettings.Controls.Add(Me.Label1)
        Me.gprGeneralSettings.Controls.Add(Me.txtTerminalId)
        Me.gprGeneralSettings.Controls.Add(Me.chkAutoBuildUserDataField)
        Me.gprGeneralSettings.Controls.Add(Me.txtTransactionTimeout)
        Me.gprGeneralSettings.Controls.Add(Me.chkLogEnabled)
        Me.gprGeneralSettings.Controls.Add(Me.txtForcedSerialPortNumber)
        Me.gprGeneralSettings.Controls.Add(Me.chkForceSerialPortNumber)
        Me.gprGeneralSettings.Location = New System.Drawing.Point(7, 6)
        Me.gprGeneralSettings.Name = "gprGeneralSettings"
        Me.gprGeneralSettings.Size = New System.Drawing.Size(420, 279)
        Me.gprGeneralSettings.TabIndex = 1
        Me.gprGeneralSettings.TabStop = False
        '
        'LabelUsbPort
        '
        Me.LabelUsbPort.AutoSize = True
        Me.LabelUsbPort.Location = New System.Drawing.Point(194, 229)
        Me.LabelUsbPort.Name = "LabelUsbPort"
        Me.LabelUsbPort.Size = New System.Drawing.Size(110, 13)
        Me.LabelUsbPort.TabIndex = 27
        Me.LabelUsbPort.Text = "Using Direct with PCL"
        Me.LabelUsbPort.Visible = False
        '
        'CheckBoxAddToXmlComments
        '
        Me.CheckBoxAddToXmlComments.AutoSize = True
        Me.CheckBoxAddToXmlComments.Checked = True
        Me.CheckBoxAddToXmlComments.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxAddToXmlComments.Location = New System.Drawing.Point(12, 176)
        Me.CheckBoxAddToXmlComments.Name = "CheckBoxAddToXmlComments"
        Me.CheckBoxAddToXmlComments.Size = New System.Drawing.Size(134, 17)
        Me.CheckBoxAddToXmlComments.TabIndex = 26
        Me.CheckBoxAddToXmlComments.Text = "Add Comments to XML"
        Me.ToolTip1.SetToolTip(Me.CheckBoxAddToXmlComments, "Checked also set the display property" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "for some informaition window" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "to always stay on" &
        " top")
        Me.CheckBoxAddToXmlComments.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.CheckBoxWithCaspitPaymentService)
        Me.Panel1.Location = New System.Drawing.Point(214, 79)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(135, 24)
        Me.Panel1.TabIndex = 25
        '
        'CheckBoxWithCaspitPaymentService
        '
        Me.CheckBoxWithCaspitPaymentService.AutoSize = True
        Me.CheckBoxWithCaspitPaymentService.Checked = True
        Me.CheckBoxWithCaspitPaymentService.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxWithCaspitPaymentService.Enabled = False
        Me.CheckBoxWithCaspitPaymentService.Location = New System.Drawing.Point(3, 2)
        Me.CheckBoxWithCaspitPaymentService.Name = "CheckBoxWithCaspitPaymentService"
        Me.CheckBoxWithCaspitPaymentService.Size = New System.Drawing.Size(131, 17)
        Me.CheckBoxWithCaspitPaymentService.TabIndex = 10
        Me.CheckBoxWithCaspitPaymentService.Text = "Use Windows Service"
        Me.CheckBoxWithCaspitPaymentService.UseVisualStyleBackColor = True
        '
        'GroupBoxWindowsService
        '
        Me.GroupBoxWindowsService.Controls.Add(Me.lblWindowsServiceIP)
        Me.GroupBoxWindowsService.Controls.Add(Me.txtWindowsServiceIP)
        Me.GroupBoxWindowsService.Controls.Add(Me.lblWindowsServicePort)
        Me.GroupBoxWindowsService.Controls.Add(Me.txtIdleSwipeListener)
        Me.GroupBoxWindowsService.Controls.Add(Me.Label4)
        Me.GroupBoxWindowsService.Controls.Add(Me.Label3)
        Me.GroupBoxWindowsService.Controls.Add(Me.txtWindowsServicePort)
        Me.GroupBoxWindowsService.Controls.Add(Me.txtCaspitPaymentServiceName)
        Me.GroupBoxWindowsService.Location = New System.Drawing.Point(194, 83)
        Me.GroupBoxWindowsService.Name = "GroupBoxWindowsService"
        Me.GroupBoxWindowsService.Size = New System.Drawing.Size(218, 143)
        Me.GroupBoxWindowsService.TabIndex = 24
        Me.GroupBoxWindowsService.TabStop = False
        Me.GroupBoxWindowsService.Text = " [                                                ] "
        '
        'lblWindowsServiceIP
        '
        Me.lblWindowsServiceIP.AutoSize = True
        Me.lblWindowsServiceIP.Location = New System.Drawing.Point(6, 91)
        Me.lblWindowsServiceIP.Name = "lblWindowsServiceIP"
        Me.lblWindowsServiceIP.Size = New System.Drawing.Size(84, 13)
        Me.lblWindowsServiceIP.TabIndex = 16
        Me.lblWindowsServiceIP.Text = "Win. Service IP:"
        '
        'txtWindowsServiceIP
        '
        Me.txtWindowsServiceIP.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWindowsServiceIP.Location = New System.Drawing.Point(109, 87)
        Me.txtWindowsServiceIP.Name = "txtWindowsServiceIP"
        Me.txtWindowsServiceIP.Size = New System.Drawing.Size(103, 21)
        Me.txtWindowsServiceIP.TabIndex = 17
        Me.txtWindowsServiceIP.Text = "127.0.0.1"
        Me.ToolTip1.SetToolTip(Me.txtWindowsServiceIP, "Windows Service IP Address")
        '
        'lblWindowsServicePort
        '
        Me.lblWindowsServicePort.AutoSize = True
        Me.lblWindowsServicePort.Location = New System.Drawing.Point(6, 63)
        Me.lblWindowsServicePort.Name = "lblWindowsServicePort"
        Me.lblWindowsServicePort.Size = New System.Drawing.Size(90, 13)
        Me.lblWindowsServicePort.TabIndex = 18
        Me.lblWindowsServicePort.Text = "Win. Service Port"
        '
        'txtIdleSwipeListener
        '
        Me.txtIdleSwipeListener.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIdleSwipeListener.Location = New System.Drawing.Point(109, 115)
        Me.txtIdleSwipeListener.Name = "txtIdleSwipeListener"
        Me.txtIdleSwipeListener.Size = New System.Drawing.Size(103, 21)
        Me.txtIdleSwipeListener.TabIndex = 14
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 119)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(99, 13)
        Me.Label4.TabIndex = 15
        Me.Label4.Text = "Idle Swipe Listener:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 35)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(35, 13)
        Me.Label3.TabIndex = 13
        Me.Label3.Text = "Name"
        '
        'txtWindowsServicePort
        '
        Me.txtWindowsServicePort.Font = New System.Drawing.Font("Courier New", 9.75!)
        Me.txtWindowsServicePort.Location = New System.Drawing.Point(109, 59)
        Me.txtWindowsServicePort.Name = "txtWindowsServicePort"
        Me.txtWindowsServicePort.Size = New System.Drawing.Size(103, 22)
        Me.txtWindowsServicePort.TabIndex = 19
        Me.txtWindowsServicePort.Text = "6900"
        Me.txtWindowsServicePort.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtWindowsServicePort, "IP Port Number for Windows Service")
        '
        'txtCaspitPaymentServiceName
        '
        Me.txtCaspitPaymentServiceName.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtCaspitPaymentServiceName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.txtCaspitPaymentServiceName.Location = New System.Drawing.Point(47, 31)
        Me.txtCaspitPaymentServiceName.Name = "txtCaspitPaymentServiceName"
        Me.txtCaspitPaymentServiceName.ReadOnly = True
        Me.txtCaspitPaymentServiceName.Size = New System.Drawing.Size(165, 22)
        Me.txtCaspitPaymentServiceName.TabIndex = 12
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(355, 255)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(27, 13)
        Me.Label5.TabIndex = 23
        Me.Label5.Text = "sec."
        '
        'chbTcpServerEnabled
        '
        Me.chbTcpServerEnabled.AutoSize = True
        Me.chbTcpServerEnabled.Location = New System.Drawing.Point(12, 96)
        Me.chbTcpServerEnabled.Name = "chbTcpServerEnabled"
        Me.chbTcpServerEnabled.Size = New System.Drawing.Size(123, 17)
        Me.chbTcpServerEnabled.TabIndex = 22
        Me.chbTcpServerEnabled.Text = "TCP Server Enabled"
        Me.chbTcpServerEnabled.UseVisualStyleBackColor = True
        '
        'txtTcpPort
        '
        Me.txtTcpPort.Font = New System.Drawing.Font("Courier New", 9.75!)
        Me.txtTcpPort.Location = New System.Drawing.Point(122, 115)
        Me.txtTcpPort.Name = "txtTcpPort"
        Me.txtTcpPort.Size = New System.Drawing.Size(58, 22)
        Me.txtTcpPort.TabIndex = 21
        Me.txtTcpPort.Text = "32123"
        Me.txtTcpPort.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblTcpPort
        '
        Me.lblTcpPort.AutoSize = True
        Me.lblTcpPort.Location = New System.Drawing.Point(29, 120)
        Me.lblTcpPort.Name = "lblTcpPort"
        Me.lblTcpPort.Size = New System.Drawing.Size(87, 13)
        Me.lblTcpPort.TabIndex = 20
        Me.lblTcpPort.Text = "TCP Server Port:"
        '
        'chkAlertMBox
        '
        Me.chkAlertMBox.AutoSize = True
        Me.chkAlertMBox.Location = New System.Drawing.Point(12, 245)
        Me.chkAlertMBox.Name = "chkAlertMBox"
        Me.chkAlertMBox.Size = New System.Drawing.Size(114, 17)
        Me.chkAlertMBox.TabIndex = 11
        Me.chkAlertMBox.Text = "Alert MessageBox "
        Me.chkAlertMBox.UseVisualStyleBackColor = True
        '
        'grpPrinter
        '
        Me.grpPrinter.Controls.Add(Me.chkAutoPrintReceipt)
        Me.grpPrinter.Controls.Add(Me.cmbPrinters)
        Me.grpPrinter.Location = New System.Drawing.Point(7, 12)
        Me.grpPrinter.Name = "grpPrinter"
        Me.grpPrinter.Size = New System.Drawing.Size(201, 72)
        Me.grpPrinter.TabIndex = 10
        Me.grpPrinter.TabStop = False
        Me.grpPrinter.Text = " Printer "
        '
        'chkAutoPrintReceipt
        '
        Me.chkAutoPrintReceipt.AutoSize = True
        Me.chkAutoPrintReceipt.Location = New System.Drawing.Point(5, 51)
        Me.chkAutoPrintReceipt.Name = "chkAutoPrintReceipt"
        Me.chkAutoPrintReceipt.Size = New System.Drawing.Size(112, 17)
        Me.chkAutoPrintReceipt.TabIndex = 2
        Me.chkAutoPrintReceipt.Text = "Auto Print Receipt"
        Me.chkAutoPrintReceipt.UseVisualStyleBackColor = True
        '
        'cmbPrinters
        '
        Me.cmbPrinters.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.cmbPrinters.FormattingEnabled = True
        Me.cmbPrinters.Location = New System.Drawing.Point(12, 21)
        Me.cmbPrinters.Name = "cmbPrinters"
        Me.cmbPrinters.Size = New System.Drawing.Size(180, 24)
        Me.cmbPrinters.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.cmbPrinters, "Choose a Printer")
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label2.Location = New System.Drawing.Point(239, 36)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(61, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Terminal ID"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(194, 255)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(107, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Transaction Timeout:"
        '
        'txtTerminalId
        '
        Me.txtTerminalId.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTerminalId.Location = New System.Drawing.Point(303, 31)
        Me.txtTerminalId.MaxLength = 7
        Me.txtTerminalId.Name = "txtTerminalId"
        Me.txtTerminalId.Size = New System.Drawing.Size(103, 22)
        Me.txtTerminalId.TabIndex = 3
        '
        'chkAutoBuildUserDataField
        '
        Me.chkAutoBuildUserDataField.AutoSize = True
        Me.chkAutoBuildUserDataField.Location = New System.Drawing.Point(12, 222)
        Me.chkAutoBuildUserDataField.Name = "chkAutoBuildUserDataField"
        Me.chkAutoBuildUserDataField.Size = New System.Drawing.Size(150, 17)
        Me.chkAutoBuildUserDataField.TabIndex = 8
        Me.chkAutoBuildUserDataField.Text = "Auto Build User Data Field"
        Me.chkAutoBuildUserDataField.UseVisualStyleBackColor = True
        '
        'txtTransactionTimeout
        '
        Me.txtTransactionTimeout.Font = New System.Drawing.Font("Courier New", 9.75!)
        Me.txtTransactionTimeout.Location = New System.Drawing.Point(303, 251)
        Me.txtTransactionTimeout.Name = "txtTransactionTimeout"
        Me.txtTransactionTimeout.Size = New System.Drawing.Size(50, 22)
        Me.txtTransactionTimeout.TabIndex = 1
        Me.txtTransactionTimeout.Text = "30"
        Me.txtTransactionTimeout.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtTransactionTimeout, "Default TimeoutInSeconds tag" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "value for build Request by Tester")
        '
        'chkLogEnabled
        '
        Me.chkLogEnabled.AutoSize = True
        Me.chkLogEnabled.Checked = True
        Me.chkLogEnabled.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkLogEnabled.Location = New System.Drawing.Point(12, 199)
        Me.chkLogEnabled.Name = "chkLogEnabled"
        Me.chkLogEnabled.Size = New System.Drawing.Size(86, 17)
        Me.chkLogEnabled.TabIndex = 7
        Me.chkLogEnabled.Text = "Log Enabled"
        Me.chkLogEnabled.UseVisualStyleBackColor = True
        '
        'txtForcedSerialPortNumber
        '
        Me.txtForcedSerialPortNumber.Enabled = False
        Me.txtForcedSerialPortNumber.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.txtForcedSerialPortNumber.Location = New System.Drawing.Point(122, 143)
        Me.txtForcedSerialPortNumber.Name = "txtForcedSerialPortNumber"
        Me.txtForcedSerialPortNumber.Size = New System.Drawing.Size(58, 22)
        Me.txtForcedSerialPortNumber.TabIndex = 6
        Me.txtForcedSerialPortNumber.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'chkForceSerialPortNumber
        '
        Me.chkForceSerialPortNumber.AutoSize = True
        Me.chkForceSerialPortNumber.Location = New System.Drawing.Point(12, 146)
        Me.chkForceSerialPortNumber.Name = "chkForceSerialPortNumber"
        Me.chkForceSerialPortNumber.Size = New System.Drawing.Size(107, 17)
        Me.chkForceSerialPortNumber.TabIndex = 5
        Me.chkForceSerialPortNumber.Text = "Force Serial Port:"
        Me.chkForceSerialPortNumber.UseVisualStyleBackColor = True
        '
        'PanelButtons
        '
        Me.PanelButtons.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelButtons.Controls.Add(Me.Cancel_Button)
        Me.PanelButtons.Controls.Add(Me.OK_Button)
        Me.PanelButtons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelButtons.Location = New System.Drawing.Point(0, 294)
        Me.PanelButtons.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelButtons.Name = "PanelButtons"
        Me.PanelButtons.Size = New System.Drawing.Size(431, 43)
        Me.PanelButtons.TabIndex = 11
        '
        'FrmGeneralSettings
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(431, 337)
        Me.Controls.Add(Me.PanelButtons)
        Me.Controls.Add(Me.gprGeneralSettings)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmGeneralSettings"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "General Settings"
        Me.gprGeneralSettings.ResumeLayout(False)
        Me.gprGeneralSettings.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.GroupBoxWindowsService.ResumeLayout(False)
        Me.GroupBoxWindowsService.PerformLayout()
        Me.grpPrinter.ResumeLayout(False)
        Me.grpPrinter.PerformLayout()
        Me.PanelButtons.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents gprGeneralSettings As System.Windows.Forms.GroupBox
    Friend WithEvents txtTransactionTimeout As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtTerminalId As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtForcedSerialPortNumber As System.Windows.Forms.TextBox
    Friend WithEvents chkForceSerialPortNumber As System.Windows.Forms.CheckBox
    Friend WithEvents chkLogEnabled As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoBuildUserDataField As System.Windows.Forms.CheckBox
    Friend WithEvents grpPrinter As System.Windows.Forms.GroupBox
    Friend WithEvents cmbPrinters As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoPrintReceipt As System.Windows.Forms.CheckBox
    Friend WithEvents chkAlertMBox As System.Windows.Forms.CheckBox
    Friend WithEvents txtCaspitPaymentServiceName As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtIdleSwipeListener As System.Windows.Forms.TextBox
    Friend WithEvents txtWindowsServicePort As System.Windows.Forms.TextBox
    Friend WithEvents lblWindowsServicePort As System.Windows.Forms.Label
    Friend WithEvents txtWindowsServiceIP As System.Windows.Forms.TextBox
    Friend WithEvents lblWindowsServiceIP As System.Windows.Forms.Label
    Friend WithEvents txtTcpPort As System.Windows.Forms.TextBox
    Friend WithEvents lblTcpPort As System.Windows.Forms.Label
    Friend WithEvents chbTcpServerEnabled As System.Windows.Forms.CheckBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents PanelButtons As System.Windows.Forms.Panel
    Friend WithEvents CheckBoxWithCaspitPaymentService As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBoxWindowsService As System.Windows.Forms.GroupBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents CheckBoxAddToXmlComments As System.Windows.Forms.CheckBox
    Friend WithEvents LabelUsbPort As System.Windows.Forms.Label
End Class
End Namespace
