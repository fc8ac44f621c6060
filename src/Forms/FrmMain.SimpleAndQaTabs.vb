' Runs the Simple and QA tabs of the main form. It keeps paired request and response boxes in
' step, sends requests through the command layer, and stores saved requests as tests in an XML
' file. Text set in one box is copied to its twin, and each box's TextChanged handler then
' refreshes its browser preview through PrepareWebBrowserFile, so one assignment can run through
' several handlers in turn. Every send sets _functionInput.ApiFunctionCode, stores the input in
' Globals.FunctionInput, and calls InitCommand and then PrepareApiFunctionsExecuteApiFunction
' before SetButtonGo1(True). Tests live in the file at _pathQaXml: LoadTest creates it when absent
' and refills lsvTest, and saving, deleting and renaming go through that file or _pQaFile and then
' reload the grid.
Imports System.ServiceModel
Imports System.Xml
Imports System.Text
Imports System.Drawing.Printing
Imports System.Data
Imports System.Security.Authentication
Imports System.Linq
Imports SmartRetailTester.Classes

Namespace Forms
Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

#Region "Simple tab"

    ''' <summary>
    ''' The two amount boxes mirror each other; the inequality check ends the loop, since the
    ''' assignment fires the other handler, which then finds both texts equal and does nothing.
    ''' </summary>
    Private Sub txtAmount_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtAmount.TextChanged
        If Me.txtSimpleAmount.Text <> Me.txtAmount.Text Then
            Me.txtSimpleAmount.Text = Me.txtAmount.Text
        End If
    End Sub

    ''' <summary>
    ''' Mirror in the other direction, guarded the same way so the pair settles after one round
    ''' trip.
    ''' </summary>
    Private Sub txtSimpleAmount_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtSimpleAmount.TextChanged
        If Me.txtAmount.Text <> Me.txtSimpleAmount.Text Then
            Me.txtAmount.Text = Me.txtSimpleAmount.Text
        End If
    End Sub

    ''' <summary>
    ''' The simple list maps onto the full action list by position, except its second entry (index
    ''' 1), which selects entry 6; any other index, including -1 when nothing is chosen, passes
    ''' through unchanged.
    ''' </summary>
    Private Sub lstSimpleTranType_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles lstSimpleTranType.SelectedIndexChanged
        If Me.lstSimpleTranType.SelectedIndex = 1 Then
            Me.listBox_TransactionType_Action.SelectedIndex = 6
        Else
            Me.listBox_TransactionType_Action.SelectedIndex = Me.lstSimpleTranType.SelectedIndex
        End If
    End Sub

    ''' <summary>
    ''' Resetting to the first entry also raises lstSimpleTranType_SelectedIndexChanged, which sets
    ''' the full action list to index 0.
    ''' </summary>
    Private Sub TabSimple_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TabSimple.Click
        Me.lstSimpleTranType.SelectedIndex = 0
    End Sub

    Private Sub txtRequestXML_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtRequestXML.TextChanged
        ' Once request text arrives while ASCII mode is on, the mode box is locked so the format
        ' cannot change under the loaded request.
        If Me.CheckBoxRequestAsciiMode.Checked Then
            Me.CheckBoxRequestAsciiMode.Enabled = False
        End If
        ' Three or more non-blank characters enable Run; two or fewer count as empty.
        Me.ButtonRunXml.Enabled = Me.txtRequestXML.Text.Trim().Length > 2
        ' Save needs both a non-blank test name and a non-blank request;
        ' textBoxSaveRequestToTests_TextChanged applies the same rule from the name side.
        Me.buttonSaveRequestToTests.Enabled = If(Me.textBoxSaveRequestToTests.Text.Trim() = "" OrElse Me.txtRequestXML.Text.Trim() = "", False, True)
        ' Copying to the simple box fires txtSimpleRequest_TextChanged, which refreshes the simple
        ' preview.
        If Me.txtSimpleRequest.Text <> Me.txtRequestXML.Text Then
            Me.txtSimpleRequest.Text = Me.txtRequestXML.Text
        End If
        ' An empty main request is not copied, so clearing the main box leaves the selected test's
        ' request in the QA box.
        If Me.txtQARequest.Text <> Me.txtRequestXML.Text AndAlso Not (Me.txtRequestXML.Text = "") Then
            Me.txtQARequest.Text = Me.txtRequestXML.Text
        End If
    End Sub

    Private Sub txtResponse_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtResponse.TextChanged
        ' A response longer than two characters shows the preview and enables Clear; anything
        ' shorter counts as empty.
        If Me.txtResponse.Text.Length > 2 Then
            Me.WebBrowser2.Visible = True
            Me.buttonClearResponseXml.Enabled = True

            ' The caret moves to the end before scrolling so the newest part of the reply is in
            ' view.
            Me.txtResponse.SelectionStart = Me.txtResponse.Text.Length
            Me.txtResponse.ScrollToCaret()
        Else
            Me.WebBrowser2.Visible = False
            Me.buttonClearResponseXml.Enabled = False
        End If
        ' The guarded copy fires txtSimpleResponse_TextChanged, which decides whether the simple
        ' preview is shown.
        If Me.txtSimpleResponse.Text <> Me.txtResponse.Text Then
            Me.txtSimpleResponse.Text = Me.txtResponse.Text
        End If
        ' Assigned without a guard; txtQAResponse_TextChanged then decides whether WebBrowser4 is
        ' shown.
        Me.txtQAResponse.Text = Me.txtResponse.Text
    End Sub

    Private Sub ButtonRunXml_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonRunXml.Click
        ' The request is sent as it stands in the box, the way a QA test is, and the reply shown.
        _functionInput.ApiFunctionCode = CType(Me.cboFunctions.SelectedItem, CEnums.Functions)
        Globals.FunctionInput = _functionInput
        InitCommand(_functionInput)
        PrepareApiFunctionsExecuteApiFunction(Me.txtRequestXML.Text)
        ' Go is re-enabled after the send call returns.
        SetButtonGo1(True)
    End Sub

    Private Sub btnBuildXmlOnly_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnBuildXmlOnly.Click
        ' Go is re-enabled only when the build was accepted; a refused input has already been
        ' reported by BuildRequestXmlOnly.
        If BuildRequestXmlOnly() Then SetButtonGo1(True)
    End Sub

    Private Sub buttonClearResponseXml_Click(ByVal sender As Object, ByVal e As EventArgs) Handles buttonClearResponseXml.Click
        ' Clearing fires txtResponse_TextChanged, which hides the preview, disables this button
        ' and empties the simple and QA response boxes too.
        Me.txtResponse.Text = String.Empty
    End Sub

    ''' <summary>
    ''' Prints Receipt.txt on the printer named in the options. With no printer installed, or no
    ''' receipt file, the print fails with 20006.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPrint.Click
        ' A nonzero result is an error code handed to the global error handler; zero means the
        ' receipt printed.
        Dim result = New Commands.PerformingSignature().PrintReceipt()
        If result <> 0 Then Globals.ErrorHandler.HandleError(result)
    End Sub

    Private Sub TabSimple_DragEnter(ByVal sender As Object, ByVal e As DragEventArgs) Handles TabSimple.DragEnter
        ' Dragging anything over the Simple tab starts the same send as its Go button; sender and
        ' args are passed as Nothing because btnSimpleGo_Click reads neither.
        btnSimpleGo_Click(Nothing, Nothing)
    End Sub

    Private Sub btnSimpleGo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonGo8.Click
        ' The trimmed amount must parse as an Integer, which is stored in _simpleAmount; " 150 "
        ' gives 150, while "15.5" or an empty box shows the message and refocuses the box.
        If Integer.TryParse(Me.txtSimpleAmount.Text.Trim(), _simpleAmount) Then

            ' The second function in the combo is selected before Go runs, and Go itself is passed
            ' None.
            Me.cboFunctions.SelectedIndex = 1

            ' תמיכה בלחיצה כפולה על כפתור
            SetButtonGo1(False)
            ' ButtonGo8 moves 2 pixels up and left and copies ButtonGo1's size, text and colour as
            ' SetButtonGo1(False) left them, giving a pressed look; Refresh paints it at once
            ' because no repaint happens while Go runs on the UI thread.
            Me.ButtonGo8.Left -= 2
            Me.ButtonGo8.Top -= 2
            Me.ButtonGo8.Height = Me.ButtonGo1.Height
            Me.ButtonGo8.Width = Me.ButtonGo1.Width
            Me.ButtonGo8.Text = Me.ButtonGo1.Text
            Me.ButtonGo8.BackColor = Me.ButtonGo1.BackColor
            Me.ButtonGo8.Refresh()
            Go(CEnums.Functions.None)
            SetButtonGo1(True)
            ' The 2-pixel offset is undone and ButtonGo1's re-enabled look is copied back, so the
            ' button ends where it started.
            Me.ButtonGo8.Left += 2
            Me.ButtonGo8.Top += 2
            Me.ButtonGo8.Height = Me.ButtonGo1.Height
            Me.ButtonGo8.Width = Me.ButtonGo1.Width
            Me.ButtonGo8.Text = Me.ButtonGo1.Text
            Me.ButtonGo8.BackColor = Me.ButtonGo1.BackColor
            Me.ButtonGo8.Refresh()
            ' תמיכה בלחיצה כפולה על כפתור
        Else
            MsgBox("סכום עסקה לשידור לא תקין")
            Me.txtSimpleAmount.Focus()
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Builds and shows the request of the chosen function without sending it. False when the
    ''' input is refused.
    ''' </summary>
    Private Function BuildRequestXmlOnly() As Boolean
        ' The selected combo item is cast to the function enum, so the combo must hold
        ' CEnums.Functions values.
        _functionInput.ApiFunctionCode = CType(Me.cboFunctions.SelectedItem, CEnums.Functions)

        ' CollectFunctionInput reads the form's fields into the input; a nonzero return is an
        ' error code, which is reported, and nothing is built.
        Dim errorCode = CollectFunctionInput(_functionInput)
        If errorCode <> 0 Then
            Globals.ErrorHandler.HandleError(errorCode)
            Return False
        End If
        ' The build-only flag is set before Globals.FunctionInput and InitCommand see the input;
        ' an empty string is then passed as the request text, unlike the send paths, which pass a
        ' box's text.
        _functionInput.IsBuildXmlOnly = True
        Globals.FunctionInput = _functionInput
        InitCommand(_functionInput)
        PrepareApiFunctionsExecuteApiFunction(String.Empty)
        Return True
    End Function

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles buttonSaveRequestToTests.Click
        ' Building first puts the current request in txtRequestXML, which is the text saved below;
        ' a refused build saves nothing.
        If Not BuildRequestXmlOnly() Then Exit Sub
        ' If the form is still disabled after the build, SetButtonGo1 re-enables it.
        If Not Me.Enabled Then
            SetButtonGo1(True)
        End If
        ' Only an empty name is refused here; the Save button itself is enabled only for a
        ' non-blank name.
        If Me.textBoxSaveRequestToTests.Text <> "" Then
            Dim doc As New XmlDocument()
            doc.Load(_pathQaXml)
            doc.PreserveWhitespace = True
            Dim testNode = doc.CreateDocumentFragment()
            ' The root must hold LastID and NumberOfTests elements; the file LoadTest writes
            ' contains both.
            Dim lastIDXmlNode As XmlNode = doc.SelectSingleNode("/SmartRetailTesterQA/LastID")
            Dim numberOfTestsXmlNode As XmlNode = doc.SelectSingleNode("/SmartRetailTesterQA/NumberOfTests")
            Dim lastId = 0
            If lastIDXmlNode.InnerText Is Nothing Then
                lastId = 1
            Else
                ' LastID is read as an Integer, so "000007" gives 7.
                lastId = Integer.Parse(lastIDXmlNode.InnerText)
            End If
            ' The next ID is zero-padded to six digits: lastId 7 gives "000008".
            Dim newLastId As String = String.Format("{0:000000}", lastId + 1)
            ' The description is XML-escaped so characters such as < and & survive, but the
            ' request text goes in as raw markup, so it must be well-formed XML or setting
            ' InnerXml throws and nothing is saved.
            testNode.InnerXml = "<Test><ID> " & newLastId & " </ID> <Description>" & System.Security.SecurityElement.Escape(Me.textBoxSaveRequestToTests.Text) & "</Description>" & Me.txtRequestXML.Text & "</Test>"
            doc.DocumentElement.AppendChild(testNode)
            Dim settings As XmlWriterSettings = New XmlWriterSettings With {.Indent = True, .IndentChars = "  ", .NewLineChars = Environment.NewLine, .NewLineHandling = System.Xml.NewLineHandling.Replace}
            ' ChildNodes(0) is LastID's text node; it gets the same padded value as the new test's
            ' ID, so the next save counts on from it.
            lastIDXmlNode.ChildNodes(0).InnerText = String.Format("{0:000000}", lastId + 1)
            ' NumberOfTests becomes the grid's row count plus one, counting the grid as it was
            ' loaded before this save.
            numberOfTestsXmlNode.ChildNodes(0).InnerText = (Me.lsvTest.Rows.Count + 1).ToString()
            doc.PreserveWhitespace = True
            ' After saving, LoadTest re-reads the file and selects the last row, which is the new
            ' test.
            doc.Save(_pathQaXml)
            LoadTest()
            ' Switches the form to tab index 9.
            Me.MyTabControl.SelectedIndex = 9
            MsgBox(_pathQaXml + " document was updated.", MsgBoxStyle.Information, Me.textBoxSaveRequestToTests.Text)
            Me.textBoxSaveRequestToTests.Text = ""
            Me.txtQAResponse.Text = Me.txtResponse.Text

        Else
            ' Setting the label runs lblErrorHandler_TextChanged, which copies the message to the
            ' QA error label.
            Me.lblErrorHandler.Text = "Cannot save test without name"
        End If
    End Sub

    Private Sub btnRunTest_Click(sender As Object, e As EventArgs) Handles ButtonGo9.Click
        ' Sends the request now in the QA box.
        GoQa()
    End Sub


    Public Sub LoadTest()
        ' The grid is cleared first so a reload does not add the rows a second time.
        lsvTest.Rows.Clear()


        ' Create new set of records
        If Not System.IO.File.Exists(_pathQaXml) Then
            ' A new file holds the declaration and a root with NumberOfTests and LastID at 0, so
            ' the first saved test gets ID 000001.
            Dim xmlString = "<?xml version=" & Chr(34) & "1.0" & Chr(34) & " encoding=" & Chr(34) & "utf-8" & Chr(34) & " standalone=" & Chr(34) & "yes" & Chr(34) & "?>" &
                            Environment.NewLine &
                            "<SmartRetailTesterQA>" &
                            Environment.NewLine &
                            "<NumberOfTests>0</NumberOfTests>" &
                            Environment.NewLine &
                            "<LastID>0</LastID>" &
                            Environment.NewLine &
                            "<FileVersion>4.3.1.0</FileVersion>" &
                            Environment.NewLine &
                            "</SmartRetailTesterQA>" &
                            Environment.NewLine
            ' The file is written as UTF-8 to match the encoding its declaration states.
            IO.File.WriteAllText(_pathQaXml, xmlString, Encoding.UTF8)
        End If


        ' Parse the new file
        Dim qaFile = New cQaFile(_pathQaXml, lsvTest)
        ' cQaFile reads the file and adds one grid row per test to the grid passed in.
        qaFile.ParseQaFile()

        If Me.lsvTest.Rows.Count > 0 Then
            ' Mono does not hold MultiSelect off when a row is selected in code, so row 0, selected
            ' as the rows were added, is cleared first.
            Me.lsvTest.ClearSelection()
            ' Selecting the last row, the newest test, raises lsvTest_SelectionChanged, which
            ' loads that test's request into the request boxes.
            Me.lsvTest.Rows(Me.lsvTest.Rows.Count - 1).Selected = True
        End If

    End Sub

    Private Sub btbDelete_Click(sender As Object, e As EventArgs) Handles btbDelete.Click
        ' The grid is reloaded so it matches the file after the delete.
        DeleteQa()
        LoadTest()
    End Sub

    Private Function InitializeLsvTest() As Integer

        ' Column 0 holds the test ID under the header "#", and column 1 the description; other
        ' handlers read the cells by these positions.
        lsvTest.Columns.Add("ID", "#")
        lsvTest.Columns.Add("Description", "Description")

        lsvTest.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
        lsvTest.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.DisplayedCells

        ' Column 0 is given a width of 100 after Fill mode is set, and the grid is then loaded;
        ' the function returns 0.
        lsvTest.Columns(0).Width = 100

        LoadTest()
        Return 0
    End Function

    Private Sub lsvTest_DoubleClick(sender As Object, e As EventArgs) Handles lsvTest.DoubleClick
        ' Double-clicking a row sends its request, which selecting the row has already loaded into
        ' the QA box.
        GoQa()
    End Sub


    Private Sub GoQa()
        ' The function code is the text between the first "<Command>" and the next "</" in the QA
        ' request, passed through NumberString; "<Command>12</Command>" yields "12" as the text
        ' between.
        _functionInput.ApiFunctionCode = UtilsLib.UtilsL.NumberString(UtilsLib.UtilsL.GetStringBetweenTwoStrings(Me.txtQARequest.Text, "<Command>", "</"))
        Globals.FunctionInput = _functionInput
        InitCommand(_functionInput)
        ' The QA request is sent as loaded, without being rebuilt from the form's fields.
        PrepareApiFunctionsExecuteApiFunction(Me.txtQARequest.Text)
        SetButtonGo1(True)
    End Sub

    Private Sub ContextMenuStrip1_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles ContextMenuStrip1.ItemClicked

        Dim item As String
        ' Menu items are matched by their display text, so a menu entry whose text changes no
        ' longer reaches its action.
        item = e.ClickedItem.ToString
        If (item = "Delete") Then
            ' Delete then reload, as the Delete button does.
            DeleteQa()
            LoadTest()
        ElseIf (item = "Run") Then
            GoQa()
        ElseIf (item = "Rename") Then
            RenameQa()
        Else
            Console.WriteLine("You typed something else")
        End If
    End Sub

    Private Sub RenameQa()
        ' A new rename form is made on each call and kept in Globals.renameForm.
        Globals.renameForm = New FrmRename
        If Me.lsvTest.SelectedRows.Count > 0 Then
            Dim row As DataGridViewRow
            ' The form gets the ID from column 0 and the description from column 1; with several
            ' rows selected, the last row visited is the one it keeps.
            For Each row In Me.lsvTest.SelectedRows

                Globals.renameForm.Id = row.Cells(0).Value.ToString
                Globals.renameForm.txtRename.Text = row.Cells(1).Value.ToString
            Next
        End If
        Me.lsvTest.Select()
        Globals.renameForm.StartPosition = FormStartPosition.Manual
        ' Centres the form over Globals.Opener with integer division: opener at X 100, width 800,
        ' form width 300 gives X = 100 + 250 = 350.
        Globals.renameForm.Location = New Point(Globals.Opener.Location.X + (Globals.Opener.Bounds.Width - Globals.renameForm.Width) \ 2, Globals.Opener.Location.Y + (Globals.Opener.Bounds.Height - Globals.renameForm.Height) \ 2)

        ' The form is shown modelessly with Opener as owner, so this sub returns at once.
        Globals.renameForm.Show(Globals.Opener)
    End Sub

    Private Sub DeleteQa()
        ' Each selected row's ID goes to _pQaFile.DeleteRequestXML, where status 0 means deleted.
        ' The first success clears the three request boxes and returns, so later selected rows are
        ' not processed; a failure is reported and the loop moves to the next row.
        If Me.lsvTest.SelectedRows.Count > 0 Then
            Dim row As DataGridViewRow
            For Each row In Me.lsvTest.SelectedRows
                Dim status = _pQaFile.DeleteRequestXML(row.Cells(0).Value.ToString)
                If status = 0 Then
                    ShowErrorHandler("Test " + row.Cells(0).Value.ToString + "deleted")
                    Me.txtQARequest.Text = String.Empty
                    Me.txtRequestXML.Text = String.Empty
                    Me.txtSimpleRequest.Text = String.Empty
                    Return
                Else
                    ShowErrorHandler("Test " + row.Cells(0).Value.ToString + " not deleted")
                End If

            Next
        End If
    End Sub

    Private Sub btnQaEdit_Click(sender As Object, e As EventArgs) Handles btnQaEdit.Click
        RenameQa()
    End Sub

    Private Sub lblErrorHandler_TextChanged(sender As Object, e As EventArgs) Handles lblErrorHandler.TextChanged
        ' An empty pinpad response, or any text containing 10053, is replaced by a hint. Setting
        ' Text here raises this handler again, but the hint matches neither test, so it runs only
        ' once more.
        If Me.lblErrorHandler.Text = "Pinpad returned empty response" Or Me.lblErrorHandler.Text.Contains("10053") Then
            Me.lblErrorHandler.Text = "Pinpad not connected or does not return response. Try to hit ""Yellow"" + ""#"" buttons on terminal and then ""Go"" again."
            ' The connection-error panel's visibility follows _onLoad.
            Me.panelConnectedError.Visible = _onLoad
        End If
        ' Every message, replaced or not, is mirrored to the QA tab's label.
        Me.lblQaError.Text = Me.lblErrorHandler.Text
    End Sub

    Private Sub Lsv_MouseDown(sender As Object, e As MouseEventArgs) Handles lsvTest.MouseDown
        ' A right-click clears the selection and selects the row under the pointer only if its ID
        ' cell has a value, then opens the context menu at the pointer's screen position; a click
        ' off the rows leaves nothing selected.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Dim hitInfo As DataGridView.HitTestInfo = Me.lsvTest.HitTest(e.X, e.Y)
            Me.lsvTest.ClearSelection()
            If hitInfo.RowIndex > -1 Then
                If Not Me.lsvTest.Rows(hitInfo.RowIndex).Cells(0).Value Is Nothing Then
                    Me.lsvTest.Rows(hitInfo.RowIndex).Selected = True
                    Dim startpoint = Me.lsvTest.PointToScreen(e.Location)
                    Me.ContextMenuStrip1.Show(startpoint)
                End If
            End If
        End If
        ' On a double-click, the current cell is set to itself and the edit ends; -1 cast to the
        ' contexts enum sets every flag bit.
        If e.Clicks = 2 Then
            Dim curCell As DataGridViewCell
            curCell = Me.lsvTest.Rows(Me.lsvTest.CurrentRow.Index).Cells(Me.lsvTest.CurrentCell.ColumnIndex)
            Me.lsvTest.CurrentCell = curCell
            Me.lsvTest.EndEdit(CType(-1, DataGridViewDataErrorContexts))
        End If
    End Sub


    Private Sub lsvTest_SelectionChanged(sender As Object, e As EventArgs) Handles lsvTest.SelectionChanged
        If (Me.lsvTest.SelectedRows.Count > 0) Then

            Dim requestXml As String
            ' Both responses are cleared whenever a selection exists, so an old reply is not shown
            ' beside a new test.
            Me.txtResponse.Text = String.Empty
            Me.txtQAResponse.Text = String.Empty

            For i = 0 To Me.lsvTest.SelectedRows.Count - 1
                If Me.lsvTest.SelectedRows(0).Index < Me.lsvTest.Rows.Count Then
                    ' The request is fetched from _pQaFile by the ID in column 0; an empty result
                    ' leaves the boxes as they were.
                    requestXml = _pQaFile.GetTestRequestXML(Me.lsvTest.SelectedRows(i).Cells(0).Value.ToString)
                    If (Not requestXml = System.String.Empty) Then
                        Me.txtQARequest.Text = requestXml
                        Me.WebBrowser3.Url = PrepareWebBrowserFile(_filenameRequestQaXml, Me.txtQARequest.Text)
                        ' Setting "x" and then empty makes TextChanged fire even when the box was
                        ' already empty, so the response preview is re-checked.
                        Me.txtQAResponse.Text = "x"
                        Me.txtQAResponse.Text = String.Empty
                        ' On any tab but the first, the main request box also takes the request,
                        ' and that assignment copies it on to the simple and QA boxes.
                        If Me.MyTabControl.SelectedIndex > 0 Then
                            Me.txtRequestXML.Text = requestXml

                            Me.WebBrowser1.Url = PrepareWebBrowserFile(_filenameRequestXml, Me.txtRequestXML.Text)
                            Me.PaneltWebBrowser1.Visible = Not Me.CheckBoxRequestAsciiMode.Checked
                        End If

                    End If
                End If
            Next
            ' Run, Delete, Edit and Edit Request are enabled exactly when a row is selected.
            Me.ButtonGo9.Enabled = True
        Else
            Me.ButtonGo9.Enabled = False
        End If
        Me.btbDelete.Enabled = Me.ButtonGo9.Enabled
        Me.btnQaEdit.Enabled = Me.ButtonGo9.Enabled
        Me.ButtonEditRequest.Enabled = Me.ButtonGo9.Enabled
    End Sub

    ' Rename
    Private Sub lsvTest_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles lsvTest.CellClick
        ' Click-to-rename: _rowindex holds the row of the previous click, and _clicks counts
        ' repeat clicks on it. Clicking row 3 sets _rowindex to 3; a second click (_clicks 1)
        ' opens the description cell for editing; a third (_clicks 2, reset to 0) commits the
        ' edit, renames the test through _pQaFile, reloads the grid and reports the status. A
        ' click on another row resets both counters.
        Me.lsvTest.ClearSelection()
        If e.RowIndex > -1 Then
            Me.lsvTest.Rows(e.RowIndex).Selected = True
            If _rowindex = Me.lsvTest.CurrentRow.Index Then
                _clicks += 1
                If _clicks = 1 Then
                    Dim curCell As DataGridViewCell
                    curCell = Me.lsvTest.Rows(Me.lsvTest.CurrentRow.Index).Cells(1)
                    Me.lsvTest.CurrentCell = curCell
                    Me.lsvTest.BeginEdit(True)
                End If
                If _clicks = 2 Then
                    _clicks = 0
                    Me.lsvTest.EndEdit(DataGridViewDataErrorContexts.Commit)
                    Dim curCell As DataGridViewCell
                    curCell = Me.lsvTest.Rows(Me.lsvTest.CurrentRow.Index).Cells(1)
                    Me.lsvTest.CurrentCell = curCell
                    Globals.Opener.StatusRename = _pQaFile.RenameRequestXMLDecsription(Me.lsvTest.Rows(Me.lsvTest.CurrentRow.Index).Cells(0).Value.ToString, curCell.Value.ToString)
                    Globals.Opener.LoadTest()
                    If Globals.Opener.StatusRename = 0 Then
                        Globals.Opener.lblErrorHandler.Text = "Rename Succeded"
                    Else
                        Globals.Opener.lblErrorHandler.Text = "Rename not Succeded"
                    End If
                End If
            Else
                _clicks = 0
                _rowindex = -1
            End If
            ' The clicked row is recorded after every click, so the next click is compared against
            ' it.
            _rowindex = e.RowIndex
        End If
    End Sub

    Private Sub lsvTest_KeyDown(sender As Object, e As KeyEventArgs) Handles lsvTest.KeyDown
        ' Tab on the description column opens the cell for editing instead of moving focus.
        If e.KeyCode = Keys.Tab And Me.lsvTest.CurrentCell.ColumnIndex = 1 Then
            Dim curCell As DataGridViewCell
            e.Handled = True
            curCell = Me.lsvTest.Rows(Me.lsvTest.CurrentRow.Index).Cells(Me.lsvTest.CurrentCell.ColumnIndex)
            Me.lsvTest.CurrentCell = curCell
            Me.lsvTest.BeginEdit(True)
        End If
        ' Enter on the description column commits the edit and renames the test, as the third
        ' click does.
        If e.KeyCode = Keys.Enter And Me.lsvTest.CurrentCell.ColumnIndex = 1 Then
            e.Handled = True
            Dim curCell As DataGridViewCell
            Me.lsvTest.EndEdit(DataGridViewDataErrorContexts.Commit)
            curCell = Me.lsvTest.Rows(Me.lsvTest.CurrentRow.Index).Cells(Me.lsvTest.CurrentCell.ColumnIndex)
            Me.lsvTest.CurrentCell = curCell
            Globals.Opener.StatusRename = _pQaFile.RenameRequestXMLDecsription(Me.lsvTest.Rows(Me.lsvTest.CurrentRow.Index).Cells(0).Value.ToString, curCell.Value.ToString)
            Globals.Opener.LoadTest()

            If Globals.Opener.StatusRename = 0 Then
                Globals.Opener.lblErrorHandler.Text = "Rename Succeded"
            Else
                Globals.Opener.lblErrorHandler.Text = "Rename not Succeded"
            End If

        End If

    End Sub

    ' */////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////
    ' The following event is for future bolean cell
    ' */////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////
    Private Sub lstJCodes_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstJCodes.SelectedIndexChanged
    End Sub

    ' */////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////
    ' The following event is for future pan entry mode
    ' */////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////
    Private Sub cmbPanEntryMode_SelectedIndexChanged(sender As Object, e As EventArgs) Handles comboBox_PanEntryMode_EntryMode.SelectedIndexChanged
    End Sub

    Private Sub textBoxSaveRequestToTests_TextChanged(sender As Object, e As EventArgs) Handles textBoxSaveRequestToTests.TextChanged
        ' Same enable rule as in txtRequestXML_TextChanged, so Save tracks changes to either box.
        Me.buttonSaveRequestToTests.Enabled = If(Me.textBoxSaveRequestToTests.Text.Trim() = "" OrElse Me.txtRequestXML.Text.Trim() = "", False, True)
    End Sub

    Private Sub ButtonSaveLogToFile_Click(sender As Object, e As EventArgs) Handles ButtonSaveLogToFile.Click
        ' Each log item is written as one line, and the saved file is then opened with its
        ' associated program.
        Me.SaveFileDialog1.Filter = "Text Files (*.txt)|*.txt"

        If Me.SaveFileDialog1.ShowDialog() = DialogResult.OK Then
            Using writer As New System.IO.StreamWriter(Me.SaveFileDialog1.FileName)
                For Each line In Me.lstLog.Items
                    writer.WriteLine(line)
                Next
            End Using

            If System.IO.File.Exists(Me.SaveFileDialog1.FileName) Then

                Process.Start(Me.SaveFileDialog1.FileName)
            End If
        End If

    End Sub

    Private Sub lsvTest_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles lsvTest.CellValueChanged
        ' Editing the description column opens the rename form for the selected row.
        If e.ColumnIndex = 1 Then
            RenameQa()
        End If

    End Sub

    Private Sub ButtonEditRequest_Click(sender As Object, e As EventArgs) Handles ButtonEditRequest.Click
        ' Opens the QA XML file itself with the program the shell associates with it.
        System.Diagnostics.Process.Start(_pathQaXml)
    End Sub

    Private Sub CheckBoxRequestAsciiMode_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxRequestAsciiMode.CheckedChanged
        ' ASCII mode hides the browser preview panel, leaving the request as plain text.
        Me.PaneltWebBrowser1.Visible = Not Me.CheckBoxRequestAsciiMode.Checked
    End Sub

    Private Sub txtQARequest_TextChanged(sender As Object, e As EventArgs) Handles txtQARequest.TextChanged
        ' The QA preview is refreshed only when ResponseReady, which checks the simple response
        ' box, not the QA one; the "x" and empty assignments then force txtQAResponse_TextChanged
        ' to run.
        If ResponseReady() Then
            Me.WebBrowser3.Url = PrepareWebBrowserFile(_filenameRequestQaXml, Me.txtQARequest.Text)
            Me.txtQAResponse.Text = "x"
            Me.txtQAResponse.Text = ""

        End If
    End Sub

    Private Sub txtQAResponse_TextChanged(sender As Object, e As EventArgs) Handles txtQAResponse.TextChanged
        ' WebBrowser4 shows only while the simple response holds a closing response tag.
        If ResponseReady() Then
            Me.WebBrowser4.Visible = True
            Me.WebBrowser4.Url = PrepareWebBrowserFile(_filenameResponseQaXml, Me.txtQAResponse.Text)

        Else
            Me.WebBrowser4.Visible = False

        End If
    End Sub

    Private Sub txtSimpleRequest_TextChanged(sender As Object, e As EventArgs) Handles txtSimpleRequest.TextChanged
        ' A closing </Request> found past the first character counts as a complete request; the
        ' simple response is then reset the same way as the QA one.
        If Me.txtSimpleRequest.Text.IndexOf("</Request>", StringComparison.Ordinal) > 0 Then
            Me.WebBrowser5.Url = PrepareWebBrowserFile(_filenameRequestSimpleXml, Me.txtSimpleRequest.Text)
            Me.ButtonGo1.Visible = True
            Me.txtSimpleResponse.Text = "x"
            Me.txtSimpleResponse.Text = ""
        End If

    End Sub

    Private Sub txtSimpleResponse_TextChanged(sender As Object, e As EventArgs) Handles txtSimpleResponse.TextChanged
        ' The simple response preview shows only while ResponseReady is true.
        Me.WebBrowser6.Visible = ResponseReady()
        If Me.WebBrowser6.Visible Then
            Me.WebBrowser6.Url = PrepareWebBrowserFile(_filenameResponseSimpleXml, Me.txtSimpleResponse.Text)
        End If
    End Sub

    Private Function ResponseReady() As Boolean

        ' True when "</EMV_Output>" or "</Response>" appears past the first character of
        ' txtSimpleResponse; every response preview keys off this box, which
        ' txtResponse_TextChanged keeps equal to the main response.
        Return Me.txtSimpleResponse.Text.IndexOf("</EMV_Output>", StringComparison.Ordinal) > 0 Or Me.txtSimpleResponse.Text.IndexOf("</Response>", StringComparison.Ordinal) > 0
    End Function


    Private Sub txtRecordsPerRequest_Leave(sender As Object, e As EventArgs) Handles txtRecordsPerRequest.Leave
        ' Clamps the count to 1..5: "9" becomes "5" and "0" becomes "1"; both tests read the text
        ' as it was on leaving.
        Dim strNumberOfRecords = Me.txtRecordsPerRequest.Text.Trim()

        If ConvertToInt32(strNumberOfRecords) > 5 Then
            Me.txtRecordsPerRequest.Text = "5"

        End If
        If ConvertToInt32(strNumberOfRecords) < 1 Then
            Me.txtRecordsPerRequest.Text = "1"

        End If

    End Sub

    ''' <summary>
    ''' A number above what its box takes is cut down to it: the terminal number to 1, the file
    ''' number to 14, the current record to 6, payments to 4096 and their number to 100, as
    ''' CFunctionInput notes, and any other box to the largest Integer, which ConvertToInt32 would
    ''' otherwise read as 1.
    ''' </summary>
    Private Sub txtNumber_Leave(sender As Object, e As EventArgs) Handles txtAmount.Leave, txtStarsAmount.Leave, txtSimpleAmount.Leave, txtTermNo.Leave, txtFileNumber.Leave, txtCurrentRecord.Leave, txtFirstPayment.Leave, txtNotFirstPayment.Leave, txtNoPayments.Leave, txtFirstTouchTimeout.Leave, TextBoxTotalTimeout.Leave, TextBoxRaiseTimeout.Leave
        ' The sender is cast to TextBox, because only text boxes are wired here.
        Dim box As TextBox = sender
        Dim max As Double = Integer.MaxValue
        If box Is Me.txtTermNo Then max = 1
        If box Is Me.txtFileNumber Then max = 14
        If box Is Me.txtCurrentRecord Then max = 6
        If box Is Me.txtFirstPayment OrElse box Is Me.txtNotFirstPayment Then max = 4096
        If box Is Me.txtNoPayments Then max = 100
        ' Val reads the leading number, so "12abc" gives 12, and the Double max is written back as
        ' text: "20" in the file number box becomes "14".
        If Val(box.Text) > max Then box.Text = max
    End Sub

    Private Sub txtEditDigit_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCardNumber.KeyPress, txtAsmachta.KeyPress, txtBatchNumber.KeyPress, txtTermNo.KeyPress, txtNotFirstPayment.KeyPress, txtFirstPayment.KeyPress, txtNoPayments.KeyPress, txtStarsAmount.KeyPress, txtAmount.KeyPress, txtTCPPortNumber.KeyPress, textBoxOrdinalRecord.KeyPress, cmbIndexPayment.KeyPress, txtCurrentRecord.KeyPress, txtFileNumber.KeyPress, textBox_CashbackAmount_Surcharge.KeyPress, txtRecordsPerRequest.KeyPress, txtSimpleAmount.KeyPress, txtAuthorizationNumber.KeyPress, TextBoxMaximumLoopCounter.KeyPress, txtFirstTouchTimeout.KeyPress, TextBoxRaiseTimeout.KeyPress, TextBoxTotalTimeout.KeyPress, TextBoxBlockSize.KeyPress, TextBoxIpayNumber.KeyPress, TextBoxIpayAmount.KeyPress
        ' Backspace always passes; other keys pass only when they are digits or control
        ' characters, so shortcuts such as copy and paste keep working.
        If e.KeyChar <> ControlChars.Back Then e.Handled = Not (Char.IsDigit(e.KeyChar) OrElse Char.IsControl(e.KeyChar))
    End Sub

    Private Sub txtAddressForPing_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtAddressForPing.KeyPress, txtAddressForPing_2.KeyPress, txtTranStepsAddress.KeyPress, txtTranStepsAddress_2.KeyPress
        ' Key filtering for the address boxes is left to Util.AddressKeyPress.
        Util.AddressKeyPress(sender, e)
    End Sub


    Private Sub txtID_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtID.KeyPress
        ' Only backspace (8) and the digits '0' to '9' (48 to 57) pass; unlike
        ' txtEditDigit_KeyPress, other control keys are blocked too.
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.Handled = True
            End If
        End If
    End Sub


    Private Sub btnClearTRANListView_Click(sender As Object, e As EventArgs)
        ' Empties the Base64 list and detaches the grid's data source, then repaints the grid so
        ' the old rows disappear.
        Me.listBoxBase64.Items.Clear()
        Me.DataGridView1.DataSource = Nothing

        Me.DataGridView1.Refresh()
    End Sub

End Class
End Namespace
