' Client for a SOAP web service that manages PINs for a site: adding, listing, reading, updating,
' releasing and deleting them, and reading or changing their debit balance. Every operation is
' offered four ways: a blocking call through Invoke, a Begin/End pair over BeginInvoke and
' EndInvoke, and two Async overloads that run through InvokeAsync and report back through a
' Completed event. Each call packs its arguments by position into an object array under the
' operation's name, and casts element 0 of the reply array to the typed result. The only state
' shared across calls is the per-operation completion delegates, cached on first use, and a flag
' recording whether UseDefaultCredentials was chosen by a caller, which the Url setter consults.
Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace RenmerenDebitTimeProxy
    
    ''' <summary>
    ''' The binding name and namespace here must agree with the service's description, since every
    ''' method below builds its SOAP action and wrapper elements in that same namespace.
    ''' DebuggerStepThrough makes the debugger step over these members rather than into them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="RenmerenDebitTimeProxySoap", [Namespace]:="http://tempuri.org/")>  _
    Public Class RenmerenDebitTimeProxy
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' This field and the eight after it hold one completion delegate per operation. Each stays
        ''' Nothing until the first call to that operation's Async overload, which binds it to the
        ''' matching On...OperationCompleted method; every later call reuses it, so no delegate is
        ''' built per call.
        ''' </summary>
        Private RenmerenChangePinOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RenmerenGetPinDebitBalanceOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RenmerenGetPinInfoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RenmerenUpdatePinDebitBalanceOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RenmerenUpdatePinOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RenmerenAddPinOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RenmerenGetPinListOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RenmerenDeletePinOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RenmerenReleasePinOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True once UseDefaultCredentials counts as chosen, either through the shadowing property
        ''' below or by the constructor's Else branch. While it is False, moving Url from a
        ''' localhost address to any other address switches default credentials off.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Sets the fixed service address first, then decides whether default credentials should
        ''' follow from that address or be left alone for the rest of the proxy's life.
        ''' </summary>
        Public Sub New()
            MyBase.New
            ' Goes through the shadowing Url setter below, so its credential rule also applies to
            ' this first value.
            Me.Url = "https://test.deposits.example/services/RenmerenDebitTimeProxy.asmx"
            ' The built-in address is not a localhost one on port 1024 or higher, so
            ' IsLocalFileSystemWebService returns False and the Else branch runs; the Then branch
            ' only comes into play if the address is changed to such a local one.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' Setting the shadowing property marks the flag True through its own setter, so
                ' the next line must reset it to record that these credentials were implied by a
                ' local address rather than chosen by a caller.
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a remote address the flag is set True from the start, so later Url changes
                ' never alter UseDefaultCredentials, whatever value it holds.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Declared Shadows, not Overrides: code holding this proxy through a base-typed reference
        ''' reaches the base Url and UseDefaultCredentials directly and skips the bookkeeping here.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' Example: base Url is a localhost address on port 8080, the flag is False because
                ' the constructor took its Then branch, and the new value names a remote host; all
                ' three tests pass and default credentials are dropped before the switch. AndAlso
                ' stops early, so the new value is parsed only when the first two tests pass, and
                ' a value System.Uri cannot parse then throws and leaves Url unchanged.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Written to the base property on purpose: going through
                    ' Me.UseDefaultCredentials would set the flag True and turn this automatic
                    ' reset into an explicit choice.
                    MyBase.UseDefaultCredentials = false
                End If
                ' Stored last, because the checks above compare the old base Url with the new
                ' value and would see only the new one if this ran first.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Any assignment, even of the value already held, marks the choice as explicit and ends
        ''' the Url setter's automatic reset for the rest of the object's life; only the constructor
        ''' ever sets the flag back to False.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' This event and the eight after it are raised only by the Async overloads of their
        ''' operation, once per call that completes, fails or is cancelled, and only if a handler is
        ''' attached at that moment; the blocking and Begin/End forms never raise them.
        ''' </summary>
        Public Event RenmerenChangePinCompleted As RenmerenChangePinCompletedEventHandler
        
        Public Event RenmerenGetPinDebitBalanceCompleted As RenmerenGetPinDebitBalanceCompletedEventHandler
        
        Public Event RenmerenGetPinInfoCompleted As RenmerenGetPinInfoCompletedEventHandler
        
        Public Event RenmerenUpdatePinDebitBalanceCompleted As RenmerenUpdatePinDebitBalanceCompletedEventHandler
        
        Public Event RenmerenUpdatePinCompleted As RenmerenUpdatePinCompletedEventHandler
        
        Public Event RenmerenAddPinCompleted As RenmerenAddPinCompletedEventHandler
        
        Public Event RenmerenGetPinListCompleted As RenmerenGetPinListCompletedEventHandler
        
        Public Event RenmerenDeletePinCompleted As RenmerenDeletePinCompletedEventHandler
        
        Public Event RenmerenReleasePinCompleted As RenmerenReleasePinCompletedEventHandler
        
        ''' <summary>
        ''' Invoke finds this method by the name string passed to it and reads this attribute for
        ''' the SOAP action and namespaces, so renaming the method without changing that string
        ''' breaks the call. In the wrapped literal style every argument becomes a child element of
        ''' one RenmerenChangePin element, in array order.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RenmerenChangePin", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RenmerenChangePin(ByVal SecurityToken As String, ByVal Endpoint As String, ByVal SiteID As String, ByVal OldPin As String, ByVal NewPin As String, ByVal TokenCredentials As AnswerComponents) As ChangePinResult
            ' Values are matched to the declared parameters by position, so the array must keep
            ' the parameter list's order; a SOAP fault from the service surfaces here as an
            ' exception thrown to the caller.
            Dim results() As Object = Me.Invoke("RenmerenChangePin", New Object() {SecurityToken, Endpoint, SiteID, OldPin, NewPin, TokenCredentials})
            ' Element 0 carries the return value; CType of Nothing is Nothing, so an empty element
            ' 0 reaches the caller as Nothing rather than as an error.
            Return CType(results(0),ChangePinResult)
        End Function
        
        ''' <summary>
        ''' Starts the same request without blocking; the returned IAsyncResult must go to
        ''' EndRenmerenChangePin to obtain the result, and callback, when given, runs once the reply
        ''' has arrived.
        ''' </summary>
        Public Function BeginRenmerenChangePin(ByVal SecurityToken As String, ByVal Endpoint As String, ByVal SiteID As String, ByVal OldPin As String, ByVal NewPin As String, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("RenmerenChangePin", New Object() {SecurityToken, Endpoint, SiteID, OldPin, NewPin, TokenCredentials}, callback, asyncState)
        End Function
        
        Public Function EndRenmerenChangePin(ByVal asyncResult As System.IAsyncResult) As ChangePinResult
            ' EndInvoke blocks if the request is still running and rethrows any failure of the
            ' request here, not from the Begin call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),ChangePinResult)
        End Function
        
        ''' <summary>
        ''' Shorthand that passes Nothing as userState, so the completed event reports Nothing in
        ''' UserState.
        ''' </summary>
        Public Overloads Sub RenmerenChangePinAsync(ByVal SecurityToken As String, ByVal Endpoint As String, ByVal SiteID As String, ByVal OldPin As String, ByVal NewPin As String, ByVal TokenCredentials As AnswerComponents)
            Me.RenmerenChangePinAsync(SecurityToken, Endpoint, SiteID, OldPin, NewPin, TokenCredentials, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState comes back in the event's UserState and is the key CancelAsync uses; a
        ''' non-null value must differ from that of any call still pending on this proxy, otherwise
        ''' InvokeAsync throws.
        ''' </summary>
        Public Overloads Sub RenmerenChangePinAsync(ByVal SecurityToken As String, ByVal Endpoint As String, ByVal SiteID As String, ByVal OldPin As String, ByVal NewPin As String, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            ' Built on the first call only; later calls find the cached delegate and skip this
            ' assignment.
            If (Me.RenmerenChangePinOperationCompleted Is Nothing) Then
                Me.RenmerenChangePinOperationCompleted = AddressOf Me.OnRenmerenChangePinOperationCompleted
            End If
            ' Returns at once; when the request ends, InvokeAsync calls the cached delegate with
            ' an InvokeCompletedEventArgs holding the result array, any error, the cancelled flag
            ' and userState.
            Me.InvokeAsync("RenmerenChangePin", New Object() {SecurityToken, Endpoint, SiteID, OldPin, NewPin, TokenCredentials}, Me.RenmerenChangePinOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs once per finished RenmerenChangePinAsync call; arg is the InvokeCompletedEventArgs
        ''' that InvokeAsync supplies, which is why the cast below holds.
        ''' </summary>
        Private Sub OnRenmerenChangePinOperationCompleted(ByVal arg As Object)
            ' RenmerenChangePinCompletedEvent is the backing field VB creates for the event. With
            ' no subscriber, the reply is dropped without raising anything. The event is raised
            ' through the synchronization context that was current when the call was started.
            If (Not (Me.RenmerenChangePinCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState pass over unchanged; a failed or
                ' cancelled call still raises the event, so handlers need to test Error and
                ' Cancelled before reading the result.
                RaiseEvent RenmerenChangePinCompleted(Me, New RenmerenChangePinCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Pin is sent as an Integer here and in most operations, while RenmerenChangePin sends the
        ''' old and new PIN as strings exactly as given.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RenmerenGetPinDebitBalance", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RenmerenGetPinDebitBalance(ByVal SecurityToken As String, ByVal Endpoint As String, ByVal SiteID As String, ByVal Pin As Integer, ByVal TokenCredentials As AnswerComponents) As GetPinDebitBalanceResult
            ' Pin travels as an Integer element, so a PIN typed as 0042 reaches the service as 42;
            ' an Integer keeps no leading zeros.
            Dim results() As Object = Me.Invoke("RenmerenGetPinDebitBalance", New Object() {SecurityToken, Endpoint, SiteID, Pin, TokenCredentials})
            ' Cast the same way as in RenmerenChangePin: Nothing in element 0 is returned as
            ' Nothing.
            Return CType(results(0),GetPinDebitBalanceResult)
        End Function
        
        ''' <summary>
        ''' asyncState is handed back through IAsyncResult.AsyncState and is never sent to the
        ''' service.
        ''' </summary>
        Public Function BeginRenmerenGetPinDebitBalance(ByVal SecurityToken As String, ByVal Endpoint As String, ByVal SiteID As String, ByVal Pin As Integer, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("RenmerenGetPinDebitBalance", New Object() {SecurityToken, Endpoint, SiteID, Pin, TokenCredentials}, callback, asyncState)
        End Function
        
        Public Function EndRenmerenGetPinDebitBalance(ByVal asyncResult As System.IAsyncResult) As GetPinDebitBalanceResult
            ' Any request failure is rethrown here, after which element 0 is cast just as in the
            ' blocking form.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),GetPinDebitBalanceResult)
        End Function
        
        Public Overloads Sub RenmerenGetPinDebitBalanceAsync(ByVal SecurityToken As String, ByVal Endpoint As String, ByVal SiteID As String, ByVal Pin As Integer, ByVal TokenCredentials As AnswerComponents)
            ' Forwards with Nothing as userState to the overload that does the work.
            Me.RenmerenGetPinDebitBalanceAsync(SecurityToken, Endpoint, SiteID, Pin, TokenCredentials, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same flow as RenmerenChangePinAsync: the delegate is cached on first use, then
        ''' InvokeAsync is started with the five arguments in declared order.
        ''' </summary>
        Public Overloads Sub RenmerenGetPinDebitBalanceAsync(ByVal SecurityToken As String, ByVal Endpoint As String, ByVal SiteID As String, ByVal Pin As Integer, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            If (Me.RenmerenGetPinDebitBalanceOperationCompleted Is Nothing) Then
                Me.RenmerenGetPinDebitBalanceOperationCompleted = AddressOf Me.OnRenmerenGetPinDebitBalanceOperationCompleted
            End If
            Me.InvokeAsync("RenmerenGetPinDebitBalance", New Object() {SecurityToken, Endpoint, SiteID, Pin, TokenCredentials}, Me.RenmerenGetPinDebitBalanceOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' With no handler attached to RenmerenGetPinDebitBalanceCompleted, the result and any
        ''' error of the request are both discarded.
        ''' </summary>
        Private Sub OnRenmerenGetPinDebitBalanceOperationCompleted(ByVal arg As Object)
            If (Not (Me.RenmerenGetPinDebitBalanceCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RenmerenGetPinDebitBalanceCompleted(Me, New RenmerenGetPinDebitBalanceCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes the same five arguments in the same order as RenmerenGetPinDebitBalance and
        ''' RenmerenDeletePin; only the operation name string and the result type differ.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RenmerenGetPinInfo", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RenmerenGetPinInfo(ByVal SecurityToken As String, ByVal Endpoint As String, ByVal SiteID As String, ByVal Pin As Integer, ByVal TokenCredentials As AnswerComponents) As GetPinInfoResult
            ' A fault from the service is thrown here; element 0 is then cast to GetPinInfoResult.
            Dim results() As Object = Me.Invoke("RenmerenGetPinInfo", New Object() {SecurityToken, Endpoint, SiteID, Pin, TokenCredentials})
            Return CType(results(0),GetPinInfoResult)
        End Function
        
        ''' <summary>
        ''' Pairs with EndRenmerenGetPinInfo on this same proxy; asyncState is kept locally and
        ''' never sent.
        ''' </summary>
        Public Function BeginRenmerenGetPinInfo(ByVal SecurityToken As String, ByVal Endpoint As String, ByVal SiteID As String, ByVal Pin As Integer, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("RenmerenGetPinInfo", New Object() {SecurityToken, Endpoint, SiteID, Pin, TokenCredentials}, callback, asyncState)
        End Function
        
        Public Function EndRenmerenGetPinInfo(ByVal asyncResult As System.IAsyncResult) As GetPinInfoResult
            ' Blocks until the reply is in, then rethrows any error or returns element 0 cast to
            ' GetPinInfoResult.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),GetPinInfoResult)
        End Function
        
        Public Overloads Sub RenmerenGetPinInfoAsync(ByVal SecurityToken As String, ByVal Endpoint As String, ByVal SiteID As String, ByVal Pin As Integer, ByVal TokenCredentials As AnswerComponents)
            Me.RenmerenGetPinInfoAsync(SecurityToken, Endpoint, SiteID, Pin, TokenCredentials, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState must not equal that of another call still pending on this proxy, since
        ''' InvokeAsync keys its pending calls by it.
        ''' </summary>
        Public Overloads Sub RenmerenGetPinInfoAsync(ByVal SecurityToken As String, ByVal Endpoint As String, ByVal SiteID As String, ByVal Pin As Integer, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            If (Me.RenmerenGetPinInfoOperationCompleted Is Nothing) Then
                Me.RenmerenGetPinInfoOperationCompleted = AddressOf Me.OnRenmerenGetPinInfoOperationCompleted
            End If
            Me.InvokeAsync("RenmerenGetPinInfo", New Object() {SecurityToken, Endpoint, SiteID, Pin, TokenCredentials}, Me.RenmerenGetPinInfoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises RenmerenGetPinInfoCompleted only when a handler is attached; otherwise the
        ''' finished call leaves no trace.
        ''' </summary>
        Private Sub OnRenmerenGetPinInfoOperationCompleted(ByVal arg As Object)
            If (Not (Me.RenmerenGetPinInfoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RenmerenGetPinInfoCompleted(Me, New RenmerenGetPinInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Thirteen arguments go out in this order; TransDate and TransTime are plain strings, so
        ''' their format is left entirely to the caller and the service, with no check here.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RenmerenUpdatePinDebitBalance", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RenmerenUpdatePinDebitBalance(ByVal SecurityToken As String, ByVal Endpoint As String, ByVal SiteID As String, ByVal Pin As Integer, ByVal TransactionID As String, ByVal SenderCode As String, ByVal TransDate As String, ByVal TransTime As String, ByVal PayType As String, ByVal ModifyBalance As Integer, ByVal POA As String, ByVal Notes As String, ByVal TokenCredentials As AnswerComponents) As UpdatePinDebitBalanceResult
            ' ModifyBalance is an Integer, so only whole-number changes can be expressed; the
            ' proxy sends it as given, positive or negative, without comparing it to any balance.
            Dim results() As Object = Me.Invoke("RenmerenUpdatePinDebitBalance", New Object() {SecurityToken, Endpoint, SiteID, Pin, TransactionID, SenderCode, TransDate, TransTime, PayType, ModifyBalance, POA, Notes, TokenCredentials})
            Return CType(results(0),UpdatePinDebitBalanceResult)
        End Function
        
        ''' <summary>
        ''' Carries the same thirteen values as the blocking call, followed by callback and
        ''' asyncState.
        ''' </summary>
        Public Function BeginRenmerenUpdatePinDebitBalance(ByVal SecurityToken As String, ByVal Endpoint As String, ByVal SiteID As String, ByVal Pin As Integer, ByVal TransactionID As String, ByVal SenderCode As String, ByVal TransDate As String, ByVal TransTime As String, ByVal PayType As String, ByVal ModifyBalance As Integer, ByVal POA As String, ByVal Notes As String, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("RenmerenUpdatePinDebitBalance", New Object() {SecurityToken, Endpoint, SiteID, Pin, TransactionID, SenderCode, TransDate, TransTime, PayType, ModifyBalance, POA, Notes, TokenCredentials}, callback, asyncState)
        End Function
        
        Public Function EndRenmerenUpdatePinDebitBalance(ByVal asyncResult As System.IAsyncResult) As UpdatePinDebitBalanceResult
            ' Any fault of the update is rethrown here, not from the Begin call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),UpdatePinDebitBalanceResult)
        End Function
        
        Public Overloads Sub RenmerenUpdatePinDebitBalanceAsync(ByVal SecurityToken As String, ByVal Endpoint As String, ByVal SiteID As String, ByVal Pin As Integer, ByVal TransactionID As String, ByVal SenderCode As String, ByVal TransDate As String, ByVal TransTime As String, ByVal PayType As String, ByVal ModifyBalance As Integer, ByVal POA As String, ByVal Notes As String, ByVal TokenCredentials As AnswerComponents)
            ' Supplies Nothing as userState; the remaining thirteen values are forwarded in the
            ' same order.
            Me.RenmerenUpdatePinDebitBalanceAsync(SecurityToken, Endpoint, SiteID, Pin, TransactionID, SenderCode, TransDate, TransTime, PayType, ModifyBalance, POA, Notes, TokenCredentials, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the update without waiting; its outcome, including any fault, arrives only
        ''' through RenmerenUpdatePinDebitBalanceCompleted.
        ''' </summary>
        Public Overloads Sub RenmerenUpdatePinDebitBalanceAsync(ByVal SecurityToken As String, ByVal Endpoint As String, ByVal SiteID As String, ByVal Pin As Integer, ByVal TransactionID As String, ByVal SenderCode As String, ByVal TransDate As String, ByVal TransTime As String, ByVal PayType As String, ByVal ModifyBalance As Integer, ByVal POA As String, ByVal Notes As String, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            If (Me.RenmerenUpdatePinDebitBalanceOperationCompleted Is Nothing) Then
                Me.RenmerenUpdatePinDebitBalanceOperationCompleted = AddressOf Me.OnRenmerenUpdatePinDebitBalanceOperationCompleted
            End If
            Me.InvokeAsync("RenmerenUpdatePinDebitBalance", New Object() {SecurityToken, Endpoint, SiteID, Pin, TransactionID, SenderCode, TransDate, TransTime, PayType, ModifyBalance, POA, Notes, TokenCredentials}, Me.RenmerenUpdatePinDebitBalanceOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Without a handler on RenmerenUpdatePinDebitBalanceCompleted, neither the result nor a
        ''' failure of the update is reported anywhere.
        ''' </summary>
        Private Sub OnRenmerenUpdatePinDebitBalanceOperationCompleted(ByVal arg As Object)
            If (Not (Me.RenmerenUpdatePinDebitBalanceCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RenmerenUpdatePinDebitBalanceCompleted(Me, New RenmerenUpdatePinDebitBalanceCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This argument order differs from RenmerenAddPin: ActivationDate comes last here, but
        ''' directly after Balance there. The positional arrays of the two operations are not
        ''' interchangeable.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RenmerenUpdatePin", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RenmerenUpdatePin(ByVal SecurityToken As String, ByVal Endpoint As String, ByVal SiteID As String, ByVal Pin As Integer, ByVal Name As String, ByVal Active As Boolean, ByVal RecLevel As String, ByVal Location As String, ByVal Notes As String, ByVal ActivationDate As String, ByVal TokenCredentials As AnswerComponents) As UpdatePinResult
            ' Active goes out as a Boolean element; the remaining fields after Pin are strings
            ' passed through as given, so any validation of RecLevel, Location or ActivationDate
            ' happens outside this proxy.
            Dim results() As Object = Me.Invoke("RenmerenUpdatePin", New Object() {SecurityToken, Endpoint, SiteID, Pin, Name, Active, RecLevel, Location, Notes, ActivationDate, TokenCredentials})
            ' Element 0 is cast to UpdatePinResult; Nothing there reaches the caller as Nothing.
            Return CType(results(0),UpdatePinResult)
        End Function
        
        ''' <summary>
        ''' The eleven operation values keep the same order as the blocking form, followed by
        ''' callback and asyncState.
        ''' </summary>
        Public Function BeginRenmerenUpdatePin(ByVal SecurityToken As String, ByVal Endpoint As String, ByVal SiteID As String, ByVal Pin As Integer, ByVal Name As String, ByVal Active As Boolean, ByVal RecLevel As String, ByVal Location As String, ByVal Notes As String, ByVal ActivationDate As String, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("RenmerenUpdatePin", New Object() {SecurityToken, Endpoint, SiteID, Pin, Name, Active, RecLevel, Location, Notes, ActivationDate, TokenCredentials}, callback, asyncState)
        End Function
        
        Public Function EndRenmerenUpdatePin(ByVal asyncResult As System.IAsyncResult) As UpdatePinResult
            ' EndInvoke blocks until the update completes and rethrows its error, if any.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),UpdatePinResult)
        End Function
        
        Public Overloads Sub RenmerenUpdatePinAsync(ByVal SecurityToken As String, ByVal Endpoint As String, ByVal SiteID As String, ByVal Pin As Integer, ByVal Name As String, ByVal Active As Boolean, ByVal RecLevel As String, ByVal Location As String, ByVal Notes As String, ByVal ActivationDate As String, ByVal TokenCredentials As AnswerComponents)
            ' Passes Nothing for userState; all eleven values are forwarded in place.
            Me.RenmerenUpdatePinAsync(SecurityToken, Endpoint, SiteID, Pin, Name, Active, RecLevel, Location, Notes, ActivationDate, TokenCredentials, Nothing)
        End Sub
        
        ''' <summary>
        ''' The cached delegate and the argument order both match the blocking RenmerenUpdatePin.
        ''' </summary>
        Public Overloads Sub RenmerenUpdatePinAsync(ByVal SecurityToken As String, ByVal Endpoint As String, ByVal SiteID As String, ByVal Pin As Integer, ByVal Name As String, ByVal Active As Boolean, ByVal RecLevel As String, ByVal Location As String, ByVal Notes As String, ByVal ActivationDate As String, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            If (Me.RenmerenUpdatePinOperationCompleted Is Nothing) Then
                Me.RenmerenUpdatePinOperationCompleted = AddressOf Me.OnRenmerenUpdatePinOperationCompleted
            End If
            Me.InvokeAsync("RenmerenUpdatePin", New Object() {SecurityToken, Endpoint, SiteID, Pin, Name, Active, RecLevel, Location, Notes, ActivationDate, TokenCredentials}, Me.RenmerenUpdatePinOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The cast of arg holds because InvokeAsync supplies an InvokeCompletedEventArgs for this
        ''' operation's delegate.
        ''' </summary>
        Private Sub OnRenmerenUpdatePinOperationCompleted(ByVal arg As Object)
            If (Not (Me.RenmerenUpdatePinCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RenmerenUpdatePinCompleted(Me, New RenmerenUpdatePinCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Balance sets the starting amount when the PIN is added; later changes go through
        ''' RenmerenUpdatePinDebitBalance.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RenmerenAddPin", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RenmerenAddPin(ByVal SecurityToken As String, ByVal Endpoint As String, ByVal SiteID As String, ByVal Pin As Integer, ByVal Name As String, ByVal Active As Boolean, ByVal Balance As Integer, ByVal ActivationDate As String, ByVal RecLevel As String, ByVal Location As String, ByVal Notes As String, ByVal TokenCredentials As AnswerComponents) As AddPinResult
            ' Twelve arguments; Balance is an Integer, so the starting amount can only be a whole
            ' number, and the proxy sends it without any range check.
            Dim results() As Object = Me.Invoke("RenmerenAddPin", New Object() {SecurityToken, Endpoint, SiteID, Pin, Name, Active, Balance, ActivationDate, RecLevel, Location, Notes, TokenCredentials})
            ' Element 0 is cast to AddPinResult; a service fault has already been thrown by Invoke
            ' before this line runs.
            Return CType(results(0),AddPinResult)
        End Function
        
        Public Function BeginRenmerenAddPin(ByVal SecurityToken As String, ByVal Endpoint As String, ByVal SiteID As String, ByVal Pin As Integer, ByVal Name As String, ByVal Active As Boolean, ByVal Balance As Integer, ByVal ActivationDate As String, ByVal RecLevel As String, ByVal Location As String, ByVal Notes As String, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same twelve values in the same positions as the blocking call, with callback and
            ' asyncState appended.
            Return Me.BeginInvoke("RenmerenAddPin", New Object() {SecurityToken, Endpoint, SiteID, Pin, Name, Active, Balance, ActivationDate, RecLevel, Location, Notes, TokenCredentials}, callback, asyncState)
        End Function
        
        Public Function EndRenmerenAddPin(ByVal asyncResult As System.IAsyncResult) As AddPinResult
            ' Rethrows any failure of the add; a caller that never calls this end method never
            ' sees that failure.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),AddPinResult)
        End Function
        
        Public Overloads Sub RenmerenAddPinAsync(ByVal SecurityToken As String, ByVal Endpoint As String, ByVal SiteID As String, ByVal Pin As Integer, ByVal Name As String, ByVal Active As Boolean, ByVal Balance As Integer, ByVal ActivationDate As String, ByVal RecLevel As String, ByVal Location As String, ByVal Notes As String, ByVal TokenCredentials As AnswerComponents)
            ' Shorthand with Nothing as userState; all twelve values are forwarded in order.
            Me.RenmerenAddPinAsync(SecurityToken, Endpoint, SiteID, Pin, Name, Active, Balance, ActivationDate, RecLevel, Location, Notes, TokenCredentials, Nothing)
        End Sub
        
        ''' <summary>
        ''' Balance and ActivationDate keep the same positions as in RenmerenAddPin, directly after
        ''' Active.
        ''' </summary>
        Public Overloads Sub RenmerenAddPinAsync(ByVal SecurityToken As String, ByVal Endpoint As String, ByVal SiteID As String, ByVal Pin As Integer, ByVal Name As String, ByVal Active As Boolean, ByVal Balance As Integer, ByVal ActivationDate As String, ByVal RecLevel As String, ByVal Location As String, ByVal Notes As String, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            If (Me.RenmerenAddPinOperationCompleted Is Nothing) Then
                Me.RenmerenAddPinOperationCompleted = AddressOf Me.OnRenmerenAddPinOperationCompleted
            End If
            Me.InvokeAsync("RenmerenAddPin", New Object() {SecurityToken, Endpoint, SiteID, Pin, Name, Active, Balance, ActivationDate, RecLevel, Location, Notes, TokenCredentials}, Me.RenmerenAddPinOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises RenmerenAddPinCompleted only if a handler is attached at the moment the reply is
        ''' processed.
        ''' </summary>
        Private Sub OnRenmerenAddPinOperationCompleted(ByVal arg As Object)
            If (Not (Me.RenmerenAddPinCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RenmerenAddPinCompleted(Me, New RenmerenAddPinCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The only operation without a Pin argument: it is scoped by SiteID alone and returns
        ''' everything in one GetPinListResult, with no paging arguments.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RenmerenGetPinList", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RenmerenGetPinList(ByVal SecurityToken As String, ByVal Endpoint As String, ByVal SiteID As String, ByVal TokenCredentials As AnswerComponents) As GetPinListResult
            ' Four values in declared order; a service fault is thrown from here.
            Dim results() As Object = Me.Invoke("RenmerenGetPinList", New Object() {SecurityToken, Endpoint, SiteID, TokenCredentials})
            Return CType(results(0),GetPinListResult)
        End Function
        
        Public Function BeginRenmerenGetPinList(ByVal SecurityToken As String, ByVal Endpoint As String, ByVal SiteID As String, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking form of the list request; EndRenmerenGetPinList returns the same
            ' GetPinListResult.
            Return Me.BeginInvoke("RenmerenGetPinList", New Object() {SecurityToken, Endpoint, SiteID, TokenCredentials}, callback, asyncState)
        End Function
        
        Public Function EndRenmerenGetPinList(ByVal asyncResult As System.IAsyncResult) As GetPinListResult
            ' Blocks until the list has arrived, then returns element 0 or rethrows the request's
            ' error.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),GetPinListResult)
        End Function
        
        Public Overloads Sub RenmerenGetPinListAsync(ByVal SecurityToken As String, ByVal Endpoint As String, ByVal SiteID As String, ByVal TokenCredentials As AnswerComponents)
            ' Forwards with Nothing as userState.
            Me.RenmerenGetPinListAsync(SecurityToken, Endpoint, SiteID, TokenCredentials, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState doubles as the key for CancelAsync, so a caller that wants to cancel a list
        ''' request needs to pass a distinct object here.
        ''' </summary>
        Public Overloads Sub RenmerenGetPinListAsync(ByVal SecurityToken As String, ByVal Endpoint As String, ByVal SiteID As String, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            If (Me.RenmerenGetPinListOperationCompleted Is Nothing) Then
                Me.RenmerenGetPinListOperationCompleted = AddressOf Me.OnRenmerenGetPinListOperationCompleted
            End If
            Me.InvokeAsync("RenmerenGetPinList", New Object() {SecurityToken, Endpoint, SiteID, TokenCredentials}, Me.RenmerenGetPinListOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' A cancelled list request still raises RenmerenGetPinListCompleted, with Cancelled set,
        ''' when a handler is attached.
        ''' </summary>
        Private Sub OnRenmerenGetPinListOperationCompleted(ByVal arg As Object)
            If (Not (Me.RenmerenGetPinListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RenmerenGetPinListCompleted(Me, New RenmerenGetPinListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RenmerenDeletePin", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RenmerenDeletePin(ByVal SecurityToken As String, ByVal Endpoint As String, ByVal SiteID As String, ByVal Pin As Integer, ByVal TokenCredentials As AnswerComponents) As DeletePinResult
            ' Same five-value layout as RenmerenGetPinInfo; only the operation name string selects
            ' deletion over lookup, so that string must not be copied between them unchanged.
            Dim results() As Object = Me.Invoke("RenmerenDeletePin", New Object() {SecurityToken, Endpoint, SiteID, Pin, TokenCredentials})
            ' Element 0 is cast to DeletePinResult; any fault from the delete was already thrown
            ' by Invoke.
            Return CType(results(0),DeletePinResult)
        End Function
        
        Public Function BeginRenmerenDeletePin(ByVal SecurityToken As String, ByVal Endpoint As String, ByVal SiteID As String, ByVal Pin As Integer, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the delete without waiting; it counts as finished only once
            ' EndRenmerenDeletePin is called or the callback runs.
            Return Me.BeginInvoke("RenmerenDeletePin", New Object() {SecurityToken, Endpoint, SiteID, Pin, TokenCredentials}, callback, asyncState)
        End Function
        
        Public Function EndRenmerenDeletePin(ByVal asyncResult As System.IAsyncResult) As DeletePinResult
            ' Rethrows any failure of the delete here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),DeletePinResult)
        End Function
        
        Public Overloads Sub RenmerenDeletePinAsync(ByVal SecurityToken As String, ByVal Endpoint As String, ByVal SiteID As String, ByVal Pin As Integer, ByVal TokenCredentials As AnswerComponents)
            ' Passes Nothing as userState to the full overload.
            Me.RenmerenDeletePinAsync(SecurityToken, Endpoint, SiteID, Pin, TokenCredentials, Nothing)
        End Sub
        
        ''' <summary>
        ''' Five operation values plus userState; the delegate is bound on the first call and reused
        ''' after that.
        ''' </summary>
        Public Overloads Sub RenmerenDeletePinAsync(ByVal SecurityToken As String, ByVal Endpoint As String, ByVal SiteID As String, ByVal Pin As Integer, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            If (Me.RenmerenDeletePinOperationCompleted Is Nothing) Then
                Me.RenmerenDeletePinOperationCompleted = AddressOf Me.OnRenmerenDeletePinOperationCompleted
            End If
            Me.InvokeAsync("RenmerenDeletePin", New Object() {SecurityToken, Endpoint, SiteID, Pin, TokenCredentials}, Me.RenmerenDeletePinOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' With no handler on RenmerenDeletePinCompleted, the result of the delete, and any fault,
        ''' are discarded.
        ''' </summary>
        Private Sub OnRenmerenDeletePinOperationCompleted(ByVal arg As Object)
            If (Not (Me.RenmerenDeletePinCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RenmerenDeletePinCompleted(Me, New RenmerenDeletePinCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Matches RenmerenUpdatePinDebitBalance argument for argument except that PayType and
        ''' ModifyBalance are absent, leaving eleven; an array built for one cannot be reused for
        ''' the other.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RenmerenReleasePin", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RenmerenReleasePin(ByVal SecurityToken As String, ByVal Endpoint As String, ByVal SiteID As String, ByVal Pin As Integer, ByVal TransactionID As String, ByVal SenderCode As String, ByVal TransDate As String, ByVal TransTime As String, ByVal POA As String, ByVal Notes As String, ByVal TokenCredentials As AnswerComponents) As ReleasePinResult
            ' Eleven values in declared order; TransDate and TransTime are sent as the strings
            ' given.
            Dim results() As Object = Me.Invoke("RenmerenReleasePin", New Object() {SecurityToken, Endpoint, SiteID, Pin, TransactionID, SenderCode, TransDate, TransTime, POA, Notes, TokenCredentials})
            Return CType(results(0),ReleasePinResult)
        End Function
        
        Public Function BeginRenmerenReleasePin(ByVal SecurityToken As String, ByVal Endpoint As String, ByVal SiteID As String, ByVal Pin As Integer, ByVal TransactionID As String, ByVal SenderCode As String, ByVal TransDate As String, ByVal TransTime As String, ByVal POA As String, ByVal Notes As String, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same eleven values as the blocking call, followed by callback and asyncState.
            Return Me.BeginInvoke("RenmerenReleasePin", New Object() {SecurityToken, Endpoint, SiteID, Pin, TransactionID, SenderCode, TransDate, TransTime, POA, Notes, TokenCredentials}, callback, asyncState)
        End Function
        
        Public Function EndRenmerenReleasePin(ByVal asyncResult As System.IAsyncResult) As ReleasePinResult
            ' EndInvoke blocks until the release completes and rethrows any fault it met.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),ReleasePinResult)
        End Function
        
        Public Overloads Sub RenmerenReleasePinAsync(ByVal SecurityToken As String, ByVal Endpoint As String, ByVal SiteID As String, ByVal Pin As Integer, ByVal TransactionID As String, ByVal SenderCode As String, ByVal TransDate As String, ByVal TransTime As String, ByVal POA As String, ByVal Notes As String, ByVal TokenCredentials As AnswerComponents)
            ' Forwards with Nothing as userState.
            Me.RenmerenReleasePinAsync(SecurityToken, Endpoint, SiteID, Pin, TransactionID, SenderCode, TransDate, TransTime, POA, Notes, TokenCredentials, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState must be unique among this proxy's pending Async calls if it is not Nothing.
        ''' </summary>
        Public Overloads Sub RenmerenReleasePinAsync(ByVal SecurityToken As String, ByVal Endpoint As String, ByVal SiteID As String, ByVal Pin As Integer, ByVal TransactionID As String, ByVal SenderCode As String, ByVal TransDate As String, ByVal TransTime As String, ByVal POA As String, ByVal Notes As String, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            If (Me.RenmerenReleasePinOperationCompleted Is Nothing) Then
                Me.RenmerenReleasePinOperationCompleted = AddressOf Me.OnRenmerenReleasePinOperationCompleted
            End If
            Me.InvokeAsync("RenmerenReleasePin", New Object() {SecurityToken, Endpoint, SiteID, Pin, TransactionID, SenderCode, TransDate, TransTime, POA, Notes, TokenCredentials}, Me.RenmerenReleasePinOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises RenmerenReleasePinCompleted only when a handler is attached; otherwise the
        ''' outcome is dropped.
        ''' </summary>
        Private Sub OnRenmerenReleasePinOperationCompleted(ByVal arg As Object)
            If (Not (Me.RenmerenReleasePinCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RenmerenReleasePinCompleted(Me, New RenmerenReleasePinCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Cancels the pending Async-overload call that was started with this userState; a call
        ''' already finished is left as it is, and a cancelled one reports Cancelled through its
        ''' completed event.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Treats a URL as local only when its host is localhost, compared without regard to case,
        ''' and its port is 1024 or higher. A localhost address on port 8080 gives True; localhost
        ''' on the default http port 80 gives False, as does any other host on any port.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing is rejected before parsing, so an unset Url never counts as local.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' System.Uri throws UriFormatException for a relative or malformed string, and that
            ' exception propagates to whichever of the constructor or the Url setter called here.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Port is the explicit port, or the scheme's default when none is written, so an https
            ' address with no port gives 443 and fails this test.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
End Namespace
