Namespace Forms
Partial Class FrmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents PanelZennotraMiniLeft3 As System.Windows.Forms.Panel
    Friend WithEvents GroupBoxPinPadConfiguration As System.Windows.Forms.GroupBox
    Public WithEvents CheckBoxSetPinPadConfiguration2 As System.Windows.Forms.CheckBox
    Public WithEvents CheckBoxGetPinPadConfigurationWithoutTerminalId2 As System.Windows.Forms.CheckBox
    Friend WithEvents gprMoreFields As System.Windows.Forms.GroupBox
    Public WithEvents CheckBoxGetPinPadConfigurationWithoutTerminalId1 As System.Windows.Forms.CheckBox
    Friend WithEvents labelAddendumSettlResponse As System.Windows.Forms.Label
    Friend WithEvents textBoxAddendumSettlResponse As System.Windows.Forms.TextBox
    Friend WithEvents ButtonGo2 As System.Windows.Forms.Button
    Friend WithEvents btnSaveMoreFieldsInRegistry As System.Windows.Forms.Button
    Friend WithEvents labelAddendumSettlRequest As System.Windows.Forms.Label
    Friend WithEvents textBoxAddendumSettlRequest As System.Windows.Forms.TextBox
    Friend WithEvents IpayParamslbl As System.Windows.Forms.GroupBox
    Friend WithEvents TextBoxIpayPercent As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxIpayNumber As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxIpayAmount As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxIpayCode As System.Windows.Forms.TextBox
    Friend WithEvents IpayPercentlbl As System.Windows.Forms.Label
    Friend WithEvents IpayNumberlbl As System.Windows.Forms.Label
    Friend WithEvents IpayAmountlbl As System.Windows.Forms.Label
    Friend WithEvents IpayCodelbl As System.Windows.Forms.Label
    Friend WithEvents chkSkipDoubleTranCheck As System.Windows.Forms.CheckBox
    Friend WithEvents gpbPPConfiguration As System.Windows.Forms.GroupBox
    Friend WithEvents PPConfigurationPanel As System.Windows.Forms.Panel
    Friend WithEvents CheckBoxPinpadLock As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxBlockAutoSwitchBatchDelete As System.Windows.Forms.CheckBox
    Friend WithEvents chkMustTranSteps As System.Windows.Forms.CheckBox
    Friend WithEvents txtTranStepsAddress As System.Windows.Forms.TextBox
    Friend WithEvents chkEnableTranSteps As System.Windows.Forms.CheckBox
    Friend WithEvents txtIdleSwipeAddress As System.Windows.Forms.TextBox
    Friend WithEvents chkCardInside As System.Windows.Forms.CheckBox
    Friend WithEvents txtShvaTime As System.Windows.Forms.TextBox
    Friend WithEvents cboShvaTimerType As System.Windows.Forms.ComboBox
    Friend WithEvents chkBlockDoubleTrans As System.Windows.Forms.CheckBox
    Friend WithEvents chkUseFullPAN As System.Windows.Forms.CheckBox
    Friend WithEvents chkAccessControl As System.Windows.Forms.CheckBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents chkSmartSwipe As System.Windows.Forms.CheckBox
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents chkIdleSwipe As System.Windows.Forms.CheckBox
    Public WithEvents CheckBoxSetPinPadConfiguration1 As System.Windows.Forms.CheckBox
    Friend WithEvents gpbGenericCommand As System.Windows.Forms.GroupBox
    Friend WithEvents txtAddressForPing As System.Windows.Forms.TextBox
    Friend WithEvents labelAddressForPing As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
End Class
End Namespace
