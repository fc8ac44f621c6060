' Defines the request and reply message shapes for three deposit operations of AshraitService.
' Each direction uses a pair of classes: an outer message class whose single Body field becomes
' the unwrapped SOAP body, and an inner data contract whose ordered fields become that body's
' child elements. A caller fills a request body with merchant number, user name, password and the
' transactions, wraps it in the matching request message, and reads the integer result and totals
' from the reply body. The Ex variant adds a reference number and totals to the reply. The Ex2
' variant sends the transactions as one String and adds an error string to the reply.
Namespace AshraitService

    ''' <summary>
    ''' IsWrapped is false, so no extra wrapper element is written around the message. The Body
    ''' field itself is serialized as the single body element, named DepositTransactions in the
    ''' service namespace, and that name and namespace must match what the service expects for this
    ''' operation.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.3.1.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class DepositTransactionsRequest

        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DepositTransactions", Namespace:="http://shva.co.il/xmlwebservices/", Order:=0)>  _
        Public Body As SmartRetailTester.AshraitService.DepositTransactionsRequestBody

        ''' <summary>
        ''' Leaves Body as Nothing; the caller must assign a body before the message is sent.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub

        ''' <summary>
        ''' Only stores the reference it is given, so the body object stays shared with the caller
        ''' and later changes to its fields still show up in this message.
        ''' </summary>
        Public Sub New(ByVal Body As SmartRetailTester.AshraitService.DepositTransactionsRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class

    ''' <summary>
    ''' The Order values fix the element sequence on the wire as MerchantNumber, UserName, Password,
    ''' TransArr. No Name is set, so each element is named after its field, and renaming a field or
    ''' changing an Order changes the XML the service receives. Every field has EmitDefaultValue
    ''' false, so a field left as Nothing is omitted rather than sent as an empty element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.3.1.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute(Namespace:="http://shva.co.il/xmlwebservices/")>  _
    Public Class DepositTransactionsRequestBody

        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public MerchantNumber As String

        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public UserName As String

        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public Password As String

        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public TransArr As ArrayOfString

        ''' <summary>
        ''' Leaves all four fields Nothing, so a body built this way and sent unchanged carries no
        ''' child elements.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub

        ''' <summary>
        ''' Copies the four arguments as given; a Nothing argument stays Nothing and is therefore
        ''' dropped from the serialized body.
        ''' </summary>
        Public Sub New(ByVal MerchantNumber As String, ByVal UserName As String, ByVal Password As String, ByVal TransArr As ArrayOfString)
            MyBase.New
            Me.MerchantNumber = MerchantNumber
            Me.UserName = UserName
            Me.Password = Password
            Me.TransArr = TransArr
        End Sub
    End Class

    ''' <summary>
    ''' Reply counterpart of DepositTransactionsRequest; the incoming body element named
    ''' DepositTransactionsResponse is read into Body.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.3.1.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class DepositTransactionsResponse

        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DepositTransactionsResponse", Namespace:="http://shva.co.il/xmlwebservices/", Order:=0)>  _
        Public Body As SmartRetailTester.AshraitService.DepositTransactionsResponseBody

        Public Sub New()
            MyBase.New
        End Sub

        Public Sub New(ByVal Body As SmartRetailTester.AshraitService.DepositTransactionsResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class

    ''' <summary>
    ''' Its one field sets no EmitDefaultValue, so the default of true applies. A result of 0 is
    ''' still written as an element instead of being left out.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.3.1.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute(Namespace:="http://shva.co.il/xmlwebservices/")>  _
    Public Class DepositTransactionsResponseBody

        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)>  _
        Public DepositTransactionsResult As Integer

        Public Sub New()
            MyBase.New
        End Sub

        Public Sub New(ByVal DepositTransactionsResult As Integer)
            MyBase.New
            Me.DepositTransactionsResult = DepositTransactionsResult
        End Sub
    End Class

    ''' <summary>
    ''' Same shape as DepositTransactionsRequest but for the DepositTransactionsEx operation; only
    ''' the body element name and the body type differ.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.3.1.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class DepositTransactionsExRequest

        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DepositTransactionsEx", Namespace:="http://shva.co.il/xmlwebservices/", Order:=0)>  _
        Public Body As SmartRetailTester.AshraitService.DepositTransactionsExRequestBody

        Public Sub New()
            MyBase.New
        End Sub

        Public Sub New(ByVal Body As SmartRetailTester.AshraitService.DepositTransactionsExRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class

    ''' <summary>
    ''' Field list, types and ordering match DepositTransactionsRequestBody, including ArrayOfString
    ''' for TransArr. The two classes are not related by inheritance, so an instance of one cannot
    ''' be passed where the other is expected.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.3.1.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute(Namespace:="http://shva.co.il/xmlwebservices/")>  _
    Public Class DepositTransactionsExRequestBody

        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public MerchantNumber As String

        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public UserName As String

        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public Password As String

        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public TransArr As ArrayOfString

        Public Sub New()
            MyBase.New
        End Sub

        ''' <summary>
        ''' Stores the arguments unchanged; no check of the credentials or the transaction list
        ''' happens here.
        ''' </summary>
        Public Sub New(ByVal MerchantNumber As String, ByVal UserName As String, ByVal Password As String, ByVal TransArr As ArrayOfString)
            MyBase.New
            Me.MerchantNumber = MerchantNumber
            Me.UserName = UserName
            Me.Password = Password
            Me.TransArr = TransArr
        End Sub
    End Class

    ''' <summary>
    ''' Reply message for the Ex operation, reading the DepositTransactionsExResponse body element
    ''' into Body.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.3.1.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class DepositTransactionsExResponse

        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DepositTransactionsExResponse", Namespace:="http://shva.co.il/xmlwebservices/", Order:=0)>  _
        Public Body As SmartRetailTester.AshraitService.DepositTransactionsExResponseBody

        Public Sub New()
            MyBase.New
        End Sub

        Public Sub New(ByVal Body As SmartRetailTester.AshraitService.DepositTransactionsExResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class

    ''' <summary>
    ''' Five Integer fields are read in Order 0 to 4: the operation result, ReferenceNumber,
    ''' TotalDebit, TotalCredit and TotalNumber. None sets EmitDefaultValue, so each is always
    ''' written; a zero total goes out as 0 rather than being omitted.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.3.1.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute(Namespace:="http://shva.co.il/xmlwebservices/")>  _
    Public Class DepositTransactionsExResponseBody

        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)>  _
        Public DepositTransactionsExResult As Integer

        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)>  _
        Public ReferenceNumber As Integer

        <System.Runtime.Serialization.DataMemberAttribute(Order:=2)>  _
        Public TotalDebit As Integer

        <System.Runtime.Serialization.DataMemberAttribute(Order:=3)>  _
        Public TotalCredit As Integer

        <System.Runtime.Serialization.DataMemberAttribute(Order:=4)>  _
        Public TotalNumber As Integer

        Public Sub New()
            MyBase.New
        End Sub

        ''' <summary>
        ''' Assigns each argument to the field of the same name. All five parameters are Integer, so
        ''' swapping two at a call site still compiles, for example passing the credit total into
        ''' the TotalDebit position.
        ''' </summary>
        Public Sub New(ByVal DepositTransactionsExResult As Integer, ByVal ReferenceNumber As Integer, ByVal TotalDebit As Integer, ByVal TotalCredit As Integer, ByVal TotalNumber As Integer)
            MyBase.New
            Me.DepositTransactionsExResult = DepositTransactionsExResult
            Me.ReferenceNumber = ReferenceNumber
            Me.TotalDebit = TotalDebit
            Me.TotalCredit = TotalCredit
            Me.TotalNumber = TotalNumber
        End Sub
    End Class

    ''' <summary>
    ''' Request message for the Ex2 operation; Body becomes the DepositTransactionsEx2 element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.3.1.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class DepositTransactionsEx2Request

        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DepositTransactionsEx2", Namespace:="http://shva.co.il/xmlwebservices/", Order:=0)>  _
        Public Body As SmartRetailTester.AshraitService.DepositTransactionsEx2RequestBody

        Public Sub New()
            MyBase.New
        End Sub

        Public Sub New(ByVal Body As SmartRetailTester.AshraitService.DepositTransactionsEx2RequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class

    ''' <summary>
    ''' Differs from the other two request bodies only in TransArr, which here is a single String
    ''' rather than ArrayOfString, so all transactions travel inside one text element. As with the
    ''' other fields, a Nothing TransArr is omitted entirely.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.3.1.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute(Namespace:="http://shva.co.il/xmlwebservices/")>  _
    Public Class DepositTransactionsEx2RequestBody

        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public MerchantNumber As String

        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public UserName As String

        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public Password As String

        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public TransArr As String

        Public Sub New()
            MyBase.New
        End Sub

        ''' <summary>
        ''' Stores the four strings as given; building the combined TransArr text is left to the
        ''' caller.
        ''' </summary>
        Public Sub New(ByVal MerchantNumber As String, ByVal UserName As String, ByVal Password As String, ByVal TransArr As String)
            MyBase.New
            Me.MerchantNumber = MerchantNumber
            Me.UserName = UserName
            Me.Password = Password
            Me.TransArr = TransArr
        End Sub
    End Class

    ''' <summary>
    ''' Reply message for the Ex2 operation, reading the DepositTransactionsEx2Response body element
    ''' into Body.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.3.1.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class DepositTransactionsEx2Response

        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DepositTransactionsEx2Response", Namespace:="http://shva.co.il/xmlwebservices/", Order:=0)>  _
        Public Body As SmartRetailTester.AshraitService.DepositTransactionsEx2ResponseBody

        Public Sub New()
            MyBase.New
        End Sub

        Public Sub New(ByVal Body As SmartRetailTester.AshraitService.DepositTransactionsEx2ResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class

    ''' <summary>
    ''' Extends the Ex reply with TransErrRes at Order 5. Unlike the five Integer fields, it has
    ''' EmitDefaultValue false, so a Nothing value is not written. When the element is absent on
    ''' receipt, the field stays Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.3.1.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute(Namespace:="http://shva.co.il/xmlwebservices/")>  _
    Public Class DepositTransactionsEx2ResponseBody

        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)>  _
        Public DepositTransactionsEx2Result As Integer

        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)>  _
        Public ReferenceNumber As Integer

        <System.Runtime.Serialization.DataMemberAttribute(Order:=2)>  _
        Public TotalDebit As Integer

        <System.Runtime.Serialization.DataMemberAttribute(Order:=3)>  _
        Public TotalCredit As Integer

        <System.Runtime.Serialization.DataMemberAttribute(Order:=4)>  _
        Public TotalNumber As Integer

        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=5)>  _
        Public TransErrRes As String

        Public Sub New()
            MyBase.New
        End Sub

        ''' <summary>
        ''' Sets all six fields. Passing Nothing for TransErrRes is allowed and leaves that string
        ''' unset.
        ''' </summary>
        Public Sub New(ByVal DepositTransactionsEx2Result As Integer, ByVal ReferenceNumber As Integer, ByVal TotalDebit As Integer, ByVal TotalCredit As Integer, ByVal TotalNumber As Integer, ByVal TransErrRes As String)
            MyBase.New
            Me.DepositTransactionsEx2Result = DepositTransactionsEx2Result
            Me.ReferenceNumber = ReferenceNumber
            Me.TotalDebit = TotalDebit
            Me.TotalCredit = TotalCredit
            Me.TotalNumber = TotalNumber
            Me.TransErrRes = TransErrRes
        End Sub
    End Class

End Namespace
