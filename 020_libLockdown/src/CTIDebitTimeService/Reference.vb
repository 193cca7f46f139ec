' Client-side SOAP access to a remote debit service. The Application class sends five
' document-literal operations over HTTP: inquiry, purchase, refund, account synchronization and
' account update. DebitInquiry is the request body for the first of these. Each operation comes in
' three forms, and all of them go through the base protocol class: a blocking call through Invoke,
' a Begin/End pair through BeginInvoke and EndInvoke, and an event-based call through InvokeAsync
' whose completion callback raises a matching Completed event. The shadowed Url and
' UseDefaultCredentials properties share one flag, so moving away from a local address drops
' default credentials only when the caller never set them.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace CTIDebitTimeService

''' <summary>
''' The binding namespace qualifies every request and response element used by the operations below,
''' so it must match the service description.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Web.Services.WebServiceBindingAttribute(Name:="Application", [Namespace]:="http://rpc.customteleconnect.com/soap/")>  _
Public Class Application
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
    
    ''' <summary>
    ''' Completion delegates for the event-based calls, one per operation. Each stays Nothing until
    ''' the first matching Async call creates it, and is then reused for every later call.
    ''' </summary>
    Private DebitInquiryOperationCompleted As System.Threading.SendOrPostCallback
    
    Private DebitPurchaseOperationCompleted As System.Threading.SendOrPostCallback
    
    Private DebitRefundOperationCompleted As System.Threading.SendOrPostCallback
    
    Private SynchronizeAccountsOperationCompleted As System.Threading.SendOrPostCallback
    
    Private UpdateAccountOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' Set to True once the caller assigns UseDefaultCredentials, or by the constructor when its
    ''' address is not local. The Url setter reads it to decide whether it may turn default
    ''' credentials off.
    ''' </summary>
    Private useDefaultCredentialsSetExplicitly As Boolean
    
    ''' <summary>
    ''' For the fixed address the scheme is https, so the port is 443 and the host is not localhost.
    ''' IsLocalFileSystemWebService therefore returns False, and the Else branch marks credentials
    ''' as explicitly set, which stops the Url setter from ever clearing them later.
    ''' </summary>
    Public Sub New()
        MyBase.New
        ' Goes through the shadowed Url setter below, so its credential rule also runs for the
        ' first address.
        Me.Url = "https://rpc.customteleconnect.com/soap/ccn?wsdl"
        If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
            ' A localhost address on a port of 1024 or above gets default credentials. The flag
            ' stays False so that a later switch to a non-local Url can undo this.
            Me.UseDefaultCredentials = true
            Me.useDefaultCredentialsSetExplicitly = false
        Else
            Me.useDefaultCredentialsSetExplicitly = true
        End If
    End Sub
    
    ''' <summary>
    ''' Default credentials are turned off only when three things hold: the current address is
    ''' local, the caller never set UseDefaultCredentials, and the new address is not local. For
    ''' example, moving from localhost on port 8080 to another host clears them, while moving
    ''' between two localhost ports keeps them.
    ''' </summary>
    Public Shadows Property Url() As String
        Get
            Return MyBase.Url
        End Get
        Set
            If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                        AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                        AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                MyBase.UseDefaultCredentials = false
            End If
            ' The old address must be tested before this assignment, because afterwards MyBase.Url
            ' already holds the new value.
            MyBase.Url = value
        End Set
    End Property
    
    Public Shadows Property UseDefaultCredentials() As Boolean
        Get
            Return MyBase.UseDefaultCredentials
        End Get
        Set
            ' Any assignment, even of the current value, marks the choice as explicit; after that,
            ' Url changes never alter credentials.
            MyBase.UseDefaultCredentials = value
            Me.useDefaultCredentialsSetExplicitly = true
        End Set
    End Property
    
    ''' <summary>
    ''' These events are raised only by the matching Async overloads. The blocking and Begin/End
    ''' forms never raise them.
    ''' </summary>
    Public Event DebitInquiryCompleted As DebitInquiryCompletedEventHandler
    
    Public Event DebitPurchaseCompleted As DebitPurchaseCompletedEventHandler
    
    Public Event DebitRefundCompleted As DebitRefundCompletedEventHandler
    
    Public Event SynchronizeAccountsCompleted As SynchronizeAccountsCompletedEventHandler
    
    Public Event UpdateAccountCompleted As UpdateAccountCompletedEventHandler
    
    ''' <summary>
    ''' Bare parameter style sends the DebitInquiry object itself as the SOAP body element and
    ''' expects DebitInquiryResponse as the reply element. The string passed to Invoke must equal
    ''' this method's name so the base class can find these attributes.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("DebitInquiry", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
    Public Function DebitInquiry(<System.Xml.Serialization.XmlElementAttribute("DebitInquiry", [Namespace]:="http://rpc.customteleconnect.com/soap/")> ByVal DebitInquiry1 As DebitInquiry) As <System.Xml.Serialization.XmlElementAttribute("DebitInquiryResponse", [Namespace]:="http://rpc.customteleconnect.com/soap/")> DebitInquiryResponse
        ' Invoke blocks until the reply arrives and throws on a SOAP fault or transport error; the
        ' deserialized reply sits at index 0.
        Dim results() As Object = Me.Invoke("DebitInquiry", New Object() {DebitInquiry1})
        Return CType(results(0),DebitInquiryResponse)
    End Function
    
    ''' <summary>
    ''' Starts the call without blocking. The returned IAsyncResult must later be passed to
    ''' EndDebitInquiry, which waits if the call is still running.
    ''' </summary>
    Public Function BeginDebitInquiry(ByVal DebitInquiry1 As DebitInquiry, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("DebitInquiry", New Object() {DebitInquiry1}, callback, asyncState)
    End Function
    
    Public Function EndDebitInquiry(ByVal asyncResult As System.IAsyncResult) As DebitInquiryResponse
        ' EndInvoke rethrows any error from the call, so the cast is reached only with a completed
        ' reply.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),DebitInquiryResponse)
    End Function
    
    ''' <summary>
    ''' Starts the event-based call with a Nothing user state, so the Completed handler cannot tell
    ''' it apart from other calls started the same way.
    ''' </summary>
    Public Overloads Sub DebitInquiryAsync(ByVal DebitInquiry1 As DebitInquiry)
        Me.DebitInquiryAsync(DebitInquiry1, Nothing)
    End Sub
    
    Public Overloads Sub DebitInquiryAsync(ByVal DebitInquiry1 As DebitInquiry, ByVal userState As Object)
        ' The delegate is built on first use and cached in the field, so every later call reuses
        ' one instance.
        If (Me.DebitInquiryOperationCompleted Is Nothing) Then
            Me.DebitInquiryOperationCompleted = AddressOf Me.OnDebitInquiryOperationCompleted
        End If
        ' InvokeAsync returns at once. When the reply, an error or a cancellation arrives, it
        ' calls the cached delegate with an InvokeCompletedEventArgs.
        Me.InvokeAsync("DebitInquiry", New Object() {DebitInquiry1}, Me.DebitInquiryOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Converts the base class's completion argument into this operation's event arguments.
    ''' DebitInquiryCompletedEvent is the hidden delegate field behind the event; when no handler is
    ''' attached, the outcome, including any error, is dropped unread.
    ''' </summary>
    Private Sub OnDebitInquiryOperationCompleted(ByVal arg As Object)
        If (Not (Me.DebitInquiryCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent DebitInquiryCompleted(Me, New DebitInquiryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Uses the same mapping as DebitInquiry: the request object is the whole body, and
    ''' DebitPurchaseResponse is the reply element.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("DebitPurchase", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
    Public Function DebitPurchase(<System.Xml.Serialization.XmlElementAttribute("DebitPurchase", [Namespace]:="http://rpc.customteleconnect.com/soap/")> ByVal DebitPurchase1 As DebitPurchase) As <System.Xml.Serialization.XmlElementAttribute("DebitPurchaseResponse", [Namespace]:="http://rpc.customteleconnect.com/soap/")> DebitPurchaseResponse
        Dim results() As Object = Me.Invoke("DebitPurchase", New Object() {DebitPurchase1})
        Return CType(results(0),DebitPurchaseResponse)
    End Function
    
    Public Function BeginDebitPurchase(ByVal DebitPurchase1 As DebitPurchase, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("DebitPurchase", New Object() {DebitPurchase1}, callback, asyncState)
    End Function
    
    Public Function EndDebitPurchase(ByVal asyncResult As System.IAsyncResult) As DebitPurchaseResponse
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),DebitPurchaseResponse)
    End Function
    
    Public Overloads Sub DebitPurchaseAsync(ByVal DebitPurchase1 As DebitPurchase)
        Me.DebitPurchaseAsync(DebitPurchase1, Nothing)
    End Sub
    
    ''' <summary>
    ''' Has its own cached delegate, so purchase completions raise only DebitPurchaseCompleted.
    ''' </summary>
    Public Overloads Sub DebitPurchaseAsync(ByVal DebitPurchase1 As DebitPurchase, ByVal userState As Object)
        If (Me.DebitPurchaseOperationCompleted Is Nothing) Then
            Me.DebitPurchaseOperationCompleted = AddressOf Me.OnDebitPurchaseOperationCompleted
        End If
        Me.InvokeAsync("DebitPurchase", New Object() {DebitPurchase1}, Me.DebitPurchaseOperationCompleted, userState)
    End Sub
    
    Private Sub OnDebitPurchaseOperationCompleted(ByVal arg As Object)
        If (Not (Me.DebitPurchaseCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent DebitPurchaseCompleted(Me, New DebitPurchaseCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Uses the same request and reply mapping as the operations above, with refund element names.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("DebitRefund", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
    Public Function DebitRefund(<System.Xml.Serialization.XmlElementAttribute("DebitRefund", [Namespace]:="http://rpc.customteleconnect.com/soap/")> ByVal DebitRefund1 As DebitRefund) As <System.Xml.Serialization.XmlElementAttribute("DebitRefundResponse", [Namespace]:="http://rpc.customteleconnect.com/soap/")> DebitRefundResponse
        Dim results() As Object = Me.Invoke("DebitRefund", New Object() {DebitRefund1})
        Return CType(results(0),DebitRefundResponse)
    End Function
    
    Public Function BeginDebitRefund(ByVal DebitRefund1 As DebitRefund, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("DebitRefund", New Object() {DebitRefund1}, callback, asyncState)
    End Function
    
    Public Function EndDebitRefund(ByVal asyncResult As System.IAsyncResult) As DebitRefundResponse
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),DebitRefundResponse)
    End Function
    
    Public Overloads Sub DebitRefundAsync(ByVal DebitRefund1 As DebitRefund)
        Me.DebitRefundAsync(DebitRefund1, Nothing)
    End Sub
    
    Public Overloads Sub DebitRefundAsync(ByVal DebitRefund1 As DebitRefund, ByVal userState As Object)
        If (Me.DebitRefundOperationCompleted Is Nothing) Then
            Me.DebitRefundOperationCompleted = AddressOf Me.OnDebitRefundOperationCompleted
        End If
        Me.InvokeAsync("DebitRefund", New Object() {DebitRefund1}, Me.DebitRefundOperationCompleted, userState)
    End Sub
    
    Private Sub OnDebitRefundOperationCompleted(ByVal arg As Object)
        If (Not (Me.DebitRefundCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent DebitRefundCompleted(Me, New DebitRefundCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Uses the same mapping, with SynchronizeAccounts and SynchronizeAccountsResponse as the
    ''' elements.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("SynchronizeAccounts", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
    Public Function SynchronizeAccounts(<System.Xml.Serialization.XmlElementAttribute("SynchronizeAccounts", [Namespace]:="http://rpc.customteleconnect.com/soap/")> ByVal SynchronizeAccounts1 As SynchronizeAccounts) As <System.Xml.Serialization.XmlElementAttribute("SynchronizeAccountsResponse", [Namespace]:="http://rpc.customteleconnect.com/soap/")> SynchronizeAccountsResponse
        Dim results() As Object = Me.Invoke("SynchronizeAccounts", New Object() {SynchronizeAccounts1})
        Return CType(results(0),SynchronizeAccountsResponse)
    End Function
    
    Public Function BeginSynchronizeAccounts(ByVal SynchronizeAccounts1 As SynchronizeAccounts, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("SynchronizeAccounts", New Object() {SynchronizeAccounts1}, callback, asyncState)
    End Function
    
    Public Function EndSynchronizeAccounts(ByVal asyncResult As System.IAsyncResult) As SynchronizeAccountsResponse
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),SynchronizeAccountsResponse)
    End Function
    
    Public Overloads Sub SynchronizeAccountsAsync(ByVal SynchronizeAccounts1 As SynchronizeAccounts)
        Me.SynchronizeAccountsAsync(SynchronizeAccounts1, Nothing)
    End Sub
    
    Public Overloads Sub SynchronizeAccountsAsync(ByVal SynchronizeAccounts1 As SynchronizeAccounts, ByVal userState As Object)
        If (Me.SynchronizeAccountsOperationCompleted Is Nothing) Then
            Me.SynchronizeAccountsOperationCompleted = AddressOf Me.OnSynchronizeAccountsOperationCompleted
        End If
        Me.InvokeAsync("SynchronizeAccounts", New Object() {SynchronizeAccounts1}, Me.SynchronizeAccountsOperationCompleted, userState)
    End Sub
    
    Private Sub OnSynchronizeAccountsOperationCompleted(ByVal arg As Object)
        If (Not (Me.SynchronizeAccountsCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent SynchronizeAccountsCompleted(Me, New SynchronizeAccountsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Uses the same mapping, with UpdateAccount and UpdateAccountResponse as the elements.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("UpdateAccount", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
    Public Function UpdateAccount(<System.Xml.Serialization.XmlElementAttribute("UpdateAccount", [Namespace]:="http://rpc.customteleconnect.com/soap/")> ByVal UpdateAccount1 As UpdateAccount) As <System.Xml.Serialization.XmlElementAttribute("UpdateAccountResponse", [Namespace]:="http://rpc.customteleconnect.com/soap/")> UpdateAccountResponse
        Dim results() As Object = Me.Invoke("UpdateAccount", New Object() {UpdateAccount1})
        Return CType(results(0),UpdateAccountResponse)
    End Function
    
    Public Function BeginUpdateAccount(ByVal UpdateAccount1 As UpdateAccount, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("UpdateAccount", New Object() {UpdateAccount1}, callback, asyncState)
    End Function
    
    Public Function EndUpdateAccount(ByVal asyncResult As System.IAsyncResult) As UpdateAccountResponse
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),UpdateAccountResponse)
    End Function
    
    Public Overloads Sub UpdateAccountAsync(ByVal UpdateAccount1 As UpdateAccount)
        Me.UpdateAccountAsync(UpdateAccount1, Nothing)
    End Sub
    
    Public Overloads Sub UpdateAccountAsync(ByVal UpdateAccount1 As UpdateAccount, ByVal userState As Object)
        If (Me.UpdateAccountOperationCompleted Is Nothing) Then
            Me.UpdateAccountOperationCompleted = AddressOf Me.OnUpdateAccountOperationCompleted
        End If
        Me.InvokeAsync("UpdateAccount", New Object() {UpdateAccount1}, Me.UpdateAccountOperationCompleted, userState)
    End Sub
    
    Private Sub OnUpdateAccountOperationCompleted(ByVal arg As Object)
        If (Not (Me.UpdateAccountCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent UpdateAccountCompleted(Me, New UpdateAccountCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Passes straight to the base class. The userState must be the same object given to the Async
    ''' overload, or the pending call cannot be matched.
    ''' </summary>
    Public Shadows Sub CancelAsync(ByVal userState As Object)
        MyBase.CancelAsync(userState)
    End Sub
    
    ''' <summary>
    ''' An address counts as local only when its host is localhost, compared without regard to case,
    ''' and its port is 1024 or higher. For example, localhost on port 8080 gives True, localhost on
    ''' port 80 gives False, and any other host gives False whatever its port.
    ''' </summary>
    Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
        ' A missing address counts as not local. A non-empty string that is not an absolute URI
        ' makes New Uri throw a UriFormatException.
        If ((url Is Nothing)  _
                    OrElse (url Is String.Empty)) Then
            Return false
        End If
        Dim wsUri As System.Uri = New System.Uri(url)
        ' An address with no explicit port takes its scheme's default, so plain http and https
        ' localhost addresses fall below 1024 and are not local.
        If ((wsUri.Port >= 1024)  _
                    AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
            Return true
        End If
        Return false
    End Function
End Class

''' <summary>
''' Request body for DebitInquiry, serialized into the service namespace, with each property written
''' as a child element of the same name.
''' </summary>
<System.SerializableAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2102.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://rpc.customteleconnect.com/soap/")>  _
Public Class DebitInquiry
    
    Private auth_objField As AuthObject
    
    Private inmate_idField As String
    
    ''' <summary>
    ''' IsNullable sends a Nothing value as an element marked xsi:nil instead of leaving it out, so
    ''' the element is always present in the request.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
    Public Property auth_obj() As AuthObject
        Get
            Return Me.auth_objField
        End Get
        Set
            Me.auth_objField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Likewise, inmate_id goes out as a nil element when it is unset.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
    Public Property inmate_id() As String
        Get
            Return Me.inmate_idField
        End Get
        Set
            Me.inmate_idField = value
        End Set
    End Property
End Class

End Namespace
