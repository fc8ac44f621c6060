Imports System.Net
Imports SmartRetailTester.Classes

Namespace Forms
''' <summary>
''' Shows the transaction steps: text that arrives on the given address and port, and steps the
''' main window hands to AddStep.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Public Class FrmSteps
    Inherits System.Windows.Forms.Form

    Friend WithEvents txtSteps As System.Windows.Forms.TextBox
    ''' <summary>
    ''' The server started in New and stopped when the form closes; its ShowHostSentData callback is
    ''' AddStep.
    ''' </summary>
    Private ReadOnly _server As TcpServer

    Public Sub New(address As IPAddress, port As Integer)
        InitializeComponent()
        Text = "Transaction Steps " & address.ToString() & "/" & port
        _server = New TcpServer(address, port)
        _server.ShowHostSentData = AddressOf AddStep
        _server.StartServer()
    End Sub

    Public Sub AddStep(stepText As String)
        ' Controls may only be changed on the thread that created them, so a call from another
        ' thread goes back through Invoke, which waits until the text is appended.
        If InvokeRequired Then
            Invoke(New Action(Of String)(AddressOf AddStep), stepText)
        Else
            ' The added newline puts each step on its own line in the read-only box.
            txtSteps.AppendText(stepText & Environment.NewLine)
        End If
    End Sub

    Private Sub FrmSteps_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Stops the server started in New when the window closes.
        _server.StopServer()
    End Sub

    Private Sub InitializeComponent()
        Me.txtSteps = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'txtSteps
        '
        Me.txtSteps.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtSteps.Multiline = True
        Me.txtSteps.Name = "txtSteps"
        Me.txtSteps.ReadOnly = True
        Me.txtSteps.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        '
        'FrmSteps
        '
        Me.ClientSize = New System.Drawing.Size(400, 300)
        Me.Controls.Add(Me.txtSteps)
        Me.Name = "FrmSteps"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
End Namespace
