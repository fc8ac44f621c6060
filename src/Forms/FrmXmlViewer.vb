Namespace Forms
''' <summary>
''' Shows the last XML (txtXML) and HTTP request (txtHttpRequest) that the main window hands it.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Public Class FrmXmlViewer
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the space that txtHttpRequest leaves, since txtHttpRequest is docked to the bottom at
    ''' 150 pixels high; both boxes scroll both ways.
    ''' </summary>
    Friend WithEvents txtXML As System.Windows.Forms.TextBox
    Friend WithEvents txtHttpRequest As System.Windows.Forms.TextBox

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Me.txtXML = New System.Windows.Forms.TextBox()
        Me.txtHttpRequest = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'txtXML
        '
        Me.txtXML.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtXML.Multiline = True
        Me.txtXML.Name = "txtXML"
        Me.txtXML.ScrollBars = System.Windows.Forms.ScrollBars.Both
        '
        'txtHttpRequest
        '
        Me.txtHttpRequest.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.txtHttpRequest.Multiline = True
        Me.txtHttpRequest.Name = "txtHttpRequest"
        Me.txtHttpRequest.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtHttpRequest.Size = New System.Drawing.Size(600, 150)
        '
        'FrmXmlViewer
        '
        Me.ClientSize = New System.Drawing.Size(600, 500)
        Me.Controls.Add(Me.txtXML)
        Me.Controls.Add(Me.txtHttpRequest)
        Me.Name = "FrmXmlViewer"
        Me.Text = "XML Viewer"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
End Namespace
