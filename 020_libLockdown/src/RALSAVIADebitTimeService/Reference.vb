' Client proxy for a SOAP service that exposes five operations: UpdateAccount, DebitInquiry,
' DebitPurchase, DebitRefund and SynchronizeAccounts. The three serializable classes AuthObject,
' EntityObject and ResponseObject carry the parameters and results. Each operation can be called
' in three ways: a blocking call, a Begin/End pair, or an Async method that reports through a
' Completed event. In every case the arguments are packed into an object array in parameter order,
' and the base SoapHttpClientProtocol turns them into a document/literal request. The response
' element named "return" comes back as ResponseObject. The Url and UseDefaultCredentials
' properties share one flag, so the order in which callers set them matters.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace RALSAVIADebitTimeService
    
    ''' <summary>
    ''' The binding attribute ties every operation below to the StellarCommissaryPortBinding of the
    ''' service namespace. The base class supplies Invoke, BeginInvoke, EndInvoke, InvokeAsync and
    ''' the timeout, proxy and credential settings.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="StellarCommissaryPortBinding", [Namespace]:="http://StellarCommissary/")>  _
    Public Class StellarCommissary
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Each of these five delegates is created on the first Async call for its operation and
        ''' then reused for every later one. It routes the base class's completion callback to the
        ''' matching OnXxxOperationCompleted method.
        ''' </summary>
        Private UpdateAccountOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DebitInquiryOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DebitPurchaseOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DebitRefundOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SynchronizeAccountsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Records whether UseDefaultCredentials was set on purpose. While it is False, the Url
        ''' setter may switch default credentials off again when the endpoint moves away from a
        ''' local one.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Sets the default endpoint and decides the credential mode from it. At this point
        ''' MyBase.Url is still unset, so the Url setter's local check on the old value returns
        ''' False and the setter only assigns.
        ''' </summary>
        Public Sub New()
            MyBase.New
            Me.Url = "http://ws.ralsavia.com:8080/WebServices/StellarCommissary"
            ' Only a localhost endpoint on a port of 1024 or above gets default credentials
            ' automatically, and the flag is left False so a later move to a remote Url can undo
            ' that. Any other endpoint marks the credentials choice as explicit.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' Setting the flag here stops the Url setter from ever changing
                ' UseDefaultCredentials for an instance that started on a non-local endpoint.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows rather than Overrides, so this logic runs only when the proxy is used through a
        ''' StellarCommissary-typed reference. Through a base-typed reference the plain base Url is
        ''' set.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' The old value (MyBase.Url) is tested before the assignment at the end of the
                ' setter. Example: an instance built on localhost port 8080 has default
                ' credentials on and the flag False. Setting a remote Url then turns default
                ' credentials off, but if the caller had set UseDefaultCredentials themselves it
                ' stays as they left it.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    MyBase.UseDefaultCredentials = false
                End If
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Any assignment, even one that repeats the current value, marks the credential choice as
        ''' explicit, so the Url setter no longer touches it.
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
        ''' The five Completed events are raised from the OnXxxOperationCompleted methods, on the
        ''' context the base class uses for async completions, once per XxxAsync call.
        ''' </summary>
        Public Event UpdateAccountCompleted As UpdateAccountCompletedEventHandler
        
        Public Event DebitInquiryCompleted As DebitInquiryCompletedEventHandler
        
        Public Event DebitPurchaseCompleted As DebitPurchaseCompletedEventHandler
        
        Public Event DebitRefundCompleted As DebitRefundCompletedEventHandler
        
        Public Event SynchronizeAccountsCompleted As SynchronizeAccountsCompletedEventHandler
        
        ''' <summary>
        ''' The empty first argument sends an empty SOAPAction. Wrapped literal style puts the
        ''' parameters as unqualified child elements, named after the parameters, inside an
        ''' UpdateAccount element. The result is read from an unqualified "return" element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://StellarCommissary/", ResponseNamespace:="http://StellarCommissary/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateAccount(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal AuthObject As AuthObject, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal EntityObject As EntityObject) As <System.Xml.Serialization.XmlElementAttribute("return", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ResponseObject
            ' The array order must match the declared parameter order, because the serializer maps
            ' positions to the method's parameters. Swapping the entries would put each value
            ' under the wrong element.
            Dim results() As Object = Me.Invoke("UpdateAccount", New Object() {AuthObject, EntityObject})
            ' The first slot of the result array holds the deserialized "return" element. SOAP
            ' faults and transport errors surface as exceptions from Invoke, not as a
            ' ResponseObject.
            Return CType(results(0),ResponseObject)
        End Function
        
        ''' <summary>
        ''' Starts the same request without blocking. The returned IAsyncResult must be handed to
        ''' EndUpdateAccount to get the response or the error.
        ''' </summary>
        Public Function BeginUpdateAccount(ByVal AuthObject As AuthObject, ByVal EntityObject As EntityObject, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("UpdateAccount", New Object() {AuthObject, EntityObject}, callback, asyncState)
        End Function
        
        Public Function EndUpdateAccount(ByVal asyncResult As System.IAsyncResult) As ResponseObject
            ' Waits if the call has not finished yet. Any fault raised by the request is thrown
            ' here rather than in the Begin call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),ResponseObject)
        End Function
        
        ''' <summary>
        ''' Convenience overload that passes Nothing as userState.
        ''' </summary>
        Public Overloads Sub UpdateAccountAsync(ByVal AuthObject As AuthObject, ByVal EntityObject As EntityObject)
            Me.UpdateAccountAsync(AuthObject, EntityObject, Nothing)
        End Sub
        
        ''' <summary>
        ''' The userState is handed back in the event arguments and is also the key that CancelAsync
        ''' uses to find this pending call.
        ''' </summary>
        Public Overloads Sub UpdateAccountAsync(ByVal AuthObject As AuthObject, ByVal EntityObject As EntityObject, ByVal userState As Object)
            ' Lazy creation means no delegate exists until the first async use. Later calls reuse
            ' the cached one.
            If (Me.UpdateAccountOperationCompleted Is Nothing) Then
                Me.UpdateAccountOperationCompleted = AddressOf Me.OnUpdateAccountOperationCompleted
            End If
            Me.InvokeAsync("UpdateAccount", New Object() {AuthObject, EntityObject}, Me.UpdateAccountOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The base class passes an InvokeCompletedEventArgs as arg. UpdateAccountCompletedEvent is
        ''' the event's hidden backing field, and it is Nothing when no handler is attached, in
        ''' which case the result is dropped silently. Errors and cancellation arrive through Error
        ''' and Cancelled instead of being thrown.
        ''' </summary>
        Private Sub OnUpdateAccountOperationCompleted(ByVal arg As Object)
            If (Not (Me.UpdateAccountCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UpdateAccountCompleted(Me, New UpdateAccountCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same wrapped literal shape as UpdateAccount. ResidentID is sent as a plain unqualified
        ''' string element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://StellarCommissary/", ResponseNamespace:="http://StellarCommissary/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DebitInquiry(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal AuthObject As AuthObject, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal ResidentID As String) As <System.Xml.Serialization.XmlElementAttribute("return", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ResponseObject
            ' Arguments are positional: AuthObject first, ResidentID second.
            Dim results() As Object = Me.Invoke("DebitInquiry", New Object() {AuthObject, ResidentID})
            Return CType(results(0),ResponseObject)
        End Function
        
        ''' <summary>
        ''' Begin half of the pair. Pair it with EndDebitInquiry on the returned IAsyncResult.
        ''' </summary>
        Public Function BeginDebitInquiry(ByVal AuthObject As AuthObject, ByVal ResidentID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("DebitInquiry", New Object() {AuthObject, ResidentID}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Rethrows any fault from the request and returns the single "return" element.
        ''' </summary>
        Public Function EndDebitInquiry(ByVal asyncResult As System.IAsyncResult) As ResponseObject
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),ResponseObject)
        End Function
        
        Public Overloads Sub DebitInquiryAsync(ByVal AuthObject As AuthObject, ByVal ResidentID As String)
            Me.DebitInquiryAsync(AuthObject, ResidentID, Nothing)
        End Sub
        
        ''' <summary>
        ''' Results are delivered only through DebitInquiryCompleted, so a handler must be attached
        ''' before the call completes.
        ''' </summary>
        Public Overloads Sub DebitInquiryAsync(ByVal AuthObject As AuthObject, ByVal ResidentID As String, ByVal userState As Object)
            If (Me.DebitInquiryOperationCompleted Is Nothing) Then
                Me.DebitInquiryOperationCompleted = AddressOf Me.OnDebitInquiryOperationCompleted
            End If
            Me.InvokeAsync("DebitInquiry", New Object() {AuthObject, ResidentID}, Me.DebitInquiryOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Drops the result when no DebitInquiryCompleted handler is attached.
        ''' </summary>
        Private Sub OnDebitInquiryOperationCompleted(ByVal arg As Object)
            If (Not (Me.DebitInquiryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DebitInquiryCompleted(Me, New DebitInquiryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' AmountInCents and TransactionID are Integers, written as their decimal text; for example
        ''' 1250 is sent as the element value 1250. The response's TransactionID is a String, so the
        ''' two are not the same type.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://StellarCommissary/", ResponseNamespace:="http://StellarCommissary/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DebitPurchase(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal AuthObject As AuthObject, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal ResidentID As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal AmountInCents As Integer, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal TransactionID As Integer) As <System.Xml.Serialization.XmlElementAttribute("return", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ResponseObject
            ' Four positional arguments, in the order AuthObject, ResidentID, AmountInCents,
            ' TransactionID.
            Dim results() As Object = Me.Invoke("DebitPurchase", New Object() {AuthObject, ResidentID, AmountInCents, TransactionID})
            Return CType(results(0),ResponseObject)
        End Function
        
        ''' <summary>
        ''' Begin half of the purchase call. Complete it with EndDebitPurchase.
        ''' </summary>
        Public Function BeginDebitPurchase(ByVal AuthObject As AuthObject, ByVal ResidentID As String, ByVal AmountInCents As Integer, ByVal TransactionID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("DebitPurchase", New Object() {AuthObject, ResidentID, AmountInCents, TransactionID}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Any fault from the purchase request is thrown here.
        ''' </summary>
        Public Function EndDebitPurchase(ByVal asyncResult As System.IAsyncResult) As ResponseObject
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),ResponseObject)
        End Function
        
        Public Overloads Sub DebitPurchaseAsync(ByVal AuthObject As AuthObject, ByVal ResidentID As String, ByVal AmountInCents As Integer, ByVal TransactionID As Integer)
            Me.DebitPurchaseAsync(AuthObject, ResidentID, AmountInCents, TransactionID, Nothing)
        End Sub
        
        ''' <summary>
        ''' Passes the same four values as the blocking call, plus the cached completion delegate
        ''' and userState.
        ''' </summary>
        Public Overloads Sub DebitPurchaseAsync(ByVal AuthObject As AuthObject, ByVal ResidentID As String, ByVal AmountInCents As Integer, ByVal TransactionID As Integer, ByVal userState As Object)
            If (Me.DebitPurchaseOperationCompleted Is Nothing) Then
                Me.DebitPurchaseOperationCompleted = AddressOf Me.OnDebitPurchaseOperationCompleted
            End If
            Me.InvokeAsync("DebitPurchase", New Object() {AuthObject, ResidentID, AmountInCents, TransactionID}, Me.DebitPurchaseOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises DebitPurchaseCompleted only when at least one handler is attached.
        ''' </summary>
        Private Sub OnDebitPurchaseOperationCompleted(ByVal arg As Object)
            If (Not (Me.DebitPurchaseCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DebitPurchaseCompleted(Me, New DebitPurchaseCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Refund takes a ResidentID and an Integer TransactionID but no amount. Whatever amount
        ''' the server returns arrives in ResponseObject.RefundAmount.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://StellarCommissary/", ResponseNamespace:="http://StellarCommissary/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DebitRefund(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal AuthObject As AuthObject, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal ResidentID As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal TransactionID As Integer) As <System.Xml.Serialization.XmlElementAttribute("return", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ResponseObject
            ' Positional order is AuthObject, ResidentID, TransactionID.
            Dim results() As Object = Me.Invoke("DebitRefund", New Object() {AuthObject, ResidentID, TransactionID})
            Return CType(results(0),ResponseObject)
        End Function
        
        ''' <summary>
        ''' Begin half of the refund call. Complete it with EndDebitRefund.
        ''' </summary>
        Public Function BeginDebitRefund(ByVal AuthObject As AuthObject, ByVal ResidentID As String, ByVal TransactionID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("DebitRefund", New Object() {AuthObject, ResidentID, TransactionID}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Any refund fault is rethrown here.
        ''' </summary>
        Public Function EndDebitRefund(ByVal asyncResult As System.IAsyncResult) As ResponseObject
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),ResponseObject)
        End Function
        
        Public Overloads Sub DebitRefundAsync(ByVal AuthObject As AuthObject, ByVal ResidentID As String, ByVal TransactionID As Integer)
            Me.DebitRefundAsync(AuthObject, ResidentID, TransactionID, Nothing)
        End Sub
        
        ''' <summary>
        ''' Caches OnDebitRefundOperationCompleted on first use, like the other Async methods.
        ''' </summary>
        Public Overloads Sub DebitRefundAsync(ByVal AuthObject As AuthObject, ByVal ResidentID As String, ByVal TransactionID As Integer, ByVal userState As Object)
            If (Me.DebitRefundOperationCompleted Is Nothing) Then
                Me.DebitRefundOperationCompleted = AddressOf Me.OnDebitRefundOperationCompleted
            End If
            Me.InvokeAsync("DebitRefund", New Object() {AuthObject, ResidentID, TransactionID}, Me.DebitRefundOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Forwards results, error, cancellation and userState to DebitRefundCompleted handlers, if
        ''' there are any.
        ''' </summary>
        Private Sub OnDebitRefundOperationCompleted(ByVal arg As Object)
            If (Not (Me.DebitRefundCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DebitRefundCompleted(Me, New DebitRefundCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The array is written as repeated EntityObject elements directly under the request
        ''' wrapper, with no container element. IsNullable makes a Nothing entry go out as a nil
        ''' element instead of being skipped. The reply is likewise a sequence of "return" elements,
        ''' where nil ones come back as Nothing entries.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://StellarCommissary/", ResponseNamespace:="http://StellarCommissary/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SynchronizeAccounts(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal AuthObject As AuthObject, <System.Xml.Serialization.XmlElementAttribute("EntityObject", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=true)> ByVal EntityObject() As EntityObject) As <System.Xml.Serialization.XmlElementAttribute("return", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=true)> ResponseObject()
            ' The whole EntityObject array occupies one slot of the argument array.
            Dim results() As Object = Me.Invoke("SynchronizeAccounts", New Object() {AuthObject, EntityObject})
            ' Here the first result slot holds an array, so the cast is to ResponseObject(), not
            ' to a single object.
            Return CType(results(0),ResponseObject())
        End Function
        
        ''' <summary>
        ''' Begin half of the batch call. Complete it with EndSynchronizeAccounts.
        ''' </summary>
        Public Function BeginSynchronizeAccounts(ByVal AuthObject As AuthObject, ByVal EntityObject() As EntityObject, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SynchronizeAccounts", New Object() {AuthObject, EntityObject}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the array of results and rethrows any batch fault.
        ''' </summary>
        Public Function EndSynchronizeAccounts(ByVal asyncResult As System.IAsyncResult) As ResponseObject()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),ResponseObject())
        End Function
        
        Public Overloads Sub SynchronizeAccountsAsync(ByVal AuthObject As AuthObject, ByVal EntityObject() As EntityObject)
            Me.SynchronizeAccountsAsync(AuthObject, EntityObject, Nothing)
        End Sub
        
        ''' <summary>
        ''' Passes the array and userState on, caching the completion delegate on first use.
        ''' </summary>
        Public Overloads Sub SynchronizeAccountsAsync(ByVal AuthObject As AuthObject, ByVal EntityObject() As EntityObject, ByVal userState As Object)
            If (Me.SynchronizeAccountsOperationCompleted Is Nothing) Then
                Me.SynchronizeAccountsOperationCompleted = AddressOf Me.OnSynchronizeAccountsOperationCompleted
            End If
            Me.InvokeAsync("SynchronizeAccounts", New Object() {AuthObject, EntityObject}, Me.SynchronizeAccountsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises SynchronizeAccountsCompleted only when at least one handler is attached.
        ''' </summary>
        Private Sub OnSynchronizeAccountsOperationCompleted(ByVal arg As Object)
            If (Not (Me.SynchronizeAccountsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SynchronizeAccountsCompleted(Me, New SynchronizeAccountsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Delegates to the base class, which cancels the pending XxxAsync call registered under
        ''' this userState. That call's Completed event then reports Cancelled.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Returns True only when the host equals "localhost", ignoring case, and the port is 1024
        ''' or higher. Examples: localhost on port 8080 gives True, localhost on port 80 gives
        ''' False, and a numeric loopback host gives False because only the host text is compared.
        ''' Nothing returns False. Text that System.Uri cannot parse throws, which makes the Url
        ''' setter fail before it assigns anything.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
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
    ''' Credentials sent as Username and Password child elements in the body of every request.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2102.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://StellarCommissary/")>  _
    Public Class AuthObject
        
        ''' <summary>
        ''' Serialized through the Username property. When it is Nothing, the element is left out of
        ''' the request.
        ''' </summary>
        Private usernameField As String
        
        Private passwordField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property Username() As String
            Get
                Return Me.usernameField
            End Get
            Set
                Me.usernameField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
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
    ''' Result of each operation, filled from the "return" element.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2102.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://StellarCommissary/")>  _
    Public Class ResponseObject
        
        Private successField As Boolean
        
        ''' <summary>
        ''' Following the XmlSerializer convention, this flag is True after reading only if a
        ''' Success element was present. A False Success with a False flag therefore means the
        ''' element was absent.
        ''' </summary>
        Private successFieldSpecified As Boolean
        
        Private errorMessageField As String
        
        ''' <summary>
        ''' Integers without a Specified companion: when their elements are missing they read as 0,
        ''' which looks the same as a real zero.
        ''' </summary>
        Private currentBalanceField As Integer
        
        Private refundAmountField As Integer
        
        ''' <summary>
        ''' A String here, even though the requests send TransactionID as an Integer.
        ''' </summary>
        Private transactionIDField As String
        
        Private duplicateTransactionField As Boolean
        
        ''' <summary>
        ''' True only when DuplicateTransaction was present in the response. Read it together with
        ''' DuplicateTransaction.
        ''' </summary>
        Private duplicateTransactionFieldSpecified As Boolean
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property Success() As Boolean
            Get
                Return Me.successField
            End Get
            Set
                Me.successField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Ignored by the serializer as an element. The serializer uses it to decide whether
        ''' Success is written and to record whether Success was read.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property SuccessSpecified() As Boolean
            Get
                Return Me.successFieldSpecified
            End Get
            Set
                Me.successFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property ErrorMessage() As String
            Get
                Return Me.errorMessageField
            End Get
            Set
                Me.errorMessageField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property CurrentBalance() As Integer
            Get
                Return Me.currentBalanceField
            End Get
            Set
                Me.currentBalanceField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property RefundAmount() As Integer
            Get
                Return Me.refundAmountField
            End Get
            Set
                Me.refundAmountField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property TransactionID() As String
            Get
                Return Me.transactionIDField
            End Get
            Set
                Me.transactionIDField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property DuplicateTransaction() As Boolean
            Get
                Return Me.duplicateTransactionField
            End Get
            Set
                Me.duplicateTransactionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Companion flag for DuplicateTransaction. When it is False on output,
        ''' DuplicateTransaction is not written at all.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property DuplicateTransactionSpecified() As Boolean
            Get
                Return Me.duplicateTransactionFieldSpecified
            End Get
            Set
                Me.duplicateTransactionFieldSpecified = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Account record sent by UpdateAccount and, as an array, by SynchronizeAccounts.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2102.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://StellarCommissary/")>  _
    Public Class EntityObject
        
        ''' <summary>
        ''' String fields that are Nothing are left out of the request element.
        ''' </summary>
        Private siteIDField As String
        
        Private residentIdField As String
        
        Private firstNameField As String
        
        Private middleNameField As String
        
        Private lastNameField As String
        
        Private suffixField As String
        
        Private location1Field As String
        
        Private location2Field As String
        
        Private location3Field As String
        
        Private location4Field As String
        
        Private pINField As String
        
        ''' <summary>
        ''' A Boolean without a Specified companion, so it is always serialized and defaults to
        ''' False.
        ''' </summary>
        Private isActiveField As Boolean
        
        ''' <summary>
        ''' DOB is plain text, and no format is enforced on this side.
        ''' </summary>
        Private dOBField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property SiteID() As String
            Get
                Return Me.siteIDField
            End Get
            Set
                Me.siteIDField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property ResidentId() As String
            Get
                Return Me.residentIdField
            End Get
            Set
                Me.residentIdField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property FirstName() As String
            Get
                Return Me.firstNameField
            End Get
            Set
                Me.firstNameField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property MiddleName() As String
            Get
                Return Me.middleNameField
            End Get
            Set
                Me.middleNameField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property LastName() As String
            Get
                Return Me.lastNameField
            End Get
            Set
                Me.lastNameField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property Suffix() As String
            Get
                Return Me.suffixField
            End Get
            Set
                Me.suffixField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property Location1() As String
            Get
                Return Me.location1Field
            End Get
            Set
                Me.location1Field = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property Location2() As String
            Get
                Return Me.location2Field
            End Get
            Set
                Me.location2Field = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property Location3() As String
            Get
                Return Me.location3Field
            End Get
            Set
                Me.location3Field = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property Location4() As String
            Get
                Return Me.location4Field
            End Get
            Set
                Me.location4Field = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property PIN() As String
            Get
                Return Me.pINField
            End Get
            Set
                Me.pINField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property IsActive() As Boolean
            Get
                Return Me.isActiveField
            End Get
            Set
                Me.isActiveField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property DOB() As String
            Get
                Return Me.dOBField
            End Get
            Set
                Me.dOBField = value
            End Set
        End Property
    End Class
    
End Namespace
