Namespace Forms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CheckPinPadCommunicationForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CheckPinPadCommunicationForm))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.chkCheckReportServer = New System.Windows.Forms.CheckBox()
        Me.chkCheckCertServer = New System.Windows.Forms.CheckBox()
        Me.chkCheckTms = New System.Windows.Forms.CheckBox()
        Me.chkCheckCaspitHost = New System.Windows.Forms.CheckBox()
        Me.chkCheckSwitch = New System.Windows.Forms.CheckBox()
        Me.chkCheckShva = New System.Windows.Forms.CheckBox()
        Me.PanelButtons = New System.Windows.Forms.Panel()
        Me.btnOk = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.Panel1.SuspendLayout()
        Me.PanelButtons.SuspendLayout()
        Me.SuspendLayout()
        'Panel1
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.chkCheckReportServer)
        Me.Panel1.Controls.Add(Me.chkCheckCertServer)
        Me.Panel1.Controls.Add(Me.chkCheckTms)
        Me.Panel1.Controls.Add(Me.chkCheckCaspitHost)
        Me.Panel1.Controls.Add(Me.chkCheckSwitch)
        Me.Panel1.Controls.Add(Me.chkCheckShva)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(287, 241)
        Me.Panel1.TabIndex = 0
        'chkCheckReportServer
        Me.chkCheckReportServer.AutoSize = True
        Me.chkCheckReportServer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.chkCheckReportServer.Location = New System.Drawing.Point(60, 163)
        Me.chkCheckReportServer.Margin = New System.Windows.Forms.Padding(4)
        Me.chkCheckReportServer.Name = "chkCheckReportServer"
        Me.chkCheckReportServer.Size = New System.Drawing.Size(126, 17)
        Me.chkCheckReportServer.TabIndex = 7
        Me.chkCheckReportServer.Text = "Check Report Server"
        Me.chkCheckReportServer.UseVisualStyleBackColor = True
        'chkCheckCertServer
        Me.chkCheckCertServer.AutoSize = True
        Me.chkCheckCertServer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.chkCheckCertServer.Location = New System.Drawing.Point(60, 133)
        Me.chkCheckCertServer.Margin = New System.Windows.Forms.Padding(4)
        Me.chkCheckCertServer.Name = "chkCheckCertServer"
        Me.chkCheckCertServer.Size = New System.Drawing.Size(110, 17)
        Me.chkCheckCertServer.TabIndex = 6
        Me.chkCheckCertServer.Text = "Check CertServer"
        Me.chkCheckCertServer.UseVisualStyleBackColor = True
        'chkCheckTms
        Me.chkCheckTms.AutoSize = True
        Me.chkCheckTms.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.chkCheckTms.Location = New System.Drawing.Point(60, 103)
        Me.chkCheckTms.Margin = New System.Windows.Forms.Padding(4)
        Me.chkCheckTms.Name = "chkCheckTms"
        Me.chkCheckTms.Size = New System.Drawing.Size(83, 17)
        Me.chkCheckTms.TabIndex = 5
        Me.chkCheckTms.Text = "Check TMS"
        Me.chkCheckTms.UseVisualStyleBackColor = True
        'chkCheckCaspitHost
        Me.chkCheckCaspitHost.AutoSize = True
        Me.chkCheckCaspitHost.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.chkCheckCaspitHost.Location = New System.Drawing.Point(60, 73)
        Me.chkCheckCaspitHost.Margin = New System.Windows.Forms.Padding(4)
        Me.chkCheckCaspitHost.Name = "chkCheckCaspitHost"
        Me.chkCheckCaspitHost.Size = New System.Drawing.Size(111, 17)
        Me.chkCheckCaspitHost.TabIndex = 4
        Me.chkCheckCaspitHost.Text = "Check CaspitHost"
        Me.chkCheckCaspitHost.UseVisualStyleBackColor = True
        'chkCheckSwitch
        Me.chkCheckSwitch.AutoSize = True
        Me.chkCheckSwitch.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.chkCheckSwitch.Location = New System.Drawing.Point(60, 43)
        Me.chkCheckSwitch.Margin = New System.Windows.Forms.Padding(4)
        Me.chkCheckSwitch.Name = "chkCheckSwitch"
        Me.chkCheckSwitch.Size = New System.Drawing.Size(92, 17)
        Me.chkCheckSwitch.TabIndex = 3
        Me.chkCheckSwitch.Text = "Check Switch"
        Me.chkCheckSwitch.UseVisualStyleBackColor = True
        'chkCheckShva
        Me.chkCheckShva.AutoSize = True
        Me.chkCheckShva.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.chkCheckShva.Location = New System.Drawing.Point(60, 13)
        Me.chkCheckShva.Margin = New System.Windows.Forms.Padding(4)
        Me.chkCheckShva.Name = "chkCheckShva"
        Me.chkCheckShva.Size = New System.Drawing.Size(85, 17)
        Me.chkCheckShva.TabIndex = 2
        Me.chkCheckShva.Text = "Check Shva"
        Me.chkCheckShva.UseVisualStyleBackColor = True
        'PanelButtons
        Me.PanelButtons.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelButtons.Controls.Add(Me.btnOk)
        Me.PanelButtons.Controls.Add(Me.btnCancel)
        Me.PanelButtons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelButtons.Location = New System.Drawing.Point(0, 198)
        Me.PanelButtons.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelButtons.Name = "PanelButtons"
        Me.PanelButtons.Size = New System.Drawing.Size(287, 43)
        Me.PanelButtons.TabIndex = 9
        'btnOk
        Me.btnOk.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.btnOk.Location = New System.Drawing.Point(8, 8)
        Me.btnOk.Margin = New System.Windows.Forms.Padding(4)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(100, 25)
        Me.btnOk.TabIndex = 0
        Me.btnOk.Text = "OK"
        Me.btnOk.UseVisualStyleBackColor = True
        'btnCancel
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Enabled = False
        Me.btnCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.btnCancel.Location = New System.Drawing.Point(172, 8)
        Me.btnCancel.Margin = New System.Windows.Forms.Padding(4)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(100, 25)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        'CheckPinPadCommunicationForm
        Me.AcceptButton = Me.btnOk
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(287, 241)
        Me.Controls.Add(Me.PanelButtons)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.Name = "CheckPinPadCommunicationForm"
        Me.Text = "Check PinPad Communication"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.PanelButtons.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents chkCheckReportServer As System.Windows.Forms.CheckBox
    Friend WithEvents chkCheckCertServer As System.Windows.Forms.CheckBox
    Friend WithEvents chkCheckTms As System.Windows.Forms.CheckBox
    Friend WithEvents chkCheckCaspitHost As System.Windows.Forms.CheckBox
    Friend WithEvents chkCheckSwitch As System.Windows.Forms.CheckBox
    Friend WithEvents chkCheckShva As System.Windows.Forms.CheckBox
    Friend WithEvents PanelButtons As System.Windows.Forms.Panel
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
End Class
End Namespace
