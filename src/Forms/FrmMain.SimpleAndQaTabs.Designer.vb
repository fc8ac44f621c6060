Namespace Forms
Partial Class FrmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents cboSubCommand_2 As System.Windows.Forms.ComboBox
    Friend WithEvents panelSignatureCapture As System.Windows.Forms.Panel
    Public WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Private WithEvents ButtonAddTranFromClipboard As System.Windows.Forms.Button
    Friend WithEvents LabelFirstTouchTimeoutSec As System.Windows.Forms.Label
    Friend WithEvents LabelFirstTouchTimeout As System.Windows.Forms.Label
    Friend WithEvents txtFirstTouchTimeout As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents LabelRaiseTimeout As System.Windows.Forms.Label
    Friend WithEvents TextBoxRaiseTimeout As System.Windows.Forms.TextBox
    Friend WithEvents LabelTotalTimeoutSec As System.Windows.Forms.Label
    Friend WithEvents LabelTotalTimeout As System.Windows.Forms.Label
    Friend WithEvents TextBoxTotalTimeout As System.Windows.Forms.TextBox
    Friend WithEvents PanelSignaturePicture1 As System.Windows.Forms.Panel
    Friend WithEvents LabelDisplayLine02 As System.Windows.Forms.Label
    Friend WithEvents TextBoxDisplayLine02 As System.Windows.Forms.TextBox
    Friend WithEvents LabelDisplayLine01 As System.Windows.Forms.Label
    Friend WithEvents TextBoxDisplayLine01 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBoxSignatureButtons As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBoxSignatureDisplayLines As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBoxSignatureTimeout As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBoxSignatureButtonApprove As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxSignatureButtonCancel As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxSignatureButtonClear As System.Windows.Forms.CheckBox
    Friend WithEvents TextBoxBlockSize As System.Windows.Forms.TextBox
    Friend WithEvents LabelBlockSize As System.Windows.Forms.Label
    Friend WithEvents LabelRequestId As System.Windows.Forms.Label
    Friend WithEvents TextBoxRequestId As System.Windows.Forms.TextBox
    Friend WithEvents picSignature2 As System.Windows.Forms.PictureBox
    Friend WithEvents btnClearSignatureDisplay2 As System.Windows.Forms.Button
    Friend WithEvents PanelSignaturePicture2 As System.Windows.Forms.Panel
    Friend WithEvents btnBrowseSignatureFile2 As System.Windows.Forms.Button
    Friend WithEvents btnDisplaySignatureFile2 As System.Windows.Forms.Button
    Friend WithEvents LabelSignatureFilename2 As System.Windows.Forms.Label
    Friend WithEvents txtSignatureFilename2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxBlockNumber As System.Windows.Forms.TextBox
    Friend WithEvents LabelBlockNumber As System.Windows.Forms.Label
    Friend WithEvents LabelFinalNumberOfPoints As System.Windows.Forms.Label
    Friend WithEvents PanelCaspoMiniLeft1 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox4Lines As System.Windows.Forms.GroupBox
    Friend WithEvents TextBoxLine1 As System.Windows.Forms.TextBox
    Friend WithEvents LabelLine1 As System.Windows.Forms.Label
    Friend WithEvents LabelLine2 As System.Windows.Forms.Label
    Friend WithEvents TextBoxLine2 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBoxAlign1 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxAlign4 As System.Windows.Forms.ComboBox
    Friend WithEvents LabelLine4 As System.Windows.Forms.Label
    Friend WithEvents TextBoxLine4 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBoxAlign3 As System.Windows.Forms.ComboBox
    Friend WithEvents LabelLine3 As System.Windows.Forms.Label
    Friend WithEvents TextBoxLine3 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBoxAlign2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
End Class
End Namespace
