' A SOAP client proxy over SoapHttpClientProtocol that sends five remote operations (refund, info
' lookup, transaction posting, account creation and account update) as document/literal wrapped
' calls. Each operation is offered three ways: a blocking call through Invoke, a Begin/End pair
' through BeginInvoke and EndInvoke, and a pair of event-based Async overloads. For the Async
' overloads, completion runs through a lazily created per-operation callback field into a private
' handler, which raises the matching Completed event. The shadowed Url and UseDefaultCredentials
' properties share the useDefaultCredentialsSetExplicitly flag. Because of that flag, a proxy
' aimed at a local host gets default credentials until the caller sets them or the URL moves off
' that host, and IsLocalFileSystemWebService is the one test behind that rule.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace DRABEVOServiceProxy
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="DRABEVOServiceProxySoap", [Namespace]:="http://tempuri.org/")>  _
    Partial Public Class DRABEVOServiceProxy
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Completion delegate for the event-based refund call. It stays Nothing until the first
        ''' PinServiceGetRefundAsync call builds it, and each later call on this instance reuses it,
        ''' so every InvokeAsync gets the same handler.
        ''' </summary>
        Private PinServiceGetRefundOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Same lazy, reused completion delegate for PinServiceGetInfoAsync; it only ever points at
        ''' OnPinServiceGetInfoOperationCompleted.
        ''' </summary>
        Private PinServiceGetInfoOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Same lazy, reused completion delegate for PinServicePostTransactionAsync.
        ''' </summary>
        Private PinServicePostTransactionOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Same lazy, reused completion delegate for PinServiceCreateInmateAsync.
        ''' </summary>
        Private PinServiceCreateInmateOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Same lazy, reused completion delegate for PinServiceUpdateInmateAsync.
        ''' </summary>
        Private PinServiceUpdateInmateOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True once the caller has chosen the credential mode, or when the constructor's URL is
        ''' not a local host. While it is False, the Url setter may switch default credentials back
        ''' off when the URL leaves the local host.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        '''<remarks/>
        Public Sub New()
            ' The base constructor runs first, so the base Url and credential properties exist
            ' before the shadowed Url setter below reads them.
            MyBase.New
            ' This assignment goes through the shadowed Url setter, which checks the current base
            ' URL against this one before storing it.
            Me.Url = "https://test.payments.example/services/DRABEVOServiceProxy.asmx"
            ' The fixed HTTPS address uses port 443 and is not localhost, so this test is False
            ' and the Else branch runs. The Then branch only matters if the address becomes
            ' something like localhost on port 1024 or above.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' Assigned through the shadowed property, which also sets the flag to True. The
                ' next line puts the flag back to False so the Url setter can still undo this
                ' automatic choice.
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' A remote address counts as an explicit credential choice, so later Url changes
                ' never alter UseDefaultCredentials for this instance.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows, not Overrides: code that holds the instance as SoapHttpClientProtocol or
        ''' WebClientProtocol skips this setter and its credential rule.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                ' Reading passes straight through, so the getter adds no behaviour of its own.
                Return MyBase.Url
            End Get
            Set
                ' All three must hold: the current URL is local, the caller never set credentials,
                ' and the new URL is not local. For example, with the base URL on localhost port
                ' 8080 and the flag False, setting a remote URL turns default credentials off,
                ' while setting localhost:9000 leaves them on. AndAlso stops at the first False,
                ' so the new value is only parsed when the first two conditions pass.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Set on MyBase so the explicit flag stays False. Moving back to a local URL
                    ' later does not switch default credentials on again, because only the
                    ' constructor does that.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The URL is stored only after the credential check. If parsing the new value
                ' throws during that check, the old URL stays in place.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows the base property so that any caller assignment, even of the current value, is
        ''' recorded as an explicit choice.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                ' Written to MyBase so this setter does not call itself.
                MyBase.UseDefaultCredentials = value
                ' Nothing in this class sets the flag back to False after this point, so from then
                ' on the Url setter leaves credentials alone.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        '''<remarks/>
        Public Event PinServiceGetRefundCompleted As PinServiceGetRefundCompletedEventHandler
        
        '''<remarks/>
        Public Event PinServiceGetInfoCompleted As PinServiceGetInfoCompletedEventHandler
        
        '''<remarks/>
        Public Event PinServicePostTransactionCompleted As PinServicePostTransactionCompletedEventHandler
        
        '''<remarks/>
        Public Event PinServiceCreateInmateCompleted As PinServiceCreateInmateCompletedEventHandler
        
        '''<remarks/>
        Public Event PinServiceUpdateInmateCompleted As PinServiceUpdateInmateCompletedEventHandler
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PinServiceGetRefund", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function PinServiceGetRefund(ByVal SecToken As String, ByVal TransID As System.Guid, ByVal RemoteSecToken As System.Guid, ByVal ResidentID As String, ByVal FacilityCode As String, ByVal Comment As String, ByVal TokenCredentials As AnswerComponents) As RefundReturn
            ' Invoke looks up the SOAP action and namespaces from the attribute on the method
            ' named here, so the string must match this method's name. The array must list the
            ' arguments in the declared parameter order. A SOAP fault from the server surfaces as
            ' a SoapException thrown from this line.
            Dim results() As Object = Me.Invoke("PinServiceGetRefund", New Object() {SecToken, TransID, RemoteSecToken, ResidentID, FacilityCode, Comment, TokenCredentials})
            ' The wrapped response yields the return value as the first element. CType throws
            ' InvalidCastException if that element is some other type, and a Nothing element comes
            ' back as Nothing.
            Return CType(results(0),RefundReturn)
        End Function
        
        '''<remarks/>
        Public Function BeginPinServiceGetRefund(ByVal SecToken As String, ByVal TransID As System.Guid, ByVal RemoteSecToken As System.Guid, ByVal ResidentID As String, ByVal FacilityCode As String, ByVal Comment As String, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the same request without blocking. asyncState is handed back unchanged on the
            ' returned IAsyncResult and to callback when the response arrives.
            Return Me.BeginInvoke("PinServiceGetRefund", New Object() {SecToken, TransID, RemoteSecToken, ResidentID, FacilityCode, Comment, TokenCredentials}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndPinServiceGetRefund(ByVal asyncResult As System.IAsyncResult) As RefundReturn
            ' Blocks until the call started by BeginPinServiceGetRefund completes and rethrows any
            ' transport or SOAP error it hit, so the IAsyncResult must be the one that Begin call
            ' returned.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),RefundReturn)
        End Function
        
        '''<remarks/>
        Public Overloads Sub PinServiceGetRefundAsync(ByVal SecToken As String, ByVal TransID As System.Guid, ByVal RemoteSecToken As System.Guid, ByVal ResidentID As String, ByVal FacilityCode As String, ByVal Comment As String, ByVal TokenCredentials As AnswerComponents)
            ' Passes Nothing as userState, so an operation started this way cannot be singled out
            ' later through CancelAsync.
            Me.PinServiceGetRefundAsync(SecToken, TransID, RemoteSecToken, ResidentID, FacilityCode, Comment, TokenCredentials, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub PinServiceGetRefundAsync(ByVal SecToken As String, ByVal TransID As System.Guid, ByVal RemoteSecToken As System.Guid, ByVal ResidentID As String, ByVal FacilityCode As String, ByVal Comment As String, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            ' The delegate is created once and kept in the field, so repeated Async calls do not
            ' build a new one each time.
            If (Me.PinServiceGetRefundOperationCompleted Is Nothing) Then
                Me.PinServiceGetRefundOperationCompleted = AddressOf Me.OnPinServiceGetRefundOperationCompleted
            End If
            ' InvokeAsync captures the caller's synchronization context and later posts the
            ' completion callback to it. In a UI or ASP.NET context the Completed event therefore
            ' runs on that context, not on a worker thread.
            Me.InvokeAsync("PinServiceGetRefund", New Object() {SecToken, TransID, RemoteSecToken, ResidentID, FacilityCode, Comment, TokenCredentials}, Me.PinServiceGetRefundOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the InvokeCompletedEventArgs built by InvokeAsync and rewraps it in the
        ''' refund-specific event arguments.
        ''' </summary>
        Private Sub OnPinServiceGetRefundOperationCompleted(ByVal arg As Object)
            ' PinServiceGetRefundCompletedEvent is the hidden backing field that VB creates for
            ' the event. When no handler is attached, the result, including any error, is dropped
            ' here and never surfaced.
            If (Not (Me.PinServiceGetRefundCompletedEvent) Is Nothing) Then
                ' The cast holds because this handler is only ever passed to InvokeAsync as its
                ' completion callback.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState pass through as received. Error holds
                ' the exception of a failed call, and Cancelled is True after CancelAsync for this
                ' userState.
                RaiseEvent PinServiceGetRefundCompleted(Me, New PinServiceGetRefundCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PinServiceGetInfo", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function PinServiceGetInfo(ByVal SecToken As String, ByVal TransID As System.Guid, ByVal RemoteSecToken As System.Guid, ByVal ResidentID As String, ByVal FacilityCode As String, ByVal Comment As String, ByVal TokenCredentials As AnswerComponents) As GetInfoReturn
            ' Same call pattern and same seven arguments, in the same order, as the refund
            ' operation; only the action name and the GetInfoReturn result differ.
            Dim results() As Object = Me.Invoke("PinServiceGetInfo", New Object() {SecToken, TransID, RemoteSecToken, ResidentID, FacilityCode, Comment, TokenCredentials})
            ' The first element of the wrapped response is cast to GetInfoReturn; a wrong type
            ' throws InvalidCastException.
            Return CType(results(0),GetInfoReturn)
        End Function
        
        '''<remarks/>
        Public Function BeginPinServiceGetInfo(ByVal SecToken As String, ByVal TransID As System.Guid, ByVal RemoteSecToken As System.Guid, ByVal ResidentID As String, ByVal FacilityCode As String, ByVal Comment As String, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' asyncState comes back unchanged on the IAsyncResult and in callback.
            Return Me.BeginInvoke("PinServiceGetInfo", New Object() {SecToken, TransID, RemoteSecToken, ResidentID, FacilityCode, Comment, TokenCredentials}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndPinServiceGetInfo(ByVal asyncResult As System.IAsyncResult) As GetInfoReturn
            ' Must receive the IAsyncResult from BeginPinServiceGetInfo; errors from the call are
            ' rethrown here, not in Begin.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),GetInfoReturn)
        End Function
        
        '''<remarks/>
        Public Overloads Sub PinServiceGetInfoAsync(ByVal SecToken As String, ByVal TransID As System.Guid, ByVal RemoteSecToken As System.Guid, ByVal ResidentID As String, ByVal FacilityCode As String, ByVal Comment As String, ByVal TokenCredentials As AnswerComponents)
            ' Passes Nothing as userState, so the call cannot be targeted by CancelAsync.
            Me.PinServiceGetInfoAsync(SecToken, TransID, RemoteSecToken, ResidentID, FacilityCode, Comment, TokenCredentials, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub PinServiceGetInfoAsync(ByVal SecToken As String, ByVal TransID As System.Guid, ByVal RemoteSecToken As System.Guid, ByVal ResidentID As String, ByVal FacilityCode As String, ByVal Comment As String, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            ' Lazily builds the shared completion delegate on first use.
            If (Me.PinServiceGetInfoOperationCompleted Is Nothing) Then
                Me.PinServiceGetInfoOperationCompleted = AddressOf Me.OnPinServiceGetInfoOperationCompleted
            End If
            ' Completion is posted back to the synchronization context captured here.
            Me.InvokeAsync("PinServiceGetInfo", New Object() {SecToken, TransID, RemoteSecToken, ResidentID, FacilityCode, Comment, TokenCredentials}, Me.PinServiceGetInfoOperationCompleted, userState)
        End Sub
        
        Private Sub OnPinServiceGetInfoOperationCompleted(ByVal arg As Object)
            ' Without a subscriber the result and any error are discarded.
            If (Not (Me.PinServiceGetInfoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error, Cancelled and UserState pass through unchanged alongside the raw Results
                ' array.
                RaiseEvent PinServiceGetInfoCompleted(Me, New PinServiceGetInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PinServicePostTransaction", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function PinServicePostTransaction(ByVal SecToken As String, ByVal TransID As System.Guid, ByVal RemoteSecToken As System.Guid, ByVal ResidentID As String, ByVal FacilityCode As String, ByVal Amount As Single, ByVal Comment As String, ByVal TokenCredentials As AnswerComponents) As DepositReturn
            ' Amount sits between FacilityCode and Comment in the array. Single keeps about seven
            ' significant digits, so 123456.78 is sent as 123456.78125, and at 1234567.89 the
            ' spacing between representable values is 0.125, so cents cannot be held exactly.
            Dim results() As Object = Me.Invoke("PinServicePostTransaction", New Object() {SecToken, TransID, RemoteSecToken, ResidentID, FacilityCode, Amount, Comment, TokenCredentials})
            ' The first element of the wrapped response is cast to DepositReturn.
            Return CType(results(0),DepositReturn)
        End Function
        
        '''<remarks/>
        Public Function BeginPinServicePostTransaction(ByVal SecToken As String, ByVal TransID As System.Guid, ByVal RemoteSecToken As System.Guid, ByVal ResidentID As String, ByVal FacilityCode As String, ByVal Amount As Single, ByVal Comment As String, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking form of the posting call; the argument order must match the blocking
            ' version exactly.
            Return Me.BeginInvoke("PinServicePostTransaction", New Object() {SecToken, TransID, RemoteSecToken, ResidentID, FacilityCode, Amount, Comment, TokenCredentials}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndPinServicePostTransaction(ByVal asyncResult As System.IAsyncResult) As DepositReturn
            ' Completes the Begin call and rethrows any error; it blocks if the response has not
            ' arrived.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),DepositReturn)
        End Function
        
        '''<remarks/>
        Public Overloads Sub PinServicePostTransactionAsync(ByVal SecToken As String, ByVal TransID As System.Guid, ByVal RemoteSecToken As System.Guid, ByVal ResidentID As String, ByVal FacilityCode As String, ByVal Amount As Single, ByVal Comment As String, ByVal TokenCredentials As AnswerComponents)
            ' Passes Nothing as userState, so the call cannot be targeted by CancelAsync.
            Me.PinServicePostTransactionAsync(SecToken, TransID, RemoteSecToken, ResidentID, FacilityCode, Amount, Comment, TokenCredentials, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub PinServicePostTransactionAsync(ByVal SecToken As String, ByVal TransID As System.Guid, ByVal RemoteSecToken As System.Guid, ByVal ResidentID As String, ByVal FacilityCode As String, ByVal Amount As Single, ByVal Comment As String, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            ' Lazily builds the shared completion delegate on first use.
            If (Me.PinServicePostTransactionOperationCompleted Is Nothing) Then
                Me.PinServicePostTransactionOperationCompleted = AddressOf Me.OnPinServicePostTransactionOperationCompleted
            End If
            ' Completion is posted back to the synchronization context captured here.
            Me.InvokeAsync("PinServicePostTransaction", New Object() {SecToken, TransID, RemoteSecToken, ResidentID, FacilityCode, Amount, Comment, TokenCredentials}, Me.PinServicePostTransactionOperationCompleted, userState)
        End Sub
        
        Private Sub OnPinServicePostTransactionOperationCompleted(ByVal arg As Object)
            ' Without a subscriber the result and any error are discarded.
            If (Not (Me.PinServicePostTransactionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error holds the exception of a failed posting; Cancelled is True after
                ' CancelAsync for this userState.
                RaiseEvent PinServicePostTransactionCompleted(Me, New PinServicePostTransactionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PinServiceCreateInmate", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function PinServiceCreateInmate(ByVal SecToken As String, ByVal TransID As System.Guid, ByVal RemoteSecToken As System.Guid, ByVal FacilityCode As String, ByVal ResidentID As String, ByVal FirstName As String, ByVal LastName As String, ByVal IDNum As String, ByVal GenerateIDNum As String, ByVal IDNumLength As String, ByVal InmateAlias As String, ByVal Location As String, ByVal MaxCallLength As String, ByVal CallListType As String, ByVal SelfLearn As String, ByVal SelfLearnStartDate As Date, ByVal SelfLearnRange As String, ByVal Record As String, ByVal Monitor As String, ByVal ScheduleName As String, ByVal AlertGroup As String, ByVal Comment As String, ByVal Amount As Single, ByVal TokenCredentials As AnswerComponents) As AddAccountReturn
            ' FacilityCode comes before ResidentID here, the reverse of the refund, info and
            ' transaction calls; both are strings, so swapping them compiles without complaint.
            ' The array holds 24 entries that must follow the parameter list. Settings such as
            ' Record, Monitor and MaxCallLength travel as strings, so no numeric or boolean
            ' checking happens on this side.
            Dim results() As Object = Me.Invoke("PinServiceCreateInmate", New Object() {SecToken, TransID, RemoteSecToken, FacilityCode, ResidentID, FirstName, LastName, IDNum, GenerateIDNum, IDNumLength, InmateAlias, Location, MaxCallLength, CallListType, SelfLearn, SelfLearnStartDate, SelfLearnRange, Record, Monitor, ScheduleName, AlertGroup, Comment, Amount, TokenCredentials})
            ' The first element of the wrapped response is cast to AddAccountReturn.
            Return CType(results(0),AddAccountReturn)
        End Function
        
        '''<remarks/>
        Public Function BeginPinServiceCreateInmate(ByVal SecToken As String, ByVal TransID As System.Guid, ByVal RemoteSecToken As System.Guid, ByVal FacilityCode As String, ByVal ResidentID As String, ByVal FirstName As String, ByVal LastName As String, ByVal IDNum As String, ByVal GenerateIDNum As String, ByVal IDNumLength As String, ByVal InmateAlias As String, ByVal Location As String, ByVal MaxCallLength As String, ByVal CallListType As String, ByVal SelfLearn As String, ByVal SelfLearnStartDate As Date, ByVal SelfLearnRange As String, ByVal Record As String, ByVal Monitor As String, ByVal ScheduleName As String, ByVal AlertGroup As String, ByVal Comment As String, ByVal Amount As Single, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' SelfLearnStartDate is a Date value type, so it is always sent; if the caller leaves
            ' it unset, its default value of 1 January 0001 goes out.
            Return Me.BeginInvoke("PinServiceCreateInmate", New Object() {SecToken, TransID, RemoteSecToken, FacilityCode, ResidentID, FirstName, LastName, IDNum, GenerateIDNum, IDNumLength, InmateAlias, Location, MaxCallLength, CallListType, SelfLearn, SelfLearnStartDate, SelfLearnRange, Record, Monitor, ScheduleName, AlertGroup, Comment, Amount, TokenCredentials}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndPinServiceCreateInmate(ByVal asyncResult As System.IAsyncResult) As AddAccountReturn
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Completes the Begin call and rethrows any error it hit.
            Return CType(results(0),AddAccountReturn)
        End Function
        
        '''<remarks/>
        Public Overloads Sub PinServiceCreateInmateAsync(ByVal SecToken As String, ByVal TransID As System.Guid, ByVal RemoteSecToken As System.Guid, ByVal FacilityCode As String, ByVal ResidentID As String, ByVal FirstName As String, ByVal LastName As String, ByVal IDNum As String, ByVal GenerateIDNum As String, ByVal IDNumLength As String, ByVal InmateAlias As String, ByVal Location As String, ByVal MaxCallLength As String, ByVal CallListType As String, ByVal SelfLearn As String, ByVal SelfLearnStartDate As Date, ByVal SelfLearnRange As String, ByVal Record As String, ByVal Monitor As String, ByVal ScheduleName As String, ByVal AlertGroup As String, ByVal Comment As String, ByVal Amount As Single, ByVal TokenCredentials As AnswerComponents)
            ' Passes Nothing as userState; every other argument is forwarded in the same order.
            Me.PinServiceCreateInmateAsync(SecToken, TransID, RemoteSecToken, FacilityCode, ResidentID, FirstName, LastName, IDNum, GenerateIDNum, IDNumLength, InmateAlias, Location, MaxCallLength, CallListType, SelfLearn, SelfLearnStartDate, SelfLearnRange, Record, Monitor, ScheduleName, AlertGroup, Comment, Amount, TokenCredentials, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub PinServiceCreateInmateAsync(ByVal SecToken As String, ByVal TransID As System.Guid, ByVal RemoteSecToken As System.Guid, ByVal FacilityCode As String, ByVal ResidentID As String, ByVal FirstName As String, ByVal LastName As String, ByVal IDNum As String, ByVal GenerateIDNum As String, ByVal IDNumLength As String, ByVal InmateAlias As String, ByVal Location As String, ByVal MaxCallLength As String, ByVal CallListType As String, ByVal SelfLearn As String, ByVal SelfLearnStartDate As Date, ByVal SelfLearnRange As String, ByVal Record As String, ByVal Monitor As String, ByVal ScheduleName As String, ByVal AlertGroup As String, ByVal Comment As String, ByVal Amount As Single, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            ' Lazily builds the shared completion delegate on first use.
            If (Me.PinServiceCreateInmateOperationCompleted Is Nothing) Then
                Me.PinServiceCreateInmateOperationCompleted = AddressOf Me.OnPinServiceCreateInmateOperationCompleted
            End If
            ' The 24-entry array must match the blocking call; completion is posted back to the
            ' captured synchronization context.
            Me.InvokeAsync("PinServiceCreateInmate", New Object() {SecToken, TransID, RemoteSecToken, FacilityCode, ResidentID, FirstName, LastName, IDNum, GenerateIDNum, IDNumLength, InmateAlias, Location, MaxCallLength, CallListType, SelfLearn, SelfLearnStartDate, SelfLearnRange, Record, Monitor, ScheduleName, AlertGroup, Comment, Amount, TokenCredentials}, Me.PinServiceCreateInmateOperationCompleted, userState)
        End Sub
        
        Private Sub OnPinServiceCreateInmateOperationCompleted(ByVal arg As Object)
            ' Without a subscriber the result and any error are discarded.
            If (Not (Me.PinServiceCreateInmateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error, Cancelled and UserState pass through unchanged alongside the raw Results
                ' array.
                RaiseEvent PinServiceCreateInmateCompleted(Me, New PinServiceCreateInmateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PinServiceUpdateInmate", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function PinServiceUpdateInmate(ByVal SecToken As String, ByVal TransID As System.Guid, ByVal RemoteSecToken As System.Guid, ByVal FacilityCode As String, ByVal ResidentID As String, ByVal ChangeSubID As String, ByVal NewSubID As String, ByVal FirstName As String, ByVal LastName As String, ByVal IDNum As String, ByVal InmateAlias As String, ByVal Location As String, ByVal MaxCallLength As String, ByVal CallListType As String, ByVal SelfLearn As String, ByVal SelfLearnStartDate As Date, ByVal SelfLearnRange As String, ByVal Record As String, ByVal Monitor As String, ByVal Active As String, ByVal ReEnableDate As Date, ByVal ScheduleName As String, ByVal AlertGroup As String, ByVal ReEnterDate As Date, ByVal Comment As String, ByVal TokenCredentials As AnswerComponents) As ModifyReturn
            ' The array holds 26 entries in parameter order, with FacilityCode before ResidentID
            ' as in the create call. The three Date values SelfLearnStartDate, ReEnableDate and
            ' ReEnterDate are value types, so each is always sent, as its default value if the
            ' caller leaves it unset.
            Dim results() As Object = Me.Invoke("PinServiceUpdateInmate", New Object() {SecToken, TransID, RemoteSecToken, FacilityCode, ResidentID, ChangeSubID, NewSubID, FirstName, LastName, IDNum, InmateAlias, Location, MaxCallLength, CallListType, SelfLearn, SelfLearnStartDate, SelfLearnRange, Record, Monitor, Active, ReEnableDate, ScheduleName, AlertGroup, ReEnterDate, Comment, TokenCredentials})
            ' The first element of the wrapped response is cast to ModifyReturn.
            Return CType(results(0),ModifyReturn)
        End Function
        
        '''<remarks/>
        Public Function BeginPinServiceUpdateInmate(ByVal SecToken As String, ByVal TransID As System.Guid, ByVal RemoteSecToken As System.Guid, ByVal FacilityCode As String, ByVal ResidentID As String, ByVal ChangeSubID As String, ByVal NewSubID As String, ByVal FirstName As String, ByVal LastName As String, ByVal IDNum As String, ByVal InmateAlias As String, ByVal Location As String, ByVal MaxCallLength As String, ByVal CallListType As String, ByVal SelfLearn As String, ByVal SelfLearnStartDate As Date, ByVal SelfLearnRange As String, ByVal Record As String, ByVal Monitor As String, ByVal Active As String, ByVal ReEnableDate As Date, ByVal ScheduleName As String, ByVal AlertGroup As String, ByVal ReEnterDate As Date, ByVal Comment As String, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking form of the update call; asyncState comes back on the IAsyncResult and
            ' in callback.
            Return Me.BeginInvoke("PinServiceUpdateInmate", New Object() {SecToken, TransID, RemoteSecToken, FacilityCode, ResidentID, ChangeSubID, NewSubID, FirstName, LastName, IDNum, InmateAlias, Location, MaxCallLength, CallListType, SelfLearn, SelfLearnStartDate, SelfLearnRange, Record, Monitor, Active, ReEnableDate, ScheduleName, AlertGroup, ReEnterDate, Comment, TokenCredentials}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndPinServiceUpdateInmate(ByVal asyncResult As System.IAsyncResult) As ModifyReturn
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The first element of the wrapped response is cast to ModifyReturn.
            Return CType(results(0),ModifyReturn)
        End Function
        
        '''<remarks/>
        Public Overloads Sub PinServiceUpdateInmateAsync(ByVal SecToken As String, ByVal TransID As System.Guid, ByVal RemoteSecToken As System.Guid, ByVal FacilityCode As String, ByVal ResidentID As String, ByVal ChangeSubID As String, ByVal NewSubID As String, ByVal FirstName As String, ByVal LastName As String, ByVal IDNum As String, ByVal InmateAlias As String, ByVal Location As String, ByVal MaxCallLength As String, ByVal CallListType As String, ByVal SelfLearn As String, ByVal SelfLearnStartDate As Date, ByVal SelfLearnRange As String, ByVal Record As String, ByVal Monitor As String, ByVal Active As String, ByVal ReEnableDate As Date, ByVal ScheduleName As String, ByVal AlertGroup As String, ByVal ReEnterDate As Date, ByVal Comment As String, ByVal TokenCredentials As AnswerComponents)
            ' Passes Nothing as userState, so the call cannot be targeted by CancelAsync.
            Me.PinServiceUpdateInmateAsync(SecToken, TransID, RemoteSecToken, FacilityCode, ResidentID, ChangeSubID, NewSubID, FirstName, LastName, IDNum, InmateAlias, Location, MaxCallLength, CallListType, SelfLearn, SelfLearnStartDate, SelfLearnRange, Record, Monitor, Active, ReEnableDate, ScheduleName, AlertGroup, ReEnterDate, Comment, TokenCredentials, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub PinServiceUpdateInmateAsync(ByVal SecToken As String, ByVal TransID As System.Guid, ByVal RemoteSecToken As System.Guid, ByVal FacilityCode As String, ByVal ResidentID As String, ByVal ChangeSubID As String, ByVal NewSubID As String, ByVal FirstName As String, ByVal LastName As String, ByVal IDNum As String, ByVal InmateAlias As String, ByVal Location As String, ByVal MaxCallLength As String, ByVal CallListType As String, ByVal SelfLearn As String, ByVal SelfLearnStartDate As Date, ByVal SelfLearnRange As String, ByVal Record As String, ByVal Monitor As String, ByVal Active As String, ByVal ReEnableDate As Date, ByVal ScheduleName As String, ByVal AlertGroup As String, ByVal ReEnterDate As Date, ByVal Comment As String, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            ' Lazily builds the shared completion delegate on first use.
            If (Me.PinServiceUpdateInmateOperationCompleted Is Nothing) Then
                Me.PinServiceUpdateInmateOperationCompleted = AddressOf Me.OnPinServiceUpdateInmateOperationCompleted
            End If
            ' Completion is posted back to the synchronization context captured here.
            Me.InvokeAsync("PinServiceUpdateInmate", New Object() {SecToken, TransID, RemoteSecToken, FacilityCode, ResidentID, ChangeSubID, NewSubID, FirstName, LastName, IDNum, InmateAlias, Location, MaxCallLength, CallListType, SelfLearn, SelfLearnStartDate, SelfLearnRange, Record, Monitor, Active, ReEnableDate, ScheduleName, AlertGroup, ReEnterDate, Comment, TokenCredentials}, Me.PinServiceUpdateInmateOperationCompleted, userState)
        End Sub
        
        Private Sub OnPinServiceUpdateInmateOperationCompleted(ByVal arg As Object)
            ' Without a subscriber the result and any error are discarded.
            If (Not (Me.PinServiceUpdateInmateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error, Cancelled and UserState pass through unchanged alongside the raw Results
                ' array.
                RaiseEvent PinServiceUpdateInmateCompleted(Me, New PinServiceUpdateInmateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Cancels the pending Async operation that was started with this same userState, and
            ' its Completed event then reports Cancelled. Because this is Shadows, the call
            ' behaves the same when made through a base-type reference.
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Decides whether a URL points at a local host. It returns True only for the host name
        ''' localhost, in any letter case, on port 1024 or above.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing or an empty string gives False before any parsing.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' New Uri throws UriFormatException for a relative or malformed address, and that
            ' exception propagates out through the constructor and the Url setter.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
End Namespace
