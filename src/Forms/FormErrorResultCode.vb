' A dialog that shows up to three error codes (result, status and ash status), each beside help
' text that DictionaryHelp looks up under its own category. The constructor stores the codes
' before InitializeComponent, and the Load handler fills each section from them. Long help
' messages get a smaller font, and any section whose code is empty or "0" is hidden. The close
' button only closes the form.
Imports SmartRetailTester.Classes

Namespace Forms
Public Class FormErrorResultCode

    Private Sub btn_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonClose.MouseEnter
        Util.ButtonMouseEnter(sender, 1)
    End Sub

    Private Sub btn_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonClose.MouseLeave
        Util.ButtonMouseLeave(sender)
    End Sub
    ''' <summary>
    ''' Set once in the constructor and read only by the Load handler.
    ''' </summary>
    Private ReadOnly _resultCode As String
    Private ReadOnly _statusErrorCode As String
    Private ReadOnly _ashStatusErrorCode As String

    Sub New(ByVal resultCode As String, ByVal statusErrorCode As String, ByVal ashStatusErrorCode As String)
        _resultCode = resultCode
        _statusErrorCode = statusErrorCode
        _ashStatusErrorCode = ashStatusErrorCode
        Me.InitializeComponent()
    End Sub

    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub

    Private Sub SetLabel(ByVal label As Label)
        ' The longest case is tested first: a 65-character text gets 8.25pt and moves down 2
        ' pixels, a 55-character text gets 9.75pt and moves down 1 pixel, and 50 or fewer keeps
        ' the designer font.
        If label.Text.Length > 60 Then
            label.Font = New System.Drawing.Font("Arial", 8.25!)
            label.Top = label.Top + 2
        ElseIf label.Text.Length > 50 Then
            label.Font = New System.Drawing.Font("Arial", 9.75!)
            label.Top = label.Top + 1
        End If
    End Sub
    Private Sub FormErrorResultCode_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' The dialog stays on top unless the SmartSignature option is set.
        Me.TopMost = Not Globals.RegistryManager.GeneralOptions.SmartSignature

        Me.LabelResultCode.Text = _resultCode
        Me.LabelResultCodeMsg.Text = DictionaryHelp.GetHelpText("ResultCode", _resultCode)
        SetLabel(Me.LabelResultCodeMsg)
        ' Help text is filled in even for an empty or "0" code, but then the panel, its textbox
        ' and its message are all hidden together.
        Me.PanelResultCode.Visible = (_resultCode <> "" AndAlso _resultCode <> "0")
        Me.TextBoxResultCode.Visible = Me.PanelResultCode.Visible
        Me.LabelResultCodeMsg.Visible = Me.PanelResultCode.Visible

        Me.LabelStatus.Text = _statusErrorCode
        Me.LabelStatusMsg.Text = DictionaryHelp.GetHelpText("Status", _statusErrorCode)
        SetLabel(Me.LabelStatusMsg)
        Me.PanelStatus.Visible = (_statusErrorCode <> "" AndAlso _statusErrorCode <> "0")
        Me.TextBoxStatus.Visible = Me.PanelStatus.Visible
        Me.LabelStatusMsg.Visible = Me.PanelStatus.Visible

        Me.LabelAshStatus.Text = _ashStatusErrorCode
        Me.LabelAshStatusMsg.Text = DictionaryHelp.GetHelpText("AshStatus", _ashStatusErrorCode)
        SetLabel(Me.LabelAshStatusMsg)
        Me.PanelAshStatus.Visible = (_ashStatusErrorCode <> "" AndAlso _ashStatusErrorCode <> "0")
        Me.TextBoxAshStatus.Visible = Me.PanelAshStatus.Visible
        Me.LabelAshStatusMsg.Visible = Me.PanelAshStatus.Visible

        ' Moves the form 50 pixels below its starting position.
        Me.Top += 50

        Me.Refresh()
    End Sub
End Class
End Namespace
