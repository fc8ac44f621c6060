Namespace Forms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmRename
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
        Me.txtRename = New System.Windows.Forms.TextBox()
        Me.btnRenameCancel = New System.Windows.Forms.Button()
        Me.btnRename = New System.Windows.Forms.Button()
        Me.PanelButtons = New System.Windows.Forms.Panel()
        Me.PanelButtons.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtRename
        '
        Me.txtRename.Location = New System.Drawing.Point(16, 15)
        Me.txtRename.Margin = New System.Windows.Forms.Padding(4)
        Me.txtRename.Name = "txtRename"
        Me.txtRename.Size = New System.Drawing.Size(602, 22)
        Me.txtRename.TabIndex = 0
        '
        'btnRenameCancel
        '
        Me.btnRenameCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnRenameCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.btnRenameCancel.Location = New System.Drawing.Point(517, 6)
        Me.btnRenameCancel.Margin = New System.Windows.Forms.Padding(4)
        Me.btnRenameCancel.Name = "btnRenameCancel"
        Me.btnRenameCancel.Size = New System.Drawing.Size(100, 25)
        Me.btnRenameCancel.TabIndex = 1
        Me.btnRenameCancel.Text = "Cancel"
        Me.btnRenameCancel.UseVisualStyleBackColor = True
        '
        'btnRename
        '
        Me.btnRename.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnRename.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.btnRename.Location = New System.Drawing.Point(382, 6)
        Me.btnRename.Margin = New System.Windows.Forms.Padding(4)
        Me.btnRename.Name = "btnRename"
        Me.btnRename.Size = New System.Drawing.Size(100, 25)
        Me.btnRename.TabIndex = 2
        Me.btnRename.Text = "OK"
        Me.btnRename.UseVisualStyleBackColor = True
        '
        'PanelButtons
        '
        Me.PanelButtons.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelButtons.Controls.Add(Me.btnRename)
        Me.PanelButtons.Controls.Add(Me.btnRenameCancel)
        Me.PanelButtons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelButtons.Location = New System.Drawing.Point(0, 58)
        Me.PanelButtons.Margin = New System.Windows.Forms.Padding(5)
        Me.PanelButtons.Name = "PanelButtons"
        Me.PanelButtons.Size = New System.Drawing.Size(631, 40)
        Me.PanelButtons.TabIndex = 10
        '
        'FrmRename
        '
        Me.AcceptButton = Me.btnRename
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnRenameCancel
        Me.ClientSize = New System.Drawing.Size(631, 98)
        Me.Controls.Add(Me.PanelButtons)
        Me.Controls.Add(Me.txtRename)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmRename"
        Me.Text = "Edit Description"
        Me.PanelButtons.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtRename As System.Windows.Forms.TextBox
    Friend WithEvents btnRenameCancel As System.Windows.Forms.Button
    Friend WithEvents btnRename As System.Windows.Forms.Button
    Friend WithEvents PanelButtons As System.Windows.Forms.Panel
End Class
End Namespace
