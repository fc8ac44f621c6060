' Message shapes for a SOAP client built on WCF, one set per remote operation: a request message
' contract wraps a data-contract body that holds the inputs, and a response message contract wraps
' a body that holds an Integer result code plus any outputs. A caller fills a request body, either
' through its all-fields constructor or by setting the public fields, and hands the wrapped
' message to the channel, which serializes it. The reply is read back into the matching response
' wrapper. Every type here is a plain holder with public fields and no shared state. The only link
' between operations is the deposit data that one reply returns and a later request can send back.
Imports System.Runtime.Serialization

Namespace AshraitService
    
    ''' <summary>
    ''' Each request body keeps its fields as text and sends them exactly as set, because nothing in
    ''' the class formats or checks a value. Every data-contract class here uses the same XML
    ''' namespace as the body elements of the message wrappers. Changing that namespace on only some
    ''' of the classes would make their elements stop matching the ones the service reads and
    ''' writes.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.3.1.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://shva.co.il/xmlwebservices/")>  _
    Public Class AuthCreditCardPageRequestBody
        
        ''' <summary>
        ''' With EmitDefaultValue false, a String left as Nothing is omitted from the XML entirely.
        ''' A zero-length string is not the default value, so it is still written as an empty
        ''' element. Order fixes the element's position, which is 0 for this field, and the
        ''' serializer matches incoming elements by position as well as by name. Renumbering a field
        ''' or renaming it (the element name is taken from the field name) changes the wire format.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public MerchantNumber As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public UserName As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public Password As String
        
        ''' <summary>
        ''' The date and time travel as plain strings. The suffixes yyyyMMdd and HHmm are only part
        ''' of the field names, so the caller must build text in that shape. For example, a
        ''' transaction at 14:05 on a given day is written as "1405" in the time field.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public TransactionDate_yyyyMMdd As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=4)>  _
        Public TransactionTime_HHmm As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=5)>  _
        Public UniqueTransactionNumber_SixDigits As String
        
        ''' <summary>
        ''' Amounts are strings too, so no number formatting or rounding happens in this class.
        ''' Whatever text the caller supplies, including its decimal style, is sent as is.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=6)>  _
        Public Amount As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=7)>  _
        Public CochavAmount As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=8)>  _
        Public CreditTerms As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=9)>  _
        Public Currency As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=10)>  _
        Public AuthNum As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=11)>  _
        Public Code As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=12)>  _
        Public FirstAmount As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=13)>  _
        Public NonFirstAmount As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=14)>  _
        Public NumOfPayment As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=15)>  _
        Public SapakMutav As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=16)>  _
        Public SapakMutavNo As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=17)>  _
        Public UniqNum As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=18)>  _
        Public ClubCode As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=19)>  _
        Public ParamJ As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=20)>  _
        Public AddData As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=21)>  _
        Public Eci As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=22)>  _
        Public TransactionCurrency As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=23)>  _
        Public TransactionAmount As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=24)>  _
        Public MerchantURL As String
        
        ''' <summary>
        ''' The parameterless constructor leaves every field as Nothing. If the object is sent
        ''' without setting any fields, the body element goes out with no children at all.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' The parameters follow the same sequence as the Order values 0 to 24. All 25 are Strings,
        ''' so passing two of them in swapped positions still compiles and silently sends each value
        ''' under the other's element.
        ''' </summary>
        Public Sub New(ByVal MerchantNumber As String, ByVal UserName As String, ByVal Password As String, ByVal TransactionDate_yyyyMMdd As String, ByVal TransactionTime_HHmm As String, ByVal UniqueTransactionNumber_SixDigits As String, ByVal Amount As String, ByVal CochavAmount As String, ByVal CreditTerms As String, ByVal Currency As String, ByVal AuthNum As String, ByVal Code As String, ByVal FirstAmount As String, ByVal NonFirstAmount As String, ByVal NumOfPayment As String, ByVal SapakMutav As String, ByVal SapakMutavNo As String, ByVal UniqNum As String, ByVal ClubCode As String, ByVal ParamJ As String, ByVal AddData As String, ByVal Eci As String, ByVal TransactionCurrency As String, ByVal TransactionAmount As String, ByVal MerchantURL As String)
            MyBase.New
            ' Each parameter has the same name as a field. Me. is what selects the field, and
            ' since Visual Basic ignores case, dropping Me. would assign the parameter to itself
            ' and leave the field as Nothing.
            Me.MerchantNumber = MerchantNumber
            Me.UserName = UserName
            Me.Password = Password
            Me.TransactionDate_yyyyMMdd = TransactionDate_yyyyMMdd
            Me.TransactionTime_HHmm = TransactionTime_HHmm
            Me.UniqueTransactionNumber_SixDigits = UniqueTransactionNumber_SixDigits
            Me.Amount = Amount
            Me.CochavAmount = CochavAmount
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
            Me.TransactionCurrency = TransactionCurrency
            Me.TransactionAmount = TransactionAmount
            Me.MerchantURL = MerchantURL
        End Sub
    End Class
    
    ''' <summary>
    ''' IsWrapped false means no extra element named after this class surrounds the body. The single
    ''' body member is the whole SOAP body, and its element name comes from the attribute below.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.3.1.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class AuthCreditCardPageResponse
        
        ''' <summary>
        ''' The body element is named after the operation plus "Response". If the service's reply
        ''' element had a different name or namespace, this member would not be filled and Body
        ''' would stay Nothing after the call.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://shva.co.il/xmlwebservices/", Name:="AuthCreditCardPageResponse", Order:=0)>  _
        Public Body As AuthCreditCardPageResponseBody
        
        ''' <summary>
        ''' This constructor leaves Body as Nothing, so code that reads results must check for that
        ''' before touching any field of Body.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As AuthCreditCardPageResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.3.1.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://shva.co.il/xmlwebservices/")>  _
    Public Class AuthCreditCardPageResponseBody
        
        ''' <summary>
        ''' The result code has no EmitDefaultValue setting, so it is always written, even when it
        ''' is zero. When reading, an absent element also leaves the field at zero, so a zero here
        ''' does not show whether the service actually sent a code.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)>  _
        Public AuthCreditCardPageResult As Integer
        
        ''' <summary>
        ''' DealId is the only text output of this operation. If the reply leaves the element out,
        ''' the field stays Nothing rather than an empty string.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public DealId As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal AuthCreditCardPageResult As Integer, ByVal DealId As String)
            MyBase.New
            Me.AuthCreditCardPageResult = AuthCreditCardPageResult
            Me.DealId = DealId
        End Sub
    End Class
    
    ''' <summary>
    ''' The request wrapper for the AuthCreditCardGas operation. Because IsWrapped is false, its
    ''' Body is serialized directly as the element named AuthCreditCardGas.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.3.1.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class AuthCreditCardGasRequest
        
        ''' <summary>
        ''' Body must be set before sending. If it is left as Nothing, no operation element carries
        ''' the inputs.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://shva.co.il/xmlwebservices/", Name:="AuthCreditCardGas", Order:=0)>  _
        Public Body As AuthCreditCardGasRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As AuthCreditCardGasRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' This body repeats the first six fields of the page request at the same Order positions.
    ''' After them it adds card, vehicle and fuel fields, so the remaining positions differ from
    ''' that class and cannot be copied from it position by position.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.3.1.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://shva.co.il/xmlwebservices/")>  _
    Public Class AuthCreditCardGasRequestBody
        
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
        ''' Track2 and the card number with its expiry are separate optional elements. Each one left
        ''' as Nothing is omitted, so the caller decides which of them appear in the request.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=6)>  _
        Public Track2 As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=7)>  _
        Public CardNum As String
        
        ''' <summary>
        ''' ExpDate_YYMM is named with a two-digit year followed by a two-digit month, for example
        ''' "2608". Nothing here reorders or validates the digits.
        ''' </summary>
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
        Public GasolinType As String
        
        ''' <summary>
        ''' The litre, amount and speedometer values are all strings. Numeric text is sent exactly
        ''' as given, with no unit conversion or range check.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=17)>  _
        Public GasolinLiter As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=18)>  _
        Public OilLiter As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=19)>  _
        Public OilAmount As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=20)>  _
        Public Speedometer As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=21)>  _
        Public CarNo As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=22)>  _
        Public UniqNum As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=23)>  _
        Public ClubCode As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=24)>  _
        Public ParamJ As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=25)>  _
        Public AddData As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=26)>  _
        Public Eci As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=27)>  _
        Public Cvv2 As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=28)>  _
        Public Id As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=29)>  _
        Public CavvUcaf As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=30)>  _
        Public Last4Digits As String
        
        ''' <summary>
        ''' Using this constructor and then setting only some fields is the usual way to send a
        ''' sparse request. Every field left as Nothing is simply omitted from the XML.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' This constructor takes 31 String parameters in the same sequence as Order 0 to 30. A
        ''' swapped pair of arguments compiles without warning and places both values under the
        ''' wrong elements.
        ''' </summary>
        Public Sub New(ByVal MerchantNumber As String, ByVal UserName As String, ByVal Password As String, ByVal TransactionDate_yyyyMMdd As String, ByVal TransactionTime_HHmm As String, ByVal UniqueTransactionNumber_SixDigits As String, ByVal Track2 As String, ByVal CardNum As String, ByVal ExpDate_YYMM As String, ByVal Amount As String, ByVal CochavAmount As String, ByVal TransactionType As String, ByVal CreditTerms As String, ByVal Currency As String, ByVal AuthNum As String, ByVal Code As String, ByVal GasolinType As String, ByVal GasolinLiter As String, ByVal OilLiter As String, ByVal OilAmount As String, ByVal Speedometer As String, ByVal CarNo As String, ByVal UniqNum As String, ByVal ClubCode As String, ByVal ParamJ As String, ByVal AddData As String, ByVal Eci As String, ByVal Cvv2 As String, ByVal Id As String, ByVal CavvUcaf As String, ByVal Last4Digits As String)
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
            Me.GasolinType = GasolinType
            Me.GasolinLiter = GasolinLiter
            Me.OilLiter = OilLiter
            Me.OilAmount = OilAmount
            Me.Speedometer = Speedometer
            Me.CarNo = CarNo
            Me.UniqNum = UniqNum
            Me.ClubCode = ClubCode
            Me.ParamJ = ParamJ
            Me.AddData = AddData
            Me.Eci = Eci
            Me.Cvv2 = Cvv2
            Me.Id = Id
            Me.CavvUcaf = CavvUcaf
            ' The assignment sequence mirrors the parameter list. Adding a field means adding it
            ' to the class, to this parameter list and to this block, and giving it the next free
            ' Order value.
            Me.Last4Digits = Last4Digits
        End Sub
    End Class
    
    ''' <summary>
    ''' The response wrapper for AuthCreditCardGas. Its Body stays Nothing if the reply element is
    ''' not found under the expected name and namespace.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.3.1.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class AuthCreditCardGasResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://shva.co.il/xmlwebservices/", Name:="AuthCreditCardGasResponse", Order:=0)>  _
        Public Body As AuthCreditCardGasResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As AuthCreditCardGasResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Besides the result code, the reply carries two text records. Both are optional and come back
    ''' as Nothing when the service omits them.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.3.1.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://shva.co.il/xmlwebservices/")>  _
    Public Class AuthCreditCardGasResponseBody
        
        ''' <summary>
        ''' This code is always written and defaults to zero when absent, just like the result code
        ''' in the other response bodies here.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)>  _
        Public AuthCreditCardGasResult As Integer
        
        ''' <summary>
        ''' TransactionRecord and ResultRecord are kept as single strings. Any inner layout they
        ''' have has to be parsed by the caller; this class does not split them.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public TransactionRecord As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public ResultRecord As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal AuthCreditCardGasResult As Integer, ByVal TransactionRecord As String, ByVal ResultRecord As String)
            MyBase.New
            Me.AuthCreditCardGasResult = AuthCreditCardGasResult
            Me.TransactionRecord = TransactionRecord
            Me.ResultRecord = ResultRecord
        End Sub
    End Class
    
    ''' <summary>
    ''' The request wrapper for ChangePassword. As with the others, the body member itself is the
    ''' whole SOAP body because IsWrapped is false.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.3.1.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class ChangePasswordRequest
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://shva.co.il/xmlwebservices/", Name:="ChangePassword", Order:=0)>  _
        Public Body As ChangePasswordRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As ChangePasswordRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Holds the merchant identity, the current password and the replacement password for the
    ''' ChangePassword operation.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.3.1.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://shva.co.il/xmlwebservices/")>  _
    Public Class ChangePasswordRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public MerchantNumber As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public UserName As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public Password As String
        
        ''' <summary>
        ''' NewPassword follows Password at Order 3. Setting only NewPassword and leaving Password
        ''' as Nothing omits the current-password element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public NewPassword As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' The arguments are four Strings in a row, with the current password before the new one.
        ''' Swapping those two still compiles.
        ''' </summary>
        Public Sub New(ByVal MerchantNumber As String, ByVal UserName As String, ByVal Password As String, ByVal NewPassword As String)
            MyBase.New
            Me.MerchantNumber = MerchantNumber
            Me.UserName = UserName
            Me.Password = Password
            Me.NewPassword = NewPassword
        End Sub
    End Class
    
    ''' <summary>
    ''' The response wrapper for ChangePassword. Its body carries only a result code.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.3.1.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class ChangePasswordResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://shva.co.il/xmlwebservices/", Name:="ChangePasswordResponse", Order:=0)>  _
        Public Body As ChangePasswordResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As ChangePasswordResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.3.1.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://shva.co.il/xmlwebservices/")>  _
    Public Class ChangePasswordResponseBody
        
        ''' <summary>
        ''' The only output of ChangePassword. It is always serialized, and it reads as zero if the
        ''' service leaves it out.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)>  _
        Public ChangePasswordResult As Integer
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal ChangePasswordResult As Integer)
            MyBase.New
            Me.ChangePasswordResult = ChangePasswordResult
        End Sub
    End Class
    
    ''' <summary>
    ''' The request wrapper for GetParam. Its body sends just the three identity fields that start
    ''' every request body in this file.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.3.1.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class GetParamRequest
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://shva.co.il/xmlwebservices/", Name:="GetParam", Order:=0)>  _
        Public Body As GetParamRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As GetParamRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.3.1.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://shva.co.il/xmlwebservices/")>  _
    Public Class GetParamRequestBody
        
        ''' <summary>
        ''' These three fields use Order 0 to 2 here as in every other request body. Code that fills
        ''' identity fields for several operations can therefore set them the same way on each.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public MerchantNumber As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public UserName As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public Password As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' The three-String constructor follows Order 0 to 2, so the merchant number goes first and
        ''' the password last.
        ''' </summary>
        Public Sub New(ByVal MerchantNumber As String, ByVal UserName As String, ByVal Password As String)
            MyBase.New
            Me.MerchantNumber = MerchantNumber
            Me.UserName = UserName
            Me.Password = Password
        End Sub
    End Class
    
    ''' <summary>
    ''' The response wrapper for GetParam. Its body holds a single Integer.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.3.1.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class GetParamResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://shva.co.il/xmlwebservices/", Name:="GetParamResponse", Order:=0)>  _
        Public Body As GetParamResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As GetParamResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.3.1.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://shva.co.il/xmlwebservices/")>  _
    Public Class GetParamResponseBody
        
        ''' <summary>
        ''' GetParam returns nothing but this Integer code, so all of the operation's outcome is
        ''' carried in this value.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)>  _
        Public GetParamResult As Integer
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal GetParamResult As Integer)
            MyBase.New
            Me.GetParamResult = GetParamResult
        End Sub
    End Class
    
    ''' <summary>
    ''' The request wrapper for GetDepositInformation, which asks about one deposit identified by a
    ''' transmit date and a sequence number.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.3.1.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class GetDepositInformationRequest
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://shva.co.il/xmlwebservices/", Name:="GetDepositInformation", Order:=0)>  _
        Public Body As GetDepositInformationRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As GetDepositInformationRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Mixes String identity fields with one Integer, so two different default rules apply when
    ''' this body is serialized.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.3.1.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://shva.co.il/xmlwebservices/")>  _
    Public Class GetDepositInformationRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public MerchantNumber As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public UserName As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public Password As String
        
        ''' <summary>
        ''' The transmit date is text named for the yyyyMMdd pattern. Unlike the Integer below it,
        ''' it is left out when Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public TransmitDate_yyyyMMdd As String
        
        ''' <summary>
        ''' This Integer has no EmitDefaultValue setting, so it is always sent. A request built with
        ''' the parameterless constructor therefore sends 0 here rather than omitting the element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=4)>  _
        Public SequenceNumberOfDepositForDate As Integer
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' The sequence number is the only non-String parameter, so it is the one argument the
        ''' compiler checks for type; the String arguments around it can still be swapped unnoticed.
        ''' </summary>
        Public Sub New(ByVal MerchantNumber As String, ByVal UserName As String, ByVal Password As String, ByVal TransmitDate_yyyyMMdd As String, ByVal SequenceNumberOfDepositForDate As Integer)
            MyBase.New
            Me.MerchantNumber = MerchantNumber
            Me.UserName = UserName
            Me.Password = Password
            Me.TransmitDate_yyyyMMdd = TransmitDate_yyyyMMdd
            Me.SequenceNumberOfDepositForDate = SequenceNumberOfDepositForDate
        End Sub
    End Class
    
    ''' <summary>
    ''' The response wrapper for GetDepositInformation. Body stays Nothing if the reply element does
    ''' not match.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.3.1.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class GetDepositInformationResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://shva.co.il/xmlwebservices/", Name:="GetDepositInformationResponse", Order:=0)>  _
        Public Body As GetDepositInformationResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As GetDepositInformationResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Every output is an Integer that is always written. When reading, an absent element becomes
    ''' 0, so zero totals and missing totals look the same.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.3.1.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://shva.co.il/xmlwebservices/")>  _
    Public Class GetDepositInformationResponseBody
        
        ''' <summary>
        ''' The result code, at Order 0 like in every response body here.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)>  _
        Public GetDepositInformationResult As Integer
        
        ''' <summary>
        ''' Echoes the sequence number under the same name as the request field, so the caller can
        ''' compare it with what was sent.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)>  _
        Public SequenceNumberOfDepositForDate As Integer
        
        ''' <summary>
        ''' ReferenceNumber is an Integer here but a String in the GetDepositMoreInformation
        ''' request. Passing it on needs a conversion, for example 4711 becomes "4711" through
        ''' ToString.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=2)>  _
        Public ReferenceNumber As Integer
        
        ''' <summary>
        ''' The totals are Int32. A reply value outside -2,147,483,648 to 2,147,483,647, or one with
        ''' a decimal point, cannot be read into these fields and makes deserialization fail.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=3)>  _
        Public TotalDebit As Integer
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=4)>  _
        Public TotalCredit As Integer
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=5)>  _
        Public TotalNumber As Integer
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal GetDepositInformationResult As Integer, ByVal SequenceNumberOfDepositForDate As Integer, ByVal ReferenceNumber As Integer, ByVal TotalDebit As Integer, ByVal TotalCredit As Integer, ByVal TotalNumber As Integer)
            MyBase.New
            Me.GetDepositInformationResult = GetDepositInformationResult
            Me.SequenceNumberOfDepositForDate = SequenceNumberOfDepositForDate
            Me.ReferenceNumber = ReferenceNumber
            Me.TotalDebit = TotalDebit
            Me.TotalCredit = TotalCredit
            Me.TotalNumber = TotalNumber
        End Sub
    End Class
    
    ''' <summary>
    ''' The request wrapper for GetDepositMoreInformation, whose body pairs a transmit date with a
    ''' reference number.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.3.1.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class GetDepositMoreInformationRequest
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://shva.co.il/xmlwebservices/", Name:="GetDepositMoreInformation", Order:=0)>  _
        Public Body As GetDepositMoreInformationRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As GetDepositMoreInformationRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' All five fields are Strings, so unlike the deposit-information request, nothing is sent when
    ''' a field is left as Nothing.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.3.1.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://shva.co.il/xmlwebservices/")>  _
    Public Class GetDepositMoreInformationRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public MerchantNumber As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public UserName As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public Password As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public TransmitDate_yyyyMMdd As String
        
        ''' <summary>
        ''' ReferenceNumber is text here, while GetDepositInformation returns it as an Integer. The
        ''' caller has to convert it, and any leading zeros in the text are sent exactly as written.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=4)>  _
        Public ReferenceNumber As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Five String parameters in Order sequence, with the date before the reference number.
        ''' Swapping those two compiles without complaint.
        ''' </summary>
        Public Sub New(ByVal MerchantNumber As String, ByVal UserName As String, ByVal Password As String, ByVal TransmitDate_yyyyMMdd As String, ByVal ReferenceNumber As String)
            MyBase.New
            Me.MerchantNumber = MerchantNumber
            Me.UserName = UserName
            Me.Password = Password
            Me.TransmitDate_yyyyMMdd = TransmitDate_yyyyMMdd
            Me.ReferenceNumber = ReferenceNumber
        End Sub
    End Class
    
    ''' <summary>
    ''' The response wrapper for GetDepositMoreInformation. Its Body holds a result code and one
    ''' text field.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.3.1.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class GetDepositMoreInformationResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://shva.co.il/xmlwebservices/", Name:="GetDepositMoreInformationResponse", Order:=0)>  _
        Public Body As GetDepositMoreInformationResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As GetDepositMoreInformationResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Pairs an always-written Integer code with an optional text total.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.3.1.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://shva.co.il/xmlwebservices/")>  _
    Public Class GetDepositMoreInformationResponseBody
        
        ''' <summary>
        ''' Always serialized, and zero when absent, like each other result code in this file.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)>  _
        Public GetDepositMoreInformationResult As Integer
        
        ''' <summary>
        ''' TotalTransDeals comes back as text, not a number. The caller must parse it, and it is
        ''' Nothing when the reply omits the element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public TotalTransDeals As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal GetDepositMoreInformationResult As Integer, ByVal TotalTransDeals As String)
            MyBase.New
            Me.GetDepositMoreInformationResult = GetDepositMoreInformationResult
            Me.TotalTransDeals = TotalTransDeals
        End Sub
    End Class
End Namespace
