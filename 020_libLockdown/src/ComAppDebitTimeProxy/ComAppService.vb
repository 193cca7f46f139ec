' Wraps a remote SOAP service in a client with six operations. Each operation can be called three
' ways: a blocking call, a Begin/End pair, or an event-based Async call that raises its own
' Completed event. Every path packs its arguments into an object array in parameter order and
' passes it to the base class's Invoke, BeginInvoke or InvokeAsync under the operation's name. It
' then casts the first returned element to the declared result type. The endpoint URL comes from
' application settings at construction. The Url and UseDefaultCredentials properties share a flag,
' so default credentials turned on for a local endpoint are dropped when the URL moves away,
' unless the caller chose them.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ComAppDebitTimeProxy

    ''' <summary>
    ''' One instance holds one endpoint, one credential setting and the pending Async calls for all
    ''' six operations. Url, UseDefaultCredentials and CancelAsync are declared Shadows. Code that
    ''' holds this object through a base-class reference reaches the base members directly and skips
    ''' the flag bookkeeping below.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="ComAppDebitTimeProxy1Soap", [Namespace]:="http://tempuri.org/")>  _
    Public Class ComAppDebitTimeProxy1
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        ''' <summary>
        ''' Completion delegates for the event-based calls, one per operation. Each stays Nothing
        ''' until its first Async call creates it, and that instance is reused by later calls.
        ''' </summary>
        Private CollectPurchaseOperationCompleted As System.Threading.SendOrPostCallback

        Private DebitInquiryOperationCompleted As System.Threading.SendOrPostCallback

        Private DebitPurchaseOperationCompleted As System.Threading.SendOrPostCallback

        Private DebitRefundOperationCompleted As System.Threading.SendOrPostCallback

        Private SynchronizeAccountsOperationCompleted As System.Threading.SendOrPostCallback

        Private UpdateAccountOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' True once a caller has assigned UseDefaultCredentials, or when the starting URL is not
        ''' local. While it is False, the Url setter may switch default credentials off. Only the
        ''' constructor sets it to False.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean

        Public Sub New()
            MyBase.New
            ' This assignment goes through the shadowed Url setter below, so the credential rule
            ' there also runs during construction.
            Me.Url = Global.libLockdown.Settings.Default.libLockdown_ComAppDebitTimeProxy_ComAppDebitTimeProxy1
            ' Example: a localhost URL on port 8080 passes the check because 8080 is at least
            ' 1024, so default credentials are turned on. The same host on port 80 fails it, so
            ' the flag is set to True and the credentials are left as the base class has them.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                ' This must follow the line above. The shadowed UseDefaultCredentials setter sets
                ' the flag to True, and resetting it here marks the credentials as chosen by
                ' construction rather than by the caller. That lets a later move to a non-local
                ' URL undo them.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub

        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' Default credentials are dropped only when all three tests hold: the current URL
                ' is local, the caller never set the credentials, and the new URL is not local.
                ' Moving from localhost port 8080 to another host turns them off, while moving
                ' between two local ports keeps them. Because AndAlso short-circuits, the new
                ' value is parsed only after the first two tests pass.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' MyBase is used here so the flag stays False. A later move back to a local
                    ' URL does not turn default credentials on again; only the constructor does
                    ' that.
                    MyBase.UseDefaultCredentials = false
                End If
                MyBase.Url = value
            End Set
        End Property

        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Any assignment, even of the current value, marks the choice as the caller's, so
                ' later Url changes leave the credentials alone.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property

        ''' <summary>
        ''' Raised when an event-based CollectPurchase call finishes. If no handler is attached at
        ''' that moment, the outcome is discarded.
        ''' </summary>
        Public Event CollectPurchaseCompleted As CollectPurchaseCompletedEventHandler

        Public Event DebitInquiryCompleted As DebitInquiryCompletedEventHandler

        Public Event DebitPurchaseCompleted As DebitPurchaseCompletedEventHandler

        Public Event DebitRefundCompleted As DebitRefundCompletedEventHandler

        Public Event SynchronizeAccountsCompleted As SynchronizeAccountsCompletedEventHandler

        Public Event UpdateAccountCompleted As UpdateAccountCompletedEventHandler

        ''' <summary>
        ''' Document/literal, wrapped style: the request body is one element named for the
        ''' operation, and its children are named after the parameters. Renaming a parameter
        ''' therefore changes the message the service receives. AmountInCents is an Integer, so it
        ''' carries at most 2,147,483,647 cents, which is 21,474,836.47 in whole units.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CollectPurchase", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CollectPurchase(ByVal SecurityToken As String, ByVal Endpoint As String, ByVal PhoneNumber As String, ByVal FacilityCode As String, ByVal Address1 As String, ByVal Address2 As String, ByVal City As String, ByVal State As String, ByVal ZipCode As String, ByVal FirstName As String, ByVal LastName As String, ByVal AmountInCents As Integer, ByVal TransactionID As String, ByVal TokenCredentials As AnswerComponents) As ResponseObject
            ' The name string must match this method's name, because the base class looks up the
            ' operation's SOAP settings by it. The array must keep the parameter order, since
            ' elements are written in that order.
            Dim results() As Object = Me.Invoke("CollectPurchase", New Object() {SecurityToken, Endpoint, PhoneNumber, FacilityCode, Address1, Address2, City, State, ZipCode, FirstName, LastName, AmountInCents, TransactionID, TokenCredentials})
            ' With no ByRef parameters, the result array holds only the return value, at index 0.
            ' A SOAP fault arrives as an exception thrown by Invoke and never reaches this line.
            Return CType(results(0),ResponseObject)
        End Function

        ''' <summary>
        ''' Starts the same request without blocking. The callback and asyncState pass through to
        ''' the returned IAsyncResult, which must be given to EndCollectPurchase to get the result
        ''' or the call's exception.
        ''' </summary>
        Public Function BeginCollectPurchase(ByVal SecurityToken As String, ByVal Endpoint As String, ByVal PhoneNumber As String, ByVal FacilityCode As String, ByVal Address1 As String, ByVal Address2 As String, ByVal City As String, ByVal State As String, ByVal ZipCode As String, ByVal FirstName As String, ByVal LastName As String, ByVal AmountInCents As Integer, ByVal TransactionID As String, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("CollectPurchase", New Object() {SecurityToken, Endpoint, PhoneNumber, FacilityCode, Address1, Address2, City, State, ZipCode, FirstName, LastName, AmountInCents, TransactionID, TokenCredentials}, callback, asyncState)
        End Function

        Public Function EndCollectPurchase(ByVal asyncResult As System.IAsyncResult) As ResponseObject
            ' EndInvoke blocks until the request started by the matching Begin call finishes, then
            ' returns the same array shape as Invoke.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),ResponseObject)
        End Function

        ''' <summary>
        ''' Passes Nothing as userState. Use the other overload to tag a call, so CancelAsync can
        ''' target it and event handlers can tell overlapping results apart.
        ''' </summary>
        Public Overloads Sub CollectPurchaseAsync(ByVal SecurityToken As String, ByVal Endpoint As String, ByVal PhoneNumber As String, ByVal FacilityCode As String, ByVal Address1 As String, ByVal Address2 As String, ByVal City As String, ByVal State As String, ByVal ZipCode As String, ByVal FirstName As String, ByVal LastName As String, ByVal AmountInCents As Integer, ByVal TransactionID As String, ByVal TokenCredentials As AnswerComponents)
            Me.CollectPurchaseAsync(SecurityToken, Endpoint, PhoneNumber, FacilityCode, Address1, Address2, City, State, ZipCode, FirstName, LastName, AmountInCents, TransactionID, TokenCredentials, Nothing)
        End Sub

        Public Overloads Sub CollectPurchaseAsync(ByVal SecurityToken As String, ByVal Endpoint As String, ByVal PhoneNumber As String, ByVal FacilityCode As String, ByVal Address1 As String, ByVal Address2 As String, ByVal City As String, ByVal State As String, ByVal ZipCode As String, ByVal FirstName As String, ByVal LastName As String, ByVal AmountInCents As Integer, ByVal TransactionID As String, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            ' The delegate is created on first use and cached in its field, so repeated calls
            ' share one instance.
            If (Me.CollectPurchaseOperationCompleted Is Nothing) Then
                Me.CollectPurchaseOperationCompleted = AddressOf Me.OnCollectPurchaseOperationCompleted
            End If
            ' In the event-based pattern, the base class calls the cached delegate with an
            ' InvokeCompletedEventArgs. That call is posted to the synchronization context
            ' captured when the call started, so a UI caller receives the event on its own thread.
            Me.InvokeAsync("CollectPurchase", New Object() {SecurityToken, Endpoint, PhoneNumber, FacilityCode, Address1, Address2, City, State, ZipCode, FirstName, LastName, AmountInCents, TransactionID, TokenCredentials}, Me.CollectPurchaseOperationCompleted, userState)
        End Sub

        Private Sub OnCollectPurchaseOperationCompleted(ByVal arg As Object)
            ' CollectPurchaseCompletedEvent is the hidden delegate field behind the event. Testing
            ' it avoids building event arguments when nobody is listening.
            If (Not (Me.CollectPurchaseCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The raw result array, error, cancel flag and userState are forwarded unchanged.
                RaiseEvent CollectPurchaseCompleted(Me, New CollectPurchaseCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Same wire rules as CollectPurchase. This operation sends five arguments, identifies the
        ''' account by ResidentID and carries no amount.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/DebitInquiry", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DebitInquiry(ByVal SecurityToken As String, ByVal Endpoint As String, ByVal FacilityCode As String, ByVal ResidentID As String, ByVal TokenCredentials As AnswerComponents) As ResponseObject
            ' The array order must match the parameter order of the signature below.
            Dim results() As Object = Me.Invoke("DebitInquiry", New Object() {SecurityToken, Endpoint, FacilityCode, ResidentID, TokenCredentials})
            Return CType(results(0),ResponseObject)
        End Function

        ''' <summary>
        ''' Pair this call with EndDebitInquiry, using the IAsyncResult it returns.
        ''' </summary>
        Public Function BeginDebitInquiry(ByVal SecurityToken As String, ByVal Endpoint As String, ByVal FacilityCode As String, ByVal ResidentID As String, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("DebitInquiry", New Object() {SecurityToken, Endpoint, FacilityCode, ResidentID, TokenCredentials}, callback, asyncState)
        End Function

        Public Function EndDebitInquiry(ByVal asyncResult As System.IAsyncResult) As ResponseObject
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),ResponseObject)
        End Function

        Public Overloads Sub DebitInquiryAsync(ByVal SecurityToken As String, ByVal Endpoint As String, ByVal FacilityCode As String, ByVal ResidentID As String, ByVal TokenCredentials As AnswerComponents)
            Me.DebitInquiryAsync(SecurityToken, Endpoint, FacilityCode, ResidentID, TokenCredentials, Nothing)
        End Sub

        Public Overloads Sub DebitInquiryAsync(ByVal SecurityToken As String, ByVal Endpoint As String, ByVal FacilityCode As String, ByVal ResidentID As String, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            ' The handler delegate is created lazily on the first Async call, as for the other
            ' operations.
            If (Me.DebitInquiryOperationCompleted Is Nothing) Then
                Me.DebitInquiryOperationCompleted = AddressOf Me.OnDebitInquiryOperationCompleted
            End If
            Me.InvokeAsync("DebitInquiry", New Object() {SecurityToken, Endpoint, FacilityCode, ResidentID, TokenCredentials}, Me.DebitInquiryOperationCompleted, userState)
        End Sub

        Private Sub OnDebitInquiryOperationCompleted(ByVal arg As Object)
            ' With no subscriber, the finished call's outcome, including any error, is silently
            ' dropped.
            If (Not (Me.DebitInquiryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DebitInquiryCompleted(Me, New DebitInquiryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Sends an amount in cents and a TransactionID for an account identified by ResidentID. As
        ''' elsewhere, the Integer amount limits a single request to 2,147,483,647 cents.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/DebitPurchase", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DebitPurchase(ByVal SecurityToken As String, ByVal Endpoint As String, ByVal FacilityCode As String, ByVal ResidentID As String, ByVal AmountInCents As Integer, ByVal TransactionID As String, ByVal TokenCredentials As AnswerComponents) As ResponseObject
            ' The argument array must follow the parameter order: amount fifth, TransactionID
            ' sixth, credentials last.
            Dim results() As Object = Me.Invoke("DebitPurchase", New Object() {SecurityToken, Endpoint, FacilityCode, ResidentID, AmountInCents, TransactionID, TokenCredentials})
            Return CType(results(0),ResponseObject)
        End Function

        Public Function BeginDebitPurchase(ByVal SecurityToken As String, ByVal Endpoint As String, ByVal FacilityCode As String, ByVal ResidentID As String, ByVal AmountInCents As Integer, ByVal TransactionID As String, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("DebitPurchase", New Object() {SecurityToken, Endpoint, FacilityCode, ResidentID, AmountInCents, TransactionID, TokenCredentials}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Rethrows any failure of the request that BeginDebitPurchase started.
        ''' </summary>
        Public Function EndDebitPurchase(ByVal asyncResult As System.IAsyncResult) As ResponseObject
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),ResponseObject)
        End Function

        Public Overloads Sub DebitPurchaseAsync(ByVal SecurityToken As String, ByVal Endpoint As String, ByVal FacilityCode As String, ByVal ResidentID As String, ByVal AmountInCents As Integer, ByVal TransactionID As String, ByVal TokenCredentials As AnswerComponents)
            Me.DebitPurchaseAsync(SecurityToken, Endpoint, FacilityCode, ResidentID, AmountInCents, TransactionID, TokenCredentials, Nothing)
        End Sub

        Public Overloads Sub DebitPurchaseAsync(ByVal SecurityToken As String, ByVal Endpoint As String, ByVal FacilityCode As String, ByVal ResidentID As String, ByVal AmountInCents As Integer, ByVal TransactionID As String, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            If (Me.DebitPurchaseOperationCompleted Is Nothing) Then
                Me.DebitPurchaseOperationCompleted = AddressOf Me.OnDebitPurchaseOperationCompleted
            End If
            ' The userState passed here comes back in DebitPurchaseCompleted, which lets handlers
            ' match results to requests when several purchases are in flight.
            Me.InvokeAsync("DebitPurchase", New Object() {SecurityToken, Endpoint, FacilityCode, ResidentID, AmountInCents, TransactionID, TokenCredentials}, Me.DebitPurchaseOperationCompleted, userState)
        End Sub

        Private Sub OnDebitPurchaseOperationCompleted(ByVal arg As Object)
            If (Not (Me.DebitPurchaseCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DebitPurchaseCompleted(Me, New DebitPurchaseCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Sends a TransactionID but no amount, together with the same identifying arguments as
        ''' DebitPurchase.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/DebitRefund", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DebitRefund(ByVal SecurityToken As String, ByVal Endpoint As String, ByVal FacilityCode As String, ByVal ResidentID As String, ByVal TransactionID As String, ByVal TokenCredentials As AnswerComponents) As ResponseObject
            ' Six arguments: TransactionID comes before the credentials.
            Dim results() As Object = Me.Invoke("DebitRefund", New Object() {SecurityToken, Endpoint, FacilityCode, ResidentID, TransactionID, TokenCredentials})
            Return CType(results(0),ResponseObject)
        End Function

        Public Function BeginDebitRefund(ByVal SecurityToken As String, ByVal Endpoint As String, ByVal FacilityCode As String, ByVal ResidentID As String, ByVal TransactionID As String, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("DebitRefund", New Object() {SecurityToken, Endpoint, FacilityCode, ResidentID, TransactionID, TokenCredentials}, callback, asyncState)
        End Function

        Public Function EndDebitRefund(ByVal asyncResult As System.IAsyncResult) As ResponseObject
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),ResponseObject)
        End Function

        Public Overloads Sub DebitRefundAsync(ByVal SecurityToken As String, ByVal Endpoint As String, ByVal FacilityCode As String, ByVal ResidentID As String, ByVal TransactionID As String, ByVal TokenCredentials As AnswerComponents)
            Me.DebitRefundAsync(SecurityToken, Endpoint, FacilityCode, ResidentID, TransactionID, TokenCredentials, Nothing)
        End Sub

        Public Overloads Sub DebitRefundAsync(ByVal SecurityToken As String, ByVal Endpoint As String, ByVal FacilityCode As String, ByVal ResidentID As String, ByVal TransactionID As String, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            If (Me.DebitRefundOperationCompleted Is Nothing) Then
                Me.DebitRefundOperationCompleted = AddressOf Me.OnDebitRefundOperationCompleted
            End If
            ' Uses the delegate cached in DebitRefundOperationCompleted, so every DebitRefundAsync
            ' call reports through one handler.
            Me.InvokeAsync("DebitRefund", New Object() {SecurityToken, Endpoint, FacilityCode, ResidentID, TransactionID, TokenCredentials}, Me.DebitRefundOperationCompleted, userState)
        End Sub

        Private Sub OnDebitRefundOperationCompleted(ByVal arg As Object)
            If (Not (Me.DebitRefundCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DebitRefundCompleted(Me, New DebitRefundCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' The only operation that sends an array and returns an array. Accounts is serialized as
        ''' one wrapped argument holding its elements, and the reply's first element is read as an
        ''' array of ResponseObject.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SynchronizeAccounts", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SynchronizeAccounts(ByVal SecurityToken As String, ByVal Endpoint As String, ByVal FacilityCode As String, ByVal Accounts() As EntityObject, ByVal TokenCredentials As AnswerComponents) As ResponseObject()
            Dim results() As Object = Me.Invoke("SynchronizeAccounts", New Object() {SecurityToken, Endpoint, FacilityCode, Accounts, TokenCredentials})
            ' Casting to an array type succeeds when the deserialized element is that array type.
            ' A Nothing element comes back as Nothing, so callers should check before iterating.
            Return CType(results(0),ResponseObject())
        End Function

        Public Function BeginSynchronizeAccounts(ByVal SecurityToken As String, ByVal Endpoint As String, ByVal FacilityCode As String, ByVal Accounts() As EntityObject, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SynchronizeAccounts", New Object() {SecurityToken, Endpoint, FacilityCode, Accounts, TokenCredentials}, callback, asyncState)
        End Function

        Public Function EndSynchronizeAccounts(ByVal asyncResult As System.IAsyncResult) As ResponseObject()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns an array, matching the synchronous SynchronizeAccounts.
            Return CType(results(0),ResponseObject())
        End Function

        Public Overloads Sub SynchronizeAccountsAsync(ByVal SecurityToken As String, ByVal Endpoint As String, ByVal FacilityCode As String, ByVal Accounts() As EntityObject, ByVal TokenCredentials As AnswerComponents)
            Me.SynchronizeAccountsAsync(SecurityToken, Endpoint, FacilityCode, Accounts, TokenCredentials, Nothing)
        End Sub

        Public Overloads Sub SynchronizeAccountsAsync(ByVal SecurityToken As String, ByVal Endpoint As String, ByVal FacilityCode As String, ByVal Accounts() As EntityObject, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            If (Me.SynchronizeAccountsOperationCompleted Is Nothing) Then
                Me.SynchronizeAccountsOperationCompleted = AddressOf Me.OnSynchronizeAccountsOperationCompleted
            End If
            ' The Accounts array is placed in the argument list by reference, so changing it
            ' before the request is written can change what is sent.
            Me.InvokeAsync("SynchronizeAccounts", New Object() {SecurityToken, Endpoint, FacilityCode, Accounts, TokenCredentials}, Me.SynchronizeAccountsOperationCompleted, userState)
        End Sub

        Private Sub OnSynchronizeAccountsOperationCompleted(ByVal arg As Object)
            If (Not (Me.SynchronizeAccountsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SynchronizeAccountsCompleted(Me, New SynchronizeAccountsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Sends one EntityObject rather than the array that SynchronizeAccounts takes, and returns
        ''' a single ResponseObject.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/UpdateAccount", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateAccount(ByVal SecurityToken As String, ByVal Endpoint As String, ByVal FacilityCode As String, ByVal Account As EntityObject, ByVal TokenCredentials As AnswerComponents) As ResponseObject
            ' The name string must stay equal to the method name for the base class lookup to
            ' succeed.
            Dim results() As Object = Me.Invoke("UpdateAccount", New Object() {SecurityToken, Endpoint, FacilityCode, Account, TokenCredentials})
            Return CType(results(0),ResponseObject)
        End Function

        Public Function BeginUpdateAccount(ByVal SecurityToken As String, ByVal Endpoint As String, ByVal FacilityCode As String, ByVal Account As EntityObject, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("UpdateAccount", New Object() {SecurityToken, Endpoint, FacilityCode, Account, TokenCredentials}, callback, asyncState)
        End Function

        Public Function EndUpdateAccount(ByVal asyncResult As System.IAsyncResult) As ResponseObject
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),ResponseObject)
        End Function

        Public Overloads Sub UpdateAccountAsync(ByVal SecurityToken As String, ByVal Endpoint As String, ByVal FacilityCode As String, ByVal Account As EntityObject, ByVal TokenCredentials As AnswerComponents)
            Me.UpdateAccountAsync(SecurityToken, Endpoint, FacilityCode, Account, TokenCredentials, Nothing)
        End Sub

        Public Overloads Sub UpdateAccountAsync(ByVal SecurityToken As String, ByVal Endpoint As String, ByVal FacilityCode As String, ByVal Account As EntityObject, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            ' Created on first use and reused afterwards, like the other completion delegates.
            If (Me.UpdateAccountOperationCompleted Is Nothing) Then
                Me.UpdateAccountOperationCompleted = AddressOf Me.OnUpdateAccountOperationCompleted
            End If
            Me.InvokeAsync("UpdateAccount", New Object() {SecurityToken, Endpoint, FacilityCode, Account, TokenCredentials}, Me.UpdateAccountOperationCompleted, userState)
        End Sub

        Private Sub OnUpdateAccountOperationCompleted(ByVal arg As Object)
            ' As with the other operations, no handler means no event and no record of the
            ' outcome.
            If (Not (Me.UpdateAccountCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UpdateAccountCompleted(Me, New UpdateAccountCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Passes userState to the base class, which matches it against the userState given to a
        ''' pending event-based call.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub

        ''' <summary>
        ''' Treats a URL as local only when its host is localhost, compared without regard to case,
        ''' and its port is 1024 or higher. Port 8080 gives True, while port 80 or any other host
        ''' gives False.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                ' A Nothing or String.Empty URL returns False before any parsing is attempted.
                Return false
            End If
            ' A string that is not an absolute URI makes this constructor throw, and the exception
            ' reaches the caller of Url or the constructor.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' A URL with no explicit port uses its scheme's default, so a plain http localhost URL
            ' has port 80 and is not treated as local.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class

    ''' <summary>
    ''' A plain data holder passed as the last argument of every operation and serialized as XML
    ''' under the namespace in its attribute. It holds no logic, so both values go on the wire
    ''' exactly as they are set.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class AnswerComponents

        ''' <summary>
        ''' Nothing until set; the XML serializer leaves out a Nothing string property.
        ''' </summary>
        Private encryptedAnswerField As String

        ''' <summary>
        ''' As an Integer it defaults to 0 and is written on every request, so an unset code is sent
        ''' as 0.
        ''' </summary>
        Private emailCodeField As Integer

        ''' <summary>
        ''' Serialized as an element named after the property. Renaming the property changes the
        ''' element the service reads.
        ''' </summary>
        Public Property EncryptedAnswer() As String
            Get
                Return Me.encryptedAnswerField
            End Get
            Set
                Me.encryptedAnswerField = value
            End Set
        End Property

        ''' <summary>
        ''' Serialized as an element named after the property, like EncryptedAnswer.
        ''' </summary>
        Public Property EmailCode() As Integer
            Get
                Return Me.emailCodeField
            End Get
            Set
                Me.emailCodeField = value
            End Set
        End Property
    End Class

End Namespace
