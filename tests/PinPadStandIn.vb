''' <summary>
''' The PinPad stand-in (stubs/PinPad) for the tests: started once on the ini's terminal port,
''' killed when the test process exits.
''' </summary>
Public Module PinPadStandIn
    Private _process As Process

    Public Sub EnsureRunning()
        If _process IsNot Nothing AndAlso Not _process.HasExited Then Return
        Dim folder = IO.Path.Combine(IO.Path.GetDirectoryName(GetType(PinPadStandIn).Assembly.Location), "..", "..", "..", "..", "stubs", "PinPad", "bin", "Debug", "net48")
        Dim port = UtilsLib.UtilsL.ConfigIniValue(UtilsLib.UtilsL.ConfigIniType.CONFIG_INI_TYPE_TERMINAL_PORT, "")
        Dim info As New ProcessStartInfo("mono", $"""{IO.Path.Combine(folder, "PinPad.exe")}"" {port} ""{IO.Path.Combine(folder, "Signature.Sig")}""")
        info.UseShellExecute = False
        info.RedirectStandardOutput = True
        _process = Process.Start(info)
        AddHandler AppDomain.CurrentDomain.ProcessExit, Sub() If Not _process.HasExited Then _process.Kill()
        ' The stand-in writes its first line once it listens.
        Dim ready As New Threading.ManualResetEvent(False)
        AddHandler _process.OutputDataReceived, Sub(sender, e) ready.Set()
        _process.BeginOutputReadLine()
        ready.WaitOne(10000)
    End Sub
End Module
