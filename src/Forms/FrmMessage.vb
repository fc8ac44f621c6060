' A message form that repaints itself immediately on load.
Namespace Forms
Public Class FrmMessage

    Private Sub FrmMessage_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Refresh()
    End Sub

End Class
End Namespace
