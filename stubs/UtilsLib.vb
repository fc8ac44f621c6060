' Replacement for UtilsLib, the outside utility library (not available): the program's ini file
' and a few string helpers, with only the members the program calls.
Imports System.IO
Imports System.Text

Namespace UtilsLib
    Public Class UtilsL

        ''' <summary>
        ''' The settings the program keeps in its ini file. Some settings go by two names; KeyName
        ''' gives both the same entry.
        ''' </summary>
        Public Enum ConfigIniType
            CONFIG_INI_TYPE_DIR_CONFIG
            CONFIG_INI_TYPE_DIR_DATA
            CONFIG_INI_TYPE_TERMINAL_IP
            CONFIG_INI_TYPE_TERMINAL_PORT
            Cardo
            CaspitPaymentPort
            CaspitPaymentPortName
            CaspitPaymentService
            CaspitSignatureOutputFolder
            EnableTranSteps
            InterfaceType
            IpAddress
            IpPort
            Log
            LogEnabled
            LogoPath
            Logo_gif
            Pos
            QaPath
            Receipt_txt
            RenameXMLFile
            SerialNumber
            ShvaComIp
            TerminalId
            TerminalNumber
            TesterData
            TimeoutInSeconds
            TransactionTimeout
            UsbCOMPort
            UsbComPortIndex
            UsbComPortName
            UsbComPortNo
            VirtualFieldInThirdLine
            nn1Signature
        End Enum

        ''' <summary>
        ''' The program's folder: the ini file and the relative folders of its settings are there.
        ''' </summary>
        Private Shared ReadOnly ProgramFolder As String = Path.GetDirectoryName(GetType(UtilsL).Assembly.Location)

        Public Shared ReadOnly IniFile As String = Path.Combine(ProgramFolder, "SmartRetailTester.ini")

        Private Const Section As String = "Settings"

        Private Shared ReadOnly Folders As ConfigIniType() = {ConfigIniType.CONFIG_INI_TYPE_DIR_CONFIG, ConfigIniType.CONFIG_INI_TYPE_DIR_DATA,
            ConfigIniType.TesterData, ConfigIniType.QaPath, ConfigIniType.nn1Signature, ConfigIniType.CaspitSignatureOutputFolder,
            ConfigIniType.Pos, ConfigIniType.Receipt_txt, ConfigIniType.Logo_gif, ConfigIniType.RenameXMLFile}

        Private Shared Function KeyName(type As ConfigIniType) As String
            Select Case type
                Case ConfigIniType.LogEnabled : type = ConfigIniType.Log
                Case ConfigIniType.TransactionTimeout : type = ConfigIniType.TimeoutInSeconds
                Case ConfigIniType.IpAddress : type = ConfigIniType.CONFIG_INI_TYPE_TERMINAL_IP
                Case ConfigIniType.IpPort : type = ConfigIniType.CONFIG_INI_TYPE_TERMINAL_PORT
                Case ConfigIniType.TerminalNumber : type = ConfigIniType.TerminalId
                Case ConfigIniType.UsbCOMPort : type = ConfigIniType.UsbComPortNo
                Case ConfigIniType.InterfaceType : type = ConfigIniType.CaspitPaymentService
                Case ConfigIniType.RenameXMLFile : type = ConfigIniType.QaPath
            End Select
            Return type.ToString()
        End Function

        ''' <summary>
        ''' For a folder setting, value is a file name and the result is its full path in that
        ''' folder. For any other setting an empty value reads it, and a value stores it.
        ''' </summary>
        Public Shared Function ConfigIniValue(type As ConfigIniType, value As String) As String
            Dim key As String = KeyName(type)
            If Array.IndexOf(Folders, type) >= 0 Then
                Dim folder As String = Path.Combine(ProgramFolder, ReadIni(key))
                Directory.CreateDirectory(folder)
                Return Path.Combine(folder, If(value, ""))
            End If
            If String.IsNullOrEmpty(value) Then Return ReadIni(key)
            WriteIni(key, value)
            Return value
        End Function

        Private Shared Function ReadLines() As List(Of String)
            If Not File.Exists(IniFile) Then Return New List(Of String)({"[" & Section & "]"})
            Return New List(Of String)(File.ReadAllLines(IniFile))
        End Function

        Private Shared Function FindKey(lines As List(Of String), key As String) As Integer
            For i As Integer = 0 To lines.Count - 1
                Dim eq As Integer = lines(i).IndexOf("="c)
                If eq > 0 AndAlso String.Equals(lines(i).Substring(0, eq).Trim(), key, StringComparison.OrdinalIgnoreCase) Then Return i
            Next
            Return -1
        End Function

        Private Shared Function ReadIni(key As String) As String
            SyncLock Section
                Dim lines As List(Of String) = ReadLines()
                Dim i As Integer = FindKey(lines, key)
                If i < 0 Then Return ""
                Return lines(i).Substring(lines(i).IndexOf("="c) + 1).Trim()
            End SyncLock
        End Function

        Private Shared Sub WriteIni(key As String, value As String)
            SyncLock Section
                Dim lines As List(Of String) = ReadLines()
                Dim i As Integer = FindKey(lines, key)
                If i < 0 Then lines.Add(key & "=" & value) Else lines(i) = key & "=" & value
                File.WriteAllLines(IniFile, lines)
            End SyncLock
        End Sub

        ''' <summary>
        ''' The leading number of the text, 0 when there is none.
        ''' </summary>
        Public Shared Function NumberString(value As Object) As Integer
            If value Is Nothing OrElse IsDBNull(value) Then Return 0
            Return CInt(Fix(Val(CStr(value))))
        End Function

        ''' <summary>
        ''' The text between the first startTag and the next endTag after it; "" when either is absent.
        ''' </summary>
        Public Shared Function GetStringBetweenTwoStrings(text As String, startTag As String, endTag As String) As String
            If String.IsNullOrEmpty(text) Then Return ""
            Dim start As Integer = text.IndexOf(startTag, StringComparison.Ordinal)
            If start < 0 Then Return ""
            start += startTag.Length
            Dim [end] As Integer = text.IndexOf(endTag, start, StringComparison.Ordinal)
            If [end] < 0 Then Return ""
            Return text.Substring(start, [end] - start)
        End Function

        ''' <summary>
        ''' Replaces again until oldValue no longer occurs, so "   " with "  " -> " " becomes " ".
        ''' </summary>
        Public Shared Function ReplaceAll(text As String, oldValue As String, newValue As String) As String
            If String.IsNullOrEmpty(text) OrElse newValue.Contains(oldValue) Then Return If(text, "").Replace(oldValue, newValue)
            Do While text.Contains(oldValue)
                text = text.Replace(oldValue, newValue)
            Loop
            Return text
        End Function

        ''' <summary>
        ''' Deletes the files that the ini's DeleteOnStartAndOnClose entry names (';'-separated, in
        ''' the data folder).
        ''' </summary>
        Public Shared Sub DeleteOnStartAndOnClose()
            For Each name As String In ReadIni("DeleteOnStartAndOnClose").Split(";"c)
                If name.Trim() = "" Then Continue For
                Dim file As String = ConfigIniValue(ConfigIniType.CONFIG_INI_TYPE_DIR_DATA, name.Trim())
                If IO.File.Exists(file) Then IO.File.Delete(file)
            Next
        End Sub
    End Class
End Namespace
