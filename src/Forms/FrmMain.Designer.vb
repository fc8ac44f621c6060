Namespace Forms
Partial Class FrmMain
    Inherits System.Windows.Forms.Form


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
