''' <summary>
''' Vector signature files: shown on the main window's signature tab, and sent to the signature
''' server from the Cardo window.
''' </summary>
Public Class SignatureTests
    ''' <summary>
    ''' One shared path in the temp folder. The constructor rewrites it before each test, because
    ''' xUnit builds a new instance for every test.
    ''' </summary>
    Private Shared ReadOnly Sig As String = IO.Path.Combine(IO.Path.GetTempPath(), "Hand.Sig")

    Public Sub New()
        ' A header followed by four semicolon-separated points. The tests expect each display of
        ' it to add 4 to the point total.
        IO.File.WriteAllText(Sig, "200,100,4;20,20,5,0;180,80,5,10;180,20,1,20;20,80,5,30")
    End Sub

    <Fact>
    Public Sub DisplayShowsTheSignatureAndAddsUpItsPoints()
        Dim f = MainWindow.Form
        f.MyTabControl.SelectedTab = f.TabSignature
        f.txtSignatureFilename2.Text = Sig
        f.btnDisplaySignatureFile2.PerformClick()
        ' Reads the number after the colon, so the later checks can compare against it.
        Dim total = CInt(f.LabelFinalNumberOfPoints.Text.Split(":"c)(1))
        ' Displaying must write a JPEG with the same name beside the .Sig file and fill the
        ' picture box.
        Assert.True(IO.File.Exists(IO.Path.ChangeExtension(Sig, ".jpg")) And f.picSignature2.Image IsNot Nothing)
        ' The other display button is expected to add four more points, so the label keeps a
        ' running total.
        f.btnDisplaySignatureFile1.PerformClick()
        Assert.Equal("Total Points No: " & (total + 4), f.LabelFinalNumberOfPoints.Text)
        f.btnClearSignatureDisplay2.PerformClick()
        Assert.Null(f.picSignature2.Image)

        ' A missing file must leave the picture empty and the total unchanged.
        f.txtSignatureFilename2.Text = Sig & ".missing"
        f.btnDisplaySignatureFile2.PerformClick()
        Assert.Null(f.picSignature2.Image)
        Assert.Equal("Total Points No: " & (total + 4), f.LabelFinalNumberOfPoints.Text)

        ' A dot in the folder's name leaves the JPEG beside its file.
        Dim dotted = IO.Path.Combine(IO.Directory.CreateDirectory(Sig & ".d").FullName, "Hand")
        ' The old JPEG is removed, so the later check proves that this display wrote it.
        IO.File.Delete(dotted & ".jpg")
        IO.File.Copy(Sig, dotted & ".Sig", True)
        f.txtSignatureFilename2.Text = dotted & ".Sig"
        f.btnDisplaySignatureFile2.PerformClick()
        Assert.True(IO.File.Exists(dotted & ".jpg"))
    End Sub

    ''' <summary>
    ''' The Cardo window opened on its default signature file (a copy of Hand.Sig) with these details.
    ''' </summary>
    Private Shared Function CardoWindow(details As String) As FrmSigServerConnection
        ' Copies Hand.Sig over the file the ini names, or Signature.Sig, so the window opens on
        ' known content.
        IO.File.Copy(Sig, UtilsLib.UtilsL.ConfigIniValue(UtilsLib.UtilsL.ConfigIniType.nn1Signature, "Signature.Sig"), True)
        Dim frm As New FrmSigServerConnection
        frm.Show()
        frm.textBoxFromClipboard.Text = details
        Return frm
    End Function

    <Fact>
    Public Sub CardoApplyGetsTransactionIdsAndDisplayWritesTheJpeg()
        ' Sixteen fields joined by ";" is an accepted details string. Two Apply clicks must each
        ' give a positive transaction ID, and the two IDs must differ.
        Using frm = CardoWindow(String.Join(";", Enumerable.Range(1, 16)))
            frm.buttonApply.PerformClick()
            Dim first = frm.textBoxTransactionId.Text
            frm.buttonApply.PerformClick()
            Assert.True(CInt(first) > 0 And CInt(frm.textBoxTransactionId.Text) > 0 And first <> frm.textBoxTransactionId.Text)
            Dim jpeg = IO.Path.ChangeExtension(frm.textBoxSignatureFile.Text, ".jpg")
            ' Deleted first, so the existence check proves that the display wrote it.
            IO.File.Delete(jpeg)
            frm.btnDisplaySignatureFile2.PerformClick()
            Assert.True(IO.File.Exists(jpeg))
        End Using
    End Sub

    <Fact>
    Public Sub CardoRefusesFifteenFieldsAndAnUnreadableVector()
        ' Fifteen fields must be refused with status -3.
        Using frm = CardoWindow(String.Join(";", Enumerable.Range(1, 15)))
            frm.buttonApply.PerformClick()
            Assert.Equal("Status = -3. Invalid Cardo parameter.", frm.labelError.Text)
            ' Adding a 16th field passes that check, so the truncated point in the vector file is
            ' what makes Apply fail with -1.
            frm.textBoxFromClipboard.Text &= ";16"
            frm.textBoxSignatureFile.Text = Sig & ".bad"
            IO.File.WriteAllText(frm.textBoxSignatureFile.Text, "200,100,4;20,20")
            frm.buttonApply.PerformClick()
            Assert.Equal("Status = -1. Generic error.", frm.labelError.Text)
            frm.btnDisplaySignatureFile2.PerformClick()
            Assert.Equal("Error Code: -1", frm.labelError.Text)
        End Using
    End Sub

    <Fact>
    Public Sub CardoTakesAnEmptyDetailsFile()
        Using frm = CardoWindow("")
            ' GetTempFileName creates an empty file for the details.
            frm.textBoxTransactionDetailsFile.Text = IO.Path.GetTempFileName()
            ' The clipboard holds "old" beforehand, so the empty box at the end cannot come from
            ' leftover clipboard text.
            Clipboard.SetText("old")
            ' Both handlers must report the same delimiter error for the empty file.
            For Each handler In {"textBox_Leave", "buttonToClipboardFromTransactionDetailsFile_Click"}
                frm.GetType().GetMethod(handler, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(frm, {Nothing, EventArgs.Empty})
                Assert.Equal("The delimiters ';' number in the Details string not equel 16.", frm.labelError.Text)
            Next
            Assert.Equal("", frm.textBoxFromClipboard.Text)
            IO.File.Delete(frm.textBoxTransactionDetailsFile.Text)
        End Using
    End Sub
End Class
