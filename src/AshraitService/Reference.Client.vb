Option Strict On
Option Explicit On


Namespace AshraitService
    
    ''' <summary>
    ''' Namespace must match the service's XML namespace or messages will not match.
    ''' ConfigurationName must match the contract attribute of the app.config endpoint element or
    ''' config lookup fails.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.3.1.0"),  _
     System.ServiceModel.ServiceContractAttribute([Namespace]:="http://shva.co.il/xmlwebservices/", ConfigurationName:="AshraitService.ABSRequestSoap")>  _
    Public Interface ABSRequestSoap
        
        ''' <summary>
        ''' Each Action must equal the SOAPAction the service expects, character for character.
        ''' ReplyAction "*" accepts a reply whatever its action header says. Every operation below
        ''' follows this pattern.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://shva.co.il/xmlwebservices/GetTerminalData", ReplyAction:="*")>  _
        Function GetTerminalData(ByVal request As GetTerminalDataRequest) As GetTerminalDataResponse
        
        ''' <summary>
        ''' The client's message-contract AuthCreditCardLegacy implements this member through its
        ''' Implements clause. Any change to the parameter or return type here must be matched
        ''' there, or the class stops compiling. The same coupling holds for every member of the
        ''' interface.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://shva.co.il/xmlwebservices/AuthCreditCardLegacy", ReplyAction:="*")>  _
        Function AuthCreditCardLegacy(ByVal request As AuthCreditCardLegacyRequest) As AuthCreditCardLegacyResponse
        
        ''' <summary>
        ''' The client's flat overload for this action fills eighteen request fields. It reads back
        ''' two record strings besides the Integer result.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://shva.co.il/xmlwebservices/AuthCreditCard", ReplyAction:="*")>  _
        Function AuthCreditCard(ByVal request As AuthCreditCardRequest) As AuthCreditCardResponse
        
        ''' <summary>
        ''' The flat overload for this action fills thirty-two request fields, the longest input
        ''' list in the contract.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://shva.co.il/xmlwebservices/AuthCreditCardFull", ReplyAction:="*")>  _
        Function AuthCreditCardFull(ByVal request As AuthCreditCardFullRequest) As AuthCreditCardFullResponse
        
        ''' <summary>
        ''' AuthCreditCardFull and AuthCreditCardFullEx are distinct actions with distinct request
        ''' and response types. Switching a caller from one to the other therefore changes the
        ''' SOAPAction header that is sent, not just which outputs are read.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://shva.co.il/xmlwebservices/AuthCreditCardFullEx", ReplyAction:="*")>  _
        Function AuthCreditCardFullEx(ByVal request As AuthCreditCardFullExRequest) As AuthCreditCardFullExResponse
        
        ''' <summary>
        ''' Unlike the authorize actions above, this one carries a lookup key rather than card or
        ''' amount data.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://shva.co.il/xmlwebservices/GetResultDataByID", ReplyAction:="*")>  _
        Function GetResultDataByID(ByVal request As GetResultDataByIDRequest) As GetResultDataByIDResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://shva.co.il/xmlwebservices/AuthCreditCardPage", ReplyAction:="*")>  _
        Function AuthCreditCardPage(ByVal request As AuthCreditCardPageRequest) As AuthCreditCardPageResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://shva.co.il/xmlwebservices/AuthCreditCardGas", ReplyAction:="*")>  _
        Function AuthCreditCardGas(ByVal request As AuthCreditCardGasRequest) As AuthCreditCardGasResponse
        
        ''' <summary>
        ''' The request for this action carries both the current and the new password as body
        ''' fields. As the client shows, no header or channel credential is involved.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://shva.co.il/xmlwebservices/ChangePassword", ReplyAction:="*")>  _
        Function ChangePassword(ByVal request As ChangePasswordRequest) As ChangePasswordResponse
        
        ''' <summary>
        ''' Only the three credentials go into this action's request, as with GetTerminalData.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://shva.co.il/xmlwebservices/GetParam", ReplyAction:="*")>  _
        Function GetParam(ByVal request As GetParamRequest) As GetParamResponse
        
        ''' <summary>
        ''' Of all the operations, this is the only one whose flat overload sends a value that it
        ''' also writes back to the caller.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://shva.co.il/xmlwebservices/GetDepositInformation", ReplyAction:="*")>  _
        Function GetDepositInformation(ByVal request As GetDepositInformationRequest) As GetDepositInformationResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://shva.co.il/xmlwebservices/GetDepositMoreInformation", ReplyAction:="*")>  _
        Function GetDepositMoreInformation(ByVal request As GetDepositMoreInformationRequest) As GetDepositMoreInformationResponse
        
        ''' <summary>
        ''' Ex2, Ex and the plain DepositTransactions are separate actions. The flat overloads show
        ''' Ex2 sending TransArr as a String, while the other two send an ArrayOfString.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://shva.co.il/xmlwebservices/DepositTransactionsEx2", ReplyAction:="*")>  _
        Function DepositTransactionsEx2(ByVal request As DepositTransactionsEx2Request) As DepositTransactionsEx2Response
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://shva.co.il/xmlwebservices/DepositTransactionsEx", ReplyAction:="*")>  _
        Function DepositTransactionsEx(ByVal request As DepositTransactionsExRequest) As DepositTransactionsExResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://shva.co.il/xmlwebservices/DepositTransactions", ReplyAction:="*")>  _
        Function DepositTransactions(ByVal request As DepositTransactionsRequest) As DepositTransactionsResponse
    End Interface
    
    ''' <summary>
    ''' Client proxy over ClientBase; all calls share one channel. After a fault or timeout the
    ''' channel is faulted and this instance cannot be reused: Abort it and build a new client.
    ''' Close, which Dispose also calls, throws on a faulted channel, so a Using block can hide the
    ''' first exception. Each operation has two overloads: a message-contract one, hidden from
    ''' IntelliSense by EditorBrowsable Advanced, and a flat one that fills the request Body from
    ''' its arguments and copies reply fields into ByRef parameters.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.3.1.0")>  _
    Public Class ABSRequestSoapClient
        Inherits System.ServiceModel.ClientBase(Of AshraitService.ABSRequestSoap)
        Implements AshraitService.ABSRequestSoap
        
        ''' <summary>
        ''' Reads the endpoint from app.config by contract. This fails with
        ''' InvalidOperationException when config holds no endpoint, or more than one, for this
        ''' contract.
        ''' </summary>
        Public Sub New()
            ' ClientBase's parameterless constructor does the config lookup here. No message is
            ' sent and no connection is opened yet, because the channel is only created when an
            ' operation first reads Channel.
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Selects the app.config endpoint by its name attribute instead of by contract.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        ''' <summary>
        ''' The string is parsed into a URI, and a malformed one throws UriFormatException. It
        ''' replaces the configured address, while binding and behaviors still come from the named
        ''' entry.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            ' This lets one configured binding point at different hosts. The name still has to
            ' resolve in config, so an unknown name fails construction just as it does in the
            ' single-argument form.
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Same as the string form, but the address is already an EndpointAddress, so no parsing
        ''' happens here.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            ' An EndpointAddress can also carry an identity and address headers, which a plain
            ' string cannot.
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Bypasses app.config entirely; the caller supplies both binding and address.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            ' Nothing from app.config applies to this instance, including endpoint behaviors. Any
            ' timeout, message-size or security setting must already be on the binding object
            ' passed in.
            MyBase.New(binding, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Message-contract form: forwards the request to the channel as is and returns the raw
        ''' response.
        ''' </summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function GetTerminalData(ByVal request As AshraitService.GetTerminalDataRequest) As AshraitService.GetTerminalDataResponse Implements AshraitService.ABSRequestSoap.GetTerminalData
            ' Channel opens the client on first use. Set Endpoint and ClientCredentials before the
            ' first call, because later changes are ignored or rejected.
            Return MyBase.Channel.GetTerminalData(request)
        End Function
        
        ''' <summary>
        ''' Only credentials go out. TermData comes back through the ByRef string, and the Integer
        ''' returned is GetTerminalDataResult unchanged.
        ''' </summary>
        Public Function GetTerminalData(ByVal MerchantNumber As String, ByVal UserName As String, ByVal Password As String, ByRef TermData As String) As Integer
            ' A new request and body are built on every call, so the client carries no per-call
            ' data from one call to the next; only the channel is reused.
            Dim inValue As AshraitService.GetTerminalDataRequest = New AshraitService.GetTerminalDataRequest()
            ' Body is assigned before any field is set, because every field below is written
            ' through it.
            inValue.Body = New AshraitService.GetTerminalDataRequestBody()
            inValue.Body.MerchantNumber = MerchantNumber
            inValue.Body.UserName = UserName
            ' Credentials travel as plain body fields in every request rather than through
            ' ClientCredentials. That is why each flat overload repeats these three assignments.
            inValue.Body.Password = Password
            ' Going through the interface selects the message-contract overload rather than this
            ' one, which shares the name. A fault, timeout or communication error is thrown from
            ' this call, before any ByRef output is written, so on failure the caller's variables
            ' keep their previous values. The same holds for every flat overload below.
            Dim retVal As AshraitService.GetTerminalDataResponse = CType(Me,AshraitService.ABSRequestSoap).GetTerminalData(inValue)
            TermData = retVal.Body.TermData
            ' The Integer is returned as is, and nothing here turns any value into an exception.
            ' The caller has to inspect it; TermData has already been written whatever the Integer
            ' holds.
            Return retVal.Body.GetTerminalDataResult
        End Function
        
        ''' <summary>
        ''' The flat overload below reaches this form through the interface cast. Callers can also
        ''' use it directly to build the request themselves and to read every field of Body, not
        ''' only the ones the flat form copies out.
        ''' </summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function AuthCreditCardLegacy(ByVal request As AshraitService.AuthCreditCardLegacyRequest) As AshraitService.AuthCreditCardLegacyResponse Implements AshraitService.ABSRequestSoap.AuthCreditCardLegacy
            Return MyBase.Channel.AuthCreditCardLegacy(request)
        End Function
        
        ''' <summary>
        ''' Besides credentials only Intin is sent. Three strings come back: TransactionRecord,
        ''' ResultRecord and sExtraData.
        ''' </summary>
        Public Function AuthCreditCardLegacy(ByVal MerchantNumber As String, ByVal UserName As String, ByVal Password As String, ByVal Intin As String, ByRef TransactionRecord As String, ByRef ResultRecord As String, ByRef sExtraData As String) As Integer
            ' Of the authorize operations, this one sends the fewest fields: the three credentials
            ' and Intin.
            Dim inValue As AshraitService.AuthCreditCardLegacyRequest = New AshraitService.AuthCreditCardLegacyRequest()
            inValue.Body = New AshraitService.AuthCreditCardLegacyRequestBody()
            inValue.Body.MerchantNumber = MerchantNumber
            inValue.Body.UserName = UserName
            inValue.Body.Password = Password
            ' Intin is a single String and is forwarded unparsed, so any structure inside it is
            ' for the caller to build.
            inValue.Body.Intin = Intin
            Dim retVal As AshraitService.AuthCreditCardLegacyResponse = CType(Me,AshraitService.ABSRequestSoap).AuthCreditCardLegacy(inValue)
            ' The three outputs are assigned in this order. If a caller passes the same variable
            ' for two ByRef parameters, the later assignment wins. For example, passing one
            ' variable x for both TransactionRecord and sExtraData leaves x holding the sExtraData
            ' value.
            TransactionRecord = retVal.Body.TransactionRecord
            ResultRecord = retVal.Body.ResultRecord
            sExtraData = retVal.Body.sExtraData
            Return retVal.Body.AuthCreditCardLegacyResult
        End Function
        
        ''' <summary>
        ''' No exception handling exists on this path. A FaultException or CommunicationException
        ''' raised by the channel reaches the caller unchanged, and that includes calls made through
        ''' the flat overload.
        ''' </summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function AuthCreditCard(ByVal request As AshraitService.AuthCreditCardRequest) As AshraitService.AuthCreditCardResponse Implements AshraitService.ABSRequestSoap.AuthCreditCard
            Return MyBase.Channel.AuthCreditCard(request)
        End Function
        
        ''' <summary>
        ''' Date, time, transaction number and expiry are plain strings. Nothing here checks them
        ''' against the layouts their names give (yyyyMMdd, HHmm, six digits, YYMM), so a wrong
        ''' length or order reaches the service unchanged. Amount and TransactionAmount are also
        ''' strings and are sent without parsing.
        ''' </summary>
        Public Function AuthCreditCard(ByVal MerchantNumber As String, ByVal UserName As String, ByVal Password As String, ByVal TransactionDate_yyyyMMdd As String, ByVal TransactionTime_HHmm As String, ByVal UniqueTransactionNumber_SixDigits As String, ByVal CardNum As String, ByVal ExpDate_YYMM As String, ByVal Amount As String, ByVal TransactionType As String, ByVal Currency As String, ByVal Cvv2 As String, ByVal Eci As String, ByVal CavvUcaf As String, ByVal TransactionCurrency As String, ByVal TransactionAmount As String, ByVal ProviderFlag As String, ByVal ProviderNumber As String, ByRef TransactionRecord As String, ByRef ResultRecord As String) As Integer
            ' Every input is a String, so arguments given in the wrong position still compile and
            ' go out in the wrong fields. Named arguments such as CardNum:=value keep a call of
            ' this length readable and in order.
            Dim inValue As AshraitService.AuthCreditCardRequest = New AshraitService.AuthCreditCardRequest()
            inValue.Body = New AshraitService.AuthCreditCardRequestBody()
            inValue.Body.MerchantNumber = MerchantNumber
            inValue.Body.UserName = UserName
            inValue.Body.Password = Password
            inValue.Body.TransactionDate_yyyyMMdd = TransactionDate_yyyyMMdd
            inValue.Body.TransactionTime_HHmm = TransactionTime_HHmm
            ' Because the value is a String, leading zeros survive only if the caller keeps them.
            ' For example, 42.ToString() gives "42", while 42.ToString("D6") gives "000042".
            inValue.Body.UniqueTransactionNumber_SixDigits = UniqueTransactionNumber_SixDigits
            inValue.Body.CardNum = CardNum
            inValue.Body.ExpDate_YYMM = ExpDate_YYMM
            ' Amount reaches the service exactly as the caller formatted it. Formatting with the
            ' current culture can change the decimal separator: 12.5 becomes "12,5" under a
            ' culture that uses a comma. Formatting with CultureInfo.InvariantCulture keeps the
            ' text the same on every machine.
            inValue.Body.Amount = Amount
            inValue.Body.TransactionType = TransactionType
            inValue.Body.Currency = Currency
            inValue.Body.Cvv2 = Cvv2
            inValue.Body.Eci = Eci
            inValue.Body.CavvUcaf = CavvUcaf
            ' TransactionCurrency and TransactionAmount are set independently of Currency and
            ' Amount. This method neither derives one pair from the other nor checks that they
            ' agree.
            inValue.Body.TransactionCurrency = TransactionCurrency
            inValue.Body.TransactionAmount = TransactionAmount
            ' Among the authorize overloads, ProviderFlag and ProviderNumber appear only in this
            ' one's input list.
            inValue.Body.ProviderFlag = ProviderFlag
            inValue.Body.ProviderNumber = ProviderNumber
            ' The cast routes to the message-contract overload, which hands the request to
            ' Channel. The reply is fully deserialized before the next line runs.
            Dim retVal As AshraitService.AuthCreditCardResponse = CType(Me,AshraitService.ABSRequestSoap).AuthCreditCard(inValue)
            TransactionRecord = retVal.Body.TransactionRecord
            ResultRecord = retVal.Body.ResultRecord
            ' Both records are written before the Integer is returned, so they are set whatever
            ' the Integer holds. The caller decides what counts as success.
            Return retVal.Body.AuthCreditCardResult
        End Function
        
        ''' <summary>
        ''' Nothing here validates the request's fields before it goes to the channel.
        ''' </summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function AuthCreditCardFull(ByVal request As AshraitService.AuthCreditCardFullRequest) As AshraitService.AuthCreditCardFullResponse Implements AshraitService.ABSRequestSoap.AuthCreditCardFull
            Return MyBase.Channel.AuthCreditCardFull(request)
        End Function
        
        ''' <summary>
        ''' Track2, CardNum and ExpDate_YYMM are all sent as given, including empty strings; this
        ''' method does not choose between them. The same holds for every other optional-looking
        ''' field in the list.
        ''' </summary>
        Public Function AuthCreditCardFull(ByVal MerchantNumber As String, ByVal UserName As String, ByVal Password As String, ByVal TransactionDate_yyyyMMdd As String, ByVal TransactionTime_HHmm As String, ByVal UniqueTransactionNumber_SixDigits As String, ByVal Track2 As String, ByVal CardNum As String, ByVal ExpDate_YYMM As String, ByVal Amount As String, ByVal CochavAmount As String, ByVal TransactionType As String, ByVal CreditTerms As String, ByVal Currency As String, ByVal AuthNum As String, ByVal Code As String, ByVal FirstAmount As String, ByVal NonFirstAmount As String, ByVal NumOfPayment As String, ByVal SapakMutav As String, ByVal SapakMutavNo As String, ByVal UniqNum As String, ByVal ClubCode As String, ByVal ParamJ As String, ByVal AddData As String, ByVal Eci As String, ByVal Cvv2 As String, ByVal Id As String, ByVal CavvUcaf As String, ByVal Last4Digits As String, ByVal TransactionCurrency As String, ByVal TransactionAmount As String, ByRef TransactionRecord As String, ByRef ResultRecord As String) As Integer
            ' The thirty-two inputs are copied one to one into body fields of the same names.
            ' There is no defaulting, trimming or cross-checking along the way.
            Dim inValue As AshraitService.AuthCreditCardFullRequest = New AshraitService.AuthCreditCardFullRequest()
            inValue.Body = New AshraitService.AuthCreditCardFullRequestBody()
            inValue.Body.MerchantNumber = MerchantNumber
            inValue.Body.UserName = UserName
            inValue.Body.Password = Password
            inValue.Body.TransactionDate_yyyyMMdd = TransactionDate_yyyyMMdd
            inValue.Body.TransactionTime_HHmm = TransactionTime_HHmm
            inValue.Body.UniqueTransactionNumber_SixDigits = UniqueTransactionNumber_SixDigits
            inValue.Body.Track2 = Track2
            inValue.Body.CardNum = CardNum
            inValue.Body.ExpDate_YYMM = ExpDate_YYMM
            inValue.Body.Amount = Amount
            inValue.Body.CochavAmount = CochavAmount
            inValue.Body.TransactionType = TransactionType
            inValue.Body.CreditTerms = CreditTerms
            inValue.Body.Currency = Currency
            inValue.Body.AuthNum = AuthNum
            inValue.Body.Code = Code
            ' FirstAmount, NonFirstAmount and NumOfPayment are copied independently. No arithmetic
            ' here ties them to Amount or to each other.
            inValue.Body.FirstAmount = FirstAmount
            inValue.Body.NonFirstAmount = NonFirstAmount
            inValue.Body.NumOfPayment = NumOfPayment
            inValue.Body.SapakMutav = SapakMutav
            inValue.Body.SapakMutavNo = SapakMutavNo
            inValue.Body.UniqNum = UniqNum
            inValue.Body.ClubCode = ClubCode
            inValue.Body.ParamJ = ParamJ
            inValue.Body.AddData = AddData
            inValue.Body.Eci = Eci
            inValue.Body.Cvv2 = Cvv2
            ' Id, CavvUcaf and Last4Digits are forwarded verbatim. Last4Digits is not derived from
            ' CardNum, so the caller must supply it even when CardNum is also given.
            inValue.Body.Id = Id
            inValue.Body.CavvUcaf = CavvUcaf
            inValue.Body.Last4Digits = Last4Digits
            inValue.Body.TransactionCurrency = TransactionCurrency
            inValue.Body.TransactionAmount = TransactionAmount
            Dim retVal As AshraitService.AuthCreditCardFullResponse = CType(Me,AshraitService.ABSRequestSoap).AuthCreditCardFull(inValue)
            TransactionRecord = retVal.Body.TransactionRecord
            ResultRecord = retVal.Body.ResultRecord
            Return retVal.Body.AuthCreditCardFullResult
        End Function
        
        ''' <summary>
        ''' When this form is used directly, the reply arrives as an AuthCreditCardFullExResponse,
        ''' and sExtraData is read from its Body.
        ''' </summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function AuthCreditCardFullEx(ByVal request As AshraitService.AuthCreditCardFullExRequest) As AshraitService.AuthCreditCardFullExResponse Implements AshraitService.ABSRequestSoap.AuthCreditCardFullEx
            Return MyBase.Channel.AuthCreditCardFullEx(request)
        End Function
        
        ''' <summary>
        ''' Same inputs in the same order as AuthCreditCardFull; the only difference is the extra
        ''' sExtraData output. Keep the two parameter lists in step when either one changes.
        ''' </summary>
        Public Function AuthCreditCardFullEx(ByVal MerchantNumber As String, ByVal UserName As String, ByVal Password As String, ByVal TransactionDate_yyyyMMdd As String, ByVal TransactionTime_HHmm As String, ByVal UniqueTransactionNumber_SixDigits As String, ByVal Track2 As String, ByVal CardNum As String, ByVal ExpDate_YYMM As String, ByVal Amount As String, ByVal CochavAmount As String, ByVal TransactionType As String, ByVal CreditTerms As String, ByVal Currency As String, ByVal AuthNum As String, ByVal Code As String, ByVal FirstAmount As String, ByVal NonFirstAmount As String, ByVal NumOfPayment As String, ByVal SapakMutav As String, ByVal SapakMutavNo As String, ByVal UniqNum As String, ByVal ClubCode As String, ByVal ParamJ As String, ByVal AddData As String, ByVal Eci As String, ByVal Cvv2 As String, ByVal Id As String, ByVal CavvUcaf As String, ByVal Last4Digits As String, ByVal TransactionCurrency As String, ByVal TransactionAmount As String, ByRef TransactionRecord As String, ByRef ResultRecord As String, ByRef sExtraData As String) As Integer
            Dim inValue As AshraitService.AuthCreditCardFullExRequest = New AshraitService.AuthCreditCardFullExRequest()
            inValue.Body = New AshraitService.AuthCreditCardFullExRequestBody()
            inValue.Body.MerchantNumber = MerchantNumber
            inValue.Body.UserName = UserName
            inValue.Body.Password = Password
            inValue.Body.TransactionDate_yyyyMMdd = TransactionDate_yyyyMMdd
            inValue.Body.TransactionTime_HHmm = TransactionTime_HHmm
            inValue.Body.UniqueTransactionNumber_SixDigits = UniqueTransactionNumber_SixDigits
            inValue.Body.Track2 = Track2
            inValue.Body.CardNum = CardNum
            inValue.Body.ExpDate_YYMM = ExpDate_YYMM
            inValue.Body.Amount = Amount
            inValue.Body.CochavAmount = CochavAmount
            inValue.Body.TransactionType = TransactionType
            inValue.Body.CreditTerms = CreditTerms
            inValue.Body.Currency = Currency
            inValue.Body.AuthNum = AuthNum
            inValue.Body.Code = Code
            inValue.Body.FirstAmount = FirstAmount
            inValue.Body.NonFirstAmount = NonFirstAmount
            inValue.Body.NumOfPayment = NumOfPayment
            inValue.Body.SapakMutav = SapakMutav
            inValue.Body.SapakMutavNo = SapakMutavNo
            inValue.Body.UniqNum = UniqNum
            inValue.Body.ClubCode = ClubCode
            inValue.Body.ParamJ = ParamJ
            inValue.Body.AddData = AddData
            inValue.Body.Eci = Eci
            inValue.Body.Cvv2 = Cvv2
            inValue.Body.Id = Id
            inValue.Body.CavvUcaf = CavvUcaf
            inValue.Body.Last4Digits = Last4Digits
            inValue.Body.TransactionCurrency = TransactionCurrency
            inValue.Body.TransactionAmount = TransactionAmount
            ' The response type here is AuthCreditCardFullExResponse, and its Integer is read from
            ' AuthCreditCardFullExResult, not AuthCreditCardFullResult. Code copied between the
            ' two methods must change both names.
            Dim retVal As AshraitService.AuthCreditCardFullExResponse = CType(Me,AshraitService.ABSRequestSoap).AuthCreditCardFullEx(inValue)
            TransactionRecord = retVal.Body.TransactionRecord
            ResultRecord = retVal.Body.ResultRecord
            ' sExtraData is the one output AuthCreditCardFull does not return.
            sExtraData = retVal.Body.sExtraData
            Return retVal.Body.AuthCreditCardFullExResult
        End Function
        
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function GetResultDataByID(ByVal request As AshraitService.GetResultDataByIDRequest) As AshraitService.GetResultDataByIDResponse Implements AshraitService.ABSRequestSoap.GetResultDataByID
            Return MyBase.Channel.GetResultDataByID(request)
        End Function
        
        ''' <summary>
        ''' Looks up by DealId and returns the same two records the authorize calls return.
        ''' </summary>
        Public Function GetResultDataByID(ByVal MerchantNumber As String, ByVal UserName As String, ByVal Password As String, ByVal DealId As String, ByRef TransactionRecord As String, ByRef ResultRecord As String) As Integer
            Dim inValue As AshraitService.GetResultDataByIDRequest = New AshraitService.GetResultDataByIDRequest()
            inValue.Body = New AshraitService.GetResultDataByIDRequestBody()
            inValue.Body.MerchantNumber = MerchantNumber
            inValue.Body.UserName = UserName
            inValue.Body.Password = Password
            ' DealId is sent as a String. It has the same name and type as the ByRef output of
            ' AuthCreditCardPage.
            inValue.Body.DealId = DealId
            Dim retVal As AshraitService.GetResultDataByIDResponse = CType(Me,AshraitService.ABSRequestSoap).GetResultDataByID(inValue)
            TransactionRecord = retVal.Body.TransactionRecord
            ResultRecord = retVal.Body.ResultRecord
            Return retVal.Body.GetResultDataByIDResult
        End Function
        
        ''' <summary>
        ''' A caller using this form directly fills AuthCreditCardPageRequestBody itself, since
        ''' nothing here supplies defaults.
        ''' </summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function AuthCreditCardPage(ByVal request As AshraitService.AuthCreditCardPageRequest) As AshraitService.AuthCreditCardPageResponse Implements AshraitService.ABSRequestSoap.AuthCreditCardPage
            Return MyBase.Channel.AuthCreditCardPage(request)
        End Function
        
        ''' <summary>
        ''' No card data is sent here: no Track2, CardNum, expiry or Cvv2. MerchantURL is sent
        ''' instead, and the only output is DealId; this call returns no transaction or result
        ''' record.
        ''' </summary>
        Public Function AuthCreditCardPage(ByVal MerchantNumber As String, ByVal UserName As String, ByVal Password As String, ByVal TransactionDate_yyyyMMdd As String, ByVal TransactionTime_HHmm As String, ByVal UniqueTransactionNumber_SixDigits As String, ByVal Amount As String, ByVal CochavAmount As String, ByVal CreditTerms As String, ByVal Currency As String, ByVal AuthNum As String, ByVal Code As String, ByVal FirstAmount As String, ByVal NonFirstAmount As String, ByVal NumOfPayment As String, ByVal SapakMutav As String, ByVal SapakMutavNo As String, ByVal UniqNum As String, ByVal ClubCode As String, ByVal ParamJ As String, ByVal AddData As String, ByVal Eci As String, ByVal TransactionCurrency As String, ByVal TransactionAmount As String, ByVal MerchantURL As String, ByRef DealId As String) As Integer
            ' This overload sends twenty-five inputs. Besides the card fields noted above, it
            ' omits TransactionType, Id, CavvUcaf and Last4Digits compared with
            ' AuthCreditCardFull.
            Dim inValue As AshraitService.AuthCreditCardPageRequest = New AshraitService.AuthCreditCardPageRequest()
            inValue.Body = New AshraitService.AuthCreditCardPageRequestBody()
            inValue.Body.MerchantNumber = MerchantNumber
            inValue.Body.UserName = UserName
            inValue.Body.Password = Password
            inValue.Body.TransactionDate_yyyyMMdd = TransactionDate_yyyyMMdd
            inValue.Body.TransactionTime_HHmm = TransactionTime_HHmm
            inValue.Body.UniqueTransactionNumber_SixDigits = UniqueTransactionNumber_SixDigits
            inValue.Body.Amount = Amount
            inValue.Body.CochavAmount = CochavAmount
            inValue.Body.CreditTerms = CreditTerms
            inValue.Body.Currency = Currency
            inValue.Body.AuthNum = AuthNum
            inValue.Body.Code = Code
            inValue.Body.FirstAmount = FirstAmount
            inValue.Body.NonFirstAmount = NonFirstAmount
            inValue.Body.NumOfPayment = NumOfPayment
            inValue.Body.SapakMutav = SapakMutav
            inValue.Body.SapakMutavNo = SapakMutavNo
            inValue.Body.UniqNum = UniqNum
            inValue.Body.ClubCode = ClubCode
            inValue.Body.ParamJ = ParamJ
            inValue.Body.AddData = AddData
            inValue.Body.Eci = Eci
            inValue.Body.TransactionCurrency = TransactionCurrency
            inValue.Body.TransactionAmount = TransactionAmount
            ' MerchantURL is forwarded as a plain String. It is not parsed into a Uri here, so a
            ' malformed value is not caught before sending.
            inValue.Body.MerchantURL = MerchantURL
            Dim retVal As AshraitService.AuthCreditCardPageResponse = CType(Me,AshraitService.ABSRequestSoap).AuthCreditCardPage(inValue)
            DealId = retVal.Body.DealId
            Return retVal.Body.AuthCreditCardPageResult
        End Function
        
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function AuthCreditCardGas(ByVal request As AshraitService.AuthCreditCardGasRequest) As AshraitService.AuthCreditCardGasResponse Implements AshraitService.ABSRequestSoap.AuthCreditCardGas
            Return MyBase.Channel.AuthCreditCardGas(request)
        End Function
        
        ''' <summary>
        ''' Fuel variant. It adds GasolinType, GasolinLiter, OilLiter, OilAmount, Speedometer and
        ''' CarNo, and drops FirstAmount, NonFirstAmount, NumOfPayment, SapakMutav, SapakMutavNo,
        ''' TransactionCurrency and TransactionAmount from the AuthCreditCardFull list.
        ''' </summary>
        Public Function AuthCreditCardGas(ByVal MerchantNumber As String, ByVal UserName As String, ByVal Password As String, ByVal TransactionDate_yyyyMMdd As String, ByVal TransactionTime_HHmm As String, ByVal UniqueTransactionNumber_SixDigits As String, ByVal Track2 As String, ByVal CardNum As String, ByVal ExpDate_YYMM As String, ByVal Amount As String, ByVal CochavAmount As String, ByVal TransactionType As String, ByVal CreditTerms As String, ByVal Currency As String, ByVal AuthNum As String, ByVal Code As String, ByVal GasolinType As String, ByVal GasolinLiter As String, ByVal OilLiter As String, ByVal OilAmount As String, ByVal Speedometer As String, ByVal CarNo As String, ByVal UniqNum As String, ByVal ClubCode As String, ByVal ParamJ As String, ByVal AddData As String, ByVal Eci As String, ByVal Cvv2 As String, ByVal Id As String, ByVal CavvUcaf As String, ByVal Last4Digits As String, ByRef TransactionRecord As String, ByRef ResultRecord As String) As Integer
            ' This overload takes thirty-one inputs, with the fuel fields placed between Code and
            ' UniqNum in the parameter list. A call adapted from AuthCreditCardFull must move
            ' arguments, not just rename them.
            Dim inValue As AshraitService.AuthCreditCardGasRequest = New AshraitService.AuthCreditCardGasRequest()
            inValue.Body = New AshraitService.AuthCreditCardGasRequestBody()
            inValue.Body.MerchantNumber = MerchantNumber
            inValue.Body.UserName = UserName
            inValue.Body.Password = Password
            inValue.Body.TransactionDate_yyyyMMdd = TransactionDate_yyyyMMdd
            inValue.Body.TransactionTime_HHmm = TransactionTime_HHmm
            inValue.Body.UniqueTransactionNumber_SixDigits = UniqueTransactionNumber_SixDigits
            inValue.Body.Track2 = Track2
            inValue.Body.CardNum = CardNum
            inValue.Body.ExpDate_YYMM = ExpDate_YYMM
            inValue.Body.Amount = Amount
            inValue.Body.CochavAmount = CochavAmount
            inValue.Body.TransactionType = TransactionType
            inValue.Body.CreditTerms = CreditTerms
            inValue.Body.Currency = Currency
            inValue.Body.AuthNum = AuthNum
            inValue.Body.Code = Code
            ' The six fuel fields are Strings like every other input, so numbers carry whatever
            ' formatting the caller applied. For example, a Speedometer reading of 123456
            ' formatted with "N0" under an English culture goes out as "123,456", comma included.
            inValue.Body.GasolinType = GasolinType
            inValue.Body.GasolinLiter = GasolinLiter
            inValue.Body.OilLiter = OilLiter
            inValue.Body.OilAmount = OilAmount
            inValue.Body.Speedometer = Speedometer
            inValue.Body.CarNo = CarNo
            inValue.Body.UniqNum = UniqNum
            inValue.Body.ClubCode = ClubCode
            inValue.Body.ParamJ = ParamJ
            inValue.Body.AddData = AddData
            inValue.Body.Eci = Eci
            inValue.Body.Cvv2 = Cvv2
            inValue.Body.Id = Id
            inValue.Body.CavvUcaf = CavvUcaf
            inValue.Body.Last4Digits = Last4Digits
            Dim retVal As AshraitService.AuthCreditCardGasResponse = CType(Me,AshraitService.ABSRequestSoap).AuthCreditCardGas(inValue)
            TransactionRecord = retVal.Body.TransactionRecord
            ResultRecord = retVal.Body.ResultRecord
            Return retVal.Body.AuthCreditCardGasResult
        End Function
        
        ''' <summary>
        ''' The message-contract form returns ChangePasswordResponse whole. The flat form below
        ''' reads nothing from it except ChangePasswordResult.
        ''' </summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function ChangePassword(ByVal request As AshraitService.ChangePasswordRequest) As AshraitService.ChangePasswordResponse Implements AshraitService.ABSRequestSoap.ChangePassword
            Return MyBase.Channel.ChangePassword(request)
        End Function
        
        ''' <summary>
        ''' Current Password and NewPassword travel in the same request. The Integer result is the
        ''' only output.
        ''' </summary>
        Public Function ChangePassword(ByVal MerchantNumber As String, ByVal UserName As String, ByVal Password As String, ByVal NewPassword As String) As Integer
            Dim inValue As AshraitService.ChangePasswordRequest = New AshraitService.ChangePasswordRequest()
            inValue.Body = New AshraitService.ChangePasswordRequestBody()
            inValue.Body.MerchantNumber = MerchantNumber
            inValue.Body.UserName = UserName
            inValue.Body.Password = Password
            ' Nothing here stores NewPassword, and the client keeps no credentials between calls.
            ' Later calls use whatever Password the caller passes, so the caller must switch to
            ' the new value itself.
            inValue.Body.NewPassword = NewPassword
            Dim retVal As AshraitService.ChangePasswordResponse = CType(Me,AshraitService.ABSRequestSoap).ChangePassword(inValue)
            ' The Integer is the only sign of the outcome, and no exception is raised for any
            ' value it holds.
            Return retVal.Body.ChangePasswordResult
        End Function
        
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function GetParam(ByVal request As AshraitService.GetParamRequest) As AshraitService.GetParamResponse Implements AshraitService.ABSRequestSoap.GetParam
            Return MyBase.Channel.GetParam(request)
        End Function
        
        ''' <summary>
        ''' Only credentials are sent, and this overload exposes nothing but GetParamResult. To read
        ''' any other reply field, use the message-contract form.
        ''' </summary>
        Public Function GetParam(ByVal MerchantNumber As String, ByVal UserName As String, ByVal Password As String) As Integer
            Dim inValue As AshraitService.GetParamRequest = New AshraitService.GetParamRequest()
            inValue.Body = New AshraitService.GetParamRequestBody()
            inValue.Body.MerchantNumber = MerchantNumber
            inValue.Body.UserName = UserName
            inValue.Body.Password = Password
            Dim retVal As AshraitService.GetParamResponse = CType(Me,AshraitService.ABSRequestSoap).GetParam(inValue)
            Return retVal.Body.GetParamResult
        End Function
        
        ''' <summary>
        ''' A caller using this form keeps the sent SequenceNumberOfDepositForDate in the request
        ''' object and the returned one in the response, so both values stay available.
        ''' </summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function GetDepositInformation(ByVal request As AshraitService.GetDepositInformationRequest) As AshraitService.GetDepositInformationResponse Implements AshraitService.ABSRequestSoap.GetDepositInformation
            Return MyBase.Channel.GetDepositInformation(request)
        End Function
        
        ''' <summary>
        ''' SequenceNumberOfDepositForDate is both input and output. Its current value is sent, then
        ''' overwritten with the value in the reply, so the caller's variable always ends holding
        ''' what the service returned.
        ''' </summary>
        Public Function GetDepositInformation(ByVal MerchantNumber As String, ByVal UserName As String, ByVal Password As String, ByVal TransmitDate_yyyyMMdd As String, ByRef SequenceNumberOfDepositForDate As Integer, ByRef ReferenceNumber As Integer, ByRef TotalDebit As Integer, ByRef TotalCredit As Integer, ByRef TotalNumber As Integer) As Integer
            ' After a successful call, all five ByRef Integers are overwritten from the reply.
            ' Only SequenceNumberOfDepositForDate is also read before the call.
            Dim inValue As AshraitService.GetDepositInformationRequest = New AshraitService.GetDepositInformationRequest()
            inValue.Body = New AshraitService.GetDepositInformationRequestBody()
            inValue.Body.MerchantNumber = MerchantNumber
            inValue.Body.UserName = UserName
            inValue.Body.Password = Password
            ' TransmitDate_yyyyMMdd is a String, so the caller formats any DateTime.
            ' ToString("yyyyMMdd") pads month and day, so March 5 becomes "0305" after the year.
            ' Under a culture whose calendar is not Gregorian, such as th-TH, the year digits
            ' differ. Passing CultureInfo.InvariantCulture avoids that.
            inValue.Body.TransmitDate_yyyyMMdd = TransmitDate_yyyyMMdd
            ' The caller's current value goes out in the request. Because the parameter is ByRef,
            ' passing a literal or a property still compiles, but Visual Basic then writes the
            ' returned value into a temporary, and the caller never sees it.
            inValue.Body.SequenceNumberOfDepositForDate = SequenceNumberOfDepositForDate
            Dim retVal As AshraitService.GetDepositInformationResponse = CType(Me,AshraitService.ABSRequestSoap).GetDepositInformation(inValue)
            ' Example: a caller variable holding 2 is sent as 2. If the reply carries 3, the
            ' variable holds 3 after the call. If the call faults, it still holds 2.
            SequenceNumberOfDepositForDate = retVal.Body.SequenceNumberOfDepositForDate
            ReferenceNumber = retVal.Body.ReferenceNumber
            ' TotalDebit and TotalCredit are Integer, so they range from -2,147,483,648 to
            ' 2,147,483,647 and carry no fractional part.
            TotalDebit = retVal.Body.TotalDebit
            TotalCredit = retVal.Body.TotalCredit
            TotalNumber = retVal.Body.TotalNumber
            Return retVal.Body.GetDepositInformationResult
        End Function
        
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function GetDepositMoreInformation(ByVal request As AshraitService.GetDepositMoreInformationRequest) As AshraitService.GetDepositMoreInformationResponse Implements AshraitService.ABSRequestSoap.GetDepositMoreInformation
            Return MyBase.Channel.GetDepositMoreInformation(request)
        End Function
        
        ''' <summary>
        ''' ReferenceNumber is a String here, but GetDepositInformation and the deposit calls return
        ''' it as Integer, so convert it before passing it in. For example, a returned 1234 goes in
        ''' as "1234".
        ''' </summary>
        Public Function GetDepositMoreInformation(ByVal MerchantNumber As String, ByVal UserName As String, ByVal Password As String, ByVal TransmitDate_yyyyMMdd As String, ByVal ReferenceNumber As String, ByRef TotalTransDeals As String) As Integer
            Dim inValue As AshraitService.GetDepositMoreInformationRequest = New AshraitService.GetDepositMoreInformationRequest()
            inValue.Body = New AshraitService.GetDepositMoreInformationRequestBody()
            inValue.Body.MerchantNumber = MerchantNumber
            inValue.Body.UserName = UserName
            inValue.Body.Password = Password
            inValue.Body.TransmitDate_yyyyMMdd = TransmitDate_yyyyMMdd
            ' ReferenceNumber goes out as the caller's text. An Integer formatted with grouping,
            ' such as 1234.ToString("N0") under an English culture, would go out as "1,234", comma
            ' included.
            inValue.Body.ReferenceNumber = ReferenceNumber
            Dim retVal As AshraitService.GetDepositMoreInformationResponse = CType(Me,AshraitService.ABSRequestSoap).GetDepositMoreInformation(inValue)
            ' TotalTransDeals is a String output, unlike the Integer totals of
            ' GetDepositInformation, so the caller parses any count it holds.
            TotalTransDeals = retVal.Body.TotalTransDeals
            Return retVal.Body.GetDepositMoreInformationResult
        End Function
        
        ''' <summary>
        ''' When this form is used directly, TransErrRes and the four totals are all read from the
        ''' response Body; none of them is copied out.
        ''' </summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function DepositTransactionsEx2(ByVal request As AshraitService.DepositTransactionsEx2Request) As AshraitService.DepositTransactionsEx2Response Implements AshraitService.ABSRequestSoap.DepositTransactionsEx2
            Return MyBase.Channel.DepositTransactionsEx2(request)
        End Function
        
        ''' <summary>
        ''' TransArr is a single String here, unlike the ArrayOfString taken by
        ''' DepositTransactionsEx and DepositTransactions. TransErrRes comes back alongside the four
        ''' Integer totals.
        ''' </summary>
        Public Function DepositTransactionsEx2(ByVal MerchantNumber As String, ByVal UserName As String, ByVal Password As String, ByVal TransArr As String, ByRef ReferenceNumber As Integer, ByRef TotalDebit As Integer, ByRef TotalCredit As Integer, ByRef TotalNumber As Integer, ByRef TransErrRes As String) As Integer
            Dim inValue As AshraitService.DepositTransactionsEx2Request = New AshraitService.DepositTransactionsEx2Request()
            inValue.Body = New AshraitService.DepositTransactionsEx2RequestBody()
            inValue.Body.MerchantNumber = MerchantNumber
            inValue.Body.UserName = UserName
            inValue.Body.Password = Password
            ' TransArr goes out as one String exactly as given. Any joining of several
            ' transactions into that String is done by the caller.
            inValue.Body.TransArr = TransArr
            Dim retVal As AshraitService.DepositTransactionsEx2Response = CType(Me,AshraitService.ABSRequestSoap).DepositTransactionsEx2(inValue)
            ReferenceNumber = retVal.Body.ReferenceNumber
            TotalDebit = retVal.Body.TotalDebit
            TotalCredit = retVal.Body.TotalCredit
            TotalNumber = retVal.Body.TotalNumber
            ' TransErrRes is the output that DepositTransactionsEx lacks. It is written after the
            ' totals and before the Integer is returned.
            TransErrRes = retVal.Body.TransErrRes
            Return retVal.Body.DepositTransactionsEx2Result
        End Function
        
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function DepositTransactionsEx(ByVal request As AshraitService.DepositTransactionsExRequest) As AshraitService.DepositTransactionsExResponse Implements AshraitService.ABSRequestSoap.DepositTransactionsEx
            Return MyBase.Channel.DepositTransactionsEx(request)
        End Function
        
        ''' <summary>
        ''' The totals are not computed locally; all four are copied from the reply.
        ''' </summary>
        Public Function DepositTransactionsEx(ByVal MerchantNumber As String, ByVal UserName As String, ByVal Password As String, ByVal TransArr As AshraitService.ArrayOfString, ByRef ReferenceNumber As Integer, ByRef TotalDebit As Integer, ByRef TotalCredit As Integer, ByRef TotalNumber As Integer) As Integer
            Dim inValue As AshraitService.DepositTransactionsExRequest = New AshraitService.DepositTransactionsExRequest()
            inValue.Body = New AshraitService.DepositTransactionsExRequestBody()
            inValue.Body.MerchantNumber = MerchantNumber
            inValue.Body.UserName = UserName
            inValue.Body.Password = Password
            inValue.Body.TransArr = TransArr
            Dim retVal As AshraitService.DepositTransactionsExResponse = CType(Me,AshraitService.ABSRequestSoap).DepositTransactionsEx(inValue)
            ReferenceNumber = retVal.Body.ReferenceNumber
            TotalDebit = retVal.Body.TotalDebit
            TotalCredit = retVal.Body.TotalCredit
            TotalNumber = retVal.Body.TotalNumber
            ' The totals above are set before this Integer is returned, whatever value it holds.
            Return retVal.Body.DepositTransactionsExResult
        End Function
        
        ''' <summary>
        ''' DepositTransactions and DepositTransactionsEx take the same request fields, but they are
        ''' separate actions with their own message types.
        ''' </summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function DepositTransactions(ByVal request As AshraitService.DepositTransactionsRequest) As AshraitService.DepositTransactionsResponse Implements AshraitService.ABSRequestSoap.DepositTransactions
            Return MyBase.Channel.DepositTransactions(request)
        End Function
        
        ''' <summary>
        ''' Same input as DepositTransactionsEx but returns only the Integer result, with no
        ''' reference number or totals.
        ''' </summary>
        Public Function DepositTransactions(ByVal MerchantNumber As String, ByVal UserName As String, ByVal Password As String, ByVal TransArr As AshraitService.ArrayOfString) As Integer
            Dim inValue As AshraitService.DepositTransactionsRequest = New AshraitService.DepositTransactionsRequest()
            inValue.Body = New AshraitService.DepositTransactionsRequestBody()
            inValue.Body.MerchantNumber = MerchantNumber
            inValue.Body.UserName = UserName
            inValue.Body.Password = Password
            inValue.Body.TransArr = TransArr
            Dim retVal As AshraitService.DepositTransactionsResponse = CType(Me,AshraitService.ABSRequestSoap).DepositTransactions(inValue)
            ' To get a reference number and totals, call DepositTransactionsEx, which takes the
            ' same four inputs.
            Return retVal.Body.DepositTransactionsResult
        End Function
    End Class
    
End Namespace
