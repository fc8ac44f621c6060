' Defines the SOAP message and data contracts that a WCF client uses for two operations,
' GetTerminalData and AuthCreditCardLegacy. Each operation has a request message class and a
' response message class, and each holds one Body member of a data-contract body class. Because
' the messages are unwrapped, the Body element is itself the SOAP body element, named after the
' operation or its response. Callers fill a request body, wrap it in the request message, and read
' results from the response message's Body. All body classes share one XML namespace, and
' ArrayOfString maps a string list to repeated elements named string.
Option Strict On
Option Explicit On

Imports System
Imports System.Runtime.Serialization

Namespace AshraitService
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.3.1.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.CollectionDataContractAttribute(Name:="ArrayOfString", [Namespace]:="http://shva.co.il/xmlwebservices/", ItemName:="string")>  _
    Partial Public Class ArrayOfString
        Inherits System.Collections.Generic.List(Of String)
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.3.1.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class GetTerminalDataRequest
        
        ''' <summary>
        ''' With IsWrapped false on the message, this member's Name and Namespace set the outer
        ''' element of the SOAP body, so they must match the operation the service exposes. Renaming
        ''' the field itself does not change the wire format.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://shva.co.il/xmlwebservices/", Name:="GetTerminalData", Order:=0)>  _
        Public Body As SmartRetailTester.AshraitService.GetTerminalDataRequestBody
        
        ''' <summary>
        ''' Leaves Body as Nothing, so a caller using this overload must assign Body before the
        ''' message is sent.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores the given body reference as is, with no copy or check, so Nothing is accepted
        ''' here.
        ''' </summary>
        Public Sub New(ByVal Body As SmartRetailTester.AshraitService.GetTerminalDataRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.3.1.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://shva.co.il/xmlwebservices/")>  _
    Partial Public Class GetTerminalDataRequestBody
        
        ''' <summary>
        ''' EmitDefaultValue false means a field left Nothing is omitted from the request rather
        ''' than sent as a nil element. Order fixes the element sequence as MerchantNumber,
        ''' UserName, Password.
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
        ''' Sets all three credentials in one call; any argument may be Nothing, and that element is
        ''' then omitted.
        ''' </summary>
        Public Sub New(ByVal MerchantNumber As String, ByVal UserName As String, ByVal Password As String)
            MyBase.New
            Me.MerchantNumber = MerchantNumber
            Me.UserName = UserName
            Me.Password = Password
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.3.1.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class GetTerminalDataResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://shva.co.il/xmlwebservices/", Name:="GetTerminalDataResponse", Order:=0)>  _
        Public Body As SmartRetailTester.AshraitService.GetTerminalDataResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As SmartRetailTester.AshraitService.GetTerminalDataResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.3.1.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://shva.co.il/xmlwebservices/")>  _
    Partial Public Class GetTerminalDataResponseBody
        
        ''' <summary>
        ''' This integer has no EmitDefaultValue setting, so it is always written, even when it is
        ''' 0. When a response lacks the element, the field stays 0 and cannot be told apart from a
        ''' returned 0.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)>  _
        Public GetTerminalDataResult As Integer
        
        ''' <summary>
        ''' Nothing when the response carries no TermData element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public TermData As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Mirrors the two serialized members, for code that builds a response body directly.
        ''' </summary>
        Public Sub New(ByVal GetTerminalDataResult As Integer, ByVal TermData As String)
            MyBase.New
            Me.GetTerminalDataResult = GetTerminalDataResult
            Me.TermData = TermData
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.3.1.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class AuthCreditCardLegacyRequest
        
        ''' <summary>
        ''' Outer element name for this operation's request body, in the same namespace as the
        ''' terminal-data call.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://shva.co.il/xmlwebservices/", Name:="AuthCreditCardLegacy", Order:=0)>  _
        Public Body As SmartRetailTester.AshraitService.AuthCreditCardLegacyRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As SmartRetailTester.AshraitService.AuthCreditCardLegacyRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.3.1.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://shva.co.il/xmlwebservices/")>  _
    Partial Public Class AuthCreditCardLegacyRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public MerchantNumber As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public UserName As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public Password As String
        
        ''' <summary>
        ''' Fourth element, after the three credential fields. It is a single string, so any
        ''' structure in it must already be encoded by the caller.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public Intin As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Argument order matches Order 0 to 3. Swapping two strings here still compiles, but it
        ''' sends each value under the other's element name.
        ''' </summary>
        Public Sub New(ByVal MerchantNumber As String, ByVal UserName As String, ByVal Password As String, ByVal Intin As String)
            MyBase.New
            Me.MerchantNumber = MerchantNumber
            Me.UserName = UserName
            Me.Password = Password
            Me.Intin = Intin
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.3.1.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class AuthCreditCardLegacyResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://shva.co.il/xmlwebservices/", Name:="AuthCreditCardLegacyResponse", Order:=0)>  _
        Public Body As SmartRetailTester.AshraitService.AuthCreditCardLegacyResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As SmartRetailTester.AshraitService.AuthCreditCardLegacyResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.3.1.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://shva.co.il/xmlwebservices/")>  _
    Partial Public Class AuthCreditCardLegacyResponseBody
        
        ''' <summary>
        ''' Always serialized, like GetTerminalDataResult, so a missing element reads back as 0.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)>  _
        Public AuthCreditCardLegacyResult As Integer
        
        ''' <summary>
        ''' Each of the three string outputs is omitted when Nothing and reads back as Nothing when
        ''' absent, so check for Nothing before parsing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public TransactionRecord As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public ResultRecord As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public sExtraData As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Copies all four outputs in Order sequence without conversion or validation.
        ''' </summary>
        Public Sub New(ByVal AuthCreditCardLegacyResult As Integer, ByVal TransactionRecord As String, ByVal ResultRecord As String, ByVal sExtraData As String)
            MyBase.New
            Me.AuthCreditCardLegacyResult = AuthCreditCardLegacyResult
            Me.TransactionRecord = TransactionRecord
            Me.ResultRecord = ResultRecord
            Me.sExtraData = sExtraData
        End Sub
    End Class
End Namespace
