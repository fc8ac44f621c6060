' These FrmMain event handlers turn a Base64 entry in listBoxBase64 into an uppercase hex string
' and parse it with CaspitISO.Iso8583. The result is bound to DataGridView1. When a cell is
' entered, the field's value is rendered as readable lines in listBoxInterpretation, and the same
' text is kept in _parsing for the copy button. The signature handlers turn a signature file into
' a JPEG through CVectorSignature and show it in picSignature2. They add its point count to
' _signatureCaptureFinalNumberOfPoints, which only a switch of cboFunctions to item 2 or 4 resets.
' The remaining handlers keep related controls enabled, checked or filled in step with each other.
Imports System.Text
Imports System.IO
Imports CaspitPayment
Imports Newtonsoft.Json
Imports SmartRetailTester.Classes
Imports System.ComponentModel
Imports UtilsLib.UtilsL
Namespace Forms
Partial Public Class FrmMain
    Inherits Form



#Region "ISO8583 record parser"


    ''' <summary>
    ''' Runs on every selection change, so the grid always reflects the currently selected record,
    ''' or is empty when nothing usable is selected.
    ''' </summary>
    Private Sub listBoxBase64_SelectedIndexChanged(sender As Object, e As EventArgs) Handles listBoxBase64.SelectedIndexChanged

        ' An empty selection clears the grid, so no stale record stays visible after the list is
        ' cleared.
        If String.IsNullOrEmpty(listBoxBase64.Text) Then
            DataGridView1.DataSource = Nothing
            DataGridView1.Refresh()
            Return
        End If
        Try
            ' Text that is not valid Base64 throws here and reaches the Catch below, which empties
            ' the grid and shows the message.
            Dim data As Byte() = Convert.FromBase64String(listBoxBase64.Text)

            ' Each byte becomes exactly two uppercase hex digits, so the capacity is exact. For
            ' example, bytes 0x02 and 0xAF give "02AF".
            Dim sb As New StringBuilder(data.Length * 2)
            For i As Integer = 0 To data.Length - 1
                sb.AppendFormat("{0:X2}", data(i))
            Next

            ' The parser is given the hex text, not the raw bytes, and whatever BeforeParse
            ' returns is bound directly as the grid's data source.
            Dim isoParser = New CaspitISO.Iso8583()
            Dim fields = isoParser.BeforeParse(sb.ToString())
            DataGridView1.DataSource = fields
            ' Columns are styled by position: 0 holds the field number, 1 the field name and 2 the
            ' value. Styling is reapplied on every bind because rebinding can regenerate the
            ' columns.
            For x As Integer = 0 To DataGridView1.Columns.Count - 1
                Dim col As DataGridViewColumn = DataGridView1.Columns(x)
                Select Case x
                    Case 0
                        col.Resizable = DataGridViewTriState.False
                        col.DefaultCellStyle.Font = FontCourierNew
                        col.Width = 50
                        col.HeaderText = "No."
                        col.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    Case 1
                        col.Resizable = DataGridViewTriState.False
                        col.Width = 160
                        col.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                        col.HeaderText = "Field Name"
                    Case 2
                        col.Width = 500
                        col.DefaultCellStyle.Font = FontCourierNew
                        col.HeaderText = "Field Value"
                End Select

            Next
        Catch ex As Exception
            ' After any failure the grid is left unbound rather than showing a partial record.
            DataGridView1.DataSource = Nothing
            MessageBox.Show(ex.Message & Environment.NewLine &
                             "There was a problem loading the record into the DataGrid." & Environment.NewLine &
                             "Ensure that the record is a valid ISO8583.")
        End Try


    End Sub

    ''' <summary>
    ''' Tints the value cell aqua for exactly the field numbers that DataGridView1_CellEnter can
    ''' interpret, so both lists must be changed together. Row 0 is never tinted because RowIndex
    ''' must be at least 1.
    ''' </summary>
    Private Sub DataGridView1_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles DataGridView1.CellFormatting

        If (e.RowIndex >= 1 AndAlso (e.ColumnIndex = 2)) Then
            ' Reads the number from the column named "No", not by position, so the bound data must
            ' expose a property of that name.
            Dim rowNumber = NumberString(DataGridView1("No", e.RowIndex).Value)
            Select Case rowNumber
                Case 01, 37, 38, 39, 59, 60, 61, 90, 104, 111, 113, 118, 121, 122, 123, 126
                    e.CellStyle.BackColor = Color.Aqua
            End Select

        End If

    End Sub


    ''' <summary>
    ''' Entering any cell of a row, in any column, rebuilds the interpretation of that row's field.
    ''' The panel starts disabled and is re-enabled only when some text was produced.
    ''' </summary>
    Private Sub DataGridView1_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellEnter

        If e.RowIndex > -1 Then
            listBoxInterpretation.Items.Clear()
            panelAdditionalInformationBottom.Enabled = False
            Dim rowNumber = NumberString(DataGridView1("No", e.RowIndex).Value)
            Dim itemValue = DataGridView1("Value", e.RowIndex).Value.ToString()

            ' Reset first, so the copy button never copies the interpretation of a previously
            ' entered field.
            _parsing = ""
            ' The checks are separate Ifs, not ElseIf, but the field numbers are distinct, so at
            ' most one branch sets _parsing. Field 1 goes through BitMap1; fields 37 to 39 go
            ' through Base; 59, 60, 61 and 90 each have their own class.
            If rowNumber = 1 Then
                Dim c As New BitMap1(itemValue)
                _parsing = c.Parsing

            End If

            If rowNumber = 37 Or rowNumber = 38 Or rowNumber = 39 Then
                Dim c As New Base(itemValue)
                _parsing = c.Parsing
            End If

            If rowNumber = 59 Then
                Dim c As New MessageSpecs(itemValue)
                _parsing = c.Parsing
            End If


            If rowNumber = 60 Then
                Dim c As New AshReason(itemValue)
                _parsing = c.Parsing
            End If

            If rowNumber = 61 Then
                Dim c As New PosData(itemValue)
                _parsing = c.Parsing
            End If

            If rowNumber = 90 Then
                Dim c As New OriginalData(itemValue)
                _parsing = c.Parsing
            End If
            ' Fields 104, 111, 113, 118, 121, 122, 123 and 126 all carry hex-encoded text and are
            ' decoded with smart formatting turned on.
            If rowNumber = 104 Then
                _parsing = ConvertHex2Ascii(itemValue, True)
            End If

            If rowNumber = 111 Then
                _parsing = ConvertHex2Ascii(itemValue, True)
            End If

            If rowNumber = 113 Then
                _parsing = ConvertHex2Ascii(itemValue, True)
            End If

            If rowNumber = 118 Then
                _parsing = ConvertHex2Ascii(itemValue, True)
            End If

            If rowNumber = 121 Then
                _parsing = ConvertHex2Ascii(itemValue, True)
            End If

            If rowNumber = 122 Then
                _parsing = ConvertHex2Ascii(itemValue, True)
            End If

            If rowNumber = 123 Then
                _parsing = ConvertHex2Ascii(itemValue, True)
            End If
            If rowNumber = 126 Then
                _parsing = ConvertHex2Ascii(itemValue, True)
            End If

            ' CRLF is first reduced to LF, so both line-ending styles give one list item per line.
            ' Splitting leaves an empty item where text ends with a line break.
            If Not _parsing = "" Then
                Dim lines As String() = _parsing.Replace(vbCrLf, vbLf).Split(New Char() {ControlChars.Lf})

                For Each line As String In lines
                    listBoxInterpretation.Items.Add(line)
                Next

                panelAdditionalInformationBottom.Enabled = True
                listBoxInterpretation.Refresh()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Each pair of hex digits becomes one character with that code. For example, "7B7D" gives
    ''' "{}", which smart mode then spreads over several lines.
    ''' </summary>
    Public Function ConvertHex2Ascii(hexString As String, smart As Boolean) As String
        Try
            Dim text = String.Empty
            ' The string must have an even length. With an odd length, the last Substring call
            ' throws and the function returns the exception message instead of text.
            For i As Integer = 0 To hexString.Length - 1 Step 2
                Dim hexPair As String = hexString.Substring(i, 2)
                Dim decval As UInteger = Convert.ToUInt32(hexPair, 16)

                ' The character is the code point of the byte value itself, so bytes 0x80 to 0xFF
                ' become Latin-1 characters rather than being decoded as UTF-8.
                Dim character As Char = Convert.ToChar(decval)
                text &= character
            Next

            ' Smart mode reflows JSON-like text. It adds line breaks around braces and after each
            ' comma that sits between quoted items, and puts a tab after each colon between quoted
            ' strings. For example, {"a":"b","c":"d"} ends with "a" and "c" on separate lines,
            ' each followed by a tab before its value.
            If smart Then
                text = text.Replace("{", vbLf & "{" & vbLf)
                text = text.Replace("}", vbLf & "}")
                text = text.Replace("""," & """", """," & vbLf & """")

                text = text.Replace("""" & ":" & """", """" & ":" & vbTab & " " & """")
                ' This undoes the tab only for the expirationDate key, so that entry keeps its
                ' original compact form.
                text = text.Replace("""" & "expirationDate" & """" & ":" & vbTab & " " & """", """" & "expirationDate" & """" & ":" & """")
            End If

            Return text
        Catch ex As Exception
            ' Any error, including a non-hex pair, is returned as ordinary text, so it appears in
            ' the interpretation list like a decoded value.
            Return ex.Message
        End Try
    End Function
#End Region

    ''' <summary>
    ''' Copies the last interpretation built by DataGridView1_CellEnter. Nothing is copied when no
    ''' field produced text.
    ''' </summary>
    Private Sub buttonCopyToClipboard_Click(sender As Object, e As EventArgs) Handles buttonCopyToClipboard.Click
        If Not String.IsNullOrEmpty(_parsing) Then
            Clipboard.SetText(_parsing)
        End If
    End Sub

    ''' <summary>
    ''' The counter is editable only while the box is checked. Checking it presets "10"; unchecking
    ''' it shows "Till" in place of a number.
    ''' </summary>
    Private Sub CheckBoxEndlessCycle_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxEndlessCycle.CheckedChanged
        TextBoxMaximumLoopCounter.Enabled = CheckBoxEndlessCycle.Checked
        If CheckBoxEndlessCycle.Checked Then
            TextBoxMaximumLoopCounter.Text = "10"
        Else
            TextBoxMaximumLoopCounter.Text = "Till"
        End If
    End Sub


    ''' <summary>
    ''' Replaces the "Till" placeholder with "10" on entry, so the user starts from a number.
    ''' </summary>
    Private Sub TextBoxMaximumLoopCounter_Enter(sender As Object, e As EventArgs) Handles TextBoxMaximumLoopCounter.Enter
        If TextBoxMaximumLoopCounter.Text = "Till" Then
            TextBoxMaximumLoopCounter.Text = "10"
        End If
    End Sub

    ''' <summary>
    ''' Tabs 6 and 7 hold the receipts and the deposit report. Each text box is switched to
    ''' right-to-left when IsHebrew reports its text as Hebrew, and back otherwise. The property is
    ''' written only when it actually changes.
    ''' </summary>
    Private Sub MyTabControl_SelectedIndexChanged(sender As Object, e As EventArgs) Handles MyTabControl.SelectedIndexChanged
        If MyTabControl.SelectedIndex = 6 Then
            ' Receipts - Left to Right read by default
            If IsHebrew(txtMerchantReceipt.Text) Then
                If Not txtMerchantReceipt.RightToLeft = Windows.Forms.RightToLeft.Yes Then
                    txtMerchantReceipt.RightToLeft = Windows.Forms.RightToLeft.Yes
                End If
            Else
                If txtMerchantReceipt.RightToLeft = Windows.Forms.RightToLeft.Yes Then
                    txtMerchantReceipt.RightToLeft = Windows.Forms.RightToLeft.No
                End If
            End If

            If IsHebrew(txtCustomerReceipt.Text) Then
                If Not txtCustomerReceipt.RightToLeft = Windows.Forms.RightToLeft.Yes Then
                    txtCustomerReceipt.RightToLeft = Windows.Forms.RightToLeft.Yes
                End If
            Else
                If txtCustomerReceipt.RightToLeft = Windows.Forms.RightToLeft.Yes Then
                    txtCustomerReceipt.RightToLeft = Windows.Forms.RightToLeft.No
                End If
            End If
        End If

        If MyTabControl.SelectedIndex = 7 Then
            ' Deposit Report - Left to Right read by default
            If IsHebrew(txtdepositReport.Text) Then
                If Not txtdepositReport.RightToLeft = Windows.Forms.RightToLeft.Yes Then
                    txtdepositReport.RightToLeft = Windows.Forms.RightToLeft.Yes
                End If
            Else
                If txtdepositReport.RightToLeft = Windows.Forms.RightToLeft.Yes Then
                    txtdepositReport.RightToLeft = Windows.Forms.RightToLeft.No
                End If
            End If


        End If
    End Sub

    Private Sub txtFetchFileFullPath_TextChanged(sender As Object, e As EventArgs) Handles txtFetchFileFullPath.TextChanged
        ' The delete button is enabled only while the path has some non-whitespace text.
        btnDeleteFetchedFile.Enabled = Not txtFetchFileFullPath.Text.Trim() = ""
    End Sub

    Private Sub ButtonAddTranFromClipboard_Click(sender As Object, e As EventArgs) Handles ButtonAddTranFromClipboard.Click
        ' Clipboard text longer than 16 characters is added as a record without checking its
        ' format. Text that is not valid Base64 fails only later, when it is selected.
        Dim clipboardText As String = Clipboard.GetText
        If Not String.IsNullOrEmpty(clipboardText) And clipboardText.Length > 16 Then
            listBoxBase64.Items.Add(clipboardText)
        End If
    End Sub

    Private Sub TextBoxBlockSize_Leave(sender As Object, e As EventArgs) Handles TextBoxBlockSize.Leave
        ' Empty or single-character input falls back to 1024, and values above 7777 are capped.
        ' For example, "5" becomes "1024", "9000" becomes "7777", and "50" is kept. Val reads any
        ' text, so a number too large for an Integer is capped as well.
        If TextBoxBlockSize.Text.Length < 2 Then
            TextBoxBlockSize.Text = "1024"
        End If
        If Val(TextBoxBlockSize.Text) > 7777 Then
            TextBoxBlockSize.Text = "7777"
        End If
    End Sub



    ''' <summary>
    ''' Installments are available only for credit-term items after index 2. Tag mirrors that state
    ''' as "1" or an empty string.
    ''' </summary>
    Private Sub lstCreditTerms_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstCreditTerms.SelectedIndexChanged
        grpInstallments.Enabled = lstCreditTerms.SelectedIndex > 2
        If grpInstallments.Enabled Then
            grpInstallments.Tag = "1"
        Else
            grpInstallments.Tag = ""
        End If
    End Sub

    ''' <summary>
    ''' Both buttons clear only picSignature2, and only after an image has been shown, since
    ''' DisplayImageInPictureBox is what enables btnClearSignatureDisplay2. cboFunctions_Leave also
    ''' calls this directly with Nothing arguments.
    ''' </summary>
    Private Sub btnClearSignatureDisplay_Click(sender As Object, e As EventArgs) Handles btnClearSignatureDisplay1.Click, btnClearSignatureDisplay2.Click
        If btnClearSignatureDisplay2.Enabled Then
            picSignature2.Image = Nothing
            btnClearSignatureDisplay2.Enabled = False
        End If
    End Sub

    Private Sub btnDisplaySignatureFile_Click(sender As Object, e As EventArgs) Handles btnDisplaySignatureFile1.Click, btnDisplaySignatureFile2.Click
        DisplaySignatureFile()
    End Sub


    Private Sub btnBrowseSignatureFile_Click(sender As Object, e As EventArgs) Handles btnBrowseSignatureFile.Click, btnBrowseSignatureFile2.Click
        ' The dialog opens on "Signature.Sig" in the folder read from the config entry
        ' CaspitSignatureOutputFolder.
        MyOpenFileDialog.FileName = "Signature.Sig"
        MyOpenFileDialog.InitialDirectory = ConfigIniValue(ConfigIniType.CaspitSignatureOutputFolder, "")
        MyOpenFileDialog.Filter = "Signature Image (*.Sig)|*.Sig"
        MyOpenFileDialog.Title = "Choose Signature File"
        MyOpenFileDialog.CheckFileExists = True
        MyOpenFileDialog.CheckPathExists = True
        MyOpenFileDialog.RestoreDirectory = False
        MyOpenFileDialog.CheckPathExists = True
        MyOpenFileDialog.Multiselect = False
        MyOpenFileDialog.ValidateNames = True

        If MyOpenFileDialog.ShowDialog = DialogResult.OK Then

            txtSignatureFilename2.Text = MyOpenFileDialog.FileName
        End If

        ' Runs whether or not the dialog was confirmed. After a cancel, the file already named in
        ' the box is converted again and its points are added again.
        DisplaySignatureFile()
    End Sub

    ''' <summary>
    ''' Returns 0 when no file is named; otherwise it returns the result of the conversion and
    ''' display.
    ''' </summary>
    Public Function DisplaySignatureFile() As Int32


        If txtSignatureFilename2.Text.Trim = [String].Empty Then
            Return 0
        End If

        Return ConvertVectorFileToJpeg()
    End Function

    ''' <summary>
    ''' Convert, then display, then count, stopping at the first nonzero code. So the points are
    ''' added only after the image is shown. For example, files of 120 and then 80 points show
    ''' "Total Points No: 200".
    ''' </summary>
    Private Function ConvertVectorFileToJpeg() As Int32

        Dim signatureFile = New CVectorSignature(txtSignatureFilename2.Text)

        Dim errorCode = signatureFile.ConvertSignFileToJpegVb()
        If Not errorCode = 0 Then
            Return errorCode
        End If

        errorCode = DisplayImageInPictureBox(signatureFile.JpegFilename)

        If Not errorCode = 0 Then
            Return errorCode
        End If

        _signatureCaptureFinalNumberOfPoints += signatureFile.NumberOfPoints

        LabelFinalNumberOfPoints.Text = String.Format("Total Points No: {0}", _signatureCaptureFinalNumberOfPoints)

        LabelFinalNumberOfPoints.Visible = True
        LabelFinalNumberOfPoints.Refresh()

        Return 0
    End Function


    ''' <summary>
    ''' Returns -1 if the file cannot be opened or decoded as an image, and 0 otherwise, including
    ''' for an empty name, where nothing is shown.
    ''' </summary>
    Private Function DisplayImageInPictureBox(sFilename As String) As Int32

        If Not sFilename.Trim = [String].Empty Then
            Try
                Using imageStream As New FileStream(sFilename, FileMode.Open, FileAccess.Read)
                    picSignature2.SizeMode = PictureBoxSizeMode.StretchImage
                    picSignature2.Image = Image.FromStream(imageStream)

                End Using
                btnClearSignatureDisplay2.Enabled = True
            Catch ex As Exception
                Return -1
            End Try
        End If
        Return 0
    End Function

    ''' <summary>
    ''' Prepares the form for the chosen function. For item 1 the request id is the current time to
    ''' the minute plus "00", 14 digits in all. Items 2 and 4 restore _lastSignFile and restart the
    ''' point total. Items 1 to 4 also clear the shown signature, while item 0 changes nothing.
    ''' </summary>
    Private Sub cboFunctions_Leave(sender As Object, e As EventArgs) Handles cboFunctions.Leave
        Select Case cboFunctions.SelectedIndex
            Case 0
            Case 1
                TextBoxRequestId.Text = Now.ToString("yyyyMMddHHmm") & "00"
                btnClearSignatureDisplay_Click(Nothing, Nothing)
            Case 2
                txtSignatureFilename2.Text = _lastSignFile
                btnClearSignatureDisplay_Click(Nothing, Nothing)
                _signatureCaptureFinalNumberOfPoints = 0

            Case 4
                txtSignatureFilename2.Text = _lastSignFile
                btnClearSignatureDisplay_Click(Nothing, Nothing)
                _signatureCaptureFinalNumberOfPoints = 0
            Case 3
                btnClearSignatureDisplay_Click(Nothing, Nothing)
        End Select

        'reset block number to 1 after every function switch.
        TextBoxBlockNumber.Text = "1"
    End Sub

    ''' <summary>
    ''' One handler serves all four alignment combos. Each combo's Tag must hold its line number, 1
    ''' to 4; otherwise textBoxLine stays Nothing.
    ''' </summary>
    Private Sub ComboBoxAlign1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxAlign1.SelectedIndexChanged, ComboBoxAlign4.SelectedIndexChanged, ComboBoxAlign3.SelectedIndexChanged, ComboBoxAlign2.SelectedIndexChanged
        Dim comboBoxAlign As ComboBox = DirectCast(sender, ComboBox)
        Dim lineNumber = CInt(comboBoxAlign.Tag)
        Dim textBoxLine As TextBox = Nothing


        Select Case lineNumber
            Case 1
                textBoxLine = TextBoxLine1
            Case 2
                textBoxLine = TextBoxLine2
            Case 3
                textBoxLine = TextBoxLine3
            Case 4
                textBoxLine = TextBoxLine4
        End Select

        ' The index is shifted by one: item 1 gives Right, 2 gives Left, 3 gives Center, and item
        ' 0 or any other falls back to Left.
        Select Case comboBoxAlign.SelectedIndex - 1
            Case 0
                textBoxLine.TextAlign = HorizontalAlignment.Right
            Case 1
                textBoxLine.TextAlign = HorizontalAlignment.Left
            Case 2
                textBoxLine.TextAlign = HorizontalAlignment.Center
            Case Else
                textBoxLine.TextAlign = HorizontalAlignment.Left
        End Select

        textBoxLine.Focus()
    End Sub

    ''' <summary>
    ''' The tran-steps controls of the second set follow the configuration checkbox. Unchecking it
    ''' also clears chkEnableTranSteps_2, whose handler then disables the address box.
    ''' </summary>
    Private Sub CheckBoxSetPinPadConfiguration2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxSetPinPadConfiguration2.CheckedChanged
        chkEnableTranSteps_2.Enabled = CheckBoxSetPinPadConfiguration2.Checked
        chkMustTranSteps_2.Enabled = CheckBoxSetPinPadConfiguration2.Checked
        txtTranStepsAddress_2.Enabled = CheckBoxSetPinPadConfiguration2.Checked
        If Not CheckBoxSetPinPadConfiguration2.Checked Then
            chkEnableTranSteps_2.Checked = False

        End If
    End Sub

    ''' <summary>
    ''' Same rule as the second set, applied to the first set of tran-steps controls.
    ''' </summary>
    Private Sub CheckBoxSetPinPadConfiguration1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxSetPinPadConfiguration1.CheckedChanged
        chkEnableTranSteps.Enabled = CheckBoxSetPinPadConfiguration1.Checked
        chkMustTranSteps.Enabled = CheckBoxSetPinPadConfiguration1.Checked
        txtTranStepsAddress.Enabled = CheckBoxSetPinPadConfiguration1.Checked
        If Not CheckBoxSetPinPadConfiguration1.Checked Then
            chkEnableTranSteps.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Requesting the configuration without a terminal id turns off and locks the set-configuration
    ''' option, which in turn disables its tran-steps controls.
    ''' </summary>
    Private Sub CheckBoxGetPinPadConfigurationWithoutTerminalId2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxGetPinPadConfigurationWithoutTerminalId2.CheckedChanged
        CheckBoxSetPinPadConfiguration2.Enabled = Not CheckBoxGetPinPadConfigurationWithoutTerminalId2.Checked
        If CheckBoxGetPinPadConfigurationWithoutTerminalId2.Checked Then
            CheckBoxSetPinPadConfiguration2.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Same cascade as the second set, for the first pair of checkboxes.
    ''' </summary>
    Private Sub CheckBoxGetPinPadConfigurationWithoutTerminalId1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxGetPinPadConfigurationWithoutTerminalId1.CheckedChanged
        CheckBoxSetPinPadConfiguration1.Enabled = Not CheckBoxGetPinPadConfigurationWithoutTerminalId1.Checked
        If CheckBoxGetPinPadConfigurationWithoutTerminalId1.Checked Then
            CheckBoxSetPinPadConfiguration1.Checked = False
        End If
    End Sub

    Private Sub chkMustTranSteps_CheckedChanged(sender As Object, e As EventArgs) Handles chkMustTranSteps.CheckedChanged

    End Sub

    ''' <summary>
    ''' Clicking the label moves focus to its combo, but only when the combo can currently take
    ''' focus.
    ''' </summary>
    Private Sub LabelContinueJ2_Click(sender As Object, e As EventArgs) Handles LabelContinueJ2.Click
        If ComboBoxContinueJ2.CanFocus Then
            ComboBoxContinueJ2.Focus()
        End If
    End Sub

    Private Sub Label2_Click(sender As Object, e As EventArgs) Handles Label2.Click
        If cboFunctions.CanFocus Then
            cboFunctions.Focus()
        End If
    End Sub

    Public Delegate Sub ShowProgressDelegate(totalMessages As Int32, messagesSoFar As Int32, statusDone As Int32)

    ''' <summary>
    ''' The address is trimmed, and anything shorter than 5 characters is discarded. For example, "
    ''' ab " becomes "".
    ''' </summary>
    Private Sub txtTranStepsAddress_Leave(sender As Object, e As EventArgs) Handles txtTranStepsAddress.Leave
        txtTranStepsAddress.Text = txtTranStepsAddress.Text.Trim()
        If txtTranStepsAddress.Text.Length < 5 Then
            txtTranStepsAddress.Text = ""
        End If
        If txtTranStepsAddress.Text = "" Then
            chkEnableTranSteps.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' The address can be typed only while tran steps are on; txtTranStepsAddress_Leave turns them
    ''' off again when the address is left empty.
    ''' </summary>
    Private Sub chkEnableTranSteps_CheckedChanged(sender As Object, e As EventArgs) Handles chkEnableTranSteps.CheckedChanged
        txtTranStepsAddress.Enabled = chkEnableTranSteps.Checked
    End Sub

    ''' <summary>
    ''' Same rule for the second set: the address box is usable only while its tran steps are
    ''' enabled.
    ''' </summary>
    Private Sub chkEnableTranSteps_2_CheckedChanged(sender As Object, e As EventArgs) Handles chkEnableTranSteps_2.CheckedChanged
        txtTranStepsAddress_2.Enabled = chkEnableTranSteps_2.Checked
    End Sub

    ''' <summary>
    ''' CollectFunctionInput reads the idle-swipe address only while idle swipe is on.
    ''' </summary>
    Private Sub chkIdleSwipe_CheckedChanged(sender As Object, e As EventArgs) Handles chkIdleSwipe.CheckedChanged
        txtIdleSwipeAddress.Enabled = chkIdleSwipe.Checked
    End Sub

    ''' <summary>
    ''' Opens the form's default FrmSigServerConnection instance modally and blocks until it closes.
    ''' </summary>
    Private Sub ButtonCardo_Click(sender As Object, e As EventArgs) Handles ButtonCardo.Click
        FrmSigServerConnection.ShowDialog()
    End Sub

    ''' <summary>
    ''' The tooltip shows the full path, which stays readable even when the text box is too narrow
    ''' to show it.
    ''' </summary>
    Private Sub txtSignatureFilename2_TextChanged(sender As Object, e As EventArgs) Handles txtSignatureFilename2.TextChanged
        MyToolTip.SetToolTip(txtSignatureFilename2, txtSignatureFilename2.Text)
    End Sub


End Class
End Namespace
