Imports System.Reflection
Imports System.Xml.Linq

''' <summary>
''' The QA tab: requests saved as tests, listed, run against the PinPad stand-in, renamed and
''' deleted; and rename and delete on a QA file the test makes.
''' </summary>
Public Class QaTests
    Private Shared Sub Click(target As Object, handler As String)
        ' The handlers are private, so they are called by reflection with a null sender and empty
        ' arguments.
        target.GetType().GetMethod(handler, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, {Nothing, EventArgs.Empty})
    End Sub

    <Fact>
    Public Sub SavedRequestsAreListedRunRenamedAndDeleted()
        PinPadStandIn.EnsureRunning()
        Dim f = MainWindow.Form
        Dim before = f.lsvTest.Rows.Count
        ' Saving ends with a message box; the timer closes it.
        Using closer As New Timer With {.Interval = 300, .Enabled = True}
            AddHandler closer.Tick, Sub()
                                        For Each w As Form In Application.OpenForms
                                            If w.GetType().Name = "MessageBoxForm" Then w.Close() : Exit For
                                        Next
                                    End Sub
            ' Performing_Signature, the function chosen at start, comes last.
            For Each code In {CEnums.Functions.Delete_Signature_Blocks, CEnums.Functions.Performing_Signature}
                f.MyTabControl.SelectedIndex = 0
                f.cboFunctions.SelectedItem = code
                f.textBoxSaveRequestToTests.Text = code.ToString()
                Click(f, "btnSave_Click")
            Next
        End Using
        ' Two saves add exactly two rows, and only one row is selected afterwards.
        Assert.Equal(before + 2, f.lsvTest.Rows.Count)
        Assert.Equal(1, f.lsvTest.SelectedRows.Count)
        For Each i In {0, 1}
            f.lsvTest.ClearSelection()
            ' Rows before and before + 1 are the two new tests, in the order they were saved.
            f.lsvTest.Rows(before + i).Selected = True
            Click(f, "btnRunTest_Click")
            ' {203, 201}(i) gives the command expected in each response, matching the save order
            ' above.
            Assert.Contains("<Command>" & {203, 201}(i) & "</Command>", f.txtQAResponse.Text)
        Next
        ' Another save with no name typed must be refused.
        Click(f, "btnSave_Click")
        Assert.Equal("Cannot save test without name", f.lblErrorHandler.Text)

        ' FrmRename identifies the test by the ID in column 0 of the first new row.
        Dim rename As New FrmRename With {.Id = f.lsvTest.Rows(before).Cells(0).Value}
        rename.txtRename.Text = "renamed"
        Click(rename, "btnRename_Click")
        ' The last row is selected after each reload.
        Click(f, "btbDelete_Click")
        Assert.Equal(before + 1, f.lsvTest.Rows.Count)
        Assert.Equal("renamed", f.lsvTest.Rows(before).Cells(1).Value)
        Click(f, "btbDelete_Click")
    End Sub

    <Fact>
    Public Sub RenameAndDeleteRewriteTheFileTheyRead()
        Dim path = IO.Path.GetTempFileName()
        IO.File.WriteAllText(path, "<QA><Test><ID>1</ID><Description>a</Description><Request /></Test><Test><ID>2</ID><Description>b</Description><Request /></Test></QA>")
        Dim qa As New cQaFile(path)
        ' Both calls return 0 on success. Each rewrites the file, so the delete works on the
        ' renamed content.
        Assert.Equal(0, qa.RenameRequestXmlDecsription("1", "renamed"))
        Assert.Equal(0, qa.DeleteRequestXml("2"))
        ' DisableFormatting makes the comparison an exact one-line match, including the removed
        ' second Test.
        Assert.Equal("<QA><Test><ID>1</ID><Description>renamed</Description><Request /></Test></QA>", XDocument.Load(path).ToString(SaveOptions.DisableFormatting))
        IO.File.Delete(path)
    End Sub

    <Fact>
    Public Sub MissingQaFileAndMissingImageAreToldApart()
        Dim errors = CErrorHandler.GetInstance()
        ' Different failures must map to different descriptions: a missing QA file versus a
        ' missing bitmap.
        Assert.Equal("QA.XML file doesn't exist", errors.GetResultDescription(New cQaFile("missing.xml").ParseQaFile()))
        Assert.Equal("Image file doesn't exist", errors.GetResultDescription(CAshraitPciDll.GetInstance().PrintBmp("missing.bmp")))
    End Sub
End Class
