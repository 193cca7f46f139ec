' Exposes nine remote operations of a SOAP web service for creating, reading, changing and
' updating PIN records and their debit balances, each in three calling styles. Synchronous methods
' block in Invoke and cast the first result element, Begin/End pairs split one call around an
' IAsyncResult, and the event-based Async overloads go through InvokeAsync, a lazily stored
' per-operation callback and a private handler that raises the matching Completed event. Shared
' state is the base class's Url and credential settings plus a flag recording whether
' UseDefaultCredentials was chosen by the caller, which the Url setter consults before switching
' endpoints. Callers construct the proxy, optionally change Url or credentials, then call
' operations.
Option Strict On
Option Explicit On

Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace LatticeDebitTimeProxy
    
    ''' <summary>
    ''' SOAP client for one binding; the binding name and namespace in the attribute must match the
    ''' service description, since request and response elements are qualified with that namespace.
    ''' DebuggerStepThrough makes the debugger step over these members instead of into them, and the
    ''' designer category opens the class in the code editor.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="LatticeDebitTimeProxySoap", [Namespace]:="http://tempuri.org/")>  _
    Public Class LatticeDebitTimeProxy
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Completion callback for LatticeAddPinAsync, Nothing until the first such call binds it
        ''' to OnLatticeAddPinOperationCompleted; after that the same delegate is reused for every
        ''' later call instead of allocating a new one.
        ''' </summary>
        Private LatticeAddPinOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion callback for LatticeAddPinIIAsync, bound lazily on first use and reused
        ''' afterwards.
        ''' </summary>
        Private LatticeAddPinIIOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion callback for LatticeChangePinAsync, bound lazily on first use and reused
        ''' afterwards.
        ''' </summary>
        Private LatticeChangePinOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion callback for LatticeGetPinDebitBalanceAsync, bound lazily on first use and
        ''' reused afterwards.
        ''' </summary>
        Private LatticeGetPinDebitBalanceOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion callback for LatticeGetPinInfoAsync, bound lazily on first use and reused
        ''' afterwards.
        ''' </summary>
        Private LatticeGetPinInfoOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion callback for LatticeGetPinInfoIIAsync, bound lazily on first use and reused
        ''' afterwards.
        ''' </summary>
        Private LatticeGetPinInfoIIOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion callback for LatticeUpdatePinAsync, bound lazily on first use and reused
        ''' afterwards.
        ''' </summary>
        Private LatticeUpdatePinOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion callback for LatticeUpdatePinIIAsync, bound lazily on first use and reused
        ''' afterwards.
        ''' </summary>
        Private LatticeUpdatePinIIOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion callback for LatticeUpdatePinDebitBalanceAsync, bound lazily on first use and
        ''' reused afterwards.
        ''' </summary>
        Private LatticeUpdatePinDebitBalanceOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' False only while default credentials were switched on automatically for a local
        ''' endpoint; the Url setter may then switch them off again. Becomes true once a caller
        ''' assigns UseDefaultCredentials through this class, or when the starting endpoint is not
        ''' local, and from then on the Url setter leaves credentials alone.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        Public Sub New()
            MyBase.New
            ' The address is assembled from two literals joined with &, which yields one ordinary
            ' string; assigning through Me.Url runs the shadowed setter below, which does nothing
            ' extra here because the base Url is not yet local.
            Me.Url = "https://services.example/debit/LatticeDebitTimeProxy.asm"& _
                "x"
            ' A local endpoint here means host localhost on a port of 1024 or higher, as decided
            ' by IsLocalFileSystemWebService.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' This assignment goes through the shadowed property, whose setter marks the flag
                ' true, so the next line must run after it to mark the choice as automatic again;
                ' swapping the two lines would leave the flag true and stop the Url setter from
                ' ever undoing it.
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a remote starting endpoint the flag is true, so a later Url change never
                ' touches credentials.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows rather than overrides, so this logic only runs when the proxy is accessed
        ''' through a variable of this class; code holding a SoapHttpClientProtocol reference
        ''' reaches the base Url directly.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' Turns default credentials off only when moving away from a local endpoint whose
                ' credentials were set automatically. Example: the current URL is localhost on
                ' port 8080, the flag is false, and the new value points at a remote host, so
                ' credentials go off. Because AndAlso short-circuits, the new value is parsed only
                ' when the first two tests pass, and a value System.Uri cannot parse then throws
                ' before the URL changes.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly so the flag stays false; going through
                    ' Me.UseDefaultCredentials would mark the choice as explicit.
                    MyBase.UseDefaultCredentials = false
                End If
                ' Assigned after the test because the test needs the old URL.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadowed so that any caller assignment made through this class is remembered as explicit
        ''' and later Url changes will not override it.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Set even when the assigned value equals the current one, since the point is that
                ' the caller took control of credentials.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Raised by the private completion handlers when the event-based Async overload finishes;
        ''' each handler checks for subscribers first, so a call with no handler attached completes
        ''' silently and its result and any error are discarded.
        ''' </summary>
        Public Event LatticeAddPinCompleted As LatticeAddPinCompletedEventHandler
        
        Public Event LatticeAddPinIICompleted As LatticeAddPinIICompletedEventHandler
        
        Public Event LatticeChangePinCompleted As LatticeChangePinCompletedEventHandler
        
        Public Event LatticeGetPinDebitBalanceCompleted As LatticeGetPinDebitBalanceCompletedEventHandler
        
        Public Event LatticeGetPinInfoCompleted As LatticeGetPinInfoCompletedEventHandler
        
        Public Event LatticeGetPinInfoIICompleted As LatticeGetPinInfoIICompletedEventHandler
        
        Public Event LatticeUpdatePinCompleted As LatticeUpdatePinCompletedEventHandler
        
        Public Event LatticeUpdatePinIICompleted As LatticeUpdatePinIICompletedEventHandler
        
        Public Event LatticeUpdatePinDebitBalanceCompleted As LatticeUpdatePinDebitBalanceCompletedEventHandler
        
        ''' <summary>
        ''' The SOAP action and namespaces here, together with document/literal wrapped style, shape
        ''' the request: each parameter becomes a child element named after the parameter, inside a
        ''' wrapper element named after the operation. Renaming a parameter therefore changes the
        ''' message the service receives.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/LatticeAddPin", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function LatticeAddPin(ByVal SecurityToken As String, ByVal Endpoint As String, ByVal SiteID As String, ByVal KeyField As String, ByVal PinID As String, ByVal DocID As String, ByVal Pin2 As String, ByVal Name As String, ByVal Balance As String, ByVal ActivationDate As String, ByVal TMClass As String, ByVal RecLevel As String, ByVal Active As String, ByVal CallsPerInterval As String, ByVal SpeakerVerificationRequired As String, ByVal RadioFrequencyID As String, ByVal PinClass As String, ByVal AllowedNumbersOnly As String, ByVal TokenCredentials As AnswerComponents) As PinInfoResult
            ' Invoke looks up this method's attribute by the name passed, serializes the array in
            ' order, sends the request and blocks for the reply; the array order must match the
            ' parameter list. A SOAP fault or transport failure comes back as an exception rather
            ' than a result.
            Dim results() As Object = Me.Invoke("LatticeAddPin", New Object() {SecurityToken, Endpoint, SiteID, KeyField, PinID, DocID, Pin2, Name, Balance, ActivationDate, TMClass, RecLevel, Active, CallsPerInterval, SpeakerVerificationRequired, RadioFrequencyID, PinClass, AllowedNumbersOnly, TokenCredentials})
            ' Element 0 is the operation's return value; the other operations follow the same
            ' pattern, each with its own result type.
            Return CType(results(0),PinInfoResult)
        End Function
        
        ''' <summary>
        ''' Starts the same request without blocking; the callback runs when the reply arrives, and
        ''' the returned IAsyncResult must be passed to EndLatticeAddPin to get the result or the
        ''' exception.
        ''' </summary>
        Public Function BeginLatticeAddPin(ByVal SecurityToken As String, ByVal Endpoint As String, ByVal SiteID As String, ByVal KeyField As String, ByVal PinID As String, ByVal DocID As String, ByVal Pin2 As String, ByVal Name As String, ByVal Balance As String, ByVal ActivationDate As String, ByVal TMClass As String, ByVal RecLevel As String, ByVal Active As String, ByVal CallsPerInterval As String, ByVal SpeakerVerificationRequired As String, ByVal RadioFrequencyID As String, ByVal PinClass As String, ByVal AllowedNumbersOnly As String, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("LatticeAddPin", New Object() {SecurityToken, Endpoint, SiteID, KeyField, PinID, DocID, Pin2, Name, Balance, ActivationDate, TMClass, RecLevel, Active, CallsPerInterval, SpeakerVerificationRequired, RadioFrequencyID, PinClass, AllowedNumbersOnly, TokenCredentials}, callback, asyncState)
        End Function
        
        Public Function EndLatticeAddPin(ByVal asyncResult As System.IAsyncResult) As PinInfoResult
            ' EndInvoke waits if the call is still running, and rethrows any error the request
            ' produced.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),PinInfoResult)
        End Function
        
        Public Overloads Sub LatticeAddPinAsync(ByVal SecurityToken As String, ByVal Endpoint As String, ByVal SiteID As String, ByVal KeyField As String, ByVal PinID As String, ByVal DocID As String, ByVal Pin2 As String, ByVal Name As String, ByVal Balance As String, ByVal ActivationDate As String, ByVal TMClass As String, ByVal RecLevel As String, ByVal Active As String, ByVal CallsPerInterval As String, ByVal SpeakerVerificationRequired As String, ByVal RadioFrequencyID As String, ByVal PinClass As String, ByVal AllowedNumbersOnly As String, ByVal TokenCredentials As AnswerComponents)
            ' Passes Nothing as userState, so the completion event carries no caller state to tell
            ' concurrent calls apart.
            Me.LatticeAddPinAsync(SecurityToken, Endpoint, SiteID, KeyField, PinID, DocID, Pin2, Name, Balance, ActivationDate, TMClass, RecLevel, Active, CallsPerInterval, SpeakerVerificationRequired, RadioFrequencyID, PinClass, AllowedNumbersOnly, TokenCredentials, Nothing)
        End Sub
        
        Public Overloads Sub LatticeAddPinAsync(ByVal SecurityToken As String, ByVal Endpoint As String, ByVal SiteID As String, ByVal KeyField As String, ByVal PinID As String, ByVal DocID As String, ByVal Pin2 As String, ByVal Name As String, ByVal Balance As String, ByVal ActivationDate As String, ByVal TMClass As String, ByVal RecLevel As String, ByVal Active As String, ByVal CallsPerInterval As String, ByVal SpeakerVerificationRequired As String, ByVal RadioFrequencyID As String, ByVal PinClass As String, ByVal AllowedNumbersOnly As String, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            ' The delegate is stored on first use, so every LatticeAddPinAsync call shares one
            ' callback instance.
            If (Me.LatticeAddPinOperationCompleted Is Nothing) Then
                Me.LatticeAddPinOperationCompleted = AddressOf Me.OnLatticeAddPinOperationCompleted
            End If
            ' InvokeAsync returns at once; on completion it calls the stored callback with an
            ' InvokeCompletedEventArgs, posted through the synchronization context captured at the
            ' call, so event handlers run on the caller's context, such as a UI thread. The
            ' userState passed here is what CancelAsync matches, so concurrent calls need distinct
            ' states to be cancelled individually.
            InvokeAsync("LatticeAddPin", New Object() {SecurityToken, Endpoint, SiteID, KeyField, PinID, DocID, Pin2, Name, Balance, ActivationDate, TMClass, RecLevel, Active, CallsPerInterval, SpeakerVerificationRequired, RadioFrequencyID, PinClass, AllowedNumbersOnly, TokenCredentials}, Me.LatticeAddPinOperationCompleted, userState)
        End Sub
        
        Private Sub OnLatticeAddPinOperationCompleted(ByVal arg As Object)
            ' LatticeAddPinCompletedEvent is the backing delegate field that the language creates
            ' for the event; Nothing means no subscribers.
            If (Not (Me.LatticeAddPinCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are handed over unchanged; when Error is
                ' set or Cancelled is true, the event args do not carry a usable result.
                RaiseEvent LatticeAddPinCompleted(Me, New LatticeAddPinCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same request shape as LatticeAddPin with an extra Birthday element placed just before
        ''' TokenCredentials, and a PinInfoResultII reply.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/LatticeAddPinII", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function LatticeAddPinII(ByVal SecurityToken As String, ByVal Endpoint As String, ByVal SiteID As String, ByVal KeyField As String, ByVal PinID As String, ByVal DocID As String, ByVal Pin2 As String, ByVal Name As String, ByVal Balance As String, ByVal ActivationDate As String, ByVal TMClass As String, ByVal RecLevel As String, ByVal Active As String, ByVal CallsPerInterval As String, ByVal SpeakerVerificationRequired As String, ByVal RadioFrequencyID As String, ByVal PinClass As String, ByVal AllowedNumbersOnly As String, ByVal Birthday As String, ByVal TokenCredentials As AnswerComponents) As PinInfoResultII
            ' Birthday sits between AllowedNumbersOnly and TokenCredentials in the array; moving
            ' it would send values under the wrong elements.
            Dim results() As Object = Me.Invoke("LatticeAddPinII", New Object() {SecurityToken, Endpoint, SiteID, KeyField, PinID, DocID, Pin2, Name, Balance, ActivationDate, TMClass, RecLevel, Active, CallsPerInterval, SpeakerVerificationRequired, RadioFrequencyID, PinClass, AllowedNumbersOnly, Birthday, TokenCredentials})
            Return CType(results(0),PinInfoResultII)
        End Function
        
        Public Function BeginLatticeAddPinII(ByVal SecurityToken As String, ByVal Endpoint As String, ByVal SiteID As String, ByVal KeyField As String, ByVal PinID As String, ByVal DocID As String, ByVal Pin2 As String, ByVal Name As String, ByVal Balance As String, ByVal ActivationDate As String, ByVal TMClass As String, ByVal RecLevel As String, ByVal Active As String, ByVal CallsPerInterval As String, ByVal SpeakerVerificationRequired As String, ByVal RadioFrequencyID As String, ByVal PinClass As String, ByVal AllowedNumbersOnly As String, ByVal Birthday As String, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking start of LatticeAddPinII; pair it with EndLatticeAddPinII.
            Return Me.BeginInvoke("LatticeAddPinII", New Object() {SecurityToken, Endpoint, SiteID, KeyField, PinID, DocID, Pin2, Name, Balance, ActivationDate, TMClass, RecLevel, Active, CallsPerInterval, SpeakerVerificationRequired, RadioFrequencyID, PinClass, AllowedNumbersOnly, Birthday, TokenCredentials}, callback, asyncState)
        End Function
        
        Public Function EndLatticeAddPinII(ByVal asyncResult As System.IAsyncResult) As PinInfoResultII
            ' Waits for completion if needed and rethrows any request error.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),PinInfoResultII)
        End Function
        
        Public Overloads Sub LatticeAddPinIIAsync(ByVal SecurityToken As String, ByVal Endpoint As String, ByVal SiteID As String, ByVal KeyField As String, ByVal PinID As String, ByVal DocID As String, ByVal Pin2 As String, ByVal Name As String, ByVal Balance As String, ByVal ActivationDate As String, ByVal TMClass As String, ByVal RecLevel As String, ByVal Active As String, ByVal CallsPerInterval As String, ByVal SpeakerVerificationRequired As String, ByVal RadioFrequencyID As String, ByVal PinClass As String, ByVal AllowedNumbersOnly As String, ByVal Birthday As String, ByVal TokenCredentials As AnswerComponents)
            ' Delegates with a Nothing userState.
            Me.LatticeAddPinIIAsync(SecurityToken, Endpoint, SiteID, KeyField, PinID, DocID, Pin2, Name, Balance, ActivationDate, TMClass, RecLevel, Active, CallsPerInterval, SpeakerVerificationRequired, RadioFrequencyID, PinClass, AllowedNumbersOnly, Birthday, TokenCredentials, Nothing)
        End Sub
        
        Public Overloads Sub LatticeAddPinIIAsync(ByVal SecurityToken As String, ByVal Endpoint As String, ByVal SiteID As String, ByVal KeyField As String, ByVal PinID As String, ByVal DocID As String, ByVal Pin2 As String, ByVal Name As String, ByVal Balance As String, ByVal ActivationDate As String, ByVal TMClass As String, ByVal RecLevel As String, ByVal Active As String, ByVal CallsPerInterval As String, ByVal SpeakerVerificationRequired As String, ByVal RadioFrequencyID As String, ByVal PinClass As String, ByVal AllowedNumbersOnly As String, ByVal Birthday As String, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            ' Binds the shared completion delegate on first use.
            If (Me.LatticeAddPinIIOperationCompleted Is Nothing) Then
                Me.LatticeAddPinIIOperationCompleted = AddressOf Me.OnLatticeAddPinIIOperationCompleted
            End If
            ' Completion is reported through OnLatticeAddPinIIOperationCompleted on the captured
            ' synchronization context.
            InvokeAsync("LatticeAddPinII", New Object() {SecurityToken, Endpoint, SiteID, KeyField, PinID, DocID, Pin2, Name, Balance, ActivationDate, TMClass, RecLevel, Active, CallsPerInterval, SpeakerVerificationRequired, RadioFrequencyID, PinClass, AllowedNumbersOnly, Birthday, TokenCredentials}, Me.LatticeAddPinIIOperationCompleted, userState)
        End Sub
        
        Private Sub OnLatticeAddPinIIOperationCompleted(ByVal arg As Object)
            ' Skips event construction entirely when nothing is subscribed.
            If (Not (Me.LatticeAddPinIICompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the raw completion data for LatticeAddPinIICompleted subscribers.
                RaiseEvent LatticeAddPinIICompleted(Me, New LatticeAddPinIICompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends the old and new PIN with site and token data; the reply is the same PinInfoResult
        ''' type as LatticeAddPin.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/LatticeChangePin", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function LatticeChangePin(ByVal SecurityToken As String, ByVal Endpoint As String, ByVal SiteID As String, ByVal NewPin As String, ByVal OldPin As String, ByVal TokenCredentials As AnswerComponents) As PinInfoResult
            ' NewPin precedes OldPin in the array, matching the parameter order the
            ' attribute-driven serializer expects.
            Dim results() As Object = Me.Invoke("LatticeChangePin", New Object() {SecurityToken, Endpoint, SiteID, NewPin, OldPin, TokenCredentials})
            Return CType(results(0),PinInfoResult)
        End Function
        
        Public Function BeginLatticeChangePin(ByVal SecurityToken As String, ByVal Endpoint As String, ByVal SiteID As String, ByVal NewPin As String, ByVal OldPin As String, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking start of LatticeChangePin; pair it with EndLatticeChangePin.
            Return Me.BeginInvoke("LatticeChangePin", New Object() {SecurityToken, Endpoint, SiteID, NewPin, OldPin, TokenCredentials}, callback, asyncState)
        End Function
        
        Public Function EndLatticeChangePin(ByVal asyncResult As System.IAsyncResult) As PinInfoResult
            ' Waits for completion if needed and rethrows any request error.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),PinInfoResult)
        End Function
        
        Public Overloads Sub LatticeChangePinAsync(ByVal SecurityToken As String, ByVal Endpoint As String, ByVal SiteID As String, ByVal NewPin As String, ByVal OldPin As String, ByVal TokenCredentials As AnswerComponents)
            ' Delegates with a Nothing userState.
            Me.LatticeChangePinAsync(SecurityToken, Endpoint, SiteID, NewPin, OldPin, TokenCredentials, Nothing)
        End Sub
        
        Public Overloads Sub LatticeChangePinAsync(ByVal SecurityToken As String, ByVal Endpoint As String, ByVal SiteID As String, ByVal NewPin As String, ByVal OldPin As String, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            ' Binds the shared completion delegate on first use.
            If (Me.LatticeChangePinOperationCompleted Is Nothing) Then
                Me.LatticeChangePinOperationCompleted = AddressOf Me.OnLatticeChangePinOperationCompleted
            End If
            ' Completion is reported through OnLatticeChangePinOperationCompleted.
            InvokeAsync("LatticeChangePin", New Object() {SecurityToken, Endpoint, SiteID, NewPin, OldPin, TokenCredentials}, Me.LatticeChangePinOperationCompleted, userState)
        End Sub
        
        Private Sub OnLatticeChangePinOperationCompleted(ByVal arg As Object)
            ' Skips event construction when nothing is subscribed.
            If (Not (Me.LatticeChangePinCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the raw completion data for LatticeChangePinCompleted subscribers.
                RaiseEvent LatticeChangePinCompleted(Me, New LatticeChangePinCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Reads a debit balance by site, ApinID and DocID; unlike the PIN-info operations the
        ''' reply is a PinDebitInfoResult.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/LatticeGetPinDebitBalance", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function LatticeGetPinDebitBalance(ByVal SecurityToken As String, ByVal Endpoint As String, ByVal SiteID As String, ByVal ApinID As String, ByVal DocID As String, ByVal TokenCredentials As AnswerComponents) As PinDebitInfoResult
            ' The parameter is named ApinID, so the request element is ApinID, not PinID.
            Dim results() As Object = Me.Invoke("LatticeGetPinDebitBalance", New Object() {SecurityToken, Endpoint, SiteID, ApinID, DocID, TokenCredentials})
            Return CType(results(0),PinDebitInfoResult)
        End Function
        
        Public Function BeginLatticeGetPinDebitBalance(ByVal SecurityToken As String, ByVal Endpoint As String, ByVal SiteID As String, ByVal ApinID As String, ByVal DocID As String, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking start of LatticeGetPinDebitBalance; pair it with
            ' EndLatticeGetPinDebitBalance.
            Return Me.BeginInvoke("LatticeGetPinDebitBalance", New Object() {SecurityToken, Endpoint, SiteID, ApinID, DocID, TokenCredentials}, callback, asyncState)
        End Function
        
        Public Function EndLatticeGetPinDebitBalance(ByVal asyncResult As System.IAsyncResult) As PinDebitInfoResult
            ' Waits for completion if needed and rethrows any request error.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),PinDebitInfoResult)
        End Function
        
        Public Overloads Sub LatticeGetPinDebitBalanceAsync(ByVal SecurityToken As String, ByVal Endpoint As String, ByVal SiteID As String, ByVal ApinID As String, ByVal DocID As String, ByVal TokenCredentials As AnswerComponents)
            ' Delegates with a Nothing userState.
            Me.LatticeGetPinDebitBalanceAsync(SecurityToken, Endpoint, SiteID, ApinID, DocID, TokenCredentials, Nothing)
        End Sub
        
        Public Overloads Sub LatticeGetPinDebitBalanceAsync(ByVal SecurityToken As String, ByVal Endpoint As String, ByVal SiteID As String, ByVal ApinID As String, ByVal DocID As String, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            ' Binds the shared completion delegate on first use.
            If (Me.LatticeGetPinDebitBalanceOperationCompleted Is Nothing) Then
                Me.LatticeGetPinDebitBalanceOperationCompleted = AddressOf Me.OnLatticeGetPinDebitBalanceOperationCompleted
            End If
            ' Completion is reported through OnLatticeGetPinDebitBalanceOperationCompleted.
            InvokeAsync("LatticeGetPinDebitBalance", New Object() {SecurityToken, Endpoint, SiteID, ApinID, DocID, TokenCredentials}, Me.LatticeGetPinDebitBalanceOperationCompleted, userState)
        End Sub
        
        Private Sub OnLatticeGetPinDebitBalanceOperationCompleted(ByVal arg As Object)
            ' Skips event construction when nothing is subscribed.
            If (Not (Me.LatticeGetPinDebitBalanceCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the raw completion data for LatticeGetPinDebitBalanceCompleted
                ' subscribers.
                RaiseEvent LatticeGetPinDebitBalanceCompleted(Me, New LatticeGetPinDebitBalanceCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes the same six inputs as LatticeGetPinDebitBalance but calls a different operation
        ''' and returns a PinInfoResult.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/LatticeGetPinInfo", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function LatticeGetPinInfo(ByVal SecurityToken As String, ByVal Endpoint As String, ByVal SiteID As String, ByVal ApinID As String, ByVal DocID As String, ByVal TokenCredentials As AnswerComponents) As PinInfoResult
            ' Only the operation name and result cast differ from the balance lookup; the argument
            ' array is identical.
            Dim results() As Object = Me.Invoke("LatticeGetPinInfo", New Object() {SecurityToken, Endpoint, SiteID, ApinID, DocID, TokenCredentials})
            Return CType(results(0),PinInfoResult)
        End Function
        
        Public Function BeginLatticeGetPinInfo(ByVal SecurityToken As String, ByVal Endpoint As String, ByVal SiteID As String, ByVal ApinID As String, ByVal DocID As String, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking start of LatticeGetPinInfo; pair it with EndLatticeGetPinInfo.
            Return Me.BeginInvoke("LatticeGetPinInfo", New Object() {SecurityToken, Endpoint, SiteID, ApinID, DocID, TokenCredentials}, callback, asyncState)
        End Function
        
        Public Function EndLatticeGetPinInfo(ByVal asyncResult As System.IAsyncResult) As PinInfoResult
            ' Waits for completion if needed and rethrows any request error.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),PinInfoResult)
        End Function
        
        Public Overloads Sub LatticeGetPinInfoAsync(ByVal SecurityToken As String, ByVal Endpoint As String, ByVal SiteID As String, ByVal ApinID As String, ByVal DocID As String, ByVal TokenCredentials As AnswerComponents)
            ' Delegates with a Nothing userState.
            Me.LatticeGetPinInfoAsync(SecurityToken, Endpoint, SiteID, ApinID, DocID, TokenCredentials, Nothing)
        End Sub
        
        Public Overloads Sub LatticeGetPinInfoAsync(ByVal SecurityToken As String, ByVal Endpoint As String, ByVal SiteID As String, ByVal ApinID As String, ByVal DocID As String, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            ' Binds the shared completion delegate on first use.
            If (Me.LatticeGetPinInfoOperationCompleted Is Nothing) Then
                Me.LatticeGetPinInfoOperationCompleted = AddressOf Me.OnLatticeGetPinInfoOperationCompleted
            End If
            ' Completion is reported through OnLatticeGetPinInfoOperationCompleted.
            InvokeAsync("LatticeGetPinInfo", New Object() {SecurityToken, Endpoint, SiteID, ApinID, DocID, TokenCredentials}, Me.LatticeGetPinInfoOperationCompleted, userState)
        End Sub
        
        Private Sub OnLatticeGetPinInfoOperationCompleted(ByVal arg As Object)
            ' Skips event construction when nothing is subscribed.
            If (Not (Me.LatticeGetPinInfoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the raw completion data for LatticeGetPinInfoCompleted subscribers.
                RaiseEvent LatticeGetPinInfoCompleted(Me, New LatticeGetPinInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same inputs as LatticeGetPinInfo; only the operation name and the PinInfoResultII reply
        ''' type differ.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/LatticeGetPinInfoII", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function LatticeGetPinInfoII(ByVal SecurityToken As String, ByVal Endpoint As String, ByVal SiteID As String, ByVal ApinID As String, ByVal DocID As String, ByVal TokenCredentials As AnswerComponents) As PinInfoResultII
            ' The cast must match the reply type; a reply of another type would make CType throw
            ' InvalidCastException.
            Dim results() As Object = Me.Invoke("LatticeGetPinInfoII", New Object() {SecurityToken, Endpoint, SiteID, ApinID, DocID, TokenCredentials})
            Return CType(results(0),PinInfoResultII)
        End Function
        
        Public Function BeginLatticeGetPinInfoII(ByVal SecurityToken As String, ByVal Endpoint As String, ByVal SiteID As String, ByVal ApinID As String, ByVal DocID As String, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking start of LatticeGetPinInfoII; pair it with EndLatticeGetPinInfoII.
            Return Me.BeginInvoke("LatticeGetPinInfoII", New Object() {SecurityToken, Endpoint, SiteID, ApinID, DocID, TokenCredentials}, callback, asyncState)
        End Function
        
        Public Function EndLatticeGetPinInfoII(ByVal asyncResult As System.IAsyncResult) As PinInfoResultII
            ' Waits for completion if needed and rethrows any request error.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),PinInfoResultII)
        End Function
        
        Public Overloads Sub LatticeGetPinInfoIIAsync(ByVal SecurityToken As String, ByVal Endpoint As String, ByVal SiteID As String, ByVal ApinID As String, ByVal DocID As String, ByVal TokenCredentials As AnswerComponents)
            ' Delegates with a Nothing userState.
            Me.LatticeGetPinInfoIIAsync(SecurityToken, Endpoint, SiteID, ApinID, DocID, TokenCredentials, Nothing)
        End Sub
        
        Public Overloads Sub LatticeGetPinInfoIIAsync(ByVal SecurityToken As String, ByVal Endpoint As String, ByVal SiteID As String, ByVal ApinID As String, ByVal DocID As String, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            ' Binds the shared completion delegate on first use.
            If (Me.LatticeGetPinInfoIIOperationCompleted Is Nothing) Then
                Me.LatticeGetPinInfoIIOperationCompleted = AddressOf Me.OnLatticeGetPinInfoIIOperationCompleted
            End If
            ' Completion is reported through OnLatticeGetPinInfoIIOperationCompleted.
            InvokeAsync("LatticeGetPinInfoII", New Object() {SecurityToken, Endpoint, SiteID, ApinID, DocID, TokenCredentials}, Me.LatticeGetPinInfoIIOperationCompleted, userState)
        End Sub
        
        Private Sub OnLatticeGetPinInfoIIOperationCompleted(ByVal arg As Object)
            ' Skips event construction when nothing is subscribed.
            If (Not (Me.LatticeGetPinInfoIICompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the raw completion data for LatticeGetPinInfoIICompleted subscribers.
                RaiseEvent LatticeGetPinInfoIICompleted(Me, New LatticeGetPinInfoIICompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Differs from LatticeAddPin by dropping Balance and adding SpeakerVerificationStatus
        ''' after SpeakerVerificationRequired; the reply is a PinInfoResult.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/LatticeUpdatePin", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function LatticeUpdatePin(ByVal SecurityToken As String, ByVal Endpoint As String, ByVal SiteID As String, ByVal KeyField As String, ByVal PinID As String, ByVal DocID As String, ByVal Pin2 As String, ByVal Name As String, ByVal ActivationDate As String, ByVal TMClass As String, ByVal RecLevel As String, ByVal Active As String, ByVal CallsPerInterval As String, ByVal SpeakerVerificationRequired As String, ByVal SpeakerVerificationStatus As String, ByVal RadioFrequencyID As String, ByVal PinClass As String, ByVal AllowedNumbersOnly As String, ByVal TokenCredentials As AnswerComponents) As PinInfoResult
            ' The array carries no Balance, so this operation sends no balance element.
            Dim results() As Object = Me.Invoke("LatticeUpdatePin", New Object() {SecurityToken, Endpoint, SiteID, KeyField, PinID, DocID, Pin2, Name, ActivationDate, TMClass, RecLevel, Active, CallsPerInterval, SpeakerVerificationRequired, SpeakerVerificationStatus, RadioFrequencyID, PinClass, AllowedNumbersOnly, TokenCredentials})
            Return CType(results(0),PinInfoResult)
        End Function
        
        Public Function BeginLatticeUpdatePin(ByVal SecurityToken As String, ByVal Endpoint As String, ByVal SiteID As String, ByVal KeyField As String, ByVal PinID As String, ByVal DocID As String, ByVal Pin2 As String, ByVal Name As String, ByVal ActivationDate As String, ByVal TMClass As String, ByVal RecLevel As String, ByVal Active As String, ByVal CallsPerInterval As String, ByVal SpeakerVerificationRequired As String, ByVal SpeakerVerificationStatus As String, ByVal RadioFrequencyID As String, ByVal PinClass As String, ByVal AllowedNumbersOnly As String, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking start of LatticeUpdatePin; pair it with EndLatticeUpdatePin.
            Return Me.BeginInvoke("LatticeUpdatePin", New Object() {SecurityToken, Endpoint, SiteID, KeyField, PinID, DocID, Pin2, Name, ActivationDate, TMClass, RecLevel, Active, CallsPerInterval, SpeakerVerificationRequired, SpeakerVerificationStatus, RadioFrequencyID, PinClass, AllowedNumbersOnly, TokenCredentials}, callback, asyncState)
        End Function
        
        Public Function EndLatticeUpdatePin(ByVal asyncResult As System.IAsyncResult) As PinInfoResult
            ' Waits for completion if needed and rethrows any request error.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),PinInfoResult)
        End Function
        
        Public Overloads Sub LatticeUpdatePinAsync(ByVal SecurityToken As String, ByVal Endpoint As String, ByVal SiteID As String, ByVal KeyField As String, ByVal PinID As String, ByVal DocID As String, ByVal Pin2 As String, ByVal Name As String, ByVal ActivationDate As String, ByVal TMClass As String, ByVal RecLevel As String, ByVal Active As String, ByVal CallsPerInterval As String, ByVal SpeakerVerificationRequired As String, ByVal SpeakerVerificationStatus As String, ByVal RadioFrequencyID As String, ByVal PinClass As String, ByVal AllowedNumbersOnly As String, ByVal TokenCredentials As AnswerComponents)
            ' Delegates with a Nothing userState.
            Me.LatticeUpdatePinAsync(SecurityToken, Endpoint, SiteID, KeyField, PinID, DocID, Pin2, Name, ActivationDate, TMClass, RecLevel, Active, CallsPerInterval, SpeakerVerificationRequired, SpeakerVerificationStatus, RadioFrequencyID, PinClass, AllowedNumbersOnly, TokenCredentials, Nothing)
        End Sub
        
        Public Overloads Sub LatticeUpdatePinAsync(ByVal SecurityToken As String, ByVal Endpoint As String, ByVal SiteID As String, ByVal KeyField As String, ByVal PinID As String, ByVal DocID As String, ByVal Pin2 As String, ByVal Name As String, ByVal ActivationDate As String, ByVal TMClass As String, ByVal RecLevel As String, ByVal Active As String, ByVal CallsPerInterval As String, ByVal SpeakerVerificationRequired As String, ByVal SpeakerVerificationStatus As String, ByVal RadioFrequencyID As String, ByVal PinClass As String, ByVal AllowedNumbersOnly As String, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            ' Binds the shared completion delegate on first use.
            If (Me.LatticeUpdatePinOperationCompleted Is Nothing) Then
                Me.LatticeUpdatePinOperationCompleted = AddressOf Me.OnLatticeUpdatePinOperationCompleted
            End If
            ' Completion is reported through OnLatticeUpdatePinOperationCompleted.
            InvokeAsync("LatticeUpdatePin", New Object() {SecurityToken, Endpoint, SiteID, KeyField, PinID, DocID, Pin2, Name, ActivationDate, TMClass, RecLevel, Active, CallsPerInterval, SpeakerVerificationRequired, SpeakerVerificationStatus, RadioFrequencyID, PinClass, AllowedNumbersOnly, TokenCredentials}, Me.LatticeUpdatePinOperationCompleted, userState)
        End Sub
        
        Private Sub OnLatticeUpdatePinOperationCompleted(ByVal arg As Object)
            ' Skips event construction when nothing is subscribed.
            If (Not (Me.LatticeUpdatePinCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the raw completion data for LatticeUpdatePinCompleted subscribers.
                RaiseEvent LatticeUpdatePinCompleted(Me, New LatticeUpdatePinCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' LatticeUpdatePin's inputs plus Birthday before TokenCredentials, with a PinInfoResultII
        ''' reply.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/LatticeUpdatePinII", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function LatticeUpdatePinII(ByVal SecurityToken As String, ByVal Endpoint As String, ByVal SiteID As String, ByVal KeyField As String, ByVal PinID As String, ByVal DocID As String, ByVal Pin2 As String, ByVal Name As String, ByVal ActivationDate As String, ByVal TMClass As String, ByVal RecLevel As String, ByVal Active As String, ByVal CallsPerInterval As String, ByVal SpeakerVerificationRequired As String, ByVal SpeakerVerificationStatus As String, ByVal RadioFrequencyID As String, ByVal PinClass As String, ByVal AllowedNumbersOnly As String, ByVal Birthday As String, ByVal TokenCredentials As AnswerComponents) As PinInfoResultII
            ' Birthday again sits just before TokenCredentials, the same place as in
            ' LatticeAddPinII.
            Dim results() As Object = Me.Invoke("LatticeUpdatePinII", New Object() {SecurityToken, Endpoint, SiteID, KeyField, PinID, DocID, Pin2, Name, ActivationDate, TMClass, RecLevel, Active, CallsPerInterval, SpeakerVerificationRequired, SpeakerVerificationStatus, RadioFrequencyID, PinClass, AllowedNumbersOnly, Birthday, TokenCredentials})
            Return CType(results(0),PinInfoResultII)
        End Function
        
        Public Function BeginLatticeUpdatePinII(ByVal SecurityToken As String, ByVal Endpoint As String, ByVal SiteID As String, ByVal KeyField As String, ByVal PinID As String, ByVal DocID As String, ByVal Pin2 As String, ByVal Name As String, ByVal ActivationDate As String, ByVal TMClass As String, ByVal RecLevel As String, ByVal Active As String, ByVal CallsPerInterval As String, ByVal SpeakerVerificationRequired As String, ByVal SpeakerVerificationStatus As String, ByVal RadioFrequencyID As String, ByVal PinClass As String, ByVal AllowedNumbersOnly As String, ByVal Birthday As String, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking start of LatticeUpdatePinII; pair it with EndLatticeUpdatePinII.
            Return Me.BeginInvoke("LatticeUpdatePinII", New Object() {SecurityToken, Endpoint, SiteID, KeyField, PinID, DocID, Pin2, Name, ActivationDate, TMClass, RecLevel, Active, CallsPerInterval, SpeakerVerificationRequired, SpeakerVerificationStatus, RadioFrequencyID, PinClass, AllowedNumbersOnly, Birthday, TokenCredentials}, callback, asyncState)
        End Function
        
        Public Function EndLatticeUpdatePinII(ByVal asyncResult As System.IAsyncResult) As PinInfoResultII
            ' Waits for completion if needed and rethrows any request error.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),PinInfoResultII)
        End Function
        
        Public Overloads Sub LatticeUpdatePinIIAsync(ByVal SecurityToken As String, ByVal Endpoint As String, ByVal SiteID As String, ByVal KeyField As String, ByVal PinID As String, ByVal DocID As String, ByVal Pin2 As String, ByVal Name As String, ByVal ActivationDate As String, ByVal TMClass As String, ByVal RecLevel As String, ByVal Active As String, ByVal CallsPerInterval As String, ByVal SpeakerVerificationRequired As String, ByVal SpeakerVerificationStatus As String, ByVal RadioFrequencyID As String, ByVal PinClass As String, ByVal AllowedNumbersOnly As String, ByVal Birthday As String, ByVal TokenCredentials As AnswerComponents)
            ' Delegates with a Nothing userState.
            Me.LatticeUpdatePinIIAsync(SecurityToken, Endpoint, SiteID, KeyField, PinID, DocID, Pin2, Name, ActivationDate, TMClass, RecLevel, Active, CallsPerInterval, SpeakerVerificationRequired, SpeakerVerificationStatus, RadioFrequencyID, PinClass, AllowedNumbersOnly, Birthday, TokenCredentials, Nothing)
        End Sub
        
        Public Overloads Sub LatticeUpdatePinIIAsync(ByVal SecurityToken As String, ByVal Endpoint As String, ByVal SiteID As String, ByVal KeyField As String, ByVal PinID As String, ByVal DocID As String, ByVal Pin2 As String, ByVal Name As String, ByVal ActivationDate As String, ByVal TMClass As String, ByVal RecLevel As String, ByVal Active As String, ByVal CallsPerInterval As String, ByVal SpeakerVerificationRequired As String, ByVal SpeakerVerificationStatus As String, ByVal RadioFrequencyID As String, ByVal PinClass As String, ByVal AllowedNumbersOnly As String, ByVal Birthday As String, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            ' Binds the shared completion delegate on first use.
            If (Me.LatticeUpdatePinIIOperationCompleted Is Nothing) Then
                Me.LatticeUpdatePinIIOperationCompleted = AddressOf Me.OnLatticeUpdatePinIIOperationCompleted
            End If
            ' Completion is reported through OnLatticeUpdatePinIIOperationCompleted.
            InvokeAsync("LatticeUpdatePinII", New Object() {SecurityToken, Endpoint, SiteID, KeyField, PinID, DocID, Pin2, Name, ActivationDate, TMClass, RecLevel, Active, CallsPerInterval, SpeakerVerificationRequired, SpeakerVerificationStatus, RadioFrequencyID, PinClass, AllowedNumbersOnly, Birthday, TokenCredentials}, Me.LatticeUpdatePinIIOperationCompleted, userState)
        End Sub
        
        Private Sub OnLatticeUpdatePinIIOperationCompleted(ByVal arg As Object)
            ' Skips event construction when nothing is subscribed.
            If (Not (Me.LatticeUpdatePinIICompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the raw completion data for LatticeUpdatePinIICompleted subscribers.
                RaiseEvent LatticeUpdatePinIICompleted(Me, New LatticeUpdatePinIICompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Posts one balance change with transaction identifiers, date, time, pay type, amount and
        ''' notes, all as strings, and returns a PinDebitInfoResult. The first parameter is spelled
        ''' SecurityTOken and the PIN parameter Apin; since XML element names are case-sensitive and
        ''' follow parameter names, these spellings define the elements sent and must stay as they
        ''' are.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/LatticeUpdatePinDebitBalance", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function LatticeUpdatePinDebitBalance(ByVal SecurityTOken As String, ByVal Endpoint As String, ByVal SiteID As String, ByVal Apin As String, ByVal DocID As String, ByVal TransactionID As String, ByVal SenderID As String, ByVal TransDate As String, ByVal TransTime As String, ByVal PayType As String, ByVal ModifyBalance As String, ByVal POA As String, ByVal Notes As String, ByVal TokenCredentials As AnswerComponents) As PinDebitInfoResult
            ' Every value is passed as a string, so any formatting of dates, times or amounts is
            ' up to the caller.
            Dim results() As Object = Me.Invoke("LatticeUpdatePinDebitBalance", New Object() {SecurityTOken, Endpoint, SiteID, Apin, DocID, TransactionID, SenderID, TransDate, TransTime, PayType, ModifyBalance, POA, Notes, TokenCredentials})
            Return CType(results(0),PinDebitInfoResult)
        End Function
        
        Public Function BeginLatticeUpdatePinDebitBalance(ByVal SecurityTOken As String, ByVal Endpoint As String, ByVal SiteID As String, ByVal Apin As String, ByVal DocID As String, ByVal TransactionID As String, ByVal SenderID As String, ByVal TransDate As String, ByVal TransTime As String, ByVal PayType As String, ByVal ModifyBalance As String, ByVal POA As String, ByVal Notes As String, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking start of LatticeUpdatePinDebitBalance; pair it with
            ' EndLatticeUpdatePinDebitBalance.
            Return Me.BeginInvoke("LatticeUpdatePinDebitBalance", New Object() {SecurityTOken, Endpoint, SiteID, Apin, DocID, TransactionID, SenderID, TransDate, TransTime, PayType, ModifyBalance, POA, Notes, TokenCredentials}, callback, asyncState)
        End Function
        
        Public Function EndLatticeUpdatePinDebitBalance(ByVal asyncResult As System.IAsyncResult) As PinDebitInfoResult
            ' Waits for completion if needed and rethrows any request error.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),PinDebitInfoResult)
        End Function
        
        Public Overloads Sub LatticeUpdatePinDebitBalanceAsync(ByVal SecurityTOken As String, ByVal Endpoint As String, ByVal SiteID As String, ByVal Apin As String, ByVal DocID As String, ByVal TransactionID As String, ByVal SenderID As String, ByVal TransDate As String, ByVal TransTime As String, ByVal PayType As String, ByVal ModifyBalance As String, ByVal POA As String, ByVal Notes As String, ByVal TokenCredentials As AnswerComponents)
            ' Delegates with a Nothing userState.
            Me.LatticeUpdatePinDebitBalanceAsync(SecurityTOken, Endpoint, SiteID, Apin, DocID, TransactionID, SenderID, TransDate, TransTime, PayType, ModifyBalance, POA, Notes, TokenCredentials, Nothing)
        End Sub
        
        Public Overloads Sub LatticeUpdatePinDebitBalanceAsync(ByVal SecurityTOken As String, ByVal Endpoint As String, ByVal SiteID As String, ByVal Apin As String, ByVal DocID As String, ByVal TransactionID As String, ByVal SenderID As String, ByVal TransDate As String, ByVal TransTime As String, ByVal PayType As String, ByVal ModifyBalance As String, ByVal POA As String, ByVal Notes As String, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            ' Binds the shared completion delegate on first use.
            If (Me.LatticeUpdatePinDebitBalanceOperationCompleted Is Nothing) Then
                Me.LatticeUpdatePinDebitBalanceOperationCompleted = AddressOf Me.OnLatticeUpdatePinDebitBalanceOperationCompleted
            End If
            ' Completion is reported through OnLatticeUpdatePinDebitBalanceOperationCompleted.
            InvokeAsync("LatticeUpdatePinDebitBalance", New Object() {SecurityTOken, Endpoint, SiteID, Apin, DocID, TransactionID, SenderID, TransDate, TransTime, PayType, ModifyBalance, POA, Notes, TokenCredentials}, Me.LatticeUpdatePinDebitBalanceOperationCompleted, userState)
        End Sub
        
        Private Sub OnLatticeUpdatePinDebitBalanceOperationCompleted(ByVal arg As Object)
            ' Skips event construction when nothing is subscribed.
            If (Not (Me.LatticeUpdatePinDebitBalanceCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the raw completion data for LatticeUpdatePinDebitBalanceCompleted
                ' subscribers.
                RaiseEvent LatticeUpdatePinDebitBalanceCompleted(Me, New LatticeUpdatePinDebitBalanceCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Cancels a pending call started by one of the Async overloads with the given userState;
        ''' its Completed event then reports Cancelled as true. Calls started with Begin methods or
        ''' made synchronously are not tracked by userState.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing and String.Empty return false before parsing, so neither counts as local.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' Parsing needs an absolute URI; a relative or malformed string makes the constructor
            ' throw UriFormatException, which propagates to the constructor or the Url setter.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
End Namespace
