Namespace Forms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormErrorResultCode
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
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.ButtonClose = New System.Windows.Forms.Button
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.LabelAshStatusMsg = New System.Windows.Forms.Label
        Me.LabelStatusMsg = New System.Windows.Forms.Label
        Me.LabelResultCodeMsg = New System.Windows.Forms.Label
        Me.TextBoxAshStatus = New System.Windows.Forms.TextBox
        Me.TextBoxStatus = New System.Windows.Forms.TextBox
        Me.TextBoxResultCode = New System.Windows.Forms.TextBox
        Me.Panel9 = New System.Windows.Forms.Panel
        Me.Panel13 = New System.Windows.Forms.Panel
        Me.PanelAshStatus = New System.Windows.Forms.Panel
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.LabelAshStatus = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.PanelStatus = New System.Windows.Forms.Panel
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.LabelStatus = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.PanelResultCode = New System.Windows.Forms.Panel
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.LabelResultCode = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Panel8 = New System.Windows.Forms.Panel
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.Panel7 = New System.Windows.Forms.Panel
        Me.Panel6.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.PanelAshStatus.SuspendLayout()
        Me.PanelStatus.SuspendLayout()
        Me.PanelResultCode.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Pink
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(876, 12)
        Me.Panel1.TabIndex = 2
        Me.Panel1.UseWaitCursor = True
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Pink
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 161)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(876, 12)
        Me.Panel2.TabIndex = 3
        Me.Panel2.UseWaitCursor = True
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.Pink
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel4.Location = New System.Drawing.Point(0, 12)
        Me.Panel4.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(13, 149)
        Me.Panel4.TabIndex = 5
        Me.Panel4.UseWaitCursor = True
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Pink
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel3.Location = New System.Drawing.Point(863, 12)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(13, 149)
        Me.Panel3.TabIndex = 6
        Me.Panel3.UseWaitCursor = True
        '
        'ButtonClose
        '
        Me.ButtonClose.BackColor = System.Drawing.Color.Transparent
        Me.ButtonClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButtonClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.ButtonClose.Location = New System.Drawing.Point(738, 5)
        Me.ButtonClose.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonClose.Name = "ButtonClose"
        Me.ButtonClose.Size = New System.Drawing.Size(100, 24)
        Me.ButtonClose.TabIndex = 7
        Me.ButtonClose.Text = "&Close"
        Me.ButtonClose.UseVisualStyleBackColor = False
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.LavenderBlush
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel6.Controls.Add(Me.LabelAshStatusMsg)
        Me.Panel6.Controls.Add(Me.LabelStatusMsg)
        Me.Panel6.Controls.Add(Me.LabelResultCodeMsg)
        Me.Panel6.Controls.Add(Me.TextBoxAshStatus)
        Me.Panel6.Controls.Add(Me.TextBoxStatus)
        Me.Panel6.Controls.Add(Me.TextBoxResultCode)
        Me.Panel6.Controls.Add(Me.Panel9)
        Me.Panel6.Controls.Add(Me.Panel5)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel6.Location = New System.Drawing.Point(13, 12)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(850, 149)
        Me.Panel6.TabIndex = 9
        '
        'LabelAshStatusMsg
        '
        Me.LabelAshStatusMsg.AutoSize = True
        Me.LabelAshStatusMsg.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LabelAshStatusMsg.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.LabelAshStatusMsg.ForeColor = System.Drawing.Color.Black
        Me.LabelAshStatusMsg.Location = New System.Drawing.Point(317, 74)
        Me.LabelAshStatusMsg.Name = "LabelAshStatusMsg"
        Me.LabelAshStatusMsg.Size = New System.Drawing.Size(142, 19)
        Me.LabelAshStatusMsg.TabIndex = 25
        Me.LabelAshStatusMsg.Text = "Code Description"
        '
        'LabelStatusMsg
        '
        Me.LabelStatusMsg.AutoSize = True
        Me.LabelStatusMsg.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LabelStatusMsg.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.LabelStatusMsg.ForeColor = System.Drawing.Color.Black
        Me.LabelStatusMsg.Location = New System.Drawing.Point(317, 48)
        Me.LabelStatusMsg.Name = "LabelStatusMsg"
        Me.LabelStatusMsg.Size = New System.Drawing.Size(142, 19)
        Me.LabelStatusMsg.TabIndex = 24
        Me.LabelStatusMsg.Text = "Code Description"
        '
        'LabelResultCodeMsg
        '
        Me.LabelResultCodeMsg.AutoSize = True
        Me.LabelResultCodeMsg.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LabelResultCodeMsg.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.LabelResultCodeMsg.ForeColor = System.Drawing.Color.Black
        Me.LabelResultCodeMsg.Location = New System.Drawing.Point(317, 22)
        Me.LabelResultCodeMsg.Name = "LabelResultCodeMsg"
        Me.LabelResultCodeMsg.Size = New System.Drawing.Size(142, 19)
        Me.LabelResultCodeMsg.TabIndex = 23
        Me.LabelResultCodeMsg.Text = "Code Description"
        '
        'TextBoxAshStatus
        '
        Me.TextBoxAshStatus.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TextBoxAshStatus.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxAshStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.TextBoxAshStatus.Location = New System.Drawing.Point(312, 72)
        Me.TextBoxAshStatus.Name = "TextBoxAshStatus"
        Me.TextBoxAshStatus.ReadOnly = True
        Me.TextBoxAshStatus.Size = New System.Drawing.Size(526, 26)
        Me.TextBoxAshStatus.TabIndex = 4
        '
        'TextBoxStatus
        '
        Me.TextBoxStatus.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TextBoxStatus.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.TextBoxStatus.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextBoxStatus.Location = New System.Drawing.Point(312, 47)
        Me.TextBoxStatus.Name = "TextBoxStatus"
        Me.TextBoxStatus.ReadOnly = True
        Me.TextBoxStatus.Size = New System.Drawing.Size(526, 26)
        Me.TextBoxStatus.TabIndex = 3
        '
        'TextBoxResultCode
        '
        Me.TextBoxResultCode.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TextBoxResultCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxResultCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.TextBoxResultCode.Location = New System.Drawing.Point(312, 21)
        Me.TextBoxResultCode.Name = "TextBoxResultCode"
        Me.TextBoxResultCode.Size = New System.Drawing.Size(526, 26)
        Me.TextBoxResultCode.TabIndex = 2
        '
        'Panel9
        '
        Me.Panel9.BackColor = System.Drawing.Color.White
        Me.Panel9.Controls.Add(Me.Panel13)
        Me.Panel9.Controls.Add(Me.PanelAshStatus)
        Me.Panel9.Controls.Add(Me.PanelStatus)
        Me.Panel9.Controls.Add(Me.PanelResultCode)
        Me.Panel9.Controls.Add(Me.Panel8)
        Me.Panel9.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel9.Location = New System.Drawing.Point(11, 0)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(302, 147)
        Me.Panel9.TabIndex = 1
        '
        'Panel13
        '
        Me.Panel13.BackColor = System.Drawing.Color.LavenderBlush
        Me.Panel13.Location = New System.Drawing.Point(-5, 100)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(307, 14)
        Me.Panel13.TabIndex = 8
        '
        'PanelAshStatus
        '
        Me.PanelAshStatus.BackColor = System.Drawing.Color.White
        Me.PanelAshStatus.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelAshStatus.Controls.Add(Me.Label6)
        Me.PanelAshStatus.Controls.Add(Me.Label9)
        Me.PanelAshStatus.Controls.Add(Me.Label8)
        Me.PanelAshStatus.Controls.Add(Me.LabelAshStatus)
        Me.PanelAshStatus.Controls.Add(Me.Label12)
        Me.PanelAshStatus.Controls.Add(Me.Label10)
        Me.PanelAshStatus.Controls.Add(Me.Label11)
        Me.PanelAshStatus.Location = New System.Drawing.Point(0, 73)
        Me.PanelAshStatus.Name = "PanelAshStatus"
        Me.PanelAshStatus.Size = New System.Drawing.Size(304, 26)
        Me.PanelAshStatus.TabIndex = 9
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Firebrick
        Me.Label6.Location = New System.Drawing.Point(22, 4)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(75, 17)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "AshStatus"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Blue
        Me.Label9.Location = New System.Drawing.Point(4, 4)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(17, 18)
        Me.Label9.TabIndex = 10
        Me.Label9.Text = "<"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Blue
        Me.Label8.Location = New System.Drawing.Point(96, 4)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(17, 18)
        Me.Label8.TabIndex = 11
        Me.Label8.Text = ">"
        '
        'LabelAshStatus
        '
        Me.LabelAshStatus.AutoSize = True
        Me.LabelAshStatus.Font = New System.Drawing.Font("Courier New", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.LabelAshStatus.ForeColor = System.Drawing.Color.Black
        Me.LabelAshStatus.Location = New System.Drawing.Point(124, 4)
        Me.LabelAshStatus.Name = "LabelAshStatus"
        Me.LabelAshStatus.Size = New System.Drawing.Size(44, 17)
        Me.LabelAshStatus.TabIndex = 24
        Me.LabelAshStatus.Text = "Code"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Blue
        Me.Label12.Location = New System.Drawing.Point(173, 4)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(21, 18)
        Me.Label12.TabIndex = 19
        Me.Label12.Text = "</"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Firebrick
        Me.Label10.Location = New System.Drawing.Point(194, 4)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(75, 17)
        Me.Label10.TabIndex = 21
        Me.Label10.Text = "AshStatus"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Blue
        Me.Label11.Location = New System.Drawing.Point(270, 4)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(17, 18)
        Me.Label11.TabIndex = 20
        Me.Label11.Text = ">"
        '
        'PanelStatus
        '
        Me.PanelStatus.BackColor = System.Drawing.Color.White
        Me.PanelStatus.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelStatus.Controls.Add(Me.Label2)
        Me.PanelStatus.Controls.Add(Me.Label5)
        Me.PanelStatus.Controls.Add(Me.Label3)
        Me.PanelStatus.Controls.Add(Me.LabelStatus)
        Me.PanelStatus.Controls.Add(Me.Label15)
        Me.PanelStatus.Controls.Add(Me.Label14)
        Me.PanelStatus.Controls.Add(Me.Label13)
        Me.PanelStatus.Location = New System.Drawing.Point(0, 47)
        Me.PanelStatus.Name = "PanelStatus"
        Me.PanelStatus.Size = New System.Drawing.Size(304, 26)
        Me.PanelStatus.TabIndex = 10
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Firebrick
        Me.Label2.Location = New System.Drawing.Point(22, 4)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(50, 17)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "Status"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Blue
        Me.Label5.Location = New System.Drawing.Point(4, 4)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(17, 18)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "<"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Blue
        Me.Label3.Location = New System.Drawing.Point(69, 4)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(17, 18)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = ">"
        '
        'LabelStatus
        '
        Me.LabelStatus.AutoSize = True
        Me.LabelStatus.Font = New System.Drawing.Font("Courier New", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.LabelStatus.ForeColor = System.Drawing.Color.Black
        Me.LabelStatus.Location = New System.Drawing.Point(124, 4)
        Me.LabelStatus.Name = "LabelStatus"
        Me.LabelStatus.Size = New System.Drawing.Size(44, 17)
        Me.LabelStatus.TabIndex = 23
        Me.LabelStatus.Text = "Code"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Blue
        Me.Label15.Location = New System.Drawing.Point(173, 4)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(21, 18)
        Me.Label15.TabIndex = 16
        Me.Label15.Text = "</"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Blue
        Me.Label14.Location = New System.Drawing.Point(243, 4)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(17, 18)
        Me.Label14.TabIndex = 17
        Me.Label14.Text = ">"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Firebrick
        Me.Label13.Location = New System.Drawing.Point(194, 4)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(50, 17)
        Me.Label13.TabIndex = 18
        Me.Label13.Text = "Status"
        '
        'PanelResultCode
        '
        Me.PanelResultCode.BackColor = System.Drawing.Color.White
        Me.PanelResultCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelResultCode.Controls.Add(Me.Label7)
        Me.PanelResultCode.Controls.Add(Me.Label1)
        Me.PanelResultCode.Controls.Add(Me.Label4)
        Me.PanelResultCode.Controls.Add(Me.LabelResultCode)
        Me.PanelResultCode.Controls.Add(Me.Label18)
        Me.PanelResultCode.Controls.Add(Me.Label17)
        Me.PanelResultCode.Controls.Add(Me.Label16)
        Me.PanelResultCode.Location = New System.Drawing.Point(0, 21)
        Me.PanelResultCode.Name = "PanelResultCode"
        Me.PanelResultCode.Size = New System.Drawing.Size(304, 26)
        Me.PanelResultCode.TabIndex = 8
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Firebrick
        Me.Label7.Location = New System.Drawing.Point(22, 4)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(85, 17)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "ResultCode"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(4, 4)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(17, 18)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "<"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Blue
        Me.Label4.Location = New System.Drawing.Point(108, 4)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(17, 18)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = ">"
        '
        'LabelResultCode
        '
        Me.LabelResultCode.AutoSize = True
        Me.LabelResultCode.Font = New System.Drawing.Font("Courier New", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.LabelResultCode.ForeColor = System.Drawing.Color.Black
        Me.LabelResultCode.Location = New System.Drawing.Point(124, 4)
        Me.LabelResultCode.Name = "LabelResultCode"
        Me.LabelResultCode.Size = New System.Drawing.Size(44, 17)
        Me.LabelResultCode.TabIndex = 22
        Me.LabelResultCode.Text = "Code"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Blue
        Me.Label18.Location = New System.Drawing.Point(173, 4)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(21, 18)
        Me.Label18.TabIndex = 13
        Me.Label18.Text = "</"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Blue
        Me.Label17.Location = New System.Drawing.Point(281, 4)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(17, 18)
        Me.Label17.TabIndex = 14
        Me.Label17.Text = ">"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Firebrick
        Me.Label16.Location = New System.Drawing.Point(194, 4)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(85, 17)
        Me.Label16.TabIndex = 15
        Me.Label16.Text = "ResultCode"
        '
        'Panel8
        '
        Me.Panel8.BackColor = System.Drawing.Color.LavenderBlush
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel8.Location = New System.Drawing.Point(0, 0)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(302, 21)
        Me.Panel8.TabIndex = 25
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.LavenderBlush
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(11, 147)
        Me.Panel5.TabIndex = 0
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.Transparent
        Me.Panel7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel7.Controls.Add(Me.ButtonClose)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel7.Location = New System.Drawing.Point(13, 127)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(850, 34)
        Me.Panel7.TabIndex = 9
        '
        'FormErrorResultCode
        '
        Me.AcceptButton = Me.ButtonClose
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.ButtonClose
        Me.ClientSize = New System.Drawing.Size(876, 173)
        Me.Controls.Add(Me.Panel7)
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormErrorResultCode"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Transaction Results"
        Me.TopMost = True
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.Panel9.ResumeLayout(False)
        Me.PanelAshStatus.ResumeLayout(False)
        Me.PanelAshStatus.PerformLayout()
        Me.PanelStatus.ResumeLayout(False)
        Me.PanelStatus.PerformLayout()
        Me.PanelResultCode.ResumeLayout(False)
        Me.PanelResultCode.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents ButtonClose As System.Windows.Forms.Button
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents TextBoxAshStatus As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxStatus As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxResultCode As System.Windows.Forms.TextBox
    Friend WithEvents LabelAshStatus As System.Windows.Forms.Label
    Friend WithEvents LabelStatus As System.Windows.Forms.Label
    Friend WithEvents LabelResultCode As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents LabelAshStatusMsg As System.Windows.Forms.Label
    Friend WithEvents LabelStatusMsg As System.Windows.Forms.Label
    Friend WithEvents LabelResultCodeMsg As System.Windows.Forms.Label
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents PanelResultCode As System.Windows.Forms.Panel
    Friend WithEvents PanelAshStatus As System.Windows.Forms.Panel
    Friend WithEvents PanelStatus As System.Windows.Forms.Panel
    Friend WithEvents Panel13 As System.Windows.Forms.Panel
End Class
End Namespace
