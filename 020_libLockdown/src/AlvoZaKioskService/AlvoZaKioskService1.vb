' Wraps a remote SOAP service so that callers can reach fifteen operations as ordinary method
' calls. Every operation sends a token string first and an AnswerComponents last. Each method
' packs its arguments, in declared order, into an object array and hands it to the base
' SoapHttpClientProtocol, which serializes the request, posts it to Url and turns the reply or
' fault back into .NET values. The blocking, Begin/End and event forms of an operation differ only
' in how that reply gets back to the caller. The state they share is the endpoint and credential
' setting, which the constructor, the shadowed Url and UseDefaultCredentials properties and
' IsLocalFileSystemWebService decide together. The event forms also share per-operation callback
' delegates and the base class's record of pending calls, keyed by userState.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace AlvoZaKioskService
    
    ''' <summary>
    ''' This is the SOAP client proxy for the kiosk deposit service. Every operation comes in three
    ''' forms: a blocking call, a Begin/End pair, and an event-based ...Async call that raises a
    ''' ...Completed event. XmlInclude lets the serializer handle ResponseBase wherever it appears
    ''' in a reply. DebuggerStepThrough makes the debugger step over these members.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="AlvoZaKioskService1Soap", [Namespace]:="http://deposits.alvoza.com/alvozakioskservice/"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ResponseBase))>  _
    Public Class AlvoZaKioskService1
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Each of these fields holds the completion callback for one operation. It is created on
        ''' the first ...Async call of that operation and reused afterwards.
        ''' </summary>
        Private SendDepositToPhoneProviderOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This is set the first time the userState overload of CysariaCustomerUpdateAsync runs,
        ''' and points at OnCysariaCustomerUpdateOperationCompleted. The blocking and Begin/End
        ''' forms of that operation never read it.
        ''' </summary>
        Private CysariaCustomerUpdateOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This holds the callback for CysariaCustomerUpdateTransV2Async only. The TransV2 and
        ''' Trans operations keep separate fields, so their completions raise different events even
        ''' though their arguments largely overlap.
        ''' </summary>
        Private CysariaCustomerUpdateTransV2OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This is bound to OnCysariaCustomerUpdateTransOperationCompleted on the first
        ''' CysariaCustomerUpdateTransAsync call that passes a userState. Every later call of that
        ''' operation on this instance reuses it.
        ''' </summary>
        Private CysariaCustomerUpdateTransOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This is the callback for CysariaGetCustomerBalanceAsync. Its handler passes the raw
        ''' Results array on to CysariaGetCustomerBalanceCompletedEventArgs without casting it.
        ''' </summary>
        Private CysariaGetCustomerBalanceOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This is the callback for CysariaGetDebitAcctHoldAsync. It stays Nothing for the life of
        ''' an instance that only uses the blocking or Begin/End forms of the hold query.
        ''' </summary>
        Private CysariaGetDebitAcctHoldOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This is used by CysariaRefundAccountAsync. The field belongs to the instance, so two
        ''' client objects each build their own delegate and raise their own events.
        ''' </summary>
        Private CysariaRefundAccountOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This is the callback for CysariaSetDebitAcctHoldAsync. Once set it always points at
        ''' OnCysariaSetDebitAcctHoldOperationCompleted on this same instance.
        ''' </summary>
        Private CysariaSetDebitAcctHoldOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This is the callback for SaveRemoteTransactionsV2Async. A whole batch of RemoteTransV2
        ''' items goes out in one request, so the callback runs once per batch, not once per item.
        ''' </summary>
        Private SaveRemoteTransactionsV2OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This is the callback for WebDepositImportedAsync. It is set on first use and never
        ''' cleared or replaced afterwards.
        ''' </summary>
        Private WebDepositImportedOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This is the callback for TFNotificationAsync. It runs once per request, whether the
        ''' reply is True or False, a fault, a transport error or a cancellation.
        ''' </summary>
        Private TFNotificationOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This is the callback for CreateTemporaryAccountAsync. It is bound to this instance's
        ''' private handler, so the event is raised on the client object that sent the request.
        ''' </summary>
        Private CreateTemporaryAccountOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This is the callback for OfacCheckAccountAsync. Until the first such call it is Nothing
        ''' and nothing reads it.
        ''' </summary>
        Private OfacCheckAccountOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This is the callback for UpdateLockdownPaymentTransactionAsync. Like the other fields it
        ''' is never reset, so pointing the operation at a different handler means changing the
        ''' AddressOf in its userState overload.
        ''' </summary>
        Private UpdateLockdownPaymentTransactionOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This is the callback for CreatePaymentTransactionAsync. Each of these fields pairs with
        ''' one Completed event and one private On...OperationCompleted handler, and no field is
        ''' shared between operations.
        ''' </summary>
        Private CreatePaymentTransactionOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This is true once the caller has set UseDefaultCredentials, or when the default address
        ''' is not local. It is read only by the Url setter.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        '''<remarks/>
        Public Sub New()
            ' The base constructor runs first, so the base Url and UseDefaultCredentials hold
            ' their own defaults until the assignments below overwrite them through the shadowed
            ' properties.
            MyBase.New
            ' Assigning through Me runs the shadowed Url setter below rather than the base
            ' property.
            Me.Url = "https://test.deposits.alvoza.example/webdeposits_test/alvozakioskservice.asmx"
            ' With the default address this test is False. The https scheme with no explicit port
            ' gives Uri.Port 443, which is below 1024, and the host is not localhost, so the Else
            ' branch runs.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' This goes through the shadowed property, not the base one. It also sets
                ' useDefaultCredentialsSetExplicitly to true until the next line resets it.
                Me.UseDefaultCredentials = true
                ' This must come after the assignment above. The shadowed UseDefaultCredentials
                ' setter marks the choice as explicit, so the flag is put back to false here. That
                ' lets a later move to a non-local Url undo credentials that were turned on only
                ' because the default address is local.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' A non-local default counts as an explicit choice. For instances built this way,
                ' the Url setter never changes credentials, whatever address is assigned later.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows hides the base Url rather than overriding it. The credential check below runs
        ''' only when the property is reached through a reference typed as this class. Code holding
        ''' a SoapHttpClientProtocol or WebClientProtocol reference sets the base Url directly and
        ''' skips the check.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                ' This reads straight through to the base value, so both views of Url always
                ' return the same address. Only the setter adds behaviour.
                Return MyBase.Url
            End Get
            Set
                ' The test reads the old MyBase.Url, so it must run before the assignment below.
                ' Default credentials are cleared only when all three hold: moving from a local
                ' address to a non-local one, and the caller never set UseDefaultCredentials.
                ' Example: starting at localhost on port 8080 and assigning an address on another
                ' host turns them off. The reverse move leaves them as they are.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' This uses the base setter so the explicit flag stays false. The shadowed
                    ' setter would record this automatic reset as a caller's choice.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The address is stored whether or not credentials were changed, and each later
                ' Invoke, BeginInvoke or InvokeAsync reads it when building its request. AndAlso
                ' short-circuits, so IsLocalFileSystemWebService(value) runs only when the first
                ' two tests pass. In that case an address Uri cannot parse throws before this
                ' line, and the old Url is kept.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows applies here as well. Setting UseDefaultCredentials through a base-typed
        ''' reference writes the base value without marking the flag, so a later Url change made
        ''' through this class can still clear it.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                ' This returns the base value, which the Url setter may have cleared without the
                ' caller asking for it.
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                ' The base value is written first and the flag second. The Url setter only ever
                ' writes False, so after this runs it can no longer override any value chosen
                ' here, False included.
                MyBase.UseDefaultCredentials = value
                ' Once this has run, the Url setter leaves credentials alone for the life of the
                ' instance. That holds even when the value set equals the one already in place.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        '''<remarks/>
        Public Event SendDepositToPhoneProviderCompleted As SendDepositToPhoneProviderCompletedEventHandler
        
        '''<remarks/>
        Public Event CysariaCustomerUpdateCompleted As CysariaCustomerUpdateCompletedEventHandler
        
        '''<remarks/>
        Public Event CysariaCustomerUpdateTransV2Completed As CysariaCustomerUpdateTransV2CompletedEventHandler
        
        '''<remarks/>
        Public Event CysariaCustomerUpdateTransCompleted As CysariaCustomerUpdateTransCompletedEventHandler
        
        '''<remarks/>
        Public Event CysariaGetCustomerBalanceCompleted As CysariaGetCustomerBalanceCompletedEventHandler
        
        '''<remarks/>
        Public Event CysariaGetDebitAcctHoldCompleted As CysariaGetDebitAcctHoldCompletedEventHandler
        
        '''<remarks/>
        Public Event CysariaRefundAccountCompleted As CysariaRefundAccountCompletedEventHandler
        
        '''<remarks/>
        Public Event CysariaSetDebitAcctHoldCompleted As CysariaSetDebitAcctHoldCompletedEventHandler
        
        '''<remarks/>
        Public Event SaveRemoteTransactionsV2Completed As SaveRemoteTransactionsV2CompletedEventHandler
        
        '''<remarks/>
        Public Event WebDepositImportedCompleted As WebDepositImportedCompletedEventHandler
        
        '''<remarks/>
        Public Event TFNotificationCompleted As TFNotificationCompletedEventHandler
        
        '''<remarks/>
        Public Event CreateTemporaryAccountCompleted As CreateTemporaryAccountCompletedEventHandler
        
        '''<remarks/>
        Public Event OfacCheckAccountCompleted As OfacCheckAccountCompletedEventHandler
        
        '''<remarks/>
        Public Event UpdateLockdownPaymentTransactionCompleted As UpdateLockdownPaymentTransactionCompletedEventHandler
        
        '''<remarks/>
        Public Event CreatePaymentTransactionCompleted As CreatePaymentTransactionCompletedEventHandler
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://deposits.alvoza.com/alvozakioskservice/SendDepositToPhoneProvider", RequestNamespace:="http://deposits.alvoza.com/alvozakioskservice/", ResponseNamespace:="http://deposits.alvoza.com/alvozakioskservice/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendDepositToPhoneProvider(ByVal SecurityToken As String, ByVal ProviderCode As Integer, ByVal ProviderType As String, ByVal PhoneAccount As String, ByVal DatePosted As String, ByVal DepositorFirstName As String, ByVal DepositorLastName As String, ByVal PIN As String, ByVal DepositAmount As Integer, ByVal ReceiptNumber As String, ByVal CCCheckNum As String, ByVal GUID As String, ByVal Address1 As String, ByVal Address2 As String, ByVal City As String, ByVal State As String, ByVal ZIP As String, ByVal EmailAddress As String, ByVal FacilityCode As String, ByVal credentials As AnswerComponents) As SendDepositToPhoneProviderResult
            ' Invoke looks up the SOAP action and element names by the method name passed, so this
            ' string must match this method's own name. The array is serialized by position, each
            ' element named after the matching parameter, so its order must follow the parameter
            ' list. DepositAmount is an Integer here, while the customer-update calls take a
            ' Double.
            Dim results() As Object = Me.Invoke("SendDepositToPhoneProvider", New Object() {SecurityToken, ProviderCode, ProviderType, PhoneAccount, DatePosted, DepositorFirstName, DepositorLastName, PIN, DepositAmount, ReceiptNumber, CCCheckNum, GUID, Address1, Address2, City, State, ZIP, EmailAddress, FacilityCode, credentials})
            ' results(0) holds the return value. A SOAP fault is raised as a SoapException before
            ' this line. A reply without a result gives Nothing, and a result of another type
            ' throws InvalidCastException.
            Return CType(results(0),SendDepositToPhoneProviderResult)
        End Function
        
        '''<remarks/>
        Public Function BeginSendDepositToPhoneProvider(ByVal SecurityToken As String, ByVal ProviderCode As Integer, ByVal ProviderType As String, ByVal PhoneAccount As String, ByVal DatePosted As String, ByVal DepositorFirstName As String, ByVal DepositorLastName As String, ByVal PIN As String, ByVal DepositAmount As Integer, ByVal ReceiptNumber As String, ByVal CCCheckNum As String, ByVal GUID As String, ByVal Address1 As String, ByVal Address2 As String, ByVal City As String, ByVal State As String, ByVal ZIP As String, ByVal EmailAddress As String, ByVal FacilityCode As String, ByVal credentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' This takes the same argument array as the blocking call. Unlike the ...Async form,
            ' the callback is not marshalled back to the calling thread's context.
            Return Me.BeginInvoke("SendDepositToPhoneProvider", New Object() {SecurityToken, ProviderCode, ProviderType, PhoneAccount, DatePosted, DepositorFirstName, DepositorLastName, PIN, DepositAmount, ReceiptNumber, CCCheckNum, GUID, Address1, Address2, City, State, ZIP, EmailAddress, FacilityCode, credentials}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSendDepositToPhoneProvider(ByVal asyncResult As System.IAsyncResult) As SendDepositToPhoneProviderResult
            ' asyncResult must come from BeginSendDepositToPhoneProvider on this instance. Faults
            ' and transport errors surface here, not at Begin.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' This is the same cast as the blocking form. A result of another type throws
            ' InvalidCastException in the code that calls End, not inside the request.
            Return CType(results(0),SendDepositToPhoneProviderResult)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SendDepositToPhoneProviderAsync(ByVal SecurityToken As String, ByVal ProviderCode As Integer, ByVal ProviderType As String, ByVal PhoneAccount As String, ByVal DatePosted As String, ByVal DepositorFirstName As String, ByVal DepositorLastName As String, ByVal PIN As String, ByVal DepositAmount As Integer, ByVal ReceiptNumber As String, ByVal CCCheckNum As String, ByVal GUID As String, ByVal Address1 As String, ByVal Address2 As String, ByVal City As String, ByVal State As String, ByVal ZIP As String, ByVal EmailAddress As String, ByVal FacilityCode As String, ByVal credentials As AnswerComponents)
            ' This is the same as the overload below with a Nothing userState, so the Completed
            ' event reports Nothing as its UserState.
            Me.SendDepositToPhoneProviderAsync(SecurityToken, ProviderCode, ProviderType, PhoneAccount, DatePosted, DepositorFirstName, DepositorLastName, PIN, DepositAmount, ReceiptNumber, CCCheckNum, GUID, Address1, Address2, City, State, ZIP, EmailAddress, FacilityCode, credentials, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SendDepositToPhoneProviderAsync(ByVal SecurityToken As String, ByVal ProviderCode As Integer, ByVal ProviderType As String, ByVal PhoneAccount As String, ByVal DatePosted As String, ByVal DepositorFirstName As String, ByVal DepositorLastName As String, ByVal PIN As String, ByVal DepositAmount As Integer, ByVal ReceiptNumber As String, ByVal CCCheckNum As String, ByVal GUID As String, ByVal Address1 As String, ByVal Address2 As String, ByVal City As String, ByVal State As String, ByVal ZIP As String, ByVal EmailAddress As String, ByVal FacilityCode As String, ByVal credentials As AnswerComponents, ByVal userState As Object)
            ' The delegate is created once per instance and shared by every later call of this
            ' operation.
            If (Me.SendDepositToPhoneProviderOperationCompleted Is Nothing) Then
                ' AddressOf Me binds the private handler to this instance. The completion
                ' therefore raises this object's event, and the pending call keeps this object
                ' referenced until it completes.
                Me.SendDepositToPhoneProviderOperationCompleted = AddressOf Me.OnSendDepositToPhoneProviderOperationCompleted
            End If
            ' InvokeAsync captures the current synchronization context, so the Completed event is
            ' raised there, for example on the UI thread when started from one. userState is
            ' handed back in the event args and is what CancelAsync matches.
            Me.InvokeAsync("SendDepositToPhoneProvider", New Object() {SecurityToken, ProviderCode, ProviderType, PhoneAccount, DatePosted, DepositorFirstName, DepositorLastName, PIN, DepositAmount, ReceiptNumber, CCCheckNum, GUID, Address1, Address2, City, State, ZIP, EmailAddress, FacilityCode, credentials}, Me.SendDepositToPhoneProviderOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' InvokeAsync posts to this through the captured context exactly once per call, after a
        ''' reply, a fault, a transport error or a cancellation.
        ''' </summary>
        Private Sub OnSendDepositToPhoneProviderOperationCompleted(ByVal arg As Object)
            ' With no handler attached, the result is dropped unseen, including any error.
            If (Not (Me.SendDepositToPhoneProviderCompletedEvent) Is Nothing) Then
                ' The base class passes InvokeCompletedEventArgs to this callback. Results, Error,
                ' Cancelled and UserState are copied into the operation-specific args.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers run synchronously on the context's thread. An exception thrown by one
                ' escapes into that context instead of reaching the code that started the call,
                ' and any later handlers in the invocation list do not run.
                RaiseEvent SendDepositToPhoneProviderCompleted(Me, New SendDepositToPhoneProviderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://deposits.alvoza.com/alvozakioskservice/CysariaCustomerUpdate", RequestNamespace:="http://deposits.alvoza.com/alvozakioskservice/", ResponseNamespace:="http://deposits.alvoza.com/alvozakioskservice/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CysariaCustomerUpdate(ByVal SecurityToken As String, ByVal ResidentID As String, ByVal DebitAcctNumber As String, ByVal ResidentFirstName As String, ByVal ResidentMiddleName As String, ByVal ResidentLastName As String, ByVal FacilityCode As String, ByVal Amount As Double, ByVal credentials As AnswerComponents) As String
            ' The service reply is returned as a String. Amount is a Double here and is sent as
            ' given.
            Dim results() As Object = Me.Invoke("CysariaCustomerUpdate", New Object() {SecurityToken, ResidentID, DebitAcctNumber, ResidentFirstName, ResidentMiddleName, ResidentLastName, FacilityCode, Amount, credentials})
            ' CType from Object to String goes through the VB runtime conversion, so a missing
            ' result comes back as Nothing, not as an empty string.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginCysariaCustomerUpdate(ByVal SecurityToken As String, ByVal ResidentID As String, ByVal DebitAcctNumber As String, ByVal ResidentFirstName As String, ByVal ResidentMiddleName As String, ByVal ResidentLastName As String, ByVal FacilityCode As String, ByVal Amount As Double, ByVal credentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' This returns as soon as the request is started. The IAsyncResult must later go to
            ' EndCysariaCustomerUpdate on this same instance to get the string or to rethrow the
            ' failure.
            Return Me.BeginInvoke("CysariaCustomerUpdate", New Object() {SecurityToken, ResidentID, DebitAcctNumber, ResidentFirstName, ResidentMiddleName, ResidentLastName, FacilityCode, Amount, credentials}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndCysariaCustomerUpdate(ByVal asyncResult As System.IAsyncResult) As String
            ' If the call has not finished yet, EndInvoke blocks the calling thread until it does.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The End form converts the result exactly as the blocking form does, so both give the
            ' same string for the same reply.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub CysariaCustomerUpdateAsync(ByVal SecurityToken As String, ByVal ResidentID As String, ByVal DebitAcctNumber As String, ByVal ResidentFirstName As String, ByVal ResidentMiddleName As String, ByVal ResidentLastName As String, ByVal FacilityCode As String, ByVal Amount As Double, ByVal credentials As AnswerComponents)
            ' The base class tracks this instance's pending ...Async calls by userState. Starting
            ' a second call with the same userState while the first is still pending, Nothing
            ' included, completes the second with an error instead of sending it.
            Me.CysariaCustomerUpdateAsync(SecurityToken, ResidentID, DebitAcctNumber, ResidentFirstName, ResidentMiddleName, ResidentLastName, FacilityCode, Amount, credentials, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CysariaCustomerUpdateAsync(ByVal SecurityToken As String, ByVal ResidentID As String, ByVal DebitAcctNumber As String, ByVal ResidentFirstName As String, ByVal ResidentMiddleName As String, ByVal ResidentLastName As String, ByVal FacilityCode As String, ByVal Amount As Double, ByVal credentials As AnswerComponents, ByVal userState As Object)
            ' This follows the same lazy delegate setup as every ...Async overload in this class.
            If (Me.CysariaCustomerUpdateOperationCompleted Is Nothing) Then
                ' This is set here once and then passed as the SendOrPostCallback for every later
                ' CysariaCustomerUpdateAsync call on this instance.
                Me.CysariaCustomerUpdateOperationCompleted = AddressOf Me.OnCysariaCustomerUpdateOperationCompleted
            End If
            ' The argument array matches the blocking form element for element, and Amount stays a
            ' Double.
            Me.InvokeAsync("CysariaCustomerUpdate", New Object() {SecurityToken, ResidentID, DebitAcctNumber, ResidentFirstName, ResidentMiddleName, ResidentLastName, FacilityCode, Amount, credentials}, Me.CysariaCustomerUpdateOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' This runs once per CysariaCustomerUpdateAsync call, after the base class posts
        ''' completion back to the context that was current when the call began.
        ''' </summary>
        Private Sub OnCysariaCustomerUpdateOperationCompleted(ByVal arg As Object)
            ' VB declares a hidden CysariaCustomerUpdateCompletedEvent field for the event.
            ' Testing it directly checks for subscribers without raising anything.
            If (Not (Me.CysariaCustomerUpdateCompletedEvent) Is Nothing) Then
                ' The cast cannot fail for calls made through InvokeAsync here, because that path
                ' always hands this handler an InvokeCompletedEventArgs.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Results are passed on unchanged. The event is raised for failures and
                ' cancellations as well as for successes, so handlers must check Error and
                ' Cancelled themselves.
                RaiseEvent CysariaCustomerUpdateCompleted(Me, New CysariaCustomerUpdateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://deposits.alvoza.com/alvozakioskservice/CysariaCustomerUpdateTransV2", RequestNamespace:="http://deposits.alvoza.com/alvozakioskservice/", ResponseNamespace:="http://deposits.alvoza.com/alvozakioskservice/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CysariaCustomerUpdateTransV2(ByVal SecurityToken As String, ByVal ResidentID As String, ByVal DebitAcctNumber As String, ByVal ResidentFirstName As String, ByVal ResidentMiddleName As String, ByVal ResidentLastName As String, ByVal FacilityCode As String, ByVal Amount As Double, ByVal TransID As String, ByVal IsKioskDeposit As Boolean, ByVal credentials As AnswerComponents) As Object
            ' The reply is returned untyped as Object. With Option Strict Off, callers can bind to
            ' it late, so a change in what the service returns shows up only at run time. TransID
            ' and IsKioskDeposit follow Amount, and the array must keep that order.
            Dim results() As Object = Me.Invoke("CysariaCustomerUpdateTransV2", New Object() {SecurityToken, ResidentID, DebitAcctNumber, ResidentFirstName, ResidentMiddleName, ResidentLastName, FacilityCode, Amount, TransID, IsKioskDeposit, credentials})
            ' Nothing is cast, so whatever the deserializer produced for the return element,
            ' possibly Nothing, reaches the caller as it is.
            Return results(0)
        End Function
        
        '''<remarks/>
        Public Function BeginCysariaCustomerUpdateTransV2(ByVal SecurityToken As String, ByVal ResidentID As String, ByVal DebitAcctNumber As String, ByVal ResidentFirstName As String, ByVal ResidentMiddleName As String, ByVal ResidentLastName As String, ByVal FacilityCode As String, ByVal Amount As Double, ByVal TransID As String, ByVal IsKioskDeposit As Boolean, ByVal credentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The argument order is the same as the blocking form, with TransID and IsKioskDeposit
            ' placed after Amount.
            Return Me.BeginInvoke("CysariaCustomerUpdateTransV2", New Object() {SecurityToken, ResidentID, DebitAcctNumber, ResidentFirstName, ResidentMiddleName, ResidentLastName, FacilityCode, Amount, TransID, IsKioskDeposit, credentials}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndCysariaCustomerUpdateTransV2(ByVal asyncResult As System.IAsyncResult) As Object
            ' The result is as untyped as the blocking form; nothing is cast.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return results(0)
        End Function
        
        '''<remarks/>
        Public Overloads Sub CysariaCustomerUpdateTransV2Async(ByVal SecurityToken As String, ByVal ResidentID As String, ByVal DebitAcctNumber As String, ByVal ResidentFirstName As String, ByVal ResidentMiddleName As String, ByVal ResidentLastName As String, ByVal FacilityCode As String, ByVal Amount As Double, ByVal TransID As String, ByVal IsKioskDeposit As Boolean, ByVal credentials As AnswerComponents)
            ' This forwards with a Nothing userState, so the rule on duplicate pending userState
            ' values applies to it as well.
            Me.CysariaCustomerUpdateTransV2Async(SecurityToken, ResidentID, DebitAcctNumber, ResidentFirstName, ResidentMiddleName, ResidentLastName, FacilityCode, Amount, TransID, IsKioskDeposit, credentials, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CysariaCustomerUpdateTransV2Async(ByVal SecurityToken As String, ByVal ResidentID As String, ByVal DebitAcctNumber As String, ByVal ResidentFirstName As String, ByVal ResidentMiddleName As String, ByVal ResidentLastName As String, ByVal FacilityCode As String, ByVal Amount As Double, ByVal TransID As String, ByVal IsKioskDeposit As Boolean, ByVal credentials As AnswerComponents, ByVal userState As Object)
            ' Only the first call on this instance takes this branch. Later calls reuse the stored
            ' delegate.
            If (Me.CysariaCustomerUpdateTransV2OperationCompleted Is Nothing) Then
                Me.CysariaCustomerUpdateTransV2OperationCompleted = AddressOf Me.OnCysariaCustomerUpdateTransV2OperationCompleted
            End If
            ' This sends the same eleven-element array as the blocking call, so all three forms of
            ' the operation put the same request on the wire.
            Me.InvokeAsync("CysariaCustomerUpdateTransV2", New Object() {SecurityToken, ResidentID, DebitAcctNumber, ResidentFirstName, ResidentMiddleName, ResidentLastName, FacilityCode, Amount, TransID, IsKioskDeposit, credentials}, Me.CysariaCustomerUpdateTransV2OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' This receives the InvokeCompletedEventArgs posted for a
        ''' CysariaCustomerUpdateTransV2Async call and turns it into the operation's own event.
        ''' </summary>
        Private Sub OnCysariaCustomerUpdateTransV2OperationCompleted(ByVal arg As Object)
            If (Not (Me.CysariaCustomerUpdateTransV2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' On success the first element of Results holds the same untyped reply the
                ' blocking form returns.
                RaiseEvent CysariaCustomerUpdateTransV2Completed(Me, New CysariaCustomerUpdateTransV2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://deposits.alvoza.com/alvozakioskservice/CysariaCustomerUpdateTrans", RequestNamespace:="http://deposits.alvoza.com/alvozakioskservice/", ResponseNamespace:="http://deposits.alvoza.com/alvozakioskservice/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CysariaCustomerUpdateTrans(ByVal SecurityTOken As String, ByVal ResidentID As String, ByVal DebitAcctNumber As String, ByVal ResidentFirstName As String, ByVal ResidentMiddleName As String, ByVal ResidentLastName As String, ByVal FacilityCode As String, ByVal Amount As Double, ByVal TransID As String, ByVal credentials As AnswerComponents) As Object
            ' The first parameter is spelled SecurityTOken. In wrapped literal style the parameter
            ' name becomes the XML element name, and XML names are case sensitive, so renaming it
            ' changes what the service receives.
            Dim results() As Object = Me.Invoke("CysariaCustomerUpdateTrans", New Object() {SecurityTOken, ResidentID, DebitAcctNumber, ResidentFirstName, ResidentMiddleName, ResidentLastName, FacilityCode, Amount, TransID, credentials})
            ' The reply is returned uncast, as in the V2 form. Apart from the operation name, the
            ' two requests differ only by IsKioskDeposit and by the casing of the token element.
            Return results(0)
        End Function
        
        '''<remarks/>
        Public Function BeginCysariaCustomerUpdateTrans(ByVal SecurityTOken As String, ByVal ResidentID As String, ByVal DebitAcctNumber As String, ByVal ResidentFirstName As String, ByVal ResidentMiddleName As String, ByVal ResidentLastName As String, ByVal FacilityCode As String, ByVal Amount As Double, ByVal TransID As String, ByVal credentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The Begin form uses the same argument order, so its request matches the blocking
            ' call's.
            Return Me.BeginInvoke("CysariaCustomerUpdateTrans", New Object() {SecurityTOken, ResidentID, DebitAcctNumber, ResidentFirstName, ResidentMiddleName, ResidentLastName, FacilityCode, Amount, TransID, credentials}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndCysariaCustomerUpdateTrans(ByVal asyncResult As System.IAsyncResult) As Object
            ' This blocks until the request finishes if it has not already. A fault raised by the
            ' service is thrown from here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return results(0)
        End Function
        
        '''<remarks/>
        Public Overloads Sub CysariaCustomerUpdateTransAsync(ByVal SecurityTOken As String, ByVal ResidentID As String, ByVal DebitAcctNumber As String, ByVal ResidentFirstName As String, ByVal ResidentMiddleName As String, ByVal ResidentLastName As String, ByVal FacilityCode As String, ByVal Amount As Double, ByVal TransID As String, ByVal credentials As AnswerComponents)
            ' This forwards with a Nothing userState, so the Completed event cannot tell this call
            ' apart from other Nothing-state calls by UserState.
            Me.CysariaCustomerUpdateTransAsync(SecurityTOken, ResidentID, DebitAcctNumber, ResidentFirstName, ResidentMiddleName, ResidentLastName, FacilityCode, Amount, TransID, credentials, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CysariaCustomerUpdateTransAsync(ByVal SecurityTOken As String, ByVal ResidentID As String, ByVal DebitAcctNumber As String, ByVal ResidentFirstName As String, ByVal ResidentMiddleName As String, ByVal ResidentLastName As String, ByVal FacilityCode As String, ByVal Amount As Double, ByVal TransID As String, ByVal credentials As AnswerComponents, ByVal userState As Object)
            If (Me.CysariaCustomerUpdateTransOperationCompleted Is Nothing) Then
                ' The delegate is bound once, and every later CysariaCustomerUpdateTransAsync call
                ' reuses it.
                Me.CysariaCustomerUpdateTransOperationCompleted = AddressOf Me.OnCysariaCustomerUpdateTransOperationCompleted
            End If
            ' The casing of SecurityTOken must match the blocking form so the same element name is
            ' sent.
            Me.InvokeAsync("CysariaCustomerUpdateTrans", New Object() {SecurityTOken, ResidentID, DebitAcctNumber, ResidentFirstName, ResidentMiddleName, ResidentLastName, FacilityCode, Amount, TransID, credentials}, Me.CysariaCustomerUpdateTransOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The base class posts to this once per CysariaCustomerUpdateTransAsync call, through the
        ''' context captured when that call started.
        ''' </summary>
        Private Sub OnCysariaCustomerUpdateTransOperationCompleted(ByVal arg As Object)
            If (Not (Me.CysariaCustomerUpdateTransCompletedEvent) Is Nothing) Then
                ' InvokeAsync is the only code here that passes a value to this handler, and the
                ' value it passes is always an InvokeCompletedEventArgs.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Cancelled is True when CancelAsync was given this call's userState before the
                ' call completed.
                RaiseEvent CysariaCustomerUpdateTransCompleted(Me, New CysariaCustomerUpdateTransCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://deposits.alvoza.com/alvozakioskservice/CysariaGetCustomerBalance", RequestNamespace:="http://deposits.alvoza.com/alvozakioskservice/", ResponseNamespace:="http://deposits.alvoza.com/alvozakioskservice/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CysariaGetCustomerBalance(ByVal SecurityToken As String, ByVal ResidentID As String, ByVal DebitAcctNumber As String, ByVal FacilityCode As String, ByVal credentials As AnswerComponents) As DebitCustFinancials
            ' The reply is cast to DebitCustFinancials; a missing result gives Nothing.
            Dim results() As Object = Me.Invoke("CysariaGetCustomerBalance", New Object() {SecurityToken, ResidentID, DebitAcctNumber, FacilityCode, credentials})
            Return CType(results(0),DebitCustFinancials)
        End Function
        
        '''<remarks/>
        Public Function BeginCysariaGetCustomerBalance(ByVal SecurityToken As String, ByVal ResidentID As String, ByVal DebitAcctNumber As String, ByVal FacilityCode As String, ByVal credentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' This is the Begin form. DebitAcctNumber comes before FacilityCode here, the reverse
            ' of the two hold calls.
            Return Me.BeginInvoke("CysariaGetCustomerBalance", New Object() {SecurityToken, ResidentID, DebitAcctNumber, FacilityCode, credentials}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndCysariaGetCustomerBalance(ByVal asyncResult As System.IAsyncResult) As DebitCustFinancials
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' A result that is not a DebitCustFinancials throws InvalidCastException here, not
            ' later when the caller uses it.
            Return CType(results(0),DebitCustFinancials)
        End Function
        
        '''<remarks/>
        Public Overloads Sub CysariaGetCustomerBalanceAsync(ByVal SecurityToken As String, ByVal ResidentID As String, ByVal DebitAcctNumber As String, ByVal FacilityCode As String, ByVal credentials As AnswerComponents)
            ' This overload is for callers that do not need to match a completion to its request.
            Me.CysariaGetCustomerBalanceAsync(SecurityToken, ResidentID, DebitAcctNumber, FacilityCode, credentials, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CysariaGetCustomerBalanceAsync(ByVal SecurityToken As String, ByVal ResidentID As String, ByVal DebitAcctNumber As String, ByVal FacilityCode As String, ByVal credentials As AnswerComponents, ByVal userState As Object)
            ' The field is Nothing until this first runs on the instance. After that the branch is
            ' skipped.
            If (Me.CysariaGetCustomerBalanceOperationCompleted Is Nothing) Then
                Me.CysariaGetCustomerBalanceOperationCompleted = AddressOf Me.OnCysariaGetCustomerBalanceOperationCompleted
            End If
            ' The five arguments are in the same order as the blocking form.
            Me.InvokeAsync("CysariaGetCustomerBalance", New Object() {SecurityToken, ResidentID, DebitAcctNumber, FacilityCode, credentials}, Me.CysariaGetCustomerBalanceOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' This runs in the context captured when the call began. That may be a UI thread, or a
        ''' thread-pool thread when no synchronization context was present.
        ''' </summary>
        Private Sub OnCysariaGetCustomerBalanceOperationCompleted(ByVal arg As Object)
            If (Not (Me.CysariaGetCustomerBalanceCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' On success the first element of Results is the deserialized reply, passed on
                ' without a cast.
                RaiseEvent CysariaGetCustomerBalanceCompleted(Me, New CysariaGetCustomerBalanceCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://deposits.alvoza.com/alvozakioskservice/CysariaGetDebitAcctHold", RequestNamespace:="http://deposits.alvoza.com/alvozakioskservice/", ResponseNamespace:="http://deposits.alvoza.com/alvozakioskservice/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CysariaGetDebitAcctHold(ByVal SecurityToken As String, ByVal ResidentID As String, ByVal FacilityCode As String, ByVal DebitAcctnumber As String, ByVal credentials As AnswerComponents) As Object
            ' FacilityCode comes before DebitAcctnumber here, the reverse of the balance and
            ' refund calls. All of these are Strings, so swapping them still compiles but sends
            ' each value under the other's element.
            Dim results() As Object = Me.Invoke("CysariaGetDebitAcctHold", New Object() {SecurityToken, ResidentID, FacilityCode, DebitAcctnumber, credentials})
            ' The reply is returned uncast, unlike the balance query, whose reply is typed.
            Return results(0)
        End Function
        
        '''<remarks/>
        Public Function BeginCysariaGetDebitAcctHold(ByVal SecurityToken As String, ByVal ResidentID As String, ByVal FacilityCode As String, ByVal DebitAcctnumber As String, ByVal credentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The Begin form keeps the same FacilityCode-then-DebitAcctnumber order as the
            ' blocking call.
            Return Me.BeginInvoke("CysariaGetDebitAcctHold", New Object() {SecurityToken, ResidentID, FacilityCode, DebitAcctnumber, credentials}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndCysariaGetDebitAcctHold(ByVal asyncResult As System.IAsyncResult) As Object
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' There is no cast here either, so an absent result is returned as Nothing.
            Return results(0)
        End Function
        
        '''<remarks/>
        Public Overloads Sub CysariaGetDebitAcctHoldAsync(ByVal SecurityToken As String, ByVal ResidentID As String, ByVal FacilityCode As String, ByVal DebitAcctnumber As String, ByVal credentials As AnswerComponents)
            ' This is the Nothing-userState overload of the hold query, subject to the same rule
            ' on pending duplicates.
            Me.CysariaGetDebitAcctHoldAsync(SecurityToken, ResidentID, FacilityCode, DebitAcctnumber, credentials, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CysariaGetDebitAcctHoldAsync(ByVal SecurityToken As String, ByVal ResidentID As String, ByVal FacilityCode As String, ByVal DebitAcctnumber As String, ByVal credentials As AnswerComponents, ByVal userState As Object)
            If (Me.CysariaGetDebitAcctHoldOperationCompleted Is Nothing) Then
                ' The delegate is created once per instance, on first use.
                Me.CysariaGetDebitAcctHoldOperationCompleted = AddressOf Me.OnCysariaGetDebitAcctHoldOperationCompleted
            End If
            ' This keeps the FacilityCode-before-DebitAcctnumber order of the blocking call.
            Me.InvokeAsync("CysariaGetDebitAcctHold", New Object() {SecurityToken, ResidentID, FacilityCode, DebitAcctnumber, credentials}, Me.CysariaGetDebitAcctHoldOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The base class posts to this once per CysariaGetDebitAcctHoldAsync call.
        ''' </summary>
        Private Sub OnCysariaGetDebitAcctHoldOperationCompleted(ByVal arg As Object)
            If (Not (Me.CysariaGetDebitAcctHoldCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The untyped reply travels in Results exactly as EndCysariaGetDebitAcctHold would
                ' return it.
                RaiseEvent CysariaGetDebitAcctHoldCompleted(Me, New CysariaGetDebitAcctHoldCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://deposits.alvoza.com/alvozakioskservice/CysariaRefundAccount", RequestNamespace:="http://deposits.alvoza.com/alvozakioskservice/", ResponseNamespace:="http://deposits.alvoza.com/alvozakioskservice/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CysariaRefundAccount(ByVal SecurityToken As String, ByVal ResidentID As String, ByVal DebitAcctNumber As String, ByVal FacilityCode As String, ByVal credentials As AnswerComponents) As Object
            ' This takes the same arguments in the same order as CysariaGetCustomerBalance, but
            ' returns an untyped Object instead of DebitCustFinancials.
            Dim results() As Object = Me.Invoke("CysariaRefundAccount", New Object() {SecurityToken, ResidentID, DebitAcctNumber, FacilityCode, credentials})
            Return results(0)
        End Function
        
        '''<remarks/>
        Public Function BeginCysariaRefundAccount(ByVal SecurityToken As String, ByVal ResidentID As String, ByVal DebitAcctNumber As String, ByVal FacilityCode As String, ByVal credentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The Begin form's arguments mirror the blocking call, with DebitAcctNumber before
            ' FacilityCode.
            Return Me.BeginInvoke("CysariaRefundAccount", New Object() {SecurityToken, ResidentID, DebitAcctNumber, FacilityCode, credentials}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndCysariaRefundAccount(ByVal asyncResult As System.IAsyncResult) As Object
            ' This blocks until the refund request completes, and rethrows any fault or transport
            ' error.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return results(0)
        End Function
        
        '''<remarks/>
        Public Overloads Sub CysariaRefundAccountAsync(ByVal SecurityToken As String, ByVal ResidentID As String, ByVal DebitAcctNumber As String, ByVal FacilityCode As String, ByVal credentials As AnswerComponents)
            ' This forwards with a Nothing userState.
            Me.CysariaRefundAccountAsync(SecurityToken, ResidentID, DebitAcctNumber, FacilityCode, credentials, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CysariaRefundAccountAsync(ByVal SecurityToken As String, ByVal ResidentID As String, ByVal DebitAcctNumber As String, ByVal FacilityCode As String, ByVal credentials As AnswerComponents, ByVal userState As Object)
            If (Me.CysariaRefundAccountOperationCompleted Is Nothing) Then
                ' The delegate is bound on first use and then kept.
                Me.CysariaRefundAccountOperationCompleted = AddressOf Me.OnCysariaRefundAccountOperationCompleted
            End If
            ' This sends the same five-element array as the blocking form.
            Me.InvokeAsync("CysariaRefundAccount", New Object() {SecurityToken, ResidentID, DebitAcctNumber, FacilityCode, credentials}, Me.CysariaRefundAccountOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' This is the completion handler for CysariaRefundAccountAsync. It is called once for each
        ''' request started through that method.
        ''' </summary>
        Private Sub OnCysariaRefundAccountOperationCompleted(ByVal arg As Object)
            If (Not (Me.CysariaRefundAccountCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' UserState is the object that was passed to the userState overload, which lets a
                ' handler tell concurrent refund requests apart.
                RaiseEvent CysariaRefundAccountCompleted(Me, New CysariaRefundAccountCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://deposits.alvoza.com/alvozakioskservice/CysariaSetDebitAcctHold", RequestNamespace:="http://deposits.alvoza.com/alvozakioskservice/", ResponseNamespace:="http://deposits.alvoza.com/alvozakioskservice/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CysariaSetDebitAcctHold(ByVal SecurityToken As String, ByVal ResidentID As String, ByVal FacilityCode As String, ByVal DebitAcctNumber As String, ByVal HoldClearFlag As Short, ByVal credentials As AnswerComponents) As Object
            ' HoldClearFlag is a Short and is sent as a number; no value is checked here. The
            ' order is FacilityCode before DebitAcctNumber, as in CysariaGetDebitAcctHold.
            Dim results() As Object = Me.Invoke("CysariaSetDebitAcctHold", New Object() {SecurityToken, ResidentID, FacilityCode, DebitAcctNumber, HoldClearFlag, credentials})
            Return results(0)
        End Function
        
        '''<remarks/>
        Public Function BeginCysariaSetDebitAcctHold(ByVal SecurityToken As String, ByVal ResidentID As String, ByVal FacilityCode As String, ByVal DebitAcctNumber As String, ByVal HoldClearFlag As Short, ByVal credentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' HoldClearFlag is boxed as a Short in the array, so the serializer writes it as a
            ' short integer, not as a Boolean.
            Return Me.BeginInvoke("CysariaSetDebitAcctHold", New Object() {SecurityToken, ResidentID, FacilityCode, DebitAcctNumber, HoldClearFlag, credentials}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndCysariaSetDebitAcctHold(ByVal asyncResult As System.IAsyncResult) As Object
            ' This waits for completion if needed, and faults surface here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return results(0)
        End Function
        
        '''<remarks/>
        Public Overloads Sub CysariaSetDebitAcctHoldAsync(ByVal SecurityToken As String, ByVal ResidentID As String, ByVal FacilityCode As String, ByVal DebitAcctNumber As String, ByVal HoldClearFlag As Short, ByVal credentials As AnswerComponents)
            ' This is the Nothing-userState overload for setting or clearing a hold.
            Me.CysariaSetDebitAcctHoldAsync(SecurityToken, ResidentID, FacilityCode, DebitAcctNumber, HoldClearFlag, credentials, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CysariaSetDebitAcctHoldAsync(ByVal SecurityToken As String, ByVal ResidentID As String, ByVal FacilityCode As String, ByVal DebitAcctNumber As String, ByVal HoldClearFlag As Short, ByVal credentials As AnswerComponents, ByVal userState As Object)
            If (Me.CysariaSetDebitAcctHoldOperationCompleted Is Nothing) Then
                ' The delegate is bound once per instance.
                Me.CysariaSetDebitAcctHoldOperationCompleted = AddressOf Me.OnCysariaSetDebitAcctHoldOperationCompleted
            End If
            ' This keeps the FacilityCode-before-DebitAcctNumber order of the blocking call.
            Me.InvokeAsync("CysariaSetDebitAcctHold", New Object() {SecurityToken, ResidentID, FacilityCode, DebitAcctNumber, HoldClearFlag, credentials}, Me.CysariaSetDebitAcctHoldOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' This is the completion handler for CysariaSetDebitAcctHoldAsync.
        ''' </summary>
        Private Sub OnCysariaSetDebitAcctHoldOperationCompleted(ByVal arg As Object)
            If (Not (Me.CysariaSetDebitAcctHoldCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error, Cancelled and UserState pass through unchanged alongside Results.
                RaiseEvent CysariaSetDebitAcctHoldCompleted(Me, New CysariaSetDebitAcctHoldCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://deposits.alvoza.com/alvozakioskservice/SaveRemoteTransactionsV2", RequestNamespace:="http://deposits.alvoza.com/alvozakioskservice/", ResponseNamespace:="http://deposits.alvoza.com/alvozakioskservice/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveRemoteTransactionsV2(ByVal SecurityToken As String, ByVal Transactions() As RemoteTransV2, ByVal credentials As AnswerComponents) As wsSaveRemoteTransactionV2Response
            ' The array goes out as one element holding each RemoteTransV2 in order. No check is
            ' made here for Nothing or an empty array.
            Dim results() As Object = Me.Invoke("SaveRemoteTransactionsV2", New Object() {SecurityToken, Transactions, credentials})
            ' A reply of another type throws InvalidCastException, while Nothing passes through as
            ' Nothing.
            Return CType(results(0),wsSaveRemoteTransactionV2Response)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveRemoteTransactionsV2(ByVal SecurityToken As String, ByVal Transactions() As RemoteTransV2, ByVal credentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' This is the Begin form. The whole Transactions array is sent in this one request.
            Return Me.BeginInvoke("SaveRemoteTransactionsV2", New Object() {SecurityToken, Transactions, credentials}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveRemoteTransactionsV2(ByVal asyncResult As System.IAsyncResult) As wsSaveRemoteTransactionV2Response
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' This is the same typed cast as the blocking form.
            Return CType(results(0),wsSaveRemoteTransactionV2Response)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveRemoteTransactionsV2Async(ByVal SecurityToken As String, ByVal Transactions() As RemoteTransV2, ByVal credentials As AnswerComponents)
            ' This is the Nothing-userState overload for the batch save.
            Me.SaveRemoteTransactionsV2Async(SecurityToken, Transactions, credentials, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveRemoteTransactionsV2Async(ByVal SecurityToken As String, ByVal Transactions() As RemoteTransV2, ByVal credentials As AnswerComponents, ByVal userState As Object)
            If (Me.SaveRemoteTransactionsV2OperationCompleted Is Nothing) Then
                ' The delegate is created once per instance.
                Me.SaveRemoteTransactionsV2OperationCompleted = AddressOf Me.OnSaveRemoteTransactionsV2OperationCompleted
            End If
            ' The request has three elements: the token, the Transactions array and the
            ' credentials.
            Me.InvokeAsync("SaveRemoteTransactionsV2", New Object() {SecurityToken, Transactions, credentials}, Me.SaveRemoteTransactionsV2OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' This is the completion handler for the batch save. It runs once for the whole array.
        ''' </summary>
        Private Sub OnSaveRemoteTransactionsV2OperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveRemoteTransactionsV2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' On success Results holds the single wsSaveRemoteTransactionV2Response for the
                ' whole batch.
                RaiseEvent SaveRemoteTransactionsV2Completed(Me, New SaveRemoteTransactionsV2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://deposits.alvoza.com/alvozakioskservice/WebDepositImported", RequestNamespace:="http://deposits.alvoza.com/alvozakioskservice/", ResponseNamespace:="http://deposits.alvoza.com/alvozakioskservice/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function WebDepositImported(ByVal SecurityToken As String, ByVal GCNumber As Integer, ByVal ResidentGUID As System.Guid, ByVal Amount As Integer, ByVal credentials As AnswerComponents) As WebDepositImportedResponse
            ' GCNumber and Amount are Integers here. ResidentGUID is a Guid value, so it is always
            ' sent and can never be absent.
            Dim results() As Object = Me.Invoke("WebDepositImported", New Object() {SecurityToken, GCNumber, ResidentGUID, Amount, credentials})
            Return CType(results(0),WebDepositImportedResponse)
        End Function
        
        '''<remarks/>
        Public Function BeginWebDepositImported(ByVal SecurityToken As String, ByVal GCNumber As Integer, ByVal ResidentGUID As System.Guid, ByVal Amount As Integer, ByVal credentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' This is the Begin form. ResidentGUID is a value type and is boxed into the array, so
            ' it is always present.
            Return Me.BeginInvoke("WebDepositImported", New Object() {SecurityToken, GCNumber, ResidentGUID, Amount, credentials}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndWebDepositImported(ByVal asyncResult As System.IAsyncResult) As WebDepositImportedResponse
            ' This waits for the request to finish if it has not already, and rethrows any fault.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' This is the typed cast, as in the blocking form.
            Return CType(results(0),WebDepositImportedResponse)
        End Function
        
        '''<remarks/>
        Public Overloads Sub WebDepositImportedAsync(ByVal SecurityToken As String, ByVal GCNumber As Integer, ByVal ResidentGUID As System.Guid, ByVal Amount As Integer, ByVal credentials As AnswerComponents)
            ' This is the Nothing-userState overload.
            Me.WebDepositImportedAsync(SecurityToken, GCNumber, ResidentGUID, Amount, credentials, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub WebDepositImportedAsync(ByVal SecurityToken As String, ByVal GCNumber As Integer, ByVal ResidentGUID As System.Guid, ByVal Amount As Integer, ByVal credentials As AnswerComponents, ByVal userState As Object)
            If (Me.WebDepositImportedOperationCompleted Is Nothing) Then
                ' The delegate is bound once.
                Me.WebDepositImportedOperationCompleted = AddressOf Me.OnWebDepositImportedOperationCompleted
            End If
            ' The order is the same as the blocking form: token, GCNumber, ResidentGUID, Amount,
            ' credentials.
            Me.InvokeAsync("WebDepositImported", New Object() {SecurityToken, GCNumber, ResidentGUID, Amount, credentials}, Me.WebDepositImportedOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' This is the completion handler for WebDepositImportedAsync.
        ''' </summary>
        Private Sub OnWebDepositImportedOperationCompleted(ByVal arg As Object)
            If (Not (Me.WebDepositImportedCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' On success the WebDepositImportedResponse is in Results.
                RaiseEvent WebDepositImportedCompleted(Me, New WebDepositImportedCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://deposits.alvoza.com/alvozakioskservice/TFNotification", RequestNamespace:="http://deposits.alvoza.com/alvozakioskservice/", ResponseNamespace:="http://deposits.alvoza.com/alvozakioskservice/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TFNotification(ByVal SecurityToken As String, ByVal EmailTo As String, ByVal Subject As String, ByVal Body As String, ByVal credentials As AnswerComponents) As Boolean
            ' The Boolean result comes straight from the reply. Nothing here retries or queues the
            ' message when it is False.
            Dim results() As Object = Me.Invoke("TFNotification", New Object() {SecurityToken, EmailTo, Subject, Body, credentials})
            ' CType to Boolean on a Nothing value gives False, the same value a negative reply
            ' gives.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Function BeginTFNotification(ByVal SecurityToken As String, ByVal EmailTo As String, ByVal Subject As String, ByVal Body As String, ByVal credentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' This is the Begin form of the notification, with the same five arguments.
            Return Me.BeginInvoke("TFNotification", New Object() {SecurityToken, EmailTo, Subject, Body, credentials}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndTFNotification(ByVal asyncResult As System.IAsyncResult) As Boolean
            ' This waits for completion and rethrows any fault.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' This is the same Boolean conversion as the blocking form.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub TFNotificationAsync(ByVal SecurityToken As String, ByVal EmailTo As String, ByVal Subject As String, ByVal Body As String, ByVal credentials As AnswerComponents)
            ' This is the Nothing-userState overload.
            Me.TFNotificationAsync(SecurityToken, EmailTo, Subject, Body, credentials, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub TFNotificationAsync(ByVal SecurityToken As String, ByVal EmailTo As String, ByVal Subject As String, ByVal Body As String, ByVal credentials As AnswerComponents, ByVal userState As Object)
            If (Me.TFNotificationOperationCompleted Is Nothing) Then
                Me.TFNotificationOperationCompleted = AddressOf Me.OnTFNotificationOperationCompleted
            End If
            ' The recipient, subject and body are sent as given, with no length or format check
            ' here.
            Me.InvokeAsync("TFNotification", New Object() {SecurityToken, EmailTo, Subject, Body, credentials}, Me.TFNotificationOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' This is the completion handler for TFNotificationAsync.
        ''' </summary>
        Private Sub OnTFNotificationOperationCompleted(ByVal arg As Object)
            If (Not (Me.TFNotificationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' On success the boxed Boolean reply is the first element of Results.
                RaiseEvent TFNotificationCompleted(Me, New TFNotificationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://deposits.alvoza.com/alvozakioskservice/CreateTemporaryAccount", RequestNamespace:="http://deposits.alvoza.com/alvozakioskservice/", ResponseNamespace:="http://deposits.alvoza.com/alvozakioskservice/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CreateTemporaryAccount(ByVal SecurityToken As String, ByVal AccountDetails As WSTemporaryAccount, ByVal credentials As AnswerComponents) As CreateTemporaryAccountResponse
            ' AccountDetails is serialized as a WSTemporaryAccount element, with no check here for
            ' Nothing.
            Dim results() As Object = Me.Invoke("CreateTemporaryAccount", New Object() {SecurityToken, AccountDetails, credentials})
            Return CType(results(0),CreateTemporaryAccountResponse)
        End Function
        
        '''<remarks/>
        Public Function BeginCreateTemporaryAccount(ByVal SecurityToken As String, ByVal AccountDetails As WSTemporaryAccount, ByVal credentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' This is the Begin form. AccountDetails goes into the request without any check.
            Return Me.BeginInvoke("CreateTemporaryAccount", New Object() {SecurityToken, AccountDetails, credentials}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndCreateTemporaryAccount(ByVal asyncResult As System.IAsyncResult) As CreateTemporaryAccountResponse
            ' This waits for the request if it is still running.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' This is the typed cast, as in the blocking form.
            Return CType(results(0),CreateTemporaryAccountResponse)
        End Function
        
        '''<remarks/>
        Public Overloads Sub CreateTemporaryAccountAsync(ByVal SecurityToken As String, ByVal AccountDetails As WSTemporaryAccount, ByVal credentials As AnswerComponents)
            ' This is the Nothing-userState overload.
            Me.CreateTemporaryAccountAsync(SecurityToken, AccountDetails, credentials, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CreateTemporaryAccountAsync(ByVal SecurityToken As String, ByVal AccountDetails As WSTemporaryAccount, ByVal credentials As AnswerComponents, ByVal userState As Object)
            If (Me.CreateTemporaryAccountOperationCompleted Is Nothing) Then
                ' The delegate is bound once.
                Me.CreateTemporaryAccountOperationCompleted = AddressOf Me.OnCreateTemporaryAccountOperationCompleted
            End If
            ' The request has three elements: the token, AccountDetails and the credentials.
            Me.InvokeAsync("CreateTemporaryAccount", New Object() {SecurityToken, AccountDetails, credentials}, Me.CreateTemporaryAccountOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' This is the completion handler for CreateTemporaryAccountAsync.
        ''' </summary>
        Private Sub OnCreateTemporaryAccountOperationCompleted(ByVal arg As Object)
            If (Not (Me.CreateTemporaryAccountCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' On success Results holds the CreateTemporaryAccountResponse.
                RaiseEvent CreateTemporaryAccountCompleted(Me, New CreateTemporaryAccountCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://deposits.alvoza.com/alvozakioskservice/OfacCheckAccount", RequestNamespace:="http://deposits.alvoza.com/alvozakioskservice/", ResponseNamespace:="http://deposits.alvoza.com/alvozakioskservice/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function OfacCheckAccount(ByVal SecurityToken As String, ByVal AccountGUID As System.Guid, ByVal credentials As AnswerComponents) As OfacCheckAccountResponse
            ' Only the token, the account Guid and credentials are sent; the outcome is read from
            ' OfacCheckAccountResponse.
            Dim results() As Object = Me.Invoke("OfacCheckAccount", New Object() {SecurityToken, AccountGUID, credentials})
            ' A reply of another type throws InvalidCastException here.
            Return CType(results(0),OfacCheckAccountResponse)
        End Function
        
        '''<remarks/>
        Public Function BeginOfacCheckAccount(ByVal SecurityToken As String, ByVal AccountGUID As System.Guid, ByVal credentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' This is the Begin form. AccountGUID is boxed, so it is always present in the
            ' request.
            Return Me.BeginInvoke("OfacCheckAccount", New Object() {SecurityToken, AccountGUID, credentials}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndOfacCheckAccount(ByVal asyncResult As System.IAsyncResult) As OfacCheckAccountResponse
            ' This waits for completion and rethrows any fault.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' This is the typed cast, as in the blocking form.
            Return CType(results(0),OfacCheckAccountResponse)
        End Function
        
        '''<remarks/>
        Public Overloads Sub OfacCheckAccountAsync(ByVal SecurityToken As String, ByVal AccountGUID As System.Guid, ByVal credentials As AnswerComponents)
            ' This is the Nothing-userState overload.
            Me.OfacCheckAccountAsync(SecurityToken, AccountGUID, credentials, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub OfacCheckAccountAsync(ByVal SecurityToken As String, ByVal AccountGUID As System.Guid, ByVal credentials As AnswerComponents, ByVal userState As Object)
            If (Me.OfacCheckAccountOperationCompleted Is Nothing) Then
                ' The delegate is bound once per instance.
                Me.OfacCheckAccountOperationCompleted = AddressOf Me.OnOfacCheckAccountOperationCompleted
            End If
            ' The request has three elements, in the order of the blocking form.
            Me.InvokeAsync("OfacCheckAccount", New Object() {SecurityToken, AccountGUID, credentials}, Me.OfacCheckAccountOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' This is the completion handler for OfacCheckAccountAsync.
        ''' </summary>
        Private Sub OnOfacCheckAccountOperationCompleted(ByVal arg As Object)
            If (Not (Me.OfacCheckAccountCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' On success the OfacCheckAccountResponse is in Results.
                RaiseEvent OfacCheckAccountCompleted(Me, New OfacCheckAccountCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://deposits.alvoza.com/alvozakioskservice/UpdateLockdownPaymentTransaction", RequestNamespace:="http://deposits.alvoza.com/alvozakioskservice/", ResponseNamespace:="http://deposits.alvoza.com/alvozakioskservice/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateLockdownPaymentTransaction(ByVal Token As String, ByVal TransactionGUID As System.Guid, ByVal CCResponse As EnumsCCResponseCodes, ByVal CCauthorization As String, ByVal GCNumber As Integer, ByVal credentials As AnswerComponents) As <System.Xml.Serialization.XmlElementAttribute("GenericResponse", [Namespace]:="WSResponseObjects")> GenericResponse
            ' This call and CreatePaymentTransaction take Token where the others take
            ' SecurityToken, and that name is the request element name. The reply is read from a
            ' GenericResponse element in the WSResponseObjects namespace, as named on the return
            ' type; dropping that attribute stops the result from being read. CCResponse is sent
            ' as the enum member's name, so renaming a member of EnumsCCResponseCodes changes the
            ' value the service receives.
            Dim results() As Object = Me.Invoke("UpdateLockdownPaymentTransaction", New Object() {Token, TransactionGUID, CCResponse, CCauthorization, GCNumber, credentials})
            ' The cast reads the element matched by the XmlElementAttribute on the return type.
            Return CType(results(0),GenericResponse)
        End Function
        
        '''<remarks/>
        Public Function BeginUpdateLockdownPaymentTransaction(ByVal Token As String, ByVal TransactionGUID As System.Guid, ByVal CCResponse As EnumsCCResponseCodes, ByVal CCauthorization As String, ByVal GCNumber As Integer, ByVal credentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' This is the Begin form, with the same six arguments in the same order.
            Return Me.BeginInvoke("UpdateLockdownPaymentTransaction", New Object() {Token, TransactionGUID, CCResponse, CCauthorization, GCNumber, credentials}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndUpdateLockdownPaymentTransaction(ByVal asyncResult As System.IAsyncResult) As GenericResponse
            ' This waits and rethrows any fault.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' BeginInvoke and EndInvoke look up the blocking method by name, so the End form reads
            ' the same GenericResponse element.
            Return CType(results(0),GenericResponse)
        End Function
        
        '''<remarks/>
        Public Overloads Sub UpdateLockdownPaymentTransactionAsync(ByVal Token As String, ByVal TransactionGUID As System.Guid, ByVal CCResponse As EnumsCCResponseCodes, ByVal CCauthorization As String, ByVal GCNumber As Integer, ByVal credentials As AnswerComponents)
            ' This is the Nothing-userState overload.
            Me.UpdateLockdownPaymentTransactionAsync(Token, TransactionGUID, CCResponse, CCauthorization, GCNumber, credentials, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub UpdateLockdownPaymentTransactionAsync(ByVal Token As String, ByVal TransactionGUID As System.Guid, ByVal CCResponse As EnumsCCResponseCodes, ByVal CCauthorization As String, ByVal GCNumber As Integer, ByVal credentials As AnswerComponents, ByVal userState As Object)
            If (Me.UpdateLockdownPaymentTransactionOperationCompleted Is Nothing) Then
                ' The delegate is bound once.
                Me.UpdateLockdownPaymentTransactionOperationCompleted = AddressOf Me.OnUpdateLockdownPaymentTransactionOperationCompleted
            End If
            ' CCResponse is serialized by member name here too.
            Me.InvokeAsync("UpdateLockdownPaymentTransaction", New Object() {Token, TransactionGUID, CCResponse, CCauthorization, GCNumber, credentials}, Me.UpdateLockdownPaymentTransactionOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' This is the completion handler for UpdateLockdownPaymentTransactionAsync.
        ''' </summary>
        Private Sub OnUpdateLockdownPaymentTransactionOperationCompleted(ByVal arg As Object)
            If (Not (Me.UpdateLockdownPaymentTransactionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' On success Results holds the GenericResponse.
                RaiseEvent UpdateLockdownPaymentTransactionCompleted(Me, New UpdateLockdownPaymentTransactionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://deposits.alvoza.com/alvozakioskservice/CreatePaymentTransaction", RequestNamespace:="http://deposits.alvoza.com/alvozakioskservice/", ResponseNamespace:="http://deposits.alvoza.com/alvozakioskservice/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CreatePaymentTransaction(ByVal Token As String, ByVal ResidentGUId As System.Guid, ByVal Amount As Long, ByVal Fee As Long, ByVal TransactionGUID As System.Guid, ByVal credentials As AnswerComponents) As <System.Xml.Serialization.XmlElementAttribute("GenericResponse", [Namespace]:="WSResponseObjects")> GenericResponse
            ' Amount and Fee are Long here, unlike the Integer or Double amounts of the other
            ' calls. They are sent as given, with no conversion or range check. The casing of
            ' ResidentGUId is part of the element name.
            Dim results() As Object = Me.Invoke("CreatePaymentTransaction", New Object() {Token, ResidentGUId, Amount, Fee, TransactionGUID, credentials})
            ' The result is typed as GenericResponse and read from the same element as in the
            ' update call.
            Return CType(results(0),GenericResponse)
        End Function
        
        '''<remarks/>
        Public Function BeginCreatePaymentTransaction(ByVal Token As String, ByVal ResidentGUId As System.Guid, ByVal Amount As Long, ByVal Fee As Long, ByVal TransactionGUID As System.Guid, ByVal credentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' This is the Begin form. Both Guids and both Longs go into the array in declared
            ' order.
            Return Me.BeginInvoke("CreatePaymentTransaction", New Object() {Token, ResidentGUId, Amount, Fee, TransactionGUID, credentials}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndCreatePaymentTransaction(ByVal asyncResult As System.IAsyncResult) As GenericResponse
            ' This waits for completion if needed.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' This is the typed cast, as in the blocking form.
            Return CType(results(0),GenericResponse)
        End Function
        
        '''<remarks/>
        Public Overloads Sub CreatePaymentTransactionAsync(ByVal Token As String, ByVal ResidentGUId As System.Guid, ByVal Amount As Long, ByVal Fee As Long, ByVal TransactionGUID As System.Guid, ByVal credentials As AnswerComponents)
            ' This is the Nothing-userState overload.
            Me.CreatePaymentTransactionAsync(Token, ResidentGUId, Amount, Fee, TransactionGUID, credentials, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CreatePaymentTransactionAsync(ByVal Token As String, ByVal ResidentGUId As System.Guid, ByVal Amount As Long, ByVal Fee As Long, ByVal TransactionGUID As System.Guid, ByVal credentials As AnswerComponents, ByVal userState As Object)
            If (Me.CreatePaymentTransactionOperationCompleted Is Nothing) Then
                ' The delegate is bound once.
                Me.CreatePaymentTransactionOperationCompleted = AddressOf Me.OnCreatePaymentTransactionOperationCompleted
            End If
            ' Amount and Fee stay Long through the async path as well.
            Me.InvokeAsync("CreatePaymentTransaction", New Object() {Token, ResidentGUId, Amount, Fee, TransactionGUID, credentials}, Me.CreatePaymentTransactionOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' This is the completion handler for CreatePaymentTransactionAsync.
        ''' </summary>
        Private Sub OnCreatePaymentTransactionOperationCompleted(ByVal arg As Object)
            If (Not (Me.CreatePaymentTransactionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' On success Results holds the GenericResponse.
                RaiseEvent CreatePaymentTransactionCompleted(Me, New CreatePaymentTransactionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' This forwards to the base class. It only reaches calls started through the ...Async
            ' overloads, matched by the userState object given there.
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' This decides whether an address counts as a local service, for the credential handling
        ''' in the constructor and the Url setter.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' This check comes first because New Uri throws ArgumentNullException when given
            ' Nothing.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                ' Nothing and the empty string count as non-local, so no Uri is built for them.
                Return false
            End If
            ' A relative or malformed address makes the Uri constructor throw. That exception
            ' propagates out of the class constructor and out of the Url setter.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                ' Only the host name localhost, in any letter case, with a port of 1024 or above
                ' gets here.
                Return true
            End If
            ' Every other address returns False, including localhost on a port below 1024 and any
            ' IP address, loopback ones too.
            Return false
        End Function
    End Class
    
End Namespace
