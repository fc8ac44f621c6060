Namespace Forms
Partial Class FrmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ButtonSaveLogToFile As System.Windows.Forms.Button
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents ButtonEditRequest As System.Windows.Forms.Button
    Friend WithEvents CheckBoxSwitchSend As System.Windows.Forms.CheckBox
    Friend WithEvents PaneltWebBrowser1 As System.Windows.Forms.Panel
    Friend WithEvents PaneltWebBrowser2 As System.Windows.Forms.Panel
    Friend WithEvents WebBrowser2 As System.Windows.Forms.WebBrowser
    Friend WithEvents WebBrowser1 As System.Windows.Forms.WebBrowser
    Friend WithEvents CheckBoxRequestAsciiMode As System.Windows.Forms.CheckBox
    Friend WithEvents PanelWebBrowserRequestTests As System.Windows.Forms.Panel
    Friend WithEvents WebBrowser3 As System.Windows.Forms.WebBrowser
    Friend WithEvents PanelWebBrowserResponseTests As System.Windows.Forms.Panel
    Friend WithEvents WebBrowser4 As System.Windows.Forms.WebBrowser
    Friend WithEvents PanelWebBrowserResponseSimple As System.Windows.Forms.Panel
    Friend WithEvents WebBrowser6 As System.Windows.Forms.WebBrowser
    Friend WithEvents PanelWebBrowserRequestSimple As System.Windows.Forms.Panel
    Friend WithEvents WebBrowser5 As System.Windows.Forms.WebBrowser
    Friend WithEvents Panel38 As System.Windows.Forms.Panel
    Friend WithEvents Panel71 As System.Windows.Forms.Panel
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Panel65 As System.Windows.Forms.Panel
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents comboBoxAuthCodeManpik As System.Windows.Forms.ComboBox
    Friend WithEvents txtAuthorizationNumber As System.Windows.Forms.TextBox
    Friend WithEvents PanelFillListBoxBase64a As System.Windows.Forms.Panel
    Friend WithEvents Panel64 As System.Windows.Forms.Panel
    Friend WithEvents Panel27 As System.Windows.Forms.Panel
    Friend WithEvents Panel21 As System.Windows.Forms.Panel
    Private WithEvents Panel72 As System.Windows.Forms.Panel
    Private WithEvents Panel77 As System.Windows.Forms.Panel
    Private WithEvents panelDataGridViewFill As System.Windows.Forms.Panel
    Private WithEvents DataGridView2 As System.Windows.Forms.DataGridView
    Private WithEvents panelRight5 As System.Windows.Forms.Panel
    Private WithEvents panelAdditionalInformationFill As System.Windows.Forms.Panel
    Private WithEvents listBoxInterpretation As System.Windows.Forms.ListBox
    Private WithEvents panelAdditionalInformationTop As System.Windows.Forms.Panel
    Friend WithEvents Panel78 As System.Windows.Forms.Panel
    Private WithEvents labelInterpretation As System.Windows.Forms.Label
    Private WithEvents panelAdditionalInformationBottom As System.Windows.Forms.Panel
    Private WithEvents buttonCopyToClipboard As System.Windows.Forms.Button
    Friend WithEvents Panel79 As System.Windows.Forms.Panel
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents CheckBoxEndlessCycle As System.Windows.Forms.CheckBox
    Friend WithEvents TextBoxMaximumLoopCounter As System.Windows.Forms.TextBox
    Friend WithEvents PanelTester1 As System.Windows.Forms.Panel
    Friend WithEvents PanelTester2 As System.Windows.Forms.Panel
    Friend WithEvents PanelCaspoMini1 As System.Windows.Forms.Panel
    Public WithEvents CheckBox10 As System.Windows.Forms.CheckBox
    Friend WithEvents panelCheckPinpadConnectionOnStarting As Panel
    Friend WithEvents labelCheckPinpadConnectionOnStarting As Label
    Friend WithEvents panelConnectedError As Panel
    Friend WithEvents labelConnectedError As Label
    Friend WithEvents txtTranStepsAddress_2 As TextBox
    Friend WithEvents chkMustTranSteps_2 As CheckBox
    Friend WithEvents chkEnableTranSteps_2 As CheckBox
    Friend WithEvents gpbGenericCommand_2 As GroupBox
    Friend WithEvents txtAddressForPing_2 As TextBox
    Friend WithEvents labelAddressForPing_2 As Label
    Friend WithEvents labelSubCommand_2 As Label
End Class
End Namespace
