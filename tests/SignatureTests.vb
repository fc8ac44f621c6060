''' <summary>
''' Vector signature files: shown on the main window's signature tab, and sent to the signature
''' server from the Cardo window.
''' </summary>
Public Class SignatureTests
    Private Shared ReadOnly Sig As String = IO.Path.Combine(IO.Path.GetTempPath(), "Hand.Sig")

    Public Sub New()
        IO.File.WriteAllText(Sig, "200,100,4;20,20,5,0;180,80,5,10;180,20,1,20;20,80,5,30")
    End Sub

    <Fact>
    Public Sub DisplayShowsTheSignatureAndAddsUpItsPoints()
        Dim f = MainWindow.Form
        f.MyTabControl.SelectedTab = f.TabSignature
        f.txtSignatureFilename2.Text = Sig
        f.btnDisplaySignatureFile2.PerformClick()
        Dim total = CInt(f.LabelFinalNumberOfPoints.Text.Split(":"c)(1))
        Assert.True(IO.File.Exists(IO.Path.ChangeExtension(Sig, ".jpg")) And f.picSignature2.Image IsNot Nothing)
        f.btnDisplaySignatureFile1.PerformClick()
        Assert.Equal("Total Points No: " & (total + 4), f.LabelFinalNumberOfPoints.Text)
        f.btnClearSignatureDisplay2.PerformClick()
        Assert.Null(f.picSignature2.Image)

        f.txtSignatureFilename2.Text = Sig & ".missing"
        f.btnDisplaySignatureFile2.PerformClick()
        Assert.Null(f.picSignature2.Image)
        Assert.Equal("Total Points No: " & (total + 4), f.LabelFinalNumberOfPoints.Text)
    End Sub
End Class
