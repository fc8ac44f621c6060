' Dialog for choosing which pin pad communication checks to run. The constructor copies the six
' flags from the given CFunctionInput into matching checkboxes. OK writes the checkbox states back
' into that Input and returns DialogResult.OK. Cancel returns DialogResult.Cancel and leaves the
' Input flags as they were.
Imports SmartRetailTester.Classes

Namespace Forms
Public Class CheckPinPadCommunicationForm

    ''' <summary>
    ''' The flags are read from this object when the form opens and written back to it only when OK
    ''' is clicked.
    ''' </summary>
    Public Input As CFunctionInput
    Public Property CheckShva As Boolean
    Public Property CheckSwitch As Boolean
    Public Property CheckCaspitHost As Boolean
    Public Property CheckTms As Boolean
    Public Property CheckCertServer As Boolean
    Public Property CheckReportServer As Boolean


    ''' <summary>
    ''' Hover styling for the two buttons is handled by Util, so every button here gets the same
    ''' look.
    ''' </summary>
    Private Sub btn_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.MouseEnter, btnCancel.MouseEnter
        Util.ButtonMouseEnter(sender, 1)
    End Sub

    Private Sub btn_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.MouseLeave, btnCancel.MouseLeave
        Util.ButtonMouseLeave(sender)
    End Sub

    Private Sub checkBox_MouseEnter(sender As Object, e As EventArgs) Handles chkCheckReportServer.MouseEnter, chkCheckCertServer.MouseEnter, chkCheckTms.MouseEnter, chkCheckCaspitHost.MouseEnter, chkCheckSwitch.MouseEnter, chkCheckShva.MouseEnter
        Util.CheckBoxMouseEnter(sender)
    End Sub

    Private Sub checkBox_MouseLeave(sender As Object, e As EventArgs) Handles chkCheckReportServer.MouseLeave, chkCheckCertServer.MouseLeave, chkCheckTms.MouseLeave, chkCheckCaspitHost.MouseLeave, chkCheckSwitch.MouseLeave, chkCheckShva.MouseLeave
        Util.CheckBoxMouseLeave(sender)
    End Sub

    Public Sub New(ByRef input As CFunctionInput)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.Input = input
        ' This must follow InitializeComponent, since the checkboxes only exist after it runs.
        ' Setting Checked here can raise CheckedChanged, which enables Cancel.
        Me.PopulateChecks()
    End Sub

    Private Sub PopulateChecks()
        Me.chkCheckShva.Checked = Input.CheckShva
        Me.chkCheckSwitch.Checked = Input.CheckSwitch
        Me.chkCheckCaspitHost.Checked = Input.CheckCaspitHost
        Me.chkCheckTms.Checked = Input.CheckTms
        Me.chkCheckCertServer.Checked = Input.CheckCertServer
        Me.chkCheckReportServer.Checked = Input.CheckReportServer
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Copies each checkbox back to its matching Input flag, one for one, before returning OK.
    ''' </summary>
    Private Sub btnOk_Click(sender As Object, e As EventArgs) Handles btnOk.Click
        'check its checked value and save 
        Input.CheckShva = Me.chkCheckShva.Checked
        Input.CheckSwitch = Me.chkCheckSwitch.Checked
        Input.CheckCaspitHost = Me.chkCheckCaspitHost.Checked
        Input.CheckTms = Me.chkCheckTms.Checked
        Input.CheckCertServer = Me.chkCheckCertServer.Checked
        Input.CheckReportServer = Me.chkCheckReportServer.Checked

        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub CheckBox_CheckedChanged(sender As Object, e As EventArgs) Handles chkCheckReportServer.CheckedChanged, chkCheckCertServer.CheckedChanged, chkCheckTms.CheckedChanged, chkCheckCaspitHost.CheckedChanged, chkCheckSwitch.CheckedChanged, chkCheckShva.CheckedChanged
        ' Any change to any of the six boxes enables Cancel; nothing shown here disables it again.
        Me.btnCancel.Enabled = True
    End Sub
End Class
End Namespace
