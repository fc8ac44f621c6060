' Program entry point: creates the main form, loads saved options from the registry while ignoring
' any failure, records the form as Globals.Opener, then runs it.
Imports SmartRetailTester.Forms
Imports SmartRetailTester.Classes
Imports System.Reflection

Namespace Modules
Module ModDecide

    <STAThread()>
    Public Sub Main()
        Dim Form As New FrmMain

        Try

            Globals.RegistryManager.GeneralOptions.LoadAllOptionsFromRegistry()
        Catch ex As Exception

        End Try

        Globals.Opener = Form
        Application.Run(Form)
    End Sub
End Module
End Namespace
