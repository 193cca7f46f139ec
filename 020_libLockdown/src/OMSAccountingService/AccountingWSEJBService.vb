' Client proxy that sends SOAP document-literal requests over HTTP to a remote accounting service.
' The service's operations post transactions, read balances, settings, history and transaction
' status, and update balances. Each operation comes in three styles built on the base protocol: a
' blocking method over Invoke, a Begin/End pair over BeginInvoke and EndInvoke, and an Async
' method over InvokeAsync whose private completion callback raises a matching Completed event. In
' every style the message is defined by the operation name string, the order of the argument array
' and the serialization attributes on the blocking method, and the typed response is the first
' element of the returned object array. The constructor takes the endpoint from application
' settings and turns on default credentials for a localhost URL on port 1024 or above, and a
' private flag shared by the shadowing Url and UseDefaultCredentials setters then decides whether
' a later Url change may turn those credentials off again.
Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace OMSAccountingService
    
    ''' <summary>
    ''' The binding namespace here and in every method attribute qualifies the request and response
    ''' wrappers, so all of them must stay identical. The XmlInclude makes baseRequest known to the
    ''' serializer for all operations, so request objects of that type can be written.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="AccountingWSEJBServiceSoapBinding", [Namespace]:="http://ejb.interfaceapi.oms.tnt.dordero.com/"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(baseRequest))>  _
    Public Class AccountingWSEJBService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Each operation has one completion callback, created on its first async call and reused
        ''' for every later one on this instance. All pending calls of an operation share it, and
        ''' only the userState in the completion arguments tells them apart.
        ''' </summary>
        Private getAccountHistoryByPCPOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Only the userState overload of postInmateTransactionWithAddressAsync writes this field.
        ''' An instance used only through the blocking or Begin/End forms leaves it Nothing, because
        ''' those paths pass no SendOrPostCallback to the base class.
        ''' </summary>
        Private postInmateTransactionWithAddressOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Bound to OnupdateAccountBalanceOperationCompleted on first use. The check and the
        ''' assignment in updateAccountBalanceAsync are two separate steps, so two threads starting
        ''' the first call together may both assign it. Each one assigns a delegate to the same
        ''' method on the same instance, so either result behaves the same.
        ''' </summary>
        Private updateAccountBalanceOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The delegate is bound to this instance. A completion of getAllAccountBalances therefore
        ''' raises the event only on the proxy whose getAllAccountBalancesAsync started the call,
        ''' even when several proxies exist side by side.
        ''' </summary>
        Private getAllAccountBalancesOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Once assigned it is never cleared or replaced. Pointing it at another handler in
        ''' postInmateTransactionByPinAsync would redirect every later completion of that operation
        ''' on this instance.
        ''' </summary>
        Private postInmateTransactionByPinOperationCompleted As System.Threading.SendOrPostCallback
        
        Private getAccountBalanceOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The field, its handler and the event form one chain. getAccountHistoryByPinAsync refers
        ''' to the handler by AddressOf, and the handler tests the event's backing delegate by name,
        ''' so renaming one link means renaming the others.
        ''' </summary>
        Private getAccountHistoryByPinOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Kept apart from the delegate for getAccountSettings, so the PIN-based and system-based
        ''' settings lookups raise different events even when both are pending on one instance.
        ''' </summary>
        Private getAccountSettingsByPinOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Separate from the updateAccountBalance delegate. The two operations take different
        ''' request types and raise different events, and sharing one field would hand completions
        ''' of one operation to the other's handler.
        ''' </summary>
        Private updateAccountBalance2OperationCompleted As System.Threading.SendOrPostCallback
        
        Private postInmateTransactionByPinWithAddressOperationCompleted As System.Threading.SendOrPostCallback
        
        Private getAccountSettingsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion delegate for the PCP posting that carries a depositor but no address. The Pin
        ''' posting with a depositor has its own field and event.
        ''' </summary>
        Private postInmateTransactionByPCPWithDepfromOperationCompleted As System.Threading.SendOrPostCallback
        
        Private postInmateTransactionByPCPWithAddressOperationCompleted As System.Threading.SendOrPostCallback
        
        Private postInmateTransactionWithDepfromOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' getTransactionStatus has its own callback, like every other operation. A status query
        ''' and the posting it follows therefore complete through different events.
        ''' </summary>
        Private getTransactionStatusOperationCompleted As System.Threading.SendOrPostCallback
        
        Private postInmateTransactionByPinWithDepfromOperationCompleted As System.Threading.SendOrPostCallback
        
        Private getAccountHistoryOperationCompleted As System.Threading.SendOrPostCallback
        
        Private postInmateTransactionByPCPOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Last of the per-operation callback fields. Each one is read and written only inside the
        ''' Async method of its own operation.
        ''' </summary>
        Private postInmateTransactionOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True means the caller chose UseDefaultCredentials. False means it was only switched on
        ''' because the configured URL is a local high-port server. Only the False case lets a later
        ''' Url change turn default credentials back off.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' The setting is read once, here. An existing instance does not follow later changes to
        ''' the setting; its endpoint changes only through the Url property.
        ''' </summary>
        Public Sub New()
            ' The base constructor runs first, so MyBase.Url and MyBase.UseDefaultCredentials
            ' exist before the shadowing setters read and write them.
            MyBase.New
            ' The assignment runs through the shadowing Url setter, which looks at the previous
            ' base URL before replacing it. The address comes from application settings, not from
            ' code.
            Me.Url = Global.libLockdown.Settings.Default.libLockdown_OMSAccountingService_AccountingWSEJBService
            ' A configured URL that is not absolute makes System.Uri throw inside this check, so
            ' construction fails on a malformed setting.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' The property is set through the shadowing setter, which marks the choice as
                ' explicit. The next line must stay after this one so the flag ends up False. If
                ' the two lines were swapped, the flag would stay True and the Url setter could
                ' never clear these credentials.
                Me.UseDefaultCredentials = true
                ' In this class only the Url setter reads this flag, and it can switch credentials
                ' off only while the flag is False. For example, after this branch, assigning
                ' Nothing to Url also clears UseDefaultCredentials, because
                ' IsLocalFileSystemWebService returns False for Nothing.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For any other URL the base default for credentials is kept, but it is treated as
                ' the caller's choice, so later Url changes leave it alone.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows, not Overrides. Code that holds this instance as SoapHttpClientProtocol sets the
        ''' base Url directly and skips the credential adjustment below.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                ' Reads straight through to the base property. The shadowing adds behaviour only
                ' on assignment.
                Return MyBase.Url
            End Get
            Set
                ' Default credentials are switched off only when all three conditions hold: the
                ' current base URL is local, the credentials were only switched on by the
                ' constructor, and the new URL is not local. For example, an instance built with a
                ' localhost URL on port 8080 and then pointed at another host ends up with
                ' UseDefaultCredentials False. The old base URL is read before it is replaced, so
                ' this check must run before the assignment below.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' This writes the base property directly so the flag stays False. Going
                    ' through Me.UseDefaultCredentials would mark the choice as explicit.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The value is parsed by the local check above only when the first two conditions
                ' hold. A malformed value is therefore rejected by this setter only on an instance
                ' whose current URL is local and whose credentials were set implicitly; otherwise
                ' it is stored as given. This setter only ever turns credentials off, so pointing
                ' Url back at localhost later does not turn them on again. Only the constructor
                ' sets them to True.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows, like Url. An assignment made through a SoapHttpClientProtocol reference changes
        ''' the base value but leaves the flag alone, so a later Url change may still clear
        ''' credentials that the caller set that way.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Any assignment, True or False, counts as explicit. From then on the Url setter
                ' never changes credentials on this instance.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Completion events are raised through the SynchronizationContext that was current when
        ''' the matching Async method was called. In a UI application handlers therefore run on the
        ''' UI thread; with no context they run on a pool thread.
        ''' </summary>
        Public Event getAccountHistoryByPCPCompleted As getAccountHistoryByPCPCompletedEventHandler
        
        ''' <summary>
        ''' Raised only from OnpostInmateTransactionWithAddressOperationCompleted, so only calls
        ''' started through postInmateTransactionWithAddressAsync report here. The blocking and
        ''' Begin/End forms never raise it.
        ''' </summary>
        Public Event postInmateTransactionWithAddressCompleted As postInmateTransactionWithAddressCompletedEventHandler
        
        ''' <summary>
        ''' The handler list is read only when a completion arrives. A handler attached after
        ''' updateAccountBalanceAsync was called still receives that call's outcome.
        ''' </summary>
        Public Event updateAccountBalanceCompleted As updateAccountBalanceCompletedEventHandler
        
        ''' <summary>
        ''' If the last handler is removed before a getAllAccountBalances call completes, that
        ''' call's result is dropped, because the proxy keeps no other copy of it.
        ''' </summary>
        Public Event getAllAccountBalancesCompleted As getAllAccountBalancesCompletedEventHandler
        
        ''' <summary>
        ''' Handlers run one after another in the order they were attached. An exception thrown by
        ''' one leaves RaiseEvent, and the handlers attached after it do not run for that
        ''' completion.
        ''' </summary>
        Public Event postInmateTransactionByPinCompleted As postInmateTransactionByPinCompletedEventHandler
        
        Public Event getAccountBalanceCompleted As getAccountBalanceCompletedEventHandler
        
        ''' <summary>
        ''' Reports only PIN-based history lookups. getAccountHistoryAsync and
        ''' getAccountHistoryByPCPAsync complete through their own events, so a handler here never
        ''' sees their results.
        ''' </summary>
        Public Event getAccountHistoryByPinCompleted As getAccountHistoryByPinCompletedEventHandler
        
        ''' <summary>
        ''' RaiseEvent passes Me as the first argument. One handler attached to several proxy
        ''' instances can use that argument to tell which instance finished.
        ''' </summary>
        Public Event getAccountSettingsByPinCompleted As getAccountSettingsByPinCompletedEventHandler
        
        ''' <summary>
        ''' Separate from updateAccountBalanceCompleted. Subscribing to one gives no notice of
        ''' completions of the other operation.
        ''' </summary>
        Public Event updateAccountBalance2Completed As updateAccountBalance2CompletedEventHandler
        
        Public Event postInmateTransactionByPinWithAddressCompleted As postInmateTransactionByPinWithAddressCompletedEventHandler
        
        Public Event getAccountSettingsCompleted As getAccountSettingsCompletedEventHandler
        
        ''' <summary>
        ''' Raised for the PCP posting with a depositor only. The Pin posting with a depositor
        ''' reports on postInmateTransactionByPinWithDepfromCompleted.
        ''' </summary>
        Public Event postInmateTransactionByPCPWithDepfromCompleted As postInmateTransactionByPCPWithDepfromCompletedEventHandler
        
        ''' <summary>
        ''' Only completions of postInmateTransactionByPCPWithAddressAsync reach this event. A Begin
        ''' call with a callback never does.
        ''' </summary>
        Public Event postInmateTransactionByPCPWithAddressCompleted As postInmateTransactionByPCPWithAddressCompletedEventHandler
        
        Public Event postInmateTransactionWithDepfromCompleted As postInmateTransactionWithDepfromCompletedEventHandler
        
        ''' <summary>
        ''' A status query started with getTransactionStatusAsync reports here whether it succeeded,
        ''' failed or was cancelled. The outcome is in the argument fields, not in whether the event
        ''' fires.
        ''' </summary>
        Public Event getTransactionStatusCompleted As getTransactionStatusCompletedEventHandler
        
        ''' <summary>
        ''' The Pin posting with a depositor reports here. Its PCP counterpart has its own event,
        ''' declared above.
        ''' </summary>
        Public Event postInmateTransactionByPinWithDepfromCompleted As postInmateTransactionByPinWithDepfromCompletedEventHandler
        
        Public Event getAccountHistoryCompleted As getAccountHistoryCompletedEventHandler
        
        ''' <summary>
        ''' Raised for postInmateTransactionByPCPAsync calls. The Pin five-string posting reports on
        ''' postInmateTransactionByPinCompleted, even though both requests use the same element
        ''' names.
        ''' </summary>
        Public Event postInmateTransactionByPCPCompleted As postInmateTransactionByPCPCompletedEventHandler
        
        ''' <summary>
        ''' Each event has its own handler type. Each argument class is built from the same four
        ''' values: the result array, the error, the cancelled flag and the userState.
        ''' </summary>
        Public Event postInmateTransactionCompleted As postInmateTransactionCompletedEventHandler
        
        ''' <summary>
        ''' Wrapped literal style turns each parameter name into an unqualified child element of the
        ''' request wrapper. Renaming String_1 or String_2 here changes the message sent. The result
        ''' is read from an element named "return". The empty first argument sends an empty
        ''' SOAPAction header.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://ejb.interfaceapi.oms.tnt.dordero.com/", ResponseNamespace:="http://ejb.interfaceapi.oms.tnt.dordero.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Overloads Function getAccountHistoryByPCP(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal String_1 As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal String_2 As String) As <System.Xml.Serialization.XmlElementAttribute("return", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> getAccountHistoryByPCPResponseReturn
            ' Invoke finds this method's SOAP metadata by the name string, so the string must
            ' equal the method name exactly. The array order must match the parameter order in the
            ' signature. A SOAP fault from the service is thrown here as a SoapException.
            Dim results() As Object = Me.Invoke("getAccountHistoryByPCP", New Object() {String_1, String_2})
            ' The wrapped response yields the return value as the first element. If it is Nothing,
            ' the cast passes Nothing through, so callers must allow for a Nothing result.
            Return CType(results(0),getAccountHistoryByPCPResponseReturn)
        End Function
        
        ''' <summary>
        ''' The element names and order still come from the attributes on the synchronous method
        ''' with the same name. The callback runs on the thread that completes the request, not
        ''' through a synchronization context.
        ''' </summary>
        Public Function BegingetAccountHistoryByPCP(ByVal String_1 As String, ByVal String_2 As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' BeginInvoke builds and starts the request, then returns without waiting. The
            ' callback receives the IAsyncResult returned here, and its AsyncState is the
            ' asyncState passed in.
            Return Me.BeginInvoke("getAccountHistoryByPCP", New Object() {String_1, String_2}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Pass only the IAsyncResult from the matching Begin call. Transport errors and SOAP
        ''' faults surface here, not in Begin.
        ''' </summary>
        Public Function EndgetAccountHistoryByPCP(ByVal asyncResult As System.IAsyncResult) As getAccountHistoryByPCPResponseReturn
            ' EndInvoke waits if the call has not yet completed. It then returns an array laid out
            ' like the one from Invoke, with the response object first.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),getAccountHistoryByPCPResponseReturn)
        End Function
        
        ''' <summary>
        ''' The call is started with Nothing as userState. Such calls are not tracked by state, so
        ''' CancelAsync cannot single one of them out.
        ''' </summary>
        Public Overloads Sub getAccountHistoryByPCPAsync(ByVal String_1 As String, ByVal String_2 As String)
            ' Forwarding with Nothing keeps the argument array and the InvokeAsync call in one
            ' place, so both Async forms send the same message.
            Me.getAccountHistoryByPCPAsync(String_1, String_2, Nothing)
        End Sub
        
        ''' <summary>
        ''' A userState other than Nothing must differ from that of every call still pending on this
        ''' instance. Otherwise the base class throws ArgumentException.
        ''' </summary>
        Public Overloads Sub getAccountHistoryByPCPAsync(ByVal String_1 As String, ByVal String_2 As String, ByVal userState As Object)
            ' The delegate is built on the first async call only. Later calls reuse it instead of
            ' allocating a new one each time.
            If (Me.getAccountHistoryByPCPOperationCompleted Is Nothing) Then
                ' AddressOf ties the handler to this instance, so the completion raises the event
                ' on the proxy that started the call.
                Me.getAccountHistoryByPCPOperationCompleted = AddressOf Me.OngetAccountHistoryByPCPOperationCompleted
            End If
            ' InvokeAsync returns before the response arrives. The base class later calls the
            ' delegate passed here with the outcome of this call: a response, a fault, a transport
            ' error or a cancellation.
            Me.InvokeAsync("getAccountHistoryByPCP", New Object() {String_1, String_2}, Me.getAccountHistoryByPCPOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' arg is the Object the base class hands to the SendOrPostCallback. For this operation it
        ''' describes exactly one getAccountHistoryByPCPAsync call.
        ''' </summary>
        Private Sub OngetAccountHistoryByPCPOperationCompleted(ByVal arg As Object)
            ' getAccountHistoryByPCPCompletedEvent is the delegate list behind the event. Testing
            ' it skips building event arguments when nothing is subscribed, and a completion with
            ' no handler is dropped silently.
            If (Not (Me.getAccountHistoryByPCPCompletedEvent) Is Nothing) Then
                ' The base class always passes InvokeCompletedEventArgs here, so the cast cannot
                ' fail for completions started by the Async method above.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error is set for faults and transport failures, and Cancelled is set after
                ' CancelAsync. Handlers must check both before using the results.
                RaiseEvent getAccountHistoryByPCPCompleted(Me, New getAccountHistoryByPCPCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The eleven values are sent in this order: SysID, TransactionID, TransactionCode, Amount,
        ''' DepFrom, then the six address parts. Each parameter name is also its element name.
        ''' Amount is a String, so it is sent exactly as given; this client applies no numeric
        ''' formatting.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://ejb.interfaceapi.oms.tnt.dordero.com/", ResponseNamespace:="http://ejb.interfaceapi.oms.tnt.dordero.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Overloads Function postInmateTransactionWithAddress(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal SysID As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal TransactionID As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal TransactionCode As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal Amount As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal DepFrom As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal Address1 As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal Address2 As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal City As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal State As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal ZipCode As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal Country As String) As <System.Xml.Serialization.XmlElementAttribute("return", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> postInmateTransactionWithAddressResponseReturn
            ' Every argument is a String, so swapping two entries here still compiles. The
            ' compiler cannot catch a wrong order; only the service's handling of the message
            ' shows it.
            Dim results() As Object = Me.Invoke("postInmateTransactionWithAddress", New Object() {SysID, TransactionID, TransactionCode, Amount, DepFrom, Address1, Address2, City, State, ZipCode, Country})
            ' The declared return type of the blocking method, whose XmlElement attribute names
            ' the element return, decides how the response is read. The cast only restates that
            ' type for the caller.
            Return CType(results(0),postInmateTransactionWithAddressResponseReturn)
        End Function
        
        ''' <summary>
        ''' Takes the same eleven strings as the blocking method, plus callback and asyncState. Its
        ''' array is built separately, so a change to the parameter order must be made here, in the
        ''' blocking method and in the Async methods alike.
        ''' </summary>
        Public Function BeginpostInmateTransactionWithAddress(ByVal SysID As String, ByVal TransactionID As String, ByVal TransactionCode As String, ByVal Amount As String, ByVal DepFrom As String, ByVal Address1 As String, ByVal Address2 As String, ByVal City As String, ByVal State As String, ByVal ZipCode As String, ByVal Country As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("postInmateTransactionWithAddress", New Object() {SysID, TransactionID, TransactionCode, Amount, DepFrom, Address1, Address2, City, State, ZipCode, Country}, callback, asyncState)
        End Function
        
        Public Function EndpostInmateTransactionWithAddress(ByVal asyncResult As System.IAsyncResult) As postInmateTransactionWithAddressResponseReturn
            ' The response is deserialized with the same mapping as the blocking call. The object
            ' returned matches what postInmateTransactionWithAddress would have returned for the
            ' same message.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),postInmateTransactionWithAddressResponseReturn)
        End Function
        
        Public Overloads Sub postInmateTransactionWithAddressAsync(ByVal SysID As String, ByVal TransactionID As String, ByVal TransactionCode As String, ByVal Amount As String, ByVal DepFrom As String, ByVal Address1 As String, ByVal Address2 As String, ByVal City As String, ByVal State As String, ByVal ZipCode As String, ByVal Country As String)
            Me.postInmateTransactionWithAddressAsync(SysID, TransactionID, TransactionCode, Amount, DepFrom, Address1, Address2, City, State, ZipCode, Country, Nothing)
        End Sub
        
        ''' <summary>
        ''' Takes the same argument list as the blocking method followed by userState. The userState
        ''' given here is the key CancelAsync needs to cancel this call.
        ''' </summary>
        Public Overloads Sub postInmateTransactionWithAddressAsync(ByVal SysID As String, ByVal TransactionID As String, ByVal TransactionCode As String, ByVal Amount As String, ByVal DepFrom As String, ByVal Address1 As String, ByVal Address2 As String, ByVal City As String, ByVal State As String, ByVal ZipCode As String, ByVal Country As String, ByVal userState As Object)
            If (Me.postInmateTransactionWithAddressOperationCompleted Is Nothing) Then
                Me.postInmateTransactionWithAddressOperationCompleted = AddressOf Me.OnpostInmateTransactionWithAddressOperationCompleted
            End If
            Me.InvokeAsync("postInmateTransactionWithAddress", New Object() {SysID, TransactionID, TransactionCode, Amount, DepFrom, Address1, Address2, City, State, ZipCode, Country}, Me.postInmateTransactionWithAddressOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The only place postInmateTransactionWithAddressCompleted is raised. It runs once per
        ''' call started by postInmateTransactionWithAddressAsync.
        ''' </summary>
        Private Sub OnpostInmateTransactionWithAddressOperationCompleted(ByVal arg As Object)
            If (Not (Me.postInmateTransactionWithAddressCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results is the same kind of array the blocking method indexes. When Error is
                ' Nothing and Cancelled is False, the response object sits at position 0.
                RaiseEvent postInmateTransactionWithAddressCompleted(Me, New postInmateTransactionWithAddressCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The whole request travels as a single element named after the parameter, arg0, so
        ''' renaming the parameter changes the message. The element's contents are shaped by the
        ''' serialization attributes of UpdateAccountBalanceRequest.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://ejb.interfaceapi.oms.tnt.dordero.com/", ResponseNamespace:="http://ejb.interfaceapi.oms.tnt.dordero.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Overloads Function updateAccountBalance(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal arg0 As UpdateAccountBalanceRequest) As <System.Xml.Serialization.XmlElementAttribute("return", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> updateAccountBalanceResponseReturn
            ' The request object is serialized at call time, so changes made to it after this call
            ' returns do not affect what was sent.
            Dim results() As Object = Me.Invoke("updateAccountBalance", New Object() {arg0})
            ' The response object is handed back as deserialized. This client does not inspect its
            ' contents before returning it.
            Return CType(results(0),updateAccountBalanceResponseReturn)
        End Function
        
        Public Function BeginupdateAccountBalance(ByVal arg0 As UpdateAccountBalanceRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The Begin form sends the same single arg0 element. The request object goes into the
            ' array as it is, with no copy made by this method.
            Return Me.BeginInvoke("updateAccountBalance", New Object() {arg0}, callback, asyncState)
        End Function
        
        Public Function EndupdateAccountBalance(ByVal asyncResult As System.IAsyncResult) As updateAccountBalanceResponseReturn
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),updateAccountBalanceResponseReturn)
        End Function
        
        Public Overloads Sub updateAccountBalanceAsync(ByVal arg0 As UpdateAccountBalanceRequest)
            ' Starts the call with Nothing as userState. The single request object is the whole
            ' payload.
            Me.updateAccountBalanceAsync(arg0, Nothing)
        End Sub
        
        Public Overloads Sub updateAccountBalanceAsync(ByVal arg0 As UpdateAccountBalanceRequest, ByVal userState As Object)
            If (Me.updateAccountBalanceOperationCompleted Is Nothing) Then
                Me.updateAccountBalanceOperationCompleted = AddressOf Me.OnupdateAccountBalanceOperationCompleted
            End If
            ' The request object is wrapped in a one-element array, matching the single arg0
            ' parameter of the blocking method.
            Me.InvokeAsync("updateAccountBalance", New Object() {arg0}, Me.updateAccountBalanceOperationCompleted, userState)
        End Sub
        
        Private Sub OnupdateAccountBalanceOperationCompleted(ByVal arg As Object)
            If (Not (Me.updateAccountBalanceCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A new argument object is built for each completion, so a handler can keep it
                ' without a later call changing it.
                RaiseEvent updateAccountBalanceCompleted(Me, New updateAccountBalanceCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' One value is sent, as the element SystemID. Its capitalisation differs from the SysID
        ''' used by the posting operations, and XML element names are case-sensitive.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://ejb.interfaceapi.oms.tnt.dordero.com/", ResponseNamespace:="http://ejb.interfaceapi.oms.tnt.dordero.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Overloads Function getAllAccountBalances(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal SystemID As String) As <System.Xml.Serialization.XmlElementAttribute("return", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> getAllAccountBalancesResponseReturn
            ' One string goes into the array, under the element name SystemID. The answer comes
            ' back as one object of the getAllAccountBalancesResponseReturn type, or Nothing.
            Dim results() As Object = Me.Invoke("getAllAccountBalances", New Object() {SystemID})
            Return CType(results(0),getAllAccountBalancesResponseReturn)
        End Function
        
        Public Function BegingetAllAccountBalances(ByVal SystemID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses the same operation name and one-element array as the blocking form, so both
            ' send an identical message for the same SystemID.
            Return Me.BeginInvoke("getAllAccountBalances", New Object() {SystemID}, callback, asyncState)
        End Function
        
        Public Function EndgetAllAccountBalances(ByVal asyncResult As System.IAsyncResult) As getAllAccountBalancesResponseReturn
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),getAllAccountBalancesResponseReturn)
        End Function
        
        Public Overloads Sub getAllAccountBalancesAsync(ByVal SystemID As String)
            Me.getAllAccountBalancesAsync(SystemID, Nothing)
        End Sub
        
        Public Overloads Sub getAllAccountBalancesAsync(ByVal SystemID As String, ByVal userState As Object)
            If (Me.getAllAccountBalancesOperationCompleted Is Nothing) Then
                Me.getAllAccountBalancesOperationCompleted = AddressOf Me.OngetAllAccountBalancesOperationCompleted
            End If
            ' The SystemID value is the whole payload. The delegate and userState only steer how
            ' the outcome is reported.
            Me.InvokeAsync("getAllAccountBalances", New Object() {SystemID}, Me.getAllAccountBalancesOperationCompleted, userState)
        End Sub
        
        Private Sub OngetAllAccountBalancesOperationCompleted(ByVal arg As Object)
            If (Not (Me.getAllAccountBalancesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Builds getAllAccountBalancesCompletedEventArgs from the four values of the base
                ' arguments and raises the event with this proxy as sender.
                RaiseEvent getAllAccountBalancesCompleted(Me, New getAllAccountBalancesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Five positional strings are sent as elements String_1 to String_5. Only their order and
        ''' names reach the service, so keep both exactly as they are.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://ejb.interfaceapi.oms.tnt.dordero.com/", ResponseNamespace:="http://ejb.interfaceapi.oms.tnt.dordero.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Overloads Function postInmateTransactionByPin(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal String_1 As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal String_2 As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal String_3 As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal String_4 As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal String_5 As String) As <System.Xml.Serialization.XmlElementAttribute("return", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> postInmateTransactionByPinResponseReturn
            ' The order in this array must match String_1 to String_5 in the signature; all are
            ' String, so a swap still compiles.
            Dim results() As Object = Me.Invoke("postInmateTransactionByPin", New Object() {String_1, String_2, String_3, String_4, String_5})
            ' This method passes the five inputs to Invoke without checking them, and returns the
            ' deserialized response or Nothing.
            Return CType(results(0),postInmateTransactionByPinResponseReturn)
        End Function
        
        Public Function BeginpostInmateTransactionByPin(ByVal String_1 As String, ByVal String_2 As String, ByVal String_3 As String, ByVal String_4 As String, ByVal String_5 As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The Begin array repeats the blocking method's order, String_1 to String_5. The array
            ' literals for this operation must all agree.
            Return Me.BeginInvoke("postInmateTransactionByPin", New Object() {String_1, String_2, String_3, String_4, String_5}, callback, asyncState)
        End Function
        
        Public Function EndpostInmateTransactionByPin(ByVal asyncResult As System.IAsyncResult) As postInmateTransactionByPinResponseReturn
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Only position 0 is read. This operation has no ByRef parameters, so the array holds
            ' just the return value.
            Return CType(results(0),postInmateTransactionByPinResponseReturn)
        End Function
        
        Public Overloads Sub postInmateTransactionByPinAsync(ByVal String_1 As String, ByVal String_2 As String, ByVal String_3 As String, ByVal String_4 As String, ByVal String_5 As String)
            Me.postInmateTransactionByPinAsync(String_1, String_2, String_3, String_4, String_5, Nothing)
        End Sub
        
        Public Overloads Sub postInmateTransactionByPinAsync(ByVal String_1 As String, ByVal String_2 As String, ByVal String_3 As String, ByVal String_4 As String, ByVal String_5 As String, ByVal userState As Object)
            If (Me.postInmateTransactionByPinOperationCompleted Is Nothing) Then
                Me.postInmateTransactionByPinOperationCompleted = AddressOf Me.OnpostInmateTransactionByPinOperationCompleted
            End If
            ' Sends the same five strings in the same order as the blocking form. The completion
            ' for this call is recognised by the userState given here.
            Me.InvokeAsync("postInmateTransactionByPin", New Object() {String_1, String_2, String_3, String_4, String_5}, Me.postInmateTransactionByPinOperationCompleted, userState)
        End Sub
        
        Private Sub OnpostInmateTransactionByPinOperationCompleted(ByVal arg As Object)
            If (Not (Me.postInmateTransactionByPinCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent postInmateTransactionByPinCompleted(Me, New postInmateTransactionByPinCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Two positional strings are sent as String_1 and String_2. The element names come from
        ''' the parameter names.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://ejb.interfaceapi.oms.tnt.dordero.com/", ResponseNamespace:="http://ejb.interfaceapi.oms.tnt.dordero.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Overloads Function getAccountBalance(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal String_1 As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal String_2 As String) As <System.Xml.Serialization.XmlElementAttribute("return", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> getAccountBalanceResponseReturn
            ' The request has the same shape as getAccountHistoryByPin, so only the operation name
            ' string tells the two apart. Copying one method to make the other means changing that
            ' string in the blocking, Begin and Async methods.
            Dim results() As Object = Me.Invoke("getAccountBalance", New Object() {String_1, String_2})
            Return CType(results(0),getAccountBalanceResponseReturn)
        End Function
        
        Public Function BegingetAccountBalance(ByVal String_1 As String, ByVal String_2 As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("getAccountBalance", New Object() {String_1, String_2}, callback, asyncState)
        End Function
        
        Public Function EndgetAccountBalance(ByVal asyncResult As System.IAsyncResult) As getAccountBalanceResponseReturn
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),getAccountBalanceResponseReturn)
        End Function
        
        Public Overloads Sub getAccountBalanceAsync(ByVal String_1 As String, ByVal String_2 As String)
            Me.getAccountBalanceAsync(String_1, String_2, Nothing)
        End Sub
        
        Public Overloads Sub getAccountBalanceAsync(ByVal String_1 As String, ByVal String_2 As String, ByVal userState As Object)
            If (Me.getAccountBalanceOperationCompleted Is Nothing) Then
                Me.getAccountBalanceOperationCompleted = AddressOf Me.OngetAccountBalanceOperationCompleted
            End If
            ' The two-string array matches the blocking form. getAccountBalanceCompleted later
            ' reports the outcome on this instance.
            Me.InvokeAsync("getAccountBalance", New Object() {String_1, String_2}, Me.getAccountBalanceOperationCompleted, userState)
        End Sub
        
        Private Sub OngetAccountBalanceOperationCompleted(ByVal arg As Object)
            If (Not (Me.getAccountBalanceCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the four values straight through. Nothing in this method reads the
                ' balance result or reacts to Error.
                RaiseEvent getAccountBalanceCompleted(Me, New getAccountBalanceCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same shape as getAccountBalance: two positional strings under the element names String_1
        ''' and String_2.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://ejb.interfaceapi.oms.tnt.dordero.com/", ResponseNamespace:="http://ejb.interfaceapi.oms.tnt.dordero.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Overloads Function getAccountHistoryByPin(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal String_1 As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal String_2 As String) As <System.Xml.Serialization.XmlElementAttribute("return", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> getAccountHistoryByPinResponseReturn
            ' The request carries the same two elements as the balance lookup, but the response is
            ' read into getAccountHistoryByPinResponseReturn. The same two strings therefore yield
            ' a different object here.
            Dim results() As Object = Me.Invoke("getAccountHistoryByPin", New Object() {String_1, String_2})
            Return CType(results(0),getAccountHistoryByPinResponseReturn)
        End Function
        
        Public Function BegingetAccountHistoryByPin(ByVal String_1 As String, ByVal String_2 As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("getAccountHistoryByPin", New Object() {String_1, String_2}, callback, asyncState)
        End Function
        
        Public Function EndgetAccountHistoryByPin(ByVal asyncResult As System.IAsyncResult) As getAccountHistoryByPinResponseReturn
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),getAccountHistoryByPinResponseReturn)
        End Function
        
        Public Overloads Sub getAccountHistoryByPinAsync(ByVal String_1 As String, ByVal String_2 As String)
            Me.getAccountHistoryByPinAsync(String_1, String_2, Nothing)
        End Sub
        
        Public Overloads Sub getAccountHistoryByPinAsync(ByVal String_1 As String, ByVal String_2 As String, ByVal userState As Object)
            If (Me.getAccountHistoryByPinOperationCompleted Is Nothing) Then
                Me.getAccountHistoryByPinOperationCompleted = AddressOf Me.OngetAccountHistoryByPinOperationCompleted
            End If
            ' The operation name string here selects the PIN history metadata. The delegate setup
            ' follows the same steps as every other Async method.
            Me.InvokeAsync("getAccountHistoryByPin", New Object() {String_1, String_2}, Me.getAccountHistoryByPinOperationCompleted, userState)
        End Sub
        
        Private Sub OngetAccountHistoryByPinOperationCompleted(ByVal arg As Object)
            If (Not (Me.getAccountHistoryByPinCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent getAccountHistoryByPinCompleted(Me, New getAccountHistoryByPinCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' PIN and JLOCAT are upper case here but Pin and Jlocat in the posting operations. Each
        ''' operation's casing must be kept, because element names are matched case-sensitively.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://ejb.interfaceapi.oms.tnt.dordero.com/", ResponseNamespace:="http://ejb.interfaceapi.oms.tnt.dordero.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Overloads Function getAccountSettingsByPin(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal PIN As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal JLOCAT As String) As <System.Xml.Serialization.XmlElementAttribute("return", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> getAccountSettingsByPinResponseReturn
            ' The array follows the signature order, PIN then JLOCAT. Both go out as unqualified
            ' elements under those exact names.
            Dim results() As Object = Me.Invoke("getAccountSettingsByPin", New Object() {PIN, JLOCAT})
            Return CType(results(0),getAccountSettingsByPinResponseReturn)
        End Function
        
        Public Function BegingetAccountSettingsByPin(ByVal PIN As String, ByVal JLOCAT As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("getAccountSettingsByPin", New Object() {PIN, JLOCAT}, callback, asyncState)
        End Function
        
        Public Function EndgetAccountSettingsByPin(ByVal asyncResult As System.IAsyncResult) As getAccountSettingsByPinResponseReturn
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),getAccountSettingsByPinResponseReturn)
        End Function
        
        Public Overloads Sub getAccountSettingsByPinAsync(ByVal PIN As String, ByVal JLOCAT As String)
            Me.getAccountSettingsByPinAsync(PIN, JLOCAT, Nothing)
        End Sub
        
        Public Overloads Sub getAccountSettingsByPinAsync(ByVal PIN As String, ByVal JLOCAT As String, ByVal userState As Object)
            If (Me.getAccountSettingsByPinOperationCompleted Is Nothing) Then
                Me.getAccountSettingsByPinOperationCompleted = AddressOf Me.OngetAccountSettingsByPinOperationCompleted
            End If
            ' PIN and JLOCAT are forwarded in signature order, as in the blocking form. The casing
            ' of the names matters only in the blocking method's signature, which fixes the
            ' element names.
            Me.InvokeAsync("getAccountSettingsByPin", New Object() {PIN, JLOCAT}, Me.getAccountSettingsByPinOperationCompleted, userState)
        End Sub
        
        Private Sub OngetAccountSettingsByPinOperationCompleted(ByVal arg As Object)
            If (Not (Me.getAccountSettingsByPinCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The sender is this proxy. The userState is handed on as received, so a handler
                ' may compare it by reference with the one it passed.
                RaiseEvent getAccountSettingsByPinCompleted(Me, New getAccountSettingsByPinCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The parameter shares its type's name, so the request element is named
        ''' UpdateAccountBalanceRequest2. Renaming the parameter changes that element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://ejb.interfaceapi.oms.tnt.dordero.com/", ResponseNamespace:="http://ejb.interfaceapi.oms.tnt.dordero.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Overloads Function updateAccountBalance2(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal UpdateAccountBalanceRequest2 As UpdateAccountBalanceRequest2) As <System.Xml.Serialization.XmlElementAttribute("return", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> updateAccountBalance2ResponseReturn
            ' The name in the array is the same as its type, but VB resolves it here to the
            ' parameter. The request object, not the type, is what gets sent.
            Dim results() As Object = Me.Invoke("updateAccountBalance2", New Object() {UpdateAccountBalanceRequest2})
            Return CType(results(0),updateAccountBalance2ResponseReturn)
        End Function
        
        Public Function BeginupdateAccountBalance2(ByVal UpdateAccountBalanceRequest2 As UpdateAccountBalanceRequest2, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Sends the same single request element as the blocking method. The Begin and Async
            ' forms also name their parameter after the type, but only the blocking method's name
            ' reaches the wire.
            Return Me.BeginInvoke("updateAccountBalance2", New Object() {UpdateAccountBalanceRequest2}, callback, asyncState)
        End Function
        
        Public Function EndupdateAccountBalance2(ByVal asyncResult As System.IAsyncResult) As updateAccountBalance2ResponseReturn
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),updateAccountBalance2ResponseReturn)
        End Function
        
        Public Overloads Sub updateAccountBalance2Async(ByVal UpdateAccountBalanceRequest2 As UpdateAccountBalanceRequest2)
            ' Forwards the request with Nothing as userState.
            Me.updateAccountBalance2Async(UpdateAccountBalanceRequest2, Nothing)
        End Sub
        
        Public Overloads Sub updateAccountBalance2Async(ByVal UpdateAccountBalanceRequest2 As UpdateAccountBalanceRequest2, ByVal userState As Object)
            If (Me.updateAccountBalance2OperationCompleted Is Nothing) Then
                Me.updateAccountBalance2OperationCompleted = AddressOf Me.OnupdateAccountBalance2OperationCompleted
            End If
            ' Again a one-element array. The completion goes to
            ' OnupdateAccountBalance2OperationCompleted, never to the handler of
            ' updateAccountBalance.
            Me.InvokeAsync("updateAccountBalance2", New Object() {UpdateAccountBalanceRequest2}, Me.updateAccountBalance2OperationCompleted, userState)
        End Sub
        
        Private Sub OnupdateAccountBalance2OperationCompleted(ByVal arg As Object)
            If (Not (Me.updateAccountBalance2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent updateAccountBalance2Completed(Me, New updateAccountBalance2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Twelve values are sent: Pin and Jlocat first, then the same transaction and address
        ''' fields, in the same order, as postInmateTransactionWithAddress.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://ejb.interfaceapi.oms.tnt.dordero.com/", ResponseNamespace:="http://ejb.interfaceapi.oms.tnt.dordero.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Overloads Function postInmateTransactionByPinWithAddress(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal Pin As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal Jlocat As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal TransactionID As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal TransactionCode As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal Amount As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal DepFrom As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal Address1 As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal Address2 As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal City As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal State As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal ZipCode As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal Country As String) As <System.Xml.Serialization.XmlElementAttribute("return", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> postInmateTransactionByPinWithAddressResponseReturn
            ' Pin and Jlocat lead the array; the rest follow the signature order, and all are
            ' strings, so the compiler catches no swap.
            Dim results() As Object = Me.Invoke("postInmateTransactionByPinWithAddress", New Object() {Pin, Jlocat, TransactionID, TransactionCode, Amount, DepFrom, Address1, Address2, City, State, ZipCode, Country})
            ' Returns this posting's own response type. The other address postings return their
            ' own types, even though their arguments mostly overlap.
            Return CType(results(0),postInmateTransactionByPinWithAddressResponseReturn)
        End Function
        
        Public Function BeginpostInmateTransactionByPinWithAddress(ByVal Pin As String, ByVal Jlocat As String, ByVal TransactionID As String, ByVal TransactionCode As String, ByVal Amount As String, ByVal DepFrom As String, ByVal Address1 As String, ByVal Address2 As String, ByVal City As String, ByVal State As String, ByVal ZipCode As String, ByVal Country As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Swapping Pin and Jlocat in this array would send each value under the other's
            ' element name without any error, because both are strings.
            Return Me.BeginInvoke("postInmateTransactionByPinWithAddress", New Object() {Pin, Jlocat, TransactionID, TransactionCode, Amount, DepFrom, Address1, Address2, City, State, ZipCode, Country}, callback, asyncState)
        End Function
        
        Public Function EndpostInmateTransactionByPinWithAddress(ByVal asyncResult As System.IAsyncResult) As postInmateTransactionByPinWithAddressResponseReturn
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),postInmateTransactionByPinWithAddressResponseReturn)
        End Function
        
        Public Overloads Sub postInmateTransactionByPinWithAddressAsync(ByVal Pin As String, ByVal Jlocat As String, ByVal TransactionID As String, ByVal TransactionCode As String, ByVal Amount As String, ByVal DepFrom As String, ByVal Address1 As String, ByVal Address2 As String, ByVal City As String, ByVal State As String, ByVal ZipCode As String, ByVal Country As String)
            ' Passes all twelve values, plus Nothing for userState, to the overload below.
            Me.postInmateTransactionByPinWithAddressAsync(Pin, Jlocat, TransactionID, TransactionCode, Amount, DepFrom, Address1, Address2, City, State, ZipCode, Country, Nothing)
        End Sub
        
        Public Overloads Sub postInmateTransactionByPinWithAddressAsync(ByVal Pin As String, ByVal Jlocat As String, ByVal TransactionID As String, ByVal TransactionCode As String, ByVal Amount As String, ByVal DepFrom As String, ByVal Address1 As String, ByVal Address2 As String, ByVal City As String, ByVal State As String, ByVal ZipCode As String, ByVal Country As String, ByVal userState As Object)
            If (Me.postInmateTransactionByPinWithAddressOperationCompleted Is Nothing) Then
                Me.postInmateTransactionByPinWithAddressOperationCompleted = AddressOf Me.OnpostInmateTransactionByPinWithAddressOperationCompleted
            End If
            ' Sends the twelve values in the blocking order, with Amount still sent as the
            ' caller's text.
            Me.InvokeAsync("postInmateTransactionByPinWithAddress", New Object() {Pin, Jlocat, TransactionID, TransactionCode, Amount, DepFrom, Address1, Address2, City, State, ZipCode, Country}, Me.postInmateTransactionByPinWithAddressOperationCompleted, userState)
        End Sub
        
        Private Sub OnpostInmateTransactionByPinWithAddressOperationCompleted(ByVal arg As Object)
            If (Not (Me.postInmateTransactionByPinWithAddressCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent postInmateTransactionByPinWithAddressCompleted(Me, New postInmateTransactionByPinWithAddressCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' One element is sent, named sysID with a lower-case first letter, unlike SysID elsewhere.
        ''' The casing must stay as it is.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://ejb.interfaceapi.oms.tnt.dordero.com/", ResponseNamespace:="http://ejb.interfaceapi.oms.tnt.dordero.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Overloads Function getAccountSettings(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal sysID As String) As <System.Xml.Serialization.XmlElementAttribute("return", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> getAccountSettingsResponseReturn
            ' The one-element array carries sysID. This method adds no check, so a Nothing value
            ' goes into the array unchanged.
            Dim results() As Object = Me.Invoke("getAccountSettings", New Object() {sysID})
            Return CType(results(0),getAccountSettingsResponseReturn)
        End Function
        
        Public Function BegingetAccountSettings(ByVal sysID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("getAccountSettings", New Object() {sysID}, callback, asyncState)
        End Function
        
        Public Function EndgetAccountSettings(ByVal asyncResult As System.IAsyncResult) As getAccountSettingsResponseReturn
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),getAccountSettingsResponseReturn)
        End Function
        
        Public Overloads Sub getAccountSettingsAsync(ByVal sysID As String)
            Me.getAccountSettingsAsync(sysID, Nothing)
        End Sub
        
        Public Overloads Sub getAccountSettingsAsync(ByVal sysID As String, ByVal userState As Object)
            If (Me.getAccountSettingsOperationCompleted Is Nothing) Then
                Me.getAccountSettingsOperationCompleted = AddressOf Me.OngetAccountSettingsOperationCompleted
            End If
            ' The completion arrives through getAccountSettingsCompleted, which is separate from
            ' the event for the PIN settings lookup.
            Me.InvokeAsync("getAccountSettings", New Object() {sysID}, Me.getAccountSettingsOperationCompleted, userState)
        End Sub
        
        Private Sub OngetAccountSettingsOperationCompleted(ByVal arg As Object)
            If (Not (Me.getAccountSettingsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent getAccountSettingsCompleted(Me, New getAccountSettingsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Six values are sent: Pcp and Jlocat, then TransactionID, TransactionCode, Amount and
        ''' DepFrom. Amount goes out as the text supplied.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://ejb.interfaceapi.oms.tnt.dordero.com/", ResponseNamespace:="http://ejb.interfaceapi.oms.tnt.dordero.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Overloads Function postInmateTransactionByPCPWithDepfrom(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal Pcp As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal Jlocat As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal TransactionID As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal TransactionCode As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal Amount As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal DepFrom As String) As <System.Xml.Serialization.XmlElementAttribute("return", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> postInmateTransactionByPCPWithDepfromResponseReturn
            ' The array order is Pcp, Jlocat, TransactionID, TransactionCode, Amount, DepFrom,
            ' exactly as in the signature. The Pin posting with a depositor uses the same order
            ' with Pin first.
            Dim results() As Object = Me.Invoke("postInmateTransactionByPCPWithDepfrom", New Object() {Pcp, Jlocat, TransactionID, TransactionCode, Amount, DepFrom})
            Return CType(results(0),postInmateTransactionByPCPWithDepfromResponseReturn)
        End Function
        
        Public Function BeginpostInmateTransactionByPCPWithDepfrom(ByVal Pcp As String, ByVal Jlocat As String, ByVal TransactionID As String, ByVal TransactionCode As String, ByVal Amount As String, ByVal DepFrom As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("postInmateTransactionByPCPWithDepfrom", New Object() {Pcp, Jlocat, TransactionID, TransactionCode, Amount, DepFrom}, callback, asyncState)
        End Function
        
        Public Function EndpostInmateTransactionByPCPWithDepfrom(ByVal asyncResult As System.IAsyncResult) As postInmateTransactionByPCPWithDepfromResponseReturn
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),postInmateTransactionByPCPWithDepfromResponseReturn)
        End Function
        
        Public Overloads Sub postInmateTransactionByPCPWithDepfromAsync(ByVal Pcp As String, ByVal Jlocat As String, ByVal TransactionID As String, ByVal TransactionCode As String, ByVal Amount As String, ByVal DepFrom As String)
            Me.postInmateTransactionByPCPWithDepfromAsync(Pcp, Jlocat, TransactionID, TransactionCode, Amount, DepFrom, Nothing)
        End Sub
        
        Public Overloads Sub postInmateTransactionByPCPWithDepfromAsync(ByVal Pcp As String, ByVal Jlocat As String, ByVal TransactionID As String, ByVal TransactionCode As String, ByVal Amount As String, ByVal DepFrom As String, ByVal userState As Object)
            If (Me.postInmateTransactionByPCPWithDepfromOperationCompleted Is Nothing) Then
                Me.postInmateTransactionByPCPWithDepfromOperationCompleted = AddressOf Me.OnpostInmateTransactionByPCPWithDepfromOperationCompleted
            End If
            ' The six values keep the blocking order. The userState passed here is what the
            ' completion arguments hand back.
            Me.InvokeAsync("postInmateTransactionByPCPWithDepfrom", New Object() {Pcp, Jlocat, TransactionID, TransactionCode, Amount, DepFrom}, Me.postInmateTransactionByPCPWithDepfromOperationCompleted, userState)
        End Sub
        
        Private Sub OnpostInmateTransactionByPCPWithDepfromOperationCompleted(ByVal arg As Object)
            If (Not (Me.postInmateTransactionByPCPWithDepfromCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent postInmateTransactionByPCPWithDepfromCompleted(Me, New postInmateTransactionByPCPWithDepfromCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Twelve values are sent: Pcp and Jlocat, then the same transaction and address fields as
        ''' the other address variants, in the same order.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://ejb.interfaceapi.oms.tnt.dordero.com/", ResponseNamespace:="http://ejb.interfaceapi.oms.tnt.dordero.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Overloads Function postInmateTransactionByPCPWithAddress(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal Pcp As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal Jlocat As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal TransactionID As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal TransactionCode As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal Amount As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal DepFrom As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal Address1 As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal Address2 As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal City As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal State As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal ZipCode As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal Country As String) As <System.Xml.Serialization.XmlElementAttribute("return", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> postInmateTransactionByPCPWithAddressResponseReturn
            ' The array order is the wire order. A mismatch with the signature compiles but
            ' changes which element each value lands in.
            Dim results() As Object = Me.Invoke("postInmateTransactionByPCPWithAddress", New Object() {Pcp, Jlocat, TransactionID, TransactionCode, Amount, DepFrom, Address1, Address2, City, State, ZipCode, Country})
            ' The request holds twelve elements, and the response is a single object read from the
            ' return element. Nothing from the call is stored on the proxy.
            Return CType(results(0),postInmateTransactionByPCPWithAddressResponseReturn)
        End Function
        
        Public Function BeginpostInmateTransactionByPCPWithAddress(ByVal Pcp As String, ByVal Jlocat As String, ByVal TransactionID As String, ByVal TransactionCode As String, ByVal Amount As String, ByVal DepFrom As String, ByVal Address1 As String, ByVal Address2 As String, ByVal City As String, ByVal State As String, ByVal ZipCode As String, ByVal Country As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' This array repeats the blocking method's order, and the userState overload of
            ' postInmateTransactionByPCPWithAddressAsync repeats it again. All three must stay
            ' identical.
            Return Me.BeginInvoke("postInmateTransactionByPCPWithAddress", New Object() {Pcp, Jlocat, TransactionID, TransactionCode, Amount, DepFrom, Address1, Address2, City, State, ZipCode, Country}, callback, asyncState)
        End Function
        
        Public Function EndpostInmateTransactionByPCPWithAddress(ByVal asyncResult As System.IAsyncResult) As postInmateTransactionByPCPWithAddressResponseReturn
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),postInmateTransactionByPCPWithAddressResponseReturn)
        End Function
        
        Public Overloads Sub postInmateTransactionByPCPWithAddressAsync(ByVal Pcp As String, ByVal Jlocat As String, ByVal TransactionID As String, ByVal TransactionCode As String, ByVal Amount As String, ByVal DepFrom As String, ByVal Address1 As String, ByVal Address2 As String, ByVal City As String, ByVal State As String, ByVal ZipCode As String, ByVal Country As String)
            Me.postInmateTransactionByPCPWithAddressAsync(Pcp, Jlocat, TransactionID, TransactionCode, Amount, DepFrom, Address1, Address2, City, State, ZipCode, Country, Nothing)
        End Sub
        
        Public Overloads Sub postInmateTransactionByPCPWithAddressAsync(ByVal Pcp As String, ByVal Jlocat As String, ByVal TransactionID As String, ByVal TransactionCode As String, ByVal Amount As String, ByVal DepFrom As String, ByVal Address1 As String, ByVal Address2 As String, ByVal City As String, ByVal State As String, ByVal ZipCode As String, ByVal Country As String, ByVal userState As Object)
            If (Me.postInmateTransactionByPCPWithAddressOperationCompleted Is Nothing) Then
                Me.postInmateTransactionByPCPWithAddressOperationCompleted = AddressOf Me.OnpostInmateTransactionByPCPWithAddressOperationCompleted
            End If
            Me.InvokeAsync("postInmateTransactionByPCPWithAddress", New Object() {Pcp, Jlocat, TransactionID, TransactionCode, Amount, DepFrom, Address1, Address2, City, State, ZipCode, Country}, Me.postInmateTransactionByPCPWithAddressOperationCompleted, userState)
        End Sub
        
        Private Sub OnpostInmateTransactionByPCPWithAddressOperationCompleted(ByVal arg As Object)
            If (Not (Me.postInmateTransactionByPCPWithAddressCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent postInmateTransactionByPCPWithAddressCompleted(Me, New postInmateTransactionByPCPWithAddressCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Five values are sent: SysID first, then TransactionID, TransactionCode, Amount and
        ''' DepFrom. This is the address variant without the six address fields.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://ejb.interfaceapi.oms.tnt.dordero.com/", ResponseNamespace:="http://ejb.interfaceapi.oms.tnt.dordero.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Overloads Function postInmateTransactionWithDepfrom(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal SysID As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal TransactionID As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal TransactionCode As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal Amount As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal DepFrom As String) As <System.Xml.Serialization.XmlElementAttribute("return", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> postInmateTransactionWithDepfromResponseReturn
            Dim results() As Object = Me.Invoke("postInmateTransactionWithDepfrom", New Object() {SysID, TransactionID, TransactionCode, Amount, DepFrom})
            ' SysID leads instead of Pcp or Pin plus Jlocat. This posting sends one identifying
            ' element where the PCP and Pin postings send two.
            Return CType(results(0),postInmateTransactionWithDepfromResponseReturn)
        End Function
        
        Public Function BeginpostInmateTransactionWithDepfrom(ByVal SysID As String, ByVal TransactionID As String, ByVal TransactionCode As String, ByVal Amount As String, ByVal DepFrom As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("postInmateTransactionWithDepfrom", New Object() {SysID, TransactionID, TransactionCode, Amount, DepFrom}, callback, asyncState)
        End Function
        
        Public Function EndpostInmateTransactionWithDepfrom(ByVal asyncResult As System.IAsyncResult) As postInmateTransactionWithDepfromResponseReturn
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),postInmateTransactionWithDepfromResponseReturn)
        End Function
        
        Public Overloads Sub postInmateTransactionWithDepfromAsync(ByVal SysID As String, ByVal TransactionID As String, ByVal TransactionCode As String, ByVal Amount As String, ByVal DepFrom As String)
            ' Forwards the five values, plus Nothing for userState.
            Me.postInmateTransactionWithDepfromAsync(SysID, TransactionID, TransactionCode, Amount, DepFrom, Nothing)
        End Sub
        
        Public Overloads Sub postInmateTransactionWithDepfromAsync(ByVal SysID As String, ByVal TransactionID As String, ByVal TransactionCode As String, ByVal Amount As String, ByVal DepFrom As String, ByVal userState As Object)
            If (Me.postInmateTransactionWithDepfromOperationCompleted Is Nothing) Then
                Me.postInmateTransactionWithDepfromOperationCompleted = AddressOf Me.OnpostInmateTransactionWithDepfromOperationCompleted
            End If
            Me.InvokeAsync("postInmateTransactionWithDepfrom", New Object() {SysID, TransactionID, TransactionCode, Amount, DepFrom}, Me.postInmateTransactionWithDepfromOperationCompleted, userState)
        End Sub
        
        Private Sub OnpostInmateTransactionWithDepfromOperationCompleted(ByVal arg As Object)
            If (Not (Me.postInmateTransactionWithDepfromCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent postInmateTransactionWithDepfromCompleted(Me, New postInmateTransactionWithDepfromCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' A single positional string is sent as element String_1.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://ejb.interfaceapi.oms.tnt.dordero.com/", ResponseNamespace:="http://ejb.interfaceapi.oms.tnt.dordero.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Overloads Function getTransactionStatus(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal String_1 As String) As <System.Xml.Serialization.XmlElementAttribute("return", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> getTransactionStatusResponseReturn
            Dim results() As Object = Me.Invoke("getTransactionStatus", New Object() {String_1})
            ' The single input is passed through without any check. The status comes back as one
            ' getTransactionStatusResponseReturn object or as Nothing.
            Return CType(results(0),getTransactionStatusResponseReturn)
        End Function
        
        Public Function BegingetTransactionStatus(ByVal String_1 As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("getTransactionStatus", New Object() {String_1}, callback, asyncState)
        End Function
        
        Public Function EndgetTransactionStatus(ByVal asyncResult As System.IAsyncResult) As getTransactionStatusResponseReturn
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),getTransactionStatusResponseReturn)
        End Function
        
        Public Overloads Sub getTransactionStatusAsync(ByVal String_1 As String)
            Me.getTransactionStatusAsync(String_1, Nothing)
        End Sub
        
        Public Overloads Sub getTransactionStatusAsync(ByVal String_1 As String, ByVal userState As Object)
            If (Me.getTransactionStatusOperationCompleted Is Nothing) Then
                Me.getTransactionStatusOperationCompleted = AddressOf Me.OngetTransactionStatusOperationCompleted
            End If
            ' Several status queries may be pending at once on one instance if each has a distinct
            ' userState. They all report through getTransactionStatusCompleted.
            Me.InvokeAsync("getTransactionStatus", New Object() {String_1}, Me.getTransactionStatusOperationCompleted, userState)
        End Sub
        
        Private Sub OngetTransactionStatusOperationCompleted(ByVal arg As Object)
            If (Not (Me.getTransactionStatusCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent getTransactionStatusCompleted(Me, New getTransactionStatusCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Six values are sent: Pin and Jlocat, then TransactionID, TransactionCode, Amount and
        ''' DepFrom. These mirror the PCP variant but with different leading element names.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://ejb.interfaceapi.oms.tnt.dordero.com/", ResponseNamespace:="http://ejb.interfaceapi.oms.tnt.dordero.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Overloads Function postInmateTransactionByPinWithDepfrom(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal Pin As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal Jlocat As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal TransactionID As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal TransactionCode As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal Amount As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal DepFrom As String) As <System.Xml.Serialization.XmlElementAttribute("return", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> postInmateTransactionByPinWithDepfromResponseReturn
            Dim results() As Object = Me.Invoke("postInmateTransactionByPinWithDepfrom", New Object() {Pin, Jlocat, TransactionID, TransactionCode, Amount, DepFrom})
            ' Returns this posting's own response type, distinct from the PCP posting with a
            ' depositor, even though the six inputs line up one for one.
            Return CType(results(0),postInmateTransactionByPinWithDepfromResponseReturn)
        End Function
        
        Public Function BeginpostInmateTransactionByPinWithDepfrom(ByVal Pin As String, ByVal Jlocat As String, ByVal TransactionID As String, ByVal TransactionCode As String, ByVal Amount As String, ByVal DepFrom As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("postInmateTransactionByPinWithDepfrom", New Object() {Pin, Jlocat, TransactionID, TransactionCode, Amount, DepFrom}, callback, asyncState)
        End Function
        
        Public Function EndpostInmateTransactionByPinWithDepfrom(ByVal asyncResult As System.IAsyncResult) As postInmateTransactionByPinWithDepfromResponseReturn
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),postInmateTransactionByPinWithDepfromResponseReturn)
        End Function
        
        Public Overloads Sub postInmateTransactionByPinWithDepfromAsync(ByVal Pin As String, ByVal Jlocat As String, ByVal TransactionID As String, ByVal TransactionCode As String, ByVal Amount As String, ByVal DepFrom As String)
            Me.postInmateTransactionByPinWithDepfromAsync(Pin, Jlocat, TransactionID, TransactionCode, Amount, DepFrom, Nothing)
        End Sub
        
        Public Overloads Sub postInmateTransactionByPinWithDepfromAsync(ByVal Pin As String, ByVal Jlocat As String, ByVal TransactionID As String, ByVal TransactionCode As String, ByVal Amount As String, ByVal DepFrom As String, ByVal userState As Object)
            If (Me.postInmateTransactionByPinWithDepfromOperationCompleted Is Nothing) Then
                Me.postInmateTransactionByPinWithDepfromOperationCompleted = AddressOf Me.OnpostInmateTransactionByPinWithDepfromOperationCompleted
            End If
            ' The array order is Pin, Jlocat, TransactionID, TransactionCode, Amount, DepFrom, the
            ' same as in the blocking and Begin forms.
            Me.InvokeAsync("postInmateTransactionByPinWithDepfrom", New Object() {Pin, Jlocat, TransactionID, TransactionCode, Amount, DepFrom}, Me.postInmateTransactionByPinWithDepfromOperationCompleted, userState)
        End Sub
        
        Private Sub OnpostInmateTransactionByPinWithDepfromOperationCompleted(ByVal arg As Object)
            If (Not (Me.postInmateTransactionByPinWithDepfromCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent postInmateTransactionByPinWithDepfromCompleted(Me, New postInmateTransactionByPinWithDepfromCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' A single positional string is sent as element String_1. This differs from the PIN and
        ''' PCP history lookups, which send two.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://ejb.interfaceapi.oms.tnt.dordero.com/", ResponseNamespace:="http://ejb.interfaceapi.oms.tnt.dordero.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Overloads Function getAccountHistory(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal String_1 As String) As <System.Xml.Serialization.XmlElementAttribute("return", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> getAccountHistoryResponseReturn
            ' Sends one string and receives one history object. The PIN and PCP history lookups
            ' take a second string and return their own types.
            Dim results() As Object = Me.Invoke("getAccountHistory", New Object() {String_1})
            Return CType(results(0),getAccountHistoryResponseReturn)
        End Function
        
        Public Function BegingetAccountHistory(ByVal String_1 As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("getAccountHistory", New Object() {String_1}, callback, asyncState)
        End Function
        
        Public Function EndgetAccountHistory(ByVal asyncResult As System.IAsyncResult) As getAccountHistoryResponseReturn
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),getAccountHistoryResponseReturn)
        End Function
        
        Public Overloads Sub getAccountHistoryAsync(ByVal String_1 As String)
            Me.getAccountHistoryAsync(String_1, Nothing)
        End Sub
        
        Public Overloads Sub getAccountHistoryAsync(ByVal String_1 As String, ByVal userState As Object)
            If (Me.getAccountHistoryOperationCompleted Is Nothing) Then
                Me.getAccountHistoryOperationCompleted = AddressOf Me.OngetAccountHistoryOperationCompleted
            End If
            Me.InvokeAsync("getAccountHistory", New Object() {String_1}, Me.getAccountHistoryOperationCompleted, userState)
        End Sub
        
        Private Sub OngetAccountHistoryOperationCompleted(ByVal arg As Object)
            If (Not (Me.getAccountHistoryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The history result stays inside the array carried by the arguments. This handler
                ' does not unwrap it.
                RaiseEvent getAccountHistoryCompleted(Me, New getAccountHistoryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Five positional strings are sent as elements String_1 to String_5, the same shape as
        ''' postInmateTransactionByPin but under a different operation name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://ejb.interfaceapi.oms.tnt.dordero.com/", ResponseNamespace:="http://ejb.interfaceapi.oms.tnt.dordero.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Overloads Function postInmateTransactionByPCP(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal String_1 As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal String_2 As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal String_3 As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal String_4 As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal String_5 As String) As <System.Xml.Serialization.XmlElementAttribute("return", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> postInmateTransactionByPCPResponseReturn
            Dim results() As Object = Me.Invoke("postInmateTransactionByPCP", New Object() {String_1, String_2, String_3, String_4, String_5})
            ' The cast yields postInmateTransactionByPCPResponseReturn. The Pin posting with the
            ' same five String_n inputs returns its own type.
            Return CType(results(0),postInmateTransactionByPCPResponseReturn)
        End Function
        
        Public Function BeginpostInmateTransactionByPCP(ByVal String_1 As String, ByVal String_2 As String, ByVal String_3 As String, ByVal String_4 As String, ByVal String_5 As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' This posting and the Pin five-string posting both use the element names String_1 to
            ' String_5. The operation name string is therefore the only thing that tells the two
            ' requests apart.
            Return Me.BeginInvoke("postInmateTransactionByPCP", New Object() {String_1, String_2, String_3, String_4, String_5}, callback, asyncState)
        End Function
        
        Public Function EndpostInmateTransactionByPCP(ByVal asyncResult As System.IAsyncResult) As postInmateTransactionByPCPResponseReturn
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),postInmateTransactionByPCPResponseReturn)
        End Function
        
        Public Overloads Sub postInmateTransactionByPCPAsync(ByVal String_1 As String, ByVal String_2 As String, ByVal String_3 As String, ByVal String_4 As String, ByVal String_5 As String)
            Me.postInmateTransactionByPCPAsync(String_1, String_2, String_3, String_4, String_5, Nothing)
        End Sub
        
        Public Overloads Sub postInmateTransactionByPCPAsync(ByVal String_1 As String, ByVal String_2 As String, ByVal String_3 As String, ByVal String_4 As String, ByVal String_5 As String, ByVal userState As Object)
            If (Me.postInmateTransactionByPCPOperationCompleted Is Nothing) Then
                Me.postInmateTransactionByPCPOperationCompleted = AddressOf Me.OnpostInmateTransactionByPCPOperationCompleted
            End If
            Me.InvokeAsync("postInmateTransactionByPCP", New Object() {String_1, String_2, String_3, String_4, String_5}, Me.postInmateTransactionByPCPOperationCompleted, userState)
        End Sub
        
        Private Sub OnpostInmateTransactionByPCPOperationCompleted(ByVal arg As Object)
            If (Not (Me.postInmateTransactionByPCPCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent postInmateTransactionByPCPCompleted(Me, New postInmateTransactionByPCPCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Four positional strings are sent as elements String_1 to String_4. This is the shortest
        ''' posting operation; it has no depositor or address elements.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://ejb.interfaceapi.oms.tnt.dordero.com/", ResponseNamespace:="http://ejb.interfaceapi.oms.tnt.dordero.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Overloads Function postInmateTransaction(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal String_1 As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal String_2 As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal String_3 As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal String_4 As String) As <System.Xml.Serialization.XmlElementAttribute("return", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> postInmateTransactionResponseReturn
            ' The array must list String_1 to String_4 in signature order. All are strings, so a
            ' swap still compiles.
            Dim results() As Object = Me.Invoke("postInmateTransaction", New Object() {String_1, String_2, String_3, String_4})
            Return CType(results(0),postInmateTransactionResponseReturn)
        End Function
        
        Public Function BeginpostInmateTransaction(ByVal String_1 As String, ByVal String_2 As String, ByVal String_3 As String, ByVal String_4 As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Sends the four strings in signature order. BeginInvoke looks up the same message
            ' metadata by this name, so it must match the blocking method's name exactly.
            Return Me.BeginInvoke("postInmateTransaction", New Object() {String_1, String_2, String_3, String_4}, callback, asyncState)
        End Function
        
        Public Function EndpostInmateTransaction(ByVal asyncResult As System.IAsyncResult) As postInmateTransactionResponseReturn
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),postInmateTransactionResponseReturn)
        End Function
        
        Public Overloads Sub postInmateTransactionAsync(ByVal String_1 As String, ByVal String_2 As String, ByVal String_3 As String, ByVal String_4 As String)
            Me.postInmateTransactionAsync(String_1, String_2, String_3, String_4, Nothing)
        End Sub
        
        Public Overloads Sub postInmateTransactionAsync(ByVal String_1 As String, ByVal String_2 As String, ByVal String_3 As String, ByVal String_4 As String, ByVal userState As Object)
            If (Me.postInmateTransactionOperationCompleted Is Nothing) Then
                Me.postInmateTransactionOperationCompleted = AddressOf Me.OnpostInmateTransactionOperationCompleted
            End If
            ' Like every other Async method, it creates its delegate once and reuses it for later
            ' postInmateTransaction calls.
            Me.InvokeAsync("postInmateTransaction", New Object() {String_1, String_2, String_3, String_4}, Me.postInmateTransactionOperationCompleted, userState)
        End Sub
        
        Private Sub OnpostInmateTransactionOperationCompleted(ByVal arg As Object)
            If (Not (Me.postInmateTransactionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' After this line the proxy holds nothing about the call. The event arguments are
                ' the only record handed to handlers.
                RaiseEvent postInmateTransactionCompleted(Me, New postInmateTransactionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Cancels the pending async call started with this userState. Its Completed event then
        ''' reports Cancelled. Calls made synchronously or through Begin are not affected.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' The base CancelAsync is protected, so this public shadowing method is how code
            ' outside the class cancels a call. It adds no logic of its own.
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Only the URL text is tested; nothing is contacted. A localhost URL on port 8080 gives
        ''' True. A localhost URL with no port gives False, because Uri reports the scheme's default
        ''' port, 80 for http or 443 for https. A URL that writes the loopback address as an IP
        ''' gives False, because only the host name is compared.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing and the String.Empty instance return False without building a Uri. The
            ' second test compares references, not content.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                ' Returning False here has two effects. In the constructor it keeps the base
                ' credentials and marks them as explicit, and in the Url setter it makes a Nothing
                ' new value count as non-local.
                Return false
            End If
            ' System.Uri throws UriFormatException for a string that is not an absolute URI.
            ' Through the constructor and the Url setter, a malformed URL therefore fails here
            ' rather than returning False.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Both tests must pass: the port must be at least 1024, and the host must equal
            ' localhost ignoring case. LOCALHOST on port 5000 passes, while port 1023, or any
            ' other host on any port, fails.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            ' Every other absolute URI ends here, including file URIs, for which Uri reports port
            ' -1.
            Return false
        End Function
    End Class
    
End Namespace
