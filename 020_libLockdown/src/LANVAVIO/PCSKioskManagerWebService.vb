' Wraps a remote SOAP account service in a client proxy that offers ten account operations:
' reading an account and its transactions, opening, closing, depositing, refunding, renaming,
' changing its id, status or PIN. Each operation comes in three calling styles: a blocking call, a
' Begin/End pair built on IAsyncResult, and an event-based *Async call whose outcome arrives
' through a matching *Completed event. All three styles pass the request object to the base
' SoapHttpClientProtocol under the operation's name and cast the first returned value to that
' operation's reply type. The Url and UseDefaultCredentials properties share one flag, so that
' default credentials sent to a localhost endpoint on a high port are dropped when the URL moves
' elsewhere, unless a caller chose them explicitly.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace LANVAVIO
    
    ''' <summary>
    ''' The binding attribute ties every operation to the SOAP 1.1 binding and namespace named here.
    ''' Serialization, the HTTP exchange and fault handling all come from SoapHttpClientProtocol.
    ''' The attributes on each operation method only steer how that base class builds the message.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="PCSKioskManagerWebServiceSOAP11Binding", [Namespace]:="http://www.pcstelcom.com/kioskmanager/")>  _
    Public Class PCSKioskManagerWebService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Cached completion callback for GetAccountTransactionsAsync. It stays Nothing until the
        ''' first async call, which creates it. Later calls reuse the same delegate instead of
        ''' allocating a new one.
        ''' </summary>
        Private GetAccountTransactionsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UpdateAccountIdOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UpdateAccountStatusOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RefundAccountOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UpdateAccountNameOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DepositAccountOperationCompleted As System.Threading.SendOrPostCallback
        
        Private OpenAccountOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetAccountOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CloseAccountOperationCompleted As System.Threading.SendOrPostCallback
        
        Private PINChangeOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Records whether UseDefaultCredentials is a deliberate choice. The constructor sets it to
        ''' True for a non-local endpoint, and the UseDefaultCredentials setter always sets it to
        ''' True. It is left False only when the constructor itself enabled default credentials for
        ''' a local endpoint. Only in that case may the Url setter later turn those credentials off.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Sets the endpoint first and then decides about default credentials from that endpoint.
        ''' The Url setter reads useDefaultCredentialsSetExplicitly, so the two steps depend on each
        ''' other's order.
        ''' </summary>
        Public Sub New()
            MyBase.New
            ' This assignment goes through the shadowed Url setter below rather than straight to
            ' the base property. The setter's reset test reads the flag, which is still False
            ' here, so the test relies on the base URL not counting as local at this point.
            Me.Url = "https://ws.pcstelcom.com:80/axis2/services/PCSKioskManagerWebService"
            ' The fixed endpoint does not name localhost, so with this address the Else branch
            ' runs and the flag becomes True. The If branch matters only if the address is changed
            ' to a localhost URL on a port of 1024 or higher.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' Treating a remote endpoint's credential setting as explicit means the Url setter
                ' will never switch default credentials off later for this instance.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Declared Shadows, not Overrides. Code that sets Url through a SoapHttpClientProtocol or
        ''' other base-type reference reaches MyBase.Url directly and skips the credential reset
        ''' below.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly so the explicit flag stays False. If the
                    ' URL later returns to a local address, the credentials are not turned back on
                    ' automatically.
                    MyBase.UseDefaultCredentials = false
                End If
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Also Shadows. Setting the property through a base-type reference changes the credentials
        ''' but does not mark them as explicit, so a later Url change on this class may still clear
        ''' them.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Once any caller sets this property, the Url setter no longer touches credentials
                ' for the rest of this instance's life.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Raised only for calls started through GetAccountTransactionsAsync. The blocking call and
        ''' the Begin/End pair never raise it.
        ''' </summary>
        Public Event GetAccountTransactionsCompleted As GetAccountTransactionsCompletedEventHandler
        
        Public Event UpdateAccountIdCompleted As UpdateAccountIdCompletedEventHandler
        
        Public Event UpdateAccountStatusCompleted As UpdateAccountStatusCompletedEventHandler
        
        Public Event RefundAccountCompleted As RefundAccountCompletedEventHandler
        
        Public Event UpdateAccountNameCompleted As UpdateAccountNameCompletedEventHandler
        
        Public Event DepositAccountCompleted As DepositAccountCompletedEventHandler
        
        Public Event OpenAccountCompleted As OpenAccountCompletedEventHandler
        
        Public Event GetAccountCompleted As GetAccountCompletedEventHandler
        
        Public Event CloseAccountCompleted As CloseAccountCompletedEventHandler
        
        Public Event PINChangeCompleted As PINChangeCompletedEventHandler
        
        ''' <summary>
        ''' The operation name passed to Invoke must match this method's name. Invoke finds this
        ''' method's SOAP attributes by that name, so renaming one without the other breaks the
        ''' call. Because the parameter style is Bare, the request object itself is serialized as
        ''' the body element. The reply is read from an element named getAccountTransactionsReply.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("urn:GetAccountTransactions", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function GetAccountTransactions(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.pcstelcom.com/kioskmanager/xsd")> ByVal getAccountTransactionsRequest As GetAccountTransactions) As <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.pcstelcom.com/kioskmanager/xsd", ElementName:="getAccountTransactionsReply")> GetAccountTransactionsResult
            ' The argument array holds exactly one element, in the parameter order of this method.
            ' A SOAP fault returned by the service surfaces here as an exception instead of a
            ' result.
            Dim results() As Object = Me.Invoke("GetAccountTransactions", New Object() {getAccountTransactionsRequest})
            ' results(0) is the deserialized reply element; with Bare style there is no other
            ' return slot.
            Return CType(results(0),GetAccountTransactionsResult)
        End Function
        
        ''' <summary>
        ''' Starts the same request without blocking. The returned IAsyncResult, also handed to
        ''' callback, must be passed to EndGetAccountTransactions to obtain the reply.
        ''' </summary>
        Public Function BeginGetAccountTransactions(ByVal getAccountTransactionsRequest As GetAccountTransactions, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetAccountTransactions", New Object() {getAccountTransactionsRequest}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Waits for the request started by BeginGetAccountTransactions if it is still running. Any
        ''' transport error or SOAP fault from that request is rethrown here rather than in the
        ''' Begin call.
        ''' </summary>
        Public Function EndGetAccountTransactions(ByVal asyncResult As System.IAsyncResult) As GetAccountTransactionsResult
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),GetAccountTransactionsResult)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as user state, so the completed event carries no caller token.
        ''' </summary>
        Public Overloads Sub GetAccountTransactionsAsync(ByVal getAccountTransactionsRequest As GetAccountTransactions)
            Me.GetAccountTransactionsAsync(getAccountTransactionsRequest, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState is handed back unchanged in the completed event. It is also the key that
        ''' CancelAsync uses to find this call.
        ''' </summary>
        Public Overloads Sub GetAccountTransactionsAsync(ByVal getAccountTransactionsRequest As GetAccountTransactions, ByVal userState As Object)
            ' The delegate is created lazily and kept in the field so repeated calls reuse one
            ' callback instance.
            If (Me.GetAccountTransactionsOperationCompleted Is Nothing) Then
                Me.GetAccountTransactionsOperationCompleted = AddressOf Me.OnGetAccountTransactionsOperationCompleted
            End If
            ' InvokeAsync returns at once. When the request ends, the base class invokes the
            ' cached callback through the synchronization context captured when the call began, so
            ' event handlers run there, for example on a UI thread.
            Me.InvokeAsync("GetAccountTransactions", New Object() {getAccountTransactionsRequest}, Me.GetAccountTransactionsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Bridges the base class's completion callback to the public event. arg is the
        ''' InvokeCompletedEventArgs that the base class produced.
        ''' </summary>
        Private Sub OnGetAccountTransactionsOperationCompleted(ByVal arg As Object)
            ' GetAccountTransactionsCompletedEvent is the hidden delegate field that Visual Basic
            ' creates for the event. When no handler is attached, the result is dropped and no
            ' event arguments are built.
            If (Not (Me.GetAccountTransactionsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, error, cancellation and user state are copied into the
                ' operation-specific arguments. A failed or cancelled call still raises the event,
                ' with Error or Cancelled set instead of a usable result.
                RaiseEvent GetAccountTransactionsCompleted(Me, New GetAccountTransactionsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Operation and SOAP action UpdateAccountId. The request is serialized as the body
        ''' element, and the reply element is updateAccountIdReply. The string passed to Invoke must
        ''' keep matching this method's name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("urn:UpdateAccountId", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function UpdateAccountId(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.pcstelcom.com/kioskmanager/xsd")> ByVal updateAccountIdRequest As UpdateAccountId) As <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.pcstelcom.com/kioskmanager/xsd", ElementName:="updateAccountIdReply")> UpdateAccountIdResult
            ' One request object goes in; a SOAP fault comes back as an exception thrown from
            ' Invoke.
            Dim results() As Object = Me.Invoke("UpdateAccountId", New Object() {updateAccountIdRequest})
            Return CType(results(0),UpdateAccountIdResult)
        End Function
        
        Public Function BeginUpdateAccountId(ByVal updateAccountIdRequest As UpdateAccountId, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("UpdateAccountId", New Object() {updateAccountIdRequest}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes a call from BeginUpdateAccountId and rethrows any failure that happened while
        ''' it was in flight.
        ''' </summary>
        Public Function EndUpdateAccountId(ByVal asyncResult As System.IAsyncResult) As UpdateAccountIdResult
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),UpdateAccountIdResult)
        End Function
        
        Public Overloads Sub UpdateAccountIdAsync(ByVal updateAccountIdRequest As UpdateAccountId)
            Me.UpdateAccountIdAsync(updateAccountIdRequest, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same lazy callback setup as the other *Async methods. The user state is both returned in
        ''' UpdateAccountIdCompleted and used as the cancellation key.
        ''' </summary>
        Public Overloads Sub UpdateAccountIdAsync(ByVal updateAccountIdRequest As UpdateAccountId, ByVal userState As Object)
            If (Me.UpdateAccountIdOperationCompleted Is Nothing) Then
                Me.UpdateAccountIdOperationCompleted = AddressOf Me.OnUpdateAccountIdOperationCompleted
            End If
            Me.InvokeAsync("UpdateAccountId", New Object() {updateAccountIdRequest}, Me.UpdateAccountIdOperationCompleted, userState)
        End Sub
        
        Private Sub OnUpdateAccountIdOperationCompleted(ByVal arg As Object)
            ' Skips building event arguments when nothing is subscribed to
            ' UpdateAccountIdCompleted.
            If (Not (Me.UpdateAccountIdCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UpdateAccountIdCompleted(Me, New UpdateAccountIdCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' SOAP action UpdateAccountStatus. The reply is read from the updateAccountStatusReply
        ''' element and cast to UpdateAccountStatusResult.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("urn:UpdateAccountStatus", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function UpdateAccountStatus(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.pcstelcom.com/kioskmanager/xsd")> ByVal updateAccountStatusRequest As UpdateAccountStatus) As <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.pcstelcom.com/kioskmanager/xsd", ElementName:="updateAccountStatusReply")> UpdateAccountStatusResult
            Dim results() As Object = Me.Invoke("UpdateAccountStatus", New Object() {updateAccountStatusRequest})
            Return CType(results(0),UpdateAccountStatusResult)
        End Function
        
        ''' <summary>
        ''' The callback and asyncState are passed through untouched; asyncState comes back as the
        ''' AsyncState of the returned IAsyncResult.
        ''' </summary>
        Public Function BeginUpdateAccountStatus(ByVal updateAccountStatusRequest As UpdateAccountStatus, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("UpdateAccountStatus", New Object() {updateAccountStatusRequest}, callback, asyncState)
        End Function
        
        Public Function EndUpdateAccountStatus(ByVal asyncResult As System.IAsyncResult) As UpdateAccountStatusResult
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),UpdateAccountStatusResult)
        End Function
        
        Public Overloads Sub UpdateAccountStatusAsync(ByVal updateAccountStatusRequest As UpdateAccountStatus)
            Me.UpdateAccountStatusAsync(updateAccountStatusRequest, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts UpdateAccountStatus in the event-based style. The outcome is delivered only
        ''' through UpdateAccountStatusCompleted.
        ''' </summary>
        Public Overloads Sub UpdateAccountStatusAsync(ByVal updateAccountStatusRequest As UpdateAccountStatus, ByVal userState As Object)
            If (Me.UpdateAccountStatusOperationCompleted Is Nothing) Then
                Me.UpdateAccountStatusOperationCompleted = AddressOf Me.OnUpdateAccountStatusOperationCompleted
            End If
            Me.InvokeAsync("UpdateAccountStatus", New Object() {updateAccountStatusRequest}, Me.UpdateAccountStatusOperationCompleted, userState)
        End Sub
        
        Private Sub OnUpdateAccountStatusOperationCompleted(ByVal arg As Object)
            ' Events with no subscribers produce no work; the outcome of the call is then
            ' discarded.
            If (Not (Me.UpdateAccountStatusCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UpdateAccountStatusCompleted(Me, New UpdateAccountStatusCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' SOAP action RefundAccount. The request is sent as the bare body element and the reply
        ''' element is refundAccountReply.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("urn:RefundAccount", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function RefundAccount(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.pcstelcom.com/kioskmanager/xsd")> ByVal refundAccountRequest As RefundAccount) As <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.pcstelcom.com/kioskmanager/xsd", ElementName:="refundAccountReply")> RefundAccountResult
            ' The operation name string is how the base class links this call to the attributes
            ' above, so it has to match the method name exactly.
            Dim results() As Object = Me.Invoke("RefundAccount", New Object() {refundAccountRequest})
            Return CType(results(0),RefundAccountResult)
        End Function
        
        Public Function BeginRefundAccount(ByVal refundAccountRequest As RefundAccount, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("RefundAccount", New Object() {refundAccountRequest}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Blocks until the refund request started by BeginRefundAccount finishes, then returns its
        ''' reply or throws its error.
        ''' </summary>
        Public Function EndRefundAccount(ByVal asyncResult As System.IAsyncResult) As RefundAccountResult
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),RefundAccountResult)
        End Function
        
        Public Overloads Sub RefundAccountAsync(ByVal refundAccountRequest As RefundAccount)
            Me.RefundAccountAsync(refundAccountRequest, Nothing)
        End Sub
        
        ''' <summary>
        ''' The first call wires OnRefundAccountOperationCompleted into the cached field. Every
        ''' later call passes that same delegate to InvokeAsync.
        ''' </summary>
        Public Overloads Sub RefundAccountAsync(ByVal refundAccountRequest As RefundAccount, ByVal userState As Object)
            If (Me.RefundAccountOperationCompleted Is Nothing) Then
                Me.RefundAccountOperationCompleted = AddressOf Me.OnRefundAccountOperationCompleted
            End If
            Me.InvokeAsync("RefundAccount", New Object() {refundAccountRequest}, Me.RefundAccountOperationCompleted, userState)
        End Sub
        
        Private Sub OnRefundAccountOperationCompleted(ByVal arg As Object)
            If (Not (Me.RefundAccountCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The arguments are built from the base class's results array, with the original
                ' user state included so the caller can match the event to its request.
                RaiseEvent RefundAccountCompleted(Me, New RefundAccountCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' SOAP action UpdateAccountName; the response element is updateAccountNameReply.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("urn:UpdateAccountName", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function UpdateAccountName(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.pcstelcom.com/kioskmanager/xsd")> ByVal updateAccountNameRequest As UpdateAccountName) As <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.pcstelcom.com/kioskmanager/xsd", ElementName:="updateAccountNameReply")> UpdateAccountNameResult
            Dim results() As Object = Me.Invoke("UpdateAccountName", New Object() {updateAccountNameRequest})
            Return CType(results(0),UpdateAccountNameResult)
        End Function
        
        Public Function BeginUpdateAccountName(ByVal updateAccountNameRequest As UpdateAccountName, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("UpdateAccountName", New Object() {updateAccountNameRequest}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Pairs with BeginUpdateAccountName; passing an IAsyncResult from a different operation
        ''' would break the cast of results(0).
        ''' </summary>
        Public Function EndUpdateAccountName(ByVal asyncResult As System.IAsyncResult) As UpdateAccountNameResult
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),UpdateAccountNameResult)
        End Function
        
        Public Overloads Sub UpdateAccountNameAsync(ByVal updateAccountNameRequest As UpdateAccountName)
            Me.UpdateAccountNameAsync(updateAccountNameRequest, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based form of UpdateAccountName; completion is reported through
        ''' UpdateAccountNameCompleted on the captured context.
        ''' </summary>
        Public Overloads Sub UpdateAccountNameAsync(ByVal updateAccountNameRequest As UpdateAccountName, ByVal userState As Object)
            If (Me.UpdateAccountNameOperationCompleted Is Nothing) Then
                Me.UpdateAccountNameOperationCompleted = AddressOf Me.OnUpdateAccountNameOperationCompleted
            End If
            Me.InvokeAsync("UpdateAccountName", New Object() {updateAccountNameRequest}, Me.UpdateAccountNameOperationCompleted, userState)
        End Sub
        
        Private Sub OnUpdateAccountNameOperationCompleted(ByVal arg As Object)
            ' The null check on the hidden event field keeps the handler cheap when no code
            ' listens.
            If (Not (Me.UpdateAccountNameCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UpdateAccountNameCompleted(Me, New UpdateAccountNameCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' SOAP action DepositAccount, sent with bare literal parameters; the reply element is
        ''' depositAccountReply.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("urn:DepositAccount", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function DepositAccount(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.pcstelcom.com/kioskmanager/xsd")> ByVal depositAccountRequest As DepositAccount) As <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.pcstelcom.com/kioskmanager/xsd", ElementName:="depositAccountReply")> DepositAccountResult
            ' Sends the deposit request synchronously and blocks the calling thread until the
            ' reply or a fault arrives.
            Dim results() As Object = Me.Invoke("DepositAccount", New Object() {depositAccountRequest})
            Return CType(results(0),DepositAccountResult)
        End Function
        
        Public Function BeginDepositAccount(ByVal depositAccountRequest As DepositAccount, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("DepositAccount", New Object() {depositAccountRequest}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the DepositAccountResult for an earlier BeginDepositAccount, rethrowing any
        ''' failure from that request.
        ''' </summary>
        Public Function EndDepositAccount(ByVal asyncResult As System.IAsyncResult) As DepositAccountResult
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),DepositAccountResult)
        End Function
        
        Public Overloads Sub DepositAccountAsync(ByVal depositAccountRequest As DepositAccount)
            Me.DepositAccountAsync(depositAccountRequest, Nothing)
        End Sub
        
        ''' <summary>
        ''' Lazily creates the DepositAccount completion delegate and starts the call without
        ''' blocking.
        ''' </summary>
        Public Overloads Sub DepositAccountAsync(ByVal depositAccountRequest As DepositAccount, ByVal userState As Object)
            If (Me.DepositAccountOperationCompleted Is Nothing) Then
                Me.DepositAccountOperationCompleted = AddressOf Me.OnDepositAccountOperationCompleted
            End If
            Me.InvokeAsync("DepositAccount", New Object() {depositAccountRequest}, Me.DepositAccountOperationCompleted, userState)
        End Sub
        
        Private Sub OnDepositAccountOperationCompleted(ByVal arg As Object)
            If (Not (Me.DepositAccountCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised even when the call failed, so handlers should inspect Error and Cancelled
                ' before reading the result.
                RaiseEvent DepositAccountCompleted(Me, New DepositAccountCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' SOAP action OpenAccount; the reply element is openAccountReply, deserialized into
        ''' OpenAccountResult.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("urn:OpenAccount", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function OpenAccount(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.pcstelcom.com/kioskmanager/xsd")> ByVal openAccountRequest As OpenAccount) As <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.pcstelcom.com/kioskmanager/xsd", ElementName:="openAccountReply")> OpenAccountResult
            Dim results() As Object = Me.Invoke("OpenAccount", New Object() {openAccountRequest})
            Return CType(results(0),OpenAccountResult)
        End Function
        
        ''' <summary>
        ''' Non-blocking start of OpenAccount; keep the IAsyncResult for EndOpenAccount.
        ''' </summary>
        Public Function BeginOpenAccount(ByVal openAccountRequest As OpenAccount, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("OpenAccount", New Object() {openAccountRequest}, callback, asyncState)
        End Function
        
        Public Function EndOpenAccount(ByVal asyncResult As System.IAsyncResult) As OpenAccountResult
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),OpenAccountResult)
        End Function
        
        Public Overloads Sub OpenAccountAsync(ByVal openAccountRequest As OpenAccount)
            Me.OpenAccountAsync(openAccountRequest, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts OpenAccount in the event-based style. The user state travels to
        ''' OpenAccountCompleted and can be used with CancelAsync.
        ''' </summary>
        Public Overloads Sub OpenAccountAsync(ByVal openAccountRequest As OpenAccount, ByVal userState As Object)
            If (Me.OpenAccountOperationCompleted Is Nothing) Then
                Me.OpenAccountOperationCompleted = AddressOf Me.OnOpenAccountOperationCompleted
            End If
            Me.InvokeAsync("OpenAccount", New Object() {openAccountRequest}, Me.OpenAccountOperationCompleted, userState)
        End Sub
        
        Private Sub OnOpenAccountOperationCompleted(ByVal arg As Object)
            ' Ignores completion when OpenAccountCompleted has no subscribers.
            If (Not (Me.OpenAccountCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent OpenAccountCompleted(Me, New OpenAccountCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' SOAP action GetAccount; the response element is getAccountReply and maps to
        ''' GetAccountResult.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("urn:GetAccount", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)> _
        Public Function GetAccount(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.pcstelcom.com/kioskmanager/xsd")> ByVal getAccountRequest As GetAccount) As <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.pcstelcom.com/kioskmanager/xsd", ElementName:="getAccountReply")> GetAccountResult
            ' Blocking read of a single account; results(0) below holds the deserialized reply.
            Dim results() As Object = Me.Invoke("GetAccount", New Object() {getAccountRequest})
            Return CType(results(0), GetAccountResult)
        End Function

        Public Function BeginGetAccount(ByVal getAccountRequest As GetAccount, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetAccount", New Object() {getAccountRequest}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Completes a BeginGetAccount call and surfaces any transport error or fault raised during
        ''' it.
        ''' </summary>
        Public Function EndGetAccount(ByVal asyncResult As System.IAsyncResult) As GetAccountResult
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), GetAccountResult)
        End Function

        Public Overloads Sub GetAccountAsync(ByVal getAccountRequest As GetAccount)
            Me.GetAccountAsync(getAccountRequest, Nothing)
        End Sub

        ''' <summary>
        ''' Caches the GetAccount completion delegate on first use and starts the request
        ''' asynchronously.
        ''' </summary>
        Public Overloads Sub GetAccountAsync(ByVal getAccountRequest As GetAccount, ByVal userState As Object)
            If (Me.GetAccountOperationCompleted Is Nothing) Then
                Me.GetAccountOperationCompleted = AddressOf Me.OnGetAccountOperationCompleted
            End If
            Me.InvokeAsync("GetAccount", New Object() {getAccountRequest}, Me.GetAccountOperationCompleted, userState)
        End Sub

        Private Sub OnGetAccountOperationCompleted(ByVal arg As Object)
            ' Builds GetAccountCompletedEventArgs only if a handler is attached.
            If (Not (Me.GetAccountCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetAccountCompleted(Me, New GetAccountCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' SOAP action CloseAccount; the reply element is closeAccountReply.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("urn:CloseAccount", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>
        Public Function CloseAccount(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.pcstelcom.com/kioskmanager/xsd")> ByVal closeAccountRequest As CloseAccount) As <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.pcstelcom.com/kioskmanager/xsd", ElementName:="closeAccountReply")> CloseAccountResult
            Dim results() As Object = Me.Invoke("CloseAccount", New Object() {closeAccountRequest})
            Return CType(results(0), CloseAccountResult)
        End Function

        ''' <summary>
        ''' Starts CloseAccount without blocking; the callback receives the same IAsyncResult that
        ''' this method returns.
        ''' </summary>
        Public Function BeginCloseAccount(ByVal closeAccountRequest As CloseAccount, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("CloseAccount", New Object() {closeAccountRequest}, callback, asyncState)
        End Function

        Public Function EndCloseAccount(ByVal asyncResult As System.IAsyncResult) As CloseAccountResult
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), CloseAccountResult)
        End Function

        Public Overloads Sub CloseAccountAsync(ByVal closeAccountRequest As CloseAccount)
            Me.CloseAccountAsync(closeAccountRequest, Nothing)
        End Sub

        ''' <summary>
        ''' Event-based CloseAccount; the result is reported only through CloseAccountCompleted.
        ''' </summary>
        Public Overloads Sub CloseAccountAsync(ByVal closeAccountRequest As CloseAccount, ByVal userState As Object)
            If (Me.CloseAccountOperationCompleted Is Nothing) Then
                Me.CloseAccountOperationCompleted = AddressOf Me.OnCloseAccountOperationCompleted
            End If
            Me.InvokeAsync("CloseAccount", New Object() {closeAccountRequest}, Me.CloseAccountOperationCompleted, userState)
        End Sub

        Private Sub OnCloseAccountOperationCompleted(ByVal arg As Object)
            If (Not (Me.CloseAccountCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The sender passed to handlers is this proxy instance, so one handler can serve
                ' several proxies.
                RaiseEvent CloseAccountCompleted(Me, New CloseAccountCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' SOAP action PINChange; the reply element is pinChangeReply. The operation name keeps the
        ''' upper-case PIN spelling of this method even though the request and reply types use Pin.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("urn:PINChange", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>
        Public Function PINChange(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.pcstelcom.com/kioskmanager/xsd")> ByVal pinChangeRequest As PinChange) As <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.pcstelcom.com/kioskmanager/xsd", ElementName:="pinChangeReply")> PinChangeResult
            ' The string must be spelled PINChange, matching this method's name as declared, for
            ' Invoke to find its SOAP attributes.
            Dim results() As Object = Me.Invoke("PINChange", New Object() {pinChangeRequest})
            Return CType(results(0), PinChangeResult)
        End Function

        Public Function BeginPINChange(ByVal pinChangeRequest As PinChange, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("PINChange", New Object() {pinChangeRequest}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Returns the PinChangeResult for an earlier BeginPINChange and rethrows its failure, if
        ''' any.
        ''' </summary>
        Public Function EndPINChange(ByVal asyncResult As System.IAsyncResult) As PinChangeResult
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), PinChangeResult)
        End Function

        Public Overloads Sub PINChangeAsync(ByVal pinChangeRequest As PinChange)
            Me.PINChangeAsync(pinChangeRequest, Nothing)
        End Sub

        ''' <summary>
        ''' Caches the PINChange completion delegate on first use and starts the request without
        ''' blocking.
        ''' </summary>
        Public Overloads Sub PINChangeAsync(ByVal pinChangeRequest As PinChange, ByVal userState As Object)
            If (Me.PINChangeOperationCompleted Is Nothing) Then
                Me.PINChangeOperationCompleted = AddressOf Me.OnPINChangeOperationCompleted
            End If
            Me.InvokeAsync("PINChange", New Object() {pinChangeRequest}, Me.PINChangeOperationCompleted, userState)
        End Sub

        Private Sub OnPINChangeOperationCompleted(ByVal arg As Object)
            If (Not (Me.PINChangeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event and its arguments type use the PINChange spelling, unlike the
                ' PinChange request and reply types.
                RaiseEvent PINChangeCompleted(Me, New PINChangeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Forwards to the base class, which cancels the pending *Async call started with the same
        ''' userState object. A cancelled call still raises its completed event, with Cancelled set.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Decides whether a URL points at a service on this machine, which the credential logic in
        ''' the constructor and in the Url setter depends on. The host test is case-insensitive, and
        ''' only ports of 1024 or higher count.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                ' A missing URL counts as not local, so the Url setter can read the base URL
                ' before one has been assigned.
                Return false
            End If
            ' A relative or malformed URL makes the Uri constructor throw UriFormatException; no
            ' fallback is attempted here.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
End Namespace
