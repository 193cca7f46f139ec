' Sends debit-time, booking, release, roster, balance, refund and enable requests to a SOAP
' service through a WCF proxy built on ClientBase. Each flattened overload creates a new request
' message and body, copies its arguments into the body, and calls the matching message-contract
' overload through the contract interface; that overload forwards the message to MyBase.Channel.
' The sync flattened forms take the typed result out of the response body, while the async
' flattened forms return the task for the whole response message. Every call on one instance goes
' through the single channel that ClientBase manages, so all operations share its lifetime.
Option Strict On
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.ServiceModel

Namespace TALSALIADebitTimeProxy
    
    ''' <summary>
    ''' WCF client for the debit-time SOAP contract. Each operation comes in four forms: a
    ''' message-contract sync and async pair that implements the interface and calls the channel
    ''' directly, and a flattened sync and async pair that builds the request body from arguments.
    ''' An instance owns one channel. Once that channel faults it cannot be reused, so close the
    ''' client after success and abort it after a communication error.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class TALSALIADebitTimeProxy1SoapClient
        Inherits System.ServiceModel.ClientBase(Of libLockdown.TALSALIADebitTimeProxy.TALSALIADebitTimeProxy1Soap)
        Implements libLockdown.TALSALIADebitTimeProxy.TALSALIADebitTimeProxy1Soap
        
        ''' <summary>
        ''' Uses the client endpoint from configuration for this contract. If there is none, or more
        ''' than one, construction throws InvalidOperationException.
        ''' </summary>
        Public Sub New()
            ' The endpoint lookup happens here, but no channel is opened yet. ClientBase opens it
            ' on the first operation call if Open was not called first, so connection errors
            ' appear at that call rather than at construction.
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' endpointConfigurationName must match the name of a client endpoint entry in
        ''' configuration, or construction throws.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String)
            ' Use this when configuration declares several client endpoints for this contract. The
            ' parameterless constructor cannot choose among them, and this name does.
            MyBase.New(endpointConfigurationName)
        End Sub
        
        ''' <summary>
        ''' This address replaces the configured one, while binding and behaviors still come from
        ''' the named entry. The string must be an absolute URI.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            ' The string is parsed into an endpoint address during construction, so a malformed
            ' value fails here and not at the first call.
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Takes a prebuilt EndpointAddress instead of a string, so the address can carry an
        ''' endpoint identity or address headers. Binding and behaviors still come from the named
        ''' configuration entry, as with the string overload.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Builds the client entirely in code. No configuration entry is read.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            ' Because no configuration is read, behaviors and credentials must be set through the
            ' Endpoint and ClientCredentials properties before the first call. Once the channel
            ' factory has opened, those settings can no longer be changed.
            MyBase.New(binding, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Message-contract form, hidden from IntelliSense. The flattened overloads reach the
        ''' service through this method, so a change here affects them too.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function PurchasePINDebit(ByVal request As libLockdown.TALSALIADebitTimeProxy.PurchasePINDebitRequest) As libLockdown.TALSALIADebitTimeProxy.PurchasePINDebitResponse Implements libLockdown.TALSALIADebitTimeProxy.TALSALIADebitTimeProxy1Soap.PurchasePINDebit
            ' The caller's message, Body included, goes to the channel as it is, so anyone calling
            ' this form directly must build the body themselves. After Close or Abort the client
            ' cannot open a new channel, and calls here fail.
            Return MyBase.Channel.PurchasePINDebit(request)
        End Function
        
        ''' <summary>
        ''' Every operation sends the same five leading fields in the SOAP body: encryptedAnswer,
        ''' emailCode, TALSALIAAuthToken, Endpoint and siteId. Endpoint is a body value and is
        ''' separate from the WCF address the client was built with. Keep customerTransactionId and
        ''' productId, because RefundInmate takes them with residentId and nothing else about the
        ''' purchase.
        ''' </summary>
        Public Function PurchasePINDebit(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal TALSALIAAuthToken As String, ByVal Endpoint As String, ByVal siteId As String, ByVal productId As libLockdown.TALSALIADebitTimeProxy.TALSALIAProducts, ByVal customerTransactionId As System.Guid, ByVal purchaseDate As Date, ByVal residentId As String, ByVal amount As Integer, ByVal paymentType As Integer) As libLockdown.TALSALIADebitTimeProxy.TALSALIAPurchasePINDebitResponse
            ' A fresh request and body are created on every call, so nothing carries over from a
            ' previous call and concurrent calls on one client never share a body object.
            Dim inValue As libLockdown.TALSALIADebitTimeProxy.PurchasePINDebitRequest = New libLockdown.TALSALIADebitTimeProxy.PurchasePINDebitRequest()
            inValue.Body = New libLockdown.TALSALIADebitTimeProxy.PurchasePINDebitRequestBody()
            ' encryptedAnswer and TALSALIAAuthToken are assigned as given. This class does no
            ' encryption, trimming or empty-string check, so whatever the caller holds is what
            ' goes into the SOAP body.
            inValue.Body.encryptedAnswer = encryptedAnswer
            inValue.Body.emailCode = emailCode
            inValue.Body.TALSALIAAuthToken = TALSALIAAuthToken
            inValue.Body.Endpoint = Endpoint
            inValue.Body.siteId = siteId
            inValue.Body.productId = productId
            ' Guid.Empty is assigned like any other value. This method neither generates nor
            ' checks the identifier, so making it distinct for each purchase is left to the
            ' caller.
            inValue.Body.customerTransactionId = customerTransactionId
            ' The Date is assigned as given and is not converted in this method, so a Local value
            ' and a Utc value for the same instant can serialize differently.
            inValue.Body.purchaseDate = purchaseDate
            inValue.Body.residentId = residentId
            ' Both integers go out unchecked. A zero or negative amount, or a paymentType code the
            ' service does not recognise, can only be rejected by the service.
            inValue.Body.amount = amount
            inValue.Body.paymentType = paymentType
            ' The cast to the contract interface routes the call to the message-contract overload,
            ' which forwards to MyBase.Channel. A SOAP fault or transport error surfaces here as
            ' an exception, so nothing is returned.
            Dim retVal As libLockdown.TALSALIADebitTimeProxy.PurchasePINDebitResponse = CType(Me,libLockdown.TALSALIADebitTimeProxy.TALSALIADebitTimeProxy1Soap).PurchasePINDebit(inValue)
            ' Only the result inside the body is handed back. A response whose Body is Nothing
            ' would throw NullReferenceException here.
            Return retVal.Body.PurchasePINDebitResult
        End Function
        
        ''' <summary>
        ''' Returns the channel's task as it is, with no continuation attached, so success, SOAP
        ''' faults and transport errors are all seen by whoever awaits it. The flattened
        ''' PurchasePINDebitAsync below reaches the channel through this method.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function PurchasePINDebitAsync(ByVal request As libLockdown.TALSALIADebitTimeProxy.PurchasePINDebitRequest) As System.Threading.Tasks.Task(Of libLockdown.TALSALIADebitTimeProxy.PurchasePINDebitResponse) Implements libLockdown.TALSALIADebitTimeProxy.TALSALIADebitTimeProxy1Soap.PurchasePINDebitAsync
            Return MyBase.Channel.PurchasePINDebitAsync(request)
        End Function
        
        ''' <summary>
        ''' Unlike the sync form, this returns the whole response message rather than the result
        ''' object. Callers read Body.PurchasePINDebitResult from the completed task. The request
        ''' body is filled in before the channel call starts, and nothing here waits for the task.
        ''' </summary>
        Public Function PurchasePINDebitAsync(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal TALSALIAAuthToken As String, ByVal Endpoint As String, ByVal siteId As String, ByVal productId As libLockdown.TALSALIADebitTimeProxy.TALSALIAProducts, ByVal customerTransactionId As System.Guid, ByVal purchaseDate As Date, ByVal residentId As String, ByVal amount As Integer, ByVal paymentType As Integer) As System.Threading.Tasks.Task(Of libLockdown.TALSALIADebitTimeProxy.PurchasePINDebitResponse)
            ' These assignments match the sync PurchasePINDebit one for one. If a body field is
            ' added to one overload and not the other, the sync and async paths send different
            ' requests for the same arguments.
            Dim inValue As libLockdown.TALSALIADebitTimeProxy.PurchasePINDebitRequest = New libLockdown.TALSALIADebitTimeProxy.PurchasePINDebitRequest()
            inValue.Body = New libLockdown.TALSALIADebitTimeProxy.PurchasePINDebitRequestBody()
            inValue.Body.encryptedAnswer = encryptedAnswer
            inValue.Body.emailCode = emailCode
            inValue.Body.TALSALIAAuthToken = TALSALIAAuthToken
            inValue.Body.Endpoint = Endpoint
            inValue.Body.siteId = siteId
            inValue.Body.productId = productId
            inValue.Body.customerTransactionId = customerTransactionId
            inValue.Body.purchaseDate = purchaseDate
            inValue.Body.residentId = residentId
            inValue.Body.amount = amount
            inValue.Body.paymentType = paymentType
            ' The task is returned without being awaited, so a fault from the service is raised
            ' when the caller awaits it. Aborting the client before the task completes ends the
            ' call.
            Return CType(Me,libLockdown.TALSALIADebitTimeProxy.TALSALIADebitTimeProxy1Soap).PurchasePINDebitAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Forwards the caller's BookInmatesRequest to the channel unchanged. The flattened
        ''' BookInmates reaches the channel through here via the contract interface, so anything
        ''' added around this call, such as logging, applies to both forms.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BookInmates(ByVal request As libLockdown.TALSALIADebitTimeProxy.BookInmatesRequest) As libLockdown.TALSALIADebitTimeProxy.BookInmatesResponse Implements libLockdown.TALSALIADebitTimeProxy.TALSALIADebitTimeProxy1Soap.BookInmates
            Return MyBase.Channel.BookInmates(request)
        End Function
        
        ''' <summary>
        ''' The inmates array reference is stored as it is, so an empty array or Nothing reaches the
        ''' service unchanged. Nothing here checks its length or contents.
        ''' </summary>
        Public Function BookInmates(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal TALSALIAAuthToken As String, ByVal Endpoint As String, ByVal siteId As String, ByVal inmates() As libLockdown.TALSALIADebitTimeProxy.TALSALIAResident) As libLockdown.TALSALIADebitTimeProxy.TALSALIABookInmatesResponse
            ' For example, BookInmates(answer, 3, token, url, site, residents) binds to this
            ' overload, while BookInmates(request) binds to the message-contract one above. Both
            ' end at the same channel call.
            Dim inValue As libLockdown.TALSALIADebitTimeProxy.BookInmatesRequest = New libLockdown.TALSALIADebitTimeProxy.BookInmatesRequest()
            inValue.Body = New libLockdown.TALSALIADebitTimeProxy.BookInmatesRequestBody()
            inValue.Body.encryptedAnswer = encryptedAnswer
            inValue.Body.emailCode = emailCode
            inValue.Body.TALSALIAAuthToken = TALSALIAAuthToken
            inValue.Body.Endpoint = Endpoint
            inValue.Body.siteId = siteId
            inValue.Body.inmates = inmates
            ' The call goes through the interface to the message-contract BookInmates, so an
            ' exception from the channel leaves this method before the body is read.
            Dim retVal As libLockdown.TALSALIADebitTimeProxy.BookInmatesResponse = CType(Me,libLockdown.TALSALIADebitTimeProxy.TALSALIADebitTimeProxy1Soap).BookInmates(inValue)
            ' Only BookInmatesResult is returned. A caller that needs anything else from the
            ' response message has to use the message-contract overload instead.
            Return retVal.Body.BookInmatesResult
        End Function
        
        ''' <summary>
        ''' Starts the asynchronous channel call with the caller's request and returns its task
        ''' without waiting. The flattened BookInmatesAsync also ends here.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BookInmatesAsync(ByVal request As libLockdown.TALSALIADebitTimeProxy.BookInmatesRequest) As System.Threading.Tasks.Task(Of libLockdown.TALSALIADebitTimeProxy.BookInmatesResponse) Implements libLockdown.TALSALIADebitTimeProxy.TALSALIADebitTimeProxy1Soap.BookInmatesAsync
            Return MyBase.Channel.BookInmatesAsync(request)
        End Function
        
        ''' <summary>
        ''' Returns the full BookInmatesResponse. Read Body.BookInmatesResult once the task has
        ''' completed.
        ''' </summary>
        Public Function BookInmatesAsync(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal TALSALIAAuthToken As String, ByVal Endpoint As String, ByVal siteId As String, ByVal inmates() As libLockdown.TALSALIADebitTimeProxy.TALSALIAResident) As System.Threading.Tasks.Task(Of libLockdown.TALSALIADebitTimeProxy.BookInmatesResponse)
            ' Unlike the sync overload, nothing here unwraps the reply, so a response whose Body
            ' is Nothing is not caught here. The caller runs into it when reading
            ' Body.BookInmatesResult.
            Dim inValue As libLockdown.TALSALIADebitTimeProxy.BookInmatesRequest = New libLockdown.TALSALIADebitTimeProxy.BookInmatesRequest()
            inValue.Body = New libLockdown.TALSALIADebitTimeProxy.BookInmatesRequestBody()
            inValue.Body.encryptedAnswer = encryptedAnswer
            inValue.Body.emailCode = emailCode
            inValue.Body.TALSALIAAuthToken = TALSALIAAuthToken
            inValue.Body.Endpoint = Endpoint
            inValue.Body.siteId = siteId
            inValue.Body.inmates = inmates
            ' The call goes through the contract interface to BookInmatesAsync(request) above,
            ' which passes the message to MyBase.Channel.
            Return CType(Me,libLockdown.TALSALIADebitTimeProxy.TALSALIADebitTimeProxy1Soap).BookInmatesAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Callers of this form must set Body.requestOptions themselves. Nothing here fills in
        ''' defaults, and the message is serialized exactly as it was built.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BookInmatesWithOptions(ByVal request As libLockdown.TALSALIADebitTimeProxy.BookInmatesWithOptionsRequest) As libLockdown.TALSALIADebitTimeProxy.BookInmatesWithOptionsResponse Implements libLockdown.TALSALIADebitTimeProxy.TALSALIADebitTimeProxy1Soap.BookInmatesWithOptions
            Return MyBase.Channel.BookInmatesWithOptions(request)
        End Function
        
        ''' <summary>
        ''' Same as BookInmates plus requestOptions. It returns the same TALSALIABookInmatesResponse
        ''' type, so callers can handle both results with one path.
        ''' </summary>
        Public Function BookInmatesWithOptions(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal TALSALIAAuthToken As String, ByVal Endpoint As String, ByVal siteId As String, ByVal inmates() As libLockdown.TALSALIADebitTimeProxy.TALSALIAResident, ByVal requestOptions As libLockdown.TALSALIADebitTimeProxy.RequestOptions) As libLockdown.TALSALIADebitTimeProxy.TALSALIABookInmatesResponse
            ' Sets the same five leading fields and inmates array as BookInmates, in the same
            ' order, and then adds the options object.
            Dim inValue As libLockdown.TALSALIADebitTimeProxy.BookInmatesWithOptionsRequest = New libLockdown.TALSALIADebitTimeProxy.BookInmatesWithOptionsRequest()
            inValue.Body = New libLockdown.TALSALIADebitTimeProxy.BookInmatesWithOptionsRequestBody()
            inValue.Body.encryptedAnswer = encryptedAnswer
            inValue.Body.emailCode = emailCode
            inValue.Body.TALSALIAAuthToken = TALSALIAAuthToken
            inValue.Body.Endpoint = Endpoint
            inValue.Body.siteId = siteId
            inValue.Body.inmates = inmates
            ' A requestOptions of Nothing is assigned as given. No default options object is
            ' created here, so the service sees the value the caller supplied.
            inValue.Body.requestOptions = requestOptions
            Dim retVal As libLockdown.TALSALIADebitTimeProxy.BookInmatesWithOptionsResponse = CType(Me,libLockdown.TALSALIADebitTimeProxy.TALSALIADebitTimeProxy1Soap).BookInmatesWithOptions(inValue)
            ' The result comes from BookInmatesWithOptionsResult, which is a separate body member
            ' from BookInmatesResult. If either body member is renamed, the matching return line
            ' must change with it.
            Return retVal.Body.BookInmatesWithOptionsResult
        End Function
        
        ''' <summary>
        ''' A caller holding a prebuilt BookInmatesWithOptionsRequest can call this overload and
        ''' skip the argument copying done by the flattened form.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BookInmatesWithOptionsAsync(ByVal request As libLockdown.TALSALIADebitTimeProxy.BookInmatesWithOptionsRequest) As System.Threading.Tasks.Task(Of libLockdown.TALSALIADebitTimeProxy.BookInmatesWithOptionsResponse) Implements libLockdown.TALSALIADebitTimeProxy.TALSALIADebitTimeProxy1Soap.BookInmatesWithOptionsAsync
            Return MyBase.Channel.BookInmatesWithOptionsAsync(request)
        End Function
        
        ''' <summary>
        ''' Returns the full message, not TALSALIABookInmatesResponse. Read
        ''' Body.BookInmatesWithOptionsResult after completion.
        ''' </summary>
        Public Function BookInmatesWithOptionsAsync(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal TALSALIAAuthToken As String, ByVal Endpoint As String, ByVal siteId As String, ByVal inmates() As libLockdown.TALSALIADebitTimeProxy.TALSALIAResident, ByVal requestOptions As libLockdown.TALSALIADebitTimeProxy.RequestOptions) As System.Threading.Tasks.Task(Of libLockdown.TALSALIADebitTimeProxy.BookInmatesWithOptionsResponse)
            ' Builds the same body as the sync BookInmatesWithOptions, field for field, including
            ' the unchecked requestOptions. Only the handling of the reply differs.
            Dim inValue As libLockdown.TALSALIADebitTimeProxy.BookInmatesWithOptionsRequest = New libLockdown.TALSALIADebitTimeProxy.BookInmatesWithOptionsRequest()
            inValue.Body = New libLockdown.TALSALIADebitTimeProxy.BookInmatesWithOptionsRequestBody()
            inValue.Body.encryptedAnswer = encryptedAnswer
            inValue.Body.emailCode = emailCode
            inValue.Body.TALSALIAAuthToken = TALSALIAAuthToken
            inValue.Body.Endpoint = Endpoint
            inValue.Body.siteId = siteId
            inValue.Body.inmates = inmates
            inValue.Body.requestOptions = requestOptions
            ' The returned task completes with the whole message, and faults from the service
            ' surface when it is awaited.
            Return CType(Me,libLockdown.TALSALIADebitTimeProxy.TALSALIADebitTimeProxy1Soap).BookInmatesWithOptionsAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Calls the channel directly for release. The whole ReleaseInmatesResponse comes back, and
        ''' the flattened ReleaseInmates takes ReleaseInmatesResult out of it.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function ReleaseInmates(ByVal request As libLockdown.TALSALIADebitTimeProxy.ReleaseInmatesRequest) As libLockdown.TALSALIADebitTimeProxy.ReleaseInmatesResponse Implements libLockdown.TALSALIADebitTimeProxy.TALSALIADebitTimeProxy1Soap.ReleaseInmates
            Return MyBase.Channel.ReleaseInmates(request)
        End Function
        
        ''' <summary>
        ''' Release takes full TALSALIAResident objects in the same array shape as booking, not bare
        ''' identifiers.
        ''' </summary>
        Public Function ReleaseInmates(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal TALSALIAAuthToken As String, ByVal Endpoint As String, ByVal siteId As String, ByVal inmates() As libLockdown.TALSALIADebitTimeProxy.TALSALIAResident) As libLockdown.TALSALIADebitTimeProxy.TALSALIAReleaseInmatesResponse
            ' ReleaseInmatesRequestBody receives exactly the fields that booking sends, so an
            ' array built for BookInmates can be passed here without reshaping.
            Dim inValue As libLockdown.TALSALIADebitTimeProxy.ReleaseInmatesRequest = New libLockdown.TALSALIADebitTimeProxy.ReleaseInmatesRequest()
            inValue.Body = New libLockdown.TALSALIADebitTimeProxy.ReleaseInmatesRequestBody()
            inValue.Body.encryptedAnswer = encryptedAnswer
            inValue.Body.emailCode = emailCode
            inValue.Body.TALSALIAAuthToken = TALSALIAAuthToken
            inValue.Body.Endpoint = Endpoint
            inValue.Body.siteId = siteId
            inValue.Body.inmates = inmates
            ' An exception from the channel call leaves the method here, so reaching the next line
            ' means a reply message was received and deserialized.
            Dim retVal As libLockdown.TALSALIADebitTimeProxy.ReleaseInmatesResponse = CType(Me,libLockdown.TALSALIADebitTimeProxy.TALSALIADebitTimeProxy1Soap).ReleaseInmates(inValue)
            Return retVal.Body.ReleaseInmatesResult
        End Function
        
        ''' <summary>
        ''' Async form of the release call for a prebuilt request. The channel's task is returned
        ''' directly and carries the whole response.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function ReleaseInmatesAsync(ByVal request As libLockdown.TALSALIADebitTimeProxy.ReleaseInmatesRequest) As System.Threading.Tasks.Task(Of libLockdown.TALSALIADebitTimeProxy.ReleaseInmatesResponse) Implements libLockdown.TALSALIADebitTimeProxy.TALSALIADebitTimeProxy1Soap.ReleaseInmatesAsync
            Return MyBase.Channel.ReleaseInmatesAsync(request)
        End Function
        
        ''' <summary>
        ''' Returns the full ReleaseInmatesResponse. The result is in Body.ReleaseInmatesResult.
        ''' </summary>
        Public Function ReleaseInmatesAsync(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal TALSALIAAuthToken As String, ByVal Endpoint As String, ByVal siteId As String, ByVal inmates() As libLockdown.TALSALIADebitTimeProxy.TALSALIAResident) As System.Threading.Tasks.Task(Of libLockdown.TALSALIADebitTimeProxy.ReleaseInmatesResponse)
            ' Matches the sync ReleaseInmates body field for field. Keep the two in step whenever
            ' the body changes.
            Dim inValue As libLockdown.TALSALIADebitTimeProxy.ReleaseInmatesRequest = New libLockdown.TALSALIADebitTimeProxy.ReleaseInmatesRequest()
            inValue.Body = New libLockdown.TALSALIADebitTimeProxy.ReleaseInmatesRequestBody()
            inValue.Body.encryptedAnswer = encryptedAnswer
            inValue.Body.emailCode = emailCode
            inValue.Body.TALSALIAAuthToken = TALSALIAAuthToken
            inValue.Body.Endpoint = Endpoint
            inValue.Body.siteId = siteId
            inValue.Body.inmates = inmates
            ' Returns without awaiting, so the caller decides when to observe completion or
            ' failure and must keep the client open until then.
            Return CType(Me,libLockdown.TALSALIADebitTimeProxy.TALSALIADebitTimeProxy1Soap).ReleaseInmatesAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Passes a prebuilt UpdateInmatesWithOptionsRequest to the channel. As with the other
        ''' options operations, the caller's Body must already carry requestOptions.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdateInmatesWithOptions(ByVal request As libLockdown.TALSALIADebitTimeProxy.UpdateInmatesWithOptionsRequest) As libLockdown.TALSALIADebitTimeProxy.UpdateInmatesWithOptionsResponse Implements libLockdown.TALSALIADebitTimeProxy.TALSALIADebitTimeProxy1Soap.UpdateInmatesWithOptions
            Return MyBase.Channel.UpdateInmatesWithOptions(request)
        End Function
        
        ''' <summary>
        ''' Same as UpdateInmates plus requestOptions, and it returns the same
        ''' TALSALIAUpdateInmatesResponse type.
        ''' </summary>
        Public Function UpdateInmatesWithOptions(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal TALSALIAAuthToken As String, ByVal Endpoint As String, ByVal siteId As String, ByVal inmates() As libLockdown.TALSALIADebitTimeProxy.TALSALIAResident, ByVal requestOptions As libLockdown.TALSALIADebitTimeProxy.RequestOptions) As libLockdown.TALSALIADebitTimeProxy.TALSALIAUpdateInmatesResponse
            ' Sets the UpdateInmates body fields plus requestOptions. A Nothing array or a Nothing
            ' options object is assigned as given, with no check.
            Dim inValue As libLockdown.TALSALIADebitTimeProxy.UpdateInmatesWithOptionsRequest = New libLockdown.TALSALIADebitTimeProxy.UpdateInmatesWithOptionsRequest()
            inValue.Body = New libLockdown.TALSALIADebitTimeProxy.UpdateInmatesWithOptionsRequestBody()
            inValue.Body.encryptedAnswer = encryptedAnswer
            inValue.Body.emailCode = emailCode
            inValue.Body.TALSALIAAuthToken = TALSALIAAuthToken
            inValue.Body.Endpoint = Endpoint
            inValue.Body.siteId = siteId
            inValue.Body.inmates = inmates
            inValue.Body.requestOptions = requestOptions
            Dim retVal As libLockdown.TALSALIADebitTimeProxy.UpdateInmatesWithOptionsResponse = CType(Me,libLockdown.TALSALIADebitTimeProxy.TALSALIADebitTimeProxy1Soap).UpdateInmatesWithOptions(inValue)
            ' The value comes from UpdateInmatesWithOptionsResult, the options-specific member of
            ' this response body, not from UpdateInmatesResult.
            Return retVal.Body.UpdateInmatesWithOptionsResult
        End Function
        
        ''' <summary>
        ''' Hands the request to the channel's async operation and returns its task. The flattened
        ''' UpdateInmatesWithOptionsAsync calls through here.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdateInmatesWithOptionsAsync(ByVal request As libLockdown.TALSALIADebitTimeProxy.UpdateInmatesWithOptionsRequest) As System.Threading.Tasks.Task(Of libLockdown.TALSALIADebitTimeProxy.UpdateInmatesWithOptionsResponse) Implements libLockdown.TALSALIADebitTimeProxy.TALSALIADebitTimeProxy1Soap.UpdateInmatesWithOptionsAsync
            Return MyBase.Channel.UpdateInmatesWithOptionsAsync(request)
        End Function
        
        ''' <summary>
        ''' Returns the full message. The result is in Body.UpdateInmatesWithOptionsResult.
        ''' </summary>
        Public Function UpdateInmatesWithOptionsAsync(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal TALSALIAAuthToken As String, ByVal Endpoint As String, ByVal siteId As String, ByVal inmates() As libLockdown.TALSALIADebitTimeProxy.TALSALIAResident, ByVal requestOptions As libLockdown.TALSALIADebitTimeProxy.RequestOptions) As System.Threading.Tasks.Task(Of libLockdown.TALSALIADebitTimeProxy.UpdateInmatesWithOptionsResponse)
            ' Field for field the same as the sync UpdateInmatesWithOptions. The only difference
            ' is that the reply is not unwrapped.
            Dim inValue As libLockdown.TALSALIADebitTimeProxy.UpdateInmatesWithOptionsRequest = New libLockdown.TALSALIADebitTimeProxy.UpdateInmatesWithOptionsRequest()
            inValue.Body = New libLockdown.TALSALIADebitTimeProxy.UpdateInmatesWithOptionsRequestBody()
            inValue.Body.encryptedAnswer = encryptedAnswer
            inValue.Body.emailCode = emailCode
            inValue.Body.TALSALIAAuthToken = TALSALIAAuthToken
            inValue.Body.Endpoint = Endpoint
            inValue.Body.siteId = siteId
            inValue.Body.inmates = inmates
            inValue.Body.requestOptions = requestOptions
            ' The task's result is the whole message, and nothing here checks whether its body or
            ' result is Nothing.
            Return CType(Me,libLockdown.TALSALIADebitTimeProxy.TALSALIADebitTimeProxy1Soap).UpdateInmatesWithOptionsAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Sends a prebuilt RosterSyncWithOptionsRequest over the channel. The flattened
        ''' RosterSyncWithOptions also passes through this call.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function RosterSyncWithOptions(ByVal request As libLockdown.TALSALIADebitTimeProxy.RosterSyncWithOptionsRequest) As libLockdown.TALSALIADebitTimeProxy.RosterSyncWithOptionsResponse Implements libLockdown.TALSALIADebitTimeProxy.TALSALIADebitTimeProxy1Soap.RosterSyncWithOptions
            Return MyBase.Channel.RosterSyncWithOptions(request)
        End Function
        
        ''' <summary>
        ''' Same as RosterSync plus requestOptions, and it returns the same
        ''' TALSALIARosterSyncResponse type.
        ''' </summary>
        Public Function RosterSyncWithOptions(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal TALSALIAAuthToken As String, ByVal Endpoint As String, ByVal siteId As String, ByVal inmates() As libLockdown.TALSALIADebitTimeProxy.TALSALIAResident, ByVal requestOptions As libLockdown.TALSALIADebitTimeProxy.RequestOptions) As libLockdown.TALSALIADebitTimeProxy.TALSALIARosterSyncResponse
            ' Neither the roster array nor the options object is checked here. Both are assigned
            ' to the body as given.
            Dim inValue As libLockdown.TALSALIADebitTimeProxy.RosterSyncWithOptionsRequest = New libLockdown.TALSALIADebitTimeProxy.RosterSyncWithOptionsRequest()
            inValue.Body = New libLockdown.TALSALIADebitTimeProxy.RosterSyncWithOptionsRequestBody()
            inValue.Body.encryptedAnswer = encryptedAnswer
            inValue.Body.emailCode = emailCode
            inValue.Body.TALSALIAAuthToken = TALSALIAAuthToken
            inValue.Body.Endpoint = Endpoint
            inValue.Body.siteId = siteId
            inValue.Body.inmates = inmates
            inValue.Body.requestOptions = requestOptions
            Dim retVal As libLockdown.TALSALIADebitTimeProxy.RosterSyncWithOptionsResponse = CType(Me,libLockdown.TALSALIADebitTimeProxy.TALSALIADebitTimeProxy1Soap).RosterSyncWithOptions(inValue)
            ' Returns RosterSyncWithOptionsResult from the reply body. A fault raised by the call
            ' above never reaches this line.
            Return retVal.Body.RosterSyncWithOptionsResult
        End Function
        
        ''' <summary>
        ''' Async channel call for the options form of roster sync. The task is returned without
        ''' being awaited.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function RosterSyncWithOptionsAsync(ByVal request As libLockdown.TALSALIADebitTimeProxy.RosterSyncWithOptionsRequest) As System.Threading.Tasks.Task(Of libLockdown.TALSALIADebitTimeProxy.RosterSyncWithOptionsResponse) Implements libLockdown.TALSALIADebitTimeProxy.TALSALIADebitTimeProxy1Soap.RosterSyncWithOptionsAsync
            Return MyBase.Channel.RosterSyncWithOptionsAsync(request)
        End Function
        
        ''' <summary>
        ''' Returns the full message. The result is in Body.RosterSyncWithOptionsResult.
        ''' </summary>
        Public Function RosterSyncWithOptionsAsync(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal TALSALIAAuthToken As String, ByVal Endpoint As String, ByVal siteId As String, ByVal inmates() As libLockdown.TALSALIADebitTimeProxy.TALSALIAResident, ByVal requestOptions As libLockdown.TALSALIADebitTimeProxy.RequestOptions) As System.Threading.Tasks.Task(Of libLockdown.TALSALIADebitTimeProxy.RosterSyncWithOptionsResponse)
            ' Uses the same assignments as the sync RosterSyncWithOptions, so both paths send
            ' identical bodies for identical arguments.
            Dim inValue As libLockdown.TALSALIADebitTimeProxy.RosterSyncWithOptionsRequest = New libLockdown.TALSALIADebitTimeProxy.RosterSyncWithOptionsRequest()
            inValue.Body = New libLockdown.TALSALIADebitTimeProxy.RosterSyncWithOptionsRequestBody()
            inValue.Body.encryptedAnswer = encryptedAnswer
            inValue.Body.emailCode = emailCode
            inValue.Body.TALSALIAAuthToken = TALSALIAAuthToken
            inValue.Body.Endpoint = Endpoint
            inValue.Body.siteId = siteId
            inValue.Body.inmates = inmates
            inValue.Body.requestOptions = requestOptions
            ' The caller awaits the returned task to get the RosterSyncWithOptionsResponse, and a
            ' fault from the service is rethrown at that await.
            Return CType(Me,libLockdown.TALSALIADebitTimeProxy.TALSALIADebitTimeProxy1Soap).RosterSyncWithOptionsAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Channel call for a caller-built UpdateInmatesRequest. The caller owns the whole body,
        ''' including the five leading fields that the flattened overload would otherwise copy in.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdateInmates(ByVal request As libLockdown.TALSALIADebitTimeProxy.UpdateInmatesRequest) As libLockdown.TALSALIADebitTimeProxy.UpdateInmatesResponse Implements libLockdown.TALSALIADebitTimeProxy.TALSALIADebitTimeProxy1Soap.UpdateInmates
            Return MyBase.Channel.UpdateInmates(request)
        End Function
        
        ''' <summary>
        ''' Sends the whole array in one request. An empty array or Nothing is passed through
        ''' unchanged.
        ''' </summary>
        Public Function UpdateInmates(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal TALSALIAAuthToken As String, ByVal Endpoint As String, ByVal siteId As String, ByVal inmates() As libLockdown.TALSALIADebitTimeProxy.TALSALIAResident) As libLockdown.TALSALIADebitTimeProxy.TALSALIAUpdateInmatesResponse
            ' Uses the plain body with no requestOptions. To send options, call
            ' UpdateInmatesWithOptions, which fills the same fields plus the options object.
            Dim inValue As libLockdown.TALSALIADebitTimeProxy.UpdateInmatesRequest = New libLockdown.TALSALIADebitTimeProxy.UpdateInmatesRequest()
            inValue.Body = New libLockdown.TALSALIADebitTimeProxy.UpdateInmatesRequestBody()
            inValue.Body.encryptedAnswer = encryptedAnswer
            inValue.Body.emailCode = emailCode
            inValue.Body.TALSALIAAuthToken = TALSALIAAuthToken
            inValue.Body.Endpoint = Endpoint
            inValue.Body.siteId = siteId
            inValue.Body.inmates = inmates
            ' The call goes through the contract interface to the message-contract UpdateInmates,
            ' which calls MyBase.Channel.
            Dim retVal As libLockdown.TALSALIADebitTimeProxy.UpdateInmatesResponse = CType(Me,libLockdown.TALSALIADebitTimeProxy.TALSALIADebitTimeProxy1Soap).UpdateInmates(inValue)
            ' Only UpdateInmatesResult is returned, and the surrounding response message is
            ' dropped here.
            Return retVal.Body.UpdateInmatesResult
        End Function
        
        ''' <summary>
        ''' Returns the channel's task directly for a caller-built UpdateInmatesRequest.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdateInmatesAsync(ByVal request As libLockdown.TALSALIADebitTimeProxy.UpdateInmatesRequest) As System.Threading.Tasks.Task(Of libLockdown.TALSALIADebitTimeProxy.UpdateInmatesResponse) Implements libLockdown.TALSALIADebitTimeProxy.TALSALIADebitTimeProxy1Soap.UpdateInmatesAsync
            Return MyBase.Channel.UpdateInmatesAsync(request)
        End Function
        
        ''' <summary>
        ''' Returns the full UpdateInmatesResponse. The result is in Body.UpdateInmatesResult.
        ''' </summary>
        Public Function UpdateInmatesAsync(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal TALSALIAAuthToken As String, ByVal Endpoint As String, ByVal siteId As String, ByVal inmates() As libLockdown.TALSALIADebitTimeProxy.TALSALIAResident) As System.Threading.Tasks.Task(Of libLockdown.TALSALIADebitTimeProxy.UpdateInmatesResponse)
            ' Same body as the sync UpdateInmates. Keep the two lists of assignments identical
            ' when the body type changes.
            Dim inValue As libLockdown.TALSALIADebitTimeProxy.UpdateInmatesRequest = New libLockdown.TALSALIADebitTimeProxy.UpdateInmatesRequest()
            inValue.Body = New libLockdown.TALSALIADebitTimeProxy.UpdateInmatesRequestBody()
            inValue.Body.encryptedAnswer = encryptedAnswer
            inValue.Body.emailCode = emailCode
            inValue.Body.TALSALIAAuthToken = TALSALIAAuthToken
            inValue.Body.Endpoint = Endpoint
            inValue.Body.siteId = siteId
            inValue.Body.inmates = inmates
            ' Nothing here adds a timeout or cancellation of its own. The call is limited by the
            ' binding's timeouts or ended by aborting the client.
            Return CType(Me,libLockdown.TALSALIADebitTimeProxy.TALSALIADebitTimeProxy1Soap).UpdateInmatesAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Channel call for a prebuilt RosterSyncRequest. The flattened RosterSync builds one and
        ''' arrives here through the interface.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function RosterSync(ByVal request As libLockdown.TALSALIADebitTimeProxy.RosterSyncRequest) As libLockdown.TALSALIADebitTimeProxy.RosterSyncResponse Implements libLockdown.TALSALIADebitTimeProxy.TALSALIADebitTimeProxy1Soap.RosterSync
            Return MyBase.Channel.RosterSync(request)
        End Function
        
        ''' <summary>
        ''' The roster is sent as one array in a single request, and the result comes back as one
        ''' TALSALIARosterSyncResponse.
        ''' </summary>
        Public Function RosterSync(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal TALSALIAAuthToken As String, ByVal Endpoint As String, ByVal siteId As String, ByVal inmates() As libLockdown.TALSALIADebitTimeProxy.TALSALIAResident) As libLockdown.TALSALIADebitTimeProxy.TALSALIARosterSyncResponse
            ' The body carries only the five leading fields and the roster array. Sending options
            ' requires RosterSyncWithOptions.
            Dim inValue As libLockdown.TALSALIADebitTimeProxy.RosterSyncRequest = New libLockdown.TALSALIADebitTimeProxy.RosterSyncRequest()
            inValue.Body = New libLockdown.TALSALIADebitTimeProxy.RosterSyncRequestBody()
            inValue.Body.encryptedAnswer = encryptedAnswer
            inValue.Body.emailCode = emailCode
            inValue.Body.TALSALIAAuthToken = TALSALIAAuthToken
            inValue.Body.Endpoint = Endpoint
            inValue.Body.siteId = siteId
            inValue.Body.inmates = inmates
            Dim retVal As libLockdown.TALSALIADebitTimeProxy.RosterSyncResponse = CType(Me,libLockdown.TALSALIADebitTimeProxy.TALSALIADebitTimeProxy1Soap).RosterSync(inValue)
            ' Reads RosterSyncResult out of the reply body. Nothing else in the response message
            ' is returned by this overload.
            Return retVal.Body.RosterSyncResult
        End Function
        
        ''' <summary>
        ''' Starts the async roster sync on the channel and returns its task without waiting.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function RosterSyncAsync(ByVal request As libLockdown.TALSALIADebitTimeProxy.RosterSyncRequest) As System.Threading.Tasks.Task(Of libLockdown.TALSALIADebitTimeProxy.RosterSyncResponse) Implements libLockdown.TALSALIADebitTimeProxy.TALSALIADebitTimeProxy1Soap.RosterSyncAsync
            Return MyBase.Channel.RosterSyncAsync(request)
        End Function
        
        ''' <summary>
        ''' Returns the full RosterSyncResponse. The result is in Body.RosterSyncResult.
        ''' </summary>
        Public Function RosterSyncAsync(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal TALSALIAAuthToken As String, ByVal Endpoint As String, ByVal siteId As String, ByVal inmates() As libLockdown.TALSALIADebitTimeProxy.TALSALIAResident) As System.Threading.Tasks.Task(Of libLockdown.TALSALIADebitTimeProxy.RosterSyncResponse)
            ' Matches the sync RosterSync assignments, so both paths send the same body for the
            ' same arguments.
            Dim inValue As libLockdown.TALSALIADebitTimeProxy.RosterSyncRequest = New libLockdown.TALSALIADebitTimeProxy.RosterSyncRequest()
            inValue.Body = New libLockdown.TALSALIADebitTimeProxy.RosterSyncRequestBody()
            inValue.Body.encryptedAnswer = encryptedAnswer
            inValue.Body.emailCode = emailCode
            inValue.Body.TALSALIAAuthToken = TALSALIAAuthToken
            inValue.Body.Endpoint = Endpoint
            inValue.Body.siteId = siteId
            inValue.Body.inmates = inmates
            ' The task is returned without being awaited. The caller sees success or a SOAP fault
            ' when awaiting, and must not close or abort the client before then.
            Return CType(Me,libLockdown.TALSALIADebitTimeProxy.TALSALIADebitTimeProxy1Soap).RosterSyncAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Sends a caller-built InmateBalancesRequest through the channel and returns the whole
        ''' reply message.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function InmateBalances(ByVal request As libLockdown.TALSALIADebitTimeProxy.InmateBalancesRequest) As libLockdown.TALSALIADebitTimeProxy.InmateBalancesResponse Implements libLockdown.TALSALIADebitTimeProxy.TALSALIADebitTimeProxy1Soap.InmateBalances
            Return MyBase.Channel.InmateBalances(request)
        End Function
        
        ''' <summary>
        ''' Residents are passed as the same TALSALIAResident array used by the roster calls. One
        ''' TALSALIAInmateBalanceResponse comes back for the whole array, not one per resident.
        ''' </summary>
        Public Function InmateBalances(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal TALSALIAAuthToken As String, ByVal Endpoint As String, ByVal siteId As String, ByVal inmates() As libLockdown.TALSALIADebitTimeProxy.TALSALIAResident) As libLockdown.TALSALIADebitTimeProxy.TALSALIAInmateBalanceResponse
            ' The request uses the same body shape as the roster calls: the five leading fields
            ' plus the TALSALIAResident array. Residents loaded for a roster call can therefore be
            ' queried here without conversion.
            Dim inValue As libLockdown.TALSALIADebitTimeProxy.InmateBalancesRequest = New libLockdown.TALSALIADebitTimeProxy.InmateBalancesRequest()
            inValue.Body = New libLockdown.TALSALIADebitTimeProxy.InmateBalancesRequestBody()
            inValue.Body.encryptedAnswer = encryptedAnswer
            inValue.Body.emailCode = emailCode
            inValue.Body.TALSALIAAuthToken = TALSALIAAuthToken
            inValue.Body.Endpoint = Endpoint
            inValue.Body.siteId = siteId
            inValue.Body.inmates = inmates
            Dim retVal As libLockdown.TALSALIADebitTimeProxy.InmateBalancesResponse = CType(Me,libLockdown.TALSALIADebitTimeProxy.TALSALIADebitTimeProxy1Soap).InmateBalances(inValue)
            ' The member read here is InmateBalancesResult, while the returned type is named
            ' TALSALIAInmateBalanceResponse, in the singular. Both names must match the response
            ' body types if either one changes.
            Return retVal.Body.InmateBalancesResult
        End Function
        
        ''' <summary>
        ''' Async balance query for a prebuilt request. The channel's task is returned as it is.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function InmateBalancesAsync(ByVal request As libLockdown.TALSALIADebitTimeProxy.InmateBalancesRequest) As System.Threading.Tasks.Task(Of libLockdown.TALSALIADebitTimeProxy.InmateBalancesResponse) Implements libLockdown.TALSALIADebitTimeProxy.TALSALIADebitTimeProxy1Soap.InmateBalancesAsync
            Return MyBase.Channel.InmateBalancesAsync(request)
        End Function
        
        ''' <summary>
        ''' Returns the full message. The balances are in Body.InmateBalancesResult.
        ''' </summary>
        Public Function InmateBalancesAsync(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal TALSALIAAuthToken As String, ByVal Endpoint As String, ByVal siteId As String, ByVal inmates() As libLockdown.TALSALIADebitTimeProxy.TALSALIAResident) As System.Threading.Tasks.Task(Of libLockdown.TALSALIADebitTimeProxy.InmateBalancesResponse)
            ' Same body as the sync InmateBalances. Unwrapping the reply is left to the caller.
            Dim inValue As libLockdown.TALSALIADebitTimeProxy.InmateBalancesRequest = New libLockdown.TALSALIADebitTimeProxy.InmateBalancesRequest()
            inValue.Body = New libLockdown.TALSALIADebitTimeProxy.InmateBalancesRequestBody()
            inValue.Body.encryptedAnswer = encryptedAnswer
            inValue.Body.emailCode = emailCode
            inValue.Body.TALSALIAAuthToken = TALSALIAAuthToken
            inValue.Body.Endpoint = Endpoint
            inValue.Body.siteId = siteId
            inValue.Body.inmates = inmates
            ' The call goes through the contract interface to InmateBalancesAsync(request), which
            ' hands the message to MyBase.Channel, and nothing is awaited in between.
            Return CType(Me,libLockdown.TALSALIADebitTimeProxy.TALSALIADebitTimeProxy1Soap).InmateBalancesAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Channel call for a caller-built RefundInmateRequest. As with the other message-contract
        ''' forms, the Body is sent exactly as the caller built it.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function RefundInmate(ByVal request As libLockdown.TALSALIADebitTimeProxy.RefundInmateRequest) As libLockdown.TALSALIADebitTimeProxy.RefundInmateResponse Implements libLockdown.TALSALIADebitTimeProxy.TALSALIADebitTimeProxy1Soap.RefundInmate
            Return MyBase.Channel.RefundInmate(request)
        End Function
        
        ''' <summary>
        ''' The purchase is identified only by productId, customerTransactionId and residentId. No
        ''' amount or purchase date is sent, so these must match the values given to
        ''' PurchasePINDebit.
        ''' </summary>
        Public Function RefundInmate(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal TALSALIAAuthToken As String, ByVal Endpoint As String, ByVal siteId As String, ByVal productId As libLockdown.TALSALIADebitTimeProxy.TALSALIAProducts, ByVal customerTransactionId As System.Guid, ByVal residentId As String) As libLockdown.TALSALIADebitTimeProxy.TALSALIARefundResponse
            ' The refund body holds the five leading fields and then only the three identifying
            ' values, with no inmates array.
            Dim inValue As libLockdown.TALSALIADebitTimeProxy.RefundInmateRequest = New libLockdown.TALSALIADebitTimeProxy.RefundInmateRequest()
            inValue.Body = New libLockdown.TALSALIADebitTimeProxy.RefundInmateRequestBody()
            inValue.Body.encryptedAnswer = encryptedAnswer
            inValue.Body.emailCode = emailCode
            inValue.Body.TALSALIAAuthToken = TALSALIAAuthToken
            inValue.Body.Endpoint = Endpoint
            inValue.Body.siteId = siteId
            ' productId, customerTransactionId and residentId are assigned without checks. A
            ' combination that matches no purchase, including a Guid.Empty transaction, is left
            ' for the service to reject.
            inValue.Body.productId = productId
            inValue.Body.customerTransactionId = customerTransactionId
            inValue.Body.residentId = residentId
            Dim retVal As libLockdown.TALSALIADebitTimeProxy.RefundInmateResponse = CType(Me,libLockdown.TALSALIADebitTimeProxy.TALSALIADebitTimeProxy1Soap).RefundInmate(inValue)
            ' Returns RefundInmateResult, typed TALSALIARefundResponse, from the reply body.
            Return retVal.Body.RefundInmateResult
        End Function
        
        ''' <summary>
        ''' Async channel call for a prebuilt refund request, returned without being awaited.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function RefundInmateAsync(ByVal request As libLockdown.TALSALIADebitTimeProxy.RefundInmateRequest) As System.Threading.Tasks.Task(Of libLockdown.TALSALIADebitTimeProxy.RefundInmateResponse) Implements libLockdown.TALSALIADebitTimeProxy.TALSALIADebitTimeProxy1Soap.RefundInmateAsync
            Return MyBase.Channel.RefundInmateAsync(request)
        End Function
        
        ''' <summary>
        ''' Returns the full RefundInmateResponse. The result is in Body.RefundInmateResult after
        ''' completion.
        ''' </summary>
        Public Function RefundInmateAsync(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal TALSALIAAuthToken As String, ByVal Endpoint As String, ByVal siteId As String, ByVal productId As libLockdown.TALSALIADebitTimeProxy.TALSALIAProducts, ByVal customerTransactionId As System.Guid, ByVal residentId As String) As System.Threading.Tasks.Task(Of libLockdown.TALSALIADebitTimeProxy.RefundInmateResponse)
            ' Copies the same eight arguments into the same body as the sync RefundInmate.
            Dim inValue As libLockdown.TALSALIADebitTimeProxy.RefundInmateRequest = New libLockdown.TALSALIADebitTimeProxy.RefundInmateRequest()
            inValue.Body = New libLockdown.TALSALIADebitTimeProxy.RefundInmateRequestBody()
            inValue.Body.encryptedAnswer = encryptedAnswer
            inValue.Body.emailCode = emailCode
            inValue.Body.TALSALIAAuthToken = TALSALIAAuthToken
            inValue.Body.Endpoint = Endpoint
            inValue.Body.siteId = siteId
            inValue.Body.productId = productId
            inValue.Body.customerTransactionId = customerTransactionId
            inValue.Body.residentId = residentId
            ' Await the task before treating the refund as done. Until it completes the outcome is
            ' unknown, and the client must stay open.
            Return CType(Me,libLockdown.TALSALIADebitTimeProxy.TALSALIADebitTimeProxy1Soap).RefundInmateAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Channel call for a prebuilt EnableInmatesRequest. The flattened EnableInmates reaches
        ''' the channel through this method.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EnableInmates(ByVal request As libLockdown.TALSALIADebitTimeProxy.EnableInmatesRequest) As libLockdown.TALSALIADebitTimeProxy.EnableInmatesResponse Implements libLockdown.TALSALIADebitTimeProxy.TALSALIADebitTimeProxy1Soap.EnableInmates
            Return MyBase.Channel.EnableInmates(request)
        End Function
        
        ''' <summary>
        ''' Enabling uses the same array shape as booking and release. The array is sent as given,
        ''' without checks here.
        ''' </summary>
        Public Function EnableInmates(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal TALSALIAAuthToken As String, ByVal Endpoint As String, ByVal siteId As String, ByVal inmates() As libLockdown.TALSALIADebitTimeProxy.TALSALIAResident) As libLockdown.TALSALIADebitTimeProxy.TALSALIAEnableInmatesResponse
            ' The body has exactly the booking and release fields, so the same resident array can
            ' be passed to booking, enabling and release.
            Dim inValue As libLockdown.TALSALIADebitTimeProxy.EnableInmatesRequest = New libLockdown.TALSALIADebitTimeProxy.EnableInmatesRequest()
            inValue.Body = New libLockdown.TALSALIADebitTimeProxy.EnableInmatesRequestBody()
            inValue.Body.encryptedAnswer = encryptedAnswer
            inValue.Body.emailCode = emailCode
            inValue.Body.TALSALIAAuthToken = TALSALIAAuthToken
            inValue.Body.Endpoint = Endpoint
            inValue.Body.siteId = siteId
            inValue.Body.inmates = inmates
            Dim retVal As libLockdown.TALSALIADebitTimeProxy.EnableInmatesResponse = CType(Me,libLockdown.TALSALIADebitTimeProxy.TALSALIADebitTimeProxy1Soap).EnableInmates(inValue)
            ' Only EnableInmatesResult is returned. If the call above faults, this line is not
            ' reached.
            Return retVal.Body.EnableInmatesResult
        End Function
        
        ''' <summary>
        ''' Async enable call for a prebuilt request. The channel's task is handed straight back.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EnableInmatesAsync(ByVal request As libLockdown.TALSALIADebitTimeProxy.EnableInmatesRequest) As System.Threading.Tasks.Task(Of libLockdown.TALSALIADebitTimeProxy.EnableInmatesResponse) Implements libLockdown.TALSALIADebitTimeProxy.TALSALIADebitTimeProxy1Soap.EnableInmatesAsync
            Return MyBase.Channel.EnableInmatesAsync(request)
        End Function
        
        ''' <summary>
        ''' Returns the full message. The result is in Body.EnableInmatesResult.
        ''' </summary>
        Public Function EnableInmatesAsync(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal TALSALIAAuthToken As String, ByVal Endpoint As String, ByVal siteId As String, ByVal inmates() As libLockdown.TALSALIADebitTimeProxy.TALSALIAResident) As System.Threading.Tasks.Task(Of libLockdown.TALSALIADebitTimeProxy.EnableInmatesResponse)
            ' Same field copies as the sync EnableInmates, so both send identical bodies for
            ' identical arguments.
            Dim inValue As libLockdown.TALSALIADebitTimeProxy.EnableInmatesRequest = New libLockdown.TALSALIADebitTimeProxy.EnableInmatesRequest()
            inValue.Body = New libLockdown.TALSALIADebitTimeProxy.EnableInmatesRequestBody()
            inValue.Body.encryptedAnswer = encryptedAnswer
            inValue.Body.emailCode = emailCode
            inValue.Body.TALSALIAAuthToken = TALSALIAAuthToken
            inValue.Body.Endpoint = Endpoint
            inValue.Body.siteId = siteId
            inValue.Body.inmates = inmates
            ' The returned task completes with the whole EnableInmatesResponse. Nothing here
            ' inspects Body or the result before the caller does.
            Return CType(Me,libLockdown.TALSALIADebitTimeProxy.TALSALIADebitTimeProxy1Soap).EnableInmatesAsync(inValue)
        End Function
    End Class
End Namespace
