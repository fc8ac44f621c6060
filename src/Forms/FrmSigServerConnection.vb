' Sends a signature file's text together with a semicolon-separated transaction string of 16
' fields to a payment request object, then shows the returned transaction ID or an error. The
' transaction string can come from three sources, picked by radio buttons: a details file, the
' clipboard text, or 16 text boxes that are joined into one string. textBoxFromClipboard is the
' shared buffer that every source writes into and that Apply reads from. CheckApply both reports
' results and revalidates the inputs. It runs after load, after each mode change, when the path
' and string boxes lose focus, and after each file load.
Namespace Forms
Public NotInheritable Class FrmSigServerConnection
    Private Sub frmSigServerConnection_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.textBoxSignatureFile.Text = UtilsLib.UtilsL.ConfigIniValue(UtilsLib.UtilsL.ConfigIniType.nn1Signature, "Signature.Sig")
        Me.textBoxSignatureFile.Focus()
        ' The log button's caption is a file name built from today's date. The month is
        ' zero-padded but the day is not. buttonBrowse_Click later uses this caption as the file
        ' name to open.
        Me.buttonBrowseCardoLog.Text = "cardo_" & Now.ToString("yyyy-MM-d") & ".log"
        ' With an empty status, CheckApply only validates: it reports a missing signature file at
        ' once and disables the display button.
        Me.CheckApply("")
    End Sub

    Private Sub buttonCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Shared hover handler for every push button on the form; the 1 is passed through unchanged to
    ''' the helper.
    ''' </summary>
    Private Sub btn_MouseEnter(ByVal sender As Object, _
                               ByVal e As System.EventArgs) Handles buttonCancel.MouseEnter, buttonApply.MouseEnter, buttonToClipboard.MouseEnter, buttonBrowseWncClientIni.MouseEnter, buttonBrowseCardoLog.MouseEnter, buttonToClipboardFromDetailsFile.MouseEnter, btnDisplaySignatureFile2.MouseEnter, buttonTransactionDetailsFile.MouseEnter, buttonGetFromClipboard.MouseEnter, btnBrowseSignatureFile.MouseEnter, ButtonBuildTransactionDetails.MouseEnter
        SmartRetailTester.Classes.Util.ButtonMouseEnter(sender, 1)
    End Sub

    Private Sub btn_MouseLeave(ByVal sender As Object, _
                               ByVal e As System.EventArgs) Handles buttonCancel.MouseLeave, buttonApply.MouseLeave, buttonToClipboard.MouseLeave, buttonBrowseWncClientIni.MouseLeave, buttonBrowseCardoLog.MouseLeave, buttonToClipboardFromDetailsFile.MouseLeave, btnDisplaySignatureFile2.MouseLeave, buttonTransactionDetailsFile.MouseLeave, buttonGetFromClipboard.MouseLeave, btnBrowseSignatureFile.MouseLeave, ButtonBuildTransactionDetails.MouseLeave
        SmartRetailTester.Classes.Util.ButtonMouseLeave(sender)
    End Sub

    Private Sub radioButton_MouseEnter(ByVal sender As Object, _
                                       ByVal e As System.EventArgs) Handles radioButtonFromTransactionDetailsFile.MouseEnter, radioButtonFromClipboard.MouseEnter, radioButtonBuild.MouseEnter
        SmartRetailTester.Classes.Util.RadioButtonMouseEnter(sender)
    End Sub

    Private Sub radioButton_MouseLeave(ByVal sender As Object, _
                                       ByVal e As System.EventArgs) Handles radioButtonFromTransactionDetailsFile.MouseLeave, radioButtonFromClipboard.MouseLeave, radioButtonBuild.MouseLeave
        SmartRetailTester.Classes.Util.RadioButtonMouseLeave(sender)
    End Sub
    ''' <summary>
    ''' Apply checks only that the signature file exists. It does not check the 16-field rule;
    ''' whatever text sits in textBoxFromClipboard is sent, whichever mode is selected. In build
    ''' mode, that text reflects the 16 boxes only after buttonToClipboard has joined them.
    ''' </summary>
    Private Sub buttonApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonApply.Click
        If System.IO.File.Exists(Me.textBoxSignatureFile.Text) Then
            Dim deal As New CaspitPayment.RequestTreatment
            ' The whole signature file is read as text and passed on as the signature vector.
            Dim sigVector As String = System.IO.File.ReadAllText(Me.textBoxSignatureFile.Text)
            Dim Status As Int32 = deal.GetSigServerTransactionId(Me.textBoxFromClipboard.Text, sigVector)

            ' A positive status is the transaction ID. CStr of a positive Int32 has at most 10
            ' digits, so CheckApply shows it in the ID box rather than the error label.
            If Status > 0 Then
                Me.CheckApply(CStr(Status))
            End If
            ' Zero and -1 through -7 each map to one fixed message. All of them are longer than 10
            ' characters, so they land in the error label.
            If Status = 0 Then
                Me.CheckApply("Status = 0. It is some kind of unknown error and we should try again.")
            End If
            If Status = -1 Then
                Me.CheckApply("Status = -1. Generic error.")
            End If
            If Status = -2 Then
                Me.CheckApply("Status = -2. Unknown error.")
            End If
            If Status = -3 Then
                Me.CheckApply("Status = -3. Invalid Cardo parameter.")
            End If
            If Status = -4 Then
                Me.CheckApply("Status = -4. Invalid Cardo checksum.")
            End If
            If Status = -5 Then
                Me.CheckApply("Status = -5. Invalid Cardo username or password.")
            End If
            If Status = -6 Then
                Me.CheckApply("Exception while trying to instantiate projWNCClientLib.wncClient.")
            End If
            If Status = -7 Then
                Me.CheckApply("Exception while calling card.CollectSignature.")
            End If
            ' Any code below -7 is shown with its number, for example -9 becomes "CollectSignature
            ' returned with error: -9".
            If Status < -7 Then
                Me.CheckApply("CollectSignature returned with error: " & Status.ToString)
            End If
        Else
            Me.labelError.Visible = True
            Me.labelError.Text = "Signature file not found"
        End If
    End Sub

    ''' <summary>
    ''' CheckedChanged fires on both the radio being cleared and the one being set, so this can run
    ''' twice per switch. Each run derives the whole layout from the current Checked values, so a
    ''' run triggered by the cleared radio is undone by the next one.
    ''' </summary>
    Private Sub radioButton_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radioButtonFromTransactionDetailsFile.CheckedChanged, radioButtonFromClipboard.CheckedChanged, radioButtonBuild.CheckedChanged
        If Me.radioButtonFromTransactionDetailsFile.Checked Then
            Me.textBoxTransactionDetailsFile.Enabled = True
            ' The configured default path is filled in only when the box is empty, so a path the
            ' user typed survives switching modes.
            If Me.textBoxTransactionDetailsFile.Text = "" Then
                Me.textBoxTransactionDetailsFile.Text = UtilsLib.UtilsL.ConfigIniValue(UtilsLib.UtilsL.ConfigIniType.nn1Signature, "CardoTransactionDetails.TXT")
            End If
            Me.textBoxTransactionDetailsFile.Focus()
            Me.textBoxFromClipboard.Enabled = False
            Me.SetGroupBoxBuildEnabled(False)
        End If
        If Me.radioButtonFromClipboard.Checked Then
            Me.textBoxTransactionDetailsFile.Enabled = False
            Me.textBoxFromClipboard.Enabled = True
            ' Each time clipboard mode is selected, the box is replaced with the current clipboard
            ' text, discarding any edits.
            Me.textBoxFromClipboard.Text = Windows.Forms.Clipboard.GetText
            Me.SetGroupBoxBuildEnabled(False)
        End If
        If Me.radioButtonBuild.Checked Then
            Me.textBoxTransactionDetailsFile.Enabled = False
            Me.textBoxFromClipboard.Enabled = False
            Me.SetGroupBoxBuildEnabled(True)
        End If
        ' The browse and load buttons follow the details-file box. Load is further limited to a
        ' file that exists at this moment; it is not rechecked when the path is edited.
        Me.buttonTransactionDetailsFile.Enabled = Me.textBoxTransactionDetailsFile.Enabled
        Me.buttonToClipboardFromDetailsFile.Enabled = Me.textBoxTransactionDetailsFile.Enabled
        If Me.buttonToClipboardFromDetailsFile.Enabled Then
            Me.buttonToClipboardFromDetailsFile.Enabled = System.IO.File.Exists(Me.textBoxTransactionDetailsFile.Text)
        End If
        ' Splitting the string into the 16 boxes is offered only in clipboard mode.
        Me.ButtonBuildTransactionDetails.Enabled = Me.textBoxFromClipboard.Enabled
        Me.CheckApply("")
    End Sub

    ''' <summary>
    ''' Toggles the group box and each of its 16 fields and the join button individually. Enabling
    ''' also moves focus to the first field so typing can start there.
    ''' </summary>
    Private Sub SetGroupBoxBuildEnabled(ByVal isEnabled As Boolean)
        Me.groupBoxBuild.Enabled = isEnabled
        Me.TextBox01.Enabled = isEnabled
        Me.TextBox02.Enabled = isEnabled
        Me.TextBox03.Enabled = isEnabled
        Me.TextBox04.Enabled = isEnabled
        Me.TextBox05.Enabled = isEnabled
        Me.TextBox06.Enabled = isEnabled
        Me.TextBox07.Enabled = isEnabled
        Me.TextBox08.Enabled = isEnabled
        Me.TextBox09.Enabled = isEnabled
        Me.TextBox10.Enabled = isEnabled
        Me.TextBox11.Enabled = isEnabled
        Me.TextBox12.Enabled = isEnabled
        Me.TextBox13.Enabled = isEnabled
        Me.TextBox14.Enabled = isEnabled
        Me.TextBox15.Enabled = isEnabled
        Me.TextBox16.Enabled = isEnabled
        Me.buttonToClipboard.Enabled = isEnabled
        If isEnabled Then
            Me.TextBox01.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Reports a result and revalidates the inputs. Empty status checks the signature file and the
    ''' transaction string. Text of up to 10 characters, as long as the largest Int32, is shown as a
    ''' transaction ID, for example "12345". Any longer text goes to the error label, and every fixed
    ''' message below is longer than 10.
    ''' </summary>
    Private Sub CheckApply(ByVal status As String)
        ' Every call first hides the ID and the error. Any revalidation, for example leaving a
        ' text box, therefore clears an ID shown by an earlier Apply.
        Me.labelTransactionId.Visible = False
        Me.textBoxTransactionId.Visible = False
        Me.labelError.Visible = False

        If Not status = "" Then
            If status.Length <= 10 Then
                Me.labelTransactionId.Visible = True
                Me.textBoxTransactionId.Visible = True
                Me.textBoxTransactionId.Text = status
                Me.textBoxTransactionId.Focus()
            Else
                Me.labelError.Visible = True
                Me.labelError.Text = status
            End If
        Else
            ' The display button is re-enabled before the file check, which undoes a disable set
            ' by btnDisplaySignatureFile2_Click once the path is valid again.
            Me.btnDisplaySignatureFile2.Enabled = True
            If Not IO.File.Exists(Me.textBoxSignatureFile.Text.Trim) Then
                Me.labelError.Visible = True
                Me.labelError.Text = "Signature file not found"
                Me.btnDisplaySignatureFile2.Enabled = False
            Else
                ' Build mode has no branch here; only the signature file is checked for it.
                If Me.radioButtonFromTransactionDetailsFile.Checked Then
                    If IO.File.Exists(Me.textBoxTransactionDetailsFile.Text) Then
                        ' In file mode every validation rereads the file and overwrites both the
                        ' box and the system clipboard; an empty file empties the clipboard.
                        Me.textBoxFromClipboard.Text = System.IO.File.ReadAllText(Me.textBoxTransactionDetailsFile.Text)
                        If Me.textBoxFromClipboard.Text = "" Then Windows.Forms.Clipboard.Clear() Else Windows.Forms.Clipboard.SetText(Me.textBoxFromClipboard.Text)
                        ' Sixteen fields separated by 15 semicolons split into exactly 16 parts. A
                        ' trailing semicolon would give 17 parts and fail, as would an empty
                        ' string, which gives 1.
                        Dim mySplit() As String = Me.textBoxFromClipboard.Text.Split(New Char() {";"c})
                        If Not mySplit.Length = 16 Then
                            Me.labelError.Visible = True
                            Me.labelError.Text = "The delimiters ';' number in the Details string not equel 16."
                            ' Leaving here keeps the error visible and skips the clipboard-mode
                            ' check below.
                            Exit Sub
                        End If
                    Else
                        Me.labelError.Visible = True
                        Me.labelError.Text = "Transaction Details file not found"
                        Exit Sub
                    End If
                End If
                If Me.radioButtonFromClipboard.Checked Then
                    ' In clipboard mode, the check runs on the box as it stands, without rereading
                    ' the clipboard.
                    Dim mySplit() As String = Me.textBoxFromClipboard.Text.Split(New Char() {";"c})
                    If Not mySplit.Length = 16 Then
                        Me.labelError.Visible = True
                        Me.labelError.Text = "The delimiters ';' number in the Details string not equel 16."
                    End If
                End If

            End If
        End If
    End Sub

    Private Sub buttonToClipboard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonToClipboard.Click
        ' Joins the 16 fields in order with 15 semicolons, the inverse of the split in
        ' ButtonBuildTransactionDetails_Click. A field that itself contains a semicolon would
        ' shift the count.
        Me.textBoxFromClipboard.Text = Me.TextBox01.Text & ";" & Me.TextBox02.Text & ";" & Me.TextBox03.Text & ";" & Me.TextBox04.Text & ";" & Me.TextBox05.Text & ";" & Me.TextBox06.Text & ";" & Me.TextBox07.Text & ";" & Me.TextBox08.Text & ";" & Me.TextBox09.Text & ";" & Me.TextBox10.Text & ";" & Me.TextBox11.Text & ";" & Me.TextBox12.Text & ";" & Me.TextBox13.Text & ";" & Me.TextBox14.Text & ";" & Me.TextBox15.Text & ";" & Me.TextBox16.Text
        Windows.Forms.Clipboard.SetText(Me.textBoxFromClipboard.Text)
        ' Switching to clipboard mode reloads the box from the clipboard just set, and then
        ' revalidates through the CheckedChanged handler. If clipboard mode was already selected,
        ' the box still holds the joined string.
        Me.radioButtonFromClipboard.Checked = True
    End Sub

    Private Sub textBox_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles textBoxSignatureFile.Leave, textBoxFromClipboard.Leave, textBoxTransactionDetailsFile.Leave
        Me.CheckApply("")
    End Sub

    Private Sub btnBrowseSignatureFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowseSignatureFile.Click
        ' The current path seeds the dialog. The start folder comes from the configuration helper
        ' with an empty file-name argument.
        Me.MyOpenFileDialog.FileName = Me.textBoxSignatureFile.Text
        Me.MyOpenFileDialog.InitialDirectory = UtilsLib.UtilsL.ConfigIniValue(UtilsLib.UtilsL.ConfigIniType.nn1Signature, "")
        Me.MyOpenFileDialog.Filter = "Signature Image (*.Sig)|*.Sig"
        Me.MyOpenFileDialog.Title = "Choose Signature File"
        Me.MyOpenFileDialog.CheckFileExists = True
        Me.MyOpenFileDialog.CheckPathExists = True
        Me.MyOpenFileDialog.RestoreDirectory = False
        Me.MyOpenFileDialog.CheckPathExists = True
        Me.MyOpenFileDialog.Multiselect = False
        Me.MyOpenFileDialog.ValidateNames = True

        If Me.MyOpenFileDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            Me.textBoxSignatureFile.Text = Me.MyOpenFileDialog.FileName
            ' After a new signature file is picked, the details file is reloaded into the string
            ' box and the form moves to clipboard mode. That path revalidates only when the
            ' details file exists.
            Me.buttonToClipboardFromTransactionDetailsFile_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub buttonTransactionDetailsFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonTransactionDetailsFile.Click
        Me.MyOpenFileDialog.FileName = Me.textBoxTransactionDetailsFile.Text
        Me.MyOpenFileDialog.InitialDirectory = UtilsLib.UtilsL.ConfigIniValue(UtilsLib.UtilsL.ConfigIniType.nn1Signature, "")
        Me.MyOpenFileDialog.Filter = "Transaction Details (*.txt;*.dat)|*.txt;*.dat"
        Me.MyOpenFileDialog.Title = "Choose Transaction Details File"
        Me.MyOpenFileDialog.CheckFileExists = True
        Me.MyOpenFileDialog.CheckPathExists = True
        Me.MyOpenFileDialog.RestoreDirectory = False
        Me.MyOpenFileDialog.CheckPathExists = True
        Me.MyOpenFileDialog.Multiselect = False
        Me.MyOpenFileDialog.ValidateNames = True

        If Me.MyOpenFileDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            Me.textBoxTransactionDetailsFile.Text = Me.MyOpenFileDialog.FileName
            ' The file's text replaces the string box and is mirrored to the clipboard.
            ' Clipboard.SetText rejects an empty string, hence the Clear branch.
            Me.textBoxFromClipboard.Text = System.IO.File.ReadAllText(Me.textBoxTransactionDetailsFile.Text)
            If Me.textBoxFromClipboard.Text = "" Then Windows.Forms.Clipboard.Clear() Else Windows.Forms.Clipboard.SetText(Me.textBoxFromClipboard.Text)
            Me.CheckApply("")
        End If
    End Sub

    Private Sub ButtonBuildTransactionDetails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBuildTransactionDetails.Click
        ' Here at least 16 parts are required, so extra trailing fields are ignored. CheckApply
        ' instead requires exactly 16.
        Dim mySplit() As String = Me.textBoxFromClipboard.Text.Split(New Char() {";"c})
        If mySplit.Length < 16 Then
            Me.labelError.Visible = True
            Me.labelError.Text = "The Details string from Clipboard syntax error"
        Else
            Me.TextBox01.Text = mySplit(0)
            Me.TextBox02.Text = mySplit(1)
            Me.TextBox03.Text = mySplit(2)
            Me.TextBox04.Text = mySplit(3)
            Me.TextBox05.Text = mySplit(4)
            Me.TextBox06.Text = mySplit(5)
            Me.TextBox07.Text = mySplit(6)
            Me.TextBox08.Text = mySplit(7)
            Me.TextBox09.Text = mySplit(8)
            Me.TextBox10.Text = mySplit(9)
            Me.TextBox11.Text = mySplit(10)
            Me.TextBox12.Text = mySplit(11)
            Me.TextBox13.Text = mySplit(12)
            Me.TextBox14.Text = mySplit(13)
            Me.TextBox15.Text = mySplit(14)
            Me.TextBox16.Text = mySplit(15)
            ' Selecting build mode enables the filled fields and focuses the first one.
            Me.radioButtonBuild.Checked = True
        End If
    End Sub

    Private Sub buttonGetFromClipboard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonGetFromClipboard.Click
        ' Setting Checked on a radio that is already checked raises no CheckedChanged. The
        ' already-selected case therefore reads the clipboard directly.
        If Me.radioButtonFromClipboard.Checked Then
            Me.textBoxFromClipboard.Text = Windows.Forms.Clipboard.GetText
        Else
            Me.radioButtonFromClipboard.Checked = True
        End If
    End Sub

    Private Sub buttonBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonBrowseWncClientIni.Click, buttonBrowseCardoLog.Click
        Dim btn As Button = sender
        ' The button's Tag is used as the folder and is prefixed to the caption to form the
        ' initial file name. For the log button, that caption is the dated name set at load.
        Me.MyOpenFileDialog.FileName = btn.Tag + btn.Text
        Me.MyOpenFileDialog.InitialDirectory = btn.Tag
        Me.MyOpenFileDialog.Filter = btn.Text + " (*.*)|*.*"
        Me.MyOpenFileDialog.Title = "Choose " + btn.Text + " File"
        Me.MyOpenFileDialog.CheckFileExists = True
        Me.MyOpenFileDialog.CheckPathExists = True
        Me.MyOpenFileDialog.RestoreDirectory = False
        Me.MyOpenFileDialog.CheckPathExists = True
        Me.MyOpenFileDialog.Multiselect = False
        Me.MyOpenFileDialog.ValidateNames = True

        If Me.MyOpenFileDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' The chosen file is handed to Explorer to open. Nothing on the form changes.
            Process.Start("explorer", Me.MyOpenFileDialog.FileName)
        End If
    End Sub

    ''' <summary>
    ''' Also runs on a double-click of the path box, and is called directly with Nothing arguments
    ''' after a signature file is picked. Nothing is done when the details file is missing.
    ''' </summary>
    Private Sub buttonToClipboardFromTransactionDetailsFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonToClipboardFromDetailsFile.Click, textBoxTransactionDetailsFile.DoubleClick
        If System.IO.File.Exists(Me.textBoxTransactionDetailsFile.Text) Then
            Me.textBoxFromClipboard.Text = System.IO.File.ReadAllText(Me.textBoxTransactionDetailsFile.Text)
            If Me.textBoxFromClipboard.Text = "" Then Windows.Forms.Clipboard.Clear() Else Windows.Forms.Clipboard.SetText(Me.textBoxFromClipboard.Text)
            ' Mode switches to clipboard, and the CheckedChanged handler reloads the box from the
            ' clipboard text set on the line above.
            Me.radioButtonFromClipboard.Checked = True
            Me.CheckApply("")
        End If
    End Sub

    Private Sub btnDisplaySignatureFile2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDisplaySignatureFile2.Click
        Me.labelError.Visible = False
        If IO.File.Exists(Me.textBoxSignatureFile.Text) Then
            ' The image is written next to the signature file under the same name. For example,
            ' "Signature.Sig" gives "Signature.jpg", overwriting any earlier image there.
            Dim myJpegFile As String = System.IO.Path.ChangeExtension(Me.textBoxSignatureFile.Text, ".jpg")
            Dim st As Integer = (New CaspitPayment.RequestTreatment).MakeJpegFileFromSignatureVectorBlockData(myJpegFile, System.IO.File.ReadAllText(Me.textBoxSignatureFile.Text))
            ' Zero from the conversion means the image was written. Any other value is shown as an
            ' error code.
            If st = 0 Then
                Try
                    ' Opens the image with whatever program the shell associates with .jpg. A
                    ' failure to launch is reported in the error label instead of being thrown.
                    Process.Start(myJpegFile)
                Catch ex As Exception
                    Me.labelError.Visible = True
                    Me.labelError.Text = ex.Message
                End Try
            Else
                Me.labelError.Visible = True
                Me.labelError.Text = "Error Code: " + st.ToString
            End If
        Else
            Me.labelError.Visible = True
            Me.labelError.Text = "Signature file not found"
            ' The button stays disabled until CheckApply finds the signature file again.
            Me.btnDisplaySignatureFile2.Enabled = False
        End If
    End Sub

End Class
End Namespace
