' A test form that takes a terminal ID and an amount from text boxes when they lose focus. Its
' buttons first check the terminal with CheckTerminalNumber, then save it as the configured
' terminal number through UtilsLib. Two of the buttons also require the ID to start with "096" and
' show a message otherwise. ResultCode and ResultDescription copy each assigned value into a text
' box.
Namespace Forms
Public Class FrmSimpleTester

  Private _code,_description As String

  ''' <summary>
  ''' Stays empty until txtTerminalID loses focus with non-blank text, so pressing a button before
  ''' that fails CheckTerminalNumber.
  ''' </summary>
  Property TerminalId() As String = String.Empty
  Protected Property Amount() As Integer = 1
  Protected Property XField() As String = String.Empty
  Protected Property UseCaspitPerformCommand() As Boolean = True

  Property ResultCode() As String
    Get
      Return _code
    End Get
    Set(ByVal value As String)
      _code = value
      ' Assigning the property is how callers update the displayed code.
      txtResultCode.Text = _code
    End Set
  End Property

  Property ResultDescription() As String
    Get
      Return _description
    End Get
    Set(ByVal value As String)
      _description = value
      txtDescription.Text = _description
    End Set
  End Property

  Private Sub frmSimpleTester_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    ' The default amount of 1 appears in the box as "1".
    txtSimpleAmount.Text = Amount
  End Sub

  Private Sub btnCheckPOSConnection_Click(sender As Object, e As EventArgs) Handles btnCheckPOSConnection.Click
    If Not CheckTerminalNumber() Then
      Exit Sub
    End If

    UtilsLib.UtilsL.ConfigIniValue(UtilsLib.UtilsL.ConfigIniType.TerminalNumber, TerminalId)
  End Sub

  Private Sub btnShvaFullCommunication_Click(sender As Object, e As EventArgs) Handles btnShvaFullCommunication.Click
    If Not CheckTerminalNumber() Then
      Exit Sub
    End If

    ' An ordinal prefix test: "0961234" passes, while "960123" and "1096" are rejected.
    If TerminalId.StartsWith("096", StringComparison.Ordinal) Then
      UtilsLib.UtilsL.ConfigIniValue(UtilsLib.UtilsL.ConfigIniType.TerminalNumber, TerminalId)
    Else

      MsgBox("A transmission to the שב''א can be performed only with test terminals")
      txtTerminalID.Focus()
      Exit Sub
    End If
  End Sub

  Private Sub btnpaymentSync_Click(sender As Object, e As EventArgs) Handles btnpaymentSync.Click
    If Not CheckTerminalNumber() Then
      Exit Sub
    End If

    If TerminalId.StartsWith("096", StringComparison.Ordinal) Then
      UtilsLib.UtilsL.ConfigIniValue(UtilsLib.UtilsL.ConfigIniType.TerminalNumber, TerminalId)
      ' Builds a 14-digit local timestamp, four year digits followed by two digits each for month,
      ' day, hour, minute and second.
      XField = DateTime.Now.ToString("yyyyMMddHHmmss")
    Else
      MsgBox("You can only make a deal with test terminals")
      txtTerminalID.Focus()
      Exit Sub
    End If
  End Sub

  Private Sub txtTerminalID_Leave(sender As Object, e As EventArgs) Handles txtTerminalID.Leave
    If txtTerminalID.Text.Trim() <> String.Empty Then
      Me.TerminalId = txtTerminalID.Text.Trim()
    End If
  End Sub

  Private Sub txtSimpleAmount_Leave(sender As Object, e As EventArgs) Handles txtSimpleAmount.Leave
    ' As with the terminal, blank input keeps the previous amount, and so does text that is not a
    ' whole Integer, such as "abc".
    If Integer.TryParse(txtSimpleAmount.Text.Trim(), Nothing) Then
      Me.Amount = txtSimpleAmount.Text.Trim()
    End If
  End Sub

  Private Function CheckTerminalNumber()
    ' Only an exact "" or "0" is rejected here, so "00" still passes.
    If TerminalId.Equals(String.Empty) OrElse TerminalId.Equals("0") Then
      MsgBox("Please specify a terminal number")
      txtTerminalID.Focus()
      Return False
    End If

    Return True
  End Function
End Class
End Namespace
