' Declares the SOAP message contracts for four operations of a service reference: inmate sync,
' inmate balance, purchase and refund. Each operation has a request class and a response class,
' and each of these has a single Body member that holds a data-contract class. The message
' contracts are unwrapped, so that Body is the only child of the SOAP body and appears under the
' element name set in its MessageBodyMemberAttribute. Every request body starts with the same four
' members, encryptedAnswer, emailCode, Endpoint and CSGSiteID, followed by the operation's own
' fields. Every response body holds one result object. Element names, namespaces and Order numbers
' must match the service.
Option Strict Off
Option Explicit On

' Service contract and message contracts of this service reference, in the form the
' proxy generator gives them, with the parts its client sends and reads.

Namespace CSGDebitTimeProxy
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class CSGInmateSyncRequest
        
        ''' <summary>
        ''' With IsWrapped false, the element named here sits directly in the SOAP body. Changing
        ''' Name changes the element the service receives, while the field name Body never reaches
        ''' the XML.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="CSGInmateSync", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As CSGInmateSyncRequestBody
        
        ''' <summary>
        ''' Leaves Body as Nothing, so a caller using this form must set Body before the message is
        ''' sent.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores the given body by reference without copying it, so later changes to that object
        ''' show up in this message.
        ''' </summary>
        Public Sub New(ByVal Body As CSGInmateSyncRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class CSGInmateSyncRequestBody
        
        ''' <summary>
        ''' With EmitDefaultValue false, a Nothing string is left out of the XML entirely instead of
        ''' being sent as a nil element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public encryptedAnswer As String
        
        ''' <summary>
        ''' No EmitDefaultValue is given, so the default of True applies and emailCode is always
        ''' written, even when it is 0.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)>  _
        Public emailCode As Integer
        
        ''' <summary>
        ''' The Order numbers 0 to 4 fix the element sequence, and DataContractSerializer expects
        ''' the elements in that sequence. Renumbering or reordering members here without a matching
        ''' change in the service would leave members unread.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public Endpoint As String
        
        ''' <summary>
        ''' Endpoint and CSGSiteID are plain strings sent with every request body, and nothing in
        ''' these classes checks their format.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public CSGSiteID As String
        
        ''' <summary>
        ''' A nested data contract. Because EmitDefaultValue is false, a Nothing inmate produces a
        ''' request with no inmate element at all.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=4)>  _
        Public inmate As CSGInmate
        
        ''' <summary>
        ''' The parameterless form leaves the strings and inmate as Nothing and emailCode as 0.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' The parameter names match the field names, so the Me. prefix is what routes each value
        ''' to its field. Without it, encryptedAnswer = encryptedAnswer would assign the parameter
        ''' to itself and leave the field Nothing.
        ''' </summary>
        Public Sub New(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal Endpoint As String, ByVal CSGSiteID As String, ByVal inmate As CSGInmate)
            MyBase.New
            Me.encryptedAnswer = encryptedAnswer
            Me.emailCode = emailCode
            Me.Endpoint = Endpoint
            Me.CSGSiteID = CSGSiteID
            Me.inmate = inmate
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class CSGInmateBalanceRequest
        
        ''' <summary>
        ''' Same shape as the sync request, with a body element named CSGInmateBalance.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="CSGInmateBalance", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As CSGInmateBalanceRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As CSGInmateBalanceRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class CSGInmateBalanceRequestBody
        
        ''' <summary>
        ''' Same four leading members and Order values as the sync body. Only member 4 differs: a
        ''' ResidentID string takes the place of an inmate object.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public encryptedAnswer As String
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)>  _
        Public emailCode As Integer
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public Endpoint As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public CSGSiteID As String
        
        ''' <summary>
        ''' A ResidentID of Nothing is left out of the XML because of EmitDefaultValue false.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=4)>  _
        Public ResidentID As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Takes the five members in their Order sequence, so positional arguments line up with the
        ''' element order.
        ''' </summary>
        Public Sub New(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal Endpoint As String, ByVal CSGSiteID As String, ByVal ResidentID As String)
            MyBase.New
            Me.encryptedAnswer = encryptedAnswer
            Me.emailCode = emailCode
            Me.Endpoint = Endpoint
            Me.CSGSiteID = CSGSiteID
            Me.ResidentID = ResidentID
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class CSGPurchaseDebitimeRequest
        
        ''' <summary>
        ''' Purchase request, whose body element is named CSGPurchaseDebitime. Element names must
        ''' match the service exactly, so the spelling stays as it is.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="CSGPurchaseDebitime", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As CSGPurchaseDebitimeRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As CSGPurchaseDebitimeRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class CSGPurchaseDebitimeRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public encryptedAnswer As String
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)>  _
        Public emailCode As Integer
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public Endpoint As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public CSGSiteID As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=4)>  _
        Public ResidentID As String
        
        ''' <summary>
        ''' OrderNumber, Amount and TransactionDate are value types with EmitDefaultValue left at
        ''' True, so all three are always sent. A TransactionDate that was never set goes out as
        ''' Date.MinValue, and an Amount that was never set goes out as 0.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=5)>  _
        Public OrderNumber As Integer
        
        ''' <summary>
        ''' Decimal keeps a value such as 12.50 exact, with no binary rounding, and nothing here
        ''' applies a scale or rounding before it is sent.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=6)>  _
        Public Amount As Decimal
        
        ''' <summary>
        ''' Written with its DateTimeKind, so a Local value carries a UTC offset, a Utc value
        ''' carries Z and an Unspecified value carries neither.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=7)>  _
        Public TransactionDate As Date
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Eight arguments map one to one onto members 0 to 7. Several neighbouring ones are plain
        ''' strings, so swapping ResidentID and Endpoint, for example, still compiles; check
        ''' argument positions when calling it.
        ''' </summary>
        Public Sub New(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal Endpoint As String, ByVal CSGSiteID As String, ByVal ResidentID As String, ByVal OrderNumber As Integer, ByVal Amount As Decimal, ByVal TransactionDate As Date)
            MyBase.New
            Me.encryptedAnswer = encryptedAnswer
            Me.emailCode = emailCode
            Me.Endpoint = Endpoint
            Me.CSGSiteID = CSGSiteID
            Me.ResidentID = ResidentID
            Me.OrderNumber = OrderNumber
            Me.Amount = Amount
            Me.TransactionDate = TransactionDate
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class CSGRefundDebitimeRequest
        
        ''' <summary>
        ''' Refund request, whose body element is named CSGRefundDebitime.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="CSGRefundDebitime", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As CSGRefundDebitimeRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As CSGRefundDebitimeRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class CSGRefundDebitimeRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public encryptedAnswer As String
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)>  _
        Public emailCode As Integer
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public Endpoint As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public CSGSiteID As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=4)>  _
        Public ResidentID As String
        
        ''' <summary>
        ''' Same members as the purchase body except that Amount is absent, so TransactionDate takes
        ''' Order 6 here instead of 7. The two bodies are not interchangeable.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=5)>  _
        Public OrderNumber As Integer
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=6)>  _
        Public TransactionDate As Date
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal Endpoint As String, ByVal CSGSiteID As String, ByVal ResidentID As String, ByVal OrderNumber As Integer, ByVal TransactionDate As Date)
            MyBase.New
            Me.encryptedAnswer = encryptedAnswer
            Me.emailCode = emailCode
            Me.Endpoint = Endpoint
            Me.CSGSiteID = CSGSiteID
            Me.ResidentID = ResidentID
            Me.OrderNumber = OrderNumber
            Me.TransactionDate = TransactionDate
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class CSGInmateSyncResponse
        
        ''' <summary>
        ''' Response messages mirror the requests. The reply element named here, with its Response
        ''' suffix, is the whole SOAP body that is read back.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="CSGInmateSyncResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As CSGInmateSyncResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As CSGInmateSyncResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class CSGInmateSyncResponseBody
        
        ''' <summary>
        ''' If the reply carries no result element, this field stays Nothing after reading, so
        ''' callers must test it before use.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public CSGInmateSyncResult As CSGInmateSyncApiResponse
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal CSGInmateSyncResult As CSGInmateSyncApiResponse)
            MyBase.New
            Me.CSGInmateSyncResult = CSGInmateSyncResult
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class CSGInmateBalanceResponse
        
        ''' <summary>
        ''' Balance reply. Its body element name must match the service's reply element, or
        ''' CSGInmateBalanceResult is not filled.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="CSGInmateBalanceResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As CSGInmateBalanceResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As CSGInmateBalanceResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class CSGInmateBalanceResponseBody
        
        ''' <summary>
        ''' Typed to the balance operation's own result class, distinct from the sync result class.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public CSGInmateBalanceResult As CSGInmateBalanceApiResponse
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal CSGInmateBalanceResult As CSGInmateBalanceApiResponse)
            MyBase.New
            Me.CSGInmateBalanceResult = CSGInmateBalanceResult
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class CSGPurchaseDebitimeResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="CSGPurchaseDebitimeResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As CSGPurchaseDebitimeResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As CSGPurchaseDebitimeResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class CSGPurchaseDebitimeResponseBody
        
        ''' <summary>
        ''' The member name CSGPurchaseDebitimeResult is the element read from the reply, so it
        ''' keeps the Debitime spelling. The type name CSGPurchaseDebittimeAPIResponse is spelled
        ''' differently and is used as it stands.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public CSGPurchaseDebitimeResult As CSGPurchaseDebittimeAPIResponse
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal CSGPurchaseDebitimeResult As CSGPurchaseDebittimeAPIResponse)
            MyBase.New
            Me.CSGPurchaseDebitimeResult = CSGPurchaseDebitimeResult
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class CSGRefundDebitimeResponse
        
        ''' <summary>
        ''' Refund reply, read the same way as the purchase reply.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="CSGRefundDebitimeResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As CSGRefundDebitimeResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As CSGRefundDebitimeResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class CSGRefundDebitimeResponseBody
        
        ''' <summary>
        ''' A refund reply without this element leaves the field Nothing, just as with the purchase
        ''' result.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public CSGRefundDebitimeResult As CSGRefundDebittimeAPIResponse
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal CSGRefundDebitimeResult As CSGRefundDebittimeAPIResponse)
            MyBase.New
            Me.CSGRefundDebitimeResult = CSGRefundDebitimeResult
        End Sub
    End Class
End Namespace
