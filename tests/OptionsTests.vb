''' <summary>
''' The options job and the secondary windows that listen on a port.
''' </summary>
Public Class OptionsTests
    <Fact>
    Public Sub OptionsAreSavedAndReadBack()
        Dim options = Classes.Globals.RegistryManager.GeneralOptions
        options.LoadAllOptionsFromRegistry()
        Dim port = options.TCPPortNumber
        options.IsTcpEnabled = True
        options.TCPPortNumber = 32124
        options.SaveAllOptionsInRegistry()
        options.IsTcpEnabled = False
        options.TCPPortNumber = 0
        options.LoadAllOptionsFromRegistry()
        Dim readBack = options.IsTcpEnabled & "/" & options.TCPPortNumber
        options.IsTcpEnabled = False
        options.TCPPortNumber = port
        options.SaveAllOptionsInRegistry()
        Assert.Equal("True/32124", readBack)
    End Sub

    <Fact>
    Public Sub StepsWindowShowsTextSentToItsPortAndHandedSteps()
        Dim steps As New FrmSteps(Net.IPAddress.Loopback, 32125)
        steps.Show()
        Send(32125, "card read")
        steps.AddStep("step two")
        WaitFor(Function() steps.txtSteps.Text.Contains("card read"))
        steps.Close()
        Assert.Contains("step two", steps.txtSteps.Text)
        Assert.Contains("card read", steps.txtSteps.Text)
    End Sub

    Private Shared Sub Send(port As Integer, data As String)
        Using client As New Net.Sockets.TcpClient("127.0.0.1", port)
            Dim bytes = Text.Encoding.Default.GetBytes(data)
            client.GetStream().Write(bytes, 0, bytes.Length)
        End Using
    End Sub

    Private Shared Sub WaitFor(condition As Func(Of Boolean))
        Dim until = Now.AddSeconds(5)
        Do Until condition() OrElse Now > until
            Application.DoEvents()
        Loop
    End Sub
End Class
