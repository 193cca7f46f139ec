' Wraps calls to a remote SOAP service behind typed methods. Each operation packs its arguments,
' in declared order, into an object array and passes that array with the operation name to the
' inherited Invoke, BeginInvoke or InvokeAsync. The response comes back as an object array whose
' first slot is cast to the declared return type. Event-style calls go through a per-operation
' callback field, created on first use, to a private handler that wraps the base completion data
' in event args and raises the matching public Completed event. The Url and UseDefaultCredentials
' properties are shadowed so that one flag, set by the constructor and by caller assignments,
' decides whether changing the address may switch default credentials off. A Begin call must be
' paired with its matching End call before its result or failure can be seen.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace LockdownTransactionsWeb
    
    ''' <summary>
    ''' Client proxy for the LockdownWeb SOAP service. Every operation comes in four shapes: a
    ''' blocking call, a Begin/End pair, an Async method with a matching Completed event, and its
    ''' private completion handler. All shapes of one operation send the same action name and the
    ''' same parameter list, so a change to one shape must be made to all of them. The instance
    ''' carries a single Url and credential setting shared by every call.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="LockdownWebSoap", [Namespace]:="http://deposits.example/Services/LockdownWeb/")>  _
    Public Class LockdownWeb
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Stays Nothing until the first Async call of this operation, then holds the same callback
        ''' for every later call. The other OperationCompleted fields below follow the same rule.
        ''' </summary>
        Private SetACHUploadOverrideDateOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Backs CancelACHUploadDateOverrideAsync. The handler it points to builds plain
        ''' AsyncCompletedEventArgs, because that operation, like SetACHUploadOverrideDate, has no
        ''' return value to pass on.
        ''' </summary>
        Private CancelACHUploadDateOverrideOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Backs SaveRemoteTransactionAsync. This is the first operation in the class that returns
        ''' a value, so its handler forwards the Results array instead of dropping it.
        ''' </summary>
        Private SaveRemoteTransactionOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Backs VerifyEmailBillAsync. The delegate stored here is bound to this instance, so the
        ''' proxy stays referenced for as long as a pending call holds the delegate.
        ''' </summary>
        Private VerifyEmailBillOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Backs GetCollectOrdersAsync. The handler it reaches passes the raw Results array on, so
        ''' the wsOrder() array gets to listeners only through the event args built there.
        ''' </summary>
        Private GetCollectOrdersOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Kept apart from the GetCollectOrders field even though both operations return wsOrder().
        ''' The field an Async method reads is what decides which Completed event is raised.
        ''' </summary>
        Private GetCollectOrdersAllCustomersOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Backs VerifyGoldPassFundAsync. The fund and refund fields must each target their own
        ''' handler, or one operation's completion would be raised through the other operation's
        ''' event.
        ''' </summary>
        Private VerifyGoldPassFundOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Backs VerifyGoldPassRefundAsync. Its handler raises only VerifyGoldPassRefundCompleted,
        ''' even though the result type is the same as the fund operation's.
        ''' </summary>
        Private VerifyGoldPassRefundOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Stays Nothing on any instance that uses only the blocking or Begin/End forms of
        ''' VerifyCalrevelRealTimeTransaction, because only the Async overload assigns it.
        ''' </summary>
        Private VerifyCalrevelRealTimeTransactionOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Backs UploadCustomerOrderAsync. At ten values, its request is the widest in this class.
        ''' </summary>
        Private UploadCustomerOrderOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Backs UploadClientListAsync. Three upload operations and VerifyPinAccess share one
        ''' result type, so separate fields like this one keep their completions on separate events.
        ''' </summary>
        Private UploadClientListOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Backs UploadLockdownVersionAsync. Like the others in this group, it is assigned once and
        ''' then reused.
        ''' </summary>
        Private UploadLockdownVersionOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Backs UploadLockdownDatabaseSizeAsync. Its handler raises
        ''' UploadLockdownDatabaseSizeCompleted with the wsUpdateLockdownVersionResponse result
        ''' carried inside the event args.
        ''' </summary>
        Private UploadLockdownDatabaseSizeOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Backs VerifyEmailACHTransactionsAsync, the only operation here whose result is a Guid
        ''' array.
        ''' </summary>
        Private VerifyEmailACHTransactionsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Backs VerifyLockdownAchTransactionAsync, which returns a single object rather than an
        ''' array.
        ''' </summary>
        Private VerifyLockdownAchTransactionOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Backs GetUnprocessedLockdownAchTransactionsAsync. Its completion carries a
        ''' wsLockdownAchTransaction array inside the event args.
        ''' </summary>
        Private GetUnprocessedLockdownAchTransactionsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Backs FacilityCanHandleResidentAndWebPriceDifferencesAsync. It shares a result type with
        ''' FacilityCanHandleFeature but not a handler.
        ''' </summary>
        Private FacilityCanHandleResidentAndWebPriceDifferencesOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Backs FacilityCanHandleFeatureAsync, the Async path of one of the two operations here
        ''' that send no TokenCredentials.
        ''' </summary>
        Private FacilityCanHandleFeatureOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Backs GetVendingMachinesAsync. Requests on this path carry the same three values as the
        ''' blocking GetVendingMachines call.
        ''' </summary>
        Private GetVendingMachinesOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Backs GetActiveFacilitiesAsync. The WebFacility array reaches handlers through
        ''' GetActiveFacilitiesCompletedEventArgs.
        ''' </summary>
        Private GetActiveFacilitiesOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Backs GetLoadBalanceIPsAsync. The ByServiceType variant has its own field below, so the
        ''' two String-array results are raised on different events.
        ''' </summary>
        Private GetLoadBalanceIPsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Backs GetLoadBalanceIPsByServiceTypeAsync. Its requests include the ServiceTypes value
        ''' as well as the email code.
        ''' </summary>
        Private GetLoadBalanceIPsByServiceTypeOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Backs GetSettingsForFeatureAsync, whose requests carry neither SecurityToken nor
        ''' TokenCredentials.
        ''' </summary>
        Private GetSettingsForFeatureOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Backs VerifyLockdownAccessCredentialsAsync. The payload passes through this path
        ''' unchanged, just as in the blocking call.
        ''' </summary>
        Private VerifyLockdownAccessCredentialsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Last of the per-operation callback fields. The address and credential state that follows
        ''' is shared by all operations on the instance.
        ''' </summary>
        Private VerifyPinAccessOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Records whether UseDefaultCredentials reflects a caller's choice. It is False only after
        ''' the constructor turned default credentials on for a local address. In that state the Url
        ''' setter may still turn them off. When True, Url changes never touch credentials.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' The constructor chooses the starting credential mode from the default address. A local
        ''' address gets default credentials that the Url setter may later withdraw. Any other
        ''' address leaves credentials to the caller for the life of the instance.
        ''' </summary>
        Public Sub New()
            ' Visual Basic requires the base constructor to run first. Only after it has run may
            ' the shadowing Url setter read and write the inherited address and credential state.
            MyBase.New
            ' This is the endpoint every new instance starts with. Callers that target another
            ' server must assign Url after construction. The assignment goes through the shadowing
            ' setter above.
            Me.Url = "https://devhost.example/services/lockdownweb.asmx"
            ' The default address above does not name localhost, so with it the Else branch runs,
            ' and the automatic credential reset is off from the start.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' This goes through the shadowing property, which also sets
                ' useDefaultCredentialsSetExplicitly to True. The next line must come after it to
                ' put the flag back to False. With the two lines swapped, the flag would end up
                ' True and the Url setter could never withdraw these credentials.
                Me.UseDefaultCredentials = true
                ' This branch is the only one that leaves the flag False once construction ends.
                ' It stays False until a caller assigns UseDefaultCredentials through this type.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' With the flag True, the Url setter's reset condition can never hold. Pointing
                ' this instance at a local address later does not switch default credentials on,
                ' and leaving one does not switch them off.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows, not Overrides: the credential check in this setter runs only when Url is
        ''' assigned through a LockdownWeb reference. Code that holds the object as
        ''' SoapHttpClientProtocol or WebClientProtocol reaches the base property directly and skips
        ''' the check.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                ' Returns the inherited address unchanged, so reading it gives the same value
                ' through this type or through a base-class reference.
                Return MyBase.Url
            End Get
            Set
                ' The current address is read from MyBase.Url before the assignment below replaces
                ' it, so this compares the address being left with the one being entered. Default
                ' credentials are dropped only when all three hold: the client now points at a
                ' local service, no caller has assigned UseDefaultCredentials, and the new address
                ' is not local. Moving from a remote address to a local one never turns them back
                ' on. Because AndAlso short-circuits, the new value is parsed only when the first
                ' two tests pass.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' This writes MyBase directly rather than the shadowing property, so
                    ' useDefaultCredentialsSetExplicitly stays False. Going through
                    ' Me.UseDefaultCredentials would mark the setting as explicit, and the
                    ' automatic reset would never run again on this instance.
                    MyBase.UseDefaultCredentials = false
                End If
                ' Trace, with the flag False: at localhost:8080, assigning a remote address turns
                ' default credentials off. Assigning localhost:8080 again leaves them off, because
                ' the old address is then remote and the first test fails. If this line moved
                ' above the If, MyBase.Url would already equal value, and the first and third
                ' tests could never both pass.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows the base property so that every assignment made through this type is recorded.
        ''' Assignments made through a base-class reference change the value without setting the
        ''' flag.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                ' May return a value that the Url setter changed without setting the flag, because
                ' that setter writes the base property directly.
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                ' The base value is written before the flag, so the new credential mode is already
                ' in place when the flag records it as the caller's choice.
                MyBase.UseDefaultCredentials = value
                ' Any assignment marks the setting as explicit, including False. Nothing in this
                ' class clears the flag again, so from then on Url changes leave credentials
                ' exactly as the caller set them.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' One event serves every SetACHUploadOverrideDateAsync call on this instance. Handlers
        ''' tell concurrent calls apart only through UserState.
        ''' </summary>
        Public Event SetACHUploadOverrideDateCompleted As SetACHUploadOverrideDateCompletedEventHandler
        
        ''' <summary>
        ''' CancelACHUploadDateOverrideAsync completions arrive here as AsyncCompletedEventArgs with
        ''' no result. A handler learns that a call failed only from Error.
        ''' </summary>
        Public Event CancelACHUploadDateOverrideCompleted As CancelACHUploadDateOverrideCompletedEventHandler
        
        ''' <summary>
        ''' Raised only when a handler is attached at the moment the call finishes. A handler added
        ''' after that completion never sees it.
        ''' </summary>
        Public Event SaveRemoteTransactionCompleted As SaveRemoteTransactionCompletedEventHandler
        
        ''' <summary>
        ''' Carries VerifyEmailBillCompletedEventArgs, built from the call's Results array, Error,
        ''' Cancelled flag and UserState.
        ''' </summary>
        Public Event VerifyEmailBillCompleted As VerifyEmailBillCompletedEventHandler
        
        ''' <summary>
        ''' Only GetCollectOrdersAsync leads to this event, even though GetCollectOrdersAllCustomers
        ''' returns the same array type.
        ''' </summary>
        Public Event GetCollectOrdersCompleted As GetCollectOrdersCompletedEventHandler
        
        ''' <summary>
        ''' Raised for GetCollectOrdersAllCustomersAsync calls. Its args are built the same way as
        ''' those of GetCollectOrdersCompleted but are a separate type.
        ''' </summary>
        Public Event GetCollectOrdersAllCustomersCompleted As GetCollectOrdersAllCustomersCompletedEventHandler
        
        ''' <summary>
        ''' Fund completions only. Refund completions use the next event, so a handler on one never
        ''' sees the other's results.
        ''' </summary>
        Public Event VerifyGoldPassFundCompleted As VerifyGoldPassFundCompletedEventHandler
        
        ''' <summary>
        ''' Paired with the fund event above. Both hand over a VerifyTimedProductTransaction result,
        ''' each through its own event args type.
        ''' </summary>
        Public Event VerifyGoldPassRefundCompleted As VerifyGoldPassRefundCompletedEventHandler
        
        ''' <summary>
        ''' One event serves every pending VerifyCalrevelRealTimeTransactionAsync call on this
        ''' instance. UserState is what lets a handler match a completion to its call.
        ''' </summary>
        Public Event VerifyCalrevelRealTimeTransactionCompleted As VerifyCalrevelRealTimeTransactionCompletedEventHandler
        
        ''' <summary>
        ''' Raised after UploadCustomerOrderAsync finishes. The args hold the
        ''' VerifyCustomerOrderImport result along with Error and Cancelled.
        ''' </summary>
        Public Event UploadCustomerOrderCompleted As UploadCustomerOrderCompletedEventHandler
        
        ''' <summary>
        ''' Raised only for UploadClientListAsync. Its result type is shared with three other
        ''' operations, but each of them keeps its own event.
        ''' </summary>
        Public Event UploadClientListCompleted As UploadClientListCompletedEventHandler
        
        ''' <summary>
        ''' Raised for UploadLockdownVersionAsync completions, whether the call succeeded, failed or
        ''' was cancelled.
        ''' </summary>
        Public Event UploadLockdownVersionCompleted As UploadLockdownVersionCompletedEventHandler
        
        ''' <summary>
        ''' Raised for UploadLockdownDatabaseSizeAsync completions. Handlers must check Error before
        ''' they use the result inside the args.
        ''' </summary>
        Public Event UploadLockdownDatabaseSizeCompleted As UploadLockdownDatabaseSizeCompletedEventHandler
        
        ''' <summary>
        ''' Carries the Guid array result of VerifyEmailACHTransactionsAsync inside its args.
        ''' </summary>
        Public Event VerifyEmailACHTransactionsCompleted As VerifyEmailACHTransactionsCompletedEventHandler
        
        ''' <summary>
        ''' Raised when VerifyLockdownAchTransactionAsync finishes, with or without an error.
        ''' </summary>
        Public Event VerifyLockdownAchTransactionCompleted As VerifyLockdownAchTransactionCompletedEventHandler
        
        ''' <summary>
        ''' Raised when GetUnprocessedLockdownAchTransactionsAsync finishes. The array result inside
        ''' the args may be Nothing.
        ''' </summary>
        Public Event GetUnprocessedLockdownAchTransactionsCompleted As GetUnprocessedLockdownAchTransactionsCompletedEventHandler
        
        ''' <summary>
        ''' Raised for FacilityCanHandleResidentAndWebPriceDifferencesAsync completions. The
        ''' FeatureSupportedResult array travels in the event args.
        ''' </summary>
        Public Event FacilityCanHandleResidentAndWebPriceDifferencesCompleted As FacilityCanHandleResidentAndWebPriceDifferencesCompletedEventHandler
        
        ''' <summary>
        ''' Raised for FacilityCanHandleFeatureAsync completions, separately from the event above
        ''' even though the two share a result type.
        ''' </summary>
        Public Event FacilityCanHandleFeatureCompleted As FacilityCanHandleFeatureCompletedEventHandler
        
        ''' <summary>
        ''' Raised for GetVendingMachinesAsync completions, with the GetVendingMachinesResult array
        ''' carried in the args.
        ''' </summary>
        Public Event GetVendingMachinesCompleted As GetVendingMachinesCompletedEventHandler
        
        ''' <summary>
        ''' Raised for GetActiveFacilitiesAsync completions, with the WebFacility array carried in
        ''' the args.
        ''' </summary>
        Public Event GetActiveFacilitiesCompleted As GetActiveFacilitiesCompletedEventHandler
        
        ''' <summary>
        ''' Raised for GetLoadBalanceIPsAsync completions. A String array travels in the args.
        ''' </summary>
        Public Event GetLoadBalanceIPsCompleted As GetLoadBalanceIPsCompletedEventHandler
        
        ''' <summary>
        ''' Raised for GetLoadBalanceIPsByServiceTypeAsync completions. It is separate from the
        ''' event above, although both results are String arrays.
        ''' </summary>
        Public Event GetLoadBalanceIPsByServiceTypeCompleted As GetLoadBalanceIPsByServiceTypeCompletedEventHandler
        
        ''' <summary>
        ''' Raised for GetSettingsForFeatureAsync completions and carries a FeatureSettingsResponse
        ''' in its args.
        ''' </summary>
        Public Event GetSettingsForFeatureCompleted As GetSettingsForFeatureCompletedEventHandler
        
        ''' <summary>
        ''' Raised for VerifyLockdownAccessCredentialsAsync completions. A handler that ignores
        ''' Error cannot tell a failed call from a missing result.
        ''' </summary>
        Public Event VerifyLockdownAccessCredentialsCompleted As VerifyLockdownAccessCredentialsCompletedEventHandler
        
        ''' <summary>
        ''' Raised for VerifyPinAccessAsync completions. A cancelled call still raises it, so
        ''' handlers must check Cancelled before they use the result.
        ''' </summary>
        Public Event VerifyPinAccessCompleted As VerifyPinAccessCompletedEventHandler
        
        ''' <summary>
        ''' The action URI and the request and response namespaces must match the service binding
        ''' exactly, or the service cannot dispatch the call. With Literal use and Wrapped style,
        ''' the request is one element named after the operation, with one child per parameter,
        ''' named after the parameter and sent in declared order. Renaming a parameter therefore
        ''' changes the XML the server receives.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://deposits.example/Services/LockdownWeb/SetACHUploadOverrideDate", RequestNamespace:="http://deposits.example/Services/LockdownWeb/", ResponseNamespace:="http://deposits.example/Services/LockdownWeb/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub SetACHUploadOverrideDate(ByVal OverrideDate As Date, ByVal TokenCredentials As AnswerComponents)
            ' The object array must list the values in the same order as the method's parameters,
            ' because the serializer pairs them by position. A SOAP fault returned by the service
            ' surfaces here as a SoapException. There is no return value to read.
            Me.Invoke("SetACHUploadOverrideDate", New Object() {OverrideDate, TokenCredentials})
        End Sub
        
        ''' <summary>
        ''' The operation only starts here. Its outcome, including any failure, is known only after
        ''' EndSetACHUploadOverrideDate is called with the IAsyncResult returned here.
        ''' </summary>
        Public Function BeginSetACHUploadOverrideDate(ByVal OverrideDate As Date, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' If callback is not Nothing, it runs when the call completes, and it is not
            ' marshalled back to the caller's synchronization context. asyncState comes back as
            ' the AsyncState of the returned IAsyncResult.
            Return Me.BeginInvoke("SetACHUploadOverrideDate", New Object() {OverrideDate, TokenCredentials}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Must still be called even though nothing is returned, because this is where a failure of
        ''' a call started by BeginSetACHUploadOverrideDate becomes visible.
        ''' </summary>
        Public Sub EndSetACHUploadOverrideDate(ByVal asyncResult As System.IAsyncResult)
            ' Blocks until the call finishes and rethrows any transport or SOAP failure. It must
            ' receive the IAsyncResult from the matching Begin call.
            Me.EndInvoke(asyncResult)
        End Sub
        
        ''' <summary>
        ''' Passes Nothing as userState. A call started this way cannot be told apart from other
        ''' pending calls of the same operation in the Completed handler.
        ''' </summary>
        Public Overloads Sub SetACHUploadOverrideDateAsync(ByVal OverrideDate As Date, ByVal TokenCredentials As AnswerComponents)
            ' Routes through the three-argument overload so that the delegate setup exists in one
            ' place.
            Me.SetACHUploadOverrideDateAsync(OverrideDate, TokenCredentials, Nothing)
        End Sub
        
        ''' <summary>
        ''' Each pending call that needs to be told apart or cancelled should get its own userState
        ''' object. The base class rejects a second pending call that reuses a non-null state.
        ''' </summary>
        Public Overloads Sub SetACHUploadOverrideDateAsync(ByVal OverrideDate As Date, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            ' The completion delegate is created on first use and kept for later calls. If two
            ' threads race here, both create a delegate to the same method, so either one works.
            If (Me.SetACHUploadOverrideDateOperationCompleted Is Nothing) Then
                ' A SendOrPostCallback lets the base class post the completion through the
                ' SynchronizationContext that was current when the Async method was called. A
                ' caller on a UI thread therefore gets its event back on that thread.
                Me.SetACHUploadOverrideDateOperationCompleted = AddressOf Me.OnSetACHUploadOverrideDateOperationCompleted
            End If
            ' The array order must match the blocking call and the Begin form: OverrideDate first,
            ' then TokenCredentials. OverrideDate is a value type, so the Date is always sent.
            Me.InvokeAsync("SetACHUploadOverrideDate", New Object() {OverrideDate, TokenCredentials}, Me.SetACHUploadOverrideDateOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the InvokeCompletedEventArgs that the base class posted for one finished call.
        ''' Its Results go unread here because the operation returns nothing.
        ''' </summary>
        Private Sub OnSetACHUploadOverrideDateOperationCompleted(ByVal arg As Object)
            ' This parses as Not (event field Is Nothing). With no handler attached, the
            ' completion is dropped, and any Error it carried is never seen.
            If (Not (Me.SetACHUploadOverrideDateCompletedEvent) Is Nothing) Then
                ' The base class always delivers InvokeCompletedEventArgs to this callback. Any
                ' other argument type would fail the cast.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' This operation returns nothing, so plain AsyncCompletedEventArgs is enough.
                ' Handlers must check Error and Cancelled themselves, because no result access
                ' will throw on their behalf.
                RaiseEvent SetACHUploadOverrideDateCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This operation takes only TokenCredentials. It has no date and no SecurityToken element
        ''' in its request.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://deposits.example/Services/LockdownWeb/CancelACHUploadDateOverride", RequestNamespace:="http://deposits.example/Services/LockdownWeb/", ResponseNamespace:="http://deposits.example/Services/LockdownWeb/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub CancelACHUploadDateOverride(ByVal TokenCredentials As AnswerComponents)
            ' A SOAP fault surfaces here as a SoapException. On success nothing is returned.
            Me.Invoke("CancelACHUploadDateOverride", New Object() {TokenCredentials})
        End Sub
        
        ''' <summary>
        ''' Starts the request with TokenCredentials as its only element. The IAsyncResult returned
        ''' here must be passed to EndCancelACHUploadDateOverride.
        ''' </summary>
        Public Function BeginCancelACHUploadDateOverride(ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("CancelACHUploadDateOverride", New Object() {TokenCredentials}, callback, asyncState)
        End Function
        
        Public Sub EndCancelACHUploadDateOverride(ByVal asyncResult As System.IAsyncResult)
            ' The returned array is dropped because there is no value to read, but a transport
            ' error or SOAP fault is still rethrown here.
            Me.EndInvoke(asyncResult)
        End Sub
        
        Public Overloads Sub CancelACHUploadDateOverrideAsync(ByVal TokenCredentials As AnswerComponents)
            ' Forwards with a Nothing state. All setup happens in the overload below.
            Me.CancelACHUploadDateOverrideAsync(TokenCredentials, Nothing)
        End Sub
        
        Public Overloads Sub CancelACHUploadDateOverrideAsync(ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            ' The field is assigned on first use only, so repeated calls reuse one delegate
            ' instead of creating a new one each time.
            If (Me.CancelACHUploadDateOverrideOperationCompleted Is Nothing) Then
                Me.CancelACHUploadDateOverrideOperationCompleted = AddressOf Me.OnCancelACHUploadDateOverrideOperationCompleted
            End If
            ' The single-element array matches the one-parameter signature of the blocking call.
            Me.InvokeAsync("CancelACHUploadDateOverride", New Object() {TokenCredentials}, Me.CancelACHUploadDateOverrideOperationCompleted, userState)
        End Sub
        
        Private Sub OnCancelACHUploadDateOverrideOperationCompleted(ByVal arg As Object)
            ' When nobody is subscribed, the args below are never built, and the completion goes
            ' unreported, failure included.
            If (Not (Me.CancelACHUploadDateOverrideCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' No Results are passed on, since AsyncCompletedEventArgs has no place to hold
                ' them. Error and Cancelled are all a handler can inspect.
                RaiseEvent CancelACHUploadDateOverrideCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The response is a single wsSaveRemoteTransactionResponse element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://deposits.example/Services/LockdownWeb/SaveRemoteTransaction", RequestNamespace:="http://deposits.example/Services/LockdownWeb/", ResponseNamespace:="http://deposits.example/Services/LockdownWeb/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveRemoteTransaction(ByVal SecurityToken As String, ByVal Trans As RemoteTrans, ByVal TokenCredentials As AnswerComponents) As wsSaveRemoteTransactionResponse
            ' Invoke returns one slot per output. For this operation, slot 0 holds the return
            ' value.
            Dim results() As Object = Me.Invoke("SaveRemoteTransaction", New Object() {SecurityToken, Trans, TokenCredentials})
            ' CType turns a missing response value into Nothing, so callers must test for it. A
            ' response of another type throws InvalidCastException.
            Return CType(results(0),wsSaveRemoteTransactionResponse)
        End Function
        
        ''' <summary>
        ''' Takes the same three request values as the blocking call, plus the callback and state.
        ''' Nothing is sent differently on this path.
        ''' </summary>
        Public Function BeginSaveRemoteTransaction(ByVal SecurityToken As String, ByVal Trans As RemoteTrans, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Index 1 holds Trans, written as a RemoteTrans element. SecurityToken and
            ' TokenCredentials surround it in declared order.
            Return Me.BeginInvoke("SaveRemoteTransaction", New Object() {SecurityToken, Trans, TokenCredentials}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Pairs with BeginSaveRemoteTransaction and blocks until that call has finished, if it has
        ''' not finished already.
        ''' </summary>
        Public Function EndSaveRemoteTransaction(ByVal asyncResult As System.IAsyncResult) As wsSaveRemoteTransactionResponse
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same result handling as the blocking call. A failure is rethrown by EndInvoke before
            ' the cast is reached.
            Return CType(results(0),wsSaveRemoteTransactionResponse)
        End Function
        
        ''' <summary>
        ''' Equivalent to calling the overload below with Nothing for userState.
        ''' </summary>
        Public Overloads Sub SaveRemoteTransactionAsync(ByVal SecurityToken As String, ByVal Trans As RemoteTrans, ByVal TokenCredentials As AnswerComponents)
            Me.SaveRemoteTransactionAsync(SecurityToken, Trans, TokenCredentials, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the call and returns at once. The outcome arrives later through
        ''' SaveRemoteTransactionCompleted.
        ''' </summary>
        Public Overloads Sub SaveRemoteTransactionAsync(ByVal SecurityToken As String, ByVal Trans As RemoteTrans, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            If (Me.SaveRemoteTransactionOperationCompleted Is Nothing) Then
                ' The delegate is bound to this instance's handler, so completions of this
                ' operation reach SaveRemoteTransactionCompleted on this same instance.
                Me.SaveRemoteTransactionOperationCompleted = AddressOf Me.OnSaveRemoteTransactionOperationCompleted
            End If
            ' Uses the same three-value order as Invoke and BeginInvoke. A different order here
            ' would make the event path send a different request from the other two paths.
            Me.InvokeAsync("SaveRemoteTransaction", New Object() {SecurityToken, Trans, TokenCredentials}, Me.SaveRemoteTransactionOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs after the call finishes, through the SynchronizationContext captured when
        ''' SaveRemoteTransactionAsync was called, or on a pool thread when there was none.
        ''' </summary>
        Private Sub OnSaveRemoteTransactionOperationCompleted(ByVal arg As Object)
            ' Skips all work when no handler is attached. The result of such a call is lost.
            If (Not (Me.SaveRemoteTransactionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The whole Results array is handed to the typed event args, paired with Error,
                ' Cancelled and UserState from the same completion.
                RaiseEvent SaveRemoteTransactionCompleted(Me, New SaveRemoteTransactionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' BillGuid is a Guid value, so it is always sent and cannot be left out of the request.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://deposits.example/Services/LockdownWeb/VerifyEmailBill", RequestNamespace:="http://deposits.example/Services/LockdownWeb/", ResponseNamespace:="http://deposits.example/Services/LockdownWeb/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function VerifyEmailBill(ByVal SecurityToken As String, ByVal SiteCode As String, ByVal BillGuid As System.Guid, ByVal TokenCredentials As AnswerComponents) As VerifyEmailBillResult
            ' SecurityToken and SiteCode are both String, so swapping them in this array would
            ' compile and send each value under the other's element name.
            Dim results() As Object = Me.Invoke("VerifyEmailBill", New Object() {SecurityToken, SiteCode, BillGuid, TokenCredentials})
            ' The result may be Nothing when the service returns no VerifyEmailBillResult element.
            Return CType(results(0),VerifyEmailBillResult)
        End Function
        
        ''' <summary>
        ''' Takes the four request values in the blocking call's order, followed by the callback and
        ''' state.
        ''' </summary>
        Public Function BeginVerifyEmailBill(ByVal SecurityToken As String, ByVal SiteCode As String, ByVal BillGuid As System.Guid, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' BillGuid is boxed into the array like any value type, and the element order stays
            ' that of the blocking call.
            Return Me.BeginInvoke("VerifyEmailBill", New Object() {SecurityToken, SiteCode, BillGuid, TokenCredentials}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Blocks until the BeginVerifyEmailBill call ends. A fault is thrown from EndInvoke before
        ''' the cast below is reached.
        ''' </summary>
        Public Function EndVerifyEmailBill(ByVal asyncResult As System.IAsyncResult) As VerifyEmailBillResult
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' A missing VerifyEmailBillResult becomes Nothing here, exactly as in the blocking
            ' call.
            Return CType(results(0),VerifyEmailBillResult)
        End Function
        
        ''' <summary>
        ''' Shorthand for the overload below with a Nothing state.
        ''' </summary>
        Public Overloads Sub VerifyEmailBillAsync(ByVal SecurityToken As String, ByVal SiteCode As String, ByVal BillGuid As System.Guid, ByVal TokenCredentials As AnswerComponents)
            Me.VerifyEmailBillAsync(SecurityToken, SiteCode, BillGuid, TokenCredentials, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the call without blocking. The result arrives later through
        ''' VerifyEmailBillCompleted.
        ''' </summary>
        Public Overloads Sub VerifyEmailBillAsync(ByVal SecurityToken As String, ByVal SiteCode As String, ByVal BillGuid As System.Guid, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            If (Me.VerifyEmailBillOperationCompleted Is Nothing) Then
                Me.VerifyEmailBillOperationCompleted = AddressOf Me.OnVerifyEmailBillOperationCompleted
            End If
            ' Sends the four values in the blocking call's order, together with the delegate
            ' prepared just above.
            Me.InvokeAsync("VerifyEmailBill", New Object() {SecurityToken, SiteCode, BillGuid, TokenCredentials}, Me.VerifyEmailBillOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Called once for each finished VerifyEmailBillAsync call, with the state given when that
        ''' call began.
        ''' </summary>
        Private Sub OnVerifyEmailBillOperationCompleted(ByVal arg As Object)
            If (Not (Me.VerifyEmailBillCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The whole Results array goes into VerifyEmailBillCompletedEventArgs, so handlers
                ' reach the VerifyEmailBillResult only through those args.
                RaiseEvent VerifyEmailBillCompleted(Me, New VerifyEmailBillCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' StartDate and EndDate are written as xs:dateTime. Their DateTimeKind decides whether an
        ''' offset is included, so callers should build both dates the same way.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://deposits.example/Services/LockdownWeb/GetCollectOrders", RequestNamespace:="http://deposits.example/Services/LockdownWeb/", ResponseNamespace:="http://deposits.example/Services/LockdownWeb/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCollectOrders(ByVal SecurityToken As String, ByVal SiteCode As String, ByVal StartDate As Date, ByVal EndDate As Date, ByVal LockdownRef As String, ByVal ResidentID As String, ByVal TokenCredentials As AnswerComponents) As wsOrder()
            ' StartDate sits at index 2 and EndDate at index 3. Both are Date, so swapping them
            ' here would send a reversed range without any compile error.
            Dim results() As Object = Me.Invoke("GetCollectOrders", New Object() {SecurityToken, SiteCode, StartDate, EndDate, LockdownRef, ResidentID, TokenCredentials})
            ' An array result may come back as Nothing rather than an empty array. Callers should
            ' test for Nothing before looping.
            Return CType(results(0),wsOrder())
        End Function
        
        ''' <summary>
        ''' Takes all seven request values plus the callback and state. None of them is checked on
        ''' this side before sending.
        ''' </summary>
        Public Function BeginGetCollectOrders(ByVal SecurityToken As String, ByVal SiteCode As String, ByVal StartDate As Date, ByVal EndDate As Date, ByVal LockdownRef As String, ByVal ResidentID As String, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Keeps the blocking call's seven-value order, so both paths produce the same request.
            Return Me.BeginInvoke("GetCollectOrders", New Object() {SecurityToken, SiteCode, StartDate, EndDate, LockdownRef, ResidentID, TokenCredentials}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Reads slot 0 of the finished call's results, the same slot the blocking method uses.
        ''' </summary>
        Public Function EndGetCollectOrders(ByVal asyncResult As System.IAsyncResult) As wsOrder()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' An absent array comes back as Nothing here as well.
            Return CType(results(0),wsOrder())
        End Function
        
        ''' <summary>
        ''' Forwards to the overload below with Nothing as the state.
        ''' </summary>
        Public Overloads Sub GetCollectOrdersAsync(ByVal SecurityToken As String, ByVal SiteCode As String, ByVal StartDate As Date, ByVal EndDate As Date, ByVal LockdownRef As String, ByVal ResidentID As String, ByVal TokenCredentials As AnswerComponents)
            Me.GetCollectOrdersAsync(SecurityToken, SiteCode, StartDate, EndDate, LockdownRef, ResidentID, TokenCredentials, Nothing)
        End Sub
        
        ''' <summary>
        ''' Returns before the service answers. The orders arrive through GetCollectOrdersCompleted.
        ''' </summary>
        Public Overloads Sub GetCollectOrdersAsync(ByVal SecurityToken As String, ByVal SiteCode As String, ByVal StartDate As Date, ByVal EndDate As Date, ByVal LockdownRef As String, ByVal ResidentID As String, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            If (Me.GetCollectOrdersOperationCompleted Is Nothing) Then
                Me.GetCollectOrdersOperationCompleted = AddressOf Me.OnGetCollectOrdersOperationCompleted
            End If
            ' Sends the same seven values as the blocking call, and records the state for the
            ' completion.
            Me.InvokeAsync("GetCollectOrders", New Object() {SecurityToken, SiteCode, StartDate, EndDate, LockdownRef, ResidentID, TokenCredentials}, Me.GetCollectOrdersOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Reached through the delegate stored in GetCollectOrdersOperationCompleted once the call
        ''' ends.
        ''' </summary>
        Private Sub OnGetCollectOrdersOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetCollectOrdersCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are passed on together, so a handler
                ' sees them as one completion.
                RaiseEvent GetCollectOrdersCompleted(Me, New GetCollectOrdersCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same date handling as GetCollectOrders, but it takes an array of site codes plus
        ''' RequestorSiteName. Array items are written in their array order.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://deposits.example/Services/LockdownWeb/GetCollectOrdersAllCustomers", RequestNamespace:="http://deposits.example/Services/LockdownWeb/", ResponseNamespace:="http://deposits.example/Services/LockdownWeb/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCollectOrdersAllCustomers(ByVal SecurityToken As String, ByVal SiteCodes() As String, ByVal StartDate As Date, ByVal EndDate As Date, ByVal LockdownRef As String, ByVal ResidentID As String, ByVal RequestorSiteName As String, ByVal TokenCredentials As AnswerComponents) As wsOrder()
            ' Eight values. SiteCodes at index 1 takes the place of the single SiteCode in
            ' GetCollectOrders, and RequestorSiteName sits at index 6, just before
            ' TokenCredentials.
            Dim results() As Object = Me.Invoke("GetCollectOrdersAllCustomers", New Object() {SecurityToken, SiteCodes, StartDate, EndDate, LockdownRef, ResidentID, RequestorSiteName, TokenCredentials})
            ' As with GetCollectOrders, the returned array may be Nothing.
            Return CType(results(0),wsOrder())
        End Function
        
        ''' <summary>
        ''' Takes the same eight request values as the blocking form, followed by the callback and
        ''' state.
        ''' </summary>
        Public Function BeginGetCollectOrdersAllCustomers(ByVal SecurityToken As String, ByVal SiteCodes() As String, ByVal StartDate As Date, ByVal EndDate As Date, ByVal LockdownRef As String, ByVal ResidentID As String, ByVal RequestorSiteName As String, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The array order matches the blocking call. ResidentID and RequestorSiteName are both
            ' String and would swap without any error.
            Return Me.BeginInvoke("GetCollectOrdersAllCustomers", New Object() {SecurityToken, SiteCodes, StartDate, EndDate, LockdownRef, ResidentID, RequestorSiteName, TokenCredentials}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes a call started by BeginGetCollectOrdersAllCustomers and returns its wsOrder()
        ''' result.
        ''' </summary>
        Public Function EndGetCollectOrdersAllCustomers(ByVal asyncResult As System.IAsyncResult) As wsOrder()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns Nothing when the response carried no array.
            Return CType(results(0),wsOrder())
        End Function
        
        ''' <summary>
        ''' Shorthand for the overload below with a Nothing state.
        ''' </summary>
        Public Overloads Sub GetCollectOrdersAllCustomersAsync(ByVal SecurityToken As String, ByVal SiteCodes() As String, ByVal StartDate As Date, ByVal EndDate As Date, ByVal LockdownRef As String, ByVal ResidentID As String, ByVal RequestorSiteName As String, ByVal TokenCredentials As AnswerComponents)
            Me.GetCollectOrdersAllCustomersAsync(SecurityToken, SiteCodes, StartDate, EndDate, LockdownRef, ResidentID, RequestorSiteName, TokenCredentials, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the call and returns immediately. GetCollectOrdersAllCustomersCompleted reports
        ''' the outcome.
        ''' </summary>
        Public Overloads Sub GetCollectOrdersAllCustomersAsync(ByVal SecurityToken As String, ByVal SiteCodes() As String, ByVal StartDate As Date, ByVal EndDate As Date, ByVal LockdownRef As String, ByVal ResidentID As String, ByVal RequestorSiteName As String, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            If (Me.GetCollectOrdersAllCustomersOperationCompleted Is Nothing) Then
                Me.GetCollectOrdersAllCustomersOperationCompleted = AddressOf Me.OnGetCollectOrdersAllCustomersOperationCompleted
            End If
            ' Uses the same eight-value order as the other two paths of this operation.
            Me.InvokeAsync("GetCollectOrdersAllCustomers", New Object() {SecurityToken, SiteCodes, StartDate, EndDate, LockdownRef, ResidentID, RequestorSiteName, TokenCredentials}, Me.GetCollectOrdersAllCustomersOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs once for each finished GetCollectOrdersAllCustomersAsync call.
        ''' </summary>
        Private Sub OnGetCollectOrdersAllCustomersOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetCollectOrdersAllCustomersCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the Results array in this operation's own event args type, not in the one
                ' used by GetCollectOrders.
                RaiseEvent GetCollectOrdersAllCustomersCompleted(Me, New GetCollectOrdersAllCustomersCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The fund and refund operations share parameters and return type. Only the action name
        ''' tells them apart, so mixing up the string passed to Invoke would run the other operation
        ''' without any compile-time error.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://deposits.example/Services/LockdownWeb/VerifyGoldPassFund", RequestNamespace:="http://deposits.example/Services/LockdownWeb/", ResponseNamespace:="http://deposits.example/Services/LockdownWeb/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function VerifyGoldPassFund(ByVal SecurityToken As String, ByVal SiteCode As String, ByVal BillGuid As System.Guid, ByVal TokenCredentials As AnswerComponents) As VerifyTimedProductTransaction
            ' The four values follow the same pattern as VerifyEmailBill: token, site code, bill
            ' Guid, then credentials.
            Dim results() As Object = Me.Invoke("VerifyGoldPassFund", New Object() {SecurityToken, SiteCode, BillGuid, TokenCredentials})
            ' The result may be Nothing. A mismatched response type throws InvalidCastException.
            Return CType(results(0),VerifyTimedProductTransaction)
        End Function
        
        ''' <summary>
        ''' Only the operation name passed below tells this apart from BeginVerifyGoldPassRefund.
        ''' </summary>
        Public Function BeginVerifyGoldPassFund(ByVal SecurityToken As String, ByVal SiteCode As String, ByVal BillGuid As System.Guid, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The base class looks this name up among the methods of this class. It must match the
            ' blocking method, whose attribute supplies the action that is sent.
            Return Me.BeginInvoke("VerifyGoldPassFund", New Object() {SecurityToken, SiteCode, BillGuid, TokenCredentials}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns a VerifyTimedProductTransaction, the same type that EndVerifyGoldPassRefund
        ''' returns.
        ''' </summary>
        Public Function EndVerifyGoldPassFund(ByVal asyncResult As System.IAsyncResult) As VerifyTimedProductTransaction
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns Nothing when no result element came back.
            Return CType(results(0),VerifyTimedProductTransaction)
        End Function
        
        ''' <summary>
        ''' Shorthand for the overload below with a Nothing state.
        ''' </summary>
        Public Overloads Sub VerifyGoldPassFundAsync(ByVal SecurityToken As String, ByVal SiteCode As String, ByVal BillGuid As System.Guid, ByVal TokenCredentials As AnswerComponents)
            Me.VerifyGoldPassFundAsync(SecurityToken, SiteCode, BillGuid, TokenCredentials, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the fund call without waiting for it to finish.
        ''' </summary>
        Public Overloads Sub VerifyGoldPassFundAsync(ByVal SecurityToken As String, ByVal SiteCode As String, ByVal BillGuid As System.Guid, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            If (Me.VerifyGoldPassFundOperationCompleted Is Nothing) Then
                Me.VerifyGoldPassFundOperationCompleted = AddressOf Me.OnVerifyGoldPassFundOperationCompleted
            End If
            ' Uses the same four-value order as the blocking call and the Begin form.
            Me.InvokeAsync("VerifyGoldPassFund", New Object() {SecurityToken, SiteCode, BillGuid, TokenCredentials}, Me.VerifyGoldPassFundOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Handles completions of VerifyGoldPassFundAsync only.
        ''' </summary>
        Private Sub OnVerifyGoldPassFundOperationCompleted(ByVal arg As Object)
            If (Not (Me.VerifyGoldPassFundCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises the fund event, never the refund one, because this handler is reached
                ' only through the fund callback field.
                RaiseEvent VerifyGoldPassFundCompleted(Me, New VerifyGoldPassFundCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The twin of VerifyGoldPassFund. The action in the attribute and the name passed to
        ''' Invoke must both say VerifyGoldPassRefund.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://deposits.example/Services/LockdownWeb/VerifyGoldPassRefund", RequestNamespace:="http://deposits.example/Services/LockdownWeb/", ResponseNamespace:="http://deposits.example/Services/LockdownWeb/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function VerifyGoldPassRefund(ByVal SecurityToken As String, ByVal SiteCode As String, ByVal BillGuid As System.Guid, ByVal TokenCredentials As AnswerComponents) As VerifyTimedProductTransaction
            ' Uses the same four values and order as the fund call. Only the name
            ' VerifyGoldPassRefund selects the other operation.
            Dim results() As Object = Me.Invoke("VerifyGoldPassRefund", New Object() {SecurityToken, SiteCode, BillGuid, TokenCredentials})
            ' Returns Nothing when the response has no result element. A result of another type
            ' throws InvalidCastException.
            Return CType(results(0),VerifyTimedProductTransaction)
        End Function
        
        ''' <summary>
        ''' Starts the refund request. The IAsyncResult returned here must be passed to
        ''' EndVerifyGoldPassRefund.
        ''' </summary>
        Public Function BeginVerifyGoldPassRefund(ByVal SecurityToken As String, ByVal SiteCode As String, ByVal BillGuid As System.Guid, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' This name is looked up as a method of this class, so it must stay equal to the
            ' blocking method's name.
            Return Me.BeginInvoke("VerifyGoldPassRefund", New Object() {SecurityToken, SiteCode, BillGuid, TokenCredentials}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' An IAsyncResult from BeginVerifyGoldPassFund would also pass the cast here, since both
        ''' operations return the same type. Only the caller keeps the Begin and End calls correctly
        ''' paired.
        ''' </summary>
        Public Function EndVerifyGoldPassRefund(ByVal asyncResult As System.IAsyncResult) As VerifyTimedProductTransaction
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),VerifyTimedProductTransaction)
        End Function
        
        ''' <summary>
        ''' Shorthand for the overload below with a Nothing state.
        ''' </summary>
        Public Overloads Sub VerifyGoldPassRefundAsync(ByVal SecurityToken As String, ByVal SiteCode As String, ByVal BillGuid As System.Guid, ByVal TokenCredentials As AnswerComponents)
            Me.VerifyGoldPassRefundAsync(SecurityToken, SiteCode, BillGuid, TokenCredentials, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the refund call and returns at once.
        ''' </summary>
        Public Overloads Sub VerifyGoldPassRefundAsync(ByVal SecurityToken As String, ByVal SiteCode As String, ByVal BillGuid As System.Guid, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            If (Me.VerifyGoldPassRefundOperationCompleted Is Nothing) Then
                Me.VerifyGoldPassRefundOperationCompleted = AddressOf Me.OnVerifyGoldPassRefundOperationCompleted
            End If
            ' Uses the same four-value order as the other refund paths.
            Me.InvokeAsync("VerifyGoldPassRefund", New Object() {SecurityToken, SiteCode, BillGuid, TokenCredentials}, Me.VerifyGoldPassRefundOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Handles refund completions only.
        ''' </summary>
        Private Sub OnVerifyGoldPassRefundOperationCompleted(ByVal arg As Object)
            If (Not (Me.VerifyGoldPassRefundCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Builds VerifyGoldPassRefundCompletedEventArgs from the same four completion
                ' values used throughout this class.
                RaiseEvent VerifyGoldPassRefundCompleted(Me, New VerifyGoldPassRefundCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same four parameters as VerifyEmailBill, returning VerifyCalrevelTransaction. The method
        ''' name and the action name stay as they stand.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://deposits.example/Services/LockdownWeb/VerifyCalrevelRealTimeTransaction", RequestNamespace:="http://deposits.example/Services/LockdownWeb/", ResponseNamespace:="http://deposits.example/Services/LockdownWeb/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function VerifyCalrevelRealTimeTransaction(ByVal SecurityToken As String, ByVal SiteCode As String, ByVal BillGuid As System.Guid, ByVal TokenCredentials As AnswerComponents) As VerifyCalrevelTransaction
            ' Same value order as VerifyEmailBill. Only the operation name and the result type
            ' differ.
            Dim results() As Object = Me.Invoke("VerifyCalrevelRealTimeTransaction", New Object() {SecurityToken, SiteCode, BillGuid, TokenCredentials})
            ' Returns Nothing when the response carries no VerifyCalrevelTransaction element.
            Return CType(results(0),VerifyCalrevelTransaction)
        End Function
        
        ''' <summary>
        ''' Takes the four request values, then the callback and state.
        ''' </summary>
        Public Function BeginVerifyCalrevelRealTimeTransaction(ByVal SecurityToken As String, ByVal SiteCode As String, ByVal BillGuid As System.Guid, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The operation name here must stay identical to the blocking method's name so the
            ' base class finds its attribute.
            Return Me.BeginInvoke("VerifyCalrevelRealTimeTransaction", New Object() {SecurityToken, SiteCode, BillGuid, TokenCredentials}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the VerifyCalrevelTransaction from slot 0 of the finished call.
        ''' </summary>
        Public Function EndVerifyCalrevelRealTimeTransaction(ByVal asyncResult As System.IAsyncResult) As VerifyCalrevelTransaction
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),VerifyCalrevelTransaction)
        End Function
        
        ''' <summary>
        ''' Shorthand for the overload below with a Nothing state.
        ''' </summary>
        Public Overloads Sub VerifyCalrevelRealTimeTransactionAsync(ByVal SecurityToken As String, ByVal SiteCode As String, ByVal BillGuid As System.Guid, ByVal TokenCredentials As AnswerComponents)
            Me.VerifyCalrevelRealTimeTransactionAsync(SecurityToken, SiteCode, BillGuid, TokenCredentials, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the call. VerifyCalrevelRealTimeTransactionCompleted reports the outcome.
        ''' </summary>
        Public Overloads Sub VerifyCalrevelRealTimeTransactionAsync(ByVal SecurityToken As String, ByVal SiteCode As String, ByVal BillGuid As System.Guid, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            If (Me.VerifyCalrevelRealTimeTransactionOperationCompleted Is Nothing) Then
                Me.VerifyCalrevelRealTimeTransactionOperationCompleted = AddressOf Me.OnVerifyCalrevelRealTimeTransactionOperationCompleted
            End If
            ' Uses the same four-value order as the blocking call.
            Me.InvokeAsync("VerifyCalrevelRealTimeTransaction", New Object() {SecurityToken, SiteCode, BillGuid, TokenCredentials}, Me.VerifyCalrevelRealTimeTransactionOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs once for each finished VerifyCalrevelRealTimeTransactionAsync call.
        ''' </summary>
        Private Sub OnVerifyCalrevelRealTimeTransactionOperationCompleted(ByVal arg As Object)
            If (Not (Me.VerifyCalrevelRealTimeTransactionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the Results array and completion state into this operation's own event
                ' args type.
                RaiseEvent VerifyCalrevelRealTimeTransactionCompleted(Me, New VerifyCalrevelRealTimeTransactionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Ten values travel in this request. CustomerSiteGuidRef is a Guid while
        ''' TransactionGUIDRef is a String, and the service expects those element types, so neither
        ''' may be swapped for the other type.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://deposits.example/Services/LockdownWeb/UploadCustomerOrder", RequestNamespace:="http://deposits.example/Services/LockdownWeb/", ResponseNamespace:="http://deposits.example/Services/LockdownWeb/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UploadCustomerOrder(ByVal SecurityToken As String, ByVal SiteCode As String, ByVal CustomerSiteGuidRef As System.Guid, ByVal CustomerName As String, ByVal TransactionGUIDRef As String, ByVal ResidentCount As Integer, ByVal TotalAmount As Integer, ByVal DateImported As Date, ByVal PartnerCode As String, ByVal TokenCredentials As AnswerComponents) As VerifyCustomerOrderImport
            ' ResidentCount and TotalAmount are sent as given. No conversion or range check
            ' happens on this side.
            Dim results() As Object = Me.Invoke("UploadCustomerOrder", New Object() {SecurityToken, SiteCode, CustomerSiteGuidRef, CustomerName, TransactionGUIDRef, ResidentCount, TotalAmount, DateImported, PartnerCode, TokenCredentials})
            ' The result may be Nothing if the service returns no VerifyCustomerOrderImport
            ' element.
            Return CType(results(0),VerifyCustomerOrderImport)
        End Function
        
        ''' <summary>
        ''' Ten request values followed by the callback and state. Their order must equal the
        ''' blocking call's.
        ''' </summary>
        Public Function BeginUploadCustomerOrder(ByVal SecurityToken As String, ByVal SiteCode As String, ByVal CustomerSiteGuidRef As System.Guid, ByVal CustomerName As String, ByVal TransactionGUIDRef As String, ByVal ResidentCount As Integer, ByVal TotalAmount As Integer, ByVal DateImported As Date, ByVal PartnerCode As String, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' ResidentCount at index 5 and TotalAmount at index 6 are both Integer, so swapping
            ' them here would send the count as the amount with no compile error.
            Return Me.BeginInvoke("UploadCustomerOrder", New Object() {SecurityToken, SiteCode, CustomerSiteGuidRef, CustomerName, TransactionGUIDRef, ResidentCount, TotalAmount, DateImported, PartnerCode, TokenCredentials}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the VerifyCustomerOrderImport from the finished call, or Nothing if none came
        ''' back.
        ''' </summary>
        Public Function EndUploadCustomerOrder(ByVal asyncResult As System.IAsyncResult) As VerifyCustomerOrderImport
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),VerifyCustomerOrderImport)
        End Function
        
        ''' <summary>
        ''' Shorthand for the overload below with Nothing as the state.
        ''' </summary>
        Public Overloads Sub UploadCustomerOrderAsync(ByVal SecurityToken As String, ByVal SiteCode As String, ByVal CustomerSiteGuidRef As System.Guid, ByVal CustomerName As String, ByVal TransactionGUIDRef As String, ByVal ResidentCount As Integer, ByVal TotalAmount As Integer, ByVal DateImported As Date, ByVal PartnerCode As String, ByVal TokenCredentials As AnswerComponents)
            Me.UploadCustomerOrderAsync(SecurityToken, SiteCode, CustomerSiteGuidRef, CustomerName, TransactionGUIDRef, ResidentCount, TotalAmount, DateImported, PartnerCode, TokenCredentials, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the upload without blocking. UploadCustomerOrderCompleted carries the result.
        ''' </summary>
        Public Overloads Sub UploadCustomerOrderAsync(ByVal SecurityToken As String, ByVal SiteCode As String, ByVal CustomerSiteGuidRef As System.Guid, ByVal CustomerName As String, ByVal TransactionGUIDRef As String, ByVal ResidentCount As Integer, ByVal TotalAmount As Integer, ByVal DateImported As Date, ByVal PartnerCode As String, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            If (Me.UploadCustomerOrderOperationCompleted Is Nothing) Then
                Me.UploadCustomerOrderOperationCompleted = AddressOf Me.OnUploadCustomerOrderOperationCompleted
            End If
            ' The ten values keep the blocking call's order. CustomerSiteGuidRef at index 2 and
            ' DateImported at index 7 are value types, so they are always sent.
            Me.InvokeAsync("UploadCustomerOrder", New Object() {SecurityToken, SiteCode, CustomerSiteGuidRef, CustomerName, TransactionGUIDRef, ResidentCount, TotalAmount, DateImported, PartnerCode, TokenCredentials}, Me.UploadCustomerOrderOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs once for each finished UploadCustomerOrderAsync call.
        ''' </summary>
        Private Sub OnUploadCustomerOrderOperationCompleted(ByVal arg As Object)
            If (Not (Me.UploadCustomerOrderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Hands the Results array to UploadCustomerOrderCompletedEventArgs, together with
                ' the call's state.
                RaiseEvent UploadCustomerOrderCompleted(Me, New UploadCustomerOrderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The token parameter is named SecToken here, and on the wire its element is SecToken too.
        ''' Renaming it to SecurityToken to match other operations would change the request element
        ''' the service reads.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://deposits.example/Services/LockdownWeb/UploadClientList", RequestNamespace:="http://deposits.example/Services/LockdownWeb/", ResponseNamespace:="http://deposits.example/Services/LockdownWeb/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UploadClientList(ByVal SecToken As String, ByVal FacilityCode As String, ByVal ClientList() As Client, ByVal TokenCredentials As AnswerComponents) As wsUpdateLockdownVersionResponse
            ' The client list is sent as an array. Items keep their array order in the XML.
            Dim results() As Object = Me.Invoke("UploadClientList", New Object() {SecToken, FacilityCode, ClientList, TokenCredentials})
            ' This operation returns wsUpdateLockdownVersionResponse, the same type returned by
            ' the version, database-size and PIN operations.
            Return CType(results(0),wsUpdateLockdownVersionResponse)
        End Function
        
        ''' <summary>
        ''' Element names come from the parameters of the blocking method that the base class finds
        ''' by the name passed below, so the SecToken element is used on this path too.
        ''' </summary>
        Public Function BeginUploadClientList(ByVal SecToken As String, ByVal FacilityCode As String, ByVal ClientList() As Client, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' ClientList travels at index 2 as one array, and its Client items are written in
            ' array order.
            Return Me.BeginInvoke("UploadClientList", New Object() {SecToken, FacilityCode, ClientList, TokenCredentials}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the wsUpdateLockdownVersionResponse of a BeginUploadClientList call.
        ''' </summary>
        Public Function EndUploadClientList(ByVal asyncResult As System.IAsyncResult) As wsUpdateLockdownVersionResponse
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' An IAsyncResult from BeginUploadLockdownVersion, BeginUploadLockdownDatabaseSize or
            ' BeginVerifyPinAccess would pass this cast too, because all four operations return
            ' the same type.
            Return CType(results(0),wsUpdateLockdownVersionResponse)
        End Function
        
        ''' <summary>
        ''' Shorthand for the overload below with a Nothing state.
        ''' </summary>
        Public Overloads Sub UploadClientListAsync(ByVal SecToken As String, ByVal FacilityCode As String, ByVal ClientList() As Client, ByVal TokenCredentials As AnswerComponents)
            Me.UploadClientListAsync(SecToken, FacilityCode, ClientList, TokenCredentials, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the upload and returns at once. UploadClientListCompleted reports the outcome.
        ''' </summary>
        Public Overloads Sub UploadClientListAsync(ByVal SecToken As String, ByVal FacilityCode As String, ByVal ClientList() As Client, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            If (Me.UploadClientListOperationCompleted Is Nothing) Then
                Me.UploadClientListOperationCompleted = AddressOf Me.OnUploadClientListOperationCompleted
            End If
            ' Uses the blocking call's order: SecToken, FacilityCode, ClientList,
            ' TokenCredentials.
            Me.InvokeAsync("UploadClientList", New Object() {SecToken, FacilityCode, ClientList, TokenCredentials}, Me.UploadClientListOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs once for each finished UploadClientListAsync call.
        ''' </summary>
        Private Sub OnUploadClientListOperationCompleted(ByVal arg As Object)
            If (Not (Me.UploadClientListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Builds UploadClientListCompletedEventArgs from the Results array and the
                ' completion state.
                RaiseEvent UploadClientListCompleted(Me, New UploadClientListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Also uses SecToken as its element name. VersionNumber is sent as text, exactly as
        ''' passed.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://deposits.example/Services/LockdownWeb/UploadLockdownVersion", RequestNamespace:="http://deposits.example/Services/LockdownWeb/", ResponseNamespace:="http://deposits.example/Services/LockdownWeb/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UploadLockdownVersion(ByVal SecToken As String, ByVal FacilityCode As String, ByVal VersionNumber As String, ByVal TokenCredentials As AnswerComponents) As wsUpdateLockdownVersionResponse
            ' FacilityCode at index 1 and VersionNumber at index 2 are both String, so only this
            ' array fixes which value lands in which element.
            Dim results() As Object = Me.Invoke("UploadLockdownVersion", New Object() {SecToken, FacilityCode, VersionNumber, TokenCredentials})
            ' Same result type as UploadClientList. Returns Nothing when the element is absent.
            Return CType(results(0),wsUpdateLockdownVersionResponse)
        End Function
        
        ''' <summary>
        ''' Takes the same four request values as the blocking call, then the callback and state.
        ''' </summary>
        Public Function BeginUploadLockdownVersion(ByVal SecToken As String, ByVal FacilityCode As String, ByVal VersionNumber As String, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The name must match the blocking method, whose parameters supply the SecToken
            ' element name.
            Return Me.BeginInvoke("UploadLockdownVersion", New Object() {SecToken, FacilityCode, VersionNumber, TokenCredentials}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes a BeginUploadLockdownVersion call and returns slot 0 of its results.
        ''' </summary>
        Public Function EndUploadLockdownVersion(ByVal asyncResult As System.IAsyncResult) As wsUpdateLockdownVersionResponse
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),wsUpdateLockdownVersionResponse)
        End Function
        
        ''' <summary>
        ''' Shorthand for the overload below with a Nothing state.
        ''' </summary>
        Public Overloads Sub UploadLockdownVersionAsync(ByVal SecToken As String, ByVal FacilityCode As String, ByVal VersionNumber As String, ByVal TokenCredentials As AnswerComponents)
            Me.UploadLockdownVersionAsync(SecToken, FacilityCode, VersionNumber, TokenCredentials, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the call without blocking. UploadLockdownVersionCompleted reports the outcome.
        ''' </summary>
        Public Overloads Sub UploadLockdownVersionAsync(ByVal SecToken As String, ByVal FacilityCode As String, ByVal VersionNumber As String, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            If (Me.UploadLockdownVersionOperationCompleted Is Nothing) Then
                Me.UploadLockdownVersionOperationCompleted = AddressOf Me.OnUploadLockdownVersionOperationCompleted
            End If
            ' Uses the same four-value order as the blocking call.
            Me.InvokeAsync("UploadLockdownVersion", New Object() {SecToken, FacilityCode, VersionNumber, TokenCredentials}, Me.UploadLockdownVersionOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs once for each finished UploadLockdownVersionAsync call.
        ''' </summary>
        Private Sub OnUploadLockdownVersionOperationCompleted(ByVal arg As Object)
            If (Not (Me.UploadLockdownVersionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the Results array in this operation's own event args type.
                RaiseEvent UploadLockdownVersionCompleted(Me, New UploadLockdownVersionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Unlike its neighbours, this operation names its token SecurityToken. The size is sent as
        ''' a String, so any formatting is up to the caller.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://deposits.example/Services/LockdownWeb/UploadLockdownDatabaseSize", RequestNamespace:="http://deposits.example/Services/LockdownWeb/", ResponseNamespace:="http://deposits.example/Services/LockdownWeb/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UploadLockdownDatabaseSize(ByVal SecurityToken As String, ByVal FacilityCode As String, ByVal LockdownDatabaseSize As String, ByVal TokenCredentials As AnswerComponents) As wsUpdateLockdownVersionResponse
            ' This operation uses SecurityToken as its element name while its two upload
            ' neighbours use SecToken. The element name follows the blocking method's parameter.
            Dim results() As Object = Me.Invoke("UploadLockdownDatabaseSize", New Object() {SecurityToken, FacilityCode, LockdownDatabaseSize, TokenCredentials})
            ' Returns Nothing when the response has no wsUpdateLockdownVersionResponse element.
            Return CType(results(0),wsUpdateLockdownVersionResponse)
        End Function
        
        ''' <summary>
        ''' Takes the four request values, then the callback and state.
        ''' </summary>
        Public Function BeginUploadLockdownDatabaseSize(ByVal SecurityToken As String, ByVal FacilityCode As String, ByVal LockdownDatabaseSize As String, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Keeps the order SecurityToken, FacilityCode, LockdownDatabaseSize, TokenCredentials,
            ' which matches the blocking call.
            Return Me.BeginInvoke("UploadLockdownDatabaseSize", New Object() {SecurityToken, FacilityCode, LockdownDatabaseSize, TokenCredentials}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes a BeginUploadLockdownDatabaseSize call. A failure is rethrown before the cast.
        ''' </summary>
        Public Function EndUploadLockdownDatabaseSize(ByVal asyncResult As System.IAsyncResult) As wsUpdateLockdownVersionResponse
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),wsUpdateLockdownVersionResponse)
        End Function
        
        ''' <summary>
        ''' Shorthand for the overload below with a Nothing state.
        ''' </summary>
        Public Overloads Sub UploadLockdownDatabaseSizeAsync(ByVal SecurityToken As String, ByVal FacilityCode As String, ByVal LockdownDatabaseSize As String, ByVal TokenCredentials As AnswerComponents)
            Me.UploadLockdownDatabaseSizeAsync(SecurityToken, FacilityCode, LockdownDatabaseSize, TokenCredentials, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the call. UploadLockdownDatabaseSizeCompleted reports the outcome.
        ''' </summary>
        Public Overloads Sub UploadLockdownDatabaseSizeAsync(ByVal SecurityToken As String, ByVal FacilityCode As String, ByVal LockdownDatabaseSize As String, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            If (Me.UploadLockdownDatabaseSizeOperationCompleted Is Nothing) Then
                Me.UploadLockdownDatabaseSizeOperationCompleted = AddressOf Me.OnUploadLockdownDatabaseSizeOperationCompleted
            End If
            ' Sends the same four values in the blocking call's order.
            Me.InvokeAsync("UploadLockdownDatabaseSize", New Object() {SecurityToken, FacilityCode, LockdownDatabaseSize, TokenCredentials}, Me.UploadLockdownDatabaseSizeOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs once for each finished UploadLockdownDatabaseSizeAsync call.
        ''' </summary>
        Private Sub OnUploadLockdownDatabaseSizeOperationCompleted(ByVal arg As Object)
            If (Not (Me.UploadLockdownDatabaseSizeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the Results array on, paired with that call's Error, Cancelled flag and
                ' state.
                RaiseEvent UploadLockdownDatabaseSizeCompleted(Me, New UploadLockdownDatabaseSizeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes no site code, only the ACH Guid and the credentials. It returns an array of Guid
        ''' values.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://deposits.example/Services/LockdownWeb/VerifyEmailACHTransactions", RequestNamespace:="http://deposits.example/Services/LockdownWeb/", ResponseNamespace:="http://deposits.example/Services/LockdownWeb/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function VerifyEmailACHTransactions(ByVal SecurityToken As String, ByVal ACHGuid As System.Guid, ByVal TokenCredentials As AnswerComponents) As System.Guid()
            ' Three values. ACHGuid at index 1 is a Guid, so it is always sent.
            Dim results() As Object = Me.Invoke("VerifyEmailACHTransactions", New Object() {SecurityToken, ACHGuid, TokenCredentials})
            ' The Guid array may be Nothing when the response carries no items.
            Return CType(results(0),System.Guid())
        End Function
        
        ''' <summary>
        ''' Takes the three request values, then the callback and state.
        ''' </summary>
        Public Function BeginVerifyEmailACHTransactions(ByVal SecurityToken As String, ByVal ACHGuid As System.Guid, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses the same three-value order as the blocking call.
            Return Me.BeginInvoke("VerifyEmailACHTransactions", New Object() {SecurityToken, ACHGuid, TokenCredentials}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the Guid array of the finished call.
        ''' </summary>
        Public Function EndVerifyEmailACHTransactions(ByVal asyncResult As System.IAsyncResult) As System.Guid()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns Nothing when the response carried no items, as in the blocking call.
            Return CType(results(0),System.Guid())
        End Function
        
        ''' <summary>
        ''' Shorthand for the overload below with a Nothing state.
        ''' </summary>
        Public Overloads Sub VerifyEmailACHTransactionsAsync(ByVal SecurityToken As String, ByVal ACHGuid As System.Guid, ByVal TokenCredentials As AnswerComponents)
            Me.VerifyEmailACHTransactionsAsync(SecurityToken, ACHGuid, TokenCredentials, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the call without waiting. The Guid array arrives through
        ''' VerifyEmailACHTransactionsCompleted.
        ''' </summary>
        Public Overloads Sub VerifyEmailACHTransactionsAsync(ByVal SecurityToken As String, ByVal ACHGuid As System.Guid, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            If (Me.VerifyEmailACHTransactionsOperationCompleted Is Nothing) Then
                Me.VerifyEmailACHTransactionsOperationCompleted = AddressOf Me.OnVerifyEmailACHTransactionsOperationCompleted
            End If
            ' Sends the same three values as the blocking call.
            Me.InvokeAsync("VerifyEmailACHTransactions", New Object() {SecurityToken, ACHGuid, TokenCredentials}, Me.VerifyEmailACHTransactionsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs once for each finished VerifyEmailACHTransactionsAsync call.
        ''' </summary>
        Private Sub OnVerifyEmailACHTransactionsOperationCompleted(ByVal arg As Object)
            If (Not (Me.VerifyEmailACHTransactionsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Hands the Results array to this operation's event args type.
                RaiseEvent VerifyEmailACHTransactionsCompleted(Me, New VerifyEmailACHTransactionsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes the site code and a Guid reference, and returns one VerifyLockdownAchTransaction
        ''' value.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://deposits.example/Services/LockdownWeb/VerifyLockdownAchTransaction", RequestNamespace:="http://deposits.example/Services/LockdownWeb/", ResponseNamespace:="http://deposits.example/Services/LockdownWeb/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function VerifyLockdownAchTransaction(ByVal SecurityToken As String, ByVal SiteCode As String, ByVal GuidRef As System.Guid, ByVal TokenCredentials As AnswerComponents) As VerifyLockdownAchTransaction
            ' SecurityToken, SiteCode, GuidRef, then TokenCredentials. GuidRef is a value type and
            ' is always sent.
            Dim results() As Object = Me.Invoke("VerifyLockdownAchTransaction", New Object() {SecurityToken, SiteCode, GuidRef, TokenCredentials})
            ' Returns Nothing when the response carries no result element.
            Return CType(results(0),VerifyLockdownAchTransaction)
        End Function
        
        ''' <summary>
        ''' Takes the four request values, then the callback and state.
        ''' </summary>
        Public Function BeginVerifyLockdownAchTransaction(ByVal SecurityToken As String, ByVal SiteCode As String, ByVal GuidRef As System.Guid, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses the same four-value order as the blocking call.
            Return Me.BeginInvoke("VerifyLockdownAchTransaction", New Object() {SecurityToken, SiteCode, GuidRef, TokenCredentials}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes a BeginVerifyLockdownAchTransaction call and returns its single result.
        ''' </summary>
        Public Function EndVerifyLockdownAchTransaction(ByVal asyncResult As System.IAsyncResult) As VerifyLockdownAchTransaction
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),VerifyLockdownAchTransaction)
        End Function
        
        ''' <summary>
        ''' Shorthand for the overload below with a Nothing state.
        ''' </summary>
        Public Overloads Sub VerifyLockdownAchTransactionAsync(ByVal SecurityToken As String, ByVal SiteCode As String, ByVal GuidRef As System.Guid, ByVal TokenCredentials As AnswerComponents)
            Me.VerifyLockdownAchTransactionAsync(SecurityToken, SiteCode, GuidRef, TokenCredentials, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the call. VerifyLockdownAchTransactionCompleted reports the outcome.
        ''' </summary>
        Public Overloads Sub VerifyLockdownAchTransactionAsync(ByVal SecurityToken As String, ByVal SiteCode As String, ByVal GuidRef As System.Guid, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            If (Me.VerifyLockdownAchTransactionOperationCompleted Is Nothing) Then
                Me.VerifyLockdownAchTransactionOperationCompleted = AddressOf Me.OnVerifyLockdownAchTransactionOperationCompleted
            End If
            ' Sends the same four values in the blocking call's order.
            Me.InvokeAsync("VerifyLockdownAchTransaction", New Object() {SecurityToken, SiteCode, GuidRef, TokenCredentials}, Me.VerifyLockdownAchTransactionOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs once for each finished VerifyLockdownAchTransactionAsync call.
        ''' </summary>
        Private Sub OnVerifyLockdownAchTransactionOperationCompleted(ByVal arg As Object)
            If (Not (Me.VerifyLockdownAchTransactionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Builds VerifyLockdownAchTransactionCompletedEventArgs from the Results array and
                ' the completion state.
                RaiseEvent VerifyLockdownAchTransactionCompleted(Me, New VerifyLockdownAchTransactionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Returns every matching wsLockdownAchTransaction in a single response. The array may be
        ''' Nothing.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://deposits.example/Services/LockdownWeb/GetUnprocessedLockdownAchTransactions", RequestNamespace:="http://deposits.example/Services/LockdownWeb/", ResponseNamespace:="http://deposits.example/Services/LockdownWeb/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetUnprocessedLockdownAchTransactions(ByVal SecurityToken As String, ByVal SiteCode As String, ByVal TokenCredentials As AnswerComponents) As wsLockdownAchTransaction()
            ' Three values: SecurityToken, SiteCode, TokenCredentials. Both strings lead, so their
            ' order is fixed only by this array.
            Dim results() As Object = Me.Invoke("GetUnprocessedLockdownAchTransactions", New Object() {SecurityToken, SiteCode, TokenCredentials})
            ' Callers should test for Nothing before looping over the returned array.
            Return CType(results(0),wsLockdownAchTransaction())
        End Function
        
        ''' <summary>
        ''' Takes the three request values, then the callback and state.
        ''' </summary>
        Public Function BeginGetUnprocessedLockdownAchTransactions(ByVal SecurityToken As String, ByVal SiteCode As String, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses the same three-value order as the blocking call.
            Return Me.BeginInvoke("GetUnprocessedLockdownAchTransactions", New Object() {SecurityToken, SiteCode, TokenCredentials}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes a BeginGetUnprocessedLockdownAchTransactions call and returns slot 0 of its
        ''' results.
        ''' </summary>
        Public Function EndGetUnprocessedLockdownAchTransactions(ByVal asyncResult As System.IAsyncResult) As wsLockdownAchTransaction()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),wsLockdownAchTransaction())
        End Function
        
        ''' <summary>
        ''' Shorthand for the overload below with a Nothing state.
        ''' </summary>
        Public Overloads Sub GetUnprocessedLockdownAchTransactionsAsync(ByVal SecurityToken As String, ByVal SiteCode As String, ByVal TokenCredentials As AnswerComponents)
            Me.GetUnprocessedLockdownAchTransactionsAsync(SecurityToken, SiteCode, TokenCredentials, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the call and returns at once. GetUnprocessedLockdownAchTransactionsCompleted
        ''' reports the outcome.
        ''' </summary>
        Public Overloads Sub GetUnprocessedLockdownAchTransactionsAsync(ByVal SecurityToken As String, ByVal SiteCode As String, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            If (Me.GetUnprocessedLockdownAchTransactionsOperationCompleted Is Nothing) Then
                Me.GetUnprocessedLockdownAchTransactionsOperationCompleted = AddressOf Me.OnGetUnprocessedLockdownAchTransactionsOperationCompleted
            End If
            ' Sends the same three values as the blocking call.
            Me.InvokeAsync("GetUnprocessedLockdownAchTransactions", New Object() {SecurityToken, SiteCode, TokenCredentials}, Me.GetUnprocessedLockdownAchTransactionsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs once for each finished GetUnprocessedLockdownAchTransactionsAsync call.
        ''' </summary>
        Private Sub OnGetUnprocessedLockdownAchTransactionsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetUnprocessedLockdownAchTransactionsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the Results array into this operation's own event args type.
                RaiseEvent GetUnprocessedLockdownAchTransactionsCompleted(Me, New GetUnprocessedLockdownAchTransactionsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The action string is split across two lines and joined with &amp;. The joined text must
        ''' still equal the operation name exactly.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://deposits.example/Services/LockdownWeb/FacilityCanHandleResidentAndWebPriceDi"& _ 
            "fferences", RequestNamespace:="http://deposits.example/Services/LockdownWeb/", ResponseNamespace:="http://deposits.example/Services/LockdownWeb/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FacilityCanHandleResidentAndWebPriceDifferences(ByVal SecurityToken As String, ByVal EmailCodes() As String, ByVal TokenCredentials As AnswerComponents) As FeatureSupportedResult()
            ' EmailCodes is an array of String here, unlike GetSettingsForFeature, which takes a
            ' single Integer emailCode.
            Dim results() As Object = Me.Invoke("FacilityCanHandleResidentAndWebPriceDifferences", New Object() {SecurityToken, EmailCodes, TokenCredentials})
            ' Returns Nothing when the response carries no array.
            Return CType(results(0),FeatureSupportedResult())
        End Function
        
        ''' <summary>
        ''' Takes the three request values, then the callback and state.
        ''' </summary>
        Public Function BeginFacilityCanHandleResidentAndWebPriceDifferences(ByVal SecurityToken As String, ByVal EmailCodes() As String, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Here the operation name is written in one piece, unlike the split action in the
            ' attribute. Both must spell the same operation.
            Return Me.BeginInvoke("FacilityCanHandleResidentAndWebPriceDifferences", New Object() {SecurityToken, EmailCodes, TokenCredentials}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes a BeginFacilityCanHandleResidentAndWebPriceDifferences call and returns its
        ''' FeatureSupportedResult array.
        ''' </summary>
        Public Function EndFacilityCanHandleResidentAndWebPriceDifferences(ByVal asyncResult As System.IAsyncResult) As FeatureSupportedResult()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),FeatureSupportedResult())
        End Function
        
        ''' <summary>
        ''' Shorthand for the overload below with a Nothing state.
        ''' </summary>
        Public Overloads Sub FacilityCanHandleResidentAndWebPriceDifferencesAsync(ByVal SecurityToken As String, ByVal EmailCodes() As String, ByVal TokenCredentials As AnswerComponents)
            Me.FacilityCanHandleResidentAndWebPriceDifferencesAsync(SecurityToken, EmailCodes, TokenCredentials, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the call without blocking.
        ''' FacilityCanHandleResidentAndWebPriceDifferencesCompleted reports the outcome.
        ''' </summary>
        Public Overloads Sub FacilityCanHandleResidentAndWebPriceDifferencesAsync(ByVal SecurityToken As String, ByVal EmailCodes() As String, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            If (Me.FacilityCanHandleResidentAndWebPriceDifferencesOperationCompleted Is Nothing) Then
                Me.FacilityCanHandleResidentAndWebPriceDifferencesOperationCompleted = AddressOf Me.OnFacilityCanHandleResidentAndWebPriceDifferencesOperationCompleted
            End If
            ' Sends the same three values as the blocking call.
            Me.InvokeAsync("FacilityCanHandleResidentAndWebPriceDifferences", New Object() {SecurityToken, EmailCodes, TokenCredentials}, Me.FacilityCanHandleResidentAndWebPriceDifferencesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs once for each finished FacilityCanHandleResidentAndWebPriceDifferencesAsync call.
        ''' </summary>
        Private Sub OnFacilityCanHandleResidentAndWebPriceDifferencesOperationCompleted(ByVal arg As Object)
            If (Not (Me.FacilityCanHandleResidentAndWebPriceDifferencesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the Results array in this operation's event args rather than in those of
                ' FacilityCanHandleFeature.
                RaiseEvent FacilityCanHandleResidentAndWebPriceDifferencesCompleted(Me, New FacilityCanHandleResidentAndWebPriceDifferencesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This operation takes no TokenCredentials, so its request carries only three elements.
        ''' Adding one here without the service expecting it would change the request.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://deposits.example/Services/LockdownWeb/FacilityCanHandleFeature", RequestNamespace:="http://deposits.example/Services/LockdownWeb/", ResponseNamespace:="http://deposits.example/Services/LockdownWeb/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FacilityCanHandleFeature(ByVal SecurityToken As String, ByVal EmailCodes() As String, ByVal FeatureNames() As String) As FeatureSupportedResult()
            ' The object array holds exactly three values, matching the three parameters.
            Dim results() As Object = Me.Invoke("FacilityCanHandleFeature", New Object() {SecurityToken, EmailCodes, FeatureNames})
            ' Returns Nothing when the response carries no array.
            Return CType(results(0),FeatureSupportedResult())
        End Function
        
        ''' <summary>
        ''' Takes three request values, with no TokenCredentials, then the callback and state.
        ''' </summary>
        Public Function BeginFacilityCanHandleFeature(ByVal SecurityToken As String, ByVal EmailCodes() As String, ByVal FeatureNames() As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' EmailCodes and FeatureNames are both String arrays at indexes 1 and 2, so swapping
            ' them here would compile and send each list under the other element name.
            Return Me.BeginInvoke("FacilityCanHandleFeature", New Object() {SecurityToken, EmailCodes, FeatureNames}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes a BeginFacilityCanHandleFeature call. Its result type is the same as that of
        ''' the price-differences operation.
        ''' </summary>
        Public Function EndFacilityCanHandleFeature(ByVal asyncResult As System.IAsyncResult) As FeatureSupportedResult()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),FeatureSupportedResult())
        End Function
        
        ''' <summary>
        ''' Shorthand for the overload below with a Nothing state.
        ''' </summary>
        Public Overloads Sub FacilityCanHandleFeatureAsync(ByVal SecurityToken As String, ByVal EmailCodes() As String, ByVal FeatureNames() As String)
            Me.FacilityCanHandleFeatureAsync(SecurityToken, EmailCodes, FeatureNames, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the call. FacilityCanHandleFeatureCompleted reports the outcome.
        ''' </summary>
        Public Overloads Sub FacilityCanHandleFeatureAsync(ByVal SecurityToken As String, ByVal EmailCodes() As String, ByVal FeatureNames() As String, ByVal userState As Object)
            If (Me.FacilityCanHandleFeatureOperationCompleted Is Nothing) Then
                Me.FacilityCanHandleFeatureOperationCompleted = AddressOf Me.OnFacilityCanHandleFeatureOperationCompleted
            End If
            ' Sends the same three values as the blocking call.
            Me.InvokeAsync("FacilityCanHandleFeature", New Object() {SecurityToken, EmailCodes, FeatureNames}, Me.FacilityCanHandleFeatureOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs once for each finished FacilityCanHandleFeatureAsync call.
        ''' </summary>
        Private Sub OnFacilityCanHandleFeatureOperationCompleted(ByVal arg As Object)
            If (Not (Me.FacilityCanHandleFeatureCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the Results array and completion state on to this operation's own event
                ' args type.
                RaiseEvent FacilityCanHandleFeatureCompleted(Me, New FacilityCanHandleFeatureCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes the same three parameters as GetActiveFacilities, but returns
        ''' GetVendingMachinesResult items.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://deposits.example/Services/LockdownWeb/GetVendingMachines", RequestNamespace:="http://deposits.example/Services/LockdownWeb/", ResponseNamespace:="http://deposits.example/Services/LockdownWeb/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetVendingMachines(ByVal SecurityToken As String, ByVal EmailCodes() As String, ByVal TokenCredentials As AnswerComponents) As GetVendingMachinesResult()
            ' SecurityToken, then the EmailCodes array, then TokenCredentials, the same layout as
            ' GetActiveFacilities.
            Dim results() As Object = Me.Invoke("GetVendingMachines", New Object() {SecurityToken, EmailCodes, TokenCredentials})
            ' Returns Nothing when the response carries no array.
            Return CType(results(0),GetVendingMachinesResult())
        End Function
        
        ''' <summary>
        ''' Takes the three request values, then the callback and state.
        ''' </summary>
        Public Function BeginGetVendingMachines(ByVal SecurityToken As String, ByVal EmailCodes() As String, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The operation name is the only thing that separates this request from
            ' BeginGetActiveFacilities.
            Return Me.BeginInvoke("GetVendingMachines", New Object() {SecurityToken, EmailCodes, TokenCredentials}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes a BeginGetVendingMachines call and returns its GetVendingMachinesResult array.
        ''' </summary>
        Public Function EndGetVendingMachines(ByVal asyncResult As System.IAsyncResult) As GetVendingMachinesResult()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),GetVendingMachinesResult())
        End Function
        
        ''' <summary>
        ''' Shorthand for the overload below with a Nothing state.
        ''' </summary>
        Public Overloads Sub GetVendingMachinesAsync(ByVal SecurityToken As String, ByVal EmailCodes() As String, ByVal TokenCredentials As AnswerComponents)
            Me.GetVendingMachinesAsync(SecurityToken, EmailCodes, TokenCredentials, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the call and returns at once. GetVendingMachinesCompleted reports the outcome.
        ''' </summary>
        Public Overloads Sub GetVendingMachinesAsync(ByVal SecurityToken As String, ByVal EmailCodes() As String, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            If (Me.GetVendingMachinesOperationCompleted Is Nothing) Then
                Me.GetVendingMachinesOperationCompleted = AddressOf Me.OnGetVendingMachinesOperationCompleted
            End If
            ' Sends the same three values as the blocking call.
            Me.InvokeAsync("GetVendingMachines", New Object() {SecurityToken, EmailCodes, TokenCredentials}, Me.GetVendingMachinesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs once for each finished GetVendingMachinesAsync call.
        ''' </summary>
        Private Sub OnGetVendingMachinesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetVendingMachinesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Hands the Results array to GetVendingMachinesCompletedEventArgs.
                RaiseEvent GetVendingMachinesCompleted(Me, New GetVendingMachinesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Returns WebFacility items for the given email codes. The array may be Nothing.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://deposits.example/Services/LockdownWeb/GetActiveFacilities", RequestNamespace:="http://deposits.example/Services/LockdownWeb/", ResponseNamespace:="http://deposits.example/Services/LockdownWeb/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetActiveFacilities(ByVal SecurityToken As String, ByVal EmailCodes() As String, ByVal TokenCredentials As AnswerComponents) As WebFacility()
            ' Same three values as GetVendingMachines. Only the name "GetActiveFacilities" picks
            ' this operation.
            Dim results() As Object = Me.Invoke("GetActiveFacilities", New Object() {SecurityToken, EmailCodes, TokenCredentials})
            ' Returns Nothing when the response carries no WebFacility array.
            Return CType(results(0),WebFacility())
        End Function
        
        ''' <summary>
        ''' Takes the three request values, then the callback and state.
        ''' </summary>
        Public Function BeginGetActiveFacilities(ByVal SecurityToken As String, ByVal EmailCodes() As String, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses the same three-value order as the blocking call.
            Return Me.BeginInvoke("GetActiveFacilities", New Object() {SecurityToken, EmailCodes, TokenCredentials}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes a BeginGetActiveFacilities call. A failure is rethrown before the cast.
        ''' </summary>
        Public Function EndGetActiveFacilities(ByVal asyncResult As System.IAsyncResult) As WebFacility()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),WebFacility())
        End Function
        
        ''' <summary>
        ''' Shorthand for the overload below with a Nothing state.
        ''' </summary>
        Public Overloads Sub GetActiveFacilitiesAsync(ByVal SecurityToken As String, ByVal EmailCodes() As String, ByVal TokenCredentials As AnswerComponents)
            Me.GetActiveFacilitiesAsync(SecurityToken, EmailCodes, TokenCredentials, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the call without blocking. GetActiveFacilitiesCompleted reports the outcome.
        ''' </summary>
        Public Overloads Sub GetActiveFacilitiesAsync(ByVal SecurityToken As String, ByVal EmailCodes() As String, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            If (Me.GetActiveFacilitiesOperationCompleted Is Nothing) Then
                Me.GetActiveFacilitiesOperationCompleted = AddressOf Me.OnGetActiveFacilitiesOperationCompleted
            End If
            ' Sends the same three values as the blocking call.
            Me.InvokeAsync("GetActiveFacilities", New Object() {SecurityToken, EmailCodes, TokenCredentials}, Me.GetActiveFacilitiesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs once for each finished GetActiveFacilitiesAsync call.
        ''' </summary>
        Private Sub OnGetActiveFacilitiesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetActiveFacilitiesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Builds GetActiveFacilitiesCompletedEventArgs from the Results array and the
                ' completion state.
                RaiseEvent GetActiveFacilitiesCompleted(Me, New GetActiveFacilitiesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' EmailCode is a single String here, not an array. The result is a String array that may
        ''' be Nothing.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://deposits.example/Services/LockdownWeb/GetLoadBalanceIPs", RequestNamespace:="http://deposits.example/Services/LockdownWeb/", ResponseNamespace:="http://deposits.example/Services/LockdownWeb/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetLoadBalanceIPs(ByVal SecurityToken As String, ByVal EmailCode As String, ByVal TokenCredentials As AnswerComponents) As String()
            ' Three values. EmailCode at index 1 is a single String, where the facility operations
            ' take an array.
            Dim results() As Object = Me.Invoke("GetLoadBalanceIPs", New Object() {SecurityToken, EmailCode, TokenCredentials})
            ' Returns Nothing when no String array came back.
            Return CType(results(0),String())
        End Function
        
        ''' <summary>
        ''' Takes the three request values, then the callback and state.
        ''' </summary>
        Public Function BeginGetLoadBalanceIPs(ByVal SecurityToken As String, ByVal EmailCode As String, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses the same three-value order as the blocking call.
            Return Me.BeginInvoke("GetLoadBalanceIPs", New Object() {SecurityToken, EmailCode, TokenCredentials}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes a BeginGetLoadBalanceIPs call. An IAsyncResult from
        ''' BeginGetLoadBalanceIPsByServiceType would also pass this cast, since both return String
        ''' arrays.
        ''' </summary>
        Public Function EndGetLoadBalanceIPs(ByVal asyncResult As System.IAsyncResult) As String()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String())
        End Function
        
        ''' <summary>
        ''' Shorthand for the overload below with a Nothing state.
        ''' </summary>
        Public Overloads Sub GetLoadBalanceIPsAsync(ByVal SecurityToken As String, ByVal EmailCode As String, ByVal TokenCredentials As AnswerComponents)
            Me.GetLoadBalanceIPsAsync(SecurityToken, EmailCode, TokenCredentials, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the call. GetLoadBalanceIPsCompleted reports the outcome.
        ''' </summary>
        Public Overloads Sub GetLoadBalanceIPsAsync(ByVal SecurityToken As String, ByVal EmailCode As String, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            If (Me.GetLoadBalanceIPsOperationCompleted Is Nothing) Then
                Me.GetLoadBalanceIPsOperationCompleted = AddressOf Me.OnGetLoadBalanceIPsOperationCompleted
            End If
            ' Sends the same three values as the blocking call.
            Me.InvokeAsync("GetLoadBalanceIPs", New Object() {SecurityToken, EmailCode, TokenCredentials}, Me.GetLoadBalanceIPsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs once for each finished GetLoadBalanceIPsAsync call.
        ''' </summary>
        Private Sub OnGetLoadBalanceIPsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetLoadBalanceIPsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the Results array into this operation's own event args type.
                RaiseEvent GetLoadBalanceIPsCompleted(Me, New GetLoadBalanceIPsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The enum value Type is sent as text rather than as a number, so renaming or reordering
        ''' ServiceTypes members changes what the service receives.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://deposits.example/Services/LockdownWeb/GetLoadBalanceIPsByServiceType", RequestNamespace:="http://deposits.example/Services/LockdownWeb/", ResponseNamespace:="http://deposits.example/Services/LockdownWeb/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetLoadBalanceIPsByServiceType(ByVal SecurityToken As String, ByVal EmailCode As String, ByVal Type As ServiceTypes, ByVal TokenCredentials As AnswerComponents) As String()
            ' Four values. Type at index 2 adds the ServiceTypes member to the request that
            ' GetLoadBalanceIPs sends.
            Dim results() As Object = Me.Invoke("GetLoadBalanceIPsByServiceType", New Object() {SecurityToken, EmailCode, Type, TokenCredentials})
            ' Returns Nothing when no String array came back.
            Return CType(results(0),String())
        End Function
        
        ''' <summary>
        ''' Takes the four request values, then the callback and state.
        ''' </summary>
        Public Function BeginGetLoadBalanceIPsByServiceType(ByVal SecurityToken As String, ByVal EmailCode As String, ByVal Type As ServiceTypes, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses the same four-value order as the blocking call. The enum is boxed into the
            ' array as it is.
            Return Me.BeginInvoke("GetLoadBalanceIPsByServiceType", New Object() {SecurityToken, EmailCode, Type, TokenCredentials}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes a BeginGetLoadBalanceIPsByServiceType call and returns slot 0 of its results.
        ''' </summary>
        Public Function EndGetLoadBalanceIPsByServiceType(ByVal asyncResult As System.IAsyncResult) As String()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String())
        End Function
        
        ''' <summary>
        ''' Shorthand for the overload below with a Nothing state.
        ''' </summary>
        Public Overloads Sub GetLoadBalanceIPsByServiceTypeAsync(ByVal SecurityToken As String, ByVal EmailCode As String, ByVal Type As ServiceTypes, ByVal TokenCredentials As AnswerComponents)
            Me.GetLoadBalanceIPsByServiceTypeAsync(SecurityToken, EmailCode, Type, TokenCredentials, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the call without blocking. GetLoadBalanceIPsByServiceTypeCompleted reports the
        ''' outcome.
        ''' </summary>
        Public Overloads Sub GetLoadBalanceIPsByServiceTypeAsync(ByVal SecurityToken As String, ByVal EmailCode As String, ByVal Type As ServiceTypes, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            If (Me.GetLoadBalanceIPsByServiceTypeOperationCompleted Is Nothing) Then
                Me.GetLoadBalanceIPsByServiceTypeOperationCompleted = AddressOf Me.OnGetLoadBalanceIPsByServiceTypeOperationCompleted
            End If
            ' Sends the same four values as the blocking call.
            Me.InvokeAsync("GetLoadBalanceIPsByServiceType", New Object() {SecurityToken, EmailCode, Type, TokenCredentials}, Me.GetLoadBalanceIPsByServiceTypeOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs once for each finished GetLoadBalanceIPsByServiceTypeAsync call.
        ''' </summary>
        Private Sub OnGetLoadBalanceIPsByServiceTypeOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetLoadBalanceIPsByServiceTypeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Hands the Results array to this operation's event args type.
                RaiseEvent GetLoadBalanceIPsByServiceTypeCompleted(Me, New GetLoadBalanceIPsByServiceTypeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The parameter names start in lower case, and XML element names are case sensitive, so
        ''' encryptedAnswer and emailCode must keep this exact spelling. emailCode is an Integer
        ''' here, and no SecurityToken or TokenCredentials is sent.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://deposits.example/Services/LockdownWeb/GetSettingsForFeature", RequestNamespace:="http://deposits.example/Services/LockdownWeb/", ResponseNamespace:="http://deposits.example/Services/LockdownWeb/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetSettingsForFeature(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal Feature As Features) As FeatureSettingsResponse
            ' The Feature enum is written as text, like ServiceTypes above.
            Dim results() As Object = Me.Invoke("GetSettingsForFeature", New Object() {encryptedAnswer, emailCode, Feature})
            ' Returns Nothing when the response carries no FeatureSettingsResponse element.
            Return CType(results(0),FeatureSettingsResponse)
        End Function
        
        ''' <summary>
        ''' Takes encryptedAnswer, emailCode and Feature, then the callback and state. No token is
        ''' part of this request.
        ''' </summary>
        Public Function BeginGetSettingsForFeature(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal Feature As Features, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses the same three-value order as the blocking call. emailCode is an Integer and is
            ' always sent.
            Return Me.BeginInvoke("GetSettingsForFeature", New Object() {encryptedAnswer, emailCode, Feature}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes a BeginGetSettingsForFeature call. A failure is rethrown before the cast.
        ''' </summary>
        Public Function EndGetSettingsForFeature(ByVal asyncResult As System.IAsyncResult) As FeatureSettingsResponse
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),FeatureSettingsResponse)
        End Function
        
        ''' <summary>
        ''' Shorthand for the overload below with a Nothing state.
        ''' </summary>
        Public Overloads Sub GetSettingsForFeatureAsync(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal Feature As Features)
            Me.GetSettingsForFeatureAsync(encryptedAnswer, emailCode, Feature, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the call. GetSettingsForFeatureCompleted reports the outcome.
        ''' </summary>
        Public Overloads Sub GetSettingsForFeatureAsync(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal Feature As Features, ByVal userState As Object)
            If (Me.GetSettingsForFeatureOperationCompleted Is Nothing) Then
                Me.GetSettingsForFeatureOperationCompleted = AddressOf Me.OnGetSettingsForFeatureOperationCompleted
            End If
            ' Sends the same three values as the blocking call.
            Me.InvokeAsync("GetSettingsForFeature", New Object() {encryptedAnswer, emailCode, Feature}, Me.GetSettingsForFeatureOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs once for each finished GetSettingsForFeatureAsync call.
        ''' </summary>
        Private Sub OnGetSettingsForFeatureOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetSettingsForFeatureCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Builds GetSettingsForFeatureCompletedEventArgs from the Results array and the
                ' completion state.
                RaiseEvent GetSettingsForFeatureCompleted(Me, New GetSettingsForFeatureCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' EncryptedPayload is forwarded exactly as given. No encryption or decoding happens in
        ''' this class.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://deposits.example/Services/LockdownWeb/VerifyLockdownAccessCredentials", RequestNamespace:="http://deposits.example/Services/LockdownWeb/", ResponseNamespace:="http://deposits.example/Services/LockdownWeb/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function VerifyLockdownAccessCredentials(ByVal SecurityToken As String, ByVal EmailCode As String, ByVal EncryptedPayload As String, ByVal TokenCredentials As AnswerComponents) As LockdownCredentialResponse
            ' EmailCode at index 1 and EncryptedPayload at index 2 are both String, so this array
            ' alone fixes which value lands in which element.
            Dim results() As Object = Me.Invoke("VerifyLockdownAccessCredentials", New Object() {SecurityToken, EmailCode, EncryptedPayload, TokenCredentials})
            ' The result may be Nothing if the service returns no LockdownCredentialResponse
            ' element.
            Return CType(results(0),LockdownCredentialResponse)
        End Function
        
        ''' <summary>
        ''' Takes the four request values, then the callback and state.
        ''' </summary>
        Public Function BeginVerifyLockdownAccessCredentials(ByVal SecurityToken As String, ByVal EmailCode As String, ByVal EncryptedPayload As String, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses the same four-value order as the blocking call.
            Return Me.BeginInvoke("VerifyLockdownAccessCredentials", New Object() {SecurityToken, EmailCode, EncryptedPayload, TokenCredentials}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes a BeginVerifyLockdownAccessCredentials call and returns its
        ''' LockdownCredentialResponse, or Nothing.
        ''' </summary>
        Public Function EndVerifyLockdownAccessCredentials(ByVal asyncResult As System.IAsyncResult) As LockdownCredentialResponse
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),LockdownCredentialResponse)
        End Function
        
        ''' <summary>
        ''' Shorthand for the overload below with a Nothing state.
        ''' </summary>
        Public Overloads Sub VerifyLockdownAccessCredentialsAsync(ByVal SecurityToken As String, ByVal EmailCode As String, ByVal EncryptedPayload As String, ByVal TokenCredentials As AnswerComponents)
            Me.VerifyLockdownAccessCredentialsAsync(SecurityToken, EmailCode, EncryptedPayload, TokenCredentials, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the call and returns at once. VerifyLockdownAccessCredentialsCompleted reports
        ''' the outcome.
        ''' </summary>
        Public Overloads Sub VerifyLockdownAccessCredentialsAsync(ByVal SecurityToken As String, ByVal EmailCode As String, ByVal EncryptedPayload As String, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            If (Me.VerifyLockdownAccessCredentialsOperationCompleted Is Nothing) Then
                Me.VerifyLockdownAccessCredentialsOperationCompleted = AddressOf Me.OnVerifyLockdownAccessCredentialsOperationCompleted
            End If
            ' Sends the same four values as the blocking call.
            Me.InvokeAsync("VerifyLockdownAccessCredentials", New Object() {SecurityToken, EmailCode, EncryptedPayload, TokenCredentials}, Me.VerifyLockdownAccessCredentialsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs once for each finished VerifyLockdownAccessCredentialsAsync call.
        ''' </summary>
        Private Sub OnVerifyLockdownAccessCredentialsOperationCompleted(ByVal arg As Object)
            If (Not (Me.VerifyLockdownAccessCredentialsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the Results array on, paired with that call's Error, Cancelled flag and
                ' state.
                RaiseEvent VerifyLockdownAccessCredentialsCompleted(Me, New VerifyLockdownAccessCredentialsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The JWT string is forwarded as given. No parsing or signature check happens here.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://deposits.example/Services/LockdownWeb/VerifyPinAccess", RequestNamespace:="http://deposits.example/Services/LockdownWeb/", ResponseNamespace:="http://deposits.example/Services/LockdownWeb/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function VerifyPinAccess(ByVal SecurityToken As String, ByVal EmailCode As String, ByVal JWT As String, ByVal TokenCredentials As AnswerComponents) As wsUpdateLockdownVersionResponse
            ' Four values: SecurityToken, EmailCode, JWT, then TokenCredentials. All three leading
            ' values are String and would swap without any compile error.
            Dim results() As Object = Me.Invoke("VerifyPinAccess", New Object() {SecurityToken, EmailCode, JWT, TokenCredentials})
            ' Same result type as the upload operations. Returns Nothing when the element is
            ' absent.
            Return CType(results(0),wsUpdateLockdownVersionResponse)
        End Function
        
        ''' <summary>
        ''' Takes the four request values, then the callback and state.
        ''' </summary>
        Public Function BeginVerifyPinAccess(ByVal SecurityToken As String, ByVal EmailCode As String, ByVal JWT As String, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses the same four-value order as the blocking call.
            Return Me.BeginInvoke("VerifyPinAccess", New Object() {SecurityToken, EmailCode, JWT, TokenCredentials}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes a BeginVerifyPinAccess call. An IAsyncResult from one of the upload Begin
        ''' methods would also pass this cast, because they share the result type.
        ''' </summary>
        Public Function EndVerifyPinAccess(ByVal asyncResult As System.IAsyncResult) As wsUpdateLockdownVersionResponse
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),wsUpdateLockdownVersionResponse)
        End Function
        
        ''' <summary>
        ''' Shorthand for the overload below with a Nothing state.
        ''' </summary>
        Public Overloads Sub VerifyPinAccessAsync(ByVal SecurityToken As String, ByVal EmailCode As String, ByVal JWT As String, ByVal TokenCredentials As AnswerComponents)
            Me.VerifyPinAccessAsync(SecurityToken, EmailCode, JWT, TokenCredentials, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the call without blocking. VerifyPinAccessCompleted reports the outcome.
        ''' </summary>
        Public Overloads Sub VerifyPinAccessAsync(ByVal SecurityToken As String, ByVal EmailCode As String, ByVal JWT As String, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            If (Me.VerifyPinAccessOperationCompleted Is Nothing) Then
                Me.VerifyPinAccessOperationCompleted = AddressOf Me.OnVerifyPinAccessOperationCompleted
            End If
            ' Sends the same four values as the blocking call.
            Me.InvokeAsync("VerifyPinAccess", New Object() {SecurityToken, EmailCode, JWT, TokenCredentials}, Me.VerifyPinAccessOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs once for each finished VerifyPinAccessAsync call.
        ''' </summary>
        Private Sub OnVerifyPinAccessOperationCompleted(ByVal arg As Object)
            If (Not (Me.VerifyPinAccessCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Builds VerifyPinAccessCompletedEventArgs from the Results array and the
                ' completion state.
                RaiseEvent VerifyPinAccessCompleted(Me, New VerifyPinAccessCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Forwards to the base class. A pending call cancelled this way still raises its Completed
        ''' event, with Cancelled set to True. Calls started with a Nothing userState cannot be
        ''' singled out here.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Because this is Shadows rather than Overrides, a call through a base-class reference
            ' goes straight to the base method. Both routes end in the same base call.
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Treats an address as local only when its host name is "localhost" in any letter case and
        ''' its port is 1024 or above. Example: host localhost on port 8080 gives True. The same
        ''' host on the default HTTP port gives False, because Uri reports port 80. A numeric
        ''' loopback host also gives False, because the host is compared as text, not resolved.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing returns False here, so an unset address is treated as remote and no Uri is
            ' built from it.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                ' An address of Nothing therefore never counts as local. In the Url setter, this
                ' makes the first test fail when the old address is unset, and the third test pass
                ' when the new one is.
                Return false
            End If
            ' New Uri throws UriFormatException for a relative or malformed string. Nothing here
            ' catches it, so the exception reaches whoever called the constructor or the Url
            ' setter.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Both tests must pass. A high port on another host, or localhost on a low port,
            ' counts as remote.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                ' Example: localhost on port 1024 returns True here, and on port 1023 returns
                ' False. An https address with no port reports 443, which is below 1024, so it
                ' counts as remote.
                Return true
            End If
            ' Reached for any parsed address that fails either test, including any host other than
            ' the literal text localhost.
            Return false
        End Function
    End Class
    
End Namespace
