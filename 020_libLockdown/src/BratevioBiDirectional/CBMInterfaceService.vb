' A SOAP client for five request/response operations (AccountInquiry, PostTransaction,
' MassPostTransaction, SynchronizeAccounts, SynchronizeAccountUpdates), each offered in three call
' styles. The first style is a blocking call through Invoke. The second is a Begin/End pair built
' on IAsyncResult. The third is an XxxAsync method whose completion runs a cached per-operation
' callback, which raises the matching XxxCompleted event. For the event style, handlers must be
' attached before the call completes, because the callback drops the outcome when nobody is
' subscribed. A shared flag links the shadowing Url and UseDefaultCredentials properties: default
' credentials that were switched on automatically for a localhost endpoint are switched off again
' when the endpoint moves elsewhere.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace BratevioBiDirectional
    
    ''' <summary>
    ''' The binding attribute names the SOAP binding and its definitions namespace; each operation's
    ''' request and response elements use a separate schemas namespace declared on the method
    ''' parameters and return values.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="CBMInterfaceSoap11", [Namespace]:="http://bratevio.net.cbm/CBMInterface/definitions")>  _
    Public Class CBMInterfaceService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Completion delegates, one per operation, start as Nothing; each is created on the first
        ''' XxxAsync call and reused for every later event-based call of that operation.
        ''' </summary>
        Private AccountInquiryOperationCompleted As System.Threading.SendOrPostCallback
        
        Private PostTransactionOperationCompleted As System.Threading.SendOrPostCallback
        
        Private MassPostTransactionOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SynchronizeAccountsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SynchronizeAccountUpdatesOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' False only while the constructor's automatic choice of default credentials for a local
        ''' URL is still in force; the Url setter reads it to decide whether that choice may be
        ''' undone.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        '''<remarks/>
        Public Sub New()
            ' MyBase.New runs first, so the base protocol is ready before the Url and credential
            ' properties below are set.
            MyBase.New
            ' This goes through the shadowing Url setter; the host here is not localhost, so the
            ' Else branch below runs and marks credentials as explicitly set.
            Me.Url = "http://cbm-qa.example:9020/cbminterface/CBMInterfaceService/"
            ' Local means host "localhost" on a port of 1024 or above; see
            ' IsLocalFileSystemWebService.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' Assigning through the shadowing property sets the flag to true as a side effect,
                ' which is why the next line must run afterwards to put it back to false.
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a non-local default endpoint the credential setting is treated as the
                ' caller's own, so later Url changes never alter it.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' The getter passes through to the base. The setter only adds the credential rollback
        ''' described on the flag above.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' MyBase.Url is read before the assignment at the end of the setter, so the test
                ' compares the old endpoint with the new value. Example: the old endpoint is
                ' localhost on port 8080 with the flag false, and the new one is a remote host;
                ' all three conditions hold and default credentials are turned off.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' This writes the base property directly rather than Me.UseDefaultCredentials,
                    ' so the flag stays false and an automatic choice is still recognised as
                    ' automatic.
                    MyBase.UseDefaultCredentials = false
                End If
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Any assignment by a caller, even of the current value, marks the setting as explicit,
        ''' and from then on Url changes no longer touch it.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                ' Value first, then the flag; the constructor relies on this order when it resets
                ' the flag right after assigning.
                MyBase.UseDefaultCredentials = value
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        '''<remarks/>
        Public Event AccountInquiryCompleted As AccountInquiryCompletedEventHandler
        
        '''<remarks/>
        Public Event PostTransactionCompleted As PostTransactionCompletedEventHandler
        
        '''<remarks/>
        Public Event MassPostTransactionCompleted As MassPostTransactionCompletedEventHandler
        
        '''<remarks/>
        Public Event SynchronizeAccountsCompleted As SynchronizeAccountsCompletedEventHandler
        
        '''<remarks/>
        Public Event SynchronizeAccountUpdatesCompleted As SynchronizeAccountUpdatesCompletedEventHandler
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function AccountInquiry(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://bratevio.net.cbm/CBMInterface/schemas")> ByVal AccountInquiryRequest As AccountInquiryRequest) As <System.Xml.Serialization.XmlElementAttribute("AccountInquiryResponse", [Namespace]:="http://bratevio.net.cbm/CBMInterface/schemas")> AccountInquiryResponse
            ' Invoke serialises the request as the single body element (Bare style) and blocks
            ' until the reply arrives; results(0) holds the deserialised response element, and
            ' SOAP faults or transport errors surface as exceptions here.
            Dim results() As Object = Me.Invoke("AccountInquiry", New Object() {AccountInquiryRequest})
            Return CType(results(0),AccountInquiryResponse)
        End Function
        
        '''<remarks/>
        Public Function BeginAccountInquiry(ByVal AccountInquiryRequest As AccountInquiryRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the same call without blocking; the callback and asyncState are handed
            ' straight to the base class and come back on the IAsyncResult.
            Return Me.BeginInvoke("AccountInquiry", New Object() {AccountInquiryRequest}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndAccountInquiry(ByVal asyncResult As System.IAsyncResult) As AccountInquiryResponse
            ' Must receive the IAsyncResult returned by BeginAccountInquiry; EndInvoke waits for
            ' completion if needed and throws any failure of the call before the cast.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),AccountInquiryResponse)
        End Function
        
        '''<remarks/>
        Public Overloads Sub AccountInquiryAsync(ByVal AccountInquiryRequest As AccountInquiryRequest)
            ' Passing Nothing as userState means the call cannot be singled out later through
            ' CancelAsync.
            Me.AccountInquiryAsync(AccountInquiryRequest, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub AccountInquiryAsync(ByVal AccountInquiryRequest As AccountInquiryRequest, ByVal userState As Object)
            ' The delegate is created once per client instance and reused, so repeated calls do
            ' not allocate a new callback.
            If (Me.AccountInquiryOperationCompleted Is Nothing) Then
                Me.AccountInquiryOperationCompleted = AddressOf Me.OnAccountInquiryOperationCompleted
            End If
            ' The base class runs the cached callback when the call finishes, carrying the
            ' results, error, cancellation flag and userState in an InvokeCompletedEventArgs.
            Me.InvokeAsync("AccountInquiry", New Object() {AccountInquiryRequest}, Me.AccountInquiryOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the InvokeCompletedEventArgs from the base class and republishes them as the
        ''' operation's typed completion event.
        ''' </summary>
        Private Sub OnAccountInquiryOperationCompleted(ByVal arg As Object)
            ' AccountInquiryCompletedEvent is the event's hidden backing field; when nothing is
            ' subscribed the check fails and the outcome, including any error, is discarded
            ' without notice.
            If (Not (Me.AccountInquiryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The raw Results array is passed along unchanged; turning it into a typed
                ' response is left to the event-args class.
                RaiseEvent AccountInquiryCompleted(Me, New AccountInquiryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function PostTransaction(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://bratevio.net.cbm/CBMInterface/schemas")> ByVal PostTransactionRequest As PostTransactionRequest) As <System.Xml.Serialization.XmlElementAttribute("PostTransactionResponse", [Namespace]:="http://bratevio.net.cbm/CBMInterface/schemas")> PostTransactionResponse
            ' Same blocking pattern as AccountInquiry; the response is the first and only element
            ' of the returned array.
            Dim results() As Object = Me.Invoke("PostTransaction", New Object() {PostTransactionRequest})
            Return CType(results(0),PostTransactionResponse)
        End Function
        
        '''<remarks/>
        Public Function BeginPostTransaction(ByVal PostTransactionRequest As PostTransactionRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The IAsyncResult returned here is the one EndPostTransaction expects.
            Return Me.BeginInvoke("PostTransaction", New Object() {PostTransactionRequest}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndPostTransaction(ByVal asyncResult As System.IAsyncResult) As PostTransactionResponse
            ' Throws any error from the call before casting the single result.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),PostTransactionResponse)
        End Function
        
        '''<remarks/>
        Public Overloads Sub PostTransactionAsync(ByVal PostTransactionRequest As PostTransactionRequest)
            ' Forwards with no userState, so this call cannot be targeted by CancelAsync.
            Me.PostTransactionAsync(PostTransactionRequest, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub PostTransactionAsync(ByVal PostTransactionRequest As PostTransactionRequest, ByVal userState As Object)
            ' Built on first use and cached for all later PostTransaction calls on this instance.
            If (Me.PostTransactionOperationCompleted Is Nothing) Then
                Me.PostTransactionOperationCompleted = AddressOf Me.OnPostTransactionOperationCompleted
            End If
            ' Completion is reported through OnPostTransactionOperationCompleted with the given
            ' userState.
            Me.InvokeAsync("PostTransaction", New Object() {PostTransactionRequest}, Me.PostTransactionOperationCompleted, userState)
        End Sub
        
        Private Sub OnPostTransactionOperationCompleted(ByVal arg As Object)
            ' With no subscribers the completion, including any failure, is dropped.
            If (Not (Me.PostTransactionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, error, cancellation flag and userState are copied into the typed args
                ' for handlers.
                RaiseEvent PostTransactionCompleted(Me, New PostTransactionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function MassPostTransaction(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://bratevio.net.cbm/CBMInterface/schemas")> ByVal MassPostTransactionRequest As MassPostTransactionRequest) As <System.Xml.Serialization.XmlElementAttribute("MassPostTransactionResponse", [Namespace]:="http://bratevio.net.cbm/CBMInterface/schemas")> MassPostTransactionResponse
            ' Blocking call; only results(0) is used as the MassPostTransaction response.
            Dim results() As Object = Me.Invoke("MassPostTransaction", New Object() {MassPostTransactionRequest})
            Return CType(results(0),MassPostTransactionResponse)
        End Function
        
        '''<remarks/>
        Public Function BeginMassPostTransaction(ByVal MassPostTransactionRequest As MassPostTransactionRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Pairs with EndMassPostTransaction, which must receive this IAsyncResult.
            Return Me.BeginInvoke("MassPostTransaction", New Object() {MassPostTransactionRequest}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndMassPostTransaction(ByVal asyncResult As System.IAsyncResult) As MassPostTransactionResponse
            ' Completes the Begin call; failures are thrown here rather than returned.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),MassPostTransactionResponse)
        End Function
        
        '''<remarks/>
        Public Overloads Sub MassPostTransactionAsync(ByVal MassPostTransactionRequest As MassPostTransactionRequest)
            ' Delegates to the overload below with a Nothing userState.
            Me.MassPostTransactionAsync(MassPostTransactionRequest, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub MassPostTransactionAsync(ByVal MassPostTransactionRequest As MassPostTransactionRequest, ByVal userState As Object)
            ' Cached completion delegate, created once per instance.
            If (Me.MassPostTransactionOperationCompleted Is Nothing) Then
                Me.MassPostTransactionOperationCompleted = AddressOf Me.OnMassPostTransactionOperationCompleted
            End If
            ' The outcome arrives later through OnMassPostTransactionOperationCompleted.
            Me.InvokeAsync("MassPostTransaction", New Object() {MassPostTransactionRequest}, Me.MassPostTransactionOperationCompleted, userState)
        End Sub
        
        Private Sub OnMassPostTransactionOperationCompleted(ByVal arg As Object)
            ' Nothing is raised unless a handler is attached, so the outcome is otherwise lost.
            If (Not (Me.MassPostTransactionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the base outcome unchanged into the typed event args.
                RaiseEvent MassPostTransactionCompleted(Me, New MassPostTransactionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function SynchronizeAccounts(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://bratevio.net.cbm/CBMInterface/schemas")> ByVal SynchronizeAccountsRequest As SynchronizeAccountsRequest) As <System.Xml.Serialization.XmlElementAttribute("SynchronizeAccountsResponse", [Namespace]:="http://bratevio.net.cbm/CBMInterface/schemas")> SynchronizeAccountsResponse
            ' Blocking call; the single returned element is the SynchronizeAccounts response.
            Dim results() As Object = Me.Invoke("SynchronizeAccounts", New Object() {SynchronizeAccountsRequest})
            Return CType(results(0),SynchronizeAccountsResponse)
        End Function
        
        '''<remarks/>
        Public Function BeginSynchronizeAccounts(ByVal SynchronizeAccountsRequest As SynchronizeAccountsRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Async start; the matching End call finishes it.
            Return Me.BeginInvoke("SynchronizeAccounts", New Object() {SynchronizeAccountsRequest}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSynchronizeAccounts(ByVal asyncResult As System.IAsyncResult) As SynchronizeAccountsResponse
            ' Blocks until the Begin call completes and throws its error, if any.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),SynchronizeAccountsResponse)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SynchronizeAccountsAsync(ByVal SynchronizeAccountsRequest As SynchronizeAccountsRequest)
            ' No userState is supplied, so this call cannot be cancelled individually.
            Me.SynchronizeAccountsAsync(SynchronizeAccountsRequest, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SynchronizeAccountsAsync(ByVal SynchronizeAccountsRequest As SynchronizeAccountsRequest, ByVal userState As Object)
            ' Lazy creation of the shared completion delegate for this operation.
            If (Me.SynchronizeAccountsOperationCompleted Is Nothing) Then
                Me.SynchronizeAccountsOperationCompleted = AddressOf Me.OnSynchronizeAccountsOperationCompleted
            End If
            ' Completion flows to OnSynchronizeAccountsOperationCompleted.
            Me.InvokeAsync("SynchronizeAccounts", New Object() {SynchronizeAccountsRequest}, Me.SynchronizeAccountsOperationCompleted, userState)
        End Sub
        
        Private Sub OnSynchronizeAccountsOperationCompleted(ByVal arg As Object)
            ' Skips raising the event when nobody listens, discarding the result.
            If (Not (Me.SynchronizeAccountsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Typed args carry the raw results plus error, cancellation and userState.
                RaiseEvent SynchronizeAccountsCompleted(Me, New SynchronizeAccountsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function SynchronizeAccountUpdates(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://bratevio.net.cbm/CBMInterface/schemas")> ByVal SynchronizeAccountUpdatesRequest As SynchronizeAccountUpdatesRequest) As <System.Xml.Serialization.XmlElementAttribute("SynchronizeAccountUpdatesResponse", [Namespace]:="http://bratevio.net.cbm/CBMInterface/schemas")> SynchronizeAccountUpdatesResponse
            ' Blocking call; results(0) is the SynchronizeAccountUpdates response.
            Dim results() As Object = Me.Invoke("SynchronizeAccountUpdates", New Object() {SynchronizeAccountUpdatesRequest})
            Return CType(results(0),SynchronizeAccountUpdatesResponse)
        End Function
        
        '''<remarks/>
        Public Function BeginSynchronizeAccountUpdates(ByVal SynchronizeAccountUpdatesRequest As SynchronizeAccountUpdatesRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Returns the handle that EndSynchronizeAccountUpdates needs.
            Return Me.BeginInvoke("SynchronizeAccountUpdates", New Object() {SynchronizeAccountUpdatesRequest}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSynchronizeAccountUpdates(ByVal asyncResult As System.IAsyncResult) As SynchronizeAccountUpdatesResponse
            ' Waits for completion and throws the call's error, if any, before the cast.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),SynchronizeAccountUpdatesResponse)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SynchronizeAccountUpdatesAsync(ByVal SynchronizeAccountUpdatesRequest As SynchronizeAccountUpdatesRequest)
            ' Forwards with a Nothing userState.
            Me.SynchronizeAccountUpdatesAsync(SynchronizeAccountUpdatesRequest, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SynchronizeAccountUpdatesAsync(ByVal SynchronizeAccountUpdatesRequest As SynchronizeAccountUpdatesRequest, ByVal userState As Object)
            ' Delegate created once and reused by every later call of this operation.
            If (Me.SynchronizeAccountUpdatesOperationCompleted Is Nothing) Then
                Me.SynchronizeAccountUpdatesOperationCompleted = AddressOf Me.OnSynchronizeAccountUpdatesOperationCompleted
            End If
            ' Completion is routed to OnSynchronizeAccountUpdatesOperationCompleted.
            Me.InvokeAsync("SynchronizeAccountUpdates", New Object() {SynchronizeAccountUpdatesRequest}, Me.SynchronizeAccountUpdatesOperationCompleted, userState)
        End Sub
        
        Private Sub OnSynchronizeAccountUpdatesOperationCompleted(ByVal arg As Object)
            ' With no subscribers the outcome of the call is discarded.
            If (Not (Me.SynchronizeAccountUpdatesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Copies the base outcome into the typed event args.
                RaiseEvent SynchronizeAccountUpdatesCompleted(Me, New SynchronizeAccountUpdatesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Cancels the pending event-based call whose userState matches the argument; calls
            ' started with a Nothing userState cannot be picked out this way.
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Returns true only when the host is literally "localhost", compared case-insensitively,
        ''' and the port is 1024 or higher. Example: localhost on port 8080 gives true; localhost on
        ''' the default HTTP port 80 gives false; a numeric loopback host gives false because only
        ''' the host name is compared.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing and String.Empty return false before parsing, since the Uri constructor
            ' would throw on them.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' A relative or malformed string makes the Uri constructor throw, and the exception
            ' propagates to the caller of Url or the constructor.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
End Namespace
