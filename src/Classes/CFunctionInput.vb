' Holds every input for one call as a single mutable bag of auto-implemented properties, grouped
' by the comment headings into kiosk pad, ElCamino, Caspit, Amc and payment server settings. No
' setter checks or changes its value. A caller fills in only what its target reads, and every
' field left unset keeps its type default: Nothing for strings and object references, zero for
' numbers and enums, and False for Booleans. The exceptions are five strings that start as
' String.Empty. The one method reads none of the properties.
Namespace Classes
    Public Class CFunctionInput
        Public Property RequestId As String

        'For KioskPakClass
        Public Property FirstTouchTimeout As Integer
        ''' <summary>
        ''' These are plain Integers with no unit or bounds set here, and they are independent of
        ''' TimeoutInSeconds and SignatureTimeout further down.
        ''' </summary>
        Public Property TotalTimeout As Integer
        Public Property RaiseTimeout As Integer
        Public Property DisplayLine01 As String
        Public Property DisplayLine02 As String
        Public Property FullJpegFileName As String
        Public Property FullSigFileName As String
        Public Property ClearButton As String
        Public Property CancelButton As String
        Public Property ApproveButton As String

        ' For ElCamino
        Public Property Mti As CEnums.Mti
        Public Property Amount As Integer
        Public Property ApiFunctionCode As CEnums.Functions
        Public Property Zdata As String
        Public Property Cashback As Integer
        Public Property StarsAmount As Integer
        Public Property AuthorizationNumber As String
        Public Property AuthorizationCodeManpik As String
        Public Property CreditTerm As CEnums.EnuCreditTerms
        Public Property CurrencyCode As CEnums.EnuCurrencyCode
        ''' <summary>
        ''' The ranges noted on TermNo through NoPayments are not enforced by these properties. Each
        ''' setter accepts any Integer, so keeping values inside the noted limits is up to the
        ''' caller.
        ''' </summary>
        Public Property TermNo As Integer ' We use only 0 or 1
        Public Property FileNo As Integer ' We use only 11, 13 or 14
        ''' <summary>
        ''' As an Integer this cannot keep the leading zeros of the 001 form. For example, block 7
        ''' is held as 7, and any padding has to be applied when the value is formatted.
        ''' </summary>
        Public Property BlockNumber As Integer ' We use only 001 - 999
        Public Property BlockSize As Integer ' We use only less then 120
        Public Property CurrentRecord As Integer ' We use only 6
        Public Property FirstPayment As Integer ' Max 4096
        Public Property NotFirstPayment As Integer ' Max 4096
        Public Property NoPayments As Integer ' Max 100
        Public Property J As CEnums.EnuJCodes

        ' For Caspit
        Public Property PanEntryModeEntryMode As CEnums.Enu_PanEntryMode_EntryMode

        ' For Amc
        Public Property TransactionType As String
        Public Property XField As String
        Public Property CardNumber As String
        Public Property HardCodedIntin As String

        ' For PaymentServer
        Public Property UseCaspitPerformCommandFunction As Boolean
        Public Property AutoBuildUserDataField As Boolean
        Public Property WithCaspitPaymentService As Boolean
        Public Property UsbComPortNo As String
        Public Property MsrLed As CEnums.EnuLedColor
        Public Property SmartCardReaderLed As CEnums.EnuLedColor
        Public Property TimeoutInSeconds As Integer
        Public Property ImageFullFilePath As String
        Public Property OtherFullFilePath As String
        Public Property BatchNumber As String
        Public Property Asmachta As String
        Public Property ShvaTime As String
        Public Property TokenType As CEnums.EnuTokenType
        Public Property AskSignature As Boolean
        Public Property UseSignatureServer As Boolean
        Public Property SendFullPanToSignatureServer As Boolean
        Public Property SignatureTimeout As Integer
        Public Property SignatureServerType As CEnums.EnuSignatureServerType
        Public Property SignatureFileType As CEnums.EnuSignatureFileType 'Sig or Jpeg
        Public Property SelfServiceFlag As Boolean
        Public Property TransactionId As String
        Public Property SignatureType As CEnums.EnuSignatureType
        Public Property PosApplicationString As String
        Public Property PosApplicationType As Integer
        Public Property SmartSignature As Boolean
        Public Property JustRetrievePosConfiguration As Boolean

        Public Property BlockIdleSwipe As Boolean
        Public Property IdleSwipeAddress As String
        Public Property PingAddress As String

        Public Property Track2 As String

        Public Property OrdinalRecord As Integer

        Public Property SmartSwipe As Boolean
        Public Property BlockDoubleTrans As Boolean
        Public Property Id As Integer
        Public Property IndexPayment As CEnums.IndexPayment
        Public Property AccessControl As Boolean

        Public Property ShvaTimerType As CEnums.ShvaTimerType

        Public Property CheckShva As Boolean
        Public Property CheckSwitch As Boolean
        Public Property CheckCaspitHost As Boolean
        Public Property CheckTms As Boolean
        Public Property CheckCertServer As Boolean
        Public Property CheckReportServer As Boolean

        Public Property SubCommand As CEnums.SubCommand

        ''' <summary>
        ''' Separate from Cashback in the ElCamino group. Setting one leaves the other at whatever
        ''' it held, zero by default.
        ''' </summary>
        Public Property CashbackAmount As Integer

        ''' <summary>
        ''' An interface reference that stays Nothing unless assigned, so code reading it has to
        ''' allow for a missing command.
        ''' </summary>
        Public Property Command As Interfaces.ICommand

        Public Property DepositDate As String

        Public Property EnableFullPAN As Boolean

        Public Property IsBuildXmlOnly As Boolean

        ''' <summary>
        ''' These four strings and AddendumSettl start as String.Empty instead of Nothing. Reading
        ''' members such as Length on them therefore works without a null check, unless a caller
        ''' later assigns Nothing.
        ''' </summary>
        Public Property IpayCode As String = String.Empty
        Public Property IpayAmount As String = String.Empty
        Public Property IpayNumber As String = String.Empty
        Public Property IpayPercent As String = String.Empty

        Public Property RecordsPerRequest As Integer

        Public Property EnableTranSteps As Boolean
        Public Property MustTranSteps As Boolean
        Public Property TranStepsAddress As String

        Public Property CardInside As Boolean

        Public Property AllowCardInsideBefore As Boolean
        Public Property AllowCardInsideAfter As Boolean

        Public Property SkipDoubleTranCheck As Boolean
        Public Property AddendumSettl As String = String.Empty

        ''' <summary>
        ''' Pan, CardNumber and Track2 are independent strings. Nothing in this class derives one
        ''' from another or keeps them consistent.
        ''' </summary>
        Public Property Pan As String

        Public Property ContinueJ2 As String

        Public Property BlockAutoSwitchBatchDelete As Boolean

        Public Property PinpadLock As Boolean

        Public Property SwitchSend As Boolean

        Public Property GetToken As Boolean

        ''' <summary>
        ''' Returns 0 on every call and reads no property. The result is therefore the same whatever
        ''' AutoBuildUserDataField or any other field holds.
        ''' </summary>
        Public Function BuildUserDataField() As Integer
            Return 0
        End Function

    End Class

End Namespace
