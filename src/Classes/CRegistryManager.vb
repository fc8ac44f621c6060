' Maps integer codes to registry value names, and reads and writes those values as strings under
' the key that Modules.REGISTRY_FULL_KEY names in the current user's hive. GetInstance builds a
' single instance on first use. Its constructor first creates the CGeneralOptions that receives
' this manager, then fills the shared code-to-name dictionary. WriteInRegistry and
' ReadFromRegistry both turn the code into a name through that dictionary before touching the
' registry, so an unknown code never reaches it: the write does nothing and the read returns an
' empty string. EnuRegistryKey gives callers named codes with the same numbers.
Namespace Classes
Public Class CRegistryManager

    ''' <summary>
    ''' The codes of the registry values, as Modules.ModDefines numbers them.
    ''' </summary>
    Public Enum EnuRegistryKey
        ''' <summary>
        ''' Each member equals a Modules code that also has a dictionary entry, so CInt of any
        ''' member is a valid iValueNameCode. The stored value name comes from the dictionary, not
        ''' from the member name. For example, EnableSelfService is stored as SelfService and
        ''' ForceSerialPort as ForcePort.
        ''' </summary>
        InterfaceType = Modules.REG_VALUE_INTERFACE_TYPE
        POSIPAddress = Modules.REG_VALUE_POS_IP_ADDRESS
        TCPPortNumber = Modules.REG_VALUE_POS_TCP_PORT_NUMBER
        ForceSerialPort = Modules.REG_VALUE_FORCE_SERIAL_PORT_NUMBER
        SerialPortNumber = Modules.REG_VALUE_SERIAL_PORT_NUMBER
        KeepSerialPortOpen = Modules.REG_VALUE_KEEP_SERIAL_PORT_OPEN
        TranFileName = Modules.REG_VALUE_TRAN_FILE_NAME
        ShvaTimeString = Modules.REG_VALUE_SHVA_TIME
        TokenType = Modules.REG_VALUE_TOKEN_TYPE
        AskSignature = Modules.REG_VALUE_ASK_SIGNATURE
        UseSignatureServer = Modules.REG_VALUE_USE_SIGNATURE_SERVER
        SignatureServerType = Modules.REG_VALUE_SIGNATURE_SERVER_TYPE
        SignatureTimeout = Modules.REG_VALUE_SIGNATURE_TIMEOUT
        SignatureSendFullPan = Modules.REG_VALUE_SEND_FULL_PAN
        SignatureFormat = Modules.REG_VALUE_SIGNATURE_FORMAT
        SignatureFileType = Modules.REG_VALUE_SIGNATURE_FILE_TYPE
        EnableSelfService = Modules.REG_VALUE_SELF_SERVICE_FLAG
        AutoBuildUserDataField = Modules.REG_VALUE_AUTO_BUILD_USER_DATA_FIELD
        SmartSignature = Modules.REG_VALUE_SMART_SIGNATURE
        EnableHID = Modules.REG_VALUE_HID_ENABLED
        BlockIdleSwipe = Modules.REG_VALUE_BLOCK_IDLE_SWIPE
        SerialPortSpeed = Modules.REG_VALUE_SERIAL_PORT_SPEED
        SoftwareUpdateFolder = Modules.REG_VALUE_SOFTWARE_UPDATE_FILES_FOLDER
        Package_type = Modules.REG_VALUE_PACKAGE_TYPE
        PrinterName = Modules.REG_VALUE_PRINTER_NAME
        AutoPrintReceipt = Modules.REG_VALUE_AUTO_PRINT_RECEIPT
        AlertMessageBox = Modules.REG_VALUE_ALERT_MESSAGE_BOX
        CaspitPaymentServiceName = Modules.REG_VALUE_PAYMENT_SERVICE_NAME
        ListenerTCPAddress = Modules.REG_VALUE_IDLE_SWIPE_LISTENER
        TcpEnabled = Modules.REG_VALUE_IS_TCPSERVER_ENABLED
    End Enum
    'This class implements singelton design pattern
    'This class is used to read/write registry values.
    'It is used by CGeneralOptions class in order to implement option registry functions
    'Private constructor provides that this class only will instanciated in this class
    'Dictionary is used to hold registry value names and the corresponding value codes
    'Registry value names security by hidding them and using only integer encoding  

    Private Shared Property UniqueInstance As CRegistryManager = Nothing  'singleton instance
    ''' <summary>
    ''' Created once in the constructor and handed this manager before
    ''' PopulateRegistryValueDictionary has run. Until that call returns, the shared dictionary is
    ''' empty, so any read made through the manager yields an empty string and any write does
    ''' nothing.
    ''' </summary>
    Private ReadOnly _mCGeneralOptions As CGeneralOptions
    ''' <summary>
    ''' Shared and filled by the instance constructor with Add, so a second construction would throw
    ''' on the first duplicate code. The private constructor and GetInstance keep construction to
    ''' one.
    ''' </summary>
    Private Shared ReadOnly MDictRegistryValues As New Generic.Dictionary(Of Integer, String)
    Private Shared ReadOnly Property RegistryValuesDictionary() As Generic.Dictionary(Of Integer, String)
        Get
            Return MDictRegistryValues
        End Get
    End Property

    ''' <summary>
    ''' Creates the instance on the first call only. Every later call returns that same object, so
    ''' all callers share its options and its dictionary.
    ''' </summary>
    Public Shared Function GetInstance() As CRegistryManager
        If UniqueInstance Is Nothing Then
            UniqueInstance = New CRegistryManager
        End If
        Return UniqueInstance
    End Function

    Public ReadOnly Property GeneralOptions As CGeneralOptions
        Get
            Return _mCGeneralOptions
        End Get
    End Property

    Private Sub New()
        'This private constructor prevents instanciation outside of this class
        'The constructor populates the dictionary with the values:
        '   Registry value name
        '   Registry value code
        _mCGeneralOptions = New CGeneralOptions(Me)


        PopulateRegistryValueDictionary()
    End Sub

    ''' <summary>
    ''' Adds one entry per code with Dictionary.Add, which throws ArgumentException for a key
    ''' already present. The exception is not caught here, so a second call, or two Modules codes
    ''' with the same number, makes the constructor, and therefore GetInstance, fail. Returns 0
    ''' whenever it completes.
    ''' </summary>
    Public Function PopulateRegistryValueDictionary() As Integer
        'Registry value names constant definitions 
        Const ALERT_MESSAGE_BOX As String = "AlertMessageBox"
        Const ASK_SIGNATURE = "AskSignature"
        Const AUTO_BUILD_USER_DATA = "AutoBuildUserData"
        Const AUTO_PRINT_RECEIPT = "AutoPrintReceipt"
        Const BLOCK_IDLE_SWIPE = "BlockIdleSwipe"
        Const FORCE_PORT = "ForcePort"
        Const HID_ENABLED = "HIDEnabled"
        Const IDLE_SWIPE_LISTENER = "IdleSwipeListener"
        Const INTERFACE_TYPE = "InterfaceType"
        Const KEEP_SERIAL_OPEN = "KeepSerialOpen"
        Const PACKAGE_TYPE = "PackageType"
        Const EVTETEC_PAYMENT_SERVICE_NAME = "EvtetecPaymentServiceName"
        Const IP_ADDRESS = "IPAddress"
        Const TCP_PORT_NUMBER = "TCPPortNumber"
        Const PRINTER_NAME = "PrinterName"
        Const SELF_SERVICE = "SelfService"
        Const SEND_FULL_PAN = "SendFullPAN"
        Const SERIAL_PORT_NUMBER = "SerialPortNumber"
        Const SERIAL_PORT_SPEED = "SerialPortSpeed"
        Const SHVA_TIME = "ShvaTime"
        Const SIGNATURE_FILE_TYPE = "SignatureFileType"
        Const SIGNATURE_FORMAT = "SignatureFormat"
        Const SIGNATURE_SERVER_TYPE = "SignatureServerType"
        Const SIGNATURE_TIMEOUT = "SignatureTimeout"
        Const SMART_SIGNATURE = "SmartSignature"
        Const SOFTWARE_UPDATE_FILES_FOLDER = "SoftwareUpdateFilesFolder"
        Const TOKEN_TYPE = "TokenType"
        Const TRAN_FILE_NAME = "TranFileName"
        Const USER_DATA_COUNTER = "UserDataCounter"
        Const USE_SIGNATURE_SERVER = "UseSignatureServer"
        Const TCP_SERVER_ENABLED = "TcpServerEnabled"

        RegistryValuesDictionary.Add(Modules.REG_VALUE_ALERT_MESSAGE_BOX, ALERT_MESSAGE_BOX)
        RegistryValuesDictionary.Add(Modules.REG_VALUE_ASK_SIGNATURE, ASK_SIGNATURE)
        RegistryValuesDictionary.Add(Modules.REG_VALUE_AUTO_BUILD_USER_DATA_FIELD, AUTO_BUILD_USER_DATA)
        RegistryValuesDictionary.Add(Modules.REG_VALUE_AUTO_PRINT_RECEIPT, AUTO_PRINT_RECEIPT)
        RegistryValuesDictionary.Add(Modules.REG_VALUE_BLOCK_IDLE_SWIPE, BLOCK_IDLE_SWIPE)
        RegistryValuesDictionary.Add(Modules.REG_VALUE_FORCE_SERIAL_PORT_NUMBER, FORCE_PORT)
        RegistryValuesDictionary.Add(Modules.REG_VALUE_HID_ENABLED, HID_ENABLED)
        RegistryValuesDictionary.Add(Modules.REG_VALUE_IDLE_SWIPE_LISTENER, IDLE_SWIPE_LISTENER)
        RegistryValuesDictionary.Add(Modules.REG_VALUE_INTERFACE_TYPE, INTERFACE_TYPE)
        RegistryValuesDictionary.Add(Modules.REG_VALUE_KEEP_SERIAL_PORT_OPEN, KEEP_SERIAL_OPEN)
        RegistryValuesDictionary.Add(Modules.REG_VALUE_PACKAGE_TYPE, PACKAGE_TYPE)
        RegistryValuesDictionary.Add(Modules.REG_VALUE_PAYMENT_SERVICE_NAME, EVTETEC_PAYMENT_SERVICE_NAME)
        RegistryValuesDictionary.Add(Modules.REG_VALUE_POS_IP_ADDRESS, IP_ADDRESS)
        RegistryValuesDictionary.Add(Modules.REG_VALUE_POS_TCP_PORT_NUMBER, TCP_PORT_NUMBER)
        RegistryValuesDictionary.Add(Modules.REG_VALUE_PRINTER_NAME, PRINTER_NAME)
        RegistryValuesDictionary.Add(Modules.REG_VALUE_SELF_SERVICE_FLAG, SELF_SERVICE)
        RegistryValuesDictionary.Add(Modules.REG_VALUE_SEND_FULL_PAN, SEND_FULL_PAN)
        RegistryValuesDictionary.Add(Modules.REG_VALUE_SERIAL_PORT_NUMBER, SERIAL_PORT_NUMBER)
        RegistryValuesDictionary.Add(Modules.REG_VALUE_SERIAL_PORT_SPEED, SERIAL_PORT_SPEED)
        RegistryValuesDictionary.Add(Modules.REG_VALUE_SHVA_TIME, SHVA_TIME)
        RegistryValuesDictionary.Add(Modules.REG_VALUE_SIGNATURE_FILE_TYPE, SIGNATURE_FILE_TYPE)
        RegistryValuesDictionary.Add(Modules.REG_VALUE_SIGNATURE_FORMAT, SIGNATURE_FORMAT)
        RegistryValuesDictionary.Add(Modules.REG_VALUE_SIGNATURE_SERVER_TYPE, SIGNATURE_SERVER_TYPE)
        RegistryValuesDictionary.Add(Modules.REG_VALUE_SIGNATURE_TIMEOUT, SIGNATURE_TIMEOUT)
        RegistryValuesDictionary.Add(Modules.REG_VALUE_SMART_SIGNATURE, SMART_SIGNATURE)
        RegistryValuesDictionary.Add(Modules.REG_VALUE_SOFTWARE_UPDATE_FILES_FOLDER, SOFTWARE_UPDATE_FILES_FOLDER)
        RegistryValuesDictionary.Add(Modules.REG_VALUE_TOKEN_TYPE, TOKEN_TYPE)
        RegistryValuesDictionary.Add(Modules.REG_VALUE_TRAN_FILE_NAME, TRAN_FILE_NAME)
        ' This is the only entry with no EnuRegistryKey member, so callers reach it only by
        ' passing Modules.REG_VALUE_USER_DATA_COUNTER directly.
        RegistryValuesDictionary.Add(Modules.REG_VALUE_USER_DATA_COUNTER, USER_DATA_COUNTER)
        RegistryValuesDictionary.Add(Modules.REG_VALUE_USE_SIGNATURE_SERVER, USE_SIGNATURE_SERVER)
        RegistryValuesDictionary.Add(Modules.REG_VALUE_IS_TCPSERVER_ENABLED, TCP_SERVER_ENABLED)

        Return 0
    End Function

    ''' <summary>
    ''' Looks up the value name for the code and stores sValue as a string value under
    ''' REGISTRY_FULL_KEY. Any failure is swallowed, including a code missing from the dictionary
    ''' (KeyNotFoundException) or a registry access error. The result is 0 in every case, so callers
    ''' cannot tell a failed write from a good one.
    ''' </summary>
    Public Function WriteInRegistry(ByVal iValueNameCode As Integer, ByVal sValue As String) As Integer
        Try

            'Get the proper value name
            Dim sValueName As String = RegistryValuesDictionary(iValueNameCode)

            ' Create the key ("EvtetecEMVtester") as a subkey of CurrentUser
            My.Computer.Registry.CurrentUser.CreateSubKey(Modules.REGISTRY_SUB_KEY).Close()

            ' Set the value of the key
            My.Computer.Registry.SetValue(Modules.REGISTRY_FULL_KEY, sValueName, sValue)

        Catch ex As Exception
            'We do not need to handle any exception
        End Try
        Return 0
    End Function

    ''' <summary>
    ''' Resolves the code to a value name and reads it. Registry.GetValue returns sDefaultValue when
    ''' the key exists but the value does not, and Nothing when the key itself is missing. The If
    ''' operator turns that Nothing into sDefaultValue too, so both cases yield the default. CStr
    ''' turns a stored number into text; for example, a DWORD of 1 reads as "1".
    ''' </summary>
    Public Function ReadFromRegistry(ByVal iValueNameCode As Integer, ByVal sDefaultValue As String) As String

        Dim sValue As String = ""
        Try
            'Get the proper value name
            Dim sValueName As String = RegistryValuesDictionary(iValueNameCode)

            'Read from registry
            sValue = CStr(If(My.Computer.Registry.GetValue(Modules.REGISTRY_FULL_KEY, sValueName, sDefaultValue), sDefaultValue))
            ' Assigning to the function name sets the result without leaving, so control passes
            ' End Try and the function returns sValue.
            ReadFromRegistry = sValue

        Catch ex As Exception
            ' An unknown code, or any read or conversion error, gives an empty string rather than
            ' sDefaultValue.
            Return ""
        End Try
    End Function

    Public Function ReadFromRegistry(ByVal iValueNameCode As Integer) As String
        Try

            ' Same as the two-argument overload with an empty default, so a missing value and an
            ' unknown code both come back as an empty string.
            Return ReadFromRegistry(iValueNameCode, "")
        Catch ex As Exception
            Return ""
        End Try
    End Function
End Class
End Namespace
