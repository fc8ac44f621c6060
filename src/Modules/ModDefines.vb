' Shared constants: registry location, numeric option identifiers, tags, limits, defaults and
' fixed strings.
Namespace Modules
Module ModDefines

    ''' <summary>
    ''' REGISTRY_FULL_KEY is built from this, so renaming here moves both. The result is
    ''' HKEY_CURRENT_USER\EvtetecEMVtester.
    ''' </summary>
    Public Const REGISTRY_SUB_KEY As String = "EvtetecEMVtester"
    Public Const REGISTRY_FULL_KEY As String = "HKEY_CURRENT_USER\" & REGISTRY_SUB_KEY

    ''' <summary>
    ''' Option identifiers are distinct integers from 3 to 36, with 10, 34 and 35 unassigned here. A
    ''' new identifier should take an unused number.
    ''' </summary>
    Public Const REG_VALUE_INTERFACE_TYPE As Int32 = 3
    Public Const REG_VALUE_POS_IP_ADDRESS As Int32 = 4
    Public Const REG_VALUE_POS_TCP_PORT_NUMBER As Int32 = 5
    Public Const REG_VALUE_FORCE_SERIAL_PORT_NUMBER As Int32 = 6
    Public Const REG_VALUE_SERIAL_PORT_NUMBER As Int32 = 7
    Public Const REG_VALUE_KEEP_SERIAL_PORT_OPEN As Int32 = 8
    Public Const REG_VALUE_TRAN_FILE_NAME As Int32 = 9
    Public Const REG_VALUE_SHVA_TIME As Int32 = 11
    Public Const REG_VALUE_TOKEN_TYPE As Int32 = 12
    Public Const REG_VALUE_ASK_SIGNATURE As Int32 = 13
    Public Const REG_VALUE_USE_SIGNATURE_SERVER As Int32 = 14
    Public Const REG_VALUE_SIGNATURE_SERVER_TYPE As Int32 = 15
    Public Const REG_VALUE_SIGNATURE_TIMEOUT As Int32 = 16
    Public Const REG_VALUE_SEND_FULL_PAN As Int32 = 17
    Public Const REG_VALUE_SIGNATURE_FORMAT As Int32 = 18
    Public Const REG_VALUE_SIGNATURE_FILE_TYPE As Int32 = 19
    Public Const REG_VALUE_SELF_SERVICE_FLAG As Int32 = 20
    Public Const REG_VALUE_AUTO_BUILD_USER_DATA_FIELD As Int32 = 21
    Public Const REG_VALUE_USER_DATA_COUNTER As Int32 = 22
    Public Const REG_VALUE_SMART_SIGNATURE As Int32 = 23
    Public Const REG_VALUE_HID_ENABLED As Int32 = 24
    Public Const REG_VALUE_BLOCK_IDLE_SWIPE As Int32 = 25
    Public Const REG_VALUE_SERIAL_PORT_SPEED As Int32 = 26
    Public Const REG_VALUE_SOFTWARE_UPDATE_FILES_FOLDER As Int32 = 27
    Public Const REG_VALUE_PACKAGE_TYPE As Int32 = 28

    Public Const REG_VALUE_PRINTER_NAME As Int32 = 29

    Public Const REG_VALUE_AUTO_PRINT_RECEIPT As Int32 = 30
    Public Const REG_VALUE_ALERT_MESSAGE_BOX As Int32 = 31
    Public Const REG_VALUE_PAYMENT_SERVICE_NAME As Int32 = 32
    Public Const REG_VALUE_IDLE_SWIPE_LISTENER As Int32 = 33
    Public Const REG_VALUE_IS_TCPSERVER_ENABLED As Int32 = 36

    Public Const TAG_INT_IN_CARD_NUMBER As String = "B"
    Public Const TAG_INT_IN_AMOUNT As String = "C"

    ''' <summary>
    ''' Upper bound of 10000 entries for the log list box.
    ''' </summary>
    Public Const MAX_ITEMS_FOR_LOG_LISTBOX As Integer = 10000
    ''' <summary>
    ''' Expressed in seconds, so 30 is half a minute; an API that takes milliseconds needs 30000.
    ''' </summary>
    Public Const DEFAULT_SIGNATURE_TIMEOUT_SECONDS As Int32 = 30
    ''' <summary>
    ''' A bare file name with no folder, so it resolves against whatever directory the reading code
    ''' uses.
    ''' </summary>
    Public Const DEFAULT_TEMPLATE_CARDO_REQUEST_XML_FILENAME As String = "CardoRequestXML.xml"

    Public Const OutterBuffer As Integer = 2000
    ''' <summary>
    ''' Statis Empty Result
    ''' </summary>
    ''' <remarks>Statis Empty Result</remarks>
    Public Const StatisEmpty As String = "Statis Empty Result"
    ''' <summary>
    ''' Evtetec Service Name Identifier
    ''' </summary>
    ''' <remarks>Evtetec Service Name Identifier</remarks>
    Public Const EvtetecService As String = "EvtetecPaymentService"
    ''' <summary>
    ''' Default TCP port 1200. Any replacement must stay within the TCP range of 0 to 65535.
    ''' </summary>
    Public Const DEFAULT_PORT As Integer = 1200
End Module
End Namespace
