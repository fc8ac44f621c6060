Namespace Forms
Partial Class FrmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents txtAmount As System.Windows.Forms.TextBox
    Friend WithEvents LabelAmount As System.Windows.Forms.Label
    Friend WithEvents TabCommunication As System.Windows.Forms.TabPage
    Friend WithEvents grpConnection As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cboDeviceType As System.Windows.Forms.ComboBox
    Friend WithEvents btnXmlViewer As System.Windows.Forms.Button
    Friend WithEvents txtTCPPortNumber As System.Windows.Forms.TextBox
    Friend WithEvents lblTCPPortNumber As System.Windows.Forms.Label
    Friend WithEvents txtIPAddress As System.Windows.Forms.TextBox
    Friend WithEvents lblIPAddress As System.Windows.Forms.Label
    Friend WithEvents lblSerialPortComment As System.Windows.Forms.Label
    Friend WithEvents btnRefreshSerialPorts As System.Windows.Forms.Button
    Friend WithEvents lblSerialPort As System.Windows.Forms.Label
    Friend WithEvents cboPorts As System.Windows.Forms.ComboBox
    Friend WithEvents TabLog As System.Windows.Forms.TabPage
    Friend WithEvents MyStatusStrip As System.Windows.Forms.StatusStrip
    Friend WithEvents StatusBarTerminalId As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents txtTransactionId As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents TabMoreFields As System.Windows.Forms.TabPage
    Friend WithEvents StatusBarInterface As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents StatusBarDevice As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents StatusBarLog As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lstLog As System.Windows.Forms.ListBox
    Friend WithEvents ButtonClearLog As System.Windows.Forms.Button
    Friend WithEvents StatusBarProgressBar As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents TabTRANParser As System.Windows.Forms.TabPage
    Friend WithEvents chkDeleteFetchedFileAutomatically As System.Windows.Forms.CheckBox
    Friend WithEvents TabSerialBuffer As System.Windows.Forms.TabPage
    Friend WithEvents txtSerialReceivedBuffer As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents TabSignature As System.Windows.Forms.TabPage
    Friend WithEvents picSignature1 As System.Windows.Forms.PictureBox
    Friend WithEvents btnBrowseSignatureFile As System.Windows.Forms.Button
    Friend WithEvents btnClearSignatureDisplay1 As System.Windows.Forms.Button
    Friend WithEvents btnDisplaySignatureFile1 As System.Windows.Forms.Button
    Friend WithEvents txtSignatureFilename1 As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents TabSimple As System.Windows.Forms.TabPage
    Friend WithEvents txtSignaturePoints1 As System.Windows.Forms.TextBox
    Friend WithEvents txtFinalSignaturePoints1 As System.Windows.Forms.TextBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents cboSerialPortSpeed As System.Windows.Forms.ComboBox
    Friend WithEvents MyOpenFolderDialog As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents textBoxOrdinalRecord As System.Windows.Forms.TextBox
    Friend WithEvents labelBoxOrdinalRecord As System.Windows.Forms.Label
    Friend WithEvents MyTabControl As System.Windows.Forms.TabControl
    Friend WithEvents grbPrint As System.Windows.Forms.GroupBox
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents comboBox_Mti_Language As System.Windows.Forms.ComboBox
    Friend WithEvents CaspitPCLToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StartToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StopToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatusBarWithMonitor As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents txtResponse As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents LastTransactionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
End Namespace
