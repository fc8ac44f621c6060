' Takes new text for the item named by Id and passes it to _pQaFile.RenameRequestXMLDecsription.
' It then has the opener reload its test and shows on the opener whether the rename succeeded.
Imports vb = Microsoft.VisualBasic

Namespace Forms
Public Class FrmRename

    Public Property Id As String
    ''' <summary>
    ''' Declared as Object, so calls on it are late-bound and resolved at run time. Its file path is
    ''' read from the config INI.
    ''' </summary>
    Private ReadOnly _pQaFile As Object = New cQaFile(UtilsLib.UtilsL.ConfigIniValue(UtilsLib.UtilsL.ConfigIniType.RenameXMLFile, "Qa.XML"))

    Private Sub btnRenameCancel_Click(sender As Object, e As EventArgs) Handles btnRenameCancel.Click
        Me.Dispose(True)
    End Sub

    Private Sub btn_MouseEnter(sender As Object, e As EventArgs) Handles btnRenameCancel.MouseEnter, btnRename.MouseEnter
        Classes.Util.ButtonMouseEnter(sender, 1)
    End Sub

    Private Sub btn_MouseLeave(sender As Object, e As EventArgs) Handles btnRenameCancel.MouseLeave, btnRename.MouseLeave
        Classes.Util.ButtonMouseLeave(sender)
    End Sub

    Private Sub btnRename_Click(sender As Object, e As EventArgs) Handles btnRename.Click
        ' The caller must set Id before this click. Only a status of zero is reported as success.
        Classes.Globals.Opener.StatusRename = _pQaFile.RenameRequestXMLDecsription(Id, txtRename.Text)
        Classes.Globals.Opener.LoadTest()

        If Classes.Globals.Opener.StatusRename = 0 Then
            Classes.Globals.Opener.lblErrorHandler.Text = "Rename Succeded"
        Else
            Classes.Globals.Opener.lblErrorHandler.Text = "Rename Not Succeded"
        End If

        Dispose(True)
    End Sub
End Class
End Namespace
