''' <summary>
''' The start job: the path of Sub Main with the shipped ini, up to the open main window.
''' </summary>
Public Class StartTests
    <Fact>
    Public Sub StartOpensTheMainWindow()
        Assert.True(MainWindow.Form.Visible)
    End Sub
End Class
