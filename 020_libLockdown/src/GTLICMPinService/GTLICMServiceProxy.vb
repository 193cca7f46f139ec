' Exposes a remote SOAP web service for inmate account creation, account changes, PIN updates,
' account lookup, deposits and refunds as a client class that callers instantiate and call like
' local methods. Each of the twelve service operations is offered as a blocking call through
' Invoke, as a Begin/End pair around BeginInvoke and EndInvoke, and as an event-based Async method
' with two overloads. The Async form posts completion to a private handler, which raises a typed
' Completed event. Every form packs its arguments into an object array in the signature's order
' and reads the single reply from index 0. The shadowing Url and UseDefaultCredentials properties
' share one flag, so default credentials that were switched on automatically for a localhost
' endpoint are switched off again when the URL moves to a non-local host.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace GTLICMPinService
    
    ''' <summary>
    ''' The binding name ties these methods to the service's SOAP binding, and XmlInclude registers
    ''' WebMethodReply with the XmlSerializer so replies that carry that type can be read.
    ''' DebuggerStepThrough makes the debugger step over these members, and DesignerCategory("code")
    ''' opens the class in the code editor rather than as a component surface. The base
    ''' SoapHttpClientProtocol supplies Invoke, BeginInvoke, EndInvoke, InvokeAsync and the HTTP
    ''' transport that every method below relies on.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="GTLICMServiceProxySoap", [Namespace]:="http://tempuri.org/"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(WebMethodReply))>  _
    Public Class GTLICMServiceProxy
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Completion delegate for the event-based AccountAdd call. It stays Nothing until the
        ''' first ICMServiceInmateAccountAddAsync call creates it and is then reused for every later
        ''' call. InvokeAsync posts completion through it on the synchronization context that was
        ''' current when the call began.
        ''' </summary>
        Private ICMServiceInmateAccountAddOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Separate from the AccountAdd field because each delegate targets its own On...Completed
        ''' handler, and each handler raises a different typed event.
        ''' </summary>
        Private ICMServiceInmateAccountAddV2OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Lazily created delegate for AccountAddV3. It points at
        ''' OnICMServiceInmateAccountAddV3OperationCompleted once the first V3 Async call has run.
        ''' </summary>
        Private ICMServiceInmateAccountAddV3OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion delegate for the first Modify operation. It is created on the first
        ''' ICMServiceInmateAccountModifyAsync call and kept for the life of the proxy.
        ''' </summary>
        Private ICMServiceInmateAccountModifyOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion delegate for ModifyV2, filled in the same lazy way as the other operation
        ''' fields.
        ''' </summary>
        Private ICMServiceInmateAccountModifyV2OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion delegate for ModifyV3, which routes results to the ModifyV3 event only.
        ''' </summary>
        Private ICMServiceInmateAccountModifyV3OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion delegate for the integer-PIN update operation.
        ''' </summary>
        Private ICMServiceInmateUpdatePinOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion delegate for UpdatePinV2, the string-PIN variant.
        ''' </summary>
        Private ICMServiceInmateUpdatePinV2OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion delegate for UpdatePinV3, the variant that carries locations and
        ''' TokenCredentials.
        ''' </summary>
        Private ICMServiceInmateUpdatePinV3OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion delegate for GetInfo, created on the first ICMServiceInmateGetInfoAsync call.
        ''' </summary>
        Private ICMServiceInmateGetInfoOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion delegate for Deposit, which routes results to
        ''' ICMServiceInmateDepositCompleted.
        ''' </summary>
        Private ICMServiceInmateDepositOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion delegate for Refund, the last of the twelve per-operation delegates.
        ''' </summary>
        Private ICMServiceInmateRefundOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True when the caller has chosen UseDefaultCredentials, or when the constructor found a
        ''' non-local endpoint. False only when the constructor switched default credentials on for
        ''' a localhost URL. Only the False state lets the Url setter turn default credentials back
        ''' off, and nothing outside the constructor sets it to False.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        Public Sub New()
            MyBase.New
            ' Assigning through the shadowing Url property, not MyBase.Url, makes the setter's
            ' localhost credential check run. Callers can replace the address afterwards by
            ' assigning Url again.
            Me.Url = "https://test.deposits.example/services_dev/gtlicmserviceproxy.asmx"
            ' For a localhost host on port 8080, IsLocalFileSystemWebService returns True and
            ' Windows default credentials are enabled. The default endpoint's host is not
            ' localhost, so with it the Else branch runs instead.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' Order matters here. This assignment goes through the shadowing setter, which
                ' marks the flag True, so the next line must reset it to False. That reset records
                ' the choice as automatic, so a later move to a remote URL may undo it.
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a non-local endpoint, the credentials setting counts as already decided.
                ' Because the flag never returns to False, later Url assignments never change
                ' UseDefaultCredentials.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Hides the base Url so that every assignment passes through the credential check before
        ''' the base value changes. Reading returns the base value unchanged.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' All three conditions must hold: the current URL is local, default credentials
                ' were switched on automatically, and the new value is not local. Example: the
                ' proxy is built against localhost on port 8080 and Url is then set to a remote
                ' host; the checks give True, False and False, so credentials are switched off.
                ' Moving from localhost:8080 to localhost:9090 keeps them on. AndAlso
                ' short-circuits, so value is parsed only when the first two conditions hold. A
                ' relative or malformed value then throws UriFormatException before the base Url
                ' changes.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes MyBase directly so that the flag stays False. Going through
                    ' Me.UseDefaultCredentials would mark the change as the caller's explicit
                    ' choice.
                    MyBase.UseDefaultCredentials = false
                End If
                ' Assigned only after the check, because the check has to compare the old address
                ' in MyBase.Url with the incoming value.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Hides the base property so that any assignment a caller makes, True or False, is
        ''' recorded as explicit. After that, a Url change no longer undoes it.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Nothing outside the constructor clears this flag, so one assignment here fixes
                ' the credentials choice for the rest of the proxy's lifetime.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Raised when ICMServiceInmateAccountAddAsync finishes, on the context that was current at
        ''' the start of the call. The args carry the results array, any Error, the Cancelled flag
        ''' and the userState the caller passed.
        ''' </summary>
        Public Event ICMServiceInmateAccountAddCompleted As ICMServiceInmateAccountAddCompletedEventHandler
        
        ''' <summary>
        ''' Raised for completed AccountAddV2 Async calls. It is distinct from the V1 event, so a
        ''' handler attached to one does not see the other.
        ''' </summary>
        Public Event ICMServiceInmateAccountAddV2Completed As ICMServiceInmateAccountAddV2CompletedEventHandler
        
        ''' <summary>
        ''' Raised for completed AccountAddV3 Async calls, including calls that failed or were
        ''' cancelled.
        ''' </summary>
        Public Event ICMServiceInmateAccountAddV3Completed As ICMServiceInmateAccountAddV3CompletedEventHandler
        
        ''' <summary>
        ''' Raised when the first Modify operation finishes through its Async method.
        ''' </summary>
        Public Event ICMServiceInmateAccountModifyCompleted As ICMServiceInmateAccountModifyCompletedEventHandler
        
        ''' <summary>
        ''' Raised when ModifyV2 finishes. If no handler is attached, the result and any error are
        ''' dropped.
        ''' </summary>
        Public Event ICMServiceInmateAccountModifyV2Completed As ICMServiceInmateAccountModifyV2CompletedEventHandler
        
        ''' <summary>
        ''' Raised when ModifyV3 finishes through ICMServiceInmateAccountModifyV3Async.
        ''' </summary>
        Public Event ICMServiceInmateAccountModifyV3Completed As ICMServiceInmateAccountModifyV3CompletedEventHandler
        
        ''' <summary>
        ''' Raised when the integer-PIN update finishes asynchronously.
        ''' </summary>
        Public Event ICMServiceInmateUpdatePinCompleted As ICMServiceInmateUpdatePinCompletedEventHandler
        
        ''' <summary>
        ''' Raised when the string-PIN update V2 finishes asynchronously.
        ''' </summary>
        Public Event ICMServiceInmateUpdatePinV2Completed As ICMServiceInmateUpdatePinV2CompletedEventHandler
        
        ''' <summary>
        ''' Raised when UpdatePinV3 finishes asynchronously.
        ''' </summary>
        Public Event ICMServiceInmateUpdatePinV3Completed As ICMServiceInmateUpdatePinV3CompletedEventHandler
        
        ''' <summary>
        ''' Raised when GetInfo finishes. The args hold the raw results from which the typed event
        ''' args read the reply.
        ''' </summary>
        Public Event ICMServiceInmateGetInfoCompleted As ICMServiceInmateGetInfoCompletedEventHandler
        
        ''' <summary>
        ''' Raised when a Deposit Async call finishes, with the userState that identifies which
        ''' deposit it was.
        ''' </summary>
        Public Event ICMServiceInmateDepositCompleted As ICMServiceInmateDepositCompletedEventHandler
        
        ''' <summary>
        ''' Raised when a Refund Async call finishes, whether it succeeded, failed or was cancelled.
        ''' </summary>
        Public Event ICMServiceInmateRefundCompleted As ICMServiceInmateRefundCompletedEventHandler
        
        ''' <summary>
        ''' Document/literal, wrapped: the request body is one element named after the operation in
        ''' the service namespace, with one child per parameter, and the first attribute argument is
        ''' the SOAPAction header value. V1 sends InmatePasscode as an Integer, so a passcode
        ''' written 0123 goes out as 123.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICMServiceInmateAccountAdd", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ICMServiceInmateAccountAdd(ByVal SecToken As String, ByVal RemoteSecToken As System.Guid, ByVal TransactionID As System.Guid, ByVal SubID As String, ByVal InmateID As String, ByVal FirstName As String, ByVal MiddleName As String, ByVal LastName As String, ByVal InmatePasscode As Integer, ByVal Comment As String) As InmateAccountAddReply
            ' Invoke looks up this method's SOAP metadata by the name string, so the string must
            ' match the method name exactly. It serializes the array positionally against the
            ' signature, blocks for the response and deserializes it. A SOAP fault is thrown as
            ' SoapException and a transport failure as WebException.
            Dim results() As Object = Me.Invoke("ICMServiceInmateAccountAdd", New Object() {SecToken, RemoteSecToken, TransactionID, SubID, InmateID, FirstName, MiddleName, LastName, InmatePasscode, Comment})
            ' The wrapped response yields one element, the return value, at index 0. CType passes
            ' Nothing through and throws InvalidCastException if that element deserialized to
            ' another type.
            Return CType(results(0),InmateAccountAddReply)
        End Function
        
        ''' <summary>
        ''' Starts the same request without blocking. callback may run on another thread when the
        ''' call finishes, and asyncState comes back as IAsyncResult.AsyncState. The result must be
        ''' handed to EndICMServiceInmateAccountAdd to obtain the reply or the error.
        ''' </summary>
        Public Function BeginICMServiceInmateAccountAdd(ByVal SecToken As String, ByVal RemoteSecToken As System.Guid, ByVal TransactionID As System.Guid, ByVal SubID As String, ByVal InmateID As String, ByVal FirstName As String, ByVal MiddleName As String, ByVal LastName As String, ByVal InmatePasscode As Integer, ByVal Comment As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ICMServiceInmateAccountAdd", New Object() {SecToken, RemoteSecToken, TransactionID, SubID, InmateID, FirstName, MiddleName, LastName, InmatePasscode, Comment}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Blocks until the matching Begin call has finished, rethrows any fault or transport error
        ''' it recorded, and then unpacks index 0 as the synchronous method does.
        ''' </summary>
        Public Function EndICMServiceInmateAccountAdd(ByVal asyncResult As System.IAsyncResult) As InmateAccountAddReply
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),InmateAccountAddReply)
        End Function
        
        ''' <summary>
        ''' Convenience overload that passes Nothing as userState. Such calls cannot be told apart
        ''' by their state in the Completed handler.
        ''' </summary>
        Public Overloads Sub ICMServiceInmateAccountAddAsync(ByVal SecToken As String, ByVal RemoteSecToken As System.Guid, ByVal TransactionID As System.Guid, ByVal SubID As String, ByVal InmateID As String, ByVal FirstName As String, ByVal MiddleName As String, ByVal LastName As String, ByVal InmatePasscode As Integer, ByVal Comment As String)
            Me.ICMServiceInmateAccountAddAsync(SecToken, RemoteSecToken, TransactionID, SubID, InmateID, FirstName, MiddleName, LastName, InmatePasscode, Comment, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based form. It returns at once and later raises
        ''' ICMServiceInmateAccountAddCompleted through
        ''' OnICMServiceInmateAccountAddOperationCompleted. userState is echoed in the event args
        ''' and is the key CancelAsync uses to find the call.
        ''' </summary>
        Public Overloads Sub ICMServiceInmateAccountAddAsync(ByVal SecToken As String, ByVal RemoteSecToken As System.Guid, ByVal TransactionID As System.Guid, ByVal SubID As String, ByVal InmateID As String, ByVal FirstName As String, ByVal MiddleName As String, ByVal LastName As String, ByVal InmatePasscode As Integer, ByVal Comment As String, ByVal userState As Object)
            ' Creates the delegate only on first use, so repeated calls reuse the same instance
            ' instead of allocating a new one for the same handler.
            If (Me.ICMServiceInmateAccountAddOperationCompleted Is Nothing) Then
                Me.ICMServiceInmateAccountAddOperationCompleted = AddressOf Me.OnICMServiceInmateAccountAddOperationCompleted
            End If
            ' Sends the same array, in the same order, as the synchronous call. The base class
            ' matches the name string to the synchronous method's SOAP attribute.
            Me.InvokeAsync("ICMServiceInmateAccountAdd", New Object() {SecToken, RemoteSecToken, TransactionID, SubID, InmateID, FirstName, MiddleName, LastName, InmatePasscode, Comment}, Me.ICMServiceInmateAccountAddOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs on the posted context after InvokeAsync finishes. arg is the base class's
        ''' InvokeCompletedEventArgs, and it is unpacked into the typed args.
        ''' </summary>
        Private Sub OnICMServiceInmateAccountAddOperationCompleted(ByVal arg As Object)
            ' ICMServiceInmateAccountAddCompletedEvent is the delegate field Visual Basic keeps
            ' behind the event. When no handler is attached it is Nothing, and the result is
            ' discarded, including any Error.
            If (Not (Me.ICMServiceInmateAccountAddCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The proxy itself is the sender. Results is handed over whole, together with
                ' Error, Cancelled and UserState, so the handler can tell success, failure and
                ' cancellation apart.
                RaiseEvent ICMServiceInmateAccountAddCompleted(Me, New ICMServiceInmateAccountAddCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Matches ICMServiceInmateAccountAdd in argument order and reply type. The differences are
        ''' the operation name and InmatePasscode, which is a String here, so a value such as 0123
        ''' keeps its leading zero on the wire.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICMServiceInmateAccountAddV2", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ICMServiceInmateAccountAddV2(ByVal SecToken As String, ByVal RemoteSecToken As System.Guid, ByVal TransactionID As System.Guid, ByVal SubID As String, ByVal InmateID As String, ByVal FirstName As String, ByVal MiddleName As String, ByVal LastName As String, ByVal InmatePasscode As String, ByVal Comment As String) As InmateAccountAddReply
            ' The name string must stay "ICMServiceInmateAccountAddV2" for Invoke to find this
            ' method's metadata. The array holds ten values with SubID before InmateID.
            Dim results() As Object = Me.Invoke("ICMServiceInmateAccountAddV2", New Object() {SecToken, RemoteSecToken, TransactionID, SubID, InmateID, FirstName, MiddleName, LastName, InmatePasscode, Comment})
            ' Reads the reply from index 0 as InmateAccountAddReply, the same type that V1 and V3
            ' return.
            Return CType(results(0),InmateAccountAddReply)
        End Function
        
        ''' <summary>
        ''' Non-blocking start of AddV2. Pair it with EndICMServiceInmateAccountAddV2, not the V1
        ''' End method, because EndInvoke reads results using the method that began the call.
        ''' </summary>
        Public Function BeginICMServiceInmateAccountAddV2(ByVal SecToken As String, ByVal RemoteSecToken As System.Guid, ByVal TransactionID As System.Guid, ByVal SubID As String, ByVal InmateID As String, ByVal FirstName As String, ByVal MiddleName As String, ByVal LastName As String, ByVal InmatePasscode As String, ByVal Comment As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ICMServiceInmateAccountAddV2", New Object() {SecToken, RemoteSecToken, TransactionID, SubID, InmateID, FirstName, MiddleName, LastName, InmatePasscode, Comment}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes a BeginICMServiceInmateAccountAddV2 call, blocking if it is still running, and
        ''' throws any fault it recorded.
        ''' </summary>
        Public Function EndICMServiceInmateAccountAddV2(ByVal asyncResult As System.IAsyncResult) As InmateAccountAddReply
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),InmateAccountAddReply)
        End Function
        
        ''' <summary>
        ''' Overload without userState that forwards Nothing, so these calls share one
        ''' indistinguishable state.
        ''' </summary>
        Public Overloads Sub ICMServiceInmateAccountAddV2Async(ByVal SecToken As String, ByVal RemoteSecToken As System.Guid, ByVal TransactionID As System.Guid, ByVal SubID As String, ByVal InmateID As String, ByVal FirstName As String, ByVal MiddleName As String, ByVal LastName As String, ByVal InmatePasscode As String, ByVal Comment As String)
            Me.ICMServiceInmateAccountAddV2Async(SecToken, RemoteSecToken, TransactionID, SubID, InmateID, FirstName, MiddleName, LastName, InmatePasscode, Comment, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts AddV2 and returns immediately. The outcome arrives through
        ''' ICMServiceInmateAccountAddV2Completed with the given userState.
        ''' </summary>
        Public Overloads Sub ICMServiceInmateAccountAddV2Async(ByVal SecToken As String, ByVal RemoteSecToken As System.Guid, ByVal TransactionID As System.Guid, ByVal SubID As String, ByVal InmateID As String, ByVal FirstName As String, ByVal MiddleName As String, ByVal LastName As String, ByVal InmatePasscode As String, ByVal Comment As String, ByVal userState As Object)
            ' Lazy creation keeps a single delegate per proxy for AddV2 completions.
            If (Me.ICMServiceInmateAccountAddV2OperationCompleted Is Nothing) Then
                Me.ICMServiceInmateAccountAddV2OperationCompleted = AddressOf Me.OnICMServiceInmateAccountAddV2OperationCompleted
            End If
            ' Same ten values in the same order as ICMServiceInmateAccountAddV2, with completion
            ' routed through the V2 delegate.
            Me.InvokeAsync("ICMServiceInmateAccountAddV2", New Object() {SecToken, RemoteSecToken, TransactionID, SubID, InmateID, FirstName, MiddleName, LastName, InmatePasscode, Comment}, Me.ICMServiceInmateAccountAddV2OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Unpacks the base completion args for AddV2 and raises the V2 event, and only the V2
        ''' event.
        ''' </summary>
        Private Sub OnICMServiceInmateAccountAddV2OperationCompleted(ByVal arg As Object)
            ' Checks whether any AddV2 handler is attached before building event args. Without a
            ' handler the outcome goes unreported.
            If (Not (Me.ICMServiceInmateAccountAddV2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the four base values in ICMServiceInmateAccountAddV2CompletedEventArgs,
                ' with the proxy as sender.
                RaiseEvent ICMServiceInmateAccountAddV2Completed(Me, New ICMServiceInmateAccountAddV2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Adds Location1 to Location4 and a TokenCredentials object after Comment, for 15
        ''' arguments in all. AnswerComponents is serialized by XmlSerializer as a nested element
        ''' under its parameter name, and InmatePasscode stays a String as in V2.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICMServiceInmateAccountAddV3", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ICMServiceInmateAccountAddV3(ByVal SecToken As String, ByVal RemoteSecToken As System.Guid, ByVal TransactionID As System.Guid, ByVal SubID As String, ByVal InmateID As String, ByVal FirstName As String, ByVal MiddleName As String, ByVal LastName As String, ByVal InmatePasscode As String, ByVal Comment As String, ByVal Location1 As String, ByVal Location2 As String, ByVal Location3 As String, ByVal Location4 As String, ByVal TokenCredentials As AnswerComponents) As InmateAccountAddReply
            ' The fifteen values must stay in signature order, because each position is written
            ' under the matching parameter's element name.
            Dim results() As Object = Me.Invoke("ICMServiceInmateAccountAddV3", New Object() {SecToken, RemoteSecToken, TransactionID, SubID, InmateID, FirstName, MiddleName, LastName, InmatePasscode, Comment, Location1, Location2, Location3, Location4, TokenCredentials})
            ' The reply is InmateAccountAddReply, as in the other two Add operations, so the same
            ' reply handling serves all three.
            Return CType(results(0),InmateAccountAddReply)
        End Function
        
        ''' <summary>
        ''' Begin form of AddV3. The callback and asyncState follow the fifteen service arguments
        ''' and are not sent to the service.
        ''' </summary>
        Public Function BeginICMServiceInmateAccountAddV3(ByVal SecToken As String, ByVal RemoteSecToken As System.Guid, ByVal TransactionID As System.Guid, ByVal SubID As String, ByVal InmateID As String, ByVal FirstName As String, ByVal MiddleName As String, ByVal LastName As String, ByVal InmatePasscode As String, ByVal Comment As String, ByVal Location1 As String, ByVal Location2 As String, ByVal Location3 As String, ByVal Location4 As String, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ICMServiceInmateAccountAddV3", New Object() {SecToken, RemoteSecToken, TransactionID, SubID, InmateID, FirstName, MiddleName, LastName, InmatePasscode, Comment, Location1, Location2, Location3, Location4, TokenCredentials}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Finishes an AddV3 started by BeginICMServiceInmateAccountAddV3 and returns its reply
        ''' from index 0.
        ''' </summary>
        Public Function EndICMServiceInmateAccountAddV3(ByVal asyncResult As System.IAsyncResult) As InmateAccountAddReply
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),InmateAccountAddReply)
        End Function
        
        ''' <summary>
        ''' Forwards to the userState overload with Nothing, which keeps the fifteen-argument call
        ''' shorter for callers that do not track state.
        ''' </summary>
        Public Overloads Sub ICMServiceInmateAccountAddV3Async(ByVal SecToken As String, ByVal RemoteSecToken As System.Guid, ByVal TransactionID As System.Guid, ByVal SubID As String, ByVal InmateID As String, ByVal FirstName As String, ByVal MiddleName As String, ByVal LastName As String, ByVal InmatePasscode As String, ByVal Comment As String, ByVal Location1 As String, ByVal Location2 As String, ByVal Location3 As String, ByVal Location4 As String, ByVal TokenCredentials As AnswerComponents)
            Me.ICMServiceInmateAccountAddV3Async(SecToken, RemoteSecToken, TransactionID, SubID, InmateID, FirstName, MiddleName, LastName, InmatePasscode, Comment, Location1, Location2, Location3, Location4, TokenCredentials, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based AddV3. It returns immediately, and ICMServiceInmateAccountAddV3Completed
        ''' carries the outcome along with userState.
        ''' </summary>
        Public Overloads Sub ICMServiceInmateAccountAddV3Async(ByVal SecToken As String, ByVal RemoteSecToken As System.Guid, ByVal TransactionID As System.Guid, ByVal SubID As String, ByVal InmateID As String, ByVal FirstName As String, ByVal MiddleName As String, ByVal LastName As String, ByVal InmatePasscode As String, ByVal Comment As String, ByVal Location1 As String, ByVal Location2 As String, ByVal Location3 As String, ByVal Location4 As String, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            ' Creates the AddV3 completion delegate on the first call only.
            If (Me.ICMServiceInmateAccountAddV3OperationCompleted Is Nothing) Then
                Me.ICMServiceInmateAccountAddV3OperationCompleted = AddressOf Me.OnICMServiceInmateAccountAddV3OperationCompleted
            End If
            ' The array matches the synchronous V3 call, including the TokenCredentials object in
            ' last place.
            Me.InvokeAsync("ICMServiceInmateAccountAddV3", New Object() {SecToken, RemoteSecToken, TransactionID, SubID, InmateID, FirstName, MiddleName, LastName, InmatePasscode, Comment, Location1, Location2, Location3, Location4, TokenCredentials}, Me.ICMServiceInmateAccountAddV3OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Converts the base completion args and raises the AddV3 event if anyone is listening.
        ''' </summary>
        Private Sub OnICMServiceInmateAccountAddV3OperationCompleted(ByVal arg As Object)
            ' No handler means no event args are built and the result is dropped.
            If (Not (Me.ICMServiceInmateAccountAddV3CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are handed to the V3-specific args type
                ' unchanged.
                RaiseEvent ICMServiceInmateAccountAddV3Completed(Me, New ICMServiceInmateAccountAddV3CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Unlike the Add operations, InmateID comes before SubID in both the signature and the
        ''' array. Both are Strings, so swapping one without the other compiles but sends each value
        ''' under the other's element name. Active is passed as a String, and InmatePasscode is an
        ''' Integer, as in Add V1.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICMServiceInmateAccountModify", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ICMServiceInmateAccountModify(ByVal SecToken As String, ByVal RemoteSecToken As System.Guid, ByVal TransactionID As System.Guid, ByVal InmateID As String, ByVal SubID As String, ByVal FirstName As String, ByVal MiddleName As String, ByVal LastName As String, ByVal InmatePasscode As Integer, ByVal Active As String, ByVal Comment As String) As InmateAccountModifyReply
            ' Eleven values in signature order, with InmateID fourth and SubID fifth.
            Dim results() As Object = Me.Invoke("ICMServiceInmateAccountModify", New Object() {SecToken, RemoteSecToken, TransactionID, InmateID, SubID, FirstName, MiddleName, LastName, InmatePasscode, Active, Comment})
            ' Modify returns InmateAccountModifyReply, the same type the three UpdatePin
            ' operations return.
            Return CType(results(0),InmateAccountModifyReply)
        End Function
        
        ''' <summary>
        ''' Non-blocking start of the V1 Modify call. Finish it with
        ''' EndICMServiceInmateAccountModify.
        ''' </summary>
        Public Function BeginICMServiceInmateAccountModify(ByVal SecToken As String, ByVal RemoteSecToken As System.Guid, ByVal TransactionID As System.Guid, ByVal InmateID As String, ByVal SubID As String, ByVal FirstName As String, ByVal MiddleName As String, ByVal LastName As String, ByVal InmatePasscode As Integer, ByVal Active As String, ByVal Comment As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ICMServiceInmateAccountModify", New Object() {SecToken, RemoteSecToken, TransactionID, InmateID, SubID, FirstName, MiddleName, LastName, InmatePasscode, Active, Comment}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Blocks until the Modify call completes and then returns index 0, or throws the error the
        ''' call produced.
        ''' </summary>
        Public Function EndICMServiceInmateAccountModify(ByVal asyncResult As System.IAsyncResult) As InmateAccountModifyReply
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),InmateAccountModifyReply)
        End Function
        
        ''' <summary>
        ''' Forwards to the stateful overload with Nothing as userState.
        ''' </summary>
        Public Overloads Sub ICMServiceInmateAccountModifyAsync(ByVal SecToken As String, ByVal RemoteSecToken As System.Guid, ByVal TransactionID As System.Guid, ByVal InmateID As String, ByVal SubID As String, ByVal FirstName As String, ByVal MiddleName As String, ByVal LastName As String, ByVal InmatePasscode As Integer, ByVal Active As String, ByVal Comment As String)
            Me.ICMServiceInmateAccountModifyAsync(SecToken, RemoteSecToken, TransactionID, InmateID, SubID, FirstName, MiddleName, LastName, InmatePasscode, Active, Comment, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts Modify without blocking. The outcome arrives through
        ''' ICMServiceInmateAccountModifyCompleted.
        ''' </summary>
        Public Overloads Sub ICMServiceInmateAccountModifyAsync(ByVal SecToken As String, ByVal RemoteSecToken As System.Guid, ByVal TransactionID As System.Guid, ByVal InmateID As String, ByVal SubID As String, ByVal FirstName As String, ByVal MiddleName As String, ByVal LastName As String, ByVal InmatePasscode As Integer, ByVal Active As String, ByVal Comment As String, ByVal userState As Object)
            ' One delegate per proxy, made on first use.
            If (Me.ICMServiceInmateAccountModifyOperationCompleted Is Nothing) Then
                Me.ICMServiceInmateAccountModifyOperationCompleted = AddressOf Me.OnICMServiceInmateAccountModifyOperationCompleted
            End If
            ' The same eleven values as the synchronous Modify, so InmateID still precedes SubID
            ' here.
            Me.InvokeAsync("ICMServiceInmateAccountModify", New Object() {SecToken, RemoteSecToken, TransactionID, InmateID, SubID, FirstName, MiddleName, LastName, InmatePasscode, Active, Comment}, Me.ICMServiceInmateAccountModifyOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Unpacks the base args and raises the Modify V1 event.
        ''' </summary>
        Private Sub OnICMServiceInmateAccountModifyOperationCompleted(ByVal arg As Object)
            ' Skips the work when no Modify handler is attached.
            If (Not (Me.ICMServiceInmateAccountModifyCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The proxy is the sender. The four base values are copied into the typed args.
                RaiseEvent ICMServiceInmateAccountModifyCompleted(Me, New ICMServiceInmateAccountModifyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same shape as ICMServiceInmateAccountModify, but InmatePasscode is a String. A passcode
        ''' such as 0042 reaches the service unchanged rather than as 42.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICMServiceInmateAccountModifyV2", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ICMServiceInmateAccountModifyV2(ByVal SecToken As String, ByVal RemoteSecToken As System.Guid, ByVal TransactionID As System.Guid, ByVal InmateID As String, ByVal SubID As String, ByVal FirstName As String, ByVal MiddleName As String, ByVal LastName As String, ByVal InmatePasscode As String, ByVal Active As String, ByVal Comment As String) As InmateAccountModifyReply
            ' Eleven values in the Modify order, InmateID before SubID, under the V2 operation
            ' name.
            Dim results() As Object = Me.Invoke("ICMServiceInmateAccountModifyV2", New Object() {SecToken, RemoteSecToken, TransactionID, InmateID, SubID, FirstName, MiddleName, LastName, InmatePasscode, Active, Comment})
            ' Returns InmateAccountModifyReply from index 0.
            Return CType(results(0),InmateAccountModifyReply)
        End Function
        
        ''' <summary>
        ''' Begin form of ModifyV2. It must be finished with EndICMServiceInmateAccountModifyV2.
        ''' </summary>
        Public Function BeginICMServiceInmateAccountModifyV2(ByVal SecToken As String, ByVal RemoteSecToken As System.Guid, ByVal TransactionID As System.Guid, ByVal InmateID As String, ByVal SubID As String, ByVal FirstName As String, ByVal MiddleName As String, ByVal LastName As String, ByVal InmatePasscode As String, ByVal Active As String, ByVal Comment As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ICMServiceInmateAccountModifyV2", New Object() {SecToken, RemoteSecToken, TransactionID, InmateID, SubID, FirstName, MiddleName, LastName, InmatePasscode, Active, Comment}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes a ModifyV2 Begin call and surfaces its result or exception.
        ''' </summary>
        Public Function EndICMServiceInmateAccountModifyV2(ByVal asyncResult As System.IAsyncResult) As InmateAccountModifyReply
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),InmateAccountModifyReply)
        End Function
        
        ''' <summary>
        ''' Overload without userState for ModifyV2.
        ''' </summary>
        Public Overloads Sub ICMServiceInmateAccountModifyV2Async(ByVal SecToken As String, ByVal RemoteSecToken As System.Guid, ByVal TransactionID As System.Guid, ByVal InmateID As String, ByVal SubID As String, ByVal FirstName As String, ByVal MiddleName As String, ByVal LastName As String, ByVal InmatePasscode As String, ByVal Active As String, ByVal Comment As String)
            Me.ICMServiceInmateAccountModifyV2Async(SecToken, RemoteSecToken, TransactionID, InmateID, SubID, FirstName, MiddleName, LastName, InmatePasscode, Active, Comment, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based ModifyV2, reported through ICMServiceInmateAccountModifyV2Completed.
        ''' </summary>
        Public Overloads Sub ICMServiceInmateAccountModifyV2Async(ByVal SecToken As String, ByVal RemoteSecToken As System.Guid, ByVal TransactionID As System.Guid, ByVal InmateID As String, ByVal SubID As String, ByVal FirstName As String, ByVal MiddleName As String, ByVal LastName As String, ByVal InmatePasscode As String, ByVal Active As String, ByVal Comment As String, ByVal userState As Object)
            ' First call builds the ModifyV2 delegate, and later calls reuse it.
            If (Me.ICMServiceInmateAccountModifyV2OperationCompleted Is Nothing) Then
                Me.ICMServiceInmateAccountModifyV2OperationCompleted = AddressOf Me.OnICMServiceInmateAccountModifyV2OperationCompleted
            End If
            ' The array order mirrors the synchronous ModifyV2 signature.
            Me.InvokeAsync("ICMServiceInmateAccountModifyV2", New Object() {SecToken, RemoteSecToken, TransactionID, InmateID, SubID, FirstName, MiddleName, LastName, InmatePasscode, Active, Comment}, Me.ICMServiceInmateAccountModifyV2OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises the ModifyV2 event from the base completion args.
        ''' </summary>
        Private Sub OnICMServiceInmateAccountModifyV2OperationCompleted(ByVal arg As Object)
            ' Nothing is reported if no ModifyV2 handler exists.
            If (Not (Me.ICMServiceInmateAccountModifyV2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Builds ICMServiceInmateAccountModifyV2CompletedEventArgs from the base values.
                RaiseEvent ICMServiceInmateAccountModifyV2Completed(Me, New ICMServiceInmateAccountModifyV2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Extends ModifyV2 with Location1 to Location4 and TokenCredentials after Comment, for 16
        ''' arguments. Active and the String InmatePasscode keep their V2 positions.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICMServiceInmateAccountModifyV3", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ICMServiceInmateAccountModifyV3(ByVal SecToken As String, ByVal RemoteSecToken As System.Guid, ByVal TransactionID As System.Guid, ByVal InmateID As String, ByVal SubID As String, ByVal FirstName As String, ByVal MiddleName As String, ByVal LastName As String, ByVal InmatePasscode As String, ByVal Active As String, ByVal Comment As String, ByVal Location1 As String, ByVal Location2 As String, ByVal Location3 As String, ByVal Location4 As String, ByVal TokenCredentials As AnswerComponents) As InmateAccountModifyReply
            ' Sixteen values. InmateID and SubID stay in the Modify order, and TokenCredentials
            ' stays last.
            Dim results() As Object = Me.Invoke("ICMServiceInmateAccountModifyV3", New Object() {SecToken, RemoteSecToken, TransactionID, InmateID, SubID, FirstName, MiddleName, LastName, InmatePasscode, Active, Comment, Location1, Location2, Location3, Location4, TokenCredentials})
            ' Same reply type as the other Modify and UpdatePin operations.
            Return CType(results(0),InmateAccountModifyReply)
        End Function
        
        ''' <summary>
        ''' Begin form of ModifyV3. callback and asyncState are local only and are not serialized.
        ''' </summary>
        Public Function BeginICMServiceInmateAccountModifyV3(ByVal SecToken As String, ByVal RemoteSecToken As System.Guid, ByVal TransactionID As System.Guid, ByVal InmateID As String, ByVal SubID As String, ByVal FirstName As String, ByVal MiddleName As String, ByVal LastName As String, ByVal InmatePasscode As String, ByVal Active As String, ByVal Comment As String, ByVal Location1 As String, ByVal Location2 As String, ByVal Location3 As String, ByVal Location4 As String, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ICMServiceInmateAccountModifyV3", New Object() {SecToken, RemoteSecToken, TransactionID, InmateID, SubID, FirstName, MiddleName, LastName, InmatePasscode, Active, Comment, Location1, Location2, Location3, Location4, TokenCredentials}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes a ModifyV3 Begin call and returns its InmateAccountModifyReply.
        ''' </summary>
        Public Function EndICMServiceInmateAccountModifyV3(ByVal asyncResult As System.IAsyncResult) As InmateAccountModifyReply
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),InmateAccountModifyReply)
        End Function
        
        ''' <summary>
        ''' Shortcut that supplies Nothing for userState to the full ModifyV3 Async overload.
        ''' </summary>
        Public Overloads Sub ICMServiceInmateAccountModifyV3Async(ByVal SecToken As String, ByVal RemoteSecToken As System.Guid, ByVal TransactionID As System.Guid, ByVal InmateID As String, ByVal SubID As String, ByVal FirstName As String, ByVal MiddleName As String, ByVal LastName As String, ByVal InmatePasscode As String, ByVal Active As String, ByVal Comment As String, ByVal Location1 As String, ByVal Location2 As String, ByVal Location3 As String, ByVal Location4 As String, ByVal TokenCredentials As AnswerComponents)
            Me.ICMServiceInmateAccountModifyV3Async(SecToken, RemoteSecToken, TransactionID, InmateID, SubID, FirstName, MiddleName, LastName, InmatePasscode, Active, Comment, Location1, Location2, Location3, Location4, TokenCredentials, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based ModifyV3, completed through ICMServiceInmateAccountModifyV3Completed.
        ''' </summary>
        Public Overloads Sub ICMServiceInmateAccountModifyV3Async(ByVal SecToken As String, ByVal RemoteSecToken As System.Guid, ByVal TransactionID As System.Guid, ByVal InmateID As String, ByVal SubID As String, ByVal FirstName As String, ByVal MiddleName As String, ByVal LastName As String, ByVal InmatePasscode As String, ByVal Active As String, ByVal Comment As String, ByVal Location1 As String, ByVal Location2 As String, ByVal Location3 As String, ByVal Location4 As String, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            ' Lazily creates the ModifyV3 completion delegate.
            If (Me.ICMServiceInmateAccountModifyV3OperationCompleted Is Nothing) Then
                Me.ICMServiceInmateAccountModifyV3OperationCompleted = AddressOf Me.OnICMServiceInmateAccountModifyV3OperationCompleted
            End If
            ' The sixteen values are identical in order to the synchronous ModifyV3 call.
            Me.InvokeAsync("ICMServiceInmateAccountModifyV3", New Object() {SecToken, RemoteSecToken, TransactionID, InmateID, SubID, FirstName, MiddleName, LastName, InmatePasscode, Active, Comment, Location1, Location2, Location3, Location4, TokenCredentials}, Me.ICMServiceInmateAccountModifyV3OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises the ModifyV3 event once InvokeAsync has finished.
        ''' </summary>
        Private Sub OnICMServiceInmateAccountModifyV3OperationCompleted(ByVal arg As Object)
            ' Returns silently when no ModifyV3 handler is attached.
            If (Not (Me.ICMServiceInmateAccountModifyV3CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Copies the base completion data into the ModifyV3 args type.
                RaiseEvent ICMServiceInmateAccountModifyV3Completed(Me, New ICMServiceInmateAccountModifyV3CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Changes only the passcode: seven arguments, with InmateID before SubID as in Modify. The
        ''' Integer InmatePasscode drops leading zeros, so 0123 is sent as 123. The reply is
        ''' InmateAccountModifyReply, not a dedicated type.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICMServiceInmateUpdatePin", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ICMServiceInmateUpdatePin(ByVal SecToken As String, ByVal RemoteSecToken As System.Guid, ByVal TransactionID As System.Guid, ByVal InmateID As String, ByVal SubID As String, ByVal InmatePasscode As Integer, ByVal Comment As String) As InmateAccountModifyReply
            ' Seven values in signature order under the UpdatePin operation name.
            Dim results() As Object = Me.Invoke("ICMServiceInmateUpdatePin", New Object() {SecToken, RemoteSecToken, TransactionID, InmateID, SubID, InmatePasscode, Comment})
            ' Reads index 0 as InmateAccountModifyReply.
            Return CType(results(0),InmateAccountModifyReply)
        End Function
        
        ''' <summary>
        ''' Non-blocking UpdatePin. Pair it with EndICMServiceInmateUpdatePin.
        ''' </summary>
        Public Function BeginICMServiceInmateUpdatePin(ByVal SecToken As String, ByVal RemoteSecToken As System.Guid, ByVal TransactionID As System.Guid, ByVal InmateID As String, ByVal SubID As String, ByVal InmatePasscode As Integer, ByVal Comment As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ICMServiceInmateUpdatePin", New Object() {SecToken, RemoteSecToken, TransactionID, InmateID, SubID, InmatePasscode, Comment}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Blocks until UpdatePin completes and returns or throws its outcome.
        ''' </summary>
        Public Function EndICMServiceInmateUpdatePin(ByVal asyncResult As System.IAsyncResult) As InmateAccountModifyReply
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),InmateAccountModifyReply)
        End Function
        
        ''' <summary>
        ''' UpdatePin Async without userState, which forwards Nothing.
        ''' </summary>
        Public Overloads Sub ICMServiceInmateUpdatePinAsync(ByVal SecToken As String, ByVal RemoteSecToken As System.Guid, ByVal TransactionID As System.Guid, ByVal InmateID As String, ByVal SubID As String, ByVal InmatePasscode As Integer, ByVal Comment As String)
            Me.ICMServiceInmateUpdatePinAsync(SecToken, RemoteSecToken, TransactionID, InmateID, SubID, InmatePasscode, Comment, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based UpdatePin, reported through ICMServiceInmateUpdatePinCompleted with
        ''' userState echoed back.
        ''' </summary>
        Public Overloads Sub ICMServiceInmateUpdatePinAsync(ByVal SecToken As String, ByVal RemoteSecToken As System.Guid, ByVal TransactionID As System.Guid, ByVal InmateID As String, ByVal SubID As String, ByVal InmatePasscode As Integer, ByVal Comment As String, ByVal userState As Object)
            ' Creates the UpdatePin delegate once per proxy.
            If (Me.ICMServiceInmateUpdatePinOperationCompleted Is Nothing) Then
                Me.ICMServiceInmateUpdatePinOperationCompleted = AddressOf Me.OnICMServiceInmateUpdatePinOperationCompleted
            End If
            ' The same seven values as the synchronous UpdatePin.
            Me.InvokeAsync("ICMServiceInmateUpdatePin", New Object() {SecToken, RemoteSecToken, TransactionID, InmateID, SubID, InmatePasscode, Comment}, Me.ICMServiceInmateUpdatePinOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Turns the base completion args into the UpdatePin event.
        ''' </summary>
        Private Sub OnICMServiceInmateUpdatePinOperationCompleted(ByVal arg As Object)
            ' Without a handler the UpdatePin result is discarded.
            If (Not (Me.ICMServiceInmateUpdatePinCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The proxy is the sender, and the four base values are passed through.
                RaiseEvent ICMServiceInmateUpdatePinCompleted(Me, New ICMServiceInmateUpdatePinCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' String-passcode form of UpdatePin, still seven arguments, so characters such as leading
        ''' zeros are sent as given.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICMServiceInmateUpdatePinV2", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ICMServiceInmateUpdatePinV2(ByVal SecToken As String, ByVal RemoteSecToken As System.Guid, ByVal TransactionID As System.Guid, ByVal InmateID As String, ByVal SubID As String, ByVal InmatePasscode As String, ByVal Comment As String) As InmateAccountModifyReply
            ' InmatePasscode is the sixth element and is a String here, matching the V2 signature.
            Dim results() As Object = Me.Invoke("ICMServiceInmateUpdatePinV2", New Object() {SecToken, RemoteSecToken, TransactionID, InmateID, SubID, InmatePasscode, Comment})
            ' Same InmateAccountModifyReply extraction as the other PIN operations.
            Return CType(results(0),InmateAccountModifyReply)
        End Function
        
        ''' <summary>
        ''' Begin form of UpdatePinV2. Finish it with EndICMServiceInmateUpdatePinV2.
        ''' </summary>
        Public Function BeginICMServiceInmateUpdatePinV2(ByVal SecToken As String, ByVal RemoteSecToken As System.Guid, ByVal TransactionID As System.Guid, ByVal InmateID As String, ByVal SubID As String, ByVal InmatePasscode As String, ByVal Comment As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ICMServiceInmateUpdatePinV2", New Object() {SecToken, RemoteSecToken, TransactionID, InmateID, SubID, InmatePasscode, Comment}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Waits for UpdatePinV2 and returns its reply or throws its error.
        ''' </summary>
        Public Function EndICMServiceInmateUpdatePinV2(ByVal asyncResult As System.IAsyncResult) As InmateAccountModifyReply
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),InmateAccountModifyReply)
        End Function
        
        ''' <summary>
        ''' Forwards to the stateful UpdatePinV2 overload with Nothing.
        ''' </summary>
        Public Overloads Sub ICMServiceInmateUpdatePinV2Async(ByVal SecToken As String, ByVal RemoteSecToken As System.Guid, ByVal TransactionID As System.Guid, ByVal InmateID As String, ByVal SubID As String, ByVal InmatePasscode As String, ByVal Comment As String)
            Me.ICMServiceInmateUpdatePinV2Async(SecToken, RemoteSecToken, TransactionID, InmateID, SubID, InmatePasscode, Comment, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based UpdatePinV2, completing through ICMServiceInmateUpdatePinV2Completed.
        ''' </summary>
        Public Overloads Sub ICMServiceInmateUpdatePinV2Async(ByVal SecToken As String, ByVal RemoteSecToken As System.Guid, ByVal TransactionID As System.Guid, ByVal InmateID As String, ByVal SubID As String, ByVal InmatePasscode As String, ByVal Comment As String, ByVal userState As Object)
            ' Builds the UpdatePinV2 delegate the first time only.
            If (Me.ICMServiceInmateUpdatePinV2OperationCompleted Is Nothing) Then
                Me.ICMServiceInmateUpdatePinV2OperationCompleted = AddressOf Me.OnICMServiceInmateUpdatePinV2OperationCompleted
            End If
            ' The array matches the synchronous UpdatePinV2 argument order.
            Me.InvokeAsync("ICMServiceInmateUpdatePinV2", New Object() {SecToken, RemoteSecToken, TransactionID, InmateID, SubID, InmatePasscode, Comment}, Me.ICMServiceInmateUpdatePinV2OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises the UpdatePinV2 event from the base args.
        ''' </summary>
        Private Sub OnICMServiceInmateUpdatePinV2OperationCompleted(ByVal arg As Object)
            ' Skips raising when no UpdatePinV2 handler is attached.
            If (Not (Me.ICMServiceInmateUpdatePinV2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Packs the base values into the UpdatePinV2 args type.
                RaiseEvent ICMServiceInmateUpdatePinV2Completed(Me, New ICMServiceInmateUpdatePinV2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Adds Location1 to Location4 and TokenCredentials after Comment to the string-PIN update,
        ''' for twelve arguments.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICMServiceInmateUpdatePinV3", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ICMServiceInmateUpdatePinV3(ByVal SecToken As String, ByVal RemoteSecToken As System.Guid, ByVal TransactionID As System.Guid, ByVal InmateID As String, ByVal SubID As String, ByVal InmatePasscode As String, ByVal Comment As String, ByVal Location1 As String, ByVal Location2 As String, ByVal Location3 As String, ByVal Location4 As String, ByVal TokenCredentials As AnswerComponents) As InmateAccountModifyReply
            ' Twelve values. Reordering them would send each under another parameter's element
            ' name.
            Dim results() As Object = Me.Invoke("ICMServiceInmateUpdatePinV3", New Object() {SecToken, RemoteSecToken, TransactionID, InmateID, SubID, InmatePasscode, Comment, Location1, Location2, Location3, Location4, TokenCredentials})
            ' Returns InmateAccountModifyReply, like every Modify and UpdatePin operation.
            Return CType(results(0),InmateAccountModifyReply)
        End Function
        
        ''' <summary>
        ''' Begin form of UpdatePinV3, with callback and asyncState after the twelve service
        ''' arguments.
        ''' </summary>
        Public Function BeginICMServiceInmateUpdatePinV3(ByVal SecToken As String, ByVal RemoteSecToken As System.Guid, ByVal TransactionID As System.Guid, ByVal InmateID As String, ByVal SubID As String, ByVal InmatePasscode As String, ByVal Comment As String, ByVal Location1 As String, ByVal Location2 As String, ByVal Location3 As String, ByVal Location4 As String, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ICMServiceInmateUpdatePinV3", New Object() {SecToken, RemoteSecToken, TransactionID, InmateID, SubID, InmatePasscode, Comment, Location1, Location2, Location3, Location4, TokenCredentials}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes UpdatePinV3 and returns the reply from index 0.
        ''' </summary>
        Public Function EndICMServiceInmateUpdatePinV3(ByVal asyncResult As System.IAsyncResult) As InmateAccountModifyReply
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),InmateAccountModifyReply)
        End Function
        
        ''' <summary>
        ''' UpdatePinV3 Async with Nothing as userState.
        ''' </summary>
        Public Overloads Sub ICMServiceInmateUpdatePinV3Async(ByVal SecToken As String, ByVal RemoteSecToken As System.Guid, ByVal TransactionID As System.Guid, ByVal InmateID As String, ByVal SubID As String, ByVal InmatePasscode As String, ByVal Comment As String, ByVal Location1 As String, ByVal Location2 As String, ByVal Location3 As String, ByVal Location4 As String, ByVal TokenCredentials As AnswerComponents)
            Me.ICMServiceInmateUpdatePinV3Async(SecToken, RemoteSecToken, TransactionID, InmateID, SubID, InmatePasscode, Comment, Location1, Location2, Location3, Location4, TokenCredentials, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based UpdatePinV3, reported through ICMServiceInmateUpdatePinV3Completed.
        ''' </summary>
        Public Overloads Sub ICMServiceInmateUpdatePinV3Async(ByVal SecToken As String, ByVal RemoteSecToken As System.Guid, ByVal TransactionID As System.Guid, ByVal InmateID As String, ByVal SubID As String, ByVal InmatePasscode As String, ByVal Comment As String, ByVal Location1 As String, ByVal Location2 As String, ByVal Location3 As String, ByVal Location4 As String, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            ' The UpdatePinV3 delegate is created on first use.
            If (Me.ICMServiceInmateUpdatePinV3OperationCompleted Is Nothing) Then
                Me.ICMServiceInmateUpdatePinV3OperationCompleted = AddressOf Me.OnICMServiceInmateUpdatePinV3OperationCompleted
            End If
            ' Same twelve values, in the same order, as the synchronous UpdatePinV3.
            Me.InvokeAsync("ICMServiceInmateUpdatePinV3", New Object() {SecToken, RemoteSecToken, TransactionID, InmateID, SubID, InmatePasscode, Comment, Location1, Location2, Location3, Location4, TokenCredentials}, Me.ICMServiceInmateUpdatePinV3OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises the UpdatePinV3 event from the base completion data.
        ''' </summary>
        Private Sub OnICMServiceInmateUpdatePinV3OperationCompleted(ByVal arg As Object)
            ' If no UpdatePinV3 handler exists, the outcome is dropped.
            If (Not (Me.ICMServiceInmateUpdatePinV3CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Copies Results, Error, Cancelled and UserState into the UpdatePinV3 args.
                RaiseEvent ICMServiceInmateUpdatePinV3Completed(Me, New ICMServiceInmateUpdatePinV3CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Lookup call with seven arguments: identifiers, Comment and TokenCredentials, with no
        ''' passcode or name fields. InmateID precedes SubID, and the reply is the dedicated
        ''' InmateGetInfoReply.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICMServiceInmateGetInfo", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ICMServiceInmateGetInfo(ByVal SecToken As String, ByVal RemoteSecToken As System.Guid, ByVal TransactionID As System.Guid, ByVal InmateID As String, ByVal SubID As String, ByVal Comment As String, ByVal TokenCredentials As AnswerComponents) As InmateGetInfoReply
            ' Seven values, with TokenCredentials last as in the other operations that take it.
            Dim results() As Object = Me.Invoke("ICMServiceInmateGetInfo", New Object() {SecToken, RemoteSecToken, TransactionID, InmateID, SubID, Comment, TokenCredentials})
            ' Casts index 0 to InmateGetInfoReply. A Nothing reply passes through as Nothing.
            Return CType(results(0),InmateGetInfoReply)
        End Function
        
        ''' <summary>
        ''' Non-blocking GetInfo. Pair it with EndICMServiceInmateGetInfo.
        ''' </summary>
        Public Function BeginICMServiceInmateGetInfo(ByVal SecToken As String, ByVal RemoteSecToken As System.Guid, ByVal TransactionID As System.Guid, ByVal InmateID As String, ByVal SubID As String, ByVal Comment As String, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ICMServiceInmateGetInfo", New Object() {SecToken, RemoteSecToken, TransactionID, InmateID, SubID, Comment, TokenCredentials}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Blocks until GetInfo finishes and returns the account information or throws.
        ''' </summary>
        Public Function EndICMServiceInmateGetInfo(ByVal asyncResult As System.IAsyncResult) As InmateGetInfoReply
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),InmateGetInfoReply)
        End Function
        
        ''' <summary>
        ''' GetInfo Async without userState.
        ''' </summary>
        Public Overloads Sub ICMServiceInmateGetInfoAsync(ByVal SecToken As String, ByVal RemoteSecToken As System.Guid, ByVal TransactionID As System.Guid, ByVal InmateID As String, ByVal SubID As String, ByVal Comment As String, ByVal TokenCredentials As AnswerComponents)
            Me.ICMServiceInmateGetInfoAsync(SecToken, RemoteSecToken, TransactionID, InmateID, SubID, Comment, TokenCredentials, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based GetInfo, completed through ICMServiceInmateGetInfoCompleted.
        ''' </summary>
        Public Overloads Sub ICMServiceInmateGetInfoAsync(ByVal SecToken As String, ByVal RemoteSecToken As System.Guid, ByVal TransactionID As System.Guid, ByVal InmateID As String, ByVal SubID As String, ByVal Comment As String, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            ' Lazily creates the GetInfo completion delegate.
            If (Me.ICMServiceInmateGetInfoOperationCompleted Is Nothing) Then
                Me.ICMServiceInmateGetInfoOperationCompleted = AddressOf Me.OnICMServiceInmateGetInfoOperationCompleted
            End If
            ' The same seven values as the synchronous GetInfo call.
            Me.InvokeAsync("ICMServiceInmateGetInfo", New Object() {SecToken, RemoteSecToken, TransactionID, InmateID, SubID, Comment, TokenCredentials}, Me.ICMServiceInmateGetInfoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises the GetInfo event once the request completes.
        ''' </summary>
        Private Sub OnICMServiceInmateGetInfoOperationCompleted(ByVal arg As Object)
            ' Without a GetInfo handler the reply is not delivered anywhere.
            If (Not (Me.ICMServiceInmateGetInfoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed GetInfo args receive the results array, error, cancel flag and
                ' userState.
                RaiseEvent ICMServiceInmateGetInfoCompleted(Me, New ICMServiceInmateGetInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Eleven arguments. Amount is an Integer sent as a whole number in the Int32 range, and
        ''' TransSource is an enum that XmlSerializer writes by member name. A numeric value not
        ''' defined in TransactionSource fails serialization before anything is sent.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICMServiceInmateDeposit", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ICMServiceInmateDeposit(ByVal SecToken As String, ByVal RemoteSecToken As System.Guid, ByVal TransactionID As System.Guid, ByVal InmateID As String, ByVal SubID As String, ByVal Amount As Integer, ByVal TransSource As TransactionSource, ByVal UserID As String, ByVal ReferenceNumber As String, ByVal Comment As String, ByVal TokenCredentials As AnswerComponents) As InmateDepositReply
            ' Amount, TransSource, UserID and ReferenceNumber sit between SubID and Comment, and
            ' their order must match the signature.
            Dim results() As Object = Me.Invoke("ICMServiceInmateDeposit", New Object() {SecToken, RemoteSecToken, TransactionID, InmateID, SubID, Amount, TransSource, UserID, ReferenceNumber, Comment, TokenCredentials})
            ' Reads index 0 as InmateDepositReply.
            Return CType(results(0),InmateDepositReply)
        End Function
        
        ''' <summary>
        ''' Begin form of Deposit. The callback fires when the service responds or the transport
        ''' fails.
        ''' </summary>
        Public Function BeginICMServiceInmateDeposit(ByVal SecToken As String, ByVal RemoteSecToken As System.Guid, ByVal TransactionID As System.Guid, ByVal InmateID As String, ByVal SubID As String, ByVal Amount As Integer, ByVal TransSource As TransactionSource, ByVal UserID As String, ByVal ReferenceNumber As String, ByVal Comment As String, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ICMServiceInmateDeposit", New Object() {SecToken, RemoteSecToken, TransactionID, InmateID, SubID, Amount, TransSource, UserID, ReferenceNumber, Comment, TokenCredentials}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes a Deposit started by BeginICMServiceInmateDeposit and returns its reply or
        ''' throws.
        ''' </summary>
        Public Function EndICMServiceInmateDeposit(ByVal asyncResult As System.IAsyncResult) As InmateDepositReply
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),InmateDepositReply)
        End Function
        
        ''' <summary>
        ''' Deposit Async with Nothing as userState. Pass a distinct userState instead to tell
        ''' concurrent deposits apart in the Completed handler.
        ''' </summary>
        Public Overloads Sub ICMServiceInmateDepositAsync(ByVal SecToken As String, ByVal RemoteSecToken As System.Guid, ByVal TransactionID As System.Guid, ByVal InmateID As String, ByVal SubID As String, ByVal Amount As Integer, ByVal TransSource As TransactionSource, ByVal UserID As String, ByVal ReferenceNumber As String, ByVal Comment As String, ByVal TokenCredentials As AnswerComponents)
            Me.ICMServiceInmateDepositAsync(SecToken, RemoteSecToken, TransactionID, InmateID, SubID, Amount, TransSource, UserID, ReferenceNumber, Comment, TokenCredentials, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based Deposit, reported through ICMServiceInmateDepositCompleted together with
        ''' userState.
        ''' </summary>
        Public Overloads Sub ICMServiceInmateDepositAsync(ByVal SecToken As String, ByVal RemoteSecToken As System.Guid, ByVal TransactionID As System.Guid, ByVal InmateID As String, ByVal SubID As String, ByVal Amount As Integer, ByVal TransSource As TransactionSource, ByVal UserID As String, ByVal ReferenceNumber As String, ByVal Comment As String, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            ' Creates the Deposit delegate only on the first call.
            If (Me.ICMServiceInmateDepositOperationCompleted Is Nothing) Then
                Me.ICMServiceInmateDepositOperationCompleted = AddressOf Me.OnICMServiceInmateDepositOperationCompleted
            End If
            ' The same eleven values as the synchronous Deposit.
            Me.InvokeAsync("ICMServiceInmateDeposit", New Object() {SecToken, RemoteSecToken, TransactionID, InmateID, SubID, Amount, TransSource, UserID, ReferenceNumber, Comment, TokenCredentials}, Me.ICMServiceInmateDepositOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises the Deposit event when InvokeAsync completes.
        ''' </summary>
        Private Sub OnICMServiceInmateDepositOperationCompleted(ByVal arg As Object)
            ' No Deposit handler means no event, and any error goes unreported.
            If (Not (Me.ICMServiceInmateDepositCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Copies the base completion values into the Deposit args type.
                RaiseEvent ICMServiceInmateDepositCompleted(Me, New ICMServiceInmateDepositCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Ten arguments, like Deposit but without Amount, so the request carries no amount.
        ''' TransSource, UserID and ReferenceNumber keep their Deposit positions.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICMServiceInmateRefund", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ICMServiceInmateRefund(ByVal SecToken As String, ByVal RemoteSecToken As System.Guid, ByVal TransactionID As System.Guid, ByVal InmateID As String, ByVal SubID As String, ByVal TransSource As TransactionSource, ByVal UserID As String, ByVal ReferenceNumber As String, ByVal Comment As String, ByVal TokenCredentials As AnswerComponents) As InmateRefundReply
            ' Ten values with TransSource directly after SubID, in signature order.
            Dim results() As Object = Me.Invoke("ICMServiceInmateRefund", New Object() {SecToken, RemoteSecToken, TransactionID, InmateID, SubID, TransSource, UserID, ReferenceNumber, Comment, TokenCredentials})
            ' Reads index 0 as InmateRefundReply.
            Return CType(results(0),InmateRefundReply)
        End Function
        
        ''' <summary>
        ''' Begin form of Refund. Finish it with EndICMServiceInmateRefund.
        ''' </summary>
        Public Function BeginICMServiceInmateRefund(ByVal SecToken As String, ByVal RemoteSecToken As System.Guid, ByVal TransactionID As System.Guid, ByVal InmateID As String, ByVal SubID As String, ByVal TransSource As TransactionSource, ByVal UserID As String, ByVal ReferenceNumber As String, ByVal Comment As String, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ICMServiceInmateRefund", New Object() {SecToken, RemoteSecToken, TransactionID, InmateID, SubID, TransSource, UserID, ReferenceNumber, Comment, TokenCredentials}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Waits for the Refund call and returns its reply or throws its error.
        ''' </summary>
        Public Function EndICMServiceInmateRefund(ByVal asyncResult As System.IAsyncResult) As InmateRefundReply
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),InmateRefundReply)
        End Function
        
        ''' <summary>
        ''' Refund Async with Nothing as userState.
        ''' </summary>
        Public Overloads Sub ICMServiceInmateRefundAsync(ByVal SecToken As String, ByVal RemoteSecToken As System.Guid, ByVal TransactionID As System.Guid, ByVal InmateID As String, ByVal SubID As String, ByVal TransSource As TransactionSource, ByVal UserID As String, ByVal ReferenceNumber As String, ByVal Comment As String, ByVal TokenCredentials As AnswerComponents)
            Me.ICMServiceInmateRefundAsync(SecToken, RemoteSecToken, TransactionID, InmateID, SubID, TransSource, UserID, ReferenceNumber, Comment, TokenCredentials, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based Refund, reported through ICMServiceInmateRefundCompleted.
        ''' </summary>
        Public Overloads Sub ICMServiceInmateRefundAsync(ByVal SecToken As String, ByVal RemoteSecToken As System.Guid, ByVal TransactionID As System.Guid, ByVal InmateID As String, ByVal SubID As String, ByVal TransSource As TransactionSource, ByVal UserID As String, ByVal ReferenceNumber As String, ByVal Comment As String, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            ' Creates the Refund delegate once.
            If (Me.ICMServiceInmateRefundOperationCompleted Is Nothing) Then
                Me.ICMServiceInmateRefundOperationCompleted = AddressOf Me.OnICMServiceInmateRefundOperationCompleted
            End If
            ' The same ten values as the synchronous Refund.
            Me.InvokeAsync("ICMServiceInmateRefund", New Object() {SecToken, RemoteSecToken, TransactionID, InmateID, SubID, TransSource, UserID, ReferenceNumber, Comment, TokenCredentials}, Me.ICMServiceInmateRefundOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises the Refund event from the base completion args.
        ''' </summary>
        Private Sub OnICMServiceInmateRefundOperationCompleted(ByVal arg As Object)
            ' Without a Refund handler the outcome is dropped.
            If (Not (Me.ICMServiceInmateRefundCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Builds the Refund args from the four base values, with the proxy as sender.
                RaiseEvent ICMServiceInmateRefundCompleted(Me, New ICMServiceInmateRefundCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Makes the base class's protected CancelAsync callable from outside. It aborts the
        ''' pending event-based call registered under userState, whose Completed event then reports
        ''' Cancelled as True.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Counts an endpoint as local only when its host is localhost, in any letter case, and its
        ''' port is 1024 or higher. The constructor and the Url setter both use it to decide on
        ''' default credentials.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' A Nothing URL returns False before any parsing, so an unset base Url never counts as
            ' local.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' System.Uri requires an absolute URI, so a relative or malformed string throws
            ' UriFormatException to whichever caller invoked this check.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
End Namespace
