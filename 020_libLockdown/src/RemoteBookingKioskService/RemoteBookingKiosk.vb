' Acts as a typed SOAP client for a remote kiosk deposit and kiosk-control service. Each operation
' passes its arguments, in declared order, to the base protocol class and casts the first returned
' object to the declared result type. Every operation has four shapes that share one wire call: a
' blocking call, a Begin/End pair, and an event-based Async call. The Async call sends its
' completion through a cached callback field to a matching Completed event. The Url and
' UseDefaultCredentials properties shadow the base ones. Default credentials turned on
' automatically for a local host are dropped when the address moves to a non-local one, unless the
' caller set them directly.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace RemoteBookingKioskService
    
    ''' <summary>
    ''' The namespace in WebServiceBinding is the same value used as RequestNamespace and
    ''' ResponseNamespace on every operation below, so request and response wrapper elements are
    ''' written and read in that namespace. DebuggerStepThrough makes the debugger step over these
    ''' members unless a breakpoint is set inside them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="BasicHttpBinding_IRemoteBookingKiosk", [Namespace]:="http://tempuri.org/")>  _
    Public Class RemoteBookingKiosk
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Holds one completion callback for each operation. Each callback is created on the first
        ''' Async call of that operation and reused for every later call on this instance. It always
        ''' points at the matching private completion method, which turns the base class's result
        ''' into the typed Completed event.
        ''' </summary>
        Private RemoteBookingKioskDepositOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Filled lazily by EnableKioskAsync and kept for the life of the instance.
        ''' </summary>
        Private EnableKioskOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Filled lazily by DisableKioskAsync. Like the other callback fields, it stays Nothing
        ''' until the first Async call.
        ''' </summary>
        Private DisableKioskOperationCompleted As System.Threading.SendOrPostCallback
        
        Private KioskRunningOperationCompleted As System.Threading.SendOrPostCallback
        
        Private FoundBillAcceptorOperationCompleted As System.Threading.SendOrPostCallback
        
        Private FoundCoinAcceptorOperationCompleted As System.Threading.SendOrPostCallback
        
        Private IsNewCreditOperationCompleted As System.Threading.SendOrPostCallback
        
        Private KioskServiceNameOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Filled lazily by KillServiceAsync. Its target raises an event without a typed result,
        ''' because KillService returns nothing.
        ''' </summary>
        Private KillServiceOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetAcceptorSettingsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private EmailConnectorCheckOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Becomes True once the caller assigns UseDefaultCredentials or the starting address is
        ''' not local. While it is False, the Url setter may switch default credentials off by
        ''' itself when the address changes.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        '''<remarks/>
        Public Sub New()
            MyBase.New
            ' Assigning through Me.Url runs the shadowed setter below rather than the base
            ' property directly, so the same credential rule applies from the start.
            Me.Url = "https://test.deposits.example/Services2/RemoteBookingKiosk.svc/wsdl"
            ' The address assigned above is not a localhost address, so this test is False and the
            ' Else branch runs. The If branch takes effect only for a localhost address with a
            ' port of 1024 or higher.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' Setting the shadowed property also sets the explicit flag to True. That is why
                ' the next line must come after this one: it resets the flag, so these credentials
                ' count as automatic and a later Url change may withdraw them.
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' A non-local starting address switches nothing on automatically. Marking the flag
                ' True therefore stops later Url assignments from ever changing
                ' UseDefaultCredentials.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        '''<remarks/>
        Public Shadows Property Url() As String
            Get
                ' Reads straight from the base class; only assignment adds behavior.
                Return MyBase.Url
            End Get
            Set
                ' Credentials are switched off only when all three conditions hold: the current
                ' address is local, the credentials were applied automatically, and the new
                ' address is not local. Example: moving from localhost on port 8080 to a remote
                ' host on port 443 turns them off. Moving between two localhost ports, or away
                ' from any non-local address, leaves them as they are. AndAlso short-circuits, so
                ' the new value is parsed only when the first two conditions hold.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' This writes to MyBase so the explicit flag stays False. Going through the
                    ' shadowed property would record the change as the caller's own choice.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The new address is stored only after the check, because the check reads the old
                ' address from MyBase.Url. Swapping these two steps would compare the new address
                ' with itself, and the rule would never fire.
                MyBase.Url = value
            End Set
        End Property
        
        '''<remarks/>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                ' Reads the base value, whether it came from the caller, the constructor or the
                ' Url setter.
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                ' Any assignment counts as the caller's decision, whether the value is True or
                ' False.
                MyBase.UseDefaultCredentials = value
                ' Once this flag is True, the Url setter leaves credentials alone for the rest of
                ' the instance's life; the flag is never set back to False after the constructor.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        '''<remarks/>
        Public Event RemoteBookingKioskDepositCompleted As RemoteBookingKioskDepositCompletedEventHandler
        
        '''<remarks/>
        Public Event EnableKioskCompleted As EnableKioskCompletedEventHandler
        
        '''<remarks/>
        Public Event DisableKioskCompleted As DisableKioskCompletedEventHandler
        
        '''<remarks/>
        Public Event KioskRunningCompleted As KioskRunningCompletedEventHandler
        
        '''<remarks/>
        Public Event FoundBillAcceptorCompleted As FoundBillAcceptorCompletedEventHandler
        
        '''<remarks/>
        Public Event FoundCoinAcceptorCompleted As FoundCoinAcceptorCompletedEventHandler
        
        '''<remarks/>
        Public Event IsNewCreditCompleted As IsNewCreditCompletedEventHandler
        
        '''<remarks/>
        Public Event KioskServiceNameCompleted As KioskServiceNameCompletedEventHandler
        
        '''<remarks/>
        Public Event KillServiceCompleted As KillServiceCompletedEventHandler
        
        '''<remarks/>
        Public Event GetAcceptorSettingsCompleted As GetAcceptorSettingsCompletedEventHandler
        
        '''<remarks/>
        Public Event EmailConnectorCheckCompleted As EmailConnectorCheckCompletedEventHandler
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IRemoteBookingKiosk/RemoteBookingKioskDeposit", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RemoteBookingKioskDeposit(ByVal AnswerComp As AnswerComponents, ByVal FacilityCode As String, ByVal Deposit As String) As RemoteBookingServiceResponse
            ' Invoke finds the operation by this name on the class and takes the SOAP action and
            ' namespaces from the attribute above. The string must therefore stay equal to the
            ' method name. The array must keep the parameter order, because the wrapped request
            ' writes each child element from the matching position. A SOAP fault from the service
            ' comes back as an exception, not as a return value.
            Dim results() As Object = Me.Invoke("RemoteBookingKioskDeposit", New Object() {AnswerComp, FacilityCode, Deposit})
            ' Element 0 of the results array holds the operation's return value. There are no
            ' ByRef parameters, so no other element is read.
            Return CType(results(0),RemoteBookingServiceResponse)
        End Function
        
        '''<remarks/>
        Public Function BeginRemoteBookingKioskDeposit(ByVal AnswerComp As AnswerComponents, ByVal FacilityCode As String, ByVal Deposit As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the same request without blocking. callback runs when the request finishes,
            ' and asyncState is handed back inside the returned IAsyncResult. That IAsyncResult
            ' must be passed to EndRemoteBookingKioskDeposit to get the response.
            Return Me.BeginInvoke("RemoteBookingKioskDeposit", New Object() {AnswerComp, FacilityCode, Deposit}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndRemoteBookingKioskDeposit(ByVal asyncResult As System.IAsyncResult) As RemoteBookingServiceResponse
            ' EndInvoke waits for the request started by the matching Begin method, then returns
            ' the same array shape as Invoke. A failure during the request is rethrown here, not
            ' in the Begin method.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),RemoteBookingServiceResponse)
        End Function
        
        '''<remarks/>
        Public Overloads Sub RemoteBookingKioskDepositAsync(ByVal AnswerComp As AnswerComponents, ByVal FacilityCode As String, ByVal Deposit As String)
            ' Forwards with Nothing as userState, so Completed handlers receive Nothing in
            ' UserState and cannot tell overlapping calls apart by it.
            Me.RemoteBookingKioskDepositAsync(AnswerComp, FacilityCode, Deposit, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub RemoteBookingKioskDepositAsync(ByVal AnswerComp As AnswerComponents, ByVal FacilityCode As String, ByVal Deposit As String, ByVal userState As Object)
            ' The delegate is created on first use and cached, so repeated Async calls reuse one
            ' instance instead of allocating a new delegate each time.
            If (Me.RemoteBookingKioskDepositOperationCompleted Is Nothing) Then
                Me.RemoteBookingKioskDepositOperationCompleted = AddressOf Me.OnRemoteBookingKioskDepositOperationCompleted
            End If
            ' InvokeAsync returns at once. When the request ends, the cached callback is posted to
            ' the SynchronizationContext captured at this call, so on a UI thread the Completed
            ' event is raised on that same thread.
            Me.InvokeAsync("RemoteBookingKioskDeposit", New Object() {AnswerComp, FacilityCode, Deposit}, Me.RemoteBookingKioskDepositOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Translates the base class's completion into the typed event for this operation.
        ''' </summary>
        Private Sub OnRemoteBookingKioskDepositOperationCompleted(ByVal arg As Object)
            ' VB exposes the event's delegate field under the event name followed by Event. With
            ' no subscribers, the finished result is dropped without building any event arguments.
            If (Not (Me.RemoteBookingKioskDepositCompletedEvent) Is Nothing) Then
                ' The callback given to InvokeAsync receives an InvokeCompletedEventArgs, which
                ' carries the results array, any exception, the cancel flag and the caller's
                ' userState.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The raw results array is passed on as received, together with Error, Cancelled
                ' and UserState.
                RaiseEvent RemoteBookingKioskDepositCompleted(Me, New RemoteBookingKioskDepositCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IRemoteBookingKiosk/EnableKiosk", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function EnableKiosk(ByVal AnswerComp As AnswerComponents, ByVal RemoteBookingKioskID As String, ByVal FacilityCode As String, ByVal EntityID As String, ByVal EntityName As String, ByVal MaxDeposit As Integer, ByVal StationID As Integer, ByVal CashDrawerID As Integer) As RemoteBookingServiceResponse
            ' Sends eight values in declared order. MaxDeposit, StationID and CashDrawerID go out
            ' as integers exactly as given; this method checks none of the values before sending
            ' them.
            Dim results() As Object = Me.Invoke("EnableKiosk", New Object() {AnswerComp, RemoteBookingKioskID, FacilityCode, EntityID, EntityName, MaxDeposit, StationID, CashDrawerID})
            ' The response is read from element 0, the same way as for the deposit operation.
            Return CType(results(0),RemoteBookingServiceResponse)
        End Function
        
        '''<remarks/>
        Public Function BeginEnableKiosk(ByVal AnswerComp As AnswerComponents, ByVal RemoteBookingKioskID As String, ByVal FacilityCode As String, ByVal EntityID As String, ByVal EntityName As String, ByVal MaxDeposit As Integer, ByVal StationID As Integer, ByVal CashDrawerID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The argument array here must match the synchronous EnableKiosk list element for
            ' element. The request is described by that method's attribute, looked up by the name
            ' "EnableKiosk".
            Return Me.BeginInvoke("EnableKiosk", New Object() {AnswerComp, RemoteBookingKioskID, FacilityCode, EntityID, EntityName, MaxDeposit, StationID, CashDrawerID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndEnableKiosk(ByVal asyncResult As System.IAsyncResult) As RemoteBookingServiceResponse
            ' Pass only an IAsyncResult returned by BeginEnableKiosk. Results are read by
            ' position, on the assumption that the request was this operation.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),RemoteBookingServiceResponse)
        End Function
        
        '''<remarks/>
        Public Overloads Sub EnableKioskAsync(ByVal AnswerComp As AnswerComponents, ByVal RemoteBookingKioskID As String, ByVal FacilityCode As String, ByVal EntityID As String, ByVal EntityName As String, ByVal MaxDeposit As Integer, ByVal StationID As Integer, ByVal CashDrawerID As Integer)
            ' Convenience overload that forwards all eight values unchanged, with Nothing as the
            ' state.
            Me.EnableKioskAsync(AnswerComp, RemoteBookingKioskID, FacilityCode, EntityID, EntityName, MaxDeposit, StationID, CashDrawerID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub EnableKioskAsync(ByVal AnswerComp As AnswerComponents, ByVal RemoteBookingKioskID As String, ByVal FacilityCode As String, ByVal EntityID As String, ByVal EntityName As String, ByVal MaxDeposit As Integer, ByVal StationID As Integer, ByVal CashDrawerID As Integer, ByVal userState As Object)
            ' Caches the completion delegate on first use, as the other Async methods do.
            If (Me.EnableKioskOperationCompleted Is Nothing) Then
                Me.EnableKioskOperationCompleted = AddressOf Me.OnEnableKioskOperationCompleted
            End If
            ' Each pending call is told apart by its userState. Give each call its own userState
            ' if CancelAsync is to stop one specific call.
            Me.InvokeAsync("EnableKiosk", New Object() {AnswerComp, RemoteBookingKioskID, FacilityCode, EntityID, EntityName, MaxDeposit, StationID, CashDrawerID}, Me.EnableKioskOperationCompleted, userState)
        End Sub
        
        Private Sub OnEnableKioskOperationCompleted(ByVal arg As Object)
            ' Without subscribers, the completion is discarded; the enable request has still been
            ' sent and processed.
            If (Not (Me.EnableKioskCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the outcome for EnableKioskCompleted. A failed call arrives here with
                ' Error set, not as an exception.
                RaiseEvent EnableKioskCompleted(Me, New EnableKioskCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IRemoteBookingKiosk/DisableKiosk", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DisableKiosk(ByVal AnswerComp As AnswerComponents, ByVal RemoteBookingKioskID As String, ByVal FacilityCode As String) As RemoteBookingServiceResponse
            ' Sends the kiosk identifier and facility code only; the response comes back as a
            ' RemoteBookingServiceResponse, just as for enabling.
            Dim results() As Object = Me.Invoke("DisableKiosk", New Object() {AnswerComp, RemoteBookingKioskID, FacilityCode})
            Return CType(results(0),RemoteBookingServiceResponse)
        End Function
        
        '''<remarks/>
        Public Function BeginDisableKiosk(ByVal AnswerComp As AnswerComponents, ByVal RemoteBookingKioskID As String, ByVal FacilityCode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same request as DisableKiosk, started without waiting; finish it with
            ' EndDisableKiosk.
            Return Me.BeginInvoke("DisableKiosk", New Object() {AnswerComp, RemoteBookingKioskID, FacilityCode}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndDisableKiosk(ByVal asyncResult As System.IAsyncResult) As RemoteBookingServiceResponse
            ' Blocks until the disable request completes, then returns its first result element.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),RemoteBookingServiceResponse)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DisableKioskAsync(ByVal AnswerComp As AnswerComponents, ByVal RemoteBookingKioskID As String, ByVal FacilityCode As String)
            ' Forwards to the overload below with Nothing as userState.
            Me.DisableKioskAsync(AnswerComp, RemoteBookingKioskID, FacilityCode, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DisableKioskAsync(ByVal AnswerComp As AnswerComponents, ByVal RemoteBookingKioskID As String, ByVal FacilityCode As String, ByVal userState As Object)
            ' Creates the completion delegate only on first use.
            If (Me.DisableKioskOperationCompleted Is Nothing) Then
                Me.DisableKioskOperationCompleted = AddressOf Me.OnDisableKioskOperationCompleted
            End If
            ' Returns before the service answers; the outcome arrives through
            ' DisableKioskCompleted.
            Me.InvokeAsync("DisableKiosk", New Object() {AnswerComp, RemoteBookingKioskID, FacilityCode}, Me.DisableKioskOperationCompleted, userState)
        End Sub
        
        Private Sub OnDisableKioskOperationCompleted(ByVal arg As Object)
            ' The check on the event field prevents allocating event arguments when no one is
            ' listening.
            If (Not (Me.DisableKioskCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the results array, error, cancel flag and userState to the typed
                ' DisableKiosk event arguments.
                RaiseEvent DisableKioskCompleted(Me, New DisableKioskCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IRemoteBookingKiosk/KioskRunning", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function KioskRunning(ByVal AnswerComp As AnswerComponents, ByVal RemoteBookingKioskID As String, ByVal FacilityCode As String) As RemoteBookingServiceResponse
            ' Takes the same three arguments as DisableKiosk and follows the same call and cast
            ' pattern.
            Dim results() As Object = Me.Invoke("KioskRunning", New Object() {AnswerComp, RemoteBookingKioskID, FacilityCode})
            Return CType(results(0),RemoteBookingServiceResponse)
        End Function
        
        '''<remarks/>
        Public Function BeginKioskRunning(ByVal AnswerComp As AnswerComponents, ByVal RemoteBookingKioskID As String, ByVal FacilityCode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Sends the KioskRunning request without waiting; callback runs when the reply or a
            ' failure arrives.
            Return Me.BeginInvoke("KioskRunning", New Object() {AnswerComp, RemoteBookingKioskID, FacilityCode}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndKioskRunning(ByVal asyncResult As System.IAsyncResult) As RemoteBookingServiceResponse
            ' Any exception from the request surfaces here, when the result is collected.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),RemoteBookingServiceResponse)
        End Function
        
        '''<remarks/>
        Public Overloads Sub KioskRunningAsync(ByVal AnswerComp As AnswerComponents, ByVal RemoteBookingKioskID As String, ByVal FacilityCode As String)
            ' Calls the four-argument overload with no user state.
            Me.KioskRunningAsync(AnswerComp, RemoteBookingKioskID, FacilityCode, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub KioskRunningAsync(ByVal AnswerComp As AnswerComponents, ByVal RemoteBookingKioskID As String, ByVal FacilityCode As String, ByVal userState As Object)
            ' Creates the completion delegate once; later calls reuse it.
            If (Me.KioskRunningOperationCompleted Is Nothing) Then
                Me.KioskRunningOperationCompleted = AddressOf Me.OnKioskRunningOperationCompleted
            End If
            ' The Completed event fires later on the captured synchronization context, not inside
            ' this call.
            Me.InvokeAsync("KioskRunning", New Object() {AnswerComp, RemoteBookingKioskID, FacilityCode}, Me.KioskRunningOperationCompleted, userState)
        End Sub
        
        Private Sub OnKioskRunningOperationCompleted(ByVal arg As Object)
            ' Does nothing when KioskRunningCompleted has no handlers.
            If (Not (Me.KioskRunningCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed arguments receive the raw results array from the base class.
                RaiseEvent KioskRunningCompleted(Me, New KioskRunningCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IRemoteBookingKiosk/FoundBillAcceptor", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FoundBillAcceptor(ByVal AnswerComp As AnswerComponents, ByVal RemoteBookingKioskID As String, ByVal FacilityCode As String) As RemoteBookingServiceResponse
            ' Sends the same three values as the other kiosk queries; the reply is a
            ' RemoteBookingServiceResponse.
            Dim results() As Object = Me.Invoke("FoundBillAcceptor", New Object() {AnswerComp, RemoteBookingKioskID, FacilityCode})
            Return CType(results(0),RemoteBookingServiceResponse)
        End Function
        
        '''<remarks/>
        Public Function BeginFoundBillAcceptor(ByVal AnswerComp As AnswerComponents, ByVal RemoteBookingKioskID As String, ByVal FacilityCode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the request without waiting; the caller must later pass the returned handle
            ' to EndFoundBillAcceptor.
            Return Me.BeginInvoke("FoundBillAcceptor", New Object() {AnswerComp, RemoteBookingKioskID, FacilityCode}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndFoundBillAcceptor(ByVal asyncResult As System.IAsyncResult) As RemoteBookingServiceResponse
            ' Reads element 0 after the call finishes.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),RemoteBookingServiceResponse)
        End Function
        
        '''<remarks/>
        Public Overloads Sub FoundBillAcceptorAsync(ByVal AnswerComp As AnswerComponents, ByVal RemoteBookingKioskID As String, ByVal FacilityCode As String)
            ' Short form without user state.
            Me.FoundBillAcceptorAsync(AnswerComp, RemoteBookingKioskID, FacilityCode, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub FoundBillAcceptorAsync(ByVal AnswerComp As AnswerComponents, ByVal RemoteBookingKioskID As String, ByVal FacilityCode As String, ByVal userState As Object)
            ' Creates the completion delegate lazily.
            If (Me.FoundBillAcceptorOperationCompleted Is Nothing) Then
                Me.FoundBillAcceptorOperationCompleted = AddressOf Me.OnFoundBillAcceptorOperationCompleted
            End If
            ' Queues the request; the reply arrives through FoundBillAcceptorCompleted.
            Me.InvokeAsync("FoundBillAcceptor", New Object() {AnswerComp, RemoteBookingKioskID, FacilityCode}, Me.FoundBillAcceptorOperationCompleted, userState)
        End Sub
        
        Private Sub OnFoundBillAcceptorOperationCompleted(ByVal arg As Object)
            ' Skips event construction when nothing is subscribed.
            If (Not (Me.FoundBillAcceptorCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the outcome to FoundBillAcceptorCompleted.
                RaiseEvent FoundBillAcceptorCompleted(Me, New FoundBillAcceptorCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IRemoteBookingKiosk/FoundCoinAcceptor", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FoundCoinAcceptor(ByVal AnswerComp As AnswerComponents, ByVal RemoteBookingKioskID As String, ByVal FacilityCode As String) As RemoteBookingServiceResponse
            ' Mirrors FoundBillAcceptor with a different operation name; the name string selects
            ' the SOAP action from this method's attribute.
            Dim results() As Object = Me.Invoke("FoundCoinAcceptor", New Object() {AnswerComp, RemoteBookingKioskID, FacilityCode})
            Return CType(results(0),RemoteBookingServiceResponse)
        End Function
        
        '''<remarks/>
        Public Function BeginFoundCoinAcceptor(ByVal AnswerComp As AnswerComponents, ByVal RemoteBookingKioskID As String, ByVal FacilityCode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking start of FoundCoinAcceptor.
            Return Me.BeginInvoke("FoundCoinAcceptor", New Object() {AnswerComp, RemoteBookingKioskID, FacilityCode}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndFoundCoinAcceptor(ByVal asyncResult As System.IAsyncResult) As RemoteBookingServiceResponse
            ' Collects the result, or rethrows the failure, of a call begun with
            ' BeginFoundCoinAcceptor.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),RemoteBookingServiceResponse)
        End Function
        
        '''<remarks/>
        Public Overloads Sub FoundCoinAcceptorAsync(ByVal AnswerComp As AnswerComponents, ByVal RemoteBookingKioskID As String, ByVal FacilityCode As String)
            ' Forwards with Nothing as userState.
            Me.FoundCoinAcceptorAsync(AnswerComp, RemoteBookingKioskID, FacilityCode, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub FoundCoinAcceptorAsync(ByVal AnswerComp As AnswerComponents, ByVal RemoteBookingKioskID As String, ByVal FacilityCode As String, ByVal userState As Object)
            ' Creates the delegate on the first coin-acceptor Async call.
            If (Me.FoundCoinAcceptorOperationCompleted Is Nothing) Then
                Me.FoundCoinAcceptorOperationCompleted = AddressOf Me.OnFoundCoinAcceptorOperationCompleted
            End If
            ' Returns immediately; completion is posted back later.
            Me.InvokeAsync("FoundCoinAcceptor", New Object() {AnswerComp, RemoteBookingKioskID, FacilityCode}, Me.FoundCoinAcceptorOperationCompleted, userState)
        End Sub
        
        Private Sub OnFoundCoinAcceptorOperationCompleted(ByVal arg As Object)
            ' No subscribers means no event arguments are built.
            If (Not (Me.FoundCoinAcceptorCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises FoundCoinAcceptorCompleted with the base class's outcome.
                RaiseEvent FoundCoinAcceptorCompleted(Me, New FoundCoinAcceptorCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IRemoteBookingKiosk/IsNewCredit", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function IsNewCredit(ByVal AnswerComp As AnswerComponents, ByVal RemoteBookingKioskID As String, ByVal FacilityCode As String) As RemoteBookingServiceResponse
            ' Same argument list as the other kiosk queries; returns the service's response
            ' object.
            Dim results() As Object = Me.Invoke("IsNewCredit", New Object() {AnswerComp, RemoteBookingKioskID, FacilityCode})
            Return CType(results(0),RemoteBookingServiceResponse)
        End Function
        
        '''<remarks/>
        Public Function BeginIsNewCredit(ByVal AnswerComp As AnswerComponents, ByVal RemoteBookingKioskID As String, ByVal FacilityCode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts IsNewCredit without blocking.
            Return Me.BeginInvoke("IsNewCredit", New Object() {AnswerComp, RemoteBookingKioskID, FacilityCode}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndIsNewCredit(ByVal asyncResult As System.IAsyncResult) As RemoteBookingServiceResponse
            ' EndInvoke returns the results array in the same shape as Invoke.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),RemoteBookingServiceResponse)
        End Function
        
        '''<remarks/>
        Public Overloads Sub IsNewCreditAsync(ByVal AnswerComp As AnswerComponents, ByVal RemoteBookingKioskID As String, ByVal FacilityCode As String)
            ' Overload without user state.
            Me.IsNewCreditAsync(AnswerComp, RemoteBookingKioskID, FacilityCode, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub IsNewCreditAsync(ByVal AnswerComp As AnswerComponents, ByVal RemoteBookingKioskID As String, ByVal FacilityCode As String, ByVal userState As Object)
            ' Creates the delegate lazily and caches it in its field.
            If (Me.IsNewCreditOperationCompleted Is Nothing) Then
                Me.IsNewCreditOperationCompleted = AddressOf Me.OnIsNewCreditOperationCompleted
            End If
            ' The outcome is delivered through IsNewCreditCompleted.
            Me.InvokeAsync("IsNewCredit", New Object() {AnswerComp, RemoteBookingKioskID, FacilityCode}, Me.IsNewCreditOperationCompleted, userState)
        End Sub
        
        Private Sub OnIsNewCreditOperationCompleted(ByVal arg As Object)
            ' Skips work when no handler is attached.
            If (Not (Me.IsNewCreditCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes all four parts of the outcome to the typed event arguments.
                RaiseEvent IsNewCreditCompleted(Me, New IsNewCreditCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IRemoteBookingKiosk/KioskServiceName", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function KioskServiceName(ByVal AnswerComp As AnswerComponents, ByVal RemoteBookingKioskID As String, ByVal FacilityCode As String) As String
            ' Unlike most operations here, this one's result is read as a plain String.
            Dim results() As Object = Me.Invoke("KioskServiceName", New Object() {AnswerComp, RemoteBookingKioskID, FacilityCode})
            ' Element 0 is cast to String, so the caller gets the text exactly as the service sent
            ' it, with no further parsing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginKioskServiceName(ByVal AnswerComp As AnswerComponents, ByVal RemoteBookingKioskID As String, ByVal FacilityCode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the request; EndKioskServiceName returns the same String result.
            Return Me.BeginInvoke("KioskServiceName", New Object() {AnswerComp, RemoteBookingKioskID, FacilityCode}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndKioskServiceName(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Casts to String, matching the synchronous method.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub KioskServiceNameAsync(ByVal AnswerComp As AnswerComponents, ByVal RemoteBookingKioskID As String, ByVal FacilityCode As String)
            ' Forwards with Nothing as userState.
            Me.KioskServiceNameAsync(AnswerComp, RemoteBookingKioskID, FacilityCode, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub KioskServiceNameAsync(ByVal AnswerComp As AnswerComponents, ByVal RemoteBookingKioskID As String, ByVal FacilityCode As String, ByVal userState As Object)
            ' Creates the completion delegate on first use.
            If (Me.KioskServiceNameOperationCompleted Is Nothing) Then
                Me.KioskServiceNameOperationCompleted = AddressOf Me.OnKioskServiceNameOperationCompleted
            End If
            ' The String result reaches handlers through KioskServiceNameCompleted.
            Me.InvokeAsync("KioskServiceName", New Object() {AnswerComp, RemoteBookingKioskID, FacilityCode}, Me.KioskServiceNameOperationCompleted, userState)
        End Sub
        
        Private Sub OnKioskServiceNameOperationCompleted(ByVal arg As Object)
            ' Drops the result if no handler is subscribed.
            If (Not (Me.KioskServiceNameCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed arguments receive the results array, whose element 0 is the String
                ' result.
                RaiseEvent KioskServiceNameCompleted(Me, New KioskServiceNameCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IRemoteBookingKiosk/KillService", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub KillService(ByVal AnswerComp As AnswerComponents, ByVal RemoteBookingKioskID As String, ByVal FacilityCode As String)
            ' This operation has no return value, so the array from Invoke is discarded. A caller
            ' learns only whether the call threw an exception.
            Me.Invoke("KillService", New Object() {AnswerComp, RemoteBookingKioskID, FacilityCode})
        End Sub
        
        '''<remarks/>
        Public Function BeginKillService(ByVal AnswerComp As AnswerComponents, ByVal RemoteBookingKioskID As String, ByVal FacilityCode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The callback still runs when the service answers, even though there is no result to
            ' read.
            Return Me.BeginInvoke("KillService", New Object() {AnswerComp, RemoteBookingKioskID, FacilityCode}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Sub EndKillService(ByVal asyncResult As System.IAsyncResult)
            ' Must still be called after BeginKillService, because only here does a failed request
            ' show up, as an exception.
            Me.EndInvoke(asyncResult)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub KillServiceAsync(ByVal AnswerComp As AnswerComponents, ByVal RemoteBookingKioskID As String, ByVal FacilityCode As String)
            ' Forwards with Nothing as userState.
            Me.KillServiceAsync(AnswerComp, RemoteBookingKioskID, FacilityCode, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub KillServiceAsync(ByVal AnswerComp As AnswerComponents, ByVal RemoteBookingKioskID As String, ByVal FacilityCode As String, ByVal userState As Object)
            ' Creates the delegate lazily, as the other Async methods do.
            If (Me.KillServiceOperationCompleted Is Nothing) Then
                Me.KillServiceOperationCompleted = AddressOf Me.OnKillServiceOperationCompleted
            End If
            ' Queues the request; only success or failure is reported back.
            Me.InvokeAsync("KillService", New Object() {AnswerComp, RemoteBookingKioskID, FacilityCode}, Me.KillServiceOperationCompleted, userState)
        End Sub
        
        Private Sub OnKillServiceOperationCompleted(ByVal arg As Object)
            ' Returns without building event arguments when nobody listens.
            If (Not (Me.KillServiceCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' With no return value there is no typed arguments class. The plain
                ' AsyncCompletedEventArgs carries only Error, Cancelled and UserState, and
                ' invokeArgs.Results is not used.
                RaiseEvent KillServiceCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IRemoteBookingKiosk/GetAcceptorSettings", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAcceptorSettings(ByVal AnswerComp As AnswerComponents, ByVal RemoteBookingKioskID As String, ByVal FacilityCode As String) As String
            ' Like KioskServiceName, the reply is a bare String rather than a response object.
            Dim results() As Object = Me.Invoke("GetAcceptorSettings", New Object() {AnswerComp, RemoteBookingKioskID, FacilityCode})
            ' Returns element 0 as text; any structure inside it is left for the caller to
            ' interpret.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetAcceptorSettings(ByVal AnswerComp As AnswerComponents, ByVal RemoteBookingKioskID As String, ByVal FacilityCode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the request without blocking; EndGetAcceptorSettings returns the String.
            Return Me.BeginInvoke("GetAcceptorSettings", New Object() {AnswerComp, RemoteBookingKioskID, FacilityCode}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetAcceptorSettings(ByVal asyncResult As System.IAsyncResult) As String
            ' Waits for the call begun with BeginGetAcceptorSettings and reads its results array.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetAcceptorSettingsAsync(ByVal AnswerComp As AnswerComponents, ByVal RemoteBookingKioskID As String, ByVal FacilityCode As String)
            ' Overload with no user state.
            Me.GetAcceptorSettingsAsync(AnswerComp, RemoteBookingKioskID, FacilityCode, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetAcceptorSettingsAsync(ByVal AnswerComp As AnswerComponents, ByVal RemoteBookingKioskID As String, ByVal FacilityCode As String, ByVal userState As Object)
            ' Creates the completion delegate on first use.
            If (Me.GetAcceptorSettingsOperationCompleted Is Nothing) Then
                Me.GetAcceptorSettingsOperationCompleted = AddressOf Me.OnGetAcceptorSettingsOperationCompleted
            End If
            ' The String result arrives later through GetAcceptorSettingsCompleted.
            Me.InvokeAsync("GetAcceptorSettings", New Object() {AnswerComp, RemoteBookingKioskID, FacilityCode}, Me.GetAcceptorSettingsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetAcceptorSettingsOperationCompleted(ByVal arg As Object)
            ' No handlers means no event arguments are built.
            If (Not (Me.GetAcceptorSettingsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the results array and status to the typed event arguments.
                RaiseEvent GetAcceptorSettingsCompleted(Me, New GetAcceptorSettingsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IRemoteBookingKiosk/EmailConnectorCheck", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function EmailConnectorCheck(ByVal AnswerComp As AnswerComponents, ByVal FacilityCode As String, ByVal GUIDRef As System.Guid) As RemoteBookingServiceResponse
            ' Takes a facility code and a Guid instead of a kiosk identifier. The Guid is a value
            ' type, so it is boxed into the array and can never be Nothing.
            Dim results() As Object = Me.Invoke("EmailConnectorCheck", New Object() {AnswerComp, FacilityCode, GUIDRef})
            ' Reads the response object from element 0.
            Return CType(results(0),RemoteBookingServiceResponse)
        End Function
        
        '''<remarks/>
        Public Function BeginEmailConnectorCheck(ByVal AnswerComp As AnswerComponents, ByVal FacilityCode As String, ByVal GUIDRef As System.Guid, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the request with the same three values in the same order.
            Return Me.BeginInvoke("EmailConnectorCheck", New Object() {AnswerComp, FacilityCode, GUIDRef}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndEmailConnectorCheck(ByVal asyncResult As System.IAsyncResult) As RemoteBookingServiceResponse
            ' Collects the result of a call begun with BeginEmailConnectorCheck.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),RemoteBookingServiceResponse)
        End Function
        
        '''<remarks/>
        Public Overloads Sub EmailConnectorCheckAsync(ByVal AnswerComp As AnswerComponents, ByVal FacilityCode As String, ByVal GUIDRef As System.Guid)
            ' Forwards with Nothing as userState.
            Me.EmailConnectorCheckAsync(AnswerComp, FacilityCode, GUIDRef, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub EmailConnectorCheckAsync(ByVal AnswerComp As AnswerComponents, ByVal FacilityCode As String, ByVal GUIDRef As System.Guid, ByVal userState As Object)
            ' Creates the delegate lazily.
            If (Me.EmailConnectorCheckOperationCompleted Is Nothing) Then
                Me.EmailConnectorCheckOperationCompleted = AddressOf Me.OnEmailConnectorCheckOperationCompleted
            End If
            ' Returns at once; the reply comes through EmailConnectorCheckCompleted.
            Me.InvokeAsync("EmailConnectorCheck", New Object() {AnswerComp, FacilityCode, GUIDRef}, Me.EmailConnectorCheckOperationCompleted, userState)
        End Sub
        
        Private Sub OnEmailConnectorCheckOperationCompleted(ByVal arg As Object)
            ' Skips everything when no handler is attached.
            If (Not (Me.EmailConnectorCheckCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises EmailConnectorCheckCompleted with the base class's outcome.
                RaiseEvent EmailConnectorCheckCompleted(Me, New EmailConnectorCheckCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Passes straight to the base class. The pending Async call registered with this
            ' userState is stopped, and its Completed event then reports Cancelled as True.
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Decides what counts as a local address for both the constructor and the Url setter.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing or the empty string returns False before any parsing, so an unset address is
            ' treated as non-local.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' Parsing needs an absolute address; a relative or malformed string makes the Uri
            ' constructor throw UriFormatException.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            ' Every other address, including any remote host on any port, is treated as non-local.
            Return false
        End Function
    End Class
    
End Namespace
