Namespace Forms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmSimpleTester
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TabSimple = New System.Windows.Forms.TabPage()
        Me.grpAction = New System.Windows.Forms.GroupBox()
        Me.btnpaymentSync = New System.Windows.Forms.Button()
        Me.btnShvaFullCommunication = New System.Windows.Forms.Button()
        Me.btnCheckPOSConnection = New System.Windows.Forms.Button()
        Me.grpOutput = New System.Windows.Forms.GroupBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.txtDescription = New System.Windows.Forms.TextBox()
        Me.txtResultCode = New System.Windows.Forms.TextBox()
        Me.grpInput = New System.Windows.Forms.GroupBox()
        Me.txtSimpleAmount = New System.Windows.Forms.TextBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.txtTerminalID = New System.Windows.Forms.TextBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.SimpleTabControl = New System.Windows.Forms.TabControl()
        Me.TabSimple.SuspendLayout()
        Me.grpAction.SuspendLayout()
        Me.grpOutput.SuspendLayout()
        Me.grpInput.SuspendLayout()
        Me.SimpleTabControl.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabSimple
        '
        Me.TabSimple.Controls.Add(Me.grpAction)
        Me.TabSimple.Controls.Add(Me.grpOutput)
        Me.TabSimple.Controls.Add(Me.grpInput)
        Me.TabSimple.Location = New System.Drawing.Point(4, 25)
        Me.TabSimple.Name = "TabSimple"
        Me.TabSimple.Padding = New System.Windows.Forms.Padding(3)
        Me.TabSimple.Size = New System.Drawing.Size(786, 388)
        Me.TabSimple.TabIndex = 0
        Me.TabSimple.Text = "Simple Tester"
        Me.TabSimple.UseVisualStyleBackColor = True
        '
        'grpAction
        '
        Me.grpAction.Controls.Add(Me.btnpaymentSync)
        Me.grpAction.Controls.Add(Me.btnShvaFullCommunication)
        Me.grpAction.Controls.Add(Me.btnCheckPOSConnection)
        Me.grpAction.Location = New System.Drawing.Point(10, 333)
        Me.grpAction.Name = "grpAction"
        Me.grpAction.Size = New System.Drawing.Size(767, 55)
        Me.grpAction.TabIndex = 14
        Me.grpAction.TabStop = False
        Me.grpAction.Text = "פעולה"
        '
        'btnpaymentSync
        '
        Me.btnpaymentSync.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnpaymentSync.Location = New System.Drawing.Point(40, 14)
        Me.btnpaymentSync.Name = "btnpaymentSync"
        Me.btnpaymentSync.Size = New System.Drawing.Size(160, 35)
        Me.btnpaymentSync.TabIndex = 2
        Me.btnpaymentSync.Text = "שידור עסקה"
        Me.btnpaymentSync.UseVisualStyleBackColor = True
        '
        'btnShvaFullCommunication
        '
        Me.btnShvaFullCommunication.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnShvaFullCommunication.Location = New System.Drawing.Point(300, 14)
        Me.btnShvaFullCommunication.Name = "btnShvaFullCommunication"
        Me.btnShvaFullCommunication.Size = New System.Drawing.Size(160, 35)
        Me.btnShvaFullCommunication.TabIndex = 1
        Me.btnShvaFullCommunication.Text = "תקשורת לשב""א"
        Me.btnShvaFullCommunication.UseVisualStyleBackColor = True
        '
        'btnCheckPOSConnection
        '
        Me.btnCheckPOSConnection.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCheckPOSConnection.Location = New System.Drawing.Point(560, 14)
        Me.btnCheckPOSConnection.Name = "btnCheckPOSConnection"
        Me.btnCheckPOSConnection.Size = New System.Drawing.Size(160, 35)
        Me.btnCheckPOSConnection.TabIndex = 0
        Me.btnCheckPOSConnection.Text = "בדיקת תקשורת"
        Me.btnCheckPOSConnection.UseVisualStyleBackColor = True
        '
        'grpOutput
        '
        Me.grpOutput.Controls.Add(Me.Label39)
        Me.grpOutput.Controls.Add(Me.Label40)
        Me.grpOutput.Controls.Add(Me.txtDescription)
        Me.grpOutput.Controls.Add(Me.txtResultCode)
        Me.grpOutput.Location = New System.Drawing.Point(10, 205)
        Me.grpOutput.Name = "grpOutput"
        Me.grpOutput.Size = New System.Drawing.Size(767, 119)
        Me.grpOutput.TabIndex = 10
        Me.grpOutput.TabStop = False
        Me.grpOutput.Text = "פלט"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(721, 61)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(37, 16)
        Me.Label39.TabIndex = 3
        Me.Label39.Text = "תואר"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(728, 16)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(28, 16)
        Me.Label40.TabIndex = 2
        Me.Label40.Text = "קוד"
        '
        'txtDescription
        '
        Me.txtDescription.Location = New System.Drawing.Point(13, 77)
        Me.txtDescription.Multiline = True
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(741, 26)
        Me.txtDescription.TabIndex = 1
        '
        'txtResultCode
        '
        Me.txtResultCode.Location = New System.Drawing.Point(13, 32)
        Me.txtResultCode.Multiline = True
        Me.txtResultCode.Name = "txtResultCode"
        Me.txtResultCode.Size = New System.Drawing.Size(741, 26)
        Me.txtResultCode.TabIndex = 0
        '
        'grpInput
        '
        Me.grpInput.Controls.Add(Me.txtSimpleAmount)
        Me.grpInput.Controls.Add(Me.Label42)
        Me.grpInput.Controls.Add(Me.txtTerminalID)
        Me.grpInput.Controls.Add(Me.Label41)
        Me.grpInput.Location = New System.Drawing.Point(10, 7)
        Me.grpInput.Name = "grpInput"
        Me.grpInput.Size = New System.Drawing.Size(767, 195)
        Me.grpInput.TabIndex = 0
        Me.grpInput.TabStop = False
        Me.grpInput.Text = "קלט"
        '
        'txtSimpleAmount
        '
        Me.txtSimpleAmount.Location = New System.Drawing.Point(654, 88)
        Me.txtSimpleAmount.Name = "txtSimpleAmount"
        Me.txtSimpleAmount.Size = New System.Drawing.Size(100, 22)
        Me.txtSimpleAmount.TabIndex = 3
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(721, 72)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(36, 16)
        Me.Label42.TabIndex = 2
        Me.Label42.Text = "סכום"
        '
        'txtTerminalID
        '
        Me.txtTerminalID.Location = New System.Drawing.Point(654, 37)
        Me.txtTerminalID.Name = "txtTerminalID"
        Me.txtTerminalID.Size = New System.Drawing.Size(100, 22)
        Me.txtTerminalID.TabIndex = 1
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(721, 21)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(37, 16)
        Me.Label41.TabIndex = 0
        Me.Label41.Text = "מסוף"
        '
        'SimpleTabControl
        '
        Me.SimpleTabControl.Controls.Add(Me.TabSimple)
        Me.SimpleTabControl.Location = New System.Drawing.Point(5, 11)
        Me.SimpleTabControl.Name = "SimpleTabControl"
        Me.SimpleTabControl.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.SimpleTabControl.SelectedIndex = 0
        Me.SimpleTabControl.Size = New System.Drawing.Size(794, 417)
        Me.SimpleTabControl.TabIndex = 13
        Me.SimpleTabControl.Visible = False
        '
        'frmSimpleTester
        '
        Me.ClientSize = New System.Drawing.Size(804, 430)
        Me.Controls.Add(Me.SimpleTabControl)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSimpleTester"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Caspit EMV Tester 1.1.0.3"
        Me.TabSimple.ResumeLayout(False)
        Me.grpAction.ResumeLayout(False)
        Me.grpOutput.ResumeLayout(False)
        Me.grpOutput.PerformLayout()
        Me.grpInput.ResumeLayout(False)
        Me.grpInput.PerformLayout()
        Me.SimpleTabControl.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabSimple As System.Windows.Forms.TabPage
    Friend WithEvents SimpleTabControl As System.Windows.Forms.TabControl
    Friend WithEvents grpInput As System.Windows.Forms.GroupBox
    Friend WithEvents grpOutput As System.Windows.Forms.GroupBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents txtResultCode As System.Windows.Forms.TextBox
    Friend WithEvents grpAction As System.Windows.Forms.GroupBox
    Friend WithEvents txtTerminalID As System.Windows.Forms.TextBox
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents txtSimpleAmount As System.Windows.Forms.TextBox
    Friend WithEvents btnpaymentSync As System.Windows.Forms.Button
    Friend WithEvents btnShvaFullCommunication As System.Windows.Forms.Button
    Friend WithEvents btnCheckPOSConnection As System.Windows.Forms.Button
End Class
End Namespace
