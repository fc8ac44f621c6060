' Groups the enumerations the tool shares as nested types of a partial class. Members without
' explicit values count up from 0 in declaration order. Several members carry Description
' attributes from System.ComponentModel, which hold display text or the text to send, read back
' through reflection. The last three enums are declared As Short to match the Short arguments of
' the native wrapper.
Imports System.ComponentModel
Namespace Classes
Partial Public Class CEnums

    Public Enum EnuInterface
        InterfaceUSB
        InterfaceHTTP
        InterfaceTCP
        InterfaceWS
        InterfaceSocket
        InterfacePCL
    End Enum

    Public Enum EnuTokenType
        TokenTypeNone
        TokenTypeDUKPT
    End Enum

    ''' <summary>
    ''' The values are implicit, so SerialSpeed9600 is 0 and SerialSpeed38400 is 2. Inserting or
    ''' reordering members changes the number each speed stands for.
    ''' </summary>
    Public Enum EnuSerialPortSpeed
        SerialSpeed9600
        SerialSpeed19200
        SerialSpeed38400
        SerialSpeed57600
        SerialSpeed115200
    End Enum

    Public Enum EnuSignatureFileType
        SignatureFileTypeASCII
        SignatureFileTypeBinary
    End Enum

    ''' <summary>
    ''' The numbers have gaps and are sent as plain integers in credit requests, for example
    ''' Installments as 8. The value 999 stands for an unrecognized term.
    ''' </summary>
    Public Enum EnuCreditTerms
        CreditTermRegular = 1
        CreditTermIsracredit = 2
        CreditTermImmediate = 3
        CreditTermCredit = 6
        CreditTermInstallments = 8
        CreditTermUnknown = 999
    End Enum

    ''' <summary>
    ''' The numbers are the ISO 4217 numeric currency codes and go into requests unchanged.
    ''' </summary>
    Public Enum EnuCurrencyCode
        <Description("Shekel")> CurrencyCodeNIS = 376
        <Description("Dollar")> CurrencyCodeDollar = 840
        <Description("Euro")> CurrencyCodeEuro = 978
    End Enum

    Public Enum EnuSignatureType
        SignatureTypeBitmap = 0
        SignatureTypeVector = 1
        SignatureTypeNative = 2
        SignatureTypeUnknown = 999
    End Enum

    Public Enum EnuSignatureServerType
        SigServerTypeBitmap = 0
        SigServerTypeVector = 1
        SigServerTypeUnknown = 999
    End Enum

    Public Enum EnuPosApplication
        PosApp10Bis = 0
        PosAppCibus = 1
        PosAppCouponPhone = 2
        PosAppPayPlus = 3
    End Enum

    ''' <summary>
    ''' Written in hex, but J49 is &amp;H31, which is 49 in decimal, so each name matches its
    ''' decimal value.
    ''' </summary>
    Public Enum EnuJCodes
        J1 = &H1
        J2 = &H2
        J3 = &H3
        J4 = &H4
        J5 = &H5
        J6 = &H6
        J7 = &H7
        J8 = &H8
        J49 = &H31
        JUnknown = 999
    End Enum

    Public Enum EnuLedColor
        LedColorOff = 0
        LedColorGreen = 1
        LedColorRed = 2
    End Enum

    Public Enum EnuDeviceType
        DeviceTypeiPP
        DeviceTypeiCT
        DeviceTypeiSC
        DeviceTypeiWL
    End Enum

    Public Enum EnuPackageType 'Server packs requests and responses in
        XML
        JSON
    End Enum

    Public Enum IndexPayment
        None
        Madad
        Dollar
    End Enum

    ''' <summary>
    ''' Sent as two digits by AuthCreditCardFull, so Debit becomes "01" and Charge becomes "55".
    ''' </summary>
    Public Enum TransactionTypes
        Debit = 1
        Discharge = 2
        ForcedDebit = 3
        Cashback = 6
        Cash = 7
        Balance = 30
        Credit = 53
        Charge = 55
        Info = 99
    End Enum

    Public Enum SubCommand
        <Description("Call Switch to get Parameters")> CallSwitchParameters = &H1
        <Description("Ping Address from the tag <Address>")> PingAddress = &H2
    End Enum

    Public Enum ShvaTimerType
        None
        ParameterFromShva
        ShvaTimeParameter
    End Enum

    Public Enum Mti
        Regular = 100
        Cancel = 400
        OriginalCancel = 420
    End Enum

    Public Enum TransactionCompleteCode
        OK
        NotConnected
        DisconnectInParameters
        DisconnectInTransactions
        DisconnectInBlocks
        DisconnectInApplicationUpdate
    End Enum

    ''' <summary>
    ''' The hex values &amp;HC9 through &amp;HCD are 201 through 205.
    ''' </summary>
    Public Enum Functions 'Shva new code
        None = 0
        <Description("Performing a Signature")> _
        Performing_Signature = &HC9
        <Description("Get Signature Block")> _
        Get_Signature_Blocks = &HCA
        <Description("Delete Signature Block(s)")> _
        Delete_Signature_Blocks = &HCB
        <Description("Signature to One Block Without Size Limit")> _
        Signature_To_One_Block = &HCC
        <Description("Performing Signature & Make_Block")> _
        Performing_Signature_With_Files = &HCD
    End Enum

    ''' <summary>
    ''' PinPad and Continue00 both equal 0, so a stored 0 cannot tell them apart, and converting 0
    ''' back to a name may give either one. Phone is &amp;H32, which is 50, and Signature is
    ''' &amp;H33, which is 51, matching their Description text.
    ''' </summary>
    Public Enum Enu_PanEntryMode_EntryMode
        <Description("PinPad")> PinPad = 0
        <Description("50")> Phone = &H32
        <Description("51")> Signature = &H33
        <Description("05")> Continue05 = 5
        <Description("00")> Continue00 = 0
        <Description("04")> Continue04 = 4
        <Description("06")> Continue06 = 6
        <Description("07")> Continue07 = 7
        <Description("10")> Continue10 = 10
        <Description("40")> Continue40 = 40
        <Description("52")> Continue52 = 52
        <Description("80")> Continue80 = 80
        <Description("81")> Continue81 = 81
        <Description("0")> Continue100 = 100

    End Enum

    ''' <summary>
    ''' Each Description holds the file name that belongs to that service id.
    ''' </summary>
    Public Enum Enum_RetrieveFile_ServiceId
        <Description("ASH_EMV.LOG")> AshEmvLog_CashWithdrawal = 1
        <Description("ASH_EMV.LG0")> AshEmvLG0_DebitCharge = 2
        <Description("EPA.LOG")> EPA_LOG = 3
        <Description("EPA.LG0")> EPA_LG0 = 4
        <Description("CPA.LOG")> CPA_LOG = 5
        <Description("CPA.LG0")> CPA_LG0 = 6
        <Description("SMART_RET.LOG")> SMART_RET_LOG = 7
        <Description("SMART_RET.LG0")> SMART_RET_LG0 = 8
    End Enum

    ''' <summary>
    ''' Return codes of the tool's own, as Modules.ErrorCodes numbers them.
    ''' </summary>
    Public Enum enuSmartRetailReturnValues As Short
        RETVAL_FILE_DOESNT_EXIST = Modules.ErrorCodes.ErrImageFileDoesNotExist
        RETVAL_DLL_NOT_FOUND = Modules.ErrorCodes.ErrAshraitPciDllDoesntExist
        RETVAL_EXCEPTION_WHILE_CALLING_DLL = Modules.ErrorCodes.ErrException
    End Enum

    ''' <summary>
    ''' Declared As Short so a member converts implicitly to the wrapper's Short port and speed
    ''' parameters, since that conversion is widening.
    ''' </summary>
    Public Enum EnuSerialPortNumber As Short
        ComPort3 = 3
    End Enum

    Public Enum EnuSerialSpeedCode As Short
        Nbr300 = 300
    End Enum

End Class
End Namespace
