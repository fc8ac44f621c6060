Imports CaspitPayment.CaspitPaymentLib.CEnums
Imports SmartRetailTester.Classes.CEnums

Namespace Classes
''' <summary>
''' General Options entered from the geneal options form
''' Wil be saved to registry
''' </summary>
Public Class CGeneralOptions

  ''' <summary>
  ''' Is the terminal connected to TCP
  ''' </summary>
  Public Property IsTcpEnabled As Boolean

  ''' <summary>
  ''' The registry manager given in the c'tor
  ''' </summary>
  Private ReadOnly _pRegistryManager As CRegistryManager

  ''' <summary>
  ''' The terminal id
  ''' </summary>
  Public Property TerminalId As String

  ''' <summary>
  ''' the COM port
  ''' </summary>
  Public Property Port As String

  ''' <summary>
  ''' The IP address to the terminal
  ''' </summary>
  Public Property IpAddress As String

  ''' <summary>
  ''' The type of interface to connect to the terminal
  ''' </summary>
  Public Property InterfaceType As EnuInterface

  ''' <summary>
  ''' IP Address of the POS
  ''' </summary>
  Public Property POSIPAddress As String

  ''' <summary>
  ''' The port number of the TCP connection
  ''' </summary>
  Public Property TCPPortNumber As Integer

  ''' <summary>
  ''' Force aserial port number
  ''' </summary>
  Public Property ForceSerialPortNumber As Boolean

  ''' <summary>
  ''' Serial port number
  ''' </summary>
  Public Property SerialPortNumber As Double

  ''' <summary>
  ''' keep serial port open so won't close it in process is done
  ''' </summary>
  Public Property KeepSerialPortOpen As Boolean

  ''' <summary>
  ''' The name of the transaction file
  ''' </summary>
  Public Property TranFileName As String

  ''' <summary>
  ''' Whether the TCP server is enabled
  ''' </summary>
  Public Property IsTCPServerEnabled As Boolean

  ''' <summary>
  ''' The shva time string
  ''' </summary>
  Public Property ShvaTime As String

  ''' <summary>
  ''' Token type to be used
  ''' </summary>
  Public Property TokenType As EnuTokenType

  ''' <summary>
  ''' Ask signature option
  ''' </summary>
  Public Property AskSignature As Boolean

  ''' <summary>
  ''' Use the signature server, which will send the signature to the terminal
  ''' </summary>
  Public Property UseSignatureServer As Boolean

  ''' <summary>
  ''' The type of the signature server
  ''' </summary>
  Public Property SignatureServerType As EnuSignatureServerType

  ''' <summary>
  ''' The timeout to wait for the signature server
  ''' </summary>
  Public Property SignatureTimeout As Integer

  ''' <summary>
  ''' Indicates whether to send the whole PAN in the callback
  ''' </summary>
  Public Property SendFullPAN As Boolean

  ''' <summary>
  ''' The signature format
  ''' </summary>
  Public Property SignatureFormat As EnuSignatureType

  ''' <summary>
  ''' The signature file type to retrieve from the signature server
  ''' </summary>
  Public Property SignatureFileType As EnuSignatureFileType

  ''' <summary>
  ''' Enable self service flag
  ''' </summary>
  Public Property SelfServiceEnabled As Boolean

  ''' <summary>
  ''' Auto build user data field - need to add additional info in the userdata field automaticly
  ''' </summary>
  Public Property AutoBuildUserDataField As Boolean

  ''' <summary>
  ''' Enable HID reader - so will detect PAN even if not REOS
  ''' </summary>
  Public Property HIDEnabled As Boolean

  ''' <summary>
  ''' Whether the terminal blocks an idle swipe during a transaction 
  ''' </summary>
  Public Property BlockIdleSwipe As Boolean

  ''' <summary>
  ''' the serial port speed
  ''' </summary>
  Public Property SerialPortSpeed As EnuSerialPortSpeed

  ''' <summary>
  ''' The folder where the terminal is to run for screens etc
  ''' </summary>
  Public Property SoftwareUpdateFolder As String

  ''' <summary>
  ''' Smart signature - will determine what to get
  ''' </summary>
  Public Property SmartSignature As Boolean


  ''' <summary>
  ''' The format of packages in the queue
  ''' </summary>
  Public Property PackageType As EnuPackageType

  ''' <summary>
  ''' Printer name
  ''' </summary>
  Public Property PrinterName As String

  ''' <summary>
  ''' Whether to auto print receipts or return then to caller
  ''' </summary>
  Public Property AutoPrintReceipt As Boolean

  ''' <summary>
  ''' Indicates whether to display a message box in the case of an exception
  ''' </summary>
  Public Property AlertMessageBox As Boolean

  ''' <summary>
  ''' The name of the service
  ''' </summary>
  Public Property CaspitPaymentServiceName As String

  ''' <summary>
  ''' the idle swipe listener
  ''' </summary>
  Public Property IdleSwipeListener As String


  ''' <summary>
  ''' The registry manager
  ''' </summary>
  Private ReadOnly Property RegistryManager As CRegistryManager
    Get
      Return _pRegistryManager
    End Get
  End Property

  ''' <summary>
  ''' General Options c'tor
  ''' </summary>
  Public Sub New(pRegistryManager As CRegistryManager)
    ' Both methods call the manager without checking it, so it must not be Nothing.
    _pRegistryManager = pRegistryManager
  End Sub

  ''' <summary>
  ''' Save the user options to registry
  ''' </summary>
  Public Function SaveAllOptionsInRegistry() As Integer

    ' Writes every option as text, so the load must parse each one back. Flags are written as "1"
    ' or "0", and enums as their integer value. Always returns 0.
    RegistryManager.WriteInRegistry(CRegistryManager.EnuRegistryKey.ListenerTCPAddress, IdleSwipeListener)

    ' The integer is stored as text, for example "2" rather than the enum name.
    RegistryManager.WriteInRegistry(CRegistryManager.EnuRegistryKey.InterfaceType, CInt(Me.InterfaceType).ToString())
    RegistryManager.WriteInRegistry(CRegistryManager.EnuRegistryKey.POSIPAddress, POSIPAddress)
    RegistryManager.WriteInRegistry(CRegistryManager.EnuRegistryKey.TCPPortNumber, TCPPortNumber.ToString())

    Dim str As String
    ' The "1" or "0" form must match the comparisons in LoadAllOptionsFromRegistry, which test for
    ' these exact strings.
    If ForceSerialPortNumber Then
      str = "1"
    Else
      str = "0"
    End If
    RegistryManager.WriteInRegistry(CRegistryManager.EnuRegistryKey.ForceSerialPort, str)
    ' Double.ToString uses the current culture, so a fractional value may be written with a comma.
    ' The load reads this value with Val, which only accepts a dot.
    RegistryManager.WriteInRegistry(CRegistryManager.EnuRegistryKey.SerialPortNumber, SerialPortNumber.ToString())
    If KeepSerialPortOpen Then
      str = "1"
    Else
      str = "0"
    End If
    RegistryManager.WriteInRegistry(CRegistryManager.EnuRegistryKey.KeepSerialPortOpen, str)
    RegistryManager.WriteInRegistry(CRegistryManager.EnuRegistryKey.TranFileName, TranFileName)
    If Me.IsTcpEnabled Then
      str = "1"
    Else
      str = "0"
    End If
    RegistryManager.WriteInRegistry(CRegistryManager.EnuRegistryKey.TcpEnabled, str)
    RegistryManager.WriteInRegistry(CRegistryManager.EnuRegistryKey.ShvaTimeString, ShvaTime)

    ' The integer form must match the "1" test in the load. Any other saved number comes back as
    ' None.
    RegistryManager.WriteInRegistry(CRegistryManager.EnuRegistryKey.TokenType, CStr(CType(TokenType, Integer)))
    If AskSignature Then
      str = "1"
    Else
      str = "0"
    End If
    RegistryManager.WriteInRegistry(CRegistryManager.EnuRegistryKey.AskSignature, str)
    If Me.UseSignatureServer Then
      str = "1"
    Else
      str = "0"
    End If
    RegistryManager.WriteInRegistry(CRegistryManager.EnuRegistryKey.UseSignatureServer, str)

    RegistryManager.WriteInRegistry(CRegistryManager.EnuRegistryKey.SignatureServerType, CStr(CType(SignatureServerType, Integer)))

    RegistryManager.WriteInRegistry(CRegistryManager.EnuRegistryKey.SignatureTimeout, SignatureTimeout.ToString())
    If Me.SendFullPAN Then
      str = "1"
    Else
      str = "0"
    End If
    RegistryManager.WriteInRegistry(CRegistryManager.EnuRegistryKey.SignatureSendFullPan, str)

    RegistryManager.WriteInRegistry(CRegistryManager.EnuRegistryKey.SignatureFormat, CStr(CType(SignatureFormat, Integer)))
    RegistryManager.WriteInRegistry(CRegistryManager.EnuRegistryKey.SignatureFileType, CStr(CType(SignatureFileType, Integer)))

    If Me.SelfServiceEnabled Then
      str = "1"
    Else
      str = "0"
    End If
    RegistryManager.WriteInRegistry(CRegistryManager.EnuRegistryKey.EnableSelfService, str)
    If AutoBuildUserDataField Then
      str = "1"
    Else
      str = "0"
    End If
    RegistryManager.WriteInRegistry(CRegistryManager.EnuRegistryKey.AutoBuildUserDataField, str)
    If Me.SmartSignature Then
      str = "1"
    Else
      str = "0"
    End If
    RegistryManager.WriteInRegistry(CRegistryManager.EnuRegistryKey.SmartSignature, str)
    If Me.HIDEnabled Then
      str = "1"
    Else
      str = "0"
    End If
    RegistryManager.WriteInRegistry(CRegistryManager.EnuRegistryKey.EnableHID, str)
    If BlockIdleSwipe Then
      str = "1"
    Else
      str = "0"
    End If
    RegistryManager.WriteInRegistry(CRegistryManager.EnuRegistryKey.BlockIdleSwipe, str)
    RegistryManager.WriteInRegistry(CRegistryManager.EnuRegistryKey.SerialPortSpeed, CStr(CType(SerialPortSpeed, Integer)))
    RegistryManager.WriteInRegistry(CRegistryManager.EnuRegistryKey.SoftwareUpdateFolder, SoftwareUpdateFolder)
    ' CStr on an enum gives its number, not its name, so the load compares against "0".
    RegistryManager.WriteInRegistry(CRegistryManager.EnuRegistryKey.Package_type, CStr(PackageType))
    RegistryManager.WriteInRegistry(CRegistryManager.EnuRegistryKey.PrinterName, PrinterName)
    If AutoPrintReceipt Then
      str = "1"
    Else
      str = "0"
    End If
    RegistryManager.WriteInRegistry(CRegistryManager.EnuRegistryKey.AutoPrintReceipt, str)
    ' IIf evaluates both branches and returns Object. This is harmless here because both branches
    ' are constant strings.
    str = IIf(AlertMessageBox, "1", "0")
    RegistryManager.WriteInRegistry(CRegistryManager.EnuRegistryKey.AlertMessageBox, str)
    RegistryManager.WriteInRegistry(CRegistryManager.EnuRegistryKey.CaspitPaymentServiceName, CaspitPaymentServiceName)

    Return 0
  End Function

  ''' <summary>
  ''' Reads every option back from the registry. Each branch chooses its own default for a missing
  ''' or unrecognised value, so the defaults are not uniform across options. Always returns 0.
  ''' </summary>
  Public Function LoadAllOptionsFromRegistry() As Integer
    Dim str As String
    str = RegistryManager.ReadFromRegistry(CRegistryManager.EnuRegistryKey.CaspitPaymentServiceName)
    ' IIf returns Object, and the property takes it through implicit conversion. A null or empty
    ' value falls back to "CaspitPaymentService".
    CaspitPaymentServiceName = IIf(String.IsNullOrEmpty(str), "CaspitPaymentService", str)
    str = RegistryManager.ReadFromRegistry(CRegistryManager.EnuRegistryKey.ListenerTCPAddress)
    ' The default keeps the address and port in one string separated by "/".
    IdleSwipeListener = IIf(String.IsNullOrEmpty(str), "127.0.0.1/1200", str)
    str = RegistryManager.ReadFromRegistry(CRegistryManager.EnuRegistryKey.TCPPortNumber)
    ' IIf returns a String here, which is converted implicitly to Integer. An empty value gives
    ' 32123.
    TCPPortNumber = IIf(String.IsNullOrEmpty(str), "32123", str)
    str = RegistryManager.ReadFromRegistry(CRegistryManager.EnuRegistryKey.InterfaceType)
    InterfaceType = IIf(String.IsNullOrEmpty(str), EnuInterface.InterfacePCL, str)
    ' There is no default here, so whatever the registry returns is stored as it is.
    POSIPAddress = RegistryManager.ReadFromRegistry(CRegistryManager.EnuRegistryKey.POSIPAddress)

    ' An empty value gives port 32123, and any text that is not a whole number makes CInt throw.
    ' The port loaded here is the one that stands after the load.
    str = RegistryManager.ReadFromRegistry(CRegistryManager.EnuRegistryKey.TCPPortNumber)
    If str.Length > 0 Then
      TCPPortNumber = CInt(str)
    Else
      TCPPortNumber = 32123
    End If

    str = RegistryManager.ReadFromRegistry(CRegistryManager.EnuRegistryKey.ForceSerialPort)
    ' Only "0" clears this flag. Any other text, including an empty value, sets it to True.
    ' EnableSelfService, AutoBuildUserDataField and EnableHID follow the same rule. The other
    ' flags are True only for "1".
    If str = "0" Then
      ForceSerialPortNumber = False
    Else
      ForceSerialPortNumber = True
    End If

    ' Val reads the leading number and ignores the rest. For example, "5" gives 5 and "COM3" gives
    ' 0. Bad text gives 0 here and never throws.
    SerialPortNumber = Val(RegistryManager.ReadFromRegistry(CRegistryManager.EnuRegistryKey.SerialPortNumber))
    str = RegistryManager.ReadFromRegistry(CRegistryManager.EnuRegistryKey.KeepSerialPortOpen)
    If str = "0" Then
      KeepSerialPortOpen = False
    Else
      KeepSerialPortOpen = True
    End If
    TranFileName = RegistryManager.ReadFromRegistry(CRegistryManager.EnuRegistryKey.TranFileName)

    str = RegistryManager.ReadFromRegistry(CRegistryManager.EnuRegistryKey.TcpEnabled)
    If str = "1" Then
      IsTcpEnabled = True
    Else
      IsTcpEnabled = False
    End If

    ShvaTime = RegistryManager.ReadFromRegistry(CRegistryManager.EnuRegistryKey.ShvaTimeString)
    str = RegistryManager.ReadFromRegistry(CRegistryManager.EnuRegistryKey.TokenType)
    ' Only "1" selects DUKPT. Any other text, including the number of another token type, loads as
    ' None.
    If str = "1" Then
      TokenType = EnuTokenType.TokenTypeDUKPT
    Else
      TokenType = EnuTokenType.TokenTypeNone
    End If

    str = RegistryManager.ReadFromRegistry(CRegistryManager.EnuRegistryKey.AskSignature)
    If str = "0" Then
      AskSignature = False
    ElseIf str = "1" Then
      AskSignature = True
    Else
      AskSignature = False
    End If

    str = RegistryManager.ReadFromRegistry(CRegistryManager.EnuRegistryKey.UseSignatureServer)
    If str = "1" Then
      UseSignatureServer = True
    Else
      UseSignatureServer = False
    End If

    str = RegistryManager.ReadFromRegistry(CRegistryManager.EnuRegistryKey.SignatureServerType)

    ' Text other than "0" or "1" gives SigServerTypeUnknown rather than raising an error.
    If str = "0" Then
      SignatureServerType = EnuSignatureServerType.SigServerTypeBitmap
    ElseIf str = "1" Then
      SignatureServerType = EnuSignatureServerType.SigServerTypeVector
    Else
      SignatureServerType = EnuSignatureServerType.SigServerTypeUnknown
    End If
    ' Val returns a Double and CInt rounds it to the nearest even value on a tie. For example,
    ' "30" gives 30, "30.6" gives 31, "30.5" gives 30, and an empty value gives 0.
    SignatureTimeout = CInt(Val(RegistryManager.ReadFromRegistry(CRegistryManager.EnuRegistryKey.SignatureTimeout)))
    str = RegistryManager.ReadFromRegistry(CRegistryManager.EnuRegistryKey.SignatureSendFullPan)
    If str = "0" Then
      SendFullPAN = False
    ElseIf str = "1" Then
      SendFullPAN = True
    Else
      SendFullPAN = False
    End If

    str = RegistryManager.ReadFromRegistry(CRegistryManager.EnuRegistryKey.SignatureFormat)
    ' The save writes the enum's integer, so these cases match only while the enum's numbering
    ' stays 0, 1 and 2.
    Select Case str
      Case "0"
        SignatureFormat = EnuSignatureType.SignatureTypeBitmap
      Case "1"
        SignatureFormat = EnuSignatureType.SignatureTypeVector
      Case "2"
        SignatureFormat = EnuSignatureType.SignatureTypeNative
      Case Else
        SignatureFormat = EnuSignatureType.SignatureTypeUnknown
    End Select

    str = RegistryManager.ReadFromRegistry(CRegistryManager.EnuRegistryKey.SignatureFileType)
    ' Only "0" selects ASCII. Any other text, including an empty value, gives Binary.
    If str = "0" Then
      SignatureFileType = EnuSignatureFileType.SignatureFileTypeASCII
    Else
      SignatureFileType = EnuSignatureFileType.SignatureFileTypeBinary
    End If
    str = RegistryManager.ReadFromRegistry(CRegistryManager.EnuRegistryKey.EnableSelfService)
    If str = "0" Then
      SelfServiceEnabled = False
    Else
      SelfServiceEnabled = True
    End If
    str = RegistryManager.ReadFromRegistry(CRegistryManager.EnuRegistryKey.AutoBuildUserDataField)
    If str = "0" Then
      AutoBuildUserDataField = False
    Else
      AutoBuildUserDataField = True
    End If
    str = RegistryManager.ReadFromRegistry(CRegistryManager.EnuRegistryKey.SmartSignature)
    SmartSignature = (str = "1")
    str = RegistryManager.ReadFromRegistry(CRegistryManager.EnuRegistryKey.EnableHID)
    If str = "0" Then
      HIDEnabled = False
    Else
      HIDEnabled = True
    End If
    str = RegistryManager.ReadFromRegistry(CRegistryManager.EnuRegistryKey.BlockIdleSwipe)
    If str = "1" Then
      BlockIdleSwipe = True
    Else
      BlockIdleSwipe = False
    End If

    str = RegistryManager.ReadFromRegistry(CRegistryManager.EnuRegistryKey.SerialPortSpeed)
    ' The cases are the indexes 0 to 4 of the speed list. Any other text falls back to 9600.
    Select Case str
      Case "0"
        SerialPortSpeed = EnuSerialPortSpeed.SerialSpeed9600
      Case "1"
        SerialPortSpeed = EnuSerialPortSpeed.SerialSpeed19200
      Case "2"
        SerialPortSpeed = EnuSerialPortSpeed.SerialSpeed38400
      Case "3"
        SerialPortSpeed = EnuSerialPortSpeed.SerialSpeed57600
      Case "4"
        SerialPortSpeed = EnuSerialPortSpeed.SerialSpeed115200
      Case Else
        SerialPortSpeed = EnuSerialPortSpeed.SerialSpeed9600
    End Select

    SoftwareUpdateFolder = RegistryManager.ReadFromRegistry(CRegistryManager.EnuRegistryKey.SoftwareUpdateFolder)

    str = RegistryManager.ReadFromRegistry(CRegistryManager.EnuRegistryKey.Package_type)
    ' Only "0" gives XML. Any other text, including an empty value, gives JSON.
    Select Case str
      Case "0"
        PackageType = EnuPackageType.XML
      Case Else
        PackageType = EnuPackageType.JSON
    End Select

    PrinterName = RegistryManager.ReadFromRegistry(CRegistryManager.EnuRegistryKey.PrinterName)

    str = RegistryManager.ReadFromRegistry(CRegistryManager.EnuRegistryKey.AutoPrintReceipt)
    AutoPrintReceipt = str = "1"

    Dim sAlertMessageBox = RegistryManager.ReadFromRegistry(CRegistryManager.EnuRegistryKey.AlertMessageBox)
    ' A missing value is treated as "0", so message boxes stay off by default.
    If (String.IsNullOrEmpty(sAlertMessageBox)) Then
      sAlertMessageBox = "0"
    End If

    AlertMessageBox = sAlertMessageBox = "1"

    Return 0
  End Function
End Class
End Namespace
