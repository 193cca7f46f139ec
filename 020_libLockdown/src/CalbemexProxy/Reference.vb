' Exposes a SOAP account service as one client class whose methods turn their arguments into
' requests and the responses into typed objects. Each operation packs its parameters into an
' object array in signature order. It passes that array, with the operation name, to the base
' protocol's Invoke, BeginInvoke or InvokeAsync, which finds the matching attributed blocking
' method, serializes the request, posts it to Url and reads back the single return value. The
' asynchronous forms send each completion through a per-operation delegate cached in a field and a
' private handler that raises that operation's Completed event. The constructor sets the endpoint,
' and the shadowed Url and UseDefaultCredentials properties share one flag that decides whether
' leaving a local address turns default credentials off, with IsLocalFileSystemWebService as the
' test for local.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace CalbemexProxy
    
    ''' <summary>
    ''' Client proxy for the account service. Every public operation comes in three forms that send
    ''' the same SOAP request: a blocking call, a Begin/End pair, and an ...Async method that
    ''' reports back through a ...Completed event. The binding name and the namespace on the
    ''' attributes below must match what the service publishes, or the service will not recognise
    ''' the requests. XmlInclude tells the serializer about the Response type so that it can read
    ''' responses using that type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="CalbemexProxySoap", [Namespace]:="http://tempuri.org/"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(Response))>  _
    Public Class CalbemexProxy
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' One completion delegate per operation. Each is created on the first ...Async call for
        ''' that operation and then reused, so later calls allocate no new delegate.
        ''' </summary>
        Private CreateAccountOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Holds the delegate that CreateAccount2Async passes to InvokeAsync. It stays Nothing
        ''' until the first CreateAccount2Async call, and nothing in this class clears it
        ''' afterwards.
        ''' </summary>
        Private CreateAccount2OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Used only by UpdateAccountAsync. The blocking and Begin/End forms of UpdateAccount
        ''' finish without it, so it can still be Nothing after many successful calls.
        ''' </summary>
        Private UpdateAccountOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Bound to OnUpdateAccount2OperationCompleted on first use. Because the delegate targets
        ''' Me, every UpdateAccount2 completion reports through this instance's event and no other.
        ''' </summary>
        Private UpdateAccount2OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion delegate for ActivateAccountAsync. Overlapping ActivateAccountAsync calls
        ''' share this one delegate, and their completions are told apart only by the userState each
        ''' call supplied.
        ''' </summary>
        Private ActivateAccountOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Written once by UpdatePINAsync and then only read by later UpdatePINAsync calls. Its
        ''' only target is OnUpdatePINOperationCompleted.
        ''' </summary>
        Private UpdatePINOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Cached delegate for ReleaseAccountAsync. It is independent of the other operations'
        ''' fields, so starting a ReleaseAccount call does not create delegates for any other
        ''' operation.
        ''' </summary>
        Private ReleaseAccountOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Cached delegate for ApplyPaymentAsync, which points at OnApplyPaymentOperationCompleted
        ''' once created.
        ''' </summary>
        Private ApplyPaymentOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Cached delegate for CreditAccountAsync. Like the others, it is created lazily rather
        ''' than in the constructor, so a proxy used only synchronously never allocates it.
        ''' </summary>
        Private CreditAccountOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Cached delegate for GetAccountInformationAsync, the last of the per-operation completion
        ''' fields.
        ''' </summary>
        Private GetAccountInformationOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Records whether UseDefaultCredentials was set through this class rather than left to the
        ''' URL rule. While it is False, moving Url from a local address to a non-local one turns
        ''' default credentials off again.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Sets the default endpoint and decides whether default credentials go with it. Callers
        ''' that talk to another environment must assign Url after construction.
        ''' </summary>
        Public Sub New()
            ' The base constructor runs first, so base defaults such as the request timeout are
            ' already in place before this constructor assigns Url.
            MyBase.New
            ' This assignment goes through the shadowed Url setter. At this point the base address
            ' is not yet a local one, so the setter's first test fails, it leaves credentials
            ' untouched and it simply stores the address.
            Me.Url = "https://test.deposits.example/services_dev/calbemexproxy.asmx"
            ' Windows credentials are sent automatically only when the address is local as defined
            ' by IsLocalFileSystemWebService. The flag stays False so that a later change to a
            ' remote Url can undo this.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' This goes through the shadowed UseDefaultCredentials setter, which also sets
                ' useDefaultCredentialsSetExplicitly to True as a side effect.
                Me.UseDefaultCredentials = true
                ' Must come after the line above. The setter has just marked the flag True, and
                ' resetting it here is what lets a later Url change to a non-local address switch
                ' default credentials back off. Swapping the two lines would leave the flag True.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' The default address here is https with no explicit port, so its port is 443 and
                ' this branch runs. From then on, setting Url never changes UseDefaultCredentials.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows the base Url so that changing the endpoint can also reset credentials. Because
        ''' this uses Shadows rather than Overrides, code holding a base-class reference sets the
        ''' base property directly and skips this logic.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                ' Returns the base value unchanged. Reading through this class and through a base
                ' reference gives the same result.
                Return MyBase.Url
            End Get
            Set
                ' The three tests run left to right and AndAlso stops at the first False. Example:
                ' the current address has host localhost and port 8080, so it is local. If the
                ' flag is False and the new address uses another host or a port below 1024,
                ' default credentials are switched off. If the current address is not local, the
                ' new value is never examined here.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly rather than Me.UseDefaultCredentials.
                    ' Going through the shadowed setter would mark the flag explicit, and later
                    ' Url changes would then stop adjusting credentials.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The address is stored after the credential decision, whatever that decision was.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows the base property so that any assignment through this class, True or False,
        ''' marks the setting as explicit. After that, Url changes leave credentials alone.
        ''' Assigning through a base-class reference does not set the flag.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                ' Reports the base value however it was last set, including the automatic
                ' switch-off done by the Url setter.
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                ' The base value is stored first, and the flag follows. Every assignment through
                ' this property, including False, counts as explicit.
                MyBase.UseDefaultCredentials = value
                ' Once True, nothing in this class sets the flag back to False. Only the
                ' constructor's local branch ever stores False.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' These events fire only for the ...Async methods. Blocking calls and Begin/End calls
        ''' never raise them.
        ''' </summary>
        Public Event CreateAccountCompleted As CreateAccountCompletedEventHandler
        
        ''' <summary>
        ''' Raised from OnCreateAccount2OperationCompleted. That handler checks for subscribers only
        ''' when the call completes, so a handler attached after CreateAccount2Async started still
        ''' receives the result if it is attached before the response arrives.
        ''' </summary>
        Public Event CreateAccount2Completed As CreateAccount2CompletedEventHandler
        
        ''' <summary>
        ''' Delivers the UpdateAccount result as UpdateAccountCompletedEventArgs, built in
        ''' OnUpdateAccountOperationCompleted from the base InvokeCompletedEventArgs.
        ''' </summary>
        Public Event UpdateAccountCompleted As UpdateAccountCompletedEventHandler
        
        ''' <summary>
        ''' Handlers run on the synchronization context captured when UpdateAccount2Async was
        ''' called, not necessarily on the thread that attached them.
        ''' </summary>
        Public Event UpdateAccount2Completed As UpdateAccount2CompletedEventHandler
        
        ''' <summary>
        ''' A failed or cancelled ActivateAccountAsync call also raises this event, carrying Error
        ''' or Cancelled in place of a usable result.
        ''' </summary>
        Public Event ActivateAccountCompleted As ActivateAccountCompletedEventHandler
        
        ''' <summary>
        ''' If no handler is attached when an UpdatePINAsync call completes,
        ''' OnUpdatePINOperationCompleted does nothing. The result and any error from that call are
        ''' then not reported anywhere.
        ''' </summary>
        Public Event UpdatePINCompleted As UpdatePINCompletedEventHandler
        
        ''' <summary>
        ''' Handlers receive the proxy itself as sender, so one handler can serve several proxy
        ''' instances and tell them apart.
        ''' </summary>
        Public Event ReleaseAccountCompleted As ReleaseAccountCompletedEventHandler
        
        ''' <summary>
        ''' As with any multicast event, attaching the same handler twice makes it run twice for
        ''' each ApplyPayment completion.
        ''' </summary>
        Public Event ApplyPaymentCompleted As ApplyPaymentCompletedEventHandler
        
        ''' <summary>
        ''' The event arguments carry only the results, error, cancel state and userState, not the
        ''' CreditAccount inputs. A caller that needs the inputs in its handler has to pass them
        ''' through userState.
        ''' </summary>
        Public Event CreditAccountCompleted As CreditAccountCompletedEventHandler
        
        ''' <summary>
        ''' Fires once the GetAccountInformation response has been read, or once the call has failed
        ''' or been cancelled. Event arguments are built only when at least one handler is attached.
        ''' </summary>
        Public Event GetAccountInformationCompleted As GetAccountInformationCompletedEventHandler
        
        ''' <summary>
        ''' SOAPAction, request and response namespaces, literal use and wrapped style must all
        ''' match the service contract. With wrapped style, each parameter name becomes the element
        ''' name in the request. Renaming a parameter, even only its case, changes what the service
        ''' receives.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CreateAccount", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CreateAccount(ByVal SecToken As String, ByVal EndPoint As String, ByVal TransactionId As String, ByVal TransactionTS As Date, ByVal UserName As String, ByVal CustomerId As String, ByVal SiteId As String, ByVal AccountNumber As String, ByVal AccountPIN As String, ByVal FirstName As String, ByVal MiddleName As String, ByVal LastName As String, ByVal SocialSecurity As String, ByVal Birthday As String, ByVal ActivateDate As String, ByVal BookDate As String, ByVal ReleaseDate As String, ByVal Gender As String, ByVal Race As String, ByVal Housing As String, ByVal AlertLevel As String, ByVal LanguagePreference As String, ByVal MaxCallDuration As Integer, ByVal ThreeWayDetect As String, ByVal NameReuseSettings As String, ByVal Suspend As Boolean, ByVal SuspendStartDate As String, ByVal SuspendEndDate As String, ByVal CallScheduleName As String, ByVal VirtualGroupName As String, ByVal CallingRestrictionName As String, ByVal WordSpotAllowed As Boolean, ByVal AgencyType As String, ByVal FirstCallsFreeAllowed As Boolean) As CreateAccountResponse1
            ' The array must list the values in the same order as the parameters in this method's
            ' signature, because the serializer pairs them by position. Boolean, Integer and Date
            ' are value types and are always written, so False, 0 and Date.MinValue are sent as
            ' real values, not as "not given".
            Dim results() As Object = Me.Invoke("CreateAccount", New Object() {SecToken, EndPoint, TransactionId, TransactionTS, UserName, CustomerId, SiteId, AccountNumber, AccountPIN, FirstName, MiddleName, LastName, SocialSecurity, Birthday, ActivateDate, BookDate, ReleaseDate, Gender, Race, Housing, AlertLevel, LanguagePreference, MaxCallDuration, ThreeWayDetect, NameReuseSettings, Suspend, SuspendStartDate, SuspendEndDate, CallScheduleName, VirtualGroupName, CallingRestrictionName, WordSpotAllowed, AgencyType, FirstCallsFreeAllowed})
            ' The wrapped response carries a single return value, which the serializer places at
            ' index 0. A SOAP fault or transport failure throws out of Invoke before this line
            ' runs.
            Return CType(results(0),CreateAccountResponse1)
        End Function
        
        ''' <summary>
        ''' BeginInvoke finds the SOAP metadata by the name "CreateAccount", which refers to the
        ''' attributed blocking method above. That method name and this string must stay in step, or
        ''' the call fails. The same applies to every Begin and ...Async method below.
        ''' </summary>
        Public Function BeginCreateAccount(ByVal SecToken As String, ByVal EndPoint As String, ByVal TransactionId As String, ByVal TransactionTS As Date, ByVal UserName As String, ByVal CustomerId As String, ByVal SiteId As String, ByVal AccountNumber As String, ByVal AccountPIN As String, ByVal FirstName As String, ByVal MiddleName As String, ByVal LastName As String, ByVal SocialSecurity As String, ByVal Birthday As String, ByVal ActivateDate As String, ByVal BookDate As String, ByVal ReleaseDate As String, ByVal Gender As String, ByVal Race As String, ByVal Housing As String, ByVal AlertLevel As String, ByVal LanguagePreference As String, ByVal MaxCallDuration As Integer, ByVal ThreeWayDetect As String, ByVal NameReuseSettings As String, ByVal Suspend As Boolean, ByVal SuspendStartDate As String, ByVal SuspendEndDate As String, ByVal CallScheduleName As String, ByVal VirtualGroupName As String, ByVal CallingRestrictionName As String, ByVal WordSpotAllowed As Boolean, ByVal AgencyType As String, ByVal FirstCallsFreeAllowed As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Returns as soon as the request has been started. If callback is not Nothing, it runs
            ' when the call finishes, and asyncState comes back on the returned IAsyncResult.
            ' Unlike the ...Async form, no synchronization context is captured, so the callback
            ' can run on a worker thread.
            Return Me.BeginInvoke("CreateAccount", New Object() {SecToken, EndPoint, TransactionId, TransactionTS, UserName, CustomerId, SiteId, AccountNumber, AccountPIN, FirstName, MiddleName, LastName, SocialSecurity, Birthday, ActivateDate, BookDate, ReleaseDate, Gender, Race, Housing, AlertLevel, LanguagePreference, MaxCallDuration, ThreeWayDetect, NameReuseSettings, Suspend, SuspendStartDate, SuspendEndDate, CallScheduleName, VirtualGroupName, CallingRestrictionName, WordSpotAllowed, AgencyType, FirstCallsFreeAllowed}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Pass only the IAsyncResult returned by BeginCreateAccount. Any fault or network error
        ''' from the call is rethrown here, not in Begin.
        ''' </summary>
        Public Function EndCreateAccount(ByVal asyncResult As System.IAsyncResult) As CreateAccountResponse1
            ' If the call is still running, EndInvoke waits for it to finish and then returns the
            ' deserialized return values in the same layout that Invoke uses.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Index 0 is the single wrapped return value. CType passes Nothing through unchanged,
            ' so an empty slot yields Nothing rather than an exception.
            Return CType(results(0),CreateAccountResponse1)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as the user state. A call started this way cannot be picked out later by
        ''' CancelAsync.
        ''' </summary>
        Public Overloads Sub CreateAccountAsync(ByVal SecToken As String, ByVal EndPoint As String, ByVal TransactionId As String, ByVal TransactionTS As Date, ByVal UserName As String, ByVal CustomerId As String, ByVal SiteId As String, ByVal AccountNumber As String, ByVal AccountPIN As String, ByVal FirstName As String, ByVal MiddleName As String, ByVal LastName As String, ByVal SocialSecurity As String, ByVal Birthday As String, ByVal ActivateDate As String, ByVal BookDate As String, ByVal ReleaseDate As String, ByVal Gender As String, ByVal Race As String, ByVal Housing As String, ByVal AlertLevel As String, ByVal LanguagePreference As String, ByVal MaxCallDuration As Integer, ByVal ThreeWayDetect As String, ByVal NameReuseSettings As String, ByVal Suspend As Boolean, ByVal SuspendStartDate As String, ByVal SuspendEndDate As String, ByVal CallScheduleName As String, ByVal VirtualGroupName As String, ByVal CallingRestrictionName As String, ByVal WordSpotAllowed As Boolean, ByVal AgencyType As String, ByVal FirstCallsFreeAllowed As Boolean)
            ' Forwards every argument in the same order and adds Nothing as userState, so both
            ' overloads send exactly the same request.
            Me.CreateAccountAsync(SecToken, EndPoint, TransactionId, TransactionTS, UserName, CustomerId, SiteId, AccountNumber, AccountPIN, FirstName, MiddleName, LastName, SocialSecurity, Birthday, ActivateDate, BookDate, ReleaseDate, Gender, Race, Housing, AlertLevel, LanguagePreference, MaxCallDuration, ThreeWayDetect, NameReuseSettings, Suspend, SuspendStartDate, SuspendEndDate, CallScheduleName, VirtualGroupName, CallingRestrictionName, WordSpotAllowed, AgencyType, FirstCallsFreeAllowed, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts CreateAccount in the background and returns at once. The result arrives only
        ''' through CreateAccountCompleted, never as a return value.
        ''' </summary>
        Public Overloads Sub CreateAccountAsync(ByVal SecToken As String, ByVal EndPoint As String, ByVal TransactionId As String, ByVal TransactionTS As Date, ByVal UserName As String, ByVal CustomerId As String, ByVal SiteId As String, ByVal AccountNumber As String, ByVal AccountPIN As String, ByVal FirstName As String, ByVal MiddleName As String, ByVal LastName As String, ByVal SocialSecurity As String, ByVal Birthday As String, ByVal ActivateDate As String, ByVal BookDate As String, ByVal ReleaseDate As String, ByVal Gender As String, ByVal Race As String, ByVal Housing As String, ByVal AlertLevel As String, ByVal LanguagePreference As String, ByVal MaxCallDuration As Integer, ByVal ThreeWayDetect As String, ByVal NameReuseSettings As String, ByVal Suspend As Boolean, ByVal SuspendStartDate As String, ByVal SuspendEndDate As String, ByVal CallScheduleName As String, ByVal VirtualGroupName As String, ByVal CallingRestrictionName As String, ByVal WordSpotAllowed As Boolean, ByVal AgencyType As String, ByVal FirstCallsFreeAllowed As Boolean, ByVal userState As Object)
            ' Created lazily and kept, so every CreateAccount completion is routed through the
            ' same handler.
            If (Me.CreateAccountOperationCompleted Is Nothing) Then
                ' AddressOf binds the handler to this instance. The delegate is stored so that the
                ' next call skips this step.
                Me.CreateAccountOperationCompleted = AddressOf Me.OnCreateAccountOperationCompleted
            End If
            ' Each call still outstanding needs its own userState object. The base class rejects a
            ' second call that uses a token already in flight. The completion callback is posted
            ' to the synchronization context that was current when this method was called, for
            ' example the UI thread in a Windows Forms app.
            Me.InvokeAsync("CreateAccount", New Object() {SecToken, EndPoint, TransactionId, TransactionTS, UserName, CustomerId, SiteId, AccountNumber, AccountPIN, FirstName, MiddleName, LastName, SocialSecurity, Birthday, ActivateDate, BookDate, ReleaseDate, Gender, Race, Housing, AlertLevel, LanguagePreference, MaxCallDuration, ThreeWayDetect, NameReuseSettings, Suspend, SuspendStartDate, SuspendEndDate, CallScheduleName, VirtualGroupName, CallingRestrictionName, WordSpotAllowed, AgencyType, FirstCallsFreeAllowed}, Me.CreateAccountOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for InvokeAsync. It turns the base result into the typed event
        ''' arguments.
        ''' </summary>
        Private Sub OnCreateAccountOperationCompleted(ByVal arg As Object)
            ' CreateAccountCompletedEvent is the hidden field behind the event. Testing it skips
            ' building event arguments when no one has subscribed.
            If (Not (Me.CreateAccountCompletedEvent) Is Nothing) Then
                ' The argument always comes from InvokeAsync as InvokeCompletedEventArgs. When
                ' Error is set or Cancelled is True, Results may hold no usable value, so handlers
                ' should check those first.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Copies Results, Error, Cancelled and UserState from the base arguments without
                ' inspecting them. Any interpretation of the response is left to the typed
                ' arguments class and to the handlers.
                RaiseEvent CreateAccountCompleted(Me, New CreateAccountCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same fields as CreateAccount, plus SendCallingRestriction and TokenCredentials at the
        ''' end of the request. It returns the same response type. Callers pick the operation by
        ''' name, since the two are separate SOAP actions.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CreateAccount2", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CreateAccount2(ByVal SecToken As String, ByVal EndPoint As String, ByVal TransactionId As String, ByVal TransactionTS As Date, ByVal UserName As String, ByVal CustomerId As String, ByVal SiteId As String, ByVal AccountNumber As String, ByVal AccountPIN As String, ByVal FirstName As String, ByVal MiddleName As String, ByVal LastName As String, ByVal SocialSecurity As String, ByVal Birthday As String, ByVal ActivateDate As String, ByVal BookDate As String, ByVal ReleaseDate As String, ByVal Gender As String, ByVal Race As String, ByVal Housing As String, ByVal AlertLevel As String, ByVal LanguagePreference As String, ByVal MaxCallDuration As Integer, ByVal ThreeWayDetect As String, ByVal NameReuseSettings As String, ByVal Suspend As Boolean, ByVal SuspendStartDate As String, ByVal SuspendEndDate As String, ByVal CallScheduleName As String, ByVal VirtualGroupName As String, ByVal CallingRestrictionName As String, ByVal WordSpotAllowed As Boolean, ByVal AgencyType As String, ByVal FirstCallsFreeAllowed As Boolean, ByVal SendCallingRestriction As Boolean, ByVal TokenCredentials As AnswerComponents) As CreateAccountResponse1
            ' Sends 36 values, the 34 of CreateAccount followed by SendCallingRestriction and
            ' TokenCredentials, whose object is written as a nested element named after the
            ' parameter. EndPoint is only a data field, and the HTTP request always goes to Url.
            Dim results() As Object = Me.Invoke("CreateAccount2", New Object() {SecToken, EndPoint, TransactionId, TransactionTS, UserName, CustomerId, SiteId, AccountNumber, AccountPIN, FirstName, MiddleName, LastName, SocialSecurity, Birthday, ActivateDate, BookDate, ReleaseDate, Gender, Race, Housing, AlertLevel, LanguagePreference, MaxCallDuration, ThreeWayDetect, NameReuseSettings, Suspend, SuspendStartDate, SuspendEndDate, CallScheduleName, VirtualGroupName, CallingRestrictionName, WordSpotAllowed, AgencyType, FirstCallsFreeAllowed, SendCallingRestriction, TokenCredentials})
            ' Returns the same CreateAccountResponse1 type as CreateAccount, so code that reads
            ' one response can read the other.
            Return CType(results(0),CreateAccountResponse1)
        End Function
        
        ''' <summary>
        ''' Same Begin pattern as BeginCreateAccount, but it names CreateAccount2, so the request
        ''' uses that operation's SOAPAction and its 36-field layout.
        ''' </summary>
        Public Function BeginCreateAccount2(ByVal SecToken As String, ByVal EndPoint As String, ByVal TransactionId As String, ByVal TransactionTS As Date, ByVal UserName As String, ByVal CustomerId As String, ByVal SiteId As String, ByVal AccountNumber As String, ByVal AccountPIN As String, ByVal FirstName As String, ByVal MiddleName As String, ByVal LastName As String, ByVal SocialSecurity As String, ByVal Birthday As String, ByVal ActivateDate As String, ByVal BookDate As String, ByVal ReleaseDate As String, ByVal Gender As String, ByVal Race As String, ByVal Housing As String, ByVal AlertLevel As String, ByVal LanguagePreference As String, ByVal MaxCallDuration As Integer, ByVal ThreeWayDetect As String, ByVal NameReuseSettings As String, ByVal Suspend As Boolean, ByVal SuspendStartDate As String, ByVal SuspendEndDate As String, ByVal CallScheduleName As String, ByVal VirtualGroupName As String, ByVal CallingRestrictionName As String, ByVal WordSpotAllowed As Boolean, ByVal AgencyType As String, ByVal FirstCallsFreeAllowed As Boolean, ByVal SendCallingRestriction As Boolean, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The array order must match CreateAccount2's signature, because BeginInvoke
            ' serializes by position against that method's metadata.
            Return Me.BeginInvoke("CreateAccount2", New Object() {SecToken, EndPoint, TransactionId, TransactionTS, UserName, CustomerId, SiteId, AccountNumber, AccountPIN, FirstName, MiddleName, LastName, SocialSecurity, Birthday, ActivateDate, BookDate, ReleaseDate, Gender, Race, Housing, AlertLevel, LanguagePreference, MaxCallDuration, ThreeWayDetect, NameReuseSettings, Suspend, SuspendStartDate, SuspendEndDate, CallScheduleName, VirtualGroupName, CallingRestrictionName, WordSpotAllowed, AgencyType, FirstCallsFreeAllowed, SendCallingRestriction, TokenCredentials}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Call this for an IAsyncResult from BeginCreateAccount2 only. It waits if the request is
        ''' still running and rethrows any error the call raised.
        ''' </summary>
        Public Function EndCreateAccount2(ByVal asyncResult As System.IAsyncResult) As CreateAccountResponse1
            ' The returned array has the shape described by CreateAccount2's metadata, with the
            ' single wrapped return value at index 0.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' A CType conversion of the first slot. With Option Strict Off, a value of an
            ' unexpected type fails here at run time with an InvalidCastException.
            Return CType(results(0),CreateAccountResponse1)
        End Function
        
        ''' <summary>
        ''' Convenience overload that supplies Nothing as userState.
        ''' </summary>
        Public Overloads Sub CreateAccount2Async(ByVal SecToken As String, ByVal EndPoint As String, ByVal TransactionId As String, ByVal TransactionTS As Date, ByVal UserName As String, ByVal CustomerId As String, ByVal SiteId As String, ByVal AccountNumber As String, ByVal AccountPIN As String, ByVal FirstName As String, ByVal MiddleName As String, ByVal LastName As String, ByVal SocialSecurity As String, ByVal Birthday As String, ByVal ActivateDate As String, ByVal BookDate As String, ByVal ReleaseDate As String, ByVal Gender As String, ByVal Race As String, ByVal Housing As String, ByVal AlertLevel As String, ByVal LanguagePreference As String, ByVal MaxCallDuration As Integer, ByVal ThreeWayDetect As String, ByVal NameReuseSettings As String, ByVal Suspend As Boolean, ByVal SuspendStartDate As String, ByVal SuspendEndDate As String, ByVal CallScheduleName As String, ByVal VirtualGroupName As String, ByVal CallingRestrictionName As String, ByVal WordSpotAllowed As Boolean, ByVal AgencyType As String, ByVal FirstCallsFreeAllowed As Boolean, ByVal SendCallingRestriction As Boolean, ByVal TokenCredentials As AnswerComponents)
            ' Forwards to the overload below, where the delegate caching and the InvokeAsync call
            ' happen.
            Me.CreateAccount2Async(SecToken, EndPoint, TransactionId, TransactionTS, UserName, CustomerId, SiteId, AccountNumber, AccountPIN, FirstName, MiddleName, LastName, SocialSecurity, Birthday, ActivateDate, BookDate, ReleaseDate, Gender, Race, Housing, AlertLevel, LanguagePreference, MaxCallDuration, ThreeWayDetect, NameReuseSettings, Suspend, SuspendStartDate, SuspendEndDate, CallScheduleName, VirtualGroupName, CallingRestrictionName, WordSpotAllowed, AgencyType, FirstCallsFreeAllowed, SendCallingRestriction, TokenCredentials, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts CreateAccount2 without blocking. The outcome is reported only through
        ''' CreateAccount2Completed.
        ''' </summary>
        Public Overloads Sub CreateAccount2Async(ByVal SecToken As String, ByVal EndPoint As String, ByVal TransactionId As String, ByVal TransactionTS As Date, ByVal UserName As String, ByVal CustomerId As String, ByVal SiteId As String, ByVal AccountNumber As String, ByVal AccountPIN As String, ByVal FirstName As String, ByVal MiddleName As String, ByVal LastName As String, ByVal SocialSecurity As String, ByVal Birthday As String, ByVal ActivateDate As String, ByVal BookDate As String, ByVal ReleaseDate As String, ByVal Gender As String, ByVal Race As String, ByVal Housing As String, ByVal AlertLevel As String, ByVal LanguagePreference As String, ByVal MaxCallDuration As Integer, ByVal ThreeWayDetect As String, ByVal NameReuseSettings As String, ByVal Suspend As Boolean, ByVal SuspendStartDate As String, ByVal SuspendEndDate As String, ByVal CallScheduleName As String, ByVal VirtualGroupName As String, ByVal CallingRestrictionName As String, ByVal WordSpotAllowed As Boolean, ByVal AgencyType As String, ByVal FirstCallsFreeAllowed As Boolean, ByVal SendCallingRestriction As Boolean, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            ' Lazy creation of the cached completion delegate, as in CreateAccountAsync.
            If (Me.CreateAccount2OperationCompleted Is Nothing) Then
                ' Bound to this instance's OnCreateAccount2OperationCompleted. Every later
                ' CreateAccount2Async call reuses this delegate.
                Me.CreateAccount2OperationCompleted = AddressOf Me.OnCreateAccount2OperationCompleted
            End If
            ' InvokeAsync captures the current synchronization context, starts the request and
            ' later posts the cached delegate to that context with the base completion arguments.
            Me.InvokeAsync("CreateAccount2", New Object() {SecToken, EndPoint, TransactionId, TransactionTS, UserName, CustomerId, SiteId, AccountNumber, AccountPIN, FirstName, MiddleName, LastName, SocialSecurity, Birthday, ActivateDate, BookDate, ReleaseDate, Gender, Race, Housing, AlertLevel, LanguagePreference, MaxCallDuration, ThreeWayDetect, NameReuseSettings, Suspend, SuspendStartDate, SuspendEndDate, CallScheduleName, VirtualGroupName, CallingRestrictionName, WordSpotAllowed, AgencyType, FirstCallsFreeAllowed, SendCallingRestriction, TokenCredentials}, Me.CreateAccount2OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs on the captured context once the CreateAccount2 request has finished, failed or
        ''' been cancelled.
        ''' </summary>
        Private Sub OnCreateAccount2OperationCompleted(ByVal arg As Object)
            ' Reads the event's backing field. When it is Nothing, the completion is dropped
            ' without building any arguments.
            If (Not (Me.CreateAccount2CompletedEvent) Is Nothing) Then
                ' The cast assumes the argument came from InvokeAsync, which is the only place
                ' this delegate is passed to.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the base results in CreateAccount2CompletedEventArgs and raises the event
                ' with this proxy as sender.
                RaiseEvent CreateAccount2Completed(Me, New CreateAccount2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Unlike CreateAccount, this sends no SiteId, AccountPIN or FirstCallsFreeAllowed, and
        ''' AccountNumber follows CustomerId directly. Keep this array order exactly as the
        ''' signature lists it.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/UpdateAccount", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateAccount(ByVal SecToken As String, ByVal EndPoint As String, ByVal TransactionId As String, ByVal TransactionTS As Date, ByVal UserName As String, ByVal CustomerId As String, ByVal AccountNumber As String, ByVal FirstName As String, ByVal MiddleName As String, ByVal LastName As String, ByVal SocialSecurity As String, ByVal Birthday As String, ByVal ActivateDate As String, ByVal BookDate As String, ByVal ReleaseDate As String, ByVal Gender As String, ByVal Race As String, ByVal Housing As String, ByVal AlertLevel As String, ByVal LanguagePreference As String, ByVal MaxCallDuration As Integer, ByVal ThreeWayDetect As String, ByVal NameReuseSettings As String, ByVal Suspend As Boolean, ByVal SuspendStartDate As String, ByVal SuspendEndDate As String, ByVal CallScheduleName As String, ByVal VirtualGroupName As String, ByVal CallingRestrictionName As String, ByVal WordSpotAllowed As Boolean, ByVal AgencyType As String) As UpdateAccountInformationResponse1
            ' Sends 31 values. Positions shift compared with CreateAccount: for example,
            ' MaxCallDuration is at index 22 there and at index 20 here, because SiteId and
            ' AccountPIN are absent. Code reused between the two calls must not assume the same
            ' positions. Date fields other than TransactionTS are strings and go out exactly as
            ' the caller formats them.
            Dim results() As Object = Me.Invoke("UpdateAccount", New Object() {SecToken, EndPoint, TransactionId, TransactionTS, UserName, CustomerId, AccountNumber, FirstName, MiddleName, LastName, SocialSecurity, Birthday, ActivateDate, BookDate, ReleaseDate, Gender, Race, Housing, AlertLevel, LanguagePreference, MaxCallDuration, ThreeWayDetect, NameReuseSettings, Suspend, SuspendStartDate, SuspendEndDate, CallScheduleName, VirtualGroupName, CallingRestrictionName, WordSpotAllowed, AgencyType})
            ' Returns UpdateAccountInformationResponse1, a different type from the create
            ' operations, shared only with UpdateAccount2.
            Return CType(results(0),UpdateAccountInformationResponse1)
        End Function
        
        ''' <summary>
        ''' Starts UpdateAccount without waiting. callback and asyncState are not part of the
        ''' request; they only come back through the IAsyncResult.
        ''' </summary>
        Public Function BeginUpdateAccount(ByVal SecToken As String, ByVal EndPoint As String, ByVal TransactionId As String, ByVal TransactionTS As Date, ByVal UserName As String, ByVal CustomerId As String, ByVal AccountNumber As String, ByVal FirstName As String, ByVal MiddleName As String, ByVal LastName As String, ByVal SocialSecurity As String, ByVal Birthday As String, ByVal ActivateDate As String, ByVal BookDate As String, ByVal ReleaseDate As String, ByVal Gender As String, ByVal Race As String, ByVal Housing As String, ByVal AlertLevel As String, ByVal LanguagePreference As String, ByVal MaxCallDuration As Integer, ByVal ThreeWayDetect As String, ByVal NameReuseSettings As String, ByVal Suspend As Boolean, ByVal SuspendStartDate As String, ByVal SuspendEndDate As String, ByVal CallScheduleName As String, ByVal VirtualGroupName As String, ByVal CallingRestrictionName As String, ByVal WordSpotAllowed As Boolean, ByVal AgencyType As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses the same 31-value array as the blocking call. Any change to the order must be
            ' made in all four UpdateAccount methods together.
            Return Me.BeginInvoke("UpdateAccount", New Object() {SecToken, EndPoint, TransactionId, TransactionTS, UserName, CustomerId, AccountNumber, FirstName, MiddleName, LastName, SocialSecurity, Birthday, ActivateDate, BookDate, ReleaseDate, Gender, Race, Housing, AlertLevel, LanguagePreference, MaxCallDuration, ThreeWayDetect, NameReuseSettings, Suspend, SuspendStartDate, SuspendEndDate, CallScheduleName, VirtualGroupName, CallingRestrictionName, WordSpotAllowed, AgencyType}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes a BeginUpdateAccount call. Errors from the request surface here as exceptions.
        ''' </summary>
        Public Function EndUpdateAccount(ByVal asyncResult As System.IAsyncResult) As UpdateAccountInformationResponse1
            ' Blocks the calling thread until the response is read, if it has not arrived yet.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The first slot holds the wrapped return value, converted to the update response
            ' type.
            Return CType(results(0),UpdateAccountInformationResponse1)
        End Function
        
        ''' <summary>
        ''' Overload without userState. It supplies Nothing and otherwise passes every argument
        ''' through unchanged.
        ''' </summary>
        Public Overloads Sub UpdateAccountAsync(ByVal SecToken As String, ByVal EndPoint As String, ByVal TransactionId As String, ByVal TransactionTS As Date, ByVal UserName As String, ByVal CustomerId As String, ByVal AccountNumber As String, ByVal FirstName As String, ByVal MiddleName As String, ByVal LastName As String, ByVal SocialSecurity As String, ByVal Birthday As String, ByVal ActivateDate As String, ByVal BookDate As String, ByVal ReleaseDate As String, ByVal Gender As String, ByVal Race As String, ByVal Housing As String, ByVal AlertLevel As String, ByVal LanguagePreference As String, ByVal MaxCallDuration As Integer, ByVal ThreeWayDetect As String, ByVal NameReuseSettings As String, ByVal Suspend As Boolean, ByVal SuspendStartDate As String, ByVal SuspendEndDate As String, ByVal CallScheduleName As String, ByVal VirtualGroupName As String, ByVal CallingRestrictionName As String, ByVal WordSpotAllowed As Boolean, ByVal AgencyType As String)
            ' Forwards to the full overload, which does the caching and the InvokeAsync call.
            Me.UpdateAccountAsync(SecToken, EndPoint, TransactionId, TransactionTS, UserName, CustomerId, AccountNumber, FirstName, MiddleName, LastName, SocialSecurity, Birthday, ActivateDate, BookDate, ReleaseDate, Gender, Race, Housing, AlertLevel, LanguagePreference, MaxCallDuration, ThreeWayDetect, NameReuseSettings, Suspend, SuspendStartDate, SuspendEndDate, CallScheduleName, VirtualGroupName, CallingRestrictionName, WordSpotAllowed, AgencyType, Nothing)
        End Sub
        
        ''' <summary>
        ''' Background form of UpdateAccount. The result comes only through UpdateAccountCompleted.
        ''' </summary>
        Public Overloads Sub UpdateAccountAsync(ByVal SecToken As String, ByVal EndPoint As String, ByVal TransactionId As String, ByVal TransactionTS As Date, ByVal UserName As String, ByVal CustomerId As String, ByVal AccountNumber As String, ByVal FirstName As String, ByVal MiddleName As String, ByVal LastName As String, ByVal SocialSecurity As String, ByVal Birthday As String, ByVal ActivateDate As String, ByVal BookDate As String, ByVal ReleaseDate As String, ByVal Gender As String, ByVal Race As String, ByVal Housing As String, ByVal AlertLevel As String, ByVal LanguagePreference As String, ByVal MaxCallDuration As Integer, ByVal ThreeWayDetect As String, ByVal NameReuseSettings As String, ByVal Suspend As Boolean, ByVal SuspendStartDate As String, ByVal SuspendEndDate As String, ByVal CallScheduleName As String, ByVal VirtualGroupName As String, ByVal CallingRestrictionName As String, ByVal WordSpotAllowed As Boolean, ByVal AgencyType As String, ByVal userState As Object)
            ' The delegate field is Nothing only before the first UpdateAccountAsync call on this
            ' instance.
            If (Me.UpdateAccountOperationCompleted Is Nothing) Then
                ' Creates the delegate once and binds it to this proxy's handler.
                Me.UpdateAccountOperationCompleted = AddressOf Me.OnUpdateAccountOperationCompleted
            End If
            ' Passes the cached delegate and the caller's userState to InvokeAsync, which posts
            ' completion back to the captured context.
            Me.InvokeAsync("UpdateAccount", New Object() {SecToken, EndPoint, TransactionId, TransactionTS, UserName, CustomerId, AccountNumber, FirstName, MiddleName, LastName, SocialSecurity, Birthday, ActivateDate, BookDate, ReleaseDate, Gender, Race, Housing, AlertLevel, LanguagePreference, MaxCallDuration, ThreeWayDetect, NameReuseSettings, Suspend, SuspendStartDate, SuspendEndDate, CallScheduleName, VirtualGroupName, CallingRestrictionName, WordSpotAllowed, AgencyType}, Me.UpdateAccountOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Turns the base completion into the UpdateAccountCompleted event.
        ''' </summary>
        Private Sub OnUpdateAccountOperationCompleted(ByVal arg As Object)
            ' With no subscribers, the completion is ignored, including any error it carried.
            If (Not (Me.UpdateAccountCompletedEvent) Is Nothing) Then
                ' The argument always comes from InvokeAsync, so this cast is to the type it
                ' posts.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises the event with this proxy as sender and the copied result, error, cancel
                ' flag and userState.
                RaiseEvent UpdateAccountCompleted(Me, New UpdateAccountCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The UpdateAccount field list with SendCallingRestriction and TokenCredentials appended.
        ''' It returns the same response type as UpdateAccount.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/UpdateAccount2", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateAccount2(ByVal SecToken As String, ByVal EndPoint As String, ByVal TransactionId As String, ByVal TransactionTS As Date, ByVal UserName As String, ByVal CustomerId As String, ByVal AccountNumber As String, ByVal FirstName As String, ByVal MiddleName As String, ByVal LastName As String, ByVal SocialSecurity As String, ByVal Birthday As String, ByVal ActivateDate As String, ByVal BookDate As String, ByVal ReleaseDate As String, ByVal Gender As String, ByVal Race As String, ByVal Housing As String, ByVal AlertLevel As String, ByVal LanguagePreference As String, ByVal MaxCallDuration As Integer, ByVal ThreeWayDetect As String, ByVal NameReuseSettings As String, ByVal Suspend As Boolean, ByVal SuspendStartDate As String, ByVal SuspendEndDate As String, ByVal CallScheduleName As String, ByVal VirtualGroupName As String, ByVal CallingRestrictionName As String, ByVal WordSpotAllowed As Boolean, ByVal AgencyType As String, ByVal SendCallingRestriction As Boolean, ByVal TokenCredentials As AnswerComponents) As UpdateAccountInformationResponse1
            ' Sends 33 values, the 31 of UpdateAccount followed by SendCallingRestriction and
            ' TokenCredentials. SendCallingRestriction is a Boolean, so False is written
            ' explicitly rather than left out.
            Dim results() As Object = Me.Invoke("UpdateAccount2", New Object() {SecToken, EndPoint, TransactionId, TransactionTS, UserName, CustomerId, AccountNumber, FirstName, MiddleName, LastName, SocialSecurity, Birthday, ActivateDate, BookDate, ReleaseDate, Gender, Race, Housing, AlertLevel, LanguagePreference, MaxCallDuration, ThreeWayDetect, NameReuseSettings, Suspend, SuspendStartDate, SuspendEndDate, CallScheduleName, VirtualGroupName, CallingRestrictionName, WordSpotAllowed, AgencyType, SendCallingRestriction, TokenCredentials})
            ' Same return type as UpdateAccount, read from index 0 of the results.
            Return CType(results(0),UpdateAccountInformationResponse1)
        End Function
        
        ''' <summary>
        ''' Begin form of UpdateAccount2. The name string selects that method's SOAP metadata,
        ''' including its SOAPAction.
        ''' </summary>
        Public Function BeginUpdateAccount2(ByVal SecToken As String, ByVal EndPoint As String, ByVal TransactionId As String, ByVal TransactionTS As Date, ByVal UserName As String, ByVal CustomerId As String, ByVal AccountNumber As String, ByVal FirstName As String, ByVal MiddleName As String, ByVal LastName As String, ByVal SocialSecurity As String, ByVal Birthday As String, ByVal ActivateDate As String, ByVal BookDate As String, ByVal ReleaseDate As String, ByVal Gender As String, ByVal Race As String, ByVal Housing As String, ByVal AlertLevel As String, ByVal LanguagePreference As String, ByVal MaxCallDuration As Integer, ByVal ThreeWayDetect As String, ByVal NameReuseSettings As String, ByVal Suspend As Boolean, ByVal SuspendStartDate As String, ByVal SuspendEndDate As String, ByVal CallScheduleName As String, ByVal VirtualGroupName As String, ByVal CallingRestrictionName As String, ByVal WordSpotAllowed As Boolean, ByVal AgencyType As String, ByVal SendCallingRestriction As Boolean, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The array must stay identical in order to the one in UpdateAccount2, because both
            ' are matched by position against the same signature.
            Return Me.BeginInvoke("UpdateAccount2", New Object() {SecToken, EndPoint, TransactionId, TransactionTS, UserName, CustomerId, AccountNumber, FirstName, MiddleName, LastName, SocialSecurity, Birthday, ActivateDate, BookDate, ReleaseDate, Gender, Race, Housing, AlertLevel, LanguagePreference, MaxCallDuration, ThreeWayDetect, NameReuseSettings, Suspend, SuspendStartDate, SuspendEndDate, CallScheduleName, VirtualGroupName, CallingRestrictionName, WordSpotAllowed, AgencyType, SendCallingRestriction, TokenCredentials}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Finishes a BeginUpdateAccount2 call and rethrows any error from it.
        ''' </summary>
        Public Function EndUpdateAccount2(ByVal asyncResult As System.IAsyncResult) As UpdateAccountInformationResponse1
            ' EndInvoke waits for completion if needed and returns the deserialized values.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Converts the single return value at index 0 to the update response type.
            Return CType(results(0),UpdateAccountInformationResponse1)
        End Function
        
        ''' <summary>
        ''' Starts UpdateAccount2 with Nothing as userState.
        ''' </summary>
        Public Overloads Sub UpdateAccount2Async(ByVal SecToken As String, ByVal EndPoint As String, ByVal TransactionId As String, ByVal TransactionTS As Date, ByVal UserName As String, ByVal CustomerId As String, ByVal AccountNumber As String, ByVal FirstName As String, ByVal MiddleName As String, ByVal LastName As String, ByVal SocialSecurity As String, ByVal Birthday As String, ByVal ActivateDate As String, ByVal BookDate As String, ByVal ReleaseDate As String, ByVal Gender As String, ByVal Race As String, ByVal Housing As String, ByVal AlertLevel As String, ByVal LanguagePreference As String, ByVal MaxCallDuration As Integer, ByVal ThreeWayDetect As String, ByVal NameReuseSettings As String, ByVal Suspend As Boolean, ByVal SuspendStartDate As String, ByVal SuspendEndDate As String, ByVal CallScheduleName As String, ByVal VirtualGroupName As String, ByVal CallingRestrictionName As String, ByVal WordSpotAllowed As Boolean, ByVal AgencyType As String, ByVal SendCallingRestriction As Boolean, ByVal TokenCredentials As AnswerComponents)
            ' All 33 request values are forwarded in signature order, followed by the userState.
            Me.UpdateAccount2Async(SecToken, EndPoint, TransactionId, TransactionTS, UserName, CustomerId, AccountNumber, FirstName, MiddleName, LastName, SocialSecurity, Birthday, ActivateDate, BookDate, ReleaseDate, Gender, Race, Housing, AlertLevel, LanguagePreference, MaxCallDuration, ThreeWayDetect, NameReuseSettings, Suspend, SuspendStartDate, SuspendEndDate, CallScheduleName, VirtualGroupName, CallingRestrictionName, WordSpotAllowed, AgencyType, SendCallingRestriction, TokenCredentials, Nothing)
        End Sub
        
        ''' <summary>
        ''' Background form of UpdateAccount2. The outcome arrives through UpdateAccount2Completed.
        ''' </summary>
        Public Overloads Sub UpdateAccount2Async(ByVal SecToken As String, ByVal EndPoint As String, ByVal TransactionId As String, ByVal TransactionTS As Date, ByVal UserName As String, ByVal CustomerId As String, ByVal AccountNumber As String, ByVal FirstName As String, ByVal MiddleName As String, ByVal LastName As String, ByVal SocialSecurity As String, ByVal Birthday As String, ByVal ActivateDate As String, ByVal BookDate As String, ByVal ReleaseDate As String, ByVal Gender As String, ByVal Race As String, ByVal Housing As String, ByVal AlertLevel As String, ByVal LanguagePreference As String, ByVal MaxCallDuration As Integer, ByVal ThreeWayDetect As String, ByVal NameReuseSettings As String, ByVal Suspend As Boolean, ByVal SuspendStartDate As String, ByVal SuspendEndDate As String, ByVal CallScheduleName As String, ByVal VirtualGroupName As String, ByVal CallingRestrictionName As String, ByVal WordSpotAllowed As Boolean, ByVal AgencyType As String, ByVal SendCallingRestriction As Boolean, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            ' Checks whether this proxy has already created its UpdateAccount2 completion
            ' delegate.
            If (Me.UpdateAccount2OperationCompleted Is Nothing) Then
                ' Binds the handler once and keeps it in the field for every later call.
                Me.UpdateAccount2OperationCompleted = AddressOf Me.OnUpdateAccount2OperationCompleted
            End If
            ' Starts the request, with completion posted to the synchronization context current at
            ' this call.
            Me.InvokeAsync("UpdateAccount2", New Object() {SecToken, EndPoint, TransactionId, TransactionTS, UserName, CustomerId, AccountNumber, FirstName, MiddleName, LastName, SocialSecurity, Birthday, ActivateDate, BookDate, ReleaseDate, Gender, Race, Housing, AlertLevel, LanguagePreference, MaxCallDuration, ThreeWayDetect, NameReuseSettings, Suspend, SuspendStartDate, SuspendEndDate, CallScheduleName, VirtualGroupName, CallingRestrictionName, WordSpotAllowed, AgencyType, SendCallingRestriction, TokenCredentials}, Me.UpdateAccount2OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for UpdateAccount2Async calls, run on the captured context.
        ''' </summary>
        Private Sub OnUpdateAccount2OperationCompleted(ByVal arg As Object)
            ' Skips all work when nothing is subscribed to UpdateAccount2Completed.
            If (Not (Me.UpdateAccount2CompletedEvent) Is Nothing) Then
                ' Casts to the arguments type that InvokeAsync supplies to its callbacks.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises UpdateAccount2Completed with typed arguments built from the base results.
                RaiseEvent UpdateAccount2Completed(Me, New UpdateAccount2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This operation uses the element names TransID, Username, CustomerID and ResidentID
        ''' rather than TransactionId, UserName and so on. Because parameter names become element
        ''' names, these spellings must stay as written.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ActivateAccount", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ActivateAccount(ByVal SecToken As String, ByVal EndPoint As String, ByVal TransID As String, ByVal TransactionTS As Date, ByVal Username As String, ByVal CustomerID As String, ByVal ResidentID As String, ByVal ResidentPIN As String, ByVal FirstCallsFreeAllowed As Boolean, ByVal TokenCredentials As AnswerComponents) As ActivateAccountResponse1
            ' Sends 10 values. ResidentID and ResidentPIN take the place of the AccountNumber and
            ' AccountPIN used by the create and update operations, and FirstCallsFreeAllowed is
            ' always written because it is a Boolean.
            Dim results() As Object = Me.Invoke("ActivateAccount", New Object() {SecToken, EndPoint, TransID, TransactionTS, Username, CustomerID, ResidentID, ResidentPIN, FirstCallsFreeAllowed, TokenCredentials})
            ' Returns ActivateAccountResponse1 from index 0. A Nothing slot comes back as Nothing.
            Return CType(results(0),ActivateAccountResponse1)
        End Function
        
        ''' <summary>
        ''' Begin form of ActivateAccount. The parameter names must match the blocking method's,
        ''' because both describe the same request elements.
        ''' </summary>
        Public Function BeginActivateAccount(ByVal SecToken As String, ByVal EndPoint As String, ByVal TransID As String, ByVal TransactionTS As Date, ByVal Username As String, ByVal CustomerID As String, ByVal ResidentID As String, ByVal ResidentPIN As String, ByVal FirstCallsFreeAllowed As Boolean, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same 10-value order as the blocking call, matched by position to ActivateAccount's
            ' signature.
            Return Me.BeginInvoke("ActivateAccount", New Object() {SecToken, EndPoint, TransID, TransactionTS, Username, CustomerID, ResidentID, ResidentPIN, FirstCallsFreeAllowed, TokenCredentials}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes a BeginActivateAccount call and rethrows any error raised while it ran.
        ''' </summary>
        Public Function EndActivateAccount(ByVal asyncResult As System.IAsyncResult) As ActivateAccountResponse1
            ' Waits for the request if it is still running, then returns the deserialized values.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Converts the wrapped return value to the activation response type.
            Return CType(results(0),ActivateAccountResponse1)
        End Function
        
        ''' <summary>
        ''' Starts ActivateAccount with Nothing as userState.
        ''' </summary>
        Public Overloads Sub ActivateAccountAsync(ByVal SecToken As String, ByVal EndPoint As String, ByVal TransID As String, ByVal TransactionTS As Date, ByVal Username As String, ByVal CustomerID As String, ByVal ResidentID As String, ByVal ResidentPIN As String, ByVal FirstCallsFreeAllowed As Boolean, ByVal TokenCredentials As AnswerComponents)
            ' Forwards the 10 request values in order and adds Nothing.
            Me.ActivateAccountAsync(SecToken, EndPoint, TransID, TransactionTS, Username, CustomerID, ResidentID, ResidentPIN, FirstCallsFreeAllowed, TokenCredentials, Nothing)
        End Sub
        
        ''' <summary>
        ''' Background form of ActivateAccount. The result is delivered only through
        ''' ActivateAccountCompleted.
        ''' </summary>
        Public Overloads Sub ActivateAccountAsync(ByVal SecToken As String, ByVal EndPoint As String, ByVal TransID As String, ByVal TransactionTS As Date, ByVal Username As String, ByVal CustomerID As String, ByVal ResidentID As String, ByVal ResidentPIN As String, ByVal FirstCallsFreeAllowed As Boolean, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            ' Checks whether this instance has already created its ActivateAccount completion
            ' delegate.
            If (Me.ActivateAccountOperationCompleted Is Nothing) Then
                ' Creates the delegate once, bound to this proxy's handler.
                Me.ActivateAccountOperationCompleted = AddressOf Me.OnActivateAccountOperationCompleted
            End If
            ' Starts the request, with completion posted to the synchronization context that was
            ' current here.
            Me.InvokeAsync("ActivateAccount", New Object() {SecToken, EndPoint, TransID, TransactionTS, Username, CustomerID, ResidentID, ResidentPIN, FirstCallsFreeAllowed, TokenCredentials}, Me.ActivateAccountOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs once for each finished ActivateAccountAsync call, whether it succeeded, failed or
        ''' was cancelled.
        ''' </summary>
        Private Sub OnActivateAccountOperationCompleted(ByVal arg As Object)
            ' With no handler attached, the completion is dropped without building arguments.
            If (Not (Me.ActivateAccountCompletedEvent) Is Nothing) Then
                ' The argument comes from InvokeAsync, so it has the base completion type.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises ActivateAccountCompleted with typed arguments and this proxy as sender.
                RaiseEvent ActivateAccountCompleted(Me, New ActivateAccountCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends the new PIN as ResidentPIN for the account given by ResidentID. It uses the same
        ''' header fields as ActivateAccount, without FirstCallsFreeAllowed.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/UpdatePIN", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdatePIN(ByVal SecToken As String, ByVal EndPoint As String, ByVal TransID As String, ByVal TransactionTS As Date, ByVal Username As String, ByVal CustomerID As String, ByVal ResidentID As String, ByVal ResidentPIN As String, ByVal TokenCredentials As AnswerComponents) As UpdateAccountPINResponse1
            ' Sends 9 values and ends with TokenCredentials. ResidentPIN is an ordinary string
            ' element and is not encoded separately by this call.
            Dim results() As Object = Me.Invoke("UpdatePIN", New Object() {SecToken, EndPoint, TransID, TransactionTS, Username, CustomerID, ResidentID, ResidentPIN, TokenCredentials})
            ' Returns UpdateAccountPINResponse1 from the first result slot.
            Return CType(results(0),UpdateAccountPINResponse1)
        End Function
        
        ''' <summary>
        ''' Begin form of UpdatePIN. It returns once the request has started and reports through
        ''' callback and the IAsyncResult.
        ''' </summary>
        Public Function BeginUpdatePIN(ByVal SecToken As String, ByVal EndPoint As String, ByVal TransID As String, ByVal TransactionTS As Date, ByVal Username As String, ByVal CustomerID As String, ByVal ResidentID As String, ByVal ResidentPIN As String, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same 9-value order as UpdatePIN, with callback and asyncState passed separately and
            ' not sent.
            Return Me.BeginInvoke("UpdatePIN", New Object() {SecToken, EndPoint, TransID, TransactionTS, Username, CustomerID, ResidentID, ResidentPIN, TokenCredentials}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes a BeginUpdatePIN call and rethrows any error from the request.
        ''' </summary>
        Public Function EndUpdatePIN(ByVal asyncResult As System.IAsyncResult) As UpdateAccountPINResponse1
            ' Waits for the response if needed and returns the deserialized values.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Converts index 0 to the PIN-update response type.
            Return CType(results(0),UpdateAccountPINResponse1)
        End Function
        
        ''' <summary>
        ''' Starts UpdatePIN with Nothing as userState.
        ''' </summary>
        Public Overloads Sub UpdatePINAsync(ByVal SecToken As String, ByVal EndPoint As String, ByVal TransID As String, ByVal TransactionTS As Date, ByVal Username As String, ByVal CustomerID As String, ByVal ResidentID As String, ByVal ResidentPIN As String, ByVal TokenCredentials As AnswerComponents)
            ' Forwards all 9 values unchanged to the full overload.
            Me.UpdatePINAsync(SecToken, EndPoint, TransID, TransactionTS, Username, CustomerID, ResidentID, ResidentPIN, TokenCredentials, Nothing)
        End Sub
        
        ''' <summary>
        ''' Background form of UpdatePIN. The outcome arrives only through UpdatePINCompleted.
        ''' </summary>
        Public Overloads Sub UpdatePINAsync(ByVal SecToken As String, ByVal EndPoint As String, ByVal TransID As String, ByVal TransactionTS As Date, ByVal Username As String, ByVal CustomerID As String, ByVal ResidentID As String, ByVal ResidentPIN As String, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            ' Checks whether this instance has already created its UpdatePIN completion delegate.
            If (Me.UpdatePINOperationCompleted Is Nothing) Then
                ' Creates and stores the delegate on the first UpdatePINAsync call.
                Me.UpdatePINOperationCompleted = AddressOf Me.OnUpdatePINOperationCompleted
            End If
            ' Starts the request. The cached delegate is posted back with the base completion
            ' arguments when the call ends.
            Me.InvokeAsync("UpdatePIN", New Object() {SecToken, EndPoint, TransID, TransactionTS, Username, CustomerID, ResidentID, ResidentPIN, TokenCredentials}, Me.UpdatePINOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for UpdatePINAsync, run on the captured synchronization context.
        ''' </summary>
        Private Sub OnUpdatePINOperationCompleted(ByVal arg As Object)
            ' Without subscribers, the completion and any error it carries are ignored.
            If (Not (Me.UpdatePINCompletedEvent) Is Nothing) Then
                ' Casts to the base completion arguments that InvokeAsync posts.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises UpdatePINCompleted with typed arguments and this proxy as sender.
                RaiseEvent UpdatePINCompleted(Me, New UpdatePINCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' IssueRefund is a Boolean and is always sent. Passing False is an explicit "no refund",
        ''' not an omitted value.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ReleaseAccount", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ReleaseAccount(ByVal SecToken As String, ByVal EndPoint As String, ByVal TransID As String, ByVal TransactionTS As Date, ByVal Username As String, ByVal CustomerID As String, ByVal ResidentID As String, ByVal IssueRefund As Boolean, ByVal TokenCredentials As AnswerComponents) As ReleaseAccountResponse1
            ' Sends 9 values, with the Boolean IssueRefund in place of the PIN that UpdatePIN
            ' sends at the same position.
            Dim results() As Object = Me.Invoke("ReleaseAccount", New Object() {SecToken, EndPoint, TransID, TransactionTS, Username, CustomerID, ResidentID, IssueRefund, TokenCredentials})
            ' Returns ReleaseAccountResponse1 read from the first result slot.
            Return CType(results(0),ReleaseAccountResponse1)
        End Function
        
        ''' <summary>
        ''' Begin form of ReleaseAccount. It starts the request and returns an IAsyncResult without
        ''' waiting.
        ''' </summary>
        Public Function BeginReleaseAccount(ByVal SecToken As String, ByVal EndPoint As String, ByVal TransID As String, ByVal TransactionTS As Date, ByVal Username As String, ByVal CustomerID As String, ByVal ResidentID As String, ByVal IssueRefund As Boolean, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same 9-value order as the blocking ReleaseAccount.
            Return Me.BeginInvoke("ReleaseAccount", New Object() {SecToken, EndPoint, TransID, TransactionTS, Username, CustomerID, ResidentID, IssueRefund, TokenCredentials}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes a BeginReleaseAccount call. Errors raised while the call ran are rethrown
        ''' here.
        ''' </summary>
        Public Function EndReleaseAccount(ByVal asyncResult As System.IAsyncResult) As ReleaseAccountResponse1
            ' Waits for the response if it has not arrived yet, then returns the deserialized
            ' values.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Converts the wrapped return value to the release response type.
            Return CType(results(0),ReleaseAccountResponse1)
        End Function
        
        ''' <summary>
        ''' Starts ReleaseAccount with Nothing as userState.
        ''' </summary>
        Public Overloads Sub ReleaseAccountAsync(ByVal SecToken As String, ByVal EndPoint As String, ByVal TransID As String, ByVal TransactionTS As Date, ByVal Username As String, ByVal CustomerID As String, ByVal ResidentID As String, ByVal IssueRefund As Boolean, ByVal TokenCredentials As AnswerComponents)
            ' Forwards the 9 values in order and adds Nothing as userState.
            Me.ReleaseAccountAsync(SecToken, EndPoint, TransID, TransactionTS, Username, CustomerID, ResidentID, IssueRefund, TokenCredentials, Nothing)
        End Sub
        
        ''' <summary>
        ''' Background form of ReleaseAccount. The outcome is reported through
        ''' ReleaseAccountCompleted.
        ''' </summary>
        Public Overloads Sub ReleaseAccountAsync(ByVal SecToken As String, ByVal EndPoint As String, ByVal TransID As String, ByVal TransactionTS As Date, ByVal Username As String, ByVal CustomerID As String, ByVal ResidentID As String, ByVal IssueRefund As Boolean, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            ' Checks whether this instance has already created its ReleaseAccount completion
            ' delegate.
            If (Me.ReleaseAccountOperationCompleted Is Nothing) Then
                ' Binds the handler once and keeps the delegate for later calls.
                Me.ReleaseAccountOperationCompleted = AddressOf Me.OnReleaseAccountOperationCompleted
            End If
            ' Starts the request, with completion posted to the captured context.
            Me.InvokeAsync("ReleaseAccount", New Object() {SecToken, EndPoint, TransID, TransactionTS, Username, CustomerID, ResidentID, IssueRefund, TokenCredentials}, Me.ReleaseAccountOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for ReleaseAccountAsync calls.
        ''' </summary>
        Private Sub OnReleaseAccountOperationCompleted(ByVal arg As Object)
            ' Exits without work when no handler is attached to ReleaseAccountCompleted.
            If (Not (Me.ReleaseAccountCompletedEvent) Is Nothing) Then
                ' The posted argument is the base InvokeCompletedEventArgs.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises ReleaseAccountCompleted with the copied result, error, cancel flag and
                ' userState.
                RaiseEvent ReleaseAccountCompleted(Me, New ReleaseAccountCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Here CustomerID comes before Username, the reverse of every other operation in this
        ''' class. The array below follows this signature and must stay in this order.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ApplyPayment", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ApplyPayment(ByVal SecToken As String, ByVal EndPoint As String, ByVal TransID As String, ByVal TransactionTS As Date, ByVal CustomerID As String, ByVal Username As String, ByVal ResidentID As String, ByVal Amount As Double, ByVal Comments As String, ByVal TokenCredentials As AnswerComponents) As ApplyPaymentResponse1
            ' Amount is sent as xsd:double, so any rounding to currency units has to happen before
            ' the call.
            Dim results() As Object = Me.Invoke("ApplyPayment", New Object() {SecToken, EndPoint, TransID, TransactionTS, CustomerID, Username, ResidentID, Amount, Comments, TokenCredentials})
            ' Returns ApplyPaymentResponse1 from index 0, or Nothing if that slot is empty.
            Return CType(results(0),ApplyPaymentResponse1)
        End Function
        
        ''' <summary>
        ''' Begin form of ApplyPayment. Its parameter order, with CustomerID before Username, must
        ''' match the blocking method's.
        ''' </summary>
        Public Function BeginApplyPayment(ByVal SecToken As String, ByVal EndPoint As String, ByVal TransID As String, ByVal TransactionTS As Date, ByVal CustomerID As String, ByVal Username As String, ByVal ResidentID As String, ByVal Amount As Double, ByVal Comments As String, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same 10-value order as ApplyPayment. Swapping CustomerID and Username here would
            ' send each value under the other's element.
            Return Me.BeginInvoke("ApplyPayment", New Object() {SecToken, EndPoint, TransID, TransactionTS, CustomerID, Username, ResidentID, Amount, Comments, TokenCredentials}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes a BeginApplyPayment call and rethrows any error from it.
        ''' </summary>
        Public Function EndApplyPayment(ByVal asyncResult As System.IAsyncResult) As ApplyPaymentResponse1
            ' Waits for the request if needed and returns the deserialized values.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Converts the single return value to the payment response type.
            Return CType(results(0),ApplyPaymentResponse1)
        End Function
        
        ''' <summary>
        ''' Starts ApplyPayment with Nothing as userState.
        ''' </summary>
        Public Overloads Sub ApplyPaymentAsync(ByVal SecToken As String, ByVal EndPoint As String, ByVal TransID As String, ByVal TransactionTS As Date, ByVal CustomerID As String, ByVal Username As String, ByVal ResidentID As String, ByVal Amount As Double, ByVal Comments As String, ByVal TokenCredentials As AnswerComponents)
            ' Forwards the 10 values, including Amount unchanged, to the full overload.
            Me.ApplyPaymentAsync(SecToken, EndPoint, TransID, TransactionTS, CustomerID, Username, ResidentID, Amount, Comments, TokenCredentials, Nothing)
        End Sub
        
        ''' <summary>
        ''' Background form of ApplyPayment. The outcome arrives through ApplyPaymentCompleted.
        ''' </summary>
        Public Overloads Sub ApplyPaymentAsync(ByVal SecToken As String, ByVal EndPoint As String, ByVal TransID As String, ByVal TransactionTS As Date, ByVal CustomerID As String, ByVal Username As String, ByVal ResidentID As String, ByVal Amount As Double, ByVal Comments As String, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            ' Checks whether this instance has already created its ApplyPayment completion
            ' delegate.
            If (Me.ApplyPaymentOperationCompleted Is Nothing) Then
                ' Creates the delegate once, bound to this proxy's handler.
                Me.ApplyPaymentOperationCompleted = AddressOf Me.OnApplyPaymentOperationCompleted
            End If
            ' Starts the request. Amount is written in invariant format, so the caller's culture
            ' does not change the decimal separator.
            Me.InvokeAsync("ApplyPayment", New Object() {SecToken, EndPoint, TransID, TransactionTS, CustomerID, Username, ResidentID, Amount, Comments, TokenCredentials}, Me.ApplyPaymentOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for ApplyPaymentAsync calls, run on the captured context.
        ''' </summary>
        Private Sub OnApplyPaymentOperationCompleted(ByVal arg As Object)
            ' Without subscribers, the completion is dropped, including any error it carried.
            If (Not (Me.ApplyPaymentCompletedEvent) Is Nothing) Then
                ' Casts the posted argument to the base completion type.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises ApplyPaymentCompleted with typed arguments and this proxy as sender.
                RaiseEvent ApplyPaymentCompleted(Me, New ApplyPaymentCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Identifies the account by AccountNumber, where ApplyPayment uses ResidentID, and keeps
        ''' the UserName-then-CustomerId order. Amount is also sent as xsd:double.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CreditAccount", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CreditAccount(ByVal SecToken As String, ByVal EndPoint As String, ByVal TransactionId As String, ByVal TransactionTS As Date, ByVal UserName As String, ByVal CustomerId As String, ByVal AccountNumber As String, ByVal Amount As Double, ByVal Comments As String, ByVal TokenCredentials As AnswerComponents) As CreditAccountResponse1
            ' Sends 10 values. Like ApplyPayment, it ends with Amount, Comments and
            ' TokenCredentials, but its earlier fields follow the create and update layout.
            Dim results() As Object = Me.Invoke("CreditAccount", New Object() {SecToken, EndPoint, TransactionId, TransactionTS, UserName, CustomerId, AccountNumber, Amount, Comments, TokenCredentials})
            ' Returns CreditAccountResponse1 from the first result slot.
            Return CType(results(0),CreditAccountResponse1)
        End Function
        
        ''' <summary>
        ''' Begin form of CreditAccount. It starts the request and returns at once.
        ''' </summary>
        Public Function BeginCreditAccount(ByVal SecToken As String, ByVal EndPoint As String, ByVal TransactionId As String, ByVal TransactionTS As Date, ByVal UserName As String, ByVal CustomerId As String, ByVal AccountNumber As String, ByVal Amount As Double, ByVal Comments As String, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same 10-value order as the blocking CreditAccount.
            Return Me.BeginInvoke("CreditAccount", New Object() {SecToken, EndPoint, TransactionId, TransactionTS, UserName, CustomerId, AccountNumber, Amount, Comments, TokenCredentials}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes a BeginCreditAccount call. Errors from the request are rethrown here, not in
        ''' Begin.
        ''' </summary>
        Public Function EndCreditAccount(ByVal asyncResult As System.IAsyncResult) As CreditAccountResponse1
            ' Waits for the response if needed, then returns the deserialized values.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Converts index 0 to the credit response type.
            Return CType(results(0),CreditAccountResponse1)
        End Function
        
        ''' <summary>
        ''' Starts CreditAccount with Nothing as userState.
        ''' </summary>
        Public Overloads Sub CreditAccountAsync(ByVal SecToken As String, ByVal EndPoint As String, ByVal TransactionId As String, ByVal TransactionTS As Date, ByVal UserName As String, ByVal CustomerId As String, ByVal AccountNumber As String, ByVal Amount As Double, ByVal Comments As String, ByVal TokenCredentials As AnswerComponents)
            ' Forwards the 10 values in order and adds Nothing.
            Me.CreditAccountAsync(SecToken, EndPoint, TransactionId, TransactionTS, UserName, CustomerId, AccountNumber, Amount, Comments, TokenCredentials, Nothing)
        End Sub
        
        ''' <summary>
        ''' Background form of CreditAccount. The outcome is reported through
        ''' CreditAccountCompleted.
        ''' </summary>
        Public Overloads Sub CreditAccountAsync(ByVal SecToken As String, ByVal EndPoint As String, ByVal TransactionId As String, ByVal TransactionTS As Date, ByVal UserName As String, ByVal CustomerId As String, ByVal AccountNumber As String, ByVal Amount As Double, ByVal Comments As String, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            ' Checks whether this instance has already created its CreditAccount completion
            ' delegate.
            If (Me.CreditAccountOperationCompleted Is Nothing) Then
                ' Creates and stores the delegate on the first CreditAccountAsync call.
                Me.CreditAccountOperationCompleted = AddressOf Me.OnCreditAccountOperationCompleted
            End If
            ' Starts the request, with completion posted back to the captured synchronization
            ' context.
            Me.InvokeAsync("CreditAccount", New Object() {SecToken, EndPoint, TransactionId, TransactionTS, UserName, CustomerId, AccountNumber, Amount, Comments, TokenCredentials}, Me.CreditAccountOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for CreditAccountAsync calls.
        ''' </summary>
        Private Sub OnCreditAccountOperationCompleted(ByVal arg As Object)
            ' Exits when nothing is subscribed to CreditAccountCompleted.
            If (Not (Me.CreditAccountCompletedEvent) Is Nothing) Then
                ' Casts the posted argument to the base completion arguments.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises CreditAccountCompleted with this proxy as sender.
                RaiseEvent CreditAccountCompleted(Me, New CreditAccountCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' LastName comes before FirstName in this request. Suspended and IncludeReleased are
        ''' Booleans and are always sent, so every lookup filters on both.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetAccountInformation", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAccountInformation(ByVal SecToken As String, ByVal EndPoint As String, ByVal TransactionId As String, ByVal TransactionTS As Date, ByVal UserName As String, ByVal CustomerId As String, ByVal SiteId As String, ByVal AccountNumber As String, ByVal AccountPIN As String, ByVal LastName As String, ByVal FirstName As String, ByVal Status As String, ByVal Suspended As Boolean, ByVal IncludeReleased As Boolean, ByVal TokenCredentials As AnswerComponents) As GetAccountInformationResponse1
            ' Sends 15 values, and it is the only operation here that takes SiteId, AccountPIN and
            ' TokenCredentials together. Status is a free string passed through as written.
            Dim results() As Object = Me.Invoke("GetAccountInformation", New Object() {SecToken, EndPoint, TransactionId, TransactionTS, UserName, CustomerId, SiteId, AccountNumber, AccountPIN, LastName, FirstName, Status, Suspended, IncludeReleased, TokenCredentials})
            ' Returns GetAccountInformationResponse1 from index 0. The shape of that response is
            ' defined by its own type, not here.
            Return CType(results(0),GetAccountInformationResponse1)
        End Function
        
        ''' <summary>
        ''' Begin form of GetAccountInformation. The LastName-before-FirstName order must match the
        ''' blocking method.
        ''' </summary>
        Public Function BeginGetAccountInformation(ByVal SecToken As String, ByVal EndPoint As String, ByVal TransactionId As String, ByVal TransactionTS As Date, ByVal UserName As String, ByVal CustomerId As String, ByVal SiteId As String, ByVal AccountNumber As String, ByVal AccountPIN As String, ByVal LastName As String, ByVal FirstName As String, ByVal Status As String, ByVal Suspended As Boolean, ByVal IncludeReleased As Boolean, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same 15-value order as GetAccountInformation, matched by position to its signature.
            Return Me.BeginInvoke("GetAccountInformation", New Object() {SecToken, EndPoint, TransactionId, TransactionTS, UserName, CustomerId, SiteId, AccountNumber, AccountPIN, LastName, FirstName, Status, Suspended, IncludeReleased, TokenCredentials}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes a BeginGetAccountInformation call and rethrows any error from it.
        ''' </summary>
        Public Function EndGetAccountInformation(ByVal asyncResult As System.IAsyncResult) As GetAccountInformationResponse1
            ' Waits for the response if it has not arrived, then returns the deserialized values.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Converts the wrapped return value to the lookup response type.
            Return CType(results(0),GetAccountInformationResponse1)
        End Function
        
        ''' <summary>
        ''' Starts GetAccountInformation with Nothing as userState.
        ''' </summary>
        Public Overloads Sub GetAccountInformationAsync(ByVal SecToken As String, ByVal EndPoint As String, ByVal TransactionId As String, ByVal TransactionTS As Date, ByVal UserName As String, ByVal CustomerId As String, ByVal SiteId As String, ByVal AccountNumber As String, ByVal AccountPIN As String, ByVal LastName As String, ByVal FirstName As String, ByVal Status As String, ByVal Suspended As Boolean, ByVal IncludeReleased As Boolean, ByVal TokenCredentials As AnswerComponents)
            ' Forwards all 15 values unchanged to the full overload.
            Me.GetAccountInformationAsync(SecToken, EndPoint, TransactionId, TransactionTS, UserName, CustomerId, SiteId, AccountNumber, AccountPIN, LastName, FirstName, Status, Suspended, IncludeReleased, TokenCredentials, Nothing)
        End Sub
        
        ''' <summary>
        ''' Background form of GetAccountInformation. The result arrives only through
        ''' GetAccountInformationCompleted.
        ''' </summary>
        Public Overloads Sub GetAccountInformationAsync(ByVal SecToken As String, ByVal EndPoint As String, ByVal TransactionId As String, ByVal TransactionTS As Date, ByVal UserName As String, ByVal CustomerId As String, ByVal SiteId As String, ByVal AccountNumber As String, ByVal AccountPIN As String, ByVal LastName As String, ByVal FirstName As String, ByVal Status As String, ByVal Suspended As Boolean, ByVal IncludeReleased As Boolean, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            ' Checks whether this instance has already created its GetAccountInformation
            ' completion delegate.
            If (Me.GetAccountInformationOperationCompleted Is Nothing) Then
                ' Binds the handler once and stores the delegate.
                Me.GetAccountInformationOperationCompleted = AddressOf Me.OnGetAccountInformationOperationCompleted
            End If
            ' Starts the request, with completion posted to the synchronization context current at
            ' this call.
            Me.InvokeAsync("GetAccountInformation", New Object() {SecToken, EndPoint, TransactionId, TransactionTS, UserName, CustomerId, SiteId, AccountNumber, AccountPIN, LastName, FirstName, Status, Suspended, IncludeReleased, TokenCredentials}, Me.GetAccountInformationOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for GetAccountInformationAsync calls.
        ''' </summary>
        Private Sub OnGetAccountInformationOperationCompleted(ByVal arg As Object)
            ' Without subscribers, the completion is ignored.
            If (Not (Me.GetAccountInformationCompletedEvent) Is Nothing) Then
                ' Casts the posted argument to the base completion type.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises GetAccountInformationCompleted with typed arguments copied from the base
                ' results.
                RaiseEvent GetAccountInformationCompleted(Me, New GetAccountInformationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Cancels only the pending ...Async call started with this exact userState object. A
        ''' cancelled call still raises its ...Completed event, with Cancelled set to True.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Delegates to the base, which finds the pending call by the userState it was started
            ' with. Begin/End and blocking calls are not affected by this method.
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Decides whether an address counts as local for the default-credential rule. Examples:
        ''' host LOCALHOST on port 8080 gives True because the name is compared ignoring case; host
        ''' localhost on port 80 gives False because of the port; a numeric loopback host on port
        ''' 8080 gives False because only the host name is compared.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing returns False. The test against String.Empty is a reference comparison with
            ' that one instance.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                ' An absent address is never treated as local, so the constructor and the Url
                ' setter take their non-local paths for it.
                Return false
            End If
            ' A relative or malformed address makes the Uri constructor throw UriFormatException.
            ' That exception reaches the caller from the constructor or the Url setter.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Uri fills in the scheme's default port when none is written, so an https address
            ' without a port counts as 443 and falls below the threshold.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                ' Both conditions hold, so the address counts as local and default credentials may
                ' be turned on or off around it.
                Return true
            End If
            ' Any other host, or any port below 1024 on localhost, ends here as not local.
            Return false
        End Function
    End Class
    
End Namespace
