Namespace Forms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmSigServerConnection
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmSigServerConnection))
        Me.PanelButtons = New System.Windows.Forms.Panel
        Me.labelError = New System.Windows.Forms.Label
        Me.labelTransactionId = New System.Windows.Forms.Label
        Me.textBoxTransactionId = New System.Windows.Forms.TextBox
        Me.buttonCancel = New System.Windows.Forms.Button
        Me.buttonApply = New System.Windows.Forms.Button
        Me.PanelFill = New System.Windows.Forms.Panel
        Me.btnDisplaySignatureFile2 = New System.Windows.Forms.Button
        Me.buttonBrowseCardoLog = New System.Windows.Forms.Button
        Me.btnBrowseSignatureFile = New System.Windows.Forms.Button
        Me.buttonBrowseWncClientIni = New System.Windows.Forms.Button
        Me.groupBoxTransactionDetails = New System.Windows.Forms.GroupBox
        Me.buttonToClipboardFromDetailsFile = New System.Windows.Forms.Button
        Me.buttonGetFromClipboard = New System.Windows.Forms.Button
        Me.ButtonBuildTransactionDetails = New System.Windows.Forms.Button
        Me.buttonTransactionDetailsFile = New System.Windows.Forms.Button
        Me.groupBoxBuild = New System.Windows.Forms.GroupBox
        Me.buttonToClipboard = New System.Windows.Forms.Button
        Me.LabelSolekCompany = New System.Windows.Forms.Label
        Me.TextBox16 = New System.Windows.Forms.TextBox
        Me.LabelBioTest = New System.Windows.Forms.Label
        Me.TextBox14 = New System.Windows.Forms.TextBox
        Me.LabelAuthorizationNumber = New System.Windows.Forms.Label
        Me.TextBox12 = New System.Windows.Forms.TextBox
        Me.LabelCreditTerms = New System.Windows.Forms.Label
        Me.TextBox10 = New System.Windows.Forms.TextBox
        Me.LabelAmount = New System.Windows.Forms.Label
        Me.TextBox08 = New System.Windows.Forms.TextBox
        Me.LabelTransactionTime = New System.Windows.Forms.Label
        Me.TextBox06 = New System.Windows.Forms.TextBox
        Me.LabelTransactionSequence = New System.Windows.Forms.Label
        Me.TextBox04 = New System.Windows.Forms.TextBox
        Me.LabelTerminalId = New System.Windows.Forms.Label
        Me.TextBox02 = New System.Windows.Forms.TextBox
        Me.LabelCreditCompany = New System.Windows.Forms.Label
        Me.TextBox15 = New System.Windows.Forms.TextBox
        Me.LabelTransactionCode = New System.Windows.Forms.Label
        Me.TextBox13 = New System.Windows.Forms.TextBox
        Me.LabelCurrency = New System.Windows.Forms.Label
        Me.TextBox11 = New System.Windows.Forms.TextBox
        Me.LabelTransactionType = New System.Windows.Forms.Label
        Me.TextBox09 = New System.Windows.Forms.TextBox
        Me.LabelPan = New System.Windows.Forms.Label
        Me.TextBox07 = New System.Windows.Forms.TextBox
        Me.LabelTransactionDate = New System.Windows.Forms.Label
        Me.TextBox05 = New System.Windows.Forms.TextBox
        Me.LabelEcrNumber = New System.Windows.Forms.Label
        Me.TextBox03 = New System.Windows.Forms.TextBox
        Me.LabelVoucherNumber = New System.Windows.Forms.Label
        Me.TextBox01 = New System.Windows.Forms.TextBox
        Me.radioButtonBuild = New System.Windows.Forms.RadioButton
        Me.textBoxFromClipboard = New System.Windows.Forms.TextBox
        Me.radioButtonFromClipboard = New System.Windows.Forms.RadioButton
        Me.textBoxTransactionDetailsFile = New System.Windows.Forms.TextBox
        Me.radioButtonFromTransactionDetailsFile = New System.Windows.Forms.RadioButton
        Me.labeltSignatureFile = New System.Windows.Forms.Label
        Me.textBoxSignatureFile = New System.Windows.Forms.TextBox
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.MyOpenFileDialog = New System.Windows.Forms.OpenFileDialog
        Me.PanelButtons.SuspendLayout()
        Me.PanelFill.SuspendLayout()
        Me.groupBoxTransactionDetails.SuspendLayout()
        Me.groupBoxBuild.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelButtons
        '
        Me.PanelButtons.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelButtons.Controls.Add(Me.labelError)
        Me.PanelButtons.Controls.Add(Me.labelTransactionId)
        Me.PanelButtons.Controls.Add(Me.textBoxTransactionId)
        Me.PanelButtons.Controls.Add(Me.buttonCancel)
        Me.PanelButtons.Controls.Add(Me.buttonApply)
        Me.PanelButtons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelButtons.Location = New System.Drawing.Point(12, 612)
        Me.PanelButtons.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelButtons.Name = "PanelButtons"
        Me.PanelButtons.Size = New System.Drawing.Size(835, 43)
        Me.PanelButtons.TabIndex = 12
        '
        'labelError
        '
        Me.labelError.AutoSize = True
        Me.labelError.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.labelError.ForeColor = System.Drawing.Color.Maroon
        Me.labelError.Location = New System.Drawing.Point(228, 14)
        Me.labelError.Name = "labelError"
        Me.labelError.Size = New System.Drawing.Size(46, 16)
        Me.labelError.TabIndex = 23
        Me.labelError.Text = "Error:"
        Me.labelError.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.labelError, "see c:\Program Files (x86)\Cardo\LOG\cardo_yyyy-MM-d")
        Me.labelError.Visible = False
        '
        'labelTransactionId
        '
        Me.labelTransactionId.AutoSize = True
        Me.labelTransactionId.Location = New System.Drawing.Point(297, 15)
        Me.labelTransactionId.Name = "labelTransactionId"
        Me.labelTransactionId.Size = New System.Drawing.Size(98, 16)
        Me.labelTransactionId.TabIndex = 22
        Me.labelTransactionId.Text = "Transaction ID:"
        Me.labelTransactionId.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.labelTransactionId.Visible = False
        '
        'textBoxTransactionId
        '
        Me.textBoxTransactionId.Font = New System.Drawing.Font("Courier New", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.textBoxTransactionId.Location = New System.Drawing.Point(399, 10)
        Me.textBoxTransactionId.Name = "textBoxTransactionId"
        Me.textBoxTransactionId.Size = New System.Drawing.Size(100, 26)
        Me.textBoxTransactionId.TabIndex = 21
        Me.textBoxTransactionId.Visible = False
        '
        'buttonCancel
        '
        Me.buttonCancel.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.buttonCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.buttonCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.buttonCancel.Location = New System.Drawing.Point(655, 10)
        Me.buttonCancel.Name = "buttonCancel"
        Me.buttonCancel.Size = New System.Drawing.Size(100, 25)
        Me.buttonCancel.TabIndex = 1
        Me.buttonCancel.Text = "&Cancel"
        '
        'buttonApply
        '
        Me.buttonApply.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.buttonApply.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.buttonApply.Location = New System.Drawing.Point(81, 10)
        Me.buttonApply.Name = "buttonApply"
        Me.buttonApply.Size = New System.Drawing.Size(100, 25)
        Me.buttonApply.TabIndex = 0
        Me.buttonApply.Text = "&Apply"
        '
        'PanelFill
        '
        Me.PanelFill.Controls.Add(Me.btnDisplaySignatureFile2)
        Me.PanelFill.Controls.Add(Me.buttonBrowseCardoLog)
        Me.PanelFill.Controls.Add(Me.btnBrowseSignatureFile)
        Me.PanelFill.Controls.Add(Me.buttonBrowseWncClientIni)
        Me.PanelFill.Controls.Add(Me.groupBoxTransactionDetails)
        Me.PanelFill.Controls.Add(Me.labeltSignatureFile)
        Me.PanelFill.Controls.Add(Me.textBoxSignatureFile)
        Me.PanelFill.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelFill.Location = New System.Drawing.Point(12, 11)
        Me.PanelFill.Name = "PanelFill"
        Me.PanelFill.Size = New System.Drawing.Size(835, 601)
        Me.PanelFill.TabIndex = 13
        '
        'btnDisplaySignatureFile2
        '
        Me.btnDisplaySignatureFile2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.btnDisplaySignatureFile2.Location = New System.Drawing.Point(227, 11)
        Me.btnDisplaySignatureFile2.Name = "btnDisplaySignatureFile2"
        Me.btnDisplaySignatureFile2.Size = New System.Drawing.Size(170, 25)
        Me.btnDisplaySignatureFile2.TabIndex = 89
        Me.btnDisplaySignatureFile2.Text = "Display Signature"
        Me.btnDisplaySignatureFile2.UseVisualStyleBackColor = True
        '
        'buttonBrowseCardoLog
        '
        Me.buttonBrowseCardoLog.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.buttonBrowseCardoLog.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.buttonBrowseCardoLog.Location = New System.Drawing.Point(587, 11)
        Me.buttonBrowseCardoLog.Name = "buttonBrowseCardoLog"
        Me.buttonBrowseCardoLog.Size = New System.Drawing.Size(170, 25)
        Me.buttonBrowseCardoLog.TabIndex = 88
        Me.buttonBrowseCardoLog.Tag = "c:\Program Files (x86)\Cardo\LOG\"
        Me.buttonBrowseCardoLog.Text = "cardo_yyyy-MM-d.log"
        Me.ToolTip1.SetToolTip(Me.buttonBrowseCardoLog, "c:\Program Files (x86)\Cardo\LOG\")
        '
        'btnBrowseSignatureFile
        '
        Me.btnBrowseSignatureFile.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.btnBrowseSignatureFile.Location = New System.Drawing.Point(763, 39)
        Me.btnBrowseSignatureFile.Name = "btnBrowseSignatureFile"
        Me.btnBrowseSignatureFile.Size = New System.Drawing.Size(35, 35)
        Me.btnBrowseSignatureFile.TabIndex = 84
        Me.btnBrowseSignatureFile.Text = "..."
        Me.btnBrowseSignatureFile.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.btnBrowseSignatureFile, "Browse Signature File")
        Me.btnBrowseSignatureFile.UseVisualStyleBackColor = True
        '
        'buttonBrowseWncClientIni
        '
        Me.buttonBrowseWncClientIni.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.buttonBrowseWncClientIni.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.buttonBrowseWncClientIni.Location = New System.Drawing.Point(407, 11)
        Me.buttonBrowseWncClientIni.Name = "buttonBrowseWncClientIni"
        Me.buttonBrowseWncClientIni.Size = New System.Drawing.Size(170, 25)
        Me.buttonBrowseWncClientIni.TabIndex = 87
        Me.buttonBrowseWncClientIni.Tag = "c:\Program Files (x86)\Cardo\"
        Me.buttonBrowseWncClientIni.Text = "wncClient.ini"
        Me.ToolTip1.SetToolTip(Me.buttonBrowseWncClientIni, "c:\Program Files (x86)\Cardo\")
        '
        'groupBoxTransactionDetails
        '
        Me.groupBoxTransactionDetails.Controls.Add(Me.buttonToClipboardFromDetailsFile)
        Me.groupBoxTransactionDetails.Controls.Add(Me.buttonGetFromClipboard)
        Me.groupBoxTransactionDetails.Controls.Add(Me.ButtonBuildTransactionDetails)
        Me.groupBoxTransactionDetails.Controls.Add(Me.buttonTransactionDetailsFile)
        Me.groupBoxTransactionDetails.Controls.Add(Me.groupBoxBuild)
        Me.groupBoxTransactionDetails.Controls.Add(Me.radioButtonBuild)
        Me.groupBoxTransactionDetails.Controls.Add(Me.textBoxFromClipboard)
        Me.groupBoxTransactionDetails.Controls.Add(Me.radioButtonFromClipboard)
        Me.groupBoxTransactionDetails.Controls.Add(Me.textBoxTransactionDetailsFile)
        Me.groupBoxTransactionDetails.Controls.Add(Me.radioButtonFromTransactionDetailsFile)
        Me.groupBoxTransactionDetails.Location = New System.Drawing.Point(22, 76)
        Me.groupBoxTransactionDetails.Name = "groupBoxTransactionDetails"
        Me.groupBoxTransactionDetails.Size = New System.Drawing.Size(794, 507)
        Me.groupBoxTransactionDetails.TabIndex = 4
        Me.groupBoxTransactionDetails.TabStop = False
        Me.groupBoxTransactionDetails.Text = " Transaction Details "
        '
        'buttonToClipboardFromDetailsFile
        '
        Me.buttonToClipboardFromDetailsFile.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.buttonToClipboardFromDetailsFile.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.buttonToClipboardFromDetailsFile.Location = New System.Drawing.Point(635, 17)
        Me.buttonToClipboardFromDetailsFile.Name = "buttonToClipboardFromDetailsFile"
        Me.buttonToClipboardFromDetailsFile.Size = New System.Drawing.Size(100, 25)
        Me.buttonToClipboardFromDetailsFile.TabIndex = 87
        Me.buttonToClipboardFromDetailsFile.Text = "To Clipboard"
        Me.ToolTip1.SetToolTip(Me.buttonToClipboardFromDetailsFile, "Transaction Details string" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "from file to Clipboard")
        '
        'buttonGetFromClipboard
        '
        Me.buttonGetFromClipboard.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.buttonGetFromClipboard.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.buttonGetFromClipboard.Location = New System.Drawing.Point(635, 99)
        Me.buttonGetFromClipboard.Name = "buttonGetFromClipboard"
        Me.buttonGetFromClipboard.Size = New System.Drawing.Size(100, 25)
        Me.buttonGetFromClipboard.TabIndex = 86
        Me.buttonGetFromClipboard.Text = "&Get"
        Me.ToolTip1.SetToolTip(Me.buttonGetFromClipboard, "Get Transaction Details String" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "from Clipboard")
        '
        'ButtonBuildTransactionDetails
        '
        Me.ButtonBuildTransactionDetails.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.ButtonBuildTransactionDetails.Image = CType(resources.GetObject("ButtonBuildTransactionDetails.Image"), System.Drawing.Image)
        Me.ButtonBuildTransactionDetails.Location = New System.Drawing.Point(741, 122)
        Me.ButtonBuildTransactionDetails.Name = "ButtonBuildTransactionDetails"
        Me.ButtonBuildTransactionDetails.Size = New System.Drawing.Size(35, 35)
        Me.ButtonBuildTransactionDetails.TabIndex = 85
        Me.ButtonBuildTransactionDetails.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.ButtonBuildTransactionDetails, "Build Transaction Details")
        Me.ButtonBuildTransactionDetails.UseVisualStyleBackColor = True
        '
        'buttonTransactionDetailsFile
        '
        Me.buttonTransactionDetailsFile.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.buttonTransactionDetailsFile.Location = New System.Drawing.Point(741, 40)
        Me.buttonTransactionDetailsFile.Name = "buttonTransactionDetailsFile"
        Me.buttonTransactionDetailsFile.Size = New System.Drawing.Size(35, 35)
        Me.buttonTransactionDetailsFile.TabIndex = 84
        Me.buttonTransactionDetailsFile.Text = "..."
        Me.buttonTransactionDetailsFile.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.buttonTransactionDetailsFile, "Browse Transaction Details File")
        Me.buttonTransactionDetailsFile.UseVisualStyleBackColor = True
        '
        'groupBoxBuild
        '
        Me.groupBoxBuild.Controls.Add(Me.buttonToClipboard)
        Me.groupBoxBuild.Controls.Add(Me.LabelSolekCompany)
        Me.groupBoxBuild.Controls.Add(Me.TextBox16)
        Me.groupBoxBuild.Controls.Add(Me.LabelBioTest)
        Me.groupBoxBuild.Controls.Add(Me.TextBox14)
        Me.groupBoxBuild.Controls.Add(Me.LabelAuthorizationNumber)
        Me.groupBoxBuild.Controls.Add(Me.TextBox12)
        Me.groupBoxBuild.Controls.Add(Me.LabelCreditTerms)
        Me.groupBoxBuild.Controls.Add(Me.TextBox10)
        Me.groupBoxBuild.Controls.Add(Me.LabelAmount)
        Me.groupBoxBuild.Controls.Add(Me.TextBox08)
        Me.groupBoxBuild.Controls.Add(Me.LabelTransactionTime)
        Me.groupBoxBuild.Controls.Add(Me.TextBox06)
        Me.groupBoxBuild.Controls.Add(Me.LabelTransactionSequence)
        Me.groupBoxBuild.Controls.Add(Me.TextBox04)
        Me.groupBoxBuild.Controls.Add(Me.LabelTerminalId)
        Me.groupBoxBuild.Controls.Add(Me.TextBox02)
        Me.groupBoxBuild.Controls.Add(Me.LabelCreditCompany)
        Me.groupBoxBuild.Controls.Add(Me.TextBox15)
        Me.groupBoxBuild.Controls.Add(Me.LabelTransactionCode)
        Me.groupBoxBuild.Controls.Add(Me.TextBox13)
        Me.groupBoxBuild.Controls.Add(Me.LabelCurrency)
        Me.groupBoxBuild.Controls.Add(Me.TextBox11)
        Me.groupBoxBuild.Controls.Add(Me.LabelTransactionType)
        Me.groupBoxBuild.Controls.Add(Me.TextBox09)
        Me.groupBoxBuild.Controls.Add(Me.LabelPan)
        Me.groupBoxBuild.Controls.Add(Me.TextBox07)
        Me.groupBoxBuild.Controls.Add(Me.LabelTransactionDate)
        Me.groupBoxBuild.Controls.Add(Me.TextBox05)
        Me.groupBoxBuild.Controls.Add(Me.LabelEcrNumber)
        Me.groupBoxBuild.Controls.Add(Me.TextBox03)
        Me.groupBoxBuild.Controls.Add(Me.LabelVoucherNumber)
        Me.groupBoxBuild.Controls.Add(Me.TextBox01)
        Me.groupBoxBuild.Enabled = False
        Me.groupBoxBuild.Location = New System.Drawing.Point(16, 199)
        Me.groupBoxBuild.Name = "groupBoxBuild"
        Me.groupBoxBuild.Size = New System.Drawing.Size(760, 300)
        Me.groupBoxBuild.TabIndex = 6
        Me.groupBoxBuild.TabStop = False
        '
        'buttonToClipboard
        '
        Me.buttonToClipboard.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.buttonToClipboard.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.buttonToClipboard.Location = New System.Drawing.Point(619, 269)
        Me.buttonToClipboard.Name = "buttonToClipboard"
        Me.buttonToClipboard.Size = New System.Drawing.Size(100, 25)
        Me.buttonToClipboard.TabIndex = 5
        Me.buttonToClipboard.Text = "&To Clipboard"
        Me.ToolTip1.SetToolTip(Me.buttonToClipboard, "Put building Transaction Details" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "string to Clipboard")
        '
        'LabelSolekCompany
        '
        Me.LabelSolekCompany.Location = New System.Drawing.Point(390, 241)
        Me.LabelSolekCompany.Name = "LabelSolekCompany"
        Me.LabelSolekCompany.Size = New System.Drawing.Size(152, 18)
        Me.LabelSolekCompany.TabIndex = 36
        Me.LabelSolekCompany.Text = "Solek Company:"
        Me.LabelSolekCompany.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox16
        '
        Me.TextBox16.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.TextBox16.Location = New System.Drawing.Point(546, 240)
        Me.TextBox16.MaxLength = 8
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.Size = New System.Drawing.Size(100, 22)
        Me.TextBox16.TabIndex = 35
        Me.TextBox16.Text = "2"
        '
        'LabelBioTest
        '
        Me.LabelBioTest.Location = New System.Drawing.Point(390, 211)
        Me.LabelBioTest.Name = "LabelBioTest"
        Me.LabelBioTest.Size = New System.Drawing.Size(152, 18)
        Me.LabelBioTest.TabIndex = 34
        Me.LabelBioTest.Text = "Bio Test:"
        Me.LabelBioTest.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox14
        '
        Me.TextBox14.Enabled = False
        Me.TextBox14.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.TextBox14.Location = New System.Drawing.Point(546, 210)
        Me.TextBox14.MaxLength = 1
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Size = New System.Drawing.Size(100, 22)
        Me.TextBox14.TabIndex = 33
        Me.TextBox14.Text = "0"
        '
        'LabelAuthorizationNumber
        '
        Me.LabelAuthorizationNumber.Location = New System.Drawing.Point(390, 181)
        Me.LabelAuthorizationNumber.Name = "LabelAuthorizationNumber"
        Me.LabelAuthorizationNumber.Size = New System.Drawing.Size(152, 18)
        Me.LabelAuthorizationNumber.TabIndex = 32
        Me.LabelAuthorizationNumber.Text = "Authorization Number:"
        Me.LabelAuthorizationNumber.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox12
        '
        Me.TextBox12.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.TextBox12.Location = New System.Drawing.Point(546, 180)
        Me.TextBox12.MaxLength = 7
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Size = New System.Drawing.Size(100, 22)
        Me.TextBox12.TabIndex = 31
        Me.TextBox12.Text = "0000000"
        '
        'LabelCreditTerms
        '
        Me.LabelCreditTerms.Location = New System.Drawing.Point(390, 151)
        Me.LabelCreditTerms.Name = "LabelCreditTerms"
        Me.LabelCreditTerms.Size = New System.Drawing.Size(152, 18)
        Me.LabelCreditTerms.TabIndex = 30
        Me.LabelCreditTerms.Text = "Credit Terms:"
        Me.LabelCreditTerms.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox10
        '
        Me.TextBox10.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.TextBox10.Location = New System.Drawing.Point(546, 150)
        Me.TextBox10.MaxLength = 1
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New System.Drawing.Size(100, 22)
        Me.TextBox10.TabIndex = 29
        Me.TextBox10.Text = "1"
        '
        'LabelAmount
        '
        Me.LabelAmount.Location = New System.Drawing.Point(390, 121)
        Me.LabelAmount.Name = "LabelAmount"
        Me.LabelAmount.Size = New System.Drawing.Size(152, 18)
        Me.LabelAmount.TabIndex = 28
        Me.LabelAmount.Text = "Amount:"
        Me.LabelAmount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox08
        '
        Me.TextBox08.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.TextBox08.Location = New System.Drawing.Point(546, 120)
        Me.TextBox08.MaxLength = 20
        Me.TextBox08.Name = "TextBox08"
        Me.TextBox08.Size = New System.Drawing.Size(100, 22)
        Me.TextBox08.TabIndex = 27
        Me.TextBox08.Text = "00001000"
        '
        'LabelTransactionTime
        '
        Me.LabelTransactionTime.Location = New System.Drawing.Point(390, 91)
        Me.LabelTransactionTime.Name = "LabelTransactionTime"
        Me.LabelTransactionTime.Size = New System.Drawing.Size(152, 18)
        Me.LabelTransactionTime.TabIndex = 26
        Me.LabelTransactionTime.Text = "Transaction Time:"
        Me.LabelTransactionTime.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox06
        '
        Me.TextBox06.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.TextBox06.Location = New System.Drawing.Point(546, 90)
        Me.TextBox06.MaxLength = 4
        Me.TextBox06.Name = "TextBox06"
        Me.TextBox06.Size = New System.Drawing.Size(100, 22)
        Me.TextBox06.TabIndex = 25
        Me.TextBox06.Text = "2359"
        Me.ToolTip1.SetToolTip(Me.TextBox06, "HHmm")
        '
        'LabelTransactionSequence
        '
        Me.LabelTransactionSequence.Location = New System.Drawing.Point(390, 61)
        Me.LabelTransactionSequence.Name = "LabelTransactionSequence"
        Me.LabelTransactionSequence.Size = New System.Drawing.Size(152, 18)
        Me.LabelTransactionSequence.TabIndex = 24
        Me.LabelTransactionSequence.Text = "Transaction Sequence:"
        Me.LabelTransactionSequence.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox04
        '
        Me.TextBox04.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.TextBox04.Location = New System.Drawing.Point(546, 60)
        Me.TextBox04.MaxLength = 3
        Me.TextBox04.Name = "TextBox04"
        Me.TextBox04.Size = New System.Drawing.Size(100, 22)
        Me.TextBox04.TabIndex = 23
        Me.TextBox04.Text = "004"
        '
        'LabelTerminalId
        '
        Me.LabelTerminalId.Location = New System.Drawing.Point(390, 31)
        Me.LabelTerminalId.Name = "LabelTerminalId"
        Me.LabelTerminalId.Size = New System.Drawing.Size(152, 18)
        Me.LabelTerminalId.TabIndex = 22
        Me.LabelTerminalId.Text = "Terminal ID:"
        Me.LabelTerminalId.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.LabelTerminalId, "UserName=TERMINAL_00000000_001")
        '
        'TextBox02
        '
        Me.TextBox02.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.TextBox02.Location = New System.Drawing.Point(546, 30)
        Me.TextBox02.MaxLength = 10
        Me.TextBox02.Name = "TextBox02"
        Me.TextBox02.Size = New System.Drawing.Size(100, 22)
        Me.TextBox02.TabIndex = 21
        Me.TextBox02.Text = "00000000"
        Me.ToolTip1.SetToolTip(Me.TextBox02, "see c:\Program Files (x86)\Cardo\wncClient.ini")
        '
        'LabelCreditCompany
        '
        Me.LabelCreditCompany.Location = New System.Drawing.Point(9, 241)
        Me.LabelCreditCompany.Name = "LabelCreditCompany"
        Me.LabelCreditCompany.Size = New System.Drawing.Size(152, 18)
        Me.LabelCreditCompany.TabIndex = 20
        Me.LabelCreditCompany.Text = "Credit Company:"
        Me.LabelCreditCompany.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox15
        '
        Me.TextBox15.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.TextBox15.Location = New System.Drawing.Point(165, 240)
        Me.TextBox15.MaxLength = 8
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.Size = New System.Drawing.Size(100, 22)
        Me.TextBox15.TabIndex = 19
        Me.TextBox15.Text = "6"
        '
        'LabelTransactionCode
        '
        Me.LabelTransactionCode.Location = New System.Drawing.Point(9, 211)
        Me.LabelTransactionCode.Name = "LabelTransactionCode"
        Me.LabelTransactionCode.Size = New System.Drawing.Size(152, 18)
        Me.LabelTransactionCode.TabIndex = 18
        Me.LabelTransactionCode.Text = "Transaction Code:"
        Me.LabelTransactionCode.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox13
        '
        Me.TextBox13.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.TextBox13.Location = New System.Drawing.Point(165, 210)
        Me.TextBox13.MaxLength = 2
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Size = New System.Drawing.Size(100, 22)
        Me.TextBox13.TabIndex = 17
        Me.TextBox13.Text = "00"
        '
        'LabelCurrency
        '
        Me.LabelCurrency.Location = New System.Drawing.Point(9, 181)
        Me.LabelCurrency.Name = "LabelCurrency"
        Me.LabelCurrency.Size = New System.Drawing.Size(152, 18)
        Me.LabelCurrency.TabIndex = 16
        Me.LabelCurrency.Text = "Currency:"
        Me.LabelCurrency.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox11
        '
        Me.TextBox11.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.TextBox11.Location = New System.Drawing.Point(165, 180)
        Me.TextBox11.MaxLength = 1
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New System.Drawing.Size(100, 22)
        Me.TextBox11.TabIndex = 15
        Me.TextBox11.Text = "1"
        '
        'LabelTransactionType
        '
        Me.LabelTransactionType.Location = New System.Drawing.Point(9, 151)
        Me.LabelTransactionType.Name = "LabelTransactionType"
        Me.LabelTransactionType.Size = New System.Drawing.Size(152, 18)
        Me.LabelTransactionType.TabIndex = 14
        Me.LabelTransactionType.Text = "Transaction Type:"
        Me.LabelTransactionType.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox09
        '
        Me.TextBox09.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.TextBox09.Location = New System.Drawing.Point(165, 150)
        Me.TextBox09.MaxLength = 2
        Me.TextBox09.Name = "TextBox09"
        Me.TextBox09.Size = New System.Drawing.Size(100, 22)
        Me.TextBox09.TabIndex = 13
        Me.TextBox09.Text = "01"
        '
        'LabelPan
        '
        Me.LabelPan.Location = New System.Drawing.Point(9, 121)
        Me.LabelPan.Name = "LabelPan"
        Me.LabelPan.Size = New System.Drawing.Size(152, 18)
        Me.LabelPan.TabIndex = 12
        Me.LabelPan.Text = "PAN:"
        Me.LabelPan.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox07
        '
        Me.TextBox07.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.TextBox07.Location = New System.Drawing.Point(165, 120)
        Me.TextBox07.MaxLength = 16
        Me.TextBox07.Name = "TextBox07"
        Me.TextBox07.Size = New System.Drawing.Size(100, 22)
        Me.TextBox07.TabIndex = 11
        Me.TextBox07.Text = "4580"
        Me.ToolTip1.SetToolTip(Me.TextBox07, "4580458045804580")
        '
        'LabelTransactionDate
        '
        Me.LabelTransactionDate.Location = New System.Drawing.Point(9, 91)
        Me.LabelTransactionDate.Name = "LabelTransactionDate"
        Me.LabelTransactionDate.Size = New System.Drawing.Size(152, 18)
        Me.LabelTransactionDate.TabIndex = 10
        Me.LabelTransactionDate.Text = "Transaction Date:"
        Me.LabelTransactionDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox05
        '
        Me.TextBox05.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.TextBox05.Location = New System.Drawing.Point(165, 90)
        Me.TextBox05.MaxLength = 8
        Me.TextBox05.Name = "TextBox05"
        Me.TextBox05.Size = New System.Drawing.Size(100, 22)
        Me.TextBox05.TabIndex = 9
        Me.TextBox05.Text = "20171231"
        Me.ToolTip1.SetToolTip(Me.TextBox05, "YYYYMMDD")
        '
        'LabelEcrNumber
        '
        Me.LabelEcrNumber.Location = New System.Drawing.Point(9, 61)
        Me.LabelEcrNumber.Name = "LabelEcrNumber"
        Me.LabelEcrNumber.Size = New System.Drawing.Size(152, 18)
        Me.LabelEcrNumber.TabIndex = 8
        Me.LabelEcrNumber.Text = "ECR Number:"
        Me.LabelEcrNumber.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox03
        '
        Me.TextBox03.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.TextBox03.Location = New System.Drawing.Point(165, 60)
        Me.TextBox03.MaxLength = 3
        Me.TextBox03.Name = "TextBox03"
        Me.TextBox03.Size = New System.Drawing.Size(100, 22)
        Me.TextBox03.TabIndex = 7
        Me.TextBox03.Text = "001"
        '
        'LabelVoucherNumber
        '
        Me.LabelVoucherNumber.Location = New System.Drawing.Point(9, 31)
        Me.LabelVoucherNumber.Name = "LabelVoucherNumber"
        Me.LabelVoucherNumber.Size = New System.Drawing.Size(152, 18)
        Me.LabelVoucherNumber.TabIndex = 6
        Me.LabelVoucherNumber.Text = "Voucher Number:"
        Me.LabelVoucherNumber.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox01
        '
        Me.TextBox01.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.TextBox01.Location = New System.Drawing.Point(165, 30)
        Me.TextBox01.MaxLength = 12
        Me.TextBox01.Name = "TextBox01"
        Me.TextBox01.Size = New System.Drawing.Size(100, 22)
        Me.TextBox01.TabIndex = 5
        Me.TextBox01.Text = "A11223344"
        '
        'radioButtonBuild
        '
        Me.radioButtonBuild.AutoSize = True
        Me.radioButtonBuild.Location = New System.Drawing.Point(16, 173)
        Me.radioButtonBuild.Name = "radioButtonBuild"
        Me.radioButtonBuild.Size = New System.Drawing.Size(204, 20)
        Me.radioButtonBuild.TabIndex = 4
        Me.radioButtonBuild.Text = "Build from Transaction Details"
        Me.radioButtonBuild.UseVisualStyleBackColor = True
        '
        'textBoxFromClipboard
        '
        Me.textBoxFromClipboard.Enabled = False
        Me.textBoxFromClipboard.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.textBoxFromClipboard.Location = New System.Drawing.Point(33, 129)
        Me.textBoxFromClipboard.Name = "textBoxFromClipboard"
        Me.textBoxFromClipboard.Size = New System.Drawing.Size(702, 20)
        Me.textBoxFromClipboard.TabIndex = 3
        '
        'radioButtonFromClipboard
        '
        Me.radioButtonFromClipboard.AutoSize = True
        Me.radioButtonFromClipboard.Location = New System.Drawing.Point(16, 103)
        Me.radioButtonFromClipboard.Name = "radioButtonFromClipboard"
        Me.radioButtonFromClipboard.Size = New System.Drawing.Size(119, 20)
        Me.radioButtonFromClipboard.TabIndex = 1
        Me.radioButtonFromClipboard.Text = "From Clipboard"
        Me.radioButtonFromClipboard.UseVisualStyleBackColor = True
        '
        'textBoxTransactionDetailsFile
        '
        Me.textBoxTransactionDetailsFile.Location = New System.Drawing.Point(33, 47)
        Me.textBoxTransactionDetailsFile.Name = "textBoxTransactionDetailsFile"
        Me.textBoxTransactionDetailsFile.Size = New System.Drawing.Size(702, 22)
        Me.textBoxTransactionDetailsFile.TabIndex = 2
        '
        'radioButtonFromTransactionDetailsFile
        '
        Me.radioButtonFromTransactionDetailsFile.AutoSize = True
        Me.radioButtonFromTransactionDetailsFile.Checked = True
        Me.radioButtonFromTransactionDetailsFile.Location = New System.Drawing.Point(16, 22)
        Me.radioButtonFromTransactionDetailsFile.Name = "radioButtonFromTransactionDetailsFile"
        Me.radioButtonFromTransactionDetailsFile.Size = New System.Drawing.Size(201, 20)
        Me.radioButtonFromTransactionDetailsFile.TabIndex = 0
        Me.radioButtonFromTransactionDetailsFile.TabStop = True
        Me.radioButtonFromTransactionDetailsFile.Text = "From Transaction Details File"
        Me.radioButtonFromTransactionDetailsFile.UseVisualStyleBackColor = True
        '
        'labeltSignatureFile
        '
        Me.labeltSignatureFile.AutoSize = True
        Me.labeltSignatureFile.Location = New System.Drawing.Point(52, 27)
        Me.labeltSignatureFile.Name = "labeltSignatureFile"
        Me.labeltSignatureFile.Size = New System.Drawing.Size(131, 16)
        Me.labeltSignatureFile.TabIndex = 1
        Me.labeltSignatureFile.Text = "Signature Image File"
        '
        'textBoxSignatureFile
        '
        Me.textBoxSignatureFile.Location = New System.Drawing.Point(55, 46)
        Me.textBoxSignatureFile.Name = "textBoxSignatureFile"
        Me.textBoxSignatureFile.Size = New System.Drawing.Size(702, 22)
        Me.textBoxSignatureFile.TabIndex = 0
        '
        'MyOpenFileDialog
        '
        Me.MyOpenFileDialog.FileName = "OpenFileDialog1"
        '
        'FrmSigServerConnection
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.buttonCancel
        Me.ClientSize = New System.Drawing.Size(859, 666)
        Me.Controls.Add(Me.PanelFill)
        Me.Controls.Add(Me.PanelButtons)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmSigServerConnection"
        Me.Padding = New System.Windows.Forms.Padding(12, 11, 12, 11)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Signature Cardo Server Connection"
        Me.PanelButtons.ResumeLayout(False)
        Me.PanelButtons.PerformLayout()
        Me.PanelFill.ResumeLayout(False)
        Me.PanelFill.PerformLayout()
        Me.groupBoxTransactionDetails.ResumeLayout(False)
        Me.groupBoxTransactionDetails.PerformLayout()
        Me.groupBoxBuild.ResumeLayout(False)
        Me.groupBoxBuild.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelButtons As System.Windows.Forms.Panel
    Friend WithEvents buttonCancel As System.Windows.Forms.Button
    Friend WithEvents buttonApply As System.Windows.Forms.Button
    Friend WithEvents PanelFill As System.Windows.Forms.Panel
    Friend WithEvents textBoxSignatureFile As System.Windows.Forms.TextBox
    Friend WithEvents textBoxTransactionDetailsFile As System.Windows.Forms.TextBox
    Friend WithEvents labeltSignatureFile As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents groupBoxTransactionDetails As System.Windows.Forms.GroupBox
    Friend WithEvents radioButtonFromClipboard As System.Windows.Forms.RadioButton
    Friend WithEvents radioButtonFromTransactionDetailsFile As System.Windows.Forms.RadioButton
    Friend WithEvents TextBox01 As System.Windows.Forms.TextBox
    Friend WithEvents radioButtonBuild As System.Windows.Forms.RadioButton
    Friend WithEvents textBoxFromClipboard As System.Windows.Forms.TextBox
    Friend WithEvents groupBoxBuild As System.Windows.Forms.GroupBox
    Friend WithEvents LabelVoucherNumber As System.Windows.Forms.Label
    Friend WithEvents LabelSolekCompany As System.Windows.Forms.Label
    Friend WithEvents TextBox16 As System.Windows.Forms.TextBox
    Friend WithEvents LabelBioTest As System.Windows.Forms.Label
    Friend WithEvents TextBox14 As System.Windows.Forms.TextBox
    Friend WithEvents LabelAuthorizationNumber As System.Windows.Forms.Label
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents LabelCreditTerms As System.Windows.Forms.Label
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents LabelAmount As System.Windows.Forms.Label
    Friend WithEvents TextBox08 As System.Windows.Forms.TextBox
    Friend WithEvents LabelTransactionTime As System.Windows.Forms.Label
    Friend WithEvents TextBox06 As System.Windows.Forms.TextBox
    Friend WithEvents LabelTransactionSequence As System.Windows.Forms.Label
    Friend WithEvents TextBox04 As System.Windows.Forms.TextBox
    Friend WithEvents LabelTerminalId As System.Windows.Forms.Label
    Friend WithEvents TextBox02 As System.Windows.Forms.TextBox
    Friend WithEvents LabelCreditCompany As System.Windows.Forms.Label
    Friend WithEvents TextBox15 As System.Windows.Forms.TextBox
    Friend WithEvents LabelTransactionCode As System.Windows.Forms.Label
    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    Friend WithEvents LabelCurrency As System.Windows.Forms.Label
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents LabelTransactionType As System.Windows.Forms.Label
    Friend WithEvents TextBox09 As System.Windows.Forms.TextBox
    Friend WithEvents LabelPan As System.Windows.Forms.Label
    Friend WithEvents TextBox07 As System.Windows.Forms.TextBox
    Friend WithEvents LabelTransactionDate As System.Windows.Forms.Label
    Friend WithEvents TextBox05 As System.Windows.Forms.TextBox
    Friend WithEvents LabelEcrNumber As System.Windows.Forms.Label
    Friend WithEvents TextBox03 As System.Windows.Forms.TextBox
    Friend WithEvents buttonToClipboard As System.Windows.Forms.Button
    Friend WithEvents labelTransactionId As System.Windows.Forms.Label
    Friend WithEvents textBoxTransactionId As System.Windows.Forms.TextBox
    Friend WithEvents labelError As System.Windows.Forms.Label
    Friend WithEvents MyOpenFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents btnBrowseSignatureFile As System.Windows.Forms.Button
    Friend WithEvents buttonTransactionDetailsFile As System.Windows.Forms.Button
    Friend WithEvents ButtonBuildTransactionDetails As System.Windows.Forms.Button
    Friend WithEvents buttonGetFromClipboard As System.Windows.Forms.Button
    Friend WithEvents buttonBrowseWncClientIni As System.Windows.Forms.Button
    Friend WithEvents buttonBrowseCardoLog As System.Windows.Forms.Button
    Friend WithEvents buttonToClipboardFromDetailsFile As System.Windows.Forms.Button
    Friend WithEvents btnDisplaySignatureFile2 As System.Windows.Forms.Button
End Class
End Namespace
