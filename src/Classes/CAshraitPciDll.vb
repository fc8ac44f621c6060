' Wraps a set of native payment-terminal functions, reached through CAshraitPciDllWrapper, behind
' one shared instance whose properties hold the connection settings. Each public method copies
' those settings into locals, returns RETVAL_DLL_NOT_FOUND at once if DllExists is False, logs its
' arguments through Globals.DllLog, then makes a single wrapper call inside a Try. An exception
' from that call is logged and turned into RETVAL_EXCEPTION_WHILE_CALLING_DLL; otherwise the
' wrapper's own return code is logged and passed back unchanged. Callers should set the port,
' speed, TerminalId (and for PerformCommand the interface, address and port) on the instance
' before calling any method.
Option Explicit On
Imports System.IO

Namespace Classes
Public Class CAshraitPciDll

#Region "Return Codes"

    ''' <summary>
    ''' Zero is the only success value; the codes below are compared by number against what the
    ''' wrapper functions return.
    ''' </summary>
    Public Const RETVAL_SUCCESS = 0

    ''' <summary>
    ''' Codes from here to 10051 run mostly in steps of one, but some numbers sit under two names,
    ''' so a returned value cannot always be mapped back to a single name.
    ''' </summary>
    Public Const RETVAL_TIMEOUT = 10000
    ''' <summary>
    ''' 10001 appears here and on the next line, and 10002 and 10004 are shared the same way; a
    ''' Select Case on these names would see the pairs as the same case.
    ''' </summary>
    Public Const RETVAL_AMOUNT_TOO_BIG = 10001
    Public Const RETVAL_COMMUNICATION_ERROR = 10001
    Public Const RETVAL_AMOUNT_TOO_SMALL = 10002
    Public Const RETVAL_NO_RESPONSE_FROM_TERMINAL = 10002
    Public Const RETVAL_INCORRECT_TERMINAL_ID = 10003
    Public Const RETVAL_ERROR_GETTING_TOKEN = 10004
    Public Const RETVAL_ERROR_OPENING_SERIAL_PORT = 10004
    Public Const RETVAL_NO_LAST_TRAN_FILE = 10005
    Public Const RETVAL_CANT_FIND_REQUESTED_TRAN_FILE = 10006
    Public Const RETVAL_TRAN_FILE_ALREADY_EXISTS_ON_PC = 10007
    Public Const RETVAL_INVALID_NAME_FOR_TRAN_FILE = 10008
    Public Const RETVAL_CANT_CREATE_TEMP_TRAN_FILE = 10009
    Public Const RETVAL_CANT_WRITE_TEMP_TRAN_FILE = 10010
    Public Const RETVAL_CANT_RENAME_TRAN_FILE = 10011
    Public Const RETVAL_NO_LAST_BITMAP = 10012
    Public Const RETVAL_INVALID_BMP_BUFFER_LENGTH = 10013
    Public Const RETVAL_HTTP_MISSING_TERMINAL_ID_TAG = 10014
    Public Const RETVAL_HTTP_MISSING_RANDOM_TAG = 10015
    Public Const RETVAL_HTTP_INVALID_METHOD = 10016
    Public Const RETVAL_HTTP_MISSING_INT_IN_TAG = 10017
    Public Const RETVAL_HTTP_MISSING_FILENAME_TAG = 10018
    Public Const RETVAL_HTTP_MISSING_FILESIZE_TAG = 10019
    Public Const RETVAL_NO_PAPER_IN_PRINTER = 10020
    Public Const RETVAL_PRINTER_IS_BUSY = 10021
    Public Const RETVAL_INCORRECT_ECR_NUMBER = 10022
    Public Const RETVAL_NO_STATIS_FILE_ON_POS = 10023
    Public Const RETVAL_STATIS_FILE_ALREADY_EXISTS_ON_PC = 10024
    Public Const RETVAL_INVALID_NAME_FOR_STATIS_FILE = 10025
    Public Const RETVAL_CANT_CREATE_TEMP_STATIS_FILE = 10026
    Public Const RETVAL_CANT_WRITE_TEMP_STATIS_FILE = 10027
    Public Const RETVAL_CANT_RENAME_STATIS_FILE = 10028
    Public Const RETVAL_NO_SIGNATURE_FILE_ON_POS = 10029
    Public Const RETVAL_SIGNATURE_FILE_ALREADY_EXISTS_ON_PC = 10030
    Public Const RETVAL_INVALID_NAME_FOR_SIGNATURE_FILE = 10031
    Public Const RETVAL_CANT_CREATE_TEMP_SIGNATURE_FILE = 10032
    Public Const RETVAL_CANT_WRITE_TEMP_SIGNATURE_FILE = 10033
    Public Const RETVAL_CANT_RENAME_SIGNATURE_FILE = 10034
    Public Const RETVAL_XML_INVALID_METHOD = 10035
    Public Const RETVAL_XML_MISSING_TERMINAL_ID = 10036
    Public Const RETVAL_XML_MISSING_FILENAME_TAG = 10037
    Public Const RETVAL_XML_MISSING_SIGNATURE_TYPE_TAG = 10038
    Public Const RETVAL_XML_MISSING_TRAN_ID_TAG = 10039
    Public Const RETVAL_XML_MISSING_APP_TYPE_TAG = 10040
    Public Const RETVAL_XML_MISSING_APP_STRING_TAG = 10041
    Public Const RETVAL_XML_MISSING_REQUEST_ID_TAG = 10042
    Public Const RETVAL_POS_APPLICATION_NOT_READY = 10043
    Public Const RETVAL_USER_ABORTED_TRANSACTION = 10044
    Public Const RETVAL_TIMEOUT_CHECK_TRAN = 10045
    Public Const RETVAL_XML_MISSING_TIMEOUT_TAG = 10046
    Public Const RETVAL_XML_MISSING_INT_IN_TAG = 10047
    Public Const RETVAL_FILE_DOESNT_EXIST = 10048
    Public Const RETVAL_TRANSACTION_NOT_FOUND = 10049
    Public Const RETVAL_DOUBLE_TRANSACTION = 10050
    Public Const RETVAL_BATCH_NUMBER_DOESNT_EXIST = 10051

    ''' <summary>
    ''' A separate block starting at 10100.
    ''' </summary>
    Public Const RETVAL_INVALID_PAN_ENTRY_MODE = 10100
    Public Const RETVAL_INVALID_MTI = 10101
    Public Const RETVAL_INVALID_ADDENDUM1 = 10102

    ''' <summary>
    ''' A separate block starting at 11000.
    ''' </summary>
    Public Const RETVAL_CANNOT_SEND_OUT_CREDIT_CARDS = 11000
    Public Const RETVAL_INVALID_CARD_SWIPE = 11001

    ''' <summary>
    ''' These four reuse 10015 to 10018, which are already taken by the HTTP tag codes above, so a
    ''' result of 10016, for example, matches both RETVAL_HTTP_INVALID_METHOD and
    ''' RETVAL_INVALID_CURRENCY_CODE.
    ''' </summary>
    Public Const RETVAL_SWITCH_BATCH_IS_TOO_OLD = 10015
    Public Const RETVAL_INVALID_CURRENCY_CODE = 10016
    Public Const RETVAL_USER_PRESSED_ON_RED_KEY = 10017
    Public Const RETVAL_INVALID_AUTHORIZATION_CODE_MANPIK = 10018

#End Region

#Region "Singleton"

    ''' <summary>
    ''' Holds the one instance; it stays Nothing until the first GetInstance call creates it.
    ''' </summary>
    Private Shared Property UniqueInstance As CAshraitPciDll = Nothing
    ''' <summary>
    ''' Creates the instance lazily on first use and returns that same object on every later call,
    ''' so property values set by one caller are seen by all callers.
    ''' </summary>
    Public Shared Function GetInstance() As CAshraitPciDll
        If UniqueInstance Is Nothing Then
            UniqueInstance = New CAshraitPciDll()
        End If
        Return UniqueInstance
    End Function

    'Private Constructor for singleton class
    Private Sub New()
    End Sub

