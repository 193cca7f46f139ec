' Each of the five operations has a request and a response message contract: DebitInquiry,
' DebitPurchase, DebitRefund, SynchronizeAccounts and UpdateAccount. Each contract is an unwrapped
' shell whose single Body member is a data-contract class holding the actual fields. On a request,
' the Body element is named after the operation, so the body's fields become that element's
' children in the SOAP body. On a response, it is named after the operation plus Response and
' holds one Result element. Every request body opens with the same four fields, EncryptedAnswer,
' EmailCode, Endpoint and AuthObject, before its operation-specific fields.
Option Strict Off
Option Explicit On

' Service contract and message contracts of this service reference, in the form the
' proxy generator gives them, with the parts its client sends and reads.

Namespace SyvedexDebitTimeProxy
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class DebitInquiryRequest
        
        ''' <summary>
        ''' With IsWrapped false no extra element surrounds the body, so this member's element name,
        ''' DebitInquiry, is the operation element the service sees; renaming it or changing its
        ''' namespace changes the wire format and the service would no longer match it.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DebitInquiry", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As DebitInquiryRequestBody
        
        ''' <summary>
        ''' Leaves Body as Nothing; the overload below sets it in one step.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores the reference as given, so later changes to the body object appear in this
        ''' message.
        ''' </summary>
        Public Sub New(ByVal Body As DebitInquiryRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class DebitInquiryRequestBody
        
        ''' <summary>
        ''' EmitDefaultValue false leaves this element out when the field is Nothing instead of
        ''' sending it as nil; an empty string is not the default value and is still sent.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public EncryptedAnswer As String
        
        ''' <summary>
        ''' Order fixes the element position, EncryptedAnswer at 0, EmailCode at 1 and so on; the
        ''' data contract serializer writes in this order and expects it when reading, so these
        ''' values must stay in step with the service's schema.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public EmailCode As String
        
        ''' <summary>
        ''' The vendor endpoint travels as data inside the message body, separate from the address
        ''' the request itself is sent to.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public Endpoint As String
        
        ''' <summary>
        ''' SyvedexDebitService.Auth builds a new model for every call; if this field is Nothing,
        ''' the whole element is omitted.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public AuthObject As LanlaLinAuthenticationModel
        
        ''' <summary>
        ''' A string account key at the vendor; SyvedexDebitService supplies the resident's
        ''' PhoneInterfaceResidentID for it, not ResidentIDString.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=4)>  _
        Public ResidentID As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Parameters follow the Order values 0 to 4 and are stored without checks, so each Nothing
        ''' argument simply drops its element from the message.
        ''' </summary>
        Public Sub New(ByVal EncryptedAnswer As String, ByVal EmailCode As String, ByVal Endpoint As String, ByVal AuthObject As LanlaLinAuthenticationModel, ByVal ResidentID As String)
            MyBase.New
            Me.EncryptedAnswer = EncryptedAnswer
            Me.EmailCode = EmailCode
            Me.Endpoint = Endpoint
            Me.AuthObject = AuthObject
            Me.ResidentID = ResidentID
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class DebitPurchaseRequest
        
        ''' <summary>
        ''' Same unwrapped shape as DebitInquiryRequest, with DebitPurchase as the operation element
        ''' name.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DebitPurchase", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As DebitPurchaseRequestBody
        
        ''' <summary>
        ''' The attributes on these classes make the debugger step over their members and mark them
        ''' as advanced for editor completion lists, so set breakpoints in the calling code instead.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As DebitPurchaseRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class DebitPurchaseRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public EncryptedAnswer As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public EmailCode As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public Endpoint As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public AuthObject As LanlaLinAuthenticationModel
        
        ''' <summary>
        ''' Same account key as in the inquiry, the resident's PhoneInterfaceResidentID as
        ''' SyvedexDebitService passes it.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=4)>  _
        Public ResidentID As String
        
        ''' <summary>
        ''' AmountInCents and TransactionID do not set EmitDefaultValue false, so an Integer 0 is
        ''' still written; a purchase of 0 cents reaches the service as an explicit 0 element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=5)>  _
        Public AmountInCents As Integer
        
        ''' <summary>
        ''' Integer range only: SyvedexDebitService.DebitPurchase narrows its Long transaction ID
        ''' with CInt, so an ID above 2,147,483,647 throws OverflowException before this body is
        ''' built.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=6)>  _
        Public TransactionID As Integer
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Seven parameters matching Order 0 to 6; the amount is in cents, for example 1250 for a
        ''' purchase of 12.50.
        ''' </summary>
        Public Sub New(ByVal EncryptedAnswer As String, ByVal EmailCode As String, ByVal Endpoint As String, ByVal AuthObject As LanlaLinAuthenticationModel, ByVal ResidentID As String, ByVal AmountInCents As Integer, ByVal TransactionID As Integer)
            MyBase.New
            Me.EncryptedAnswer = EncryptedAnswer
            Me.EmailCode = EmailCode
            Me.Endpoint = Endpoint
            Me.AuthObject = AuthObject
            Me.ResidentID = ResidentID
            Me.AmountInCents = AmountInCents
            Me.TransactionID = TransactionID
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class DebitRefundRequest
        
        ''' <summary>
        ''' Unlike the purchase, the refund request carries no amount; the refunded amount comes
        ''' back in the reply, which SyvedexDebitService reads as RefundAmount.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DebitRefund", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As DebitRefundRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As DebitRefundRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class DebitRefundRequestBody
        
        ''' <summary>
        ''' All messages and bodies here share one XML namespace, so every element must carry that
        ''' namespace for either side to match it.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public EncryptedAnswer As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public EmailCode As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public Endpoint As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public AuthObject As LanlaLinAuthenticationModel
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=4)>  _
        Public ResidentID As String
        
        ''' <summary>
        ''' In SyvedexDebitService.DebitRefund this is the interface entry's ID narrowed with CInt;
        ''' because it is an Integer without EmitDefaultValue false, 0 is sent rather than omitted.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=5)>  _
        Public TransactionID As Integer
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Six parameters in the Order sequence 0 to 5.
        ''' </summary>
        Public Sub New(ByVal EncryptedAnswer As String, ByVal EmailCode As String, ByVal Endpoint As String, ByVal AuthObject As LanlaLinAuthenticationModel, ByVal ResidentID As String, ByVal TransactionID As Integer)
            MyBase.New
            Me.EncryptedAnswer = EncryptedAnswer
            Me.EmailCode = EmailCode
            Me.Endpoint = Endpoint
            Me.AuthObject = AuthObject
            Me.ResidentID = ResidentID
            Me.TransactionID = TransactionID
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class SynchronizeAccountsRequest
        
        ''' <summary>
        ''' Carries many residents in one message, where UpdateAccount carries only one.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="SynchronizeAccounts", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As SynchronizeAccountsRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As SynchronizeAccountsRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class SynchronizeAccountsRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public EncryptedAnswer As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public EmailCode As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public Endpoint As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public AuthObject As LanlaLinAuthenticationModel
        
        ''' <summary>
        ''' SyvedexDebitService sends at most SyvedexResidentBatchQty models per request (50 when
        ''' that option is not a positive number) and never sends an empty array.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=4)>  _
        Public Residents As ArrayOfLanlaLinResidentModel
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' A Nothing Residents argument leaves the element out entirely, which differs on the wire
        ''' from an empty array, which is written as an empty element.
        ''' </summary>
        Public Sub New(ByVal EncryptedAnswer As String, ByVal EmailCode As String, ByVal Endpoint As String, ByVal AuthObject As LanlaLinAuthenticationModel, ByVal Residents As ArrayOfLanlaLinResidentModel)
            MyBase.New
            Me.EncryptedAnswer = EncryptedAnswer
            Me.EmailCode = EmailCode
            Me.Endpoint = Endpoint
            Me.AuthObject = AuthObject
            Me.Residents = Residents
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class UpdateAccountRequest
        
        ''' <summary>
        ''' Operation element for a single resident's account details.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateAccount", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As UpdateAccountRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As UpdateAccountRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class UpdateAccountRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public EncryptedAnswer As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public EmailCode As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public Endpoint As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public AuthObject As LanlaLinAuthenticationModel
        
        ''' <summary>
        ''' One model as built by SyvedexDebitService.MakeResident: the phone interface ID plus
        ''' first, middle and last name.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=4)>  _
        Public Resident As LanlaLinResidentModel
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Parameters in Order 0 to 4, stored unchanged.
        ''' </summary>
        Public Sub New(ByVal EncryptedAnswer As String, ByVal EmailCode As String, ByVal Endpoint As String, ByVal AuthObject As LanlaLinAuthenticationModel, ByVal Resident As LanlaLinResidentModel)
            MyBase.New
            Me.EncryptedAnswer = EncryptedAnswer
            Me.EmailCode = EmailCode
            Me.Endpoint = Endpoint
            Me.AuthObject = AuthObject
            Me.Resident = Resident
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class DebitInquiryResponse
        
        ''' <summary>
        ''' The Body element is named DebitInquiryResponse, the operation name plus Response, and a
        ''' reply must use that name for this contract to read it.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DebitInquiryResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As DebitInquiryResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As DebitInquiryResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class DebitInquiryResponseBody
        
        ''' <summary>
        ''' If the reply has no such element, the field stays Nothing after reading.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public DebitInquiryResult As LanlaLinResponseModel
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores the result as given, without copying it.
        ''' </summary>
        Public Sub New(ByVal DebitInquiryResult As LanlaLinResponseModel)
            MyBase.New
            Me.DebitInquiryResult = DebitInquiryResult
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class DebitPurchaseResponse
        
        ''' <summary>
        ''' Reply to DebitPurchase, with the same single-result shape as the other responses.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DebitPurchaseResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As DebitPurchaseResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As DebitPurchaseResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class DebitPurchaseResponseBody
        
        ''' <summary>
        ''' SyvedexDebitService.DebitPurchase returns the response model it receives without
        ''' inspecting it, so checking Success is left to its callers.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public DebitPurchaseResult As LanlaLinResponseModel
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal DebitPurchaseResult As LanlaLinResponseModel)
            MyBase.New
            Me.DebitPurchaseResult = DebitPurchaseResult
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class DebitRefundResponse
        
        ''' <summary>
        ''' Reply to DebitRefund, named DebitRefundResponse on the wire.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DebitRefundResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As DebitRefundResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As DebitRefundResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class DebitRefundResponseBody
        
        ''' <summary>
        ''' In SyvedexDebitService, a refund is billed locally only when the response model it
        ''' receives is successful and its RefundAmount is above 0.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public DebitRefundResult As LanlaLinResponseModel
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal DebitRefundResult As LanlaLinResponseModel)
            MyBase.New
            Me.DebitRefundResult = DebitRefundResult
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class SynchronizeAccountsResponse
        
        ''' <summary>
        ''' Reply to SynchronizeAccounts; its Body holds a collection instead of a single model.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="SynchronizeAccountsResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As SynchronizeAccountsResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As SynchronizeAccountsResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class SynchronizeAccountsResponseBody
        
        ''' <summary>
        ''' One array of response models per batch; SendBatch logs each unsuccessful entry's
        ''' ErrorMessage and ignores a Nothing array, without pairing entries to residents.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public SynchronizeAccountsResult As ArrayOfLanlaLinResponseModel
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal SynchronizeAccountsResult As ArrayOfLanlaLinResponseModel)
            MyBase.New
            Me.SynchronizeAccountsResult = SynchronizeAccountsResult
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class UpdateAccountResponse
        
        ''' <summary>
        ''' Reply to UpdateAccount, named UpdateAccountResponse on the wire.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateAccountResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As UpdateAccountResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As UpdateAccountResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class UpdateAccountResponseBody
        
        ''' <summary>
        ''' SyvedexDebitService.UpdateAccount logs the ErrorMessage of an unsuccessful model; a
        ''' Nothing model is not logged at all.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public UpdateAccountResult As LanlaLinResponseModel
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores the result reference unchanged, as the other response constructors do.
        ''' </summary>
        Public Sub New(ByVal UpdateAccountResult As LanlaLinResponseModel)
            MyBase.New
            Me.UpdateAccountResult = UpdateAccountResult
        End Sub
    End Class
End Namespace
