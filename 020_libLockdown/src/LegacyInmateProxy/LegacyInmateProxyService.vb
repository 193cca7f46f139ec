' Acts as an HTTP SOAP client proxy for nine remote operations that look up inmate, debit-balance,
' prepaid-account and purchase-detail data, or add funds, create a prepaid account and issue a
' refund. Every call form packs its parameters into an object array and hands it, with the
' operation name, to the base protocol's Invoke, BeginInvoke or InvokeAsync. It then casts element
' 0 of the reply to that operation's ws-prefixed result type; the request layout comes from the
' SoapDocumentMethod attribute on the blocking method. State shared between calls on one instance
' is the address, the default-credential setting with its explicit-choice flag, and one lazily
' built completion delegate per operation. Begin results must go to the matching End method, and
' event-based callers need a Completed handler attached by the time the call finishes.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace LegacyInmateProxy
    
    ''' <summary>
    ''' Each service operation is exposed four ways: a blocking call, a Begin/End pair, and an
    ''' XxxAsync call that raises XxxCompleted. All forms of one operation send the same SOAP action
    ''' with the same argument array in the same order, so a change to one form must be repeated in
    ''' the others. Every operation starts with Token, Endpoint, Username, Password, ClientID and
    ''' SiteID and ends with TokenCredentials.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="LegacyInmateProxyServiceSoap", [Namespace]:="http://tempuri.org/")>  _
    Public Class LegacyInmateProxyService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' This completion delegate is Nothing until the first event-based call of this operation,
        ''' then shared by every later one.
        ''' </summary>
        Private LegacyAddFundInmateDebitAcctOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Cached callback for LegacyAddFundPrepaidAcctAsync. Once set, it points at
        ''' OnLegacyAddFundPrepaidAcctOperationCompleted, and the blocking and Begin/End forms never
        ''' read or write it.
        ''' </summary>
        Private LegacyAddFundPrepaidAcctOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Holds the delegate to OnLegacyCreateNewPrepaidAcctOperationCompleted, assigned by the
        ''' userState overload of LegacyCreateNewPrepaidAcctAsync on its first run.
        ''' </summary>
        Private LegacyCreateNewPrepaidAcctOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion callback for the debit purchase-detail query. All pending event-based calls
        ''' of that operation share this one delegate and are told apart only by their userState.
        ''' </summary>
        Private LegacyGetDebitAcctPurchaseDetailOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback target for balance lookups started with LegacyGetInmateDebitAcctBalanceAsync;
        ''' it stays Nothing if only the blocking or Begin/End forms are used.
        ''' </summary>
        Private LegacyGetInmateDebitAcctBalanceOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Holds the callback to OnLegacyGetInmateInfoOperationCompleted, which turns the base
        ''' completion data into a LegacyGetInmateInfoCompleted event.
        ''' </summary>
        Private LegacyGetInmateInfoOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Delegate reused by every LegacyGetPrepaidAcctInfoAsync call on this instance once the
        ''' first such call has created it.
        ''' </summary>
        Private LegacyGetPrepaidAcctInfoOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for the prepaid purchase-detail query. It is kept apart from the debit
        ''' purchase-detail delegate even though both operations take the same arguments, so each
        ''' operation raises its own event.
        ''' </summary>
        Private LegacyGetPrepaidAcctPurchaseDetailOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion delegate for refunds started through LegacyRefundInmateDebitAcctAsync,
        ''' created lazily in the same way as the others.
        ''' </summary>
        Private LegacyRefundInmateDebitAcctOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True once the caller has assigned UseDefaultCredentials, or when the initial address was
        ''' not local. While it is True, changing Url leaves UseDefaultCredentials untouched.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Builds a proxy aimed at a fixed default address. To reach another server, assign Url
        ''' after construction, which runs the credential rule in the Url setter. No request is sent
        ''' here; the first network traffic happens on the first operation call.
        ''' </summary>
        Public Sub New()
            ' The base constructor has to run first, as Visual Basic requires, so the base Url and
            ' credential properties exist before they are written below.
            MyBase.New
            ' The assignment goes through the shadowed Url setter below, so the same
            ' local-to-remote credential check applies to this first address as to any later one.
            Me.Url = "https://test.payments.example/services_dev/legacyinmateproxyservice.asmx"
            ' Url here reads the address just assigned, so the automatic credential choice is made
            ' from the initial address only.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' Local addresses get the current Windows credentials without the caller asking.
                Me.UseDefaultCredentials = true
                ' This must come after the line above. Setting the shadowed UseDefaultCredentials
                ' property marks the value as chosen by the caller, and resetting the flag here
                ' records it as automatic. That lets a later move to a non-local Url turn it back
                ' off.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' The fixed address above does not use the host localhost, so this branch runs and
                ' the flag starts as True. With the flag True, the Url setter never clears
                ' UseDefaultCredentials for an instance built by this constructor.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows hides the base property rather than overriding it. Code that holds this object
        ''' through a SoapHttpClientProtocol or WebClientProtocol reference sets the base Url
        ''' directly and skips the credential check.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                ' The getter reads the base value, so an address written through a base-typed
                ' reference is still what this property returns.
                Return MyBase.Url
            End Get
            Set
                ' Default credentials are cleared only when all three hold: the current address is
                ' local, the caller never assigned UseDefaultCredentials, and the new address is
                ' not local. Credentials switched on automatically for a local host are therefore
                ' not kept for a remote one, and a value the caller chose is never overridden.
                ' AndAlso short-circuits, so the new value is parsed only when the first two
                ' conditions are true.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' This writes to the base property so the automatic change is not recorded as
                    ' the caller's choice.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The base address is replaced only after the check, because the check compares
                ' the old address with the new one.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' This is also Shadows. Assignments made through a base-typed reference reach
        ''' MyBase.UseDefaultCredentials without setting the flag, so a later Url change may still
        ''' clear them.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                ' Reads the base value, which the base protocol uses when it builds each request,
                ' whether it was set here, through a base reference, or by the Url setter.
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                ' Written to the base so that every call form, which takes its credentials from
                ' the base protocol, sees the new setting on its next request.
                MyBase.UseDefaultCredentials = value
                ' Any assignment, even of the value already held, counts as explicit and stops the
                ' Url setter from changing this setting for the rest of this instance's life.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Each event is raised at most once per XxxAsync call, and only from the matching
        ''' completion callback; blocking and Begin/End calls never raise it.
        ''' </summary>
        Public Event LegacyAddFundInmateDebitAcctCompleted As LegacyAddFundInmateDebitAcctCompletedEventHandler
        
        ''' <summary>
        ''' Raised when a LegacyAddFundPrepaidAcctAsync call finishes, whether it succeeded, failed
        ''' or was cancelled. Handlers should therefore look at Error and Cancelled before using the
        ''' result.
        ''' </summary>
        Public Event LegacyAddFundPrepaidAcctCompleted As LegacyAddFundPrepaidAcctCompletedEventHandler
        
        ''' <summary>
        ''' Raised from OnLegacyCreateNewPrepaidAcctOperationCompleted. The arguments carry the
        ''' UserState passed to LegacyCreateNewPrepaidAcctAsync, which is how a handler matches a
        ''' reply to its request.
        ''' </summary>
        Public Event LegacyCreateNewPrepaidAcctCompleted As LegacyCreateNewPrepaidAcctCompletedEventHandler
        
        ''' <summary>
        ''' Signals the end of a LegacyGetDebitAcctPurchaseDetailAsync call. The base class posts
        ''' the completion through the synchronization context captured when the call started, so in
        ''' a UI application the handler runs on that UI thread.
        ''' </summary>
        Public Event LegacyGetDebitAcctPurchaseDetailCompleted As LegacyGetDebitAcctPurchaseDetailCompletedEventHandler
        
        ''' <summary>
        ''' Reports balance lookups started with LegacyGetInmateDebitAcctBalanceAsync. The check for
        ''' handlers happens at completion, so a handler attached after the reply arrived misses
        ''' that reply.
        ''' </summary>
        Public Event LegacyGetInmateDebitAcctBalanceCompleted As LegacyGetInmateDebitAcctBalanceCompletedEventHandler
        
        ''' <summary>
        ''' Raised once per LegacyGetInmateInfoAsync call when a handler is attached. A transport
        ''' failure or SOAP fault appears in the arguments' Error rather than being thrown.
        ''' </summary>
        Public Event LegacyGetInmateInfoCompleted As LegacyGetInmateInfoCompletedEventHandler
        
        ''' <summary>
        ''' Completion event for LegacyGetPrepaidAcctInfoAsync. It carries the base results array,
        ''' cancellation flag and error of that call unchanged.
        ''' </summary>
        Public Event LegacyGetPrepaidAcctInfoCompleted As LegacyGetPrepaidAcctInfoCompletedEventHandler
        
        ''' <summary>
        ''' Raised for LegacyGetPrepaidAcctPurchaseDetailAsync only. The debit purchase-detail query
        ''' has its own event even though its arguments match.
        ''' </summary>
        Public Event LegacyGetPrepaidAcctPurchaseDetailCompleted As LegacyGetPrepaidAcctPurchaseDetailCompletedEventHandler
        
        ''' <summary>
        ''' Reports the outcome of a LegacyRefundInmateDebitAcctAsync call, including a cancellation
        ''' made through CancelAsync with the same userState.
        ''' </summary>
        Public Event LegacyRefundInmateDebitAcctCompleted As LegacyRefundInmateDebitAcctCompletedEventHandler
        
        ''' <summary>
        ''' The SOAP action, request and response namespaces, Literal use and Wrapped style must
        ''' match what the service expects. With Wrapped, the arguments are written as child
        ''' elements of one element named after the operation, in parameter order.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/LegacyAddFundInmateDebitAcct", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function LegacyAddFundInmateDebitAcct(ByVal Token As String, ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ByVal ClientID As String, ByVal SiteID As Integer, ByVal OrderNo As String, ByVal InmateID As String, ByVal FirstName As String, ByVal LastName As String, ByVal PurchaseAmount As Double, ByVal TokenCredentials As AnswerComponents) As wsLegacyAddFundInmateDebitAcct
            ' Invoke finds the method metadata by this name, so the string must equal the name of
            ' the method carrying the SoapDocumentMethod attribute. The array must list every
            ' parameter in declaration order, because values are matched to parameters by
            ' position.
            Dim results() As Object = Me.Invoke("LegacyAddFundInmateDebitAcct", New Object() {Token, Endpoint, Username, Password, ClientID, SiteID, OrderNo, InmateID, FirstName, LastName, PurchaseAmount, TokenCredentials})
            ' Element 0 holds the deserialized return value. A SOAP fault is thrown by Invoke as a
            ' SoapException before this line runs.
            Return CType(results(0),wsLegacyAddFundInmateDebitAcct)
        End Function
        
        ''' <summary>
        ''' Starts the funding request and returns without waiting. The callback, if not Nothing,
        ''' runs when the reply or an error arrives, and asyncState comes back to it as
        ''' IAsyncResult.AsyncState. Errors surface only when the End method is called.
        ''' </summary>
        Public Function BeginLegacyAddFundInmateDebitAcct(ByVal Token As String, ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ByVal ClientID As String, ByVal SiteID As Integer, ByVal OrderNo As String, ByVal InmateID As String, ByVal FirstName As String, ByVal LastName As String, ByVal PurchaseAmount As Double, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The operation name and argument order here must stay identical to the blocking call
            ' above. The returned IAsyncResult must be passed to the End method of this same
            ' instance.
            Return Me.BeginInvoke("LegacyAddFundInmateDebitAcct", New Object() {Token, Endpoint, Username, Password, ClientID, SiteID, OrderNo, InmateID, FirstName, LastName, PurchaseAmount, TokenCredentials}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' The argument must be the IAsyncResult returned by BeginLegacyAddFundInmateDebitAcct. One
        ''' from another operation's Begin method yields that operation's results, and the cast
        ''' below then fails unless that result is also a wsLegacyAddFundInmateDebitAcct.
        ''' </summary>
        Public Function EndLegacyAddFundInmateDebitAcct(ByVal asyncResult As System.IAsyncResult) As wsLegacyAddFundInmateDebitAcct
            ' This waits for the call to finish if it has not, and throws any transport error or
            ' SOAP fault here rather than in the Begin method.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' If element 0 is Nothing, CType returns Nothing rather than throwing, so a caller
            ' that dereferences the result should test it first.
            Return CType(results(0),wsLegacyAddFundInmateDebitAcct)
        End Function
        
        ''' <summary>
        ''' Convenience overload that passes Nothing as userState. A handler then receives UserState
        ''' as Nothing and cannot tell several such pending calls apart.
        ''' </summary>
        Public Overloads Sub LegacyAddFundInmateDebitAcctAsync(ByVal Token As String, ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ByVal ClientID As String, ByVal SiteID As Integer, ByVal OrderNo As String, ByVal InmateID As String, ByVal FirstName As String, ByVal LastName As String, ByVal PurchaseAmount As Double, ByVal TokenCredentials As AnswerComponents)
            Me.LegacyAddFundInmateDebitAcctAsync(Token, Endpoint, Username, Password, ClientID, SiteID, OrderNo, InmateID, FirstName, LastName, PurchaseAmount, TokenCredentials, Nothing)
        End Sub
        
        ''' <summary>
        ''' Returns as soon as the request is queued. A server or transport failure is not thrown
        ''' here; it arrives as Error on LegacyAddFundInmateDebitAcctCompleted.
        ''' </summary>
        Public Overloads Sub LegacyAddFundInmateDebitAcctAsync(ByVal Token As String, ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ByVal ClientID As String, ByVal SiteID As Integer, ByVal OrderNo As String, ByVal InmateID As String, ByVal FirstName As String, ByVal LastName As String, ByVal PurchaseAmount As Double, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            ' The delegate is created on first use and then reused for every later call of this
            ' operation on this instance.
            If (Me.LegacyAddFundInmateDebitAcctOperationCompleted Is Nothing) Then
                ' AddressOf binds the callback to this instance, so the completion runs
                ' OnLegacyAddFundInmateDebitAcctOperationCompleted against the same proxy that
                ' started the call.
                Me.LegacyAddFundInmateDebitAcctOperationCompleted = AddressOf Me.OnLegacyAddFundInmateDebitAcctOperationCompleted
            End If
            ' A non-Nothing userState must differ from that of every call still pending on this
            ' instance, or the base class throws ArgumentException. The same value is what
            ' CancelAsync takes to cancel this call.
            Me.InvokeAsync("LegacyAddFundInmateDebitAcct", New Object() {Token, Endpoint, Username, Password, ClientID, SiteID, OrderNo, InmateID, FirstName, LastName, PurchaseAmount, TokenCredentials}, Me.LegacyAddFundInmateDebitAcctOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The base class calls this once for each finished InvokeAsync call of this operation, and
        ''' it turns the generic completion data into the operation's own event.
        ''' </summary>
        Private Sub OnLegacyAddFundInmateDebitAcctOperationCompleted(ByVal arg As Object)
            ' With no handler attached, the result of the call, including any error, is dropped
            ' without notice.
            If (Not (Me.LegacyAddFundInmateDebitAcctCompletedEvent) Is Nothing) Then
                ' The base class passes an InvokeCompletedEventArgs to completion callbacks
                ' registered through InvokeAsync.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error, Cancelled and UserState are forwarded unchanged, so a failed call is
                ' reported through Error instead of being thrown to the caller.
                RaiseEvent LegacyAddFundInmateDebitAcctCompleted(Me, New LegacyAddFundInmateDebitAcctCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Adds funds to a prepaid account. It sends the card fields CCAccountNumber, ExpDate,
        ''' ZipCode and SecurityCode exactly as given, with nothing here checking their format.
        ''' Unlike the debit funding call, it also sends FeeAndTax and a PaymentTypeEnum value,
        ''' which the XML serializer writes as the enum member name unless that enum maps a
        ''' different XML name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/LegacyAddFundPrepaidAcct", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function LegacyAddFundPrepaidAcct(ByVal Token As String, ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ByVal ClientID As String, ByVal SiteID As Integer, ByVal PrepaidAcctNumber As String, ByVal CCAccountNumber As String, ByVal ExpDate As String, ByVal ZipCode As String, ByVal SecurityCode As String, ByVal PurchaseAmount As Double, ByVal FeeAndTax As Double, ByVal PaymentType As PaymentTypeEnum, ByVal TokenCredentials As AnswerComponents) As wsLegacyAddFundPrepaidAcct
            ' Fifteen values in declaration order: the six common ones, five account and card
            ' strings, then PurchaseAmount, FeeAndTax, PaymentType and TokenCredentials. Swapping
            ' the two Double entries would still compile and serialize, but each amount would
            ' travel under the other's element name.
            Dim results() As Object = Me.Invoke("LegacyAddFundPrepaidAcct", New Object() {Token, Endpoint, Username, Password, ClientID, SiteID, PrepaidAcctNumber, CCAccountNumber, ExpDate, ZipCode, SecurityCode, PurchaseAmount, FeeAndTax, PaymentType, TokenCredentials})
            ' The reply object is returned as deserialized; this proxy does not check the amounts
            ' or any status it carries.
            Return CType(results(0),wsLegacyAddFundPrepaidAcct)
        End Function
        
        ''' <summary>
        ''' Sends the same fifteen values as the blocking form. The two trailing parameters only
        ''' steer completion and are not part of the request.
        ''' </summary>
        Public Function BeginLegacyAddFundPrepaidAcct(ByVal Token As String, ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ByVal ClientID As String, ByVal SiteID As Integer, ByVal PrepaidAcctNumber As String, ByVal CCAccountNumber As String, ByVal ExpDate As String, ByVal ZipCode As String, ByVal SecurityCode As String, ByVal PurchaseAmount As Double, ByVal FeeAndTax As Double, ByVal PaymentType As PaymentTypeEnum, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("LegacyAddFundPrepaidAcct", New Object() {Token, Endpoint, Username, Password, ClientID, SiteID, PrepaidAcctNumber, CCAccountNumber, ExpDate, ZipCode, SecurityCode, PurchaseAmount, FeeAndTax, PaymentType, TokenCredentials}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' If the call has not finished, this blocks until the reply arrives, so calling it from
        ''' inside the Begin callback avoids that wait.
        ''' </summary>
        Public Function EndLegacyAddFundPrepaidAcct(ByVal asyncResult As System.IAsyncResult) As wsLegacyAddFundPrepaidAcct
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),wsLegacyAddFundPrepaidAcct)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState. A handler then sees UserState as Nothing for this call and
        ''' has no token to match it by.
        ''' </summary>
        Public Overloads Sub LegacyAddFundPrepaidAcctAsync(ByVal Token As String, ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ByVal ClientID As String, ByVal SiteID As Integer, ByVal PrepaidAcctNumber As String, ByVal CCAccountNumber As String, ByVal ExpDate As String, ByVal ZipCode As String, ByVal SecurityCode As String, ByVal PurchaseAmount As Double, ByVal FeeAndTax As Double, ByVal PaymentType As PaymentTypeEnum, ByVal TokenCredentials As AnswerComponents)
            Me.LegacyAddFundPrepaidAcctAsync(Token, Endpoint, Username, Password, ClientID, SiteID, PrepaidAcctNumber, CCAccountNumber, ExpDate, ZipCode, SecurityCode, PurchaseAmount, FeeAndTax, PaymentType, TokenCredentials, Nothing)
        End Sub
        
        ''' <summary>
        ''' Returns once the request is queued. Results, faults and cancellation all arrive through
        ''' LegacyAddFundPrepaidAcctCompleted.
        ''' </summary>
        Public Overloads Sub LegacyAddFundPrepaidAcctAsync(ByVal Token As String, ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ByVal ClientID As String, ByVal SiteID As Integer, ByVal PrepaidAcctNumber As String, ByVal CCAccountNumber As String, ByVal ExpDate As String, ByVal ZipCode As String, ByVal SecurityCode As String, ByVal PurchaseAmount As Double, ByVal FeeAndTax As Double, ByVal PaymentType As PaymentTypeEnum, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            If (Me.LegacyAddFundPrepaidAcctOperationCompleted Is Nothing) Then
                Me.LegacyAddFundPrepaidAcctOperationCompleted = AddressOf Me.OnLegacyAddFundPrepaidAcctOperationCompleted
            End If
            ' The base class keeps userState for the life of the call, and that kept value is what
            ' CancelAsync matches against.
            Me.InvokeAsync("LegacyAddFundPrepaidAcct", New Object() {Token, Endpoint, Username, Password, ClientID, SiteID, PrepaidAcctNumber, CCAccountNumber, ExpDate, ZipCode, SecurityCode, PurchaseAmount, FeeAndTax, PaymentType, TokenCredentials}, Me.LegacyAddFundPrepaidAcctOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs on the context captured by InvokeAsync, and arg is the InvokeCompletedEventArgs the
        ''' base class built for this call.
        ''' </summary>
        Private Sub OnLegacyAddFundPrepaidAcctOperationCompleted(ByVal arg As Object)
            ' The hidden LegacyAddFundPrepaidAcctCompletedEvent field is the delegate behind the
            ' Public Event, and it is Nothing while no handler is attached.
            If (Not (Me.LegacyAddFundPrepaidAcctCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results is forwarded as the whole base array, in which element 0 is the
                ' deserialized reply.
                RaiseEvent LegacyAddFundPrepaidAcctCompleted(Me, New LegacyAddFundPrepaidAcctCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Creates a prepaid account from an account number, holder first and last names, an e-mail
        ''' string and a single InmateName string. Unlike the inmate lookup, it does not send
        ''' separate first and last names for the inmate.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/LegacyCreateNewPrepaidAcct", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function LegacyCreateNewPrepaidAcct(ByVal Token As String, ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ByVal ClientID As String, ByVal SiteID As Integer, ByVal PrepaidAcctNumber As String, ByVal PrepaidAcctFirstName As String, ByVal PrepaidAcctLastName As String, ByVal PrepaidAcctEmail As String, ByVal InmateName As String, ByVal TokenCredentials As AnswerComponents) As wsLegacyCreateNewPrepaidAcct
            ' Twelve values: the six common ones, the five account fields in declaration order,
            ' then TokenCredentials last.
            Dim results() As Object = Me.Invoke("LegacyCreateNewPrepaidAcct", New Object() {Token, Endpoint, Username, Password, ClientID, SiteID, PrepaidAcctNumber, PrepaidAcctFirstName, PrepaidAcctLastName, PrepaidAcctEmail, InmateName, TokenCredentials})
            ' Returns whatever the service sent, with no check that the account was actually
            ' created.
            Return CType(results(0),wsLegacyCreateNewPrepaidAcct)
        End Function
        
        ''' <summary>
        ''' Sends the same twelve values as LegacyCreateNewPrepaidAcct, and callback and asyncState
        ''' are kept for completion only.
        ''' </summary>
        Public Function BeginLegacyCreateNewPrepaidAcct(ByVal Token As String, ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ByVal ClientID As String, ByVal SiteID As Integer, ByVal PrepaidAcctNumber As String, ByVal PrepaidAcctFirstName As String, ByVal PrepaidAcctLastName As String, ByVal PrepaidAcctEmail As String, ByVal InmateName As String, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("LegacyCreateNewPrepaidAcct", New Object() {Token, Endpoint, Username, Password, ClientID, SiteID, PrepaidAcctNumber, PrepaidAcctFirstName, PrepaidAcctLastName, PrepaidAcctEmail, InmateName, TokenCredentials}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Must receive the IAsyncResult from BeginLegacyCreateNewPrepaidAcct on this same proxy
        ''' instance.
        ''' </summary>
        Public Function EndLegacyCreateNewPrepaidAcct(ByVal asyncResult As System.IAsyncResult) As wsLegacyCreateNewPrepaidAcct
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),wsLegacyCreateNewPrepaidAcct)
        End Function
        
        ''' <summary>
        ''' Short overload that forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub LegacyCreateNewPrepaidAcctAsync(ByVal Token As String, ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ByVal ClientID As String, ByVal SiteID As Integer, ByVal PrepaidAcctNumber As String, ByVal PrepaidAcctFirstName As String, ByVal PrepaidAcctLastName As String, ByVal PrepaidAcctEmail As String, ByVal InmateName As String, ByVal TokenCredentials As AnswerComponents)
            Me.LegacyCreateNewPrepaidAcctAsync(Token, Endpoint, Username, Password, ClientID, SiteID, PrepaidAcctNumber, PrepaidAcctFirstName, PrepaidAcctLastName, PrepaidAcctEmail, InmateName, TokenCredentials, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based form. The reply is delivered only through
        ''' LegacyCreateNewPrepaidAcctCompleted, and only if a handler is attached when the call
        ''' completes.
        ''' </summary>
        Public Overloads Sub LegacyCreateNewPrepaidAcctAsync(ByVal Token As String, ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ByVal ClientID As String, ByVal SiteID As Integer, ByVal PrepaidAcctNumber As String, ByVal PrepaidAcctFirstName As String, ByVal PrepaidAcctLastName As String, ByVal PrepaidAcctEmail As String, ByVal InmateName As String, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            If (Me.LegacyCreateNewPrepaidAcctOperationCompleted Is Nothing) Then
                Me.LegacyCreateNewPrepaidAcctOperationCompleted = AddressOf Me.OnLegacyCreateNewPrepaidAcctOperationCompleted
            End If
            ' Uses the same operation name and argument order as the blocking form, so the request
            ' the server receives is identical.
            Me.InvokeAsync("LegacyCreateNewPrepaidAcct", New Object() {Token, Endpoint, Username, Password, ClientID, SiteID, PrepaidAcctNumber, PrepaidAcctFirstName, PrepaidAcctLastName, PrepaidAcctEmail, InmateName, TokenCredentials}, Me.LegacyCreateNewPrepaidAcctOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Converts the base completion data into LegacyCreateNewPrepaidAcctCompletedEventArgs and
        ''' raises the event on the captured context.
        ''' </summary>
        Private Sub OnLegacyCreateNewPrepaidAcctOperationCompleted(ByVal arg As Object)
            If (Not (Me.LegacyCreateNewPrepaidAcctCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Cancelled is True here when CancelAsync was called with this call's userState
                ' before it completed.
                RaiseEvent LegacyCreateNewPrepaidAcctCompleted(Me, New LegacyCreateNewPrepaidAcctCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Queries purchase detail for a debit purchase. PaymentType comes before PurchaseAmount
        ''' here, the reverse of LegacyAddFundPrepaidAcct, where the amount precedes the enum, so
        ''' argument arrays cannot be copied between the two unchanged.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/LegacyGetDebitAcctPurchaseDetail", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function LegacyGetDebitAcctPurchaseDetail(ByVal Token As String, ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ByVal ClientID As String, ByVal SiteID As Integer, ByVal PrepaidAcctNumber As String, ByVal PaymentType As PaymentTypeEnum, ByVal PurchaseAmount As Double, ByVal TokenCredentials As AnswerComponents) As wsLegacyGetDebitAcctPurchaseDetail
            ' Ten values: six common, PrepaidAcctNumber, PaymentType, PurchaseAmount,
            ' TokenCredentials; their position decides which wrapped element each value fills.
            Dim results() As Object = Me.Invoke("LegacyGetDebitAcctPurchaseDetail", New Object() {Token, Endpoint, Username, Password, ClientID, SiteID, PrepaidAcctNumber, PaymentType, PurchaseAmount, TokenCredentials})
            ' The cast succeeds only when the deserialized reply is a
            ' wsLegacyGetDebitAcctPurchaseDetail, which the response mapping for this method
            ' produces.
            Return CType(results(0),wsLegacyGetDebitAcctPurchaseDetail)
        End Function
        
        ''' <summary>
        ''' Begin form of the debit purchase-detail query, sending the same ten values.
        ''' </summary>
        Public Function BeginLegacyGetDebitAcctPurchaseDetail(ByVal Token As String, ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ByVal ClientID As String, ByVal SiteID As Integer, ByVal PrepaidAcctNumber As String, ByVal PaymentType As PaymentTypeEnum, ByVal PurchaseAmount As Double, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("LegacyGetDebitAcctPurchaseDetail", New Object() {Token, Endpoint, Username, Password, ClientID, SiteID, PrepaidAcctNumber, PaymentType, PurchaseAmount, TokenCredentials}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Rethrows any SOAP fault or transport error of the matching Begin call here.
        ''' </summary>
        Public Function EndLegacyGetDebitAcctPurchaseDetail(ByVal asyncResult As System.IAsyncResult) As wsLegacyGetDebitAcctPurchaseDetail
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),wsLegacyGetDebitAcctPurchaseDetail)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState, so this call cannot be picked out from others of the
        ''' same operation in the event handler.
        ''' </summary>
        Public Overloads Sub LegacyGetDebitAcctPurchaseDetailAsync(ByVal Token As String, ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ByVal ClientID As String, ByVal SiteID As Integer, ByVal PrepaidAcctNumber As String, ByVal PaymentType As PaymentTypeEnum, ByVal PurchaseAmount As Double, ByVal TokenCredentials As AnswerComponents)
            Me.LegacyGetDebitAcctPurchaseDetailAsync(Token, Endpoint, Username, Password, ClientID, SiteID, PrepaidAcctNumber, PaymentType, PurchaseAmount, TokenCredentials, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based form of the debit purchase-detail query. A non-Nothing userState also makes
        ''' the call cancellable through CancelAsync.
        ''' </summary>
        Public Overloads Sub LegacyGetDebitAcctPurchaseDetailAsync(ByVal Token As String, ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ByVal ClientID As String, ByVal SiteID As Integer, ByVal PrepaidAcctNumber As String, ByVal PaymentType As PaymentTypeEnum, ByVal PurchaseAmount As Double, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            If (Me.LegacyGetDebitAcctPurchaseDetailOperationCompleted Is Nothing) Then
                Me.LegacyGetDebitAcctPurchaseDetailOperationCompleted = AddressOf Me.OnLegacyGetDebitAcctPurchaseDetailOperationCompleted
            End If
            ' The cached delegate is passed so the completion reaches
            ' OnLegacyGetDebitAcctPurchaseDetailOperationCompleted.
            Me.InvokeAsync("LegacyGetDebitAcctPurchaseDetail", New Object() {Token, Endpoint, Username, Password, ClientID, SiteID, PrepaidAcctNumber, PaymentType, PurchaseAmount, TokenCredentials}, Me.LegacyGetDebitAcctPurchaseDetailOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises LegacyGetDebitAcctPurchaseDetailCompleted only when a handler is attached;
        ''' otherwise the outcome, including any error, is dropped.
        ''' </summary>
        Private Sub OnLegacyGetDebitAcctPurchaseDetailOperationCompleted(ByVal arg As Object)
            If (Not (Me.LegacyGetDebitAcctPurchaseDetailCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error, Cancelled and UserState are copied unchanged from the base completion
                ' data.
                RaiseEvent LegacyGetDebitAcctPurchaseDetailCompleted(Me, New LegacyGetDebitAcctPurchaseDetailCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Balance lookup with the shortest argument list: the six common values, InmateID and
        ''' TokenCredentials, eight in all.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/LegacyGetInmateDebitAcctBalance", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function LegacyGetInmateDebitAcctBalance(ByVal Token As String, ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ByVal ClientID As String, ByVal SiteID As Integer, ByVal InmateID As String, ByVal TokenCredentials As AnswerComponents) As wsLegacyGetInmateDebitAcctBalance
            ' Eight values in declaration order; InmateID sits at index 6 and TokenCredentials at
            ' index 7.
            Dim results() As Object = Me.Invoke("LegacyGetInmateDebitAcctBalance", New Object() {Token, Endpoint, Username, Password, ClientID, SiteID, InmateID, TokenCredentials})
            ' Hands back the deserialized balance reply as received, with no conversion of its
            ' fields.
            Return CType(results(0),wsLegacyGetInmateDebitAcctBalance)
        End Function
        
        ''' <summary>
        ''' Starts the balance lookup; the result is collected with
        ''' EndLegacyGetInmateDebitAcctBalance.
        ''' </summary>
        Public Function BeginLegacyGetInmateDebitAcctBalance(ByVal Token As String, ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ByVal ClientID As String, ByVal SiteID As Integer, ByVal InmateID As String, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("LegacyGetInmateDebitAcctBalance", New Object() {Token, Endpoint, Username, Password, ClientID, SiteID, InmateID, TokenCredentials}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Waits for the lookup if it is still running, then throws any failure of that call here.
        ''' </summary>
        Public Function EndLegacyGetInmateDebitAcctBalance(ByVal asyncResult As System.IAsyncResult) As wsLegacyGetInmateDebitAcctBalance
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),wsLegacyGetInmateDebitAcctBalance)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub LegacyGetInmateDebitAcctBalanceAsync(ByVal Token As String, ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ByVal ClientID As String, ByVal SiteID As Integer, ByVal InmateID As String, ByVal TokenCredentials As AnswerComponents)
            Me.LegacyGetInmateDebitAcctBalanceAsync(Token, Endpoint, Username, Password, ClientID, SiteID, InmateID, TokenCredentials, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based balance lookup; its result arrives through
        ''' LegacyGetInmateDebitAcctBalanceCompleted.
        ''' </summary>
        Public Overloads Sub LegacyGetInmateDebitAcctBalanceAsync(ByVal Token As String, ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ByVal ClientID As String, ByVal SiteID As Integer, ByVal InmateID As String, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            If (Me.LegacyGetInmateDebitAcctBalanceOperationCompleted Is Nothing) Then
                Me.LegacyGetInmateDebitAcctBalanceOperationCompleted = AddressOf Me.OnLegacyGetInmateDebitAcctBalanceOperationCompleted
            End If
            ' A userState that is already in use by a pending call on this instance makes the base
            ' class reject the call.
            Me.InvokeAsync("LegacyGetInmateDebitAcctBalance", New Object() {Token, Endpoint, Username, Password, ClientID, SiteID, InmateID, TokenCredentials}, Me.LegacyGetInmateDebitAcctBalanceOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Base completion callback for balance lookups; arg holds the results array, error and
        ''' cancellation flag.
        ''' </summary>
        Private Sub OnLegacyGetInmateDebitAcctBalanceOperationCompleted(ByVal arg As Object)
            If (Not (Me.LegacyGetInmateDebitAcctBalanceCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The sender passed to handlers is this proxy, so one handler can serve several
                ' proxy instances.
                RaiseEvent LegacyGetInmateDebitAcctBalanceCompleted(Me, New LegacyGetInmateDebitAcctBalanceCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Looks up an inmate by FirstName, LastName and InmateID. InmateID comes after the names
        ''' here, whereas the debit funding call puts it before them.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/LegacyGetInmateInfo", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function LegacyGetInmateInfo(ByVal Token As String, ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ByVal ClientID As String, ByVal SiteID As Integer, ByVal FirstName As String, ByVal LastName As String, ByVal InmateID As String, ByVal TokenCredentials As AnswerComponents) As wsLegacyGetInmateInfo
            ' Ten values: six common, FirstName, LastName, InmateID, TokenCredentials; swapping
            ' the name strings would still serialize, with each name under the other's element.
            Dim results() As Object = Me.Invoke("LegacyGetInmateInfo", New Object() {Token, Endpoint, Username, Password, ClientID, SiteID, FirstName, LastName, InmateID, TokenCredentials})
            ' Returns the deserialized inmate reply as received.
            Return CType(results(0),wsLegacyGetInmateInfo)
        End Function
        
        ''' <summary>
        ''' Begin form of the inmate lookup, with the same ten values in the same order.
        ''' </summary>
        Public Function BeginLegacyGetInmateInfo(ByVal Token As String, ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ByVal ClientID As String, ByVal SiteID As Integer, ByVal FirstName As String, ByVal LastName As String, ByVal InmateID As String, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("LegacyGetInmateInfo", New Object() {Token, Endpoint, Username, Password, ClientID, SiteID, FirstName, LastName, InmateID, TokenCredentials}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Collects the inmate lookup started by BeginLegacyGetInmateInfo on this instance.
        ''' </summary>
        Public Function EndLegacyGetInmateInfo(ByVal asyncResult As System.IAsyncResult) As wsLegacyGetInmateInfo
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),wsLegacyGetInmateInfo)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub LegacyGetInmateInfoAsync(ByVal Token As String, ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ByVal ClientID As String, ByVal SiteID As Integer, ByVal FirstName As String, ByVal LastName As String, ByVal InmateID As String, ByVal TokenCredentials As AnswerComponents)
            Me.LegacyGetInmateInfoAsync(Token, Endpoint, Username, Password, ClientID, SiteID, FirstName, LastName, InmateID, TokenCredentials, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based inmate lookup; the first call creates the cached completion delegate.
        ''' </summary>
        Public Overloads Sub LegacyGetInmateInfoAsync(ByVal Token As String, ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ByVal ClientID As String, ByVal SiteID As Integer, ByVal FirstName As String, ByVal LastName As String, ByVal InmateID As String, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            If (Me.LegacyGetInmateInfoOperationCompleted Is Nothing) Then
                Me.LegacyGetInmateInfoOperationCompleted = AddressOf Me.OnLegacyGetInmateInfoOperationCompleted
            End If
            ' The operation name must match the blocking method's name, because the base class
            ' finds the SOAP action and message layout through it.
            Me.InvokeAsync("LegacyGetInmateInfo", New Object() {Token, Endpoint, Username, Password, ClientID, SiteID, FirstName, LastName, InmateID, TokenCredentials}, Me.LegacyGetInmateInfoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raised for each completed event-based inmate lookup that has a handler attached.
        ''' </summary>
        Private Sub OnLegacyGetInmateInfoOperationCompleted(ByVal arg As Object)
            If (Not (Me.LegacyGetInmateInfoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A failed lookup still raises the event, with Error set.
                RaiseEvent LegacyGetInmateInfoCompleted(Me, New LegacyGetInmateInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Reads prepaid account data by PrepaidAcctNumber, sending eight values like the balance
        ''' lookup.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/LegacyGetPrepaidAcctInfo", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function LegacyGetPrepaidAcctInfo(ByVal Token As String, ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ByVal ClientID As String, ByVal SiteID As Integer, ByVal PrepaidAcctNumber As String, ByVal TokenCredentials As AnswerComponents) As wsLegacyGetPrepaidAcctInfo
            ' PrepaidAcctNumber sits at index 6, between SiteID and TokenCredentials.
            Dim results() As Object = Me.Invoke("LegacyGetPrepaidAcctInfo", New Object() {Token, Endpoint, Username, Password, ClientID, SiteID, PrepaidAcctNumber, TokenCredentials})
            ' Returns the deserialized prepaid account reply unchanged.
            Return CType(results(0),wsLegacyGetPrepaidAcctInfo)
        End Function
        
        ''' <summary>
        ''' Begin form of the prepaid account lookup.
        ''' </summary>
        Public Function BeginLegacyGetPrepaidAcctInfo(ByVal Token As String, ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ByVal ClientID As String, ByVal SiteID As Integer, ByVal PrepaidAcctNumber As String, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("LegacyGetPrepaidAcctInfo", New Object() {Token, Endpoint, Username, Password, ClientID, SiteID, PrepaidAcctNumber, TokenCredentials}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Ends the matching Begin call and throws its error, if any, here.
        ''' </summary>
        Public Function EndLegacyGetPrepaidAcctInfo(ByVal asyncResult As System.IAsyncResult) As wsLegacyGetPrepaidAcctInfo
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),wsLegacyGetPrepaidAcctInfo)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub LegacyGetPrepaidAcctInfoAsync(ByVal Token As String, ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ByVal ClientID As String, ByVal SiteID As Integer, ByVal PrepaidAcctNumber As String, ByVal TokenCredentials As AnswerComponents)
            Me.LegacyGetPrepaidAcctInfoAsync(Token, Endpoint, Username, Password, ClientID, SiteID, PrepaidAcctNumber, TokenCredentials, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based prepaid account lookup; the reply arrives through
        ''' LegacyGetPrepaidAcctInfoCompleted.
        ''' </summary>
        Public Overloads Sub LegacyGetPrepaidAcctInfoAsync(ByVal Token As String, ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ByVal ClientID As String, ByVal SiteID As Integer, ByVal PrepaidAcctNumber As String, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            If (Me.LegacyGetPrepaidAcctInfoOperationCompleted Is Nothing) Then
                Me.LegacyGetPrepaidAcctInfoOperationCompleted = AddressOf Me.OnLegacyGetPrepaidAcctInfoOperationCompleted
            End If
            ' The cached delegate routes completion to
            ' OnLegacyGetPrepaidAcctInfoOperationCompleted.
            Me.InvokeAsync("LegacyGetPrepaidAcctInfo", New Object() {Token, Endpoint, Username, Password, ClientID, SiteID, PrepaidAcctNumber, TokenCredentials}, Me.LegacyGetPrepaidAcctInfoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Called by the base class once per finished LegacyGetPrepaidAcctInfoAsync call.
        ''' </summary>
        Private Sub OnLegacyGetPrepaidAcctInfoOperationCompleted(ByVal arg As Object)
            If (Not (Me.LegacyGetPrepaidAcctInfoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event arguments wrap the base results array, error, cancellation flag and
                ' user state.
                RaiseEvent LegacyGetPrepaidAcctInfoCompleted(Me, New LegacyGetPrepaidAcctInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Prepaid purchase-detail query. Its parameter list matches
        ''' LegacyGetDebitAcctPurchaseDetail exactly, so only the SOAP action and operation name
        ''' string decide which of the two the server runs.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/LegacyGetPrepaidAcctPurchaseDetail", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function LegacyGetPrepaidAcctPurchaseDetail(ByVal Token As String, ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ByVal ClientID As String, ByVal SiteID As Integer, ByVal PrepaidAcctNumber As String, ByVal PaymentType As PaymentTypeEnum, ByVal PurchaseAmount As Double, ByVal TokenCredentials As AnswerComponents) As wsLegacyGetPrepaidAcctPurchaseDetail
            ' Ten values in the same order as the debit query; putting the other query's name here
            ' would send the other action with identical arguments.
            Dim results() As Object = Me.Invoke("LegacyGetPrepaidAcctPurchaseDetail", New Object() {Token, Endpoint, Username, Password, ClientID, SiteID, PrepaidAcctNumber, PaymentType, PurchaseAmount, TokenCredentials})
            ' The cast expects a wsLegacyGetPrepaidAcctPurchaseDetail, not the debit query's
            ' result type.
            Return CType(results(0),wsLegacyGetPrepaidAcctPurchaseDetail)
        End Function
        
        ''' <summary>
        ''' Begin form of the prepaid purchase-detail query.
        ''' </summary>
        Public Function BeginLegacyGetPrepaidAcctPurchaseDetail(ByVal Token As String, ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ByVal ClientID As String, ByVal SiteID As Integer, ByVal PrepaidAcctNumber As String, ByVal PaymentType As PaymentTypeEnum, ByVal PurchaseAmount As Double, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("LegacyGetPrepaidAcctPurchaseDetail", New Object() {Token, Endpoint, Username, Password, ClientID, SiteID, PrepaidAcctNumber, PaymentType, PurchaseAmount, TokenCredentials}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Must be given the IAsyncResult from BeginLegacyGetPrepaidAcctPurchaseDetail.
        ''' </summary>
        Public Function EndLegacyGetPrepaidAcctPurchaseDetail(ByVal asyncResult As System.IAsyncResult) As wsLegacyGetPrepaidAcctPurchaseDetail
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),wsLegacyGetPrepaidAcctPurchaseDetail)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub LegacyGetPrepaidAcctPurchaseDetailAsync(ByVal Token As String, ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ByVal ClientID As String, ByVal SiteID As Integer, ByVal PrepaidAcctNumber As String, ByVal PaymentType As PaymentTypeEnum, ByVal PurchaseAmount As Double, ByVal TokenCredentials As AnswerComponents)
            Me.LegacyGetPrepaidAcctPurchaseDetailAsync(Token, Endpoint, Username, Password, ClientID, SiteID, PrepaidAcctNumber, PaymentType, PurchaseAmount, TokenCredentials, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based prepaid purchase-detail query; results arrive through
        ''' LegacyGetPrepaidAcctPurchaseDetailCompleted, not the debit query's event.
        ''' </summary>
        Public Overloads Sub LegacyGetPrepaidAcctPurchaseDetailAsync(ByVal Token As String, ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ByVal ClientID As String, ByVal SiteID As Integer, ByVal PrepaidAcctNumber As String, ByVal PaymentType As PaymentTypeEnum, ByVal PurchaseAmount As Double, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            If (Me.LegacyGetPrepaidAcctPurchaseDetailOperationCompleted Is Nothing) Then
                Me.LegacyGetPrepaidAcctPurchaseDetailOperationCompleted = AddressOf Me.OnLegacyGetPrepaidAcctPurchaseDetailOperationCompleted
            End If
            ' Same name and argument order as the blocking form, so all forms send the same
            ' request.
            Me.InvokeAsync("LegacyGetPrepaidAcctPurchaseDetail", New Object() {Token, Endpoint, Username, Password, ClientID, SiteID, PrepaidAcctNumber, PaymentType, PurchaseAmount, TokenCredentials}, Me.LegacyGetPrepaidAcctPurchaseDetailOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises the prepaid purchase-detail event only when a handler is attached.
        ''' </summary>
        Private Sub OnLegacyGetPrepaidAcctPurchaseDetailOperationCompleted(ByVal arg As Object)
            If (Not (Me.LegacyGetPrepaidAcctPurchaseDetailCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the base completion data unchanged into the operation's event
                ' arguments.
                RaiseEvent LegacyGetPrepaidAcctPurchaseDetailCompleted(Me, New LegacyGetPrepaidAcctPurchaseDetailCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Refunds RefundAmount against an order identified by OrderNo for InmateID. Nothing here
        ''' ties OrderNo to an earlier funding call; whether the two match is decided by the server.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/LegacyRefundInmateDebitAcct", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function LegacyRefundInmateDebitAcct(ByVal Token As String, ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ByVal ClientID As String, ByVal SiteID As Integer, ByVal OrderNo As String, ByVal InmateID As String, ByVal RefundAmount As Double, ByVal TokenCredentials As AnswerComponents) As wsLegacyRefundInmateDebitAcct
            ' Ten values: six common, OrderNo, InmateID, RefundAmount, TokenCredentials. The
            ' amount goes out as a Double, so any rounding to cents must happen before this call.
            Dim results() As Object = Me.Invoke("LegacyRefundInmateDebitAcct", New Object() {Token, Endpoint, Username, Password, ClientID, SiteID, OrderNo, InmateID, RefundAmount, TokenCredentials})
            ' Returns the refund reply as received, with no check of its contents.
            Return CType(results(0),wsLegacyRefundInmateDebitAcct)
        End Function
        
        ''' <summary>
        ''' Begin form of the refund; the request is identical to the blocking form's.
        ''' </summary>
        Public Function BeginLegacyRefundInmateDebitAcct(ByVal Token As String, ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ByVal ClientID As String, ByVal SiteID As Integer, ByVal OrderNo As String, ByVal InmateID As String, ByVal RefundAmount As Double, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("LegacyRefundInmateDebitAcct", New Object() {Token, Endpoint, Username, Password, ClientID, SiteID, OrderNo, InmateID, RefundAmount, TokenCredentials}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Collects the refund result and throws any failure of that call here.
        ''' </summary>
        Public Function EndLegacyRefundInmateDebitAcct(ByVal asyncResult As System.IAsyncResult) As wsLegacyRefundInmateDebitAcct
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),wsLegacyRefundInmateDebitAcct)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState, which leaves this refund without a token to cancel
        ''' it by.
        ''' </summary>
        Public Overloads Sub LegacyRefundInmateDebitAcctAsync(ByVal Token As String, ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ByVal ClientID As String, ByVal SiteID As Integer, ByVal OrderNo As String, ByVal InmateID As String, ByVal RefundAmount As Double, ByVal TokenCredentials As AnswerComponents)
            Me.LegacyRefundInmateDebitAcctAsync(Token, Endpoint, Username, Password, ClientID, SiteID, OrderNo, InmateID, RefundAmount, TokenCredentials, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based refund; the outcome arrives through LegacyRefundInmateDebitAcctCompleted.
        ''' </summary>
        Public Overloads Sub LegacyRefundInmateDebitAcctAsync(ByVal Token As String, ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ByVal ClientID As String, ByVal SiteID As Integer, ByVal OrderNo As String, ByVal InmateID As String, ByVal RefundAmount As Double, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            If (Me.LegacyRefundInmateDebitAcctOperationCompleted Is Nothing) Then
                Me.LegacyRefundInmateDebitAcctOperationCompleted = AddressOf Me.OnLegacyRefundInmateDebitAcctOperationCompleted
            End If
            ' Passes the cached refund delegate so completion reaches
            ' OnLegacyRefundInmateDebitAcctOperationCompleted.
            Me.InvokeAsync("LegacyRefundInmateDebitAcct", New Object() {Token, Endpoint, Username, Password, ClientID, SiteID, OrderNo, InmateID, RefundAmount, TokenCredentials}, Me.LegacyRefundInmateDebitAcctOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Base completion callback for refunds started through LegacyRefundInmateDebitAcctAsync.
        ''' </summary>
        Private Sub OnLegacyRefundInmateDebitAcctOperationCompleted(ByVal arg As Object)
            If (Not (Me.LegacyRefundInmateDebitAcctCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Cancelled and Error are reported here instead of being thrown, so a refund
                ' handler must check them before trusting the result.
                RaiseEvent LegacyRefundInmateDebitAcctCompleted(Me, New LegacyRefundInmateDebitAcctCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This forwards to the base implementation, which cancels the pending event-based call
        ''' started with the same userState. That call's Completed event then reports Cancelled as
        ''' True.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Calls are matched by userState, and only calls started through an XxxAsync overload
            ' are registered under one, so Begin calls cannot be cancelled through this method.
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Decides locality from the parsed host and port only. It returns True when the host
        ''' equals localhost in any letter case and the port is 1024 or higher; the path and scheme
        ''' are ignored.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing or the String.Empty instance is reported as not local without any parsing.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                ' A Nothing new address therefore counts as not local, so moving from a local
                ' address to Nothing clears automatically chosen default credentials.
                Return false
            End If
            ' A relative or malformed address makes the Uri constructor throw UriFormatException.
            ' The exception propagates to the constructor or the Url setter that called this.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Uri.Port returns the scheme default when no port is written, 80 for http and 443 for
            ' https. So a localhost address on port 8080 is local, the same host with no port is
            ' not, and a numeric loopback address fails the host comparison.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                ' Reached only when both the port and the host test pass.
                Return true
            End If
            ' Every other parseable address, including any remote host, counts as not local.
            Return false
        End Function
    End Class
    
End Namespace