#End Region

#Region "Properties"

    ''' <summary>
    ''' Guards every method except TestPaymentSync: while it is False they return
    ''' RETVAL_DLL_NOT_FOUND without touching the wrapper.
    ''' </summary>
    Private Property DllExists As Boolean

    ''' <summary>
    ''' Port number and speed code are passed as Int16 to every serial-based wrapper call and are
    ''' also logged when PerformCommand uses TCP.
    ''' </summary>
    Public Property SerialPortNumber As Int16
    Public Property SerialPortSpeedCode As Int16
    ''' <summary>
    ''' Read through .Length during argument logging, before the Try, so a Nothing value throws out
    ''' of the method instead of becoming a return code.
    ''' </summary>
    Public Property TerminalId As String

    ''' <summary>
    ''' Used only by PaymentSync.
    ''' </summary>
    Public Property TimeoutInSeconds As Int16

    ''' <summary>
    ''' Defaults to USB; only PerformCommand looks at it, and any value other than InterfaceTCP
    ''' takes the serial path.
    ''' </summary>
    Public Property InterfaceType As CEnums.EnuInterface = CEnums.EnuInterface.InterfaceUSB

    ''' <summary>
    ''' IpAddress and TcpPortNumber are used only when InterfaceType is InterfaceTCP.
    ''' </summary>
    Public Property IpAddress As String
    Public Property TcpPortNumber As Integer

