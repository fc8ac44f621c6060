''' <summary>
''' The one main window the tests share. FrmMain ends the process when it is disposed, so it is
''' never closed; Globals.Opener keeps it alive, as the program does.
''' </summary>
Public Module MainWindow
    Private _form As FrmMain

    Public ReadOnly Property Form As FrmMain
        Get
            If _form Is Nothing Then
                Classes.Globals.RegistryManager.GeneralOptions.LoadAllOptionsFromRegistry()
                _form = New FrmMain
                Classes.Globals.Opener = _form
                _form.Show()
                Application.DoEvents()
            End If
            Return _form
        End Get
    End Property
End Module
