''' <summary>
''' The start job: the path of Sub Main with the shipped ini, up to the open main window whose
''' Load ran to its end.
''' </summary>
Public Class StartTests
    <Fact>
    Public Sub StartOpensTheMainWindow()
        ' The shared window is created on first use, so this checks that creation ran Load all the
        ' way through.
        Dim form As FrmMain = MainWindow.Form
        Assert.True(form.Visible)
        Assert.StartsWith("SmartRetailTester 1.", form.Text)
        ' Performing_Signature is the function selected when the window starts.
        Assert.Equal(Classes.CEnums.Functions.Performing_Signature, form.cboFunctions.SelectedItem)
        Assert.NotEqual(0, form.lstCurrencyCodes.Items.Count)
    End Sub

    <Fact>
    Public Sub EnumToListBoxListsTheNames()
        Dim list As New ListBox
        GlobalFunction.EnumToListBox(GetType(CEnums.Functions), list)
        ' The list box must hold the names in the same order as [Enum].GetNames returns them.
        Assert.Equal([Enum].GetNames(GetType(CEnums.Functions)), list.Items.Cast(Of Object).Select(Function(i) i.ToString()))
    End Sub

    <Fact>
    Public Sub StartWithABadIniValueSaysWhy()
        Dim form As FrmMain = MainWindow.Form
        ' Load is invoked again with an invalid ini value. The Finally puts "0" back before the
        ' assertion, so a failure does not leave the ini changed.
        UtilsLib.UtilsL.ConfigIniValue(UtilsLib.UtilsL.ConfigIniType.CaspitPaymentService, "x")
        Try
            GetType(FrmMain).GetMethod("frmMain_Load", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(form, {form, EventArgs.Empty})
        Finally
            UtilsLib.UtilsL.ConfigIniValue(UtilsLib.UtilsL.ConfigIniType.CaspitPaymentService, "0")
        End Try
        ' Load is expected to catch the error and show its message in lblErrorHandler rather than
        ' throw.
        Assert.StartsWith("Error loading the main window: ", form.lblErrorHandler.Text)
    End Sub
End Class
