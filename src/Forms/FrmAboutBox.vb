Namespace Forms
''' <summary>
''' The program's name and version.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Public Class FrmAboutBox
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblProduct As System.Windows.Forms.Label
    Friend WithEvents btnOk As System.Windows.Forms.Button

    ''' <summary>
    ''' InitializeComponent must run first because it creates lblProduct, which would still be
    ''' Nothing on the next line otherwise.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        lblProduct.Text = My.Application.Info.ProductName & Environment.NewLine & "Version " & My.Application.Info.Version.ToString()
    End Sub

    Private Sub InitializeComponent()
        Me.lblProduct = New System.Windows.Forms.Label()
        Me.btnOk = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblProduct
        '
        Me.lblProduct.Location = New System.Drawing.Point(12, 12)
        Me.lblProduct.Name = "lblProduct"
        Me.lblProduct.Size = New System.Drawing.Size(300, 50)
        '
        'btnOk
        '
        Me.btnOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOk.Location = New System.Drawing.Point(237, 70)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(75, 25)
        Me.btnOk.Text = "OK"
        '
        'FrmAboutBox
        '
        Me.AcceptButton = Me.btnOk
        Me.ClientSize = New System.Drawing.Size(324, 107)
        Me.Controls.Add(Me.lblProduct)
        Me.Controls.Add(Me.btnOk)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmAboutBox"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "About"
        Me.ResumeLayout(False)
    End Sub
End Class
End Namespace
