Namespace Forms
Partial Class FrmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblErrorHandler As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents cmbIndexPayment As System.Windows.Forms.ComboBox
    Friend WithEvents txtCurrentRecord As System.Windows.Forms.TextBox
    Friend WithEvents LabelCurrentRecord As System.Windows.Forms.Label
    Friend WithEvents txtFileNumber As System.Windows.Forms.TextBox
    Friend WithEvents LabelFileNo As System.Windows.Forms.Label
    Friend WithEvents comboBox_PanEntryMode_EntryMode As System.Windows.Forms.ComboBox
    Friend WithEvents label_PanEntryMode_EntryMode As System.Windows.Forms.Label
    Friend WithEvents btnBuildXmlOnly As System.Windows.Forms.Button
    Friend WithEvents txtXField As System.Windows.Forms.TextBox
    Friend WithEvents labelXField As System.Windows.Forms.Label
    Friend WithEvents textBox_CashbackAmount_Surcharge As System.Windows.Forms.TextBox
    Friend WithEvents label_Cashback_Surcharge As System.Windows.Forms.Label
    Friend WithEvents txtRequestXML As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents buttonClearResponseXml As System.Windows.Forms.Button
    Friend WithEvents ButtonRunXml As System.Windows.Forms.Button
    Friend WithEvents TabReceipt As System.Windows.Forms.TabPage
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtMerchantReceipt As System.Windows.Forms.TextBox
    Friend WithEvents txtCustomerReceipt As System.Windows.Forms.TextBox
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents txtDepositDate As System.Windows.Forms.TextBox
    Friend WithEvents TabDepositReport As System.Windows.Forms.TabPage
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents txtdepositReport As System.Windows.Forms.TextBox
    Friend WithEvents labelComboBoxAuthCodeManpik As System.Windows.Forms.Label
    Friend WithEvents txtRecordsPerRequest As System.Windows.Forms.TextBox
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents SwipeListenerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents listBoxBase64 As System.Windows.Forms.ListBox
    Friend WithEvents label_RetrieveFileName_ServiceId As System.Windows.Forms.Label
    Friend WithEvents comboBox_RetrieveFileName_ServiceId As System.Windows.Forms.ComboBox
    Friend WithEvents btnAbort As System.Windows.Forms.Button
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents txtSimpleAmount As System.Windows.Forms.TextBox
    Friend WithEvents lblSimpleAmount As System.Windows.Forms.Label
    Friend WithEvents lblSimpleTranType As System.Windows.Forms.Label
    Friend WithEvents lstSimpleTranType As System.Windows.Forms.ListBox
    Friend WithEvents txtSimpleRequest As System.Windows.Forms.TextBox
    Friend WithEvents txtSimpleResponse As System.Windows.Forms.TextBox
    Friend WithEvents buttonSaveRequestToTests As System.Windows.Forms.Button
    Friend WithEvents textBoxSaveRequestToTests As System.Windows.Forms.TextBox
    Friend WithEvents labelSaveRequestToTests As System.Windows.Forms.Label
    Friend WithEvents TabQa As System.Windows.Forms.TabPage
    Friend WithEvents btbDelete As System.Windows.Forms.Button
    Friend WithEvents txtQAResponse As System.Windows.Forms.TextBox
    Friend WithEvents txtQARequest As System.Windows.Forms.TextBox
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
End Class
End Namespace