#End Region

#Region "Methods"

    ''' <summary>
    ''' Sends sINT_IN to the terminal and expects the reply in sINT_OT, which is passed on by
    ''' reference to the wrapper; the result is the wrapper's return code or one of the two local
    ''' failure codes.
    ''' </summary>
    Public Function PaymentSync(sINT_IN As String, ByRef sINT_OT As String) As Int16

        Dim iReturnValue As Int16 = 0
        Dim iSerialPortNumber As Int16 = SerialPortNumber
        Dim iSerialPortSpeedCode As Int16 = SerialPortSpeedCode
        ' Starts at zero and is handed to the wrapper as the output length; its value after the
        ' call is only logged, not returned.
        Dim iOut_len As Int16 = 0
        ' Three 100-space buffers are passed with their lengths; they are locals, so whatever the
        ' wrapper puts in them is not returned to the caller.
        Dim sStatisNis As String = New String(Chr(32), 100)
        Dim sStatisDollar As String = New String(Chr(32), 100)
        Dim sPlacementCode As String = New String(Chr(32), 100)
        Dim sTerminalId As String = Me.TerminalId
        Dim iTimeoutInSeconds As Int16 = TimeoutInSeconds

        ' Checked before any logging, so a missing DLL leaves no trace in the DLL log.
        If DllExists = False Then
            Return CEnums.enuSmartRetailReturnValues.RETVAL_DLL_NOT_FOUND
        Else

            Globals.DllLog("Arguments for function CaspitPaymentSync")
            Globals.DllLog("Serial Port Number: " & iSerialPortNumber)
            Globals.DllLog("Serial Port Speed Code: " & iSerialPortSpeedCode)
            Globals.DllLog("INT_IN: " & sINT_IN)
            ' sINT_IN.Length is read here outside the Try, so a Nothing input throws to the caller
            ' rather than returning RETVAL_EXCEPTION_WHILE_CALLING_DLL.
            Globals.DllLog("INT_IN length: " & CShort(sINT_IN.Length))
            Globals.DllLog("INT_OT: " & sINT_OT)
            Globals.DllLog("INT_OT length: " & iOut_len)
            Globals.DllLog("TerminalId: " & sTerminalId)
            Globals.DllLog("TerminalId length: " & CShort(sTerminalId.Length))
            Globals.DllLog("Timeout in seconds: " & iTimeoutInSeconds)

            Try
                Globals.DllLog("Calling function CaspitPaymentSync")
                Globals.DllLog("CaspitPaymentSync( " & iSerialPortNumber & ", " & iSerialPortSpeedCode & ", " & sINT_IN)
                ' Each string is sent with its current length; for example the 100-space buffers
                ' go with length 100.
                iReturnValue = CAshraitPciDllWrapper.CaspitPaymentSync(iSerialPortNumber, iSerialPortSpeedCode, sINT_IN, sINT_IN.Length, sINT_OT, iOut_len, sTerminalId, sTerminalId.Length, iTimeoutInSeconds, sStatisNis, sStatisNis.Length, sStatisDollar, sStatisDollar.Length, sPlacementCode, sPlacementCode.Length)
            Catch ex As Exception
                Globals.DllLog("ERR Exception while calling DLL function CaspitPaymentSync")
                Globals.DllLog(ex.Message)
                Return CEnums.enuSmartRetailReturnValues.RETVAL_EXCEPTION_WHILE_CALLING_DLL
            End Try

            ' Logged after the call so the log shows what the wrapper wrote to sINT_OT and
            ' iOut_len.
            Globals.DllLog("CaspitPaymentSync() return value: " & iReturnValue)
            Globals.DllLog("INT_OT: " & sINT_OT)
            Globals.DllLog("INT_OT length: " & iOut_len)

            Return iReturnValue

        End If

    End Function

    ''' <summary>
    ''' Both arguments are ByRef and go straight to the wrapper, so any text it writes reaches the
    ''' caller.
    ''' </summary>
    Public Function ShvaFullCommunication(ByRef sStatisNis As String, ByRef sStatisDollar As String) As Int16

        Dim iReturnValue As Int16 = 0

        Dim sTerminalId As String = Me.TerminalId
        Dim iSerialPortNumber As Int16 = SerialPortNumber
        Dim iSerialPortSpeedCode As Int16 = SerialPortSpeedCode
        ' Both lengths start at zero and are passed with the buffers; they are not returned.
        Dim iStatisNisLen As Int16 = 0
        Dim iStatisDollarLen As Int16 = 0

        If DllExists = False Then
            Return CEnums.enuSmartRetailReturnValues.RETVAL_DLL_NOT_FOUND
        Else

            Globals.DllLog("Arguments for function CaspitShvaFullCommunication")
            Globals.DllLog("Serial Port Number: " & iSerialPortNumber)
            Globals.DllLog("Serial Port Speed Code: " & iSerialPortSpeedCode)
            Globals.DllLog("TerminalId: " & sTerminalId)
            Globals.DllLog("TerminalId length: " & CShort(sTerminalId.Length))

            Try
                Globals.DllLog("Calling function CaspitShvaFullCommunication")
                ' Terminal ID and its length go in; the two statis strings and their zero lengths
                ' are passed on by reference.
                iReturnValue = CAshraitPciDllWrapper.CaspitShvaFullCommunication(iSerialPortNumber, iSerialPortSpeedCode, sTerminalId, sTerminalId.Length, sStatisNis, iStatisNisLen, sStatisDollar, iStatisDollarLen)
            Catch ex As Exception
                Globals.DllLog("ERR Exception while calling DLL function CaspitShvaFullCommunication")
                Globals.DllLog(ex.Message)
                Return CEnums.enuSmartRetailReturnValues.RETVAL_EXCEPTION_WHILE_CALLING_DLL
            End Try

            Globals.DllLog("CaspitShvaFullCommunication() return value: " & iReturnValue)
            ' Logged after the call so the log records the values the caller gets back.
            Globals.DllLog("Statis NIS: " & sStatisNis)
            Globals.DllLog("Statis Dollar: " & sStatisDollar)

            Return iReturnValue

        End If

    End Function

    ''' <summary>
    ''' Passes only the serial settings and terminal ID and returns the wrapper's code.
    ''' </summary>
    Public Function CheckPosConnection() As Int16

        Dim iReturnValue As Int16 = 0
        Dim iSerialPortNumber As Int16 = SerialPortNumber
        Dim iSerialPortSpeedCode As Int16 = SerialPortSpeedCode
        Dim sTerminalId As String = Me.TerminalId

        If DllExists = False Then
            Return CEnums.enuSmartRetailReturnValues.RETVAL_DLL_NOT_FOUND
        Else

            Globals.DllLog("Arguments for function CaspitCheckPOSConnection")
            Globals.DllLog("Serial Port Number: " & iSerialPortNumber)
            Globals.DllLog("Serial Port Speed Code: " & iSerialPortSpeedCode)
            Globals.DllLog("TerminalId: " & sTerminalId)
            Globals.DllLog("TerminalId length: " & CShort(sTerminalId.Length))

            Try
                Globals.DllLog("Calling function CaspitCheckPOSConnection")
                ' No output parameters; the result is only the return code.
                iReturnValue = CAshraitPciDllWrapper.CaspitCheckPOSConnection(iSerialPortNumber, iSerialPortSpeedCode, sTerminalId, sTerminalId.Length)
            Catch ex As Exception
                Globals.DllLog("ERR Exception while calling DLL function CaspitCheckPOSConnection")
                Globals.DllLog(ex.Message)
                Return CEnums.enuSmartRetailReturnValues.RETVAL_EXCEPTION_WHILE_CALLING_DLL
            End Try

            Globals.DllLog("CaspitCheckPOSConnection() return value: " & iReturnValue)

            Return iReturnValue

        End If

    End Function

    ''' <summary>
    ''' Sends the bytes of a file on disk to the wrapper together with the byte count.
    ''' </summary>
    Public Function PrintBmp(ByVal sFullFilePath As String) As Int16

        Dim iReturnValue As Int16 = 0
        Dim iSerialPortNumber As Int16 = SerialPortNumber
        Dim iSerialPortSpeedCode As Int16 = SerialPortSpeedCode
        Dim sTerminalId As String = Me.TerminalId

        ' The file check comes before the DllExists check, so a missing file gives
        ' RETVAL_FILE_DOESNT_EXIST even when the DLL is absent.
        If Not File.Exists(sFullFilePath) Then
            Return CEnums.enuSmartRetailReturnValues.RETVAL_FILE_DOESNT_EXIST
        Else

            ' Read outside the Try, so an IO error here propagates to the caller instead of being
            ' turned into a return code.
            Dim byFileData() As Byte = File.ReadAllBytes(sFullFilePath)

            If DllExists = False Then
                Return CEnums.enuSmartRetailReturnValues.RETVAL_DLL_NOT_FOUND
            Else

                Globals.DllLog("Arguments for function CaspitPrintBMP")
                Globals.DllLog("Serial Port Number: " & iSerialPortNumber)
                Globals.DllLog("Serial Port Speed Code: " & iSerialPortSpeedCode)
                Globals.DllLog("TerminalId: " & sTerminalId)
                Globals.DllLog("TerminalId length: " & CShort(sTerminalId.Length))

                Try
                    Globals.DllLog("Calling function CaspitPrintBMP")
                    ' The whole file is sent in one call; for a 5000-byte file the length argument
                    ' is 5000.
                    iReturnValue = CAshraitPciDllWrapper.CaspitPrintBMP(iSerialPortNumber, iSerialPortSpeedCode, sTerminalId, sTerminalId.Length, byFileData, byFileData.Length)
                Catch ex As Exception
                    Globals.DllLog("ERR Exception while calling DLL function CaspitPrintBMP")
                    Globals.DllLog(ex.Message)
                    Return CEnums.enuSmartRetailReturnValues.RETVAL_EXCEPTION_WHILE_CALLING_DLL
                End Try

                Globals.DllLog("CaspitPrintBMP() return value: " & iReturnValue)

                Return iReturnValue

            End If

        End If

    End Function

    ''' <summary>
    ''' Same pattern as CheckPosConnection, with no file or buffer passed.
    ''' </summary>
    Public Function PrintLastBmp() As Int16

        Dim iReturnValue As Int16 = 0
        Dim iSerialPortNumber As Int16 = SerialPortNumber
        Dim iSerialPortSpeedCode As Int16 = SerialPortSpeedCode
        Dim sTerminalId As String = Me.TerminalId

        If DllExists = False Then
            Return CEnums.enuSmartRetailReturnValues.RETVAL_DLL_NOT_FOUND
        Else

            Globals.DllLog("Arguments for function CaspitPrintLastBMP")
            Globals.DllLog("Serial Port Number: " & iSerialPortNumber)
            Globals.DllLog("Serial Port Speed Code: " & iSerialPortSpeedCode)
            Globals.DllLog("TerminalId: " & sTerminalId)
            Globals.DllLog("TerminalId length: " & CShort(sTerminalId.Length))

            Try
                Globals.DllLog("Calling function CaspitPrintLastBMP")
                iReturnValue = CAshraitPciDllWrapper.CaspitPrintLastBMP(iSerialPortNumber, iSerialPortSpeedCode, sTerminalId, sTerminalId.Length)
            Catch ex As Exception
                Globals.DllLog("ERR Exception while calling DLL function CaspitPrintLastBMP")
                Globals.DllLog(ex.Message)
                Return CEnums.enuSmartRetailReturnValues.RETVAL_EXCEPTION_WHILE_CALLING_DLL
            End Try

            Globals.DllLog("CaspitPrintLastBMP() return value: " & iReturnValue)

            Return iReturnValue

        End If


    End Function

    ''' <summary>
    ''' Same pattern as CheckPosConnection; the printer state comes back only as the return code.
    ''' </summary>
    Public Function CheckPrinterStatus() As Int16

        Dim iReturnValue As Int16 = 0
        Dim iSerialPortNumber As Int16 = SerialPortNumber
        Dim iSerialPortSpeedCode As Int16 = SerialPortSpeedCode
        Dim sTerminalId As String = Me.TerminalId

        If DllExists = False Then
            Return CEnums.enuSmartRetailReturnValues.RETVAL_DLL_NOT_FOUND
        Else

            Globals.DllLog("Arguments for function CaspitCheckPrinterStatus")
            Globals.DllLog("Serial Port Number: " & iSerialPortNumber)
            Globals.DllLog("Serial Port Speed Code: " & iSerialPortSpeedCode)
            Globals.DllLog("TerminalId: " & sTerminalId)
            Globals.DllLog("TerminalId length: " & CShort(sTerminalId.Length))

            Try
                Globals.DllLog("Calling function CaspitCheckPrinterStatus")
                iReturnValue = CAshraitPciDllWrapper.CaspitCheckPrinterStatus(iSerialPortNumber, iSerialPortSpeedCode, sTerminalId, sTerminalId.Length)
            Catch ex As Exception
                Globals.DllLog("ERR Exception while calling DLL function CaspitCheckPrinterStatus")
                Globals.DllLog(ex.Message)
                Return CEnums.enuSmartRetailReturnValues.RETVAL_EXCEPTION_WHILE_CALLING_DLL
            End Try

            Globals.DllLog("CaspitCheckPrinterStatus() return value: " & iReturnValue)

            Return iReturnValue

        End If

    End Function

    ''' <summary>
    ''' iBatchNumber and sAsmachtaShva are ByRef and go to the wrapper as they are; sFullFilePath is
    ''' passed by value with its length.
    ''' </summary>
    Public Function FetchTranFile(ByRef iBatchNumber As Int16, ByRef sAsmachtaShva As String, ByVal sFullFilePath As String) As Int16
        Dim iReturnValue As Int16 = 0
        Dim iSerialPortNumber As Int16 = SerialPortNumber
        Dim iSerialPortSpeedCode As Int16 = SerialPortSpeedCode
        Dim sTerminalId As String = Me.TerminalId


        If DllExists = False Then
            Return CEnums.enuSmartRetailReturnValues.RETVAL_DLL_NOT_FOUND
        Else

            Globals.DllLog("Arguments for function CaspitFetchTranFile")
            Globals.DllLog("Serial Port Number: " & iSerialPortNumber)
            Globals.DllLog("Serial Port Speed Code: " & iSerialPortSpeedCode)
            Globals.DllLog("TerminalId: " & sTerminalId)
            Globals.DllLog("TerminalId length: " & CShort(sTerminalId.Length))
            ' String concatenation accepts Nothing, so these log lines do not throw; the .Length
            ' reads in the call below are inside the Try.
            Globals.DllLog("Batch Number: " & iBatchNumber)
            Globals.DllLog("Asmachta Shva: " & sAsmachtaShva)
            Globals.DllLog("Full File Path: " & sFullFilePath)

            Try
                Globals.DllLog("Calling function CaspitFetchTranFile()")
                ' A Nothing sAsmachtaShva or sFullFilePath fails on .Length here, inside the Try,
                ' and so returns RETVAL_EXCEPTION_WHILE_CALLING_DLL.
                iReturnValue = CAshraitPciDllWrapper.CaspitFetchTranFile(iSerialPortNumber, iSerialPortSpeedCode, sTerminalId, sTerminalId.Length, iBatchNumber, sAsmachtaShva, sAsmachtaShva.Length, sFullFilePath, sFullFilePath.Length)
            Catch ex As Exception
                Globals.DllLog("ERR Exception while calling DLL function CaspitFetchTranFile")
                Globals.DllLog(ex.Message)
                Return CEnums.enuSmartRetailReturnValues.RETVAL_EXCEPTION_WHILE_CALLING_DLL
            End Try

            Globals.DllLog("CaspitFetchTranFile() return value: " & iReturnValue)

            Return iReturnValue

        End If

    End Function

    ''' <summary>
    ''' Passes an XML request through and returns the wrapper's reply in sOutXml; the transport is
    ''' picked from InterfaceType.
    ''' </summary>
    Public Function PerformCommand(ByVal sInXml As String, ByRef sOutXml As String) As Int16

        Dim iReturnValue As Int16 = 0
        Dim iSerialPortNumber As Int16 = SerialPortNumber
        Dim iSerialPortSpeedCode As Int16 = SerialPortSpeedCode

        If DllExists = False Then
            Return CEnums.enuSmartRetailReturnValues.RETVAL_DLL_NOT_FOUND
        Else

            Globals.DllLog("Arguments for function CaspitPerformCommand")
            ' Serial settings are logged on both paths, even when the TCP call ignores them.
            Globals.DllLog("Serial Port Number: " & iSerialPortNumber)
            Globals.DllLog("Serial Port Speed Code: " & iSerialPortSpeedCode)

            Try

                ' TCP uses IpAddress and TcpPortNumber; every other interface value, including the
                ' USB default, goes through the serial-port call.
                If Me.InterfaceType = CEnums.EnuInterface.InterfaceTCP Then
                    Globals.DllLog("Calling function CaspitPerformCommandTCP()")
                    iReturnValue = CAshraitPciDllWrapper.CaspitPerformCommandTCP(Me.IpAddress, Me.TcpPortNumber, sInXml, sOutXml)
                Else
                    Globals.DllLog("Calling function CaspitPerformCommand()")
                    iReturnValue = CAshraitPciDllWrapper.CaspitPerformCommand(iSerialPortNumber, iSerialPortSpeedCode, sInXml, sOutXml)
                End If

            Catch ex As Exception
                Globals.DllLog("ERR Exception while calling DLL function CaspitPerformCommand")
                Globals.DllLog(ex.Message)
                Return CEnums.enuSmartRetailReturnValues.RETVAL_EXCEPTION_WHILE_CALLING_DLL
            End Try

            ' The same log text is written whichever transport was used.
            Globals.DllLog("CaspitPerformCommand() return value: " & iReturnValue)

            Return iReturnValue

        End If

    End Function

    ''' <summary>
    ''' Calls the payment function with fixed values instead of the instance properties and without
    ''' the DllExists check; only an exception is turned into a local code.
    ''' </summary>
    Public Function TestPaymentSync() As Int16

        Dim iReturnValue As Int16 = 0
        ' Fixed terminal ID and request string, taken as they stand.
        Dim sTerminalId As String = "0960007"
        Dim iOut_len As Int16 = 0
        Dim sStatisNis As String = New String(Chr(32), 100)
        Dim sStatisDollar As String = New String(Chr(32), 100)
        Dim sPlacementCode As String = New String(Chr(32), 100)
        Dim INT_IN As String = "C1000D011100"
        ' A 1000-space buffer for the reply, with iOut_len still zero.
        Dim INT_OT As String = New String(Chr(32), 1000)

        Try
            ' Port, speed and the 60-second timeout are fixed here rather than read from
            ' SerialPortNumber, SerialPortSpeedCode and TimeoutInSeconds.
            iReturnValue = CAshraitPciDllWrapper.CaspitPaymentSync(CEnums.EnuSerialPortNumber.ComPort3, CEnums.EnuSerialSpeedCode.Nbr300, INT_IN, INT_IN.Length, INT_OT, iOut_len, sTerminalId, sTerminalId.Length, 60, sStatisNis, sStatisNis.Length, sStatisDollar, sStatisDollar.Length, sPlacementCode, sPlacementCode.Length)
        Catch ex As Exception
            ' Unlike the other methods, nothing is logged before returning the exception code.
            Return CEnums.enuSmartRetailReturnValues.RETVAL_EXCEPTION_WHILE_CALLING_DLL
        End Try

        Return iReturnValue

    End Function

#End Region

End Class
End Namespace
