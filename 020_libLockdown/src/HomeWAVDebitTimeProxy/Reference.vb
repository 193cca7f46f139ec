' Calls a remote SOAP web service over HTTP with five operations: account synchronisation, single
' account update, debit inquiry, debit purchase and debit refund. Each operation comes in three
' call styles: a blocking call, a Begin/End pair, and an event-based Async overload. Every style
' packs its arguments in order into an object array and passes it, with the operation name, to the
' inherited protocol class. That class serialises the array as a wrapped literal SOAP document and
' returns element 0 of the reply as the typed response. For the event-based style, a completion
' delegate is cached per operation; it turns the framework's completion arguments into an
' operation-specific event-args object whose Result rethrows any failure. The endpoint URL comes
' from application settings at construction, and the shadowed Url and UseDefaultCredentials
' properties share one flag, so default credentials switched on for a localhost endpoint are
' switched off again when the URL moves elsewhere.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace HomeWAVDebitTimeProxy
    
    ''' <summary>
    ''' Typed client for the SOAP binding named in the attribute; HTTP transport, XML serialisation,
    ''' timeouts and cancellation all come from SoapHttpClientProtocol, and this class adds the
    ''' typed wrappers and the credential bookkeeping.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="HomeWAVDebitTimeProxy1Soap", [Namespace]:="http://tempuri.org/")>  _
    Public Class HomeWAVDebitTimeProxy1
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Completion delegate for SynchronizeAccountsAsync, created on first use and then reused,
        ''' so every later call hands the same bound method to InvokeAsync.
        ''' </summary>
        Private SynchronizeAccountsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Same lazily created, reused completion delegate, here for UpdateAccountAsync.
        ''' </summary>
        Private UpdateAccountOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Same lazily created, reused completion delegate, here for DebitInquiryAsync.
        ''' </summary>
        Private DebitInquiryOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Same lazily created, reused completion delegate, here for DebitPurchaseAsync.
        ''' </summary>
        Private DebitPurchaseOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Same lazily created, reused completion delegate, here for DebitRefundAsync.
        ''' </summary>
        Private DebitRefundOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True once credentials count as decided, either because a caller set
        ''' UseDefaultCredentials or because the constructor saw a non-local URL; while it is False,
        ''' the Url setter may switch default credentials off when leaving a localhost endpoint.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        Public Sub New()
            MyBase.New
            ' Assigned through the shadowed Url property below rather than MyBase.Url, so the
            ' credential check in its setter also runs for the configured value.
            Me.Url = Global.libLockdown.Settings.Default.libLockdown_HomeWAVDebitTimeProxy_HomeWAVDebitTimeProxy1
            ' A URL whose host is localhost and whose port is 1024 or above, for example localhost
            ' on port 8080, gets default credentials at once, and the flag stays False so a later
            ' move to a remote URL can undo it.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' Any other endpoint marks the choice as made, so for this instance the Url setter
                ' never changes credentials on its own.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows rather than overrides the base property, so the credential logic runs only when
        ''' the proxy is used through this type; code holding a base-class reference sets the URL
        ''' directly.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' Credentials are reset only when all three conditions hold: the current URL is
                ' local, credentials were switched on automatically rather than by a caller, and
                ' the new URL is not local. Moving from localhost:8080 to a remote host clears
                ' them, while moving between two localhost ports leaves them on.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Written to MyBase so the flag stays False; going through the shadowed setter
                    ' would mark the choice as explicit and block later automatic resets.
                    MyBase.UseDefaultCredentials = false
                End If
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Any assignment, even of the value already held, counts as an explicit choice and stops
        ''' the Url setter from touching credentials from then on.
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
        ''' Raised only on the completion path of SynchronizeAccountsAsync; the blocking and
        ''' Begin/End styles never fire it.
        ''' </summary>
        Public Event SynchronizeAccountsCompleted As SynchronizeAccountsCompletedEventHandler
        
        Public Event UpdateAccountCompleted As UpdateAccountCompletedEventHandler
        
        Public Event DebitInquiryCompleted As DebitInquiryCompletedEventHandler
        
        Public Event DebitPurchaseCompleted As DebitPurchaseCompletedEventHandler
        
        Public Event DebitRefundCompleted As DebitRefundCompletedEventHandler
        
        ''' <summary>
        ''' The attribute maps this method to its SOAP action and a wrapped literal message, so the
        ''' parameter names become request element names; renaming a parameter changes what goes on
        ''' the wire.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SynchronizeAccounts", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SynchronizeAccounts(ByVal EncryptedAnswer As String, ByVal EmailCode As Integer, ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ByVal EntityObject() As InString) As HomeWAVResponseObject()
            ' Arguments go in by position and must follow the declared parameter order; Invoke
            ' blocks until the reply arrives and throws on a SOAP fault or a transport error.
            Dim results() As Object = Me.Invoke("SynchronizeAccounts", New Object() {EncryptedAnswer, EmailCode, Endpoint, Username, Password, EntityObject})
            ' Element 0 holds the return value, cast straight to the array of response objects,
            ' one expected per submitted record.
            Return CType(results(0),HomeWAVResponseObject())
        End Function
        
        ''' <summary>
        ''' Starts the same request without blocking; the returned IAsyncResult must be passed to
        ''' EndSynchronizeAccounts to collect the result or the exception.
        ''' </summary>
        Public Function BeginSynchronizeAccounts(ByVal EncryptedAnswer As String, ByVal EmailCode As Integer, ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ByVal EntityObject() As InString, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SynchronizeAccounts", New Object() {EncryptedAnswer, EmailCode, Endpoint, Username, Password, EntityObject}, callback, asyncState)
        End Function
        
        Public Function EndSynchronizeAccounts(ByVal asyncResult As System.IAsyncResult) As HomeWAVResponseObject()
            ' EndInvoke waits if the request is still running and rethrows any failure raised
            ' while it ran.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),HomeWAVResponseObject())
        End Function
        
        ''' <summary>
        ''' Overload without user state; it forwards Nothing, so overlapping calls can't be told
        ''' apart by UserState in the completion event.
        ''' </summary>
        Public Overloads Sub SynchronizeAccountsAsync(ByVal EncryptedAnswer As String, ByVal EmailCode As Integer, ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ByVal EntityObject() As InString)
            Me.SynchronizeAccountsAsync(EncryptedAnswer, EmailCode, Endpoint, Username, Password, EntityObject, Nothing)
        End Sub
        
        Public Overloads Sub SynchronizeAccountsAsync(ByVal EncryptedAnswer As String, ByVal EmailCode As Integer, ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ByVal EntityObject() As InString, ByVal userState As Object)
            ' Binds the handler the first time only; later calls reuse the cached delegate.
            If (Me.SynchronizeAccountsOperationCompleted Is Nothing) Then
                Me.SynchronizeAccountsOperationCompleted = AddressOf Me.OnSynchronizeAccountsOperationCompleted
            End If
            ' InvokeAsync returns at once; when the request ends, the cached delegate receives an
            ' InvokeCompletedEventArgs through the synchronization context that was current when
            ' the call started.
            Me.InvokeAsync("SynchronizeAccounts", New Object() {EncryptedAnswer, EmailCode, Endpoint, Username, Password, EntityObject}, Me.SynchronizeAccountsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' SynchronizeAccountsCompletedEvent is the hidden delegate field VB keeps for the event;
        ''' checking it skips building event args when no handler is attached.
        ''' </summary>
        Private Sub OnSynchronizeAccountsOperationCompleted(ByVal arg As Object)
            If (Not (Me.SynchronizeAccountsCompletedEvent) Is Nothing) Then
                ' The raw results, error, cancel flag and user state are copied into the typed
                ' args, so handlers read a typed Result instead of an object array.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SynchronizeAccountsCompleted(Me, New SynchronizeAccountsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' UpdateAccount sends a single account record and gets back a single response object,
        ''' unlike the array form of SynchronizeAccounts.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/UpdateAccount", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateAccount(ByVal EncryptedAnswer As String, ByVal EmailCode As Integer, ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ByVal EntityObject As InString) As HomeWAVResponseObject
            ' Same positional packing as SynchronizeAccounts; the six arguments must stay in
            ' declared order.
            Dim results() As Object = Me.Invoke("UpdateAccount", New Object() {EncryptedAnswer, EmailCode, Endpoint, Username, Password, EntityObject})
            Return CType(results(0),HomeWAVResponseObject)
        End Function
        
        Public Function BeginUpdateAccount(ByVal EncryptedAnswer As String, ByVal EmailCode As Integer, ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ByVal EntityObject As InString, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking start; EndUpdateAccount must receive the returned IAsyncResult to get
            ' the reply.
            Return Me.BeginInvoke("UpdateAccount", New Object() {EncryptedAnswer, EmailCode, Endpoint, Username, Password, EntityObject}, callback, asyncState)
        End Function
        
        Public Function EndUpdateAccount(ByVal asyncResult As System.IAsyncResult) As HomeWAVResponseObject
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),HomeWAVResponseObject)
        End Function
        
        Public Overloads Sub UpdateAccountAsync(ByVal EncryptedAnswer As String, ByVal EmailCode As Integer, ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ByVal EntityObject As InString)
            Me.UpdateAccountAsync(EncryptedAnswer, EmailCode, Endpoint, Username, Password, EntityObject, Nothing)
        End Sub
        
        Public Overloads Sub UpdateAccountAsync(ByVal EncryptedAnswer As String, ByVal EmailCode As Integer, ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ByVal EntityObject As InString, ByVal userState As Object)
            ' Binds the completion handler on first use, as in SynchronizeAccountsAsync.
            If (Me.UpdateAccountOperationCompleted Is Nothing) Then
                Me.UpdateAccountOperationCompleted = AddressOf Me.OnUpdateAccountOperationCompleted
            End If
            Me.InvokeAsync("UpdateAccount", New Object() {EncryptedAnswer, EmailCode, Endpoint, Username, Password, EntityObject}, Me.UpdateAccountOperationCompleted, userState)
        End Sub
        
        Private Sub OnUpdateAccountOperationCompleted(ByVal arg As Object)
            ' Builds args and raises the event only when a handler is attached.
            If (Not (Me.UpdateAccountCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UpdateAccountCompleted(Me, New UpdateAccountCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' DebitInquiry sends a ResidentID string where the account operations send an account
        ''' record.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/DebitInquiry", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DebitInquiry(ByVal EncryptedAnswer As String, ByVal EmailCode As Integer, ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ByVal ResidentID As String) As HomeWAVResponseObject
            ' ResidentID is the sixth array element, after the five leading values that every
            ' operation shares.
            Dim results() As Object = Me.Invoke("DebitInquiry", New Object() {EncryptedAnswer, EmailCode, Endpoint, Username, Password, ResidentID})
            Return CType(results(0),HomeWAVResponseObject)
        End Function
        
        Public Function BeginDebitInquiry(ByVal EncryptedAnswer As String, ByVal EmailCode As Integer, ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ByVal ResidentID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("DebitInquiry", New Object() {EncryptedAnswer, EmailCode, Endpoint, Username, Password, ResidentID}, callback, asyncState)
        End Function
        
        Public Function EndDebitInquiry(ByVal asyncResult As System.IAsyncResult) As HomeWAVResponseObject
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),HomeWAVResponseObject)
        End Function
        
        Public Overloads Sub DebitInquiryAsync(ByVal EncryptedAnswer As String, ByVal EmailCode As Integer, ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ByVal ResidentID As String)
            Me.DebitInquiryAsync(EncryptedAnswer, EmailCode, Endpoint, Username, Password, ResidentID, Nothing)
        End Sub
        
        Public Overloads Sub DebitInquiryAsync(ByVal EncryptedAnswer As String, ByVal EmailCode As Integer, ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ByVal ResidentID As String, ByVal userState As Object)
            ' Binds the completion handler on first use, as in SynchronizeAccountsAsync.
            If (Me.DebitInquiryOperationCompleted Is Nothing) Then
                Me.DebitInquiryOperationCompleted = AddressOf Me.OnDebitInquiryOperationCompleted
            End If
            Me.InvokeAsync("DebitInquiry", New Object() {EncryptedAnswer, EmailCode, Endpoint, Username, Password, ResidentID}, Me.DebitInquiryOperationCompleted, userState)
        End Sub
        
        Private Sub OnDebitInquiryOperationCompleted(ByVal arg As Object)
            ' Builds args and raises the event only when a handler is attached.
            If (Not (Me.DebitInquiryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DebitInquiryCompleted(Me, New DebitInquiryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' DebitPurchase carries the most parameters: ResidentID, then AmountInCents as an Integer
        ''' and TransactionID as a string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/DebitPurchase", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DebitPurchase(ByVal EncryptedAnswer As String, ByVal EmailCode As Integer, ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ByVal ResidentID As String, ByVal AmountInCents As Integer, ByVal TransactionID As String) As HomeWAVResponseObject
            ' Eight elements, in the order ResidentID, AmountInCents, TransactionID after the
            ' shared five; swapping positions would put values in the wrong request elements.
            Dim results() As Object = Me.Invoke("DebitPurchase", New Object() {EncryptedAnswer, EmailCode, Endpoint, Username, Password, ResidentID, AmountInCents, TransactionID})
            Return CType(results(0),HomeWAVResponseObject)
        End Function
        
        Public Function BeginDebitPurchase(ByVal EncryptedAnswer As String, ByVal EmailCode As Integer, ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ByVal ResidentID As String, ByVal AmountInCents As Integer, ByVal TransactionID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same eight-element array as the blocking call, plus the callback and state used by
            ' BeginInvoke.
            Return Me.BeginInvoke("DebitPurchase", New Object() {EncryptedAnswer, EmailCode, Endpoint, Username, Password, ResidentID, AmountInCents, TransactionID}, callback, asyncState)
        End Function
        
        Public Function EndDebitPurchase(ByVal asyncResult As System.IAsyncResult) As HomeWAVResponseObject
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),HomeWAVResponseObject)
        End Function
        
        Public Overloads Sub DebitPurchaseAsync(ByVal EncryptedAnswer As String, ByVal EmailCode As Integer, ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ByVal ResidentID As String, ByVal AmountInCents As Integer, ByVal TransactionID As String)
            Me.DebitPurchaseAsync(EncryptedAnswer, EmailCode, Endpoint, Username, Password, ResidentID, AmountInCents, TransactionID, Nothing)
        End Sub
        
        Public Overloads Sub DebitPurchaseAsync(ByVal EncryptedAnswer As String, ByVal EmailCode As Integer, ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ByVal ResidentID As String, ByVal AmountInCents As Integer, ByVal TransactionID As String, ByVal userState As Object)
            ' Binds the completion handler on first use, as in SynchronizeAccountsAsync.
            If (Me.DebitPurchaseOperationCompleted Is Nothing) Then
                Me.DebitPurchaseOperationCompleted = AddressOf Me.OnDebitPurchaseOperationCompleted
            End If
            Me.InvokeAsync("DebitPurchase", New Object() {EncryptedAnswer, EmailCode, Endpoint, Username, Password, ResidentID, AmountInCents, TransactionID}, Me.DebitPurchaseOperationCompleted, userState)
        End Sub
        
        Private Sub OnDebitPurchaseOperationCompleted(ByVal arg As Object)
            ' Builds args and raises the event only when a handler is attached.
            If (Not (Me.DebitPurchaseCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DebitPurchaseCompleted(Me, New DebitPurchaseCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' DebitRefund identifies the charge to reverse by InterfaceTransactionID, sent after
        ''' ResidentID.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/DebitRefund", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DebitRefund(ByVal EncryptedAnswer As String, ByVal EmailCode As Integer, ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ByVal ResidentID As String, ByVal InterfaceTransactionID As String) As HomeWAVResponseObject
            ' Seven elements: the shared five, then ResidentID, then InterfaceTransactionID.
            Dim results() As Object = Me.Invoke("DebitRefund", New Object() {EncryptedAnswer, EmailCode, Endpoint, Username, Password, ResidentID, InterfaceTransactionID})
            Return CType(results(0),HomeWAVResponseObject)
        End Function
        
        Public Function BeginDebitRefund(ByVal EncryptedAnswer As String, ByVal EmailCode As Integer, ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ByVal ResidentID As String, ByVal InterfaceTransactionID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("DebitRefund", New Object() {EncryptedAnswer, EmailCode, Endpoint, Username, Password, ResidentID, InterfaceTransactionID}, callback, asyncState)
        End Function
        
        Public Function EndDebitRefund(ByVal asyncResult As System.IAsyncResult) As HomeWAVResponseObject
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),HomeWAVResponseObject)
        End Function
        
        Public Overloads Sub DebitRefundAsync(ByVal EncryptedAnswer As String, ByVal EmailCode As Integer, ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ByVal ResidentID As String, ByVal InterfaceTransactionID As String)
            Me.DebitRefundAsync(EncryptedAnswer, EmailCode, Endpoint, Username, Password, ResidentID, InterfaceTransactionID, Nothing)
        End Sub
        
        Public Overloads Sub DebitRefundAsync(ByVal EncryptedAnswer As String, ByVal EmailCode As Integer, ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ByVal ResidentID As String, ByVal InterfaceTransactionID As String, ByVal userState As Object)
            ' Binds the completion handler on first use, as in SynchronizeAccountsAsync.
            If (Me.DebitRefundOperationCompleted Is Nothing) Then
                Me.DebitRefundOperationCompleted = AddressOf Me.OnDebitRefundOperationCompleted
            End If
            Me.InvokeAsync("DebitRefund", New Object() {EncryptedAnswer, EmailCode, Endpoint, Username, Password, ResidentID, InterfaceTransactionID}, Me.DebitRefundOperationCompleted, userState)
        End Sub
        
        Private Sub OnDebitRefundOperationCompleted(ByVal arg As Object)
            ' Builds args and raises the event only when a handler is attached.
            If (Not (Me.DebitRefundCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DebitRefundCompleted(Me, New DebitRefundCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Exposes the base cancellation on this type; it targets the pending event-based call that
        ''' was started with the same userState object.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Decides whether a URL points at a local development server; it drives both the
        ''' constructor's credential default and the Url setter's reset.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing and the empty string count as not local; any other text must be an absolute
            ' URI, or the Uri constructor throws UriFormatException.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    ''' <summary>
    ''' Account record sent to SynchronizeAccounts as an array and to UpdateAccount alone;
    ''' XmlSerializer writes each public property as a child element in the type's namespace.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class InString
        
        ''' <summary>
        ''' String fields left as Nothing are left out of the XML, because their elements are not
        ''' marked nullable.
        ''' </summary>
        Private residentIDField As String
        
        Private firstNameField As String
        
        Private middleNameField As String
        
        Private lastNameField As String
        
        Private suffixField As String
        
        Private location1Field As String
        
        Private location2Field As String
        
        Private location3Field As String
        
        Private location4Field As String
        
        Private phonePINField As String
        
        ''' <summary>
        ''' Nullable, so a record can carry no active flag at all instead of defaulting to False.
        ''' </summary>
        Private isActiveField As System.Nullable(Of Boolean)
        
        Private usernameField As String
        
        Private passwordField As String
        
        Public Property ResidentID() As String
            Get
                Return Me.residentIDField
            End Get
            Set
                Me.residentIDField = value
            End Set
        End Property
        
        Public Property FirstName() As String
            Get
                Return Me.firstNameField
            End Get
            Set
                Me.firstNameField = value
            End Set
        End Property
        
        Public Property MiddleName() As String
            Get
                Return Me.middleNameField
            End Get
            Set
                Me.middleNameField = value
            End Set
        End Property
        
        Public Property LastName() As String
            Get
                Return Me.lastNameField
            End Get
            Set
                Me.lastNameField = value
            End Set
        End Property
        
        Public Property Suffix() As String
            Get
                Return Me.suffixField
            End Get
            Set
                Me.suffixField = value
            End Set
        End Property
        
        Public Property Location1() As String
            Get
                Return Me.location1Field
            End Get
            Set
                Me.location1Field = value
            End Set
        End Property
        
        Public Property Location2() As String
            Get
                Return Me.location2Field
            End Get
            Set
                Me.location2Field = value
            End Set
        End Property
        
        Public Property Location3() As String
            Get
                Return Me.location3Field
            End Get
            Set
                Me.location3Field = value
            End Set
        End Property
        
        Public Property Location4() As String
            Get
                Return Me.location4Field
            End Get
            Set
                Me.location4Field = value
            End Set
        End Property
        
        Public Property PhonePIN() As String
            Get
                Return Me.phonePINField
            End Get
            Set
                Me.phonePINField = value
            End Set
        End Property
        
        ''' <summary>
        ''' IsNullable makes a Nothing value go out as an element marked xsi:nil rather than being
        ''' dropped, so the receiver sees an explicit empty value.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property IsActive() As System.Nullable(Of Boolean)
            Get
                Return Me.isActiveField
            End Get
            Set
                Me.isActiveField = value
            End Set
        End Property
        
        Public Property Username() As String
            Get
                Return Me.usernameField
            End Get
            Set
                Me.usernameField = value
            End Set
        End Property
        
        Public Property Password() As String
            Get
                Return Me.passwordField
            End Get
            Set
                Me.passwordField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Reply shape shared by all five operations; fields the reply leaves out keep their defaults,
    ''' which is Nothing for strings and False for the Booleans.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class HomeWAVResponseObject
        
        ''' <summary>
        ''' CurrentBalance and RefundAmount arrive as strings, so any numeric parsing and its
        ''' failure handling are up to the caller.
        ''' </summary>
        Private currentBalanceField As String
        
        Private errorMessageField As String
        
        Private refundAmountField As String
        
        Private statusField As String
        
        ''' <summary>
        ''' Success is a plain Boolean; a reply without this element reads as False, the same as a
        ''' reported failure.
        ''' </summary>
        Private successField As Boolean
        
        Private transactionIDField As String
        
        ''' <summary>
        ''' Also non-nullable, so a missing element reads as False.
        ''' </summary>
        Private isDuplicateTransactionField As Boolean
        
        Public Property CurrentBalance() As String
            Get
                Return Me.currentBalanceField
            End Get
            Set
                Me.currentBalanceField = value
            End Set
        End Property
        
        Public Property ErrorMessage() As String
            Get
                Return Me.errorMessageField
            End Get
            Set
                Me.errorMessageField = value
            End Set
        End Property
        
        Public Property RefundAmount() As String
            Get
                Return Me.refundAmountField
            End Get
            Set
                Me.refundAmountField = value
            End Set
        End Property
        
        Public Property Status() As String
            Get
                Return Me.statusField
            End Get
            Set
                Me.statusField = value
            End Set
        End Property
        
        Public Property Success() As Boolean
            Get
                Return Me.successField
            End Get
            Set
                Me.successField = value
            End Set
        End Property
        
        Public Property TransactionID() As String
            Get
                Return Me.transactionIDField
            End Get
            Set
                Me.transactionIDField = value
            End Set
        End Property
        
        Public Property IsDuplicateTransaction() As Boolean
            Get
                Return Me.isDuplicateTransactionField
            End Get
            Set
                Me.isDuplicateTransactionField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Completion args for SynchronizeAccountsAsync; they hold the raw results array and expose it
    ''' through a typed Result.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SynchronizeAccountsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Raw results array from the completed invocation; on failure or cancellation it may not
        ''' hold a value.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only code in this assembly, namely the proxy's completion handler, creates
        ''' these args.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As HomeWAVResponseObject()
            Get
                ' Runs first: it throws a TargetInvocationException wrapping the stored error, or
                ' an InvalidOperationException if the call was cancelled, before the results array
                ' is touched.
                Me.RaiseExceptionIfNecessary
                ' Cast to the array type, matching the blocking SynchronizeAccounts return.
                Return CType(Me.results(0),HomeWAVResponseObject())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion args for UpdateAccountAsync, laid out like the synchronisation args but with a
    ''' single response object.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class UpdateAccountCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Friend constructor; the base class keeps the error, cancel flag and user state.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As HomeWAVResponseObject
            Get
                ' Throws for a failed or cancelled call before results is read.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),HomeWAVResponseObject)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion args for DebitInquiryAsync; Result yields the inquiry reply or rethrows.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class DebitInquiryCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As HomeWAVResponseObject
            Get
                ' Throws for a failed or cancelled call before results is read.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),HomeWAVResponseObject)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion args for DebitPurchaseAsync; Result yields the purchase reply or rethrows.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class DebitPurchaseCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As HomeWAVResponseObject
            Get
                ' Throws for a failed or cancelled call before results is read.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),HomeWAVResponseObject)
            End Get
        End Property
    End Class
    
End Namespace
