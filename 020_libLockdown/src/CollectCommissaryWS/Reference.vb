' Calls a remote SOAP web service over HTTP for commissary holds, settlements, receipt and credit
' uploads and invoice references. Each of its ten remote operations comes in three calling styles
' built on the base protocol class: a blocking call through Invoke, a Begin/End pair through
' BeginInvoke and EndInvoke, and an event style where an ...Async method starts the call and a
' matching ...Completed event reports the outcome. Every style packs the arguments into an object
' array in signature order and reads the typed reply from the first result slot. The event style
' keeps one lazily created callback field per operation, which routes completion into a private
' handler that raises the public event. A private flag couples the Url and UseDefaultCredentials
' properties, so default credentials switched on for a localhost endpoint are switched off again
' when the endpoint moves elsewhere, unless the caller chose them.
Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace CollectCommissaryWS
    
    ''' <summary>
    ''' The binding attribute fixes the binding name and the XML namespace that every request
    ''' element is qualified with, so both must match what the service expects. XmlInclude registers
    ''' CollectCommissaryResponse with the XML serializer, so that type can be written and read
    ''' wherever a value of a base type is declared. DebuggerStepThrough makes the debugger step
    ''' over these members rather than into them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="CollectCommissarySoap", [Namespace]:="http://deposits.alvoza.com/Services/CollectCommissary.asmx/"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(CollectCommissaryResponse))>  _
    Public Class CollectCommissary
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Completion delegate for TriggerHoldsAsync. It stays Nothing until the first such call
        ''' creates it, and every later call on this instance reuses it. The nine fields below
        ''' follow the same pattern, one per remote operation, and each points at its own private
        ''' On...OperationCompleted handler.
        ''' </summary>
        Private TriggerHoldsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetHoldBalancesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetSettleHoldFailuresOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SettleHoldsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetBatchStatusOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UploadCreditDataOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UploadReceiptDataOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UploadOnsiteInvoiceReferenceOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UploadOffsiteInvoiceReferenceOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ClearInvoiceReferenceOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True once the credential choice counts as deliberate. The UseDefaultCredentials setter
        ''' sets it, and so does the constructor whenever the starting Url is not local. The Url
        ''' setter may turn default credentials off only while it is False.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Starts with a fixed endpoint whose host is not localhost, so IsLocalFileSystemWebService
        ''' returns False, the Else branch runs and the flag becomes True. From then on, changing
        ''' Url leaves UseDefaultCredentials as it is. Callers that need a different endpoint assign
        ''' Url after construction.
        ''' </summary>
        Public Sub New()
            MyBase.New
            Me.Url = "https://test.deposits.alvoza.com/services_1/collectcommissary.asmx"
            ' For a localhost endpoint on port 1024 or above, the default credentials of the
            ' current security context are sent. The flag is left False so that a later move to a
            ' non-local Url can undo this automatic choice.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows the base Url so that changing the endpoint can also adjust credentials. Because
        ''' it shadows rather than overrides, code that holds this object through a base-class
        ''' reference sets the base Url directly and skips this logic.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' Default credentials are dropped only when all three conditions hold: the current
                ' Url is local, nobody set credentials explicitly, and the new value is not local.
                ' Example: after a start at a localhost endpoint on port 8080, assigning a remote
                ' https endpoint turns UseDefaultCredentials off, while assigning localhost on
                ' port 9000 keeps it on. The old Url is read before the assignment below.
                ' Reversing that order would test the new value both ways, and the condition could
                ' never hold.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property rather than Me.UseDefaultCredentials so the flag
                    ' stays False. Going through the shadowing setter would mark this automatic
                    ' change as explicit.
                    MyBase.UseDefaultCredentials = false
                End If
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Any assignment, True or False, marks the choice as explicit, after which the Url setter
        ''' never changes it. Like Url, this shadows the base property, so assignments made through
        ''' a base-class reference do not set the flag.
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
        ''' Raised when TriggerHoldsAsync completes, but only if at least one handler is attached at
        ''' that moment. Add handlers before starting the call, since an outcome that arrives with
        ''' no handler is discarded. The nine events below behave the same way for their own
        ''' operations.
        ''' </summary>
        Public Event TriggerHoldsCompleted As TriggerHoldsCompletedEventHandler
        
        Public Event GetHoldBalancesCompleted As GetHoldBalancesCompletedEventHandler
        
        Public Event GetSettleHoldFailuresCompleted As GetSettleHoldFailuresCompletedEventHandler
        
        Public Event SettleHoldsCompleted As SettleHoldsCompletedEventHandler
        
        Public Event GetBatchStatusCompleted As GetBatchStatusCompletedEventHandler
        
        Public Event UploadCreditDataCompleted As UploadCreditDataCompletedEventHandler
        
        Public Event UploadReceiptDataCompleted As UploadReceiptDataCompletedEventHandler
        
        Public Event UploadOnsiteInvoiceReferenceCompleted As UploadOnsiteInvoiceReferenceCompletedEventHandler
        
        Public Event UploadOffsiteInvoiceReferenceCompleted As UploadOffsiteInvoiceReferenceCompletedEventHandler
        
        Public Event ClearInvoiceReferenceCompleted As ClearInvoiceReferenceCompletedEventHandler
        
        ''' <summary>
        ''' Marks the call as document/literal with wrapped parameters. The request body is one
        ''' element named after the operation in the given namespace, with one child element per
        ''' parameter named after that parameter, and the SOAP action header carries the first
        ''' string. Renaming or reordering the parameters therefore changes the message that is
        ''' sent.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://deposits.alvoza.com/Services/CollectCommissary.asmx/TriggerHolds", RequestNamespace:="http://deposits.alvoza.com/Services/CollectCommissary.asmx/", ResponseNamespace:="http://deposits.alvoza.com/Services/CollectCommissary.asmx/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TriggerHolds(ByVal ApiKey As String, ByVal FacilityCode As String, ByVal InvoiceRef As System.Guid, ByVal ResidentsToPost() As System.Guid, ByVal AllEligibleResidentsForWebCommissary() As System.Guid, ByVal FacilityProductList() As CollectCommissaryProduct, ByVal TokenCredentials As AnswerComponents) As TriggerHoldsResponse
            ' Invoke serializes the array entries against this method's parameters by position,
            ' sends the request and blocks until the reply is parsed, so the array order must
            ' match the signature. A fault returned by the service surfaces here as an exception,
            ' not as a return value.
            Dim results() As Object = Me.Invoke("TriggerHolds", New Object() {ApiKey, FacilityCode, InvoiceRef, ResidentsToPost, AllEligibleResidentsForWebCommissary, FacilityProductList, TokenCredentials})
            ' Slot 0 holds the deserialized return value of the operation, converted to the
            ' declared reply type.
            Return CType(results(0),TriggerHoldsResponse)
        End Function
        
        ''' <summary>
        ''' Starts the same request without blocking and returns at once. The callback, if one is
        ''' given, runs when the reply or an error arrives, and asyncState is handed back through
        ''' the result's AsyncState. Pass the returned IAsyncResult to EndTriggerHolds to obtain the
        ''' reply.
        ''' </summary>
        Public Function BeginTriggerHolds(ByVal ApiKey As String, ByVal FacilityCode As String, ByVal InvoiceRef As System.Guid, ByVal ResidentsToPost() As System.Guid, ByVal AllEligibleResidentsForWebCommissary() As System.Guid, ByVal FacilityProductList() As CollectCommissaryProduct, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("TriggerHolds", New Object() {ApiKey, FacilityCode, InvoiceRef, ResidentsToPost, AllEligibleResidentsForWebCommissary, FacilityProductList, TokenCredentials}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Waits if the call is still running, then returns the reply. An error from the call,
        ''' including a service fault, is thrown here rather than from BeginTriggerHolds.
        ''' </summary>
        Public Function EndTriggerHolds(ByVal asyncResult As System.IAsyncResult) As TriggerHoldsResponse
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),TriggerHoldsResponse)
        End Function
        
        ''' <summary>
        ''' Overload that starts the call with no user state.
        ''' </summary>
        Public Overloads Sub TriggerHoldsAsync(ByVal ApiKey As String, ByVal FacilityCode As String, ByVal InvoiceRef As System.Guid, ByVal ResidentsToPost() As System.Guid, ByVal AllEligibleResidentsForWebCommissary() As System.Guid, ByVal FacilityProductList() As CollectCommissaryProduct, ByVal TokenCredentials As AnswerComponents)
            Me.TriggerHoldsAsync(ApiKey, FacilityCode, InvoiceRef, ResidentsToPost, AllEligibleResidentsForWebCommissary, FacilityProductList, TokenCredentials, Nothing)
        End Sub
        
        ''' <summary>
        ''' Creates the completion delegate on first use, then hands the request to InvokeAsync,
        ''' which returns at once. Completion is posted through the synchronization context current
        ''' when this method runs, so a call started on a UI thread raises TriggerHoldsCompleted on
        ''' that thread. userState travels unchanged to the event arguments and is the key
        ''' CancelAsync uses to find this call.
        ''' </summary>
        Public Overloads Sub TriggerHoldsAsync(ByVal ApiKey As String, ByVal FacilityCode As String, ByVal InvoiceRef As System.Guid, ByVal ResidentsToPost() As System.Guid, ByVal AllEligibleResidentsForWebCommissary() As System.Guid, ByVal FacilityProductList() As CollectCommissaryProduct, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            If (Me.TriggerHoldsOperationCompleted Is Nothing) Then
                Me.TriggerHoldsOperationCompleted = AddressOf Me.OnTriggerHoldsOperationCompleted
            End If
            Me.InvokeAsync("TriggerHolds", New Object() {ApiKey, FacilityCode, InvoiceRef, ResidentsToPost, AllEligibleResidentsForWebCommissary, FacilityProductList, TokenCredentials}, Me.TriggerHoldsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the base class's InvokeCompletedEventArgs, whose Results array holds the reply
        ''' at index 0 on success. It repackages Results, Error, Cancelled and UserState into the
        ''' typed arguments that handlers read. Success, failure and cancellation all take this same
        ''' path, so an error reaches handlers through Error rather than as a thrown exception.
        ''' </summary>
        Private Sub OnTriggerHoldsOperationCompleted(ByVal arg As Object)
            ' This is the backing delegate field that Visual Basic provides for the
            ' TriggerHoldsCompleted event. It is Nothing when no handler is attached; in that case
            ' nothing is raised and the outcome, including any error, goes unreported.
            If (Not (Me.TriggerHoldsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent TriggerHoldsCompleted(Me, New TriggerHoldsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same document/literal wrapped binding as TriggerHolds. This operation sends only the
        ''' key, facility code, invoice reference and credentials, the same four-argument shape that
        ''' GetSettleHoldFailures and GetBatchStatus use.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://deposits.alvoza.com/Services/CollectCommissary.asmx/GetHoldBalances", RequestNamespace:="http://deposits.alvoza.com/Services/CollectCommissary.asmx/", ResponseNamespace:="http://deposits.alvoza.com/Services/CollectCommissary.asmx/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetHoldBalances(ByVal ApiKey As String, ByVal FacilityCode As String, ByVal InvoiceRef As System.Guid, ByVal TokenCredentials As AnswerComponents) As GetHoldBalancesResponse
            ' InvoiceRef is a Guid, a value type, so it can never be Nothing and is always written
            ' into the request. Only the string and AnswerComponents arguments can be missing.
            Dim results() As Object = Me.Invoke("GetHoldBalances", New Object() {ApiKey, FacilityCode, InvoiceRef, TokenCredentials})
            Return CType(results(0),GetHoldBalancesResponse)
        End Function
        
        ''' <summary>
        ''' Begin half of the GetHoldBalances pair. End the IAsyncResult it returns with
        ''' EndGetHoldBalances, whose conversion expects a GetHoldBalancesResponse in the first
        ''' result slot.
        ''' </summary>
        Public Function BeginGetHoldBalances(ByVal ApiKey As String, ByVal FacilityCode As String, ByVal InvoiceRef As System.Guid, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetHoldBalances", New Object() {ApiKey, FacilityCode, InvoiceRef, TokenCredentials}, callback, asyncState)
        End Function
        
        Public Function EndGetHoldBalances(ByVal asyncResult As System.IAsyncResult) As GetHoldBalancesResponse
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),GetHoldBalancesResponse)
        End Function
        
        Public Overloads Sub GetHoldBalancesAsync(ByVal ApiKey As String, ByVal FacilityCode As String, ByVal InvoiceRef As System.Guid, ByVal TokenCredentials As AnswerComponents)
            Me.GetHoldBalancesAsync(ApiKey, FacilityCode, InvoiceRef, TokenCredentials, Nothing)
        End Sub
        
        ''' <summary>
        ''' Like every ...Async method here, it reuses one callback field per operation. Overlapping
        ''' calls on the same instance therefore share a handler and can be told apart only by the
        ''' userState each was started with.
        ''' </summary>
        Public Overloads Sub GetHoldBalancesAsync(ByVal ApiKey As String, ByVal FacilityCode As String, ByVal InvoiceRef As System.Guid, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            If (Me.GetHoldBalancesOperationCompleted Is Nothing) Then
                Me.GetHoldBalancesOperationCompleted = AddressOf Me.OnGetHoldBalancesOperationCompleted
            End If
            Me.InvokeAsync("GetHoldBalances", New Object() {ApiKey, FacilityCode, InvoiceRef, TokenCredentials}, Me.GetHoldBalancesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetHoldBalancesCompleted on the thread that InvokeAsync chose. The typed
        ''' arguments carry the reply as the first element of Results.
        ''' </summary>
        Private Sub OnGetHoldBalancesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetHoldBalancesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetHoldBalancesCompleted(Me, New GetHoldBalancesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://deposits.alvoza.com/Services/CollectCommissary.asmx/GetSettleHoldFailures", RequestNamespace:="http://deposits.alvoza.com/Services/CollectCommissary.asmx/", ResponseNamespace:="http://deposits.alvoza.com/Services/CollectCommissary.asmx/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetSettleHoldFailures(ByVal ApiKey As String, ByVal FacilityCode As String, ByVal InvoiceRef As System.Guid, ByVal TokenCredentials As AnswerComponents) As GetSettleHoldFailuresResponse
            ' The operation name passed to Invoke is how the base class finds this method and
            ' reads its SOAP attribute, so it must stay identical to the method name.
            Dim results() As Object = Me.Invoke("GetSettleHoldFailures", New Object() {ApiKey, FacilityCode, InvoiceRef, TokenCredentials})
            Return CType(results(0),GetSettleHoldFailuresResponse)
        End Function
        
        Public Function BeginGetSettleHoldFailures(ByVal ApiKey As String, ByVal FacilityCode As String, ByVal InvoiceRef As System.Guid, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetSettleHoldFailures", New Object() {ApiKey, FacilityCode, InvoiceRef, TokenCredentials}, callback, asyncState)
        End Function
        
        Public Function EndGetSettleHoldFailures(ByVal asyncResult As System.IAsyncResult) As GetSettleHoldFailuresResponse
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),GetSettleHoldFailuresResponse)
        End Function
        
        Public Overloads Sub GetSettleHoldFailuresAsync(ByVal ApiKey As String, ByVal FacilityCode As String, ByVal InvoiceRef As System.Guid, ByVal TokenCredentials As AnswerComponents)
            Me.GetSettleHoldFailuresAsync(ApiKey, FacilityCode, InvoiceRef, TokenCredentials, Nothing)
        End Sub
        
        Public Overloads Sub GetSettleHoldFailuresAsync(ByVal ApiKey As String, ByVal FacilityCode As String, ByVal InvoiceRef As System.Guid, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            If (Me.GetSettleHoldFailuresOperationCompleted Is Nothing) Then
                Me.GetSettleHoldFailuresOperationCompleted = AddressOf Me.OnGetSettleHoldFailuresOperationCompleted
            End If
            Me.InvokeAsync("GetSettleHoldFailures", New Object() {ApiKey, FacilityCode, InvoiceRef, TokenCredentials}, Me.GetSettleHoldFailuresOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Handler for GetSettleHoldFailuresAsync. The arguments it builds carry Cancelled as True
        ''' when the call was stopped through CancelAsync with the same userState.
        ''' </summary>
        Private Sub OnGetSettleHoldFailuresOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetSettleHoldFailuresCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetSettleHoldFailuresCompleted(Me, New GetSettleHoldFailuresCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Unlike the facility-scoped operations, this one sends a single SettleHoldsRequest object
        ''' between the key and the credentials. The layout of that part of the message comes from
        ''' the serialization of that type rather than from separate parameters.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://deposits.alvoza.com/Services/CollectCommissary.asmx/SettleHolds", RequestNamespace:="http://deposits.alvoza.com/Services/CollectCommissary.asmx/", ResponseNamespace:="http://deposits.alvoza.com/Services/CollectCommissary.asmx/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SettleHolds(ByVal ApiKey As String, ByVal Request As SettleHoldsRequest, ByVal TokenCredentials As AnswerComponents) As SettleHoldsResponse
            ' Three entries, matching ApiKey, Request and TokenCredentials in that order.
            Dim results() As Object = Me.Invoke("SettleHolds", New Object() {ApiKey, Request, TokenCredentials})
            Return CType(results(0),SettleHoldsResponse)
        End Function
        
        ''' <summary>
        ''' asyncState is not sent to the service. It only rides along in the IAsyncResult so that
        ''' the caller's callback can recognise the call.
        ''' </summary>
        Public Function BeginSettleHolds(ByVal ApiKey As String, ByVal Request As SettleHoldsRequest, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SettleHolds", New Object() {ApiKey, Request, TokenCredentials}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' When the callback given to BeginSettleHolds calls this method, the call has already
        ''' finished, so it returns without waiting.
        ''' </summary>
        Public Function EndSettleHolds(ByVal asyncResult As System.IAsyncResult) As SettleHoldsResponse
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),SettleHoldsResponse)
        End Function
        
        Public Overloads Sub SettleHoldsAsync(ByVal ApiKey As String, ByVal Request As SettleHoldsRequest, ByVal TokenCredentials As AnswerComponents)
            Me.SettleHoldsAsync(ApiKey, Request, TokenCredentials, Nothing)
        End Sub
        
        ''' <summary>
        ''' The event-style call returns nothing itself. The SettleHoldsResponse arrives only
        ''' through the SettleHoldsCompleted event arguments.
        ''' </summary>
        Public Overloads Sub SettleHoldsAsync(ByVal ApiKey As String, ByVal Request As SettleHoldsRequest, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            If (Me.SettleHoldsOperationCompleted Is Nothing) Then
                Me.SettleHoldsOperationCompleted = AddressOf Me.OnSettleHoldsOperationCompleted
            End If
            Me.InvokeAsync("SettleHolds", New Object() {ApiKey, Request, TokenCredentials}, Me.SettleHoldsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The cast of arg relies on InvokeAsync passing InvokeCompletedEventArgs to this delegate.
        ''' </summary>
        Private Sub OnSettleHoldsOperationCompleted(ByVal arg As Object)
            If (Not (Me.SettleHoldsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SettleHoldsCompleted(Me, New SettleHoldsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://deposits.alvoza.com/Services/CollectCommissary.asmx/GetBatchStatus", RequestNamespace:="http://deposits.alvoza.com/Services/CollectCommissary.asmx/", ResponseNamespace:="http://deposits.alvoza.com/Services/CollectCommissary.asmx/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetBatchStatus(ByVal ApiKey As String, ByVal FacilityCode As String, ByVal InvoiceRef As System.Guid, ByVal TokenCredentials As AnswerComponents) As GetBatchStatusResponse
            ' Same four-argument shape as GetHoldBalances; only the operation name and the reply
            ' type differ.
            Dim results() As Object = Me.Invoke("GetBatchStatus", New Object() {ApiKey, FacilityCode, InvoiceRef, TokenCredentials})
            Return CType(results(0),GetBatchStatusResponse)
        End Function
        
        Public Function BeginGetBatchStatus(ByVal ApiKey As String, ByVal FacilityCode As String, ByVal InvoiceRef As System.Guid, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetBatchStatus", New Object() {ApiKey, FacilityCode, InvoiceRef, TokenCredentials}, callback, asyncState)
        End Function
        
        Public Function EndGetBatchStatus(ByVal asyncResult As System.IAsyncResult) As GetBatchStatusResponse
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),GetBatchStatusResponse)
        End Function
        
        ''' <summary>
        ''' Overload without userState. Every call started this way carries the same Nothing state,
        ''' so CancelAsync cannot single out one of them.
        ''' </summary>
        Public Overloads Sub GetBatchStatusAsync(ByVal ApiKey As String, ByVal FacilityCode As String, ByVal InvoiceRef As System.Guid, ByVal TokenCredentials As AnswerComponents)
            Me.GetBatchStatusAsync(ApiKey, FacilityCode, InvoiceRef, TokenCredentials, Nothing)
        End Sub
        
        Public Overloads Sub GetBatchStatusAsync(ByVal ApiKey As String, ByVal FacilityCode As String, ByVal InvoiceRef As System.Guid, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            If (Me.GetBatchStatusOperationCompleted Is Nothing) Then
                Me.GetBatchStatusOperationCompleted = AddressOf Me.OnGetBatchStatusOperationCompleted
            End If
            Me.InvokeAsync("GetBatchStatus", New Object() {ApiKey, FacilityCode, InvoiceRef, TokenCredentials}, Me.GetBatchStatusOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetBatchStatusOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetBatchStatusCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetBatchStatusCompleted(Me, New GetBatchStatusCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes the same ReceiptData array type as UploadReceiptData, but without the
        ''' CurrentProducts list.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://deposits.alvoza.com/Services/CollectCommissary.asmx/UploadCreditData", RequestNamespace:="http://deposits.alvoza.com/Services/CollectCommissary.asmx/", ResponseNamespace:="http://deposits.alvoza.com/Services/CollectCommissary.asmx/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UploadCreditData(ByVal ApiKey As String, ByVal FacilityCode As String, ByVal InvoiceRef As System.Guid, ByVal ReceiptData() As ReceiptData, ByVal TokenCredentials As AnswerComponents) As UploadCreditDataResponse
            ' The ReceiptData argument shares its name with its element type; inside this method
            ' the name refers to the array parameter.
            Dim results() As Object = Me.Invoke("UploadCreditData", New Object() {ApiKey, FacilityCode, InvoiceRef, ReceiptData, TokenCredentials})
            Return CType(results(0),UploadCreditDataResponse)
        End Function
        
        Public Function BeginUploadCreditData(ByVal ApiKey As String, ByVal FacilityCode As String, ByVal InvoiceRef As System.Guid, ByVal ReceiptData() As ReceiptData, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("UploadCreditData", New Object() {ApiKey, FacilityCode, InvoiceRef, ReceiptData, TokenCredentials}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns UploadCreditDataResponse. A failure during the upload is thrown here, not from
        ''' BeginUploadCreditData.
        ''' </summary>
        Public Function EndUploadCreditData(ByVal asyncResult As System.IAsyncResult) As UploadCreditDataResponse
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),UploadCreditDataResponse)
        End Function
        
        Public Overloads Sub UploadCreditDataAsync(ByVal ApiKey As String, ByVal FacilityCode As String, ByVal InvoiceRef As System.Guid, ByVal ReceiptData() As ReceiptData, ByVal TokenCredentials As AnswerComponents)
            Me.UploadCreditDataAsync(ApiKey, FacilityCode, InvoiceRef, ReceiptData, TokenCredentials, Nothing)
        End Sub
        
        Public Overloads Sub UploadCreditDataAsync(ByVal ApiKey As String, ByVal FacilityCode As String, ByVal InvoiceRef As System.Guid, ByVal ReceiptData() As ReceiptData, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            If (Me.UploadCreditDataOperationCompleted Is Nothing) Then
                Me.UploadCreditDataOperationCompleted = AddressOf Me.OnUploadCreditDataOperationCompleted
            End If
            Me.InvokeAsync("UploadCreditData", New Object() {ApiKey, FacilityCode, InvoiceRef, ReceiptData, TokenCredentials}, Me.UploadCreditDataOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Handler for UploadCreditDataAsync. It raises UploadCreditDataCompleted only when a
        ''' handler is attached.
        ''' </summary>
        Private Sub OnUploadCreditDataOperationCompleted(ByVal arg As Object)
            If (Not (Me.UploadCreditDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UploadCreditDataCompleted(Me, New UploadCreditDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://deposits.alvoza.com/Services/CollectCommissary.asmx/UploadReceiptData", RequestNamespace:="http://deposits.alvoza.com/Services/CollectCommissary.asmx/", ResponseNamespace:="http://deposits.alvoza.com/Services/CollectCommissary.asmx/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UploadReceiptData(ByVal ApiKey As String, ByVal FacilityCode As String, ByVal InvoiceRef As System.Guid, ByVal ReceiptData() As ReceiptData, ByVal CurrentProducts() As String, ByVal TokenCredentials As AnswerComponents) As UploadReceiptDataResponse
            ' Six arguments. CurrentProducts sits between ReceiptData and TokenCredentials, and
            ' the array must keep it in that position to match the signature.
            Dim results() As Object = Me.Invoke("UploadReceiptData", New Object() {ApiKey, FacilityCode, InvoiceRef, ReceiptData, CurrentProducts, TokenCredentials})
            Return CType(results(0),UploadReceiptDataResponse)
        End Function
        
        ''' <summary>
        ''' Begin form of UploadReceiptData. It takes the same six values followed by the callback
        ''' and asyncState, which stay on the client.
        ''' </summary>
        Public Function BeginUploadReceiptData(ByVal ApiKey As String, ByVal FacilityCode As String, ByVal InvoiceRef As System.Guid, ByVal ReceiptData() As ReceiptData, ByVal CurrentProducts() As String, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("UploadReceiptData", New Object() {ApiKey, FacilityCode, InvoiceRef, ReceiptData, CurrentProducts, TokenCredentials}, callback, asyncState)
        End Function
        
        Public Function EndUploadReceiptData(ByVal asyncResult As System.IAsyncResult) As UploadReceiptDataResponse
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),UploadReceiptDataResponse)
        End Function
        
        Public Overloads Sub UploadReceiptDataAsync(ByVal ApiKey As String, ByVal FacilityCode As String, ByVal InvoiceRef As System.Guid, ByVal ReceiptData() As ReceiptData, ByVal CurrentProducts() As String, ByVal TokenCredentials As AnswerComponents)
            Me.UploadReceiptDataAsync(ApiKey, FacilityCode, InvoiceRef, ReceiptData, CurrentProducts, TokenCredentials, Nothing)
        End Sub
        
        ''' <summary>
        ''' The six values are sent as given; the callback field is created once and shared by every
        ''' UploadReceiptDataAsync call.
        ''' </summary>
        Public Overloads Sub UploadReceiptDataAsync(ByVal ApiKey As String, ByVal FacilityCode As String, ByVal InvoiceRef As System.Guid, ByVal ReceiptData() As ReceiptData, ByVal CurrentProducts() As String, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            If (Me.UploadReceiptDataOperationCompleted Is Nothing) Then
                Me.UploadReceiptDataOperationCompleted = AddressOf Me.OnUploadReceiptDataOperationCompleted
            End If
            Me.InvokeAsync("UploadReceiptData", New Object() {ApiKey, FacilityCode, InvoiceRef, ReceiptData, CurrentProducts, TokenCredentials}, Me.UploadReceiptDataOperationCompleted, userState)
        End Sub
        
        Private Sub OnUploadReceiptDataOperationCompleted(ByVal arg As Object)
            If (Not (Me.UploadReceiptDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UploadReceiptDataCompleted(Me, New UploadReceiptDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The action string is split across two lines and joined with &amp;. The joined constant
        ''' is one unbroken action ending in the operation name, so the split has no effect on the
        ''' header that is sent.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://deposits.alvoza.com/Services/CollectCommissary.asmx/UploadOnsiteInvoiceRefere"& _ 
            "nce", RequestNamespace:="http://deposits.alvoza.com/Services/CollectCommissary.asmx/", ResponseNamespace:="http://deposits.alvoza.com/Services/CollectCommissary.asmx/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UploadOnsiteInvoiceReference(ByVal ApiKey As String, ByVal LockdownReference As System.Guid, ByVal OnsiteReference As String, ByVal TokenCredentials As AnswerComponents) As UploadInvoiceReferenceResponse
            ' LockdownReference and OnsiteReference take the place of the facility code and
            ' invoice reference used by the earlier operations. The reply type is shared with
            ' UploadOffsiteInvoiceReference and ClearInvoiceReference.
            Dim results() As Object = Me.Invoke("UploadOnsiteInvoiceReference", New Object() {ApiKey, LockdownReference, OnsiteReference, TokenCredentials})
            Return CType(results(0),UploadInvoiceReferenceResponse)
        End Function
        
        ''' <summary>
        ''' Begin form of UploadOnsiteInvoiceReference. End it with EndUploadOnsiteInvoiceReference
        ''' to read the UploadInvoiceReferenceResponse.
        ''' </summary>
        Public Function BeginUploadOnsiteInvoiceReference(ByVal ApiKey As String, ByVal LockdownReference As System.Guid, ByVal OnsiteReference As String, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("UploadOnsiteInvoiceReference", New Object() {ApiKey, LockdownReference, OnsiteReference, TokenCredentials}, callback, asyncState)
        End Function
        
        Public Function EndUploadOnsiteInvoiceReference(ByVal asyncResult As System.IAsyncResult) As UploadInvoiceReferenceResponse
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),UploadInvoiceReferenceResponse)
        End Function
        
        Public Overloads Sub UploadOnsiteInvoiceReferenceAsync(ByVal ApiKey As String, ByVal LockdownReference As System.Guid, ByVal OnsiteReference As String, ByVal TokenCredentials As AnswerComponents)
            Me.UploadOnsiteInvoiceReferenceAsync(ApiKey, LockdownReference, OnsiteReference, TokenCredentials, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState here is what distinguishes this call in UploadOnsiteInvoiceReferenceCompleted
        ''' and in CancelAsync.
        ''' </summary>
        Public Overloads Sub UploadOnsiteInvoiceReferenceAsync(ByVal ApiKey As String, ByVal LockdownReference As System.Guid, ByVal OnsiteReference As String, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            If (Me.UploadOnsiteInvoiceReferenceOperationCompleted Is Nothing) Then
                Me.UploadOnsiteInvoiceReferenceOperationCompleted = AddressOf Me.OnUploadOnsiteInvoiceReferenceOperationCompleted
            End If
            Me.InvokeAsync("UploadOnsiteInvoiceReference", New Object() {ApiKey, LockdownReference, OnsiteReference, TokenCredentials}, Me.UploadOnsiteInvoiceReferenceOperationCompleted, userState)
        End Sub
        
        Private Sub OnUploadOnsiteInvoiceReferenceOperationCompleted(ByVal arg As Object)
            If (Not (Me.UploadOnsiteInvoiceReferenceCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UploadOnsiteInvoiceReferenceCompleted(Me, New UploadOnsiteInvoiceReferenceCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://deposits.alvoza.com/Services/CollectCommissary.asmx/UploadOffsiteInvoiceRefer"& _ 
            "ence", RequestNamespace:="http://deposits.alvoza.com/Services/CollectCommissary.asmx/", ResponseNamespace:="http://deposits.alvoza.com/Services/CollectCommissary.asmx/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UploadOffsiteInvoiceReference(ByVal ApiKey As String, ByVal LockdownReference As System.Guid, ByVal OffsiteReference As String, ByVal TokenCredentials As AnswerComponents) As UploadInvoiceReferenceResponse
            ' Mirrors UploadOnsiteInvoiceReference argument for argument. It differs only in the
            ' operation name and in the name of the string parameter, which becomes the element
            ' name in the request.
            Dim results() As Object = Me.Invoke("UploadOffsiteInvoiceReference", New Object() {ApiKey, LockdownReference, OffsiteReference, TokenCredentials})
            Return CType(results(0),UploadInvoiceReferenceResponse)
        End Function
        
        Public Function BeginUploadOffsiteInvoiceReference(ByVal ApiKey As String, ByVal LockdownReference As System.Guid, ByVal OffsiteReference As String, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("UploadOffsiteInvoiceReference", New Object() {ApiKey, LockdownReference, OffsiteReference, TokenCredentials}, callback, asyncState)
        End Function
        
        Public Function EndUploadOffsiteInvoiceReference(ByVal asyncResult As System.IAsyncResult) As UploadInvoiceReferenceResponse
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),UploadInvoiceReferenceResponse)
        End Function
        
        Public Overloads Sub UploadOffsiteInvoiceReferenceAsync(ByVal ApiKey As String, ByVal LockdownReference As System.Guid, ByVal OffsiteReference As String, ByVal TokenCredentials As AnswerComponents)
            Me.UploadOffsiteInvoiceReferenceAsync(ApiKey, LockdownReference, OffsiteReference, TokenCredentials, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the offsite upload in the event style. The result arrives through
        ''' UploadOffsiteInvoiceReferenceCompleted, not as a return value.
        ''' </summary>
        Public Overloads Sub UploadOffsiteInvoiceReferenceAsync(ByVal ApiKey As String, ByVal LockdownReference As System.Guid, ByVal OffsiteReference As String, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            If (Me.UploadOffsiteInvoiceReferenceOperationCompleted Is Nothing) Then
                Me.UploadOffsiteInvoiceReferenceOperationCompleted = AddressOf Me.OnUploadOffsiteInvoiceReferenceOperationCompleted
            End If
            Me.InvokeAsync("UploadOffsiteInvoiceReference", New Object() {ApiKey, LockdownReference, OffsiteReference, TokenCredentials}, Me.UploadOffsiteInvoiceReferenceOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The arguments for UploadOffsiteInvoiceReferenceCompleted are a different class from the
        ''' onsite ones, even though both replies are UploadInvoiceReferenceResponse.
        ''' </summary>
        Private Sub OnUploadOffsiteInvoiceReferenceOperationCompleted(ByVal arg As Object)
            If (Not (Me.UploadOffsiteInvoiceReferenceCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UploadOffsiteInvoiceReferenceCompleted(Me, New UploadOffsiteInvoiceReferenceCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://deposits.alvoza.com/Services/CollectCommissary.asmx/ClearInvoiceReference", RequestNamespace:="http://deposits.alvoza.com/Services/CollectCommissary.asmx/", ResponseNamespace:="http://deposits.alvoza.com/Services/CollectCommissary.asmx/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ClearInvoiceReference(ByVal ApiKey As String, ByVal LockdownReference As System.Guid, ByVal TokenCredentials As AnswerComponents) As UploadInvoiceReferenceResponse
            ' Sends only the key, the Guid and the credentials, and reads the same
            ' UploadInvoiceReferenceResponse type as the two upload calls.
            Dim results() As Object = Me.Invoke("ClearInvoiceReference", New Object() {ApiKey, LockdownReference, TokenCredentials})
            Return CType(results(0),UploadInvoiceReferenceResponse)
        End Function
        
        ''' <summary>
        ''' Begin form of ClearInvoiceReference; pair it with EndClearInvoiceReference.
        ''' </summary>
        Public Function BeginClearInvoiceReference(ByVal ApiKey As String, ByVal LockdownReference As System.Guid, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ClearInvoiceReference", New Object() {ApiKey, LockdownReference, TokenCredentials}, callback, asyncState)
        End Function
        
        Public Function EndClearInvoiceReference(ByVal asyncResult As System.IAsyncResult) As UploadInvoiceReferenceResponse
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),UploadInvoiceReferenceResponse)
        End Function
        
        Public Overloads Sub ClearInvoiceReferenceAsync(ByVal ApiKey As String, ByVal LockdownReference As System.Guid, ByVal TokenCredentials As AnswerComponents)
            Me.ClearInvoiceReferenceAsync(ApiKey, LockdownReference, TokenCredentials, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-style form of ClearInvoiceReference. It reports through
        ''' ClearInvoiceReferenceCompleted on the context captured when it was called.
        ''' </summary>
        Public Overloads Sub ClearInvoiceReferenceAsync(ByVal ApiKey As String, ByVal LockdownReference As System.Guid, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            If (Me.ClearInvoiceReferenceOperationCompleted Is Nothing) Then
                Me.ClearInvoiceReferenceOperationCompleted = AddressOf Me.OnClearInvoiceReferenceOperationCompleted
            End If
            Me.InvokeAsync("ClearInvoiceReference", New Object() {ApiKey, LockdownReference, TokenCredentials}, Me.ClearInvoiceReferenceOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Last of the ten completion handlers. Like the others, it does nothing when no handler is
        ''' attached.
        ''' </summary>
        Private Sub OnClearInvoiceReferenceOperationCompleted(ByVal arg As Object)
            If (Not (Me.ClearInvoiceReferenceCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ClearInvoiceReferenceCompleted(Me, New ClearInvoiceReferenceCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Cancels a pending call that one of the ...Async methods started with this same userState
        ''' object. That call's Completed event is then raised with Cancelled set.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' A missing URL is reported as not local without being parsed.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' Parsing needs an absolute URL. A relative or malformed string makes the Uri
            ' constructor throw UriFormatException, which then escapes from the Url setter.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
End Namespace
