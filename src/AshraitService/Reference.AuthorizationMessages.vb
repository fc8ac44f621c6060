' Defines the SOAP messages for a card-authorization web service, with a request wrapper and a
' response wrapper per operation, each holding one Body object that carries the real fields. The
' wrappers are unwrapped message contracts, so the Body is written directly inside the SOAP body
' under the element name set on it: the operation name for requests, and that name plus Response
' for replies. The Body classes are data contracts whose members are written in ascending Order
' within the service's XML namespace. A caller fills a request Body, places it in its wrapper and
' hands the wrapper to the client proxy; the reply comes back as a response wrapper whose Body
' holds an Integer result and string records. Every value sent is a String, so dates, times,
' amounts and padding are the caller's responsibility; nothing here converts or checks them.
Imports System.Runtime.Serialization

Namespace AshraitService
    
    ''' <summary>
    ''' Request wrapper for the AuthCreditCard operation. With IsWrapped false, WCF adds no element
    ''' of its own, so the SOAP body holds only the Body member. DebuggerStepThrough makes the
    ''' debugger step over its constructors, and the EditorBrowsable setting keeps it out of
    ''' ordinary IntelliSense listings.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.3.1.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class AuthCreditCardRequest
        
        ''' <summary>
        ''' The Name and Namespace here, not the field name, decide the element the service sees;
        ''' changing either makes the service stop recognizing the request. The type is spelled with
        ''' the SmartRetailTester root namespace, so moving this Namespace block means updating
        ''' every such reference in the file.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="AuthCreditCard", [Namespace]:="http://shva.co.il/xmlwebservices/", Order:=0)>  _
        Public Body As SmartRetailTester.AshraitService.AuthCreditCardRequestBody
        
        ''' <summary>
        ''' Leaves Body as Nothing so the Body can be built separately and assigned later; this
        ''' constructor sets nothing, so Body has to be assigned before the wrapper goes to the
        ''' proxy.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores the given Body reference itself, so changes made to that Body object before the
        ''' call are still included in what is sent.
        ''' </summary>
        Public Sub New(ByVal Body As SmartRetailTester.AshraitService.AuthCreditCardRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Fields of the basic authorization request, 18 members numbered Order 0 through 17. The
    ''' serializer writes them in Order sequence, so those numbers, not the declaration order, fix
    ''' the element order the service expects. Inserting a member means renumbering the members
    ''' after it.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.3.1.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://shva.co.il/xmlwebservices/")>  _
    Public Class AuthCreditCardRequestBody
        
        ''' <summary>
        ''' EmitDefaultValue false on every String member means a field left as Nothing is omitted
        ''' from the XML instead of being sent as a nil element, so optional fields can simply be
        ''' left unset. The merchant number, user name and password travel in the body of each
        ''' request rather than in a header.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public MerchantNumber As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public UserName As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public Password As String
        
        ''' <summary>
        ''' The suffix names the expected layout, eight characters of year, month and day. No
        ''' DateTime is formatted here, so the caller renders it, for example with
        ''' ToString("yyyyMMdd").
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public TransactionDate_yyyyMMdd As String
        
        ''' <summary>
        ''' Four characters of 24-hour time with no separator, so 2:05 in the afternoon is sent as
        ''' "1405".
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=4)>  _
        Public TransactionTime_HHmm As String
        
        ''' <summary>
        ''' Nothing here pads or checks the value, so the caller supplies the six characters the
        ''' name describes; a counter of 42 would go out as "000042".
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=5)>  _
        Public UniqueTransactionNumber_SixDigits As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=6)>  _
        Public CardNum As String
        
        ''' <summary>
        ''' The year comes first in this layout, so a card's printed month/year has to be swapped
        ''' before it is stored here.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=7)>  _
        Public ExpDate_YYMM As String
        
        ''' <summary>
        ''' Held as text, and no decimal or unit conversion happens in this class; whatever string
        ''' the caller puts here is sent unchanged.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=8)>  _
        Public Amount As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=9)>  _
        Public TransactionType As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=10)>  _
        Public Currency As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=11)>  _
        Public Cvv2 As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=12)>  _
        Public Eci As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=13)>  _
        Public CavvUcaf As String
        
        ''' <summary>
        ''' TransactionCurrency and TransactionAmount are separate members from Currency and Amount,
        ''' and each pair is sent whenever it is set; nothing here keeps them consistent with each
        ''' other.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=14)>  _
        Public TransactionCurrency As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=15)>  _
        Public TransactionAmount As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=16)>  _
        Public ProviderFlag As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=17)>  _
        Public ProviderNumber As String
        
        ''' <summary>
        ''' All 18 fields start as Nothing, and with EmitDefaultValue false any field the caller
        ''' never sets is left out of the request.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Assigns the arguments to the fields one-to-one, in the same sequence as their Order
        ''' values. Because every parameter is a String, two swapped arguments still compile and
        ''' silently send values in the wrong elements; named arguments such as Amount:= avoid that.
        ''' </summary>
        Public Sub New(ByVal MerchantNumber As String, ByVal UserName As String, ByVal Password As String, ByVal TransactionDate_yyyyMMdd As String, ByVal TransactionTime_HHmm As String, ByVal UniqueTransactionNumber_SixDigits As String, ByVal CardNum As String, ByVal ExpDate_YYMM As String, ByVal Amount As String, ByVal TransactionType As String, ByVal Currency As String, ByVal Cvv2 As String, ByVal Eci As String, ByVal CavvUcaf As String, ByVal TransactionCurrency As String, ByVal TransactionAmount As String, ByVal ProviderFlag As String, ByVal ProviderNumber As String)
            MyBase.New
            Me.MerchantNumber = MerchantNumber
            Me.UserName = UserName
            Me.Password = Password
            Me.TransactionDate_yyyyMMdd = TransactionDate_yyyyMMdd
            Me.TransactionTime_HHmm = TransactionTime_HHmm
            Me.UniqueTransactionNumber_SixDigits = UniqueTransactionNumber_SixDigits
            Me.CardNum = CardNum
            Me.ExpDate_YYMM = ExpDate_YYMM
            Me.Amount = Amount
            Me.TransactionType = TransactionType
            Me.Currency = Currency
            Me.Cvv2 = Cvv2
            Me.Eci = Eci
            Me.CavvUcaf = CavvUcaf
            Me.TransactionCurrency = TransactionCurrency
            Me.TransactionAmount = TransactionAmount
            Me.ProviderFlag = ProviderFlag
            Me.ProviderNumber = ProviderNumber
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply wrapper for AuthCreditCard. The unwrapped contract means the reply's single body
    ''' element is read straight into Body.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.3.1.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class AuthCreditCardResponse
        
        ''' <summary>
        ''' This Name must match the element the service returns for the reply to be read into Body;
        ''' it is the request name with Response appended.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="AuthCreditCardResponse", [Namespace]:="http://shva.co.il/xmlwebservices/", Order:=0)>  _
        Public Body As SmartRetailTester.AshraitService.AuthCreditCardResponseBody
        
        ''' <summary>
        ''' Allows an empty wrapper to be created, with Body left as Nothing until it is assigned.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Keeps the given Body reference; no copy is made.
        ''' </summary>
        Public Sub New(ByVal Body As SmartRetailTester.AshraitService.AuthCreditCardResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Body of the AuthCreditCard reply: an Integer result followed by two string records, in that
    ''' Order.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.3.1.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://shva.co.il/xmlwebservices/")>  _
    Public Class AuthCreditCardResponseBody
        
        ''' <summary>
        ''' No EmitDefaultValue false here, so the result is always written, even when it is 0. When
        ''' reading, an absent element leaves the field at its default 0, so 0 by itself cannot tell
        ''' a returned zero from a missing element. This class attaches no meaning to the codes.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)>  _
        Public AuthCreditCardResult As Integer
        
        ''' <summary>
        ''' Kept as one raw string; this class does no parsing of it, and it stays Nothing when the
        ''' reply omits it.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public TransactionRecord As String
        
        ''' <summary>
        ''' Like TransactionRecord, a single unparsed string that is Nothing when the element is
        ''' absent.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public ResultRecord As String
        
        ''' <summary>
        ''' Leaves the result at 0 and both records as Nothing.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Sets the result code and both records directly, in Order sequence.
        ''' </summary>
        Public Sub New(ByVal AuthCreditCardResult As Integer, ByVal TransactionRecord As String, ByVal ResultRecord As String)
            MyBase.New
            Me.AuthCreditCardResult = AuthCreditCardResult
            Me.TransactionRecord = TransactionRecord
            Me.ResultRecord = ResultRecord
        End Sub
    End Class
    
    ''' <summary>
    ''' Request wrapper for the AuthCreditCardFull operation; it works like the basic wrapper but
    ''' carries the larger Body type.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.3.1.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class AuthCreditCardFullRequest
        
        ''' <summary>
        ''' The element name AuthCreditCardFull is what separates this request on the wire from the
        ''' basic and Ex variants.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="AuthCreditCardFull", [Namespace]:="http://shva.co.il/xmlwebservices/", Order:=0)>  _
        Public Body As SmartRetailTester.AshraitService.AuthCreditCardFullRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As SmartRetailTester.AshraitService.AuthCreditCardFullRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Fields of the full authorization request, 32 members numbered Order 0 through 31. The first
    ''' six match the basic request, but Track2 takes Order 6, so CardNum and the members after it
    ''' sit one Order higher than in the basic body. The same field therefore has different Order
    ''' numbers in the two classes, and copying Order values between them would misplace elements.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.3.1.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://shva.co.il/xmlwebservices/")>  _
    Public Class AuthCreditCardFullRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public MerchantNumber As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public UserName As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public Password As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public TransactionDate_yyyyMMdd As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=4)>  _
        Public TransactionTime_HHmm As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=5)>  _
        Public UniqueTransactionNumber_SixDigits As String
        
        ''' <summary>
        ''' Track2 and CardNum/ExpDate_YYMM are independent optional strings; with EmitDefaultValue
        ''' false, whichever ones are left Nothing are simply not sent.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=6)>  _
        Public Track2 As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=7)>  _
        Public CardNum As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=8)>  _
        Public ExpDate_YYMM As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=9)>  _
        Public Amount As String
        
        ''' <summary>
        ''' A second amount beside Amount, also plain text; nothing here relates the two values.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=10)>  _
        Public CochavAmount As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=11)>  _
        Public TransactionType As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=12)>  _
        Public CreditTerms As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=13)>  _
        Public Currency As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=14)>  _
        Public AuthNum As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=15)>  _
        Public Code As String
        
        ''' <summary>
        ''' FirstAmount, NonFirstAmount and NumOfPayment are unrelated strings to this class;
        ''' nothing checks that they add up to Amount or agree with each other.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=16)>  _
        Public FirstAmount As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=17)>  _
        Public NonFirstAmount As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=18)>  _
        Public NumOfPayment As String
        
        ''' <summary>
        ''' SapakMutav and SapakMutavNo are sent as given, and each is omitted when left Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=19)>  _
        Public SapakMutav As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=20)>  _
        Public SapakMutavNo As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=21)>  _
        Public UniqNum As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=22)>  _
        Public ClubCode As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=23)>  _
        Public ParamJ As String
        
        ''' <summary>
        ''' Free text passed through unchanged; this class puts no limit on its length or content.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=24)>  _
        Public AddData As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=25)>  _
        Public Eci As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=26)>  _
        Public Cvv2 As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=27)>  _
        Public Id As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=28)>  _
        Public CavvUcaf As String
        
        ''' <summary>
        ''' Sent alongside CardNum as its own element; nothing here derives it from CardNum or
        ''' checks that the two agree.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=29)>  _
        Public Last4Digits As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=30)>  _
        Public TransactionCurrency As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=31)>  _
        Public TransactionAmount As String
        
        ''' <summary>
        ''' Starts all 32 fields as Nothing, so only the fields assigned afterward appear in the
        ''' request.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Assigns 32 String arguments positionally in Order sequence. Track2 comes before CardNum
        ''' here, unlike the basic body, so reusing a call written for the basic constructor shifts
        ''' every value by one place; named arguments avoid this.
        ''' </summary>
        Public Sub New(ByVal MerchantNumber As String, ByVal UserName As String, ByVal Password As String, ByVal TransactionDate_yyyyMMdd As String, ByVal TransactionTime_HHmm As String, ByVal UniqueTransactionNumber_SixDigits As String, ByVal Track2 As String, ByVal CardNum As String, ByVal ExpDate_YYMM As String, ByVal Amount As String, ByVal CochavAmount As String, ByVal TransactionType As String, ByVal CreditTerms As String, ByVal Currency As String, ByVal AuthNum As String, ByVal Code As String, ByVal FirstAmount As String, ByVal NonFirstAmount As String, ByVal NumOfPayment As String, ByVal SapakMutav As String, ByVal SapakMutavNo As String, ByVal UniqNum As String, ByVal ClubCode As String, ByVal ParamJ As String, ByVal AddData As String, ByVal Eci As String, ByVal Cvv2 As String, ByVal Id As String, ByVal CavvUcaf As String, ByVal Last4Digits As String, ByVal TransactionCurrency As String, ByVal TransactionAmount As String)
            MyBase.New
            Me.MerchantNumber = MerchantNumber
            Me.UserName = UserName
            Me.Password = Password
            Me.TransactionDate_yyyyMMdd = TransactionDate_yyyyMMdd
            Me.TransactionTime_HHmm = TransactionTime_HHmm
            Me.UniqueTransactionNumber_SixDigits = UniqueTransactionNumber_SixDigits
            Me.Track2 = Track2
            Me.CardNum = CardNum
            Me.ExpDate_YYMM = ExpDate_YYMM
            Me.Amount = Amount
            Me.CochavAmount = CochavAmount
            Me.TransactionType = TransactionType
            Me.CreditTerms = CreditTerms
            Me.Currency = Currency
            Me.AuthNum = AuthNum
            Me.Code = Code
            Me.FirstAmount = FirstAmount
            Me.NonFirstAmount = NonFirstAmount
            Me.NumOfPayment = NumOfPayment
            Me.SapakMutav = SapakMutav
            Me.SapakMutavNo = SapakMutavNo
            Me.UniqNum = UniqNum
            Me.ClubCode = ClubCode
            Me.ParamJ = ParamJ
            Me.AddData = AddData
            Me.Eci = Eci
            Me.Cvv2 = Cvv2
            Me.Id = Id
            Me.CavvUcaf = CavvUcaf
            Me.Last4Digits = Last4Digits
            Me.TransactionCurrency = TransactionCurrency
            Me.TransactionAmount = TransactionAmount
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply wrapper for AuthCreditCardFull; its Body has the same three-member shape as the basic
    ''' reply.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.3.1.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class AuthCreditCardFullResponse
        
        ''' <summary>
        ''' Must match the reply element name, the request name with Response appended, for the body
        ''' to be read.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="AuthCreditCardFullResponse", [Namespace]:="http://shva.co.il/xmlwebservices/", Order:=0)>  _
        Public Body As SmartRetailTester.AshraitService.AuthCreditCardFullResponseBody
        
        ''' <summary>
        ''' Creates the wrapper with Body left as Nothing.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Keeps the given Body reference as is.
        ''' </summary>
        Public Sub New(ByVal Body As SmartRetailTester.AshraitService.AuthCreditCardFullResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Body of the full reply. Its result member is named AuthCreditCardFullResult, and that name
    ''' is the element the serializer looks for, so it is not interchangeable with the basic reply's
    ''' member.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.3.1.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://shva.co.il/xmlwebservices/")>  _
    Public Class AuthCreditCardFullResponseBody
        
        ''' <summary>
        ''' Always serialized, even at 0; an absent element reads back as 0.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)>  _
        Public AuthCreditCardFullResult As Integer
        
        ''' <summary>
        ''' Raw record strings, Nothing when the reply leaves them out.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public TransactionRecord As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public ResultRecord As String
        
        ''' <summary>
        ''' Leaves the result at 0 and both records as Nothing.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Sets all three members directly from the arguments.
        ''' </summary>
        Public Sub New(ByVal AuthCreditCardFullResult As Integer, ByVal TransactionRecord As String, ByVal ResultRecord As String)
            MyBase.New
            Me.AuthCreditCardFullResult = AuthCreditCardFullResult
            Me.TransactionRecord = TransactionRecord
            Me.ResultRecord = ResultRecord
        End Sub
    End Class
    
    ''' <summary>
    ''' Request wrapper for AuthCreditCardFullEx. Its Body has the same fields as the Full request,
    ''' so the element name below is the only difference on the wire.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.3.1.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class AuthCreditCardFullExRequest
        
        ''' <summary>
        ''' The element name AuthCreditCardFullEx is what routes the request to the Ex operation
        ''' instead of the Full one.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="AuthCreditCardFullEx", [Namespace]:="http://shva.co.il/xmlwebservices/", Order:=0)>  _
        Public Body As SmartRetailTester.AshraitService.AuthCreditCardFullExRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As SmartRetailTester.AshraitService.AuthCreditCardFullExRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Member names, types and Order values are identical to AuthCreditCardFullRequestBody, so
    ''' values can be copied member by member. The two are still separate types, and neither can be
    ''' assigned where the other is expected.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.3.1.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://shva.co.il/xmlwebservices/")>  _
    Public Class AuthCreditCardFullExRequestBody
        
        ''' <summary>
        ''' As in the other request bodies, every member here omits itself from the XML when left as
        ''' Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public MerchantNumber As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public UserName As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public Password As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public TransactionDate_yyyyMMdd As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=4)>  _
        Public TransactionTime_HHmm As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=5)>  _
        Public UniqueTransactionNumber_SixDigits As String
        
        ''' <summary>
        ''' Track2 sits at Order 6 ahead of CardNum, the same layout as the Full body.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=6)>  _
        Public Track2 As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=7)>  _
        Public CardNum As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=8)>  _
        Public ExpDate_YYMM As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=9)>  _
        Public Amount As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=10)>  _
        Public CochavAmount As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=11)>  _
        Public TransactionType As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=12)>  _
        Public CreditTerms As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=13)>  _
        Public Currency As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=14)>  _
        Public AuthNum As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=15)>  _
        Public Code As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=16)>  _
        Public FirstAmount As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=17)>  _
        Public NonFirstAmount As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=18)>  _
        Public NumOfPayment As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=19)>  _
        Public SapakMutav As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=20)>  _
        Public SapakMutavNo As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=21)>  _
        Public UniqNum As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=22)>  _
        Public ClubCode As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=23)>  _
        Public ParamJ As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=24)>  _
        Public AddData As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=25)>  _
        Public Eci As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=26)>  _
        Public Cvv2 As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=27)>  _
        Public Id As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=28)>  _
        Public CavvUcaf As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=29)>  _
        Public Last4Digits As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=30)>  _
        Public TransactionCurrency As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=31)>  _
        Public TransactionAmount As String
        
        ''' <summary>
        ''' Starts every field as Nothing; only the fields assigned afterward are sent.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Same 32-argument positional layout as the Full constructor, with Track2 before CardNum,
        ''' and the same risk that swapped String arguments compile without error.
        ''' </summary>
        Public Sub New(ByVal MerchantNumber As String, ByVal UserName As String, ByVal Password As String, ByVal TransactionDate_yyyyMMdd As String, ByVal TransactionTime_HHmm As String, ByVal UniqueTransactionNumber_SixDigits As String, ByVal Track2 As String, ByVal CardNum As String, ByVal ExpDate_YYMM As String, ByVal Amount As String, ByVal CochavAmount As String, ByVal TransactionType As String, ByVal CreditTerms As String, ByVal Currency As String, ByVal AuthNum As String, ByVal Code As String, ByVal FirstAmount As String, ByVal NonFirstAmount As String, ByVal NumOfPayment As String, ByVal SapakMutav As String, ByVal SapakMutavNo As String, ByVal UniqNum As String, ByVal ClubCode As String, ByVal ParamJ As String, ByVal AddData As String, ByVal Eci As String, ByVal Cvv2 As String, ByVal Id As String, ByVal CavvUcaf As String, ByVal Last4Digits As String, ByVal TransactionCurrency As String, ByVal TransactionAmount As String)
            MyBase.New
            Me.MerchantNumber = MerchantNumber
            Me.UserName = UserName
            Me.Password = Password
            Me.TransactionDate_yyyyMMdd = TransactionDate_yyyyMMdd
            Me.TransactionTime_HHmm = TransactionTime_HHmm
            Me.UniqueTransactionNumber_SixDigits = UniqueTransactionNumber_SixDigits
            Me.Track2 = Track2
            Me.CardNum = CardNum
            Me.ExpDate_YYMM = ExpDate_YYMM
            Me.Amount = Amount
            Me.CochavAmount = CochavAmount
            Me.TransactionType = TransactionType
            Me.CreditTerms = CreditTerms
            Me.Currency = Currency
            Me.AuthNum = AuthNum
            Me.Code = Code
            Me.FirstAmount = FirstAmount
            Me.NonFirstAmount = NonFirstAmount
            Me.NumOfPayment = NumOfPayment
            Me.SapakMutav = SapakMutav
            Me.SapakMutavNo = SapakMutavNo
            Me.UniqNum = UniqNum
            Me.ClubCode = ClubCode
            Me.ParamJ = ParamJ
            Me.AddData = AddData
            Me.Eci = Eci
            Me.Cvv2 = Cvv2
            Me.Id = Id
            Me.CavvUcaf = CavvUcaf
            Me.Last4Digits = Last4Digits
            Me.TransactionCurrency = TransactionCurrency
            Me.TransactionAmount = TransactionAmount
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply wrapper for AuthCreditCardFullEx.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.3.1.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class AuthCreditCardFullExResponse
        
        ''' <summary>
        ''' Must match the reply element name for the serializer to fill Body.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="AuthCreditCardFullExResponse", [Namespace]:="http://shva.co.il/xmlwebservices/", Order:=0)>  _
        Public Body As SmartRetailTester.AshraitService.AuthCreditCardFullExResponseBody
        
        ''' <summary>
        ''' Creates the wrapper with Body left as Nothing.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Keeps the given Body reference as is.
        ''' </summary>
        Public Sub New(ByVal Body As SmartRetailTester.AshraitService.AuthCreditCardFullExResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Body of the Ex reply. It has the three members of the Full reply plus sExtraData at Order 3,
    ''' which is written after ResultRecord.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.3.1.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://shva.co.il/xmlwebservices/")>  _
    Public Class AuthCreditCardFullExResponseBody
        
        ''' <summary>
        ''' Always serialized, even at 0; a missing element leaves it at 0.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)>  _
        Public AuthCreditCardFullExResult As Integer
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public TransactionRecord As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public ResultRecord As String
        
        ''' <summary>
        ''' Extra string that only this reply has; it is Nothing when the service leaves it out, so
        ''' code reading it must allow for that.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public sExtraData As String
        
        ''' <summary>
        ''' Leaves the result at 0 and all three strings as Nothing.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Sets all four members in Order sequence; the argument order matches the field order.
        ''' </summary>
        Public Sub New(ByVal AuthCreditCardFullExResult As Integer, ByVal TransactionRecord As String, ByVal ResultRecord As String, ByVal sExtraData As String)
            MyBase.New
            Me.AuthCreditCardFullExResult = AuthCreditCardFullExResult
            Me.TransactionRecord = TransactionRecord
            Me.ResultRecord = ResultRecord
            Me.sExtraData = sExtraData
        End Sub
    End Class
    
    ''' <summary>
    ''' Request wrapper for GetResultDataByID, which sends only credentials and a deal identifier
    ''' rather than card data.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.3.1.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class GetResultDataByIDRequest
        
        ''' <summary>
        ''' The element name GetResultDataByID selects this operation on the service.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetResultDataByID", [Namespace]:="http://shva.co.il/xmlwebservices/", Order:=0)>  _
        Public Body As SmartRetailTester.AshraitService.GetResultDataByIDRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As SmartRetailTester.AshraitService.GetResultDataByIDRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Request body with four members: the same three credential fields as the authorization
    ''' requests, at Order 0 to 2, plus DealId at Order 3.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.3.1.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://shva.co.il/xmlwebservices/")>  _
    Public Class GetResultDataByIDRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public MerchantNumber As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public UserName As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public Password As String
        
        ''' <summary>
        ''' Sent exactly as given; this class enforces no format, and the element is omitted when
        ''' DealId is left Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public DealId As String
        
        ''' <summary>
        ''' All four fields start as Nothing.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Assigns the four arguments in Order sequence.
        ''' </summary>
        Public Sub New(ByVal MerchantNumber As String, ByVal UserName As String, ByVal Password As String, ByVal DealId As String)
            MyBase.New
            Me.MerchantNumber = MerchantNumber
            Me.UserName = UserName
            Me.Password = Password
            Me.DealId = DealId
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply wrapper for GetResultDataByID.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.3.1.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class GetResultDataByIDResponse
        
        ''' <summary>
        ''' Must match the reply element name for Body to be filled.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetResultDataByIDResponse", [Namespace]:="http://shva.co.il/xmlwebservices/", Order:=0)>  _
        Public Body As SmartRetailTester.AshraitService.GetResultDataByIDResponseBody
        
        ''' <summary>
        ''' Creates the wrapper with Body left as Nothing.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Keeps the given Body reference as is.
        ''' </summary>
        Public Sub New(ByVal Body As SmartRetailTester.AshraitService.GetResultDataByIDResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Same shape as the authorization replies: an Integer result followed by the two record
    ''' strings, with a result member named after this operation.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.3.1.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://shva.co.il/xmlwebservices/")>  _
    Public Class GetResultDataByIDResponseBody
        
        ''' <summary>
        ''' Always written, even at 0; an absent element reads back as 0.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)>  _
        Public GetResultDataByIDResult As Integer
        
        ''' <summary>
        ''' Unparsed record strings, Nothing when they are absent from the reply.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public TransactionRecord As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public ResultRecord As String
        
        ''' <summary>
        ''' Leaves the result at 0 and both records as Nothing.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Sets the result code and both records directly.
        ''' </summary>
        Public Sub New(ByVal GetResultDataByIDResult As Integer, ByVal TransactionRecord As String, ByVal ResultRecord As String)
            MyBase.New
            Me.GetResultDataByIDResult = GetResultDataByIDResult
            Me.TransactionRecord = TransactionRecord
            Me.ResultRecord = ResultRecord
        End Sub
    End Class
    
    ''' <summary>
    ''' Request wrapper for the AuthCreditCardPage operation, built on the same unwrapped pattern as
    ''' the other request wrappers.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.3.1.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class AuthCreditCardPageRequest
        
        ''' <summary>
        ''' The element name AuthCreditCardPage selects this operation; the Body type is again
        ''' spelled with the SmartRetailTester root namespace.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="AuthCreditCardPage", [Namespace]:="http://shva.co.il/xmlwebservices/", Order:=0)>  _
        Public Body As SmartRetailTester.AshraitService.AuthCreditCardPageRequestBody
        
        ''' <summary>
        ''' Creates the wrapper with Body left as Nothing, to be assigned before sending.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Keeps the given Body reference, so later edits to that object before the call are
        ''' included in what is sent.
        ''' </summary>
        Public Sub New(ByVal Body As SmartRetailTester.AshraitService.AuthCreditCardPageRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
End Namespace
