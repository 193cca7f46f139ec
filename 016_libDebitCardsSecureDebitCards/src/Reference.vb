' Wraps three SOAP operations of a debit-card web service as client calls, and defines the
' XML-mapped types that their requests, responses and completion events carry. Each operation
' comes in three calling styles that share one parameter list: a blocking call, a Begin/End pair,
' and an event-based Async call whose completion callback turns the raw result array into typed
' event arguments. Every style hands the same ordered Object array to the base protocol, and
' element 0 of what comes back is the return value. The data classes are plain property bags that
' XmlSerializer fills or writes in the service's namespace. The CompletedEventArgs classes hold a
' result array until Result is read.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization


Partial Public Class DebitCards
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
    
    ''' <summary>
    ''' Cached completion delegate for GetACHDaysForReconcileAsync. It starts as Nothing and is set
    ''' on the first Async call, so later calls reuse one delegate instead of allocating a new one
    ''' each time.
    ''' </summary>
    Private GetACHDaysForReconcileOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' Cached completion delegate for GetReconcileTransactionsAsync, created lazily in the same way
    ''' as the one above.
    ''' </summary>
    Private GetReconcileTransactionsOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' Cached completion delegate for TestTransysaCredentialsAsync, created lazily on first use.
    ''' </summary>
    Private TestTransysaCredentialsOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' Completion callback for the SaveVirtualCard async call. The base protocol passes an
    ''' InvokeCompletedEventArgs typed as Object, and this handler copies its results, error, cancel
    ''' flag and user state into typed SaveVirtualCardCompletedEventArgs.
    ''' </summary>
    Private Sub OnSaveVirtualCardOperationCompleted(ByVal arg As Object)
        ' The event's backing delegate is tested first, so the event is raised only when a handler
        ' is attached. With no handler, the outcome of the call, including any error, goes
        ' nowhere.
        If (Not (Me.SaveVirtualCardCompletedEvent) Is Nothing) Then
            ' The cast holds because InvokeAsync hands its completion callback an
            ' InvokeCompletedEventArgs.
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent SaveVirtualCardCompleted(Me, New SaveVirtualCardCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Blocking call. The attribute fixes the SOAP action and namespaces and selects literal,
    ''' wrapped parameters, so the request body is one element named after the operation with one
    ''' child per parameter. The name string given to Invoke must equal this method's name, because
    ''' the base protocol looks up this attribute through that name.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://secure.alvoza.com/SecureService/DebitCards/GetACHDaysForReconcile", RequestNamespace:="https://secure.alvoza.com/SecureService/DebitCards", ResponseNamespace:="https://secure.alvoza.com/SecureService/DebitCards", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function GetACHDaysForReconcile(ByVal SecurityToken1 As String, ByVal SiteCode As String, ByVal DateFrom As Date, ByVal DateTo As Date, ByVal ANI As String, ByVal AgentNumber As String, ByVal ClientID As String, ByVal TokenCredentials As AccessTokenAnswerComponents) As String
        ' The order of the array must match the order of the parameters in the signature. DateFrom
        ' and DateTo go out as XML date-times, and TokenCredentials goes out as a nested
        ' AccessTokenAnswerComponents element. A SOAP fault or a transport failure surfaces here
        ' as an exception.
        Dim results() As Object = Me.Invoke("GetACHDaysForReconcile", New Object() {SecurityToken1, SiteCode, DateFrom, DateTo, ANI, AgentNumber, ClientID, TokenCredentials})
        ' results(0) holds the return value. If the response has no return element it is Nothing,
        ' and CType passes Nothing through unchanged.
        Return CType(results(0),String)
    End Function
    
    ''' <summary>
    ''' Starts the same request without blocking. The callback runs when the response arrives, and
    ''' asyncState comes back on the IAsyncResult. Pair this call with EndGetACHDaysForReconcile to
    ''' read the result.
    ''' </summary>
    Public Function BeginGetACHDaysForReconcile(ByVal SecurityToken1 As String, ByVal SiteCode As String, ByVal DateFrom As Date, ByVal DateTo As Date, ByVal ANI As String, ByVal AgentNumber As String, ByVal ClientID As String, ByVal TokenCredentials As AccessTokenAnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("GetACHDaysForReconcile", New Object() {SecurityToken1, SiteCode, DateFrom, DateTo, ANI, AgentNumber, ClientID, TokenCredentials}, callback, asyncState)
    End Function
    
    Public Function EndGetACHDaysForReconcile(ByVal asyncResult As System.IAsyncResult) As String
        ' EndInvoke waits if the call has not finished yet. It rethrows any fault or transport
        ' error from the request, so failures appear here rather than in the Begin method.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),String)
    End Function
    
    ''' <summary>
    ''' Overload without user state. It passes Nothing as userState, so the completed event cannot
    ''' tell this call apart from other calls by userState.
    ''' </summary>
    Public Overloads Sub GetACHDaysForReconcileAsync(ByVal SecurityToken1 As String, ByVal SiteCode As String, ByVal DateFrom As Date, ByVal DateTo As Date, ByVal ANI As String, ByVal AgentNumber As String, ByVal ClientID As String, ByVal TokenCredentials As AccessTokenAnswerComponents)
        Me.GetACHDaysForReconcileAsync(SecurityToken1, SiteCode, DateFrom, DateTo, ANI, AgentNumber, ClientID, TokenCredentials, Nothing)
    End Sub
    
    ''' <summary>
    ''' Event-based start. The result arrives through the GetACHDaysForReconcileCompleted event
    ''' instead of a return value.
    ''' </summary>
    Public Overloads Sub GetACHDaysForReconcileAsync(ByVal SecurityToken1 As String, ByVal SiteCode As String, ByVal DateFrom As Date, ByVal DateTo As Date, ByVal ANI As String, ByVal AgentNumber As String, ByVal ClientID As String, ByVal TokenCredentials As AccessTokenAnswerComponents, ByVal userState As Object)
        ' Creates the callback delegate on the first call only and keeps it in the field, so every
        ' later call reuses it.
        If (Me.GetACHDaysForReconcileOperationCompleted Is Nothing) Then
            Me.GetACHDaysForReconcileOperationCompleted = AddressOf Me.OnGetACHDaysForReconcileOperationCompleted
        End If
        ' InvokeAsync returns at once. Later, the base class calls the cached delegate through the
        ' synchronization context that was current when this call started. userState is the value
        ' that CancelAsync matches against.
        Me.InvokeAsync("GetACHDaysForReconcile", New Object() {SecurityToken1, SiteCode, DateFrom, DateTo, ANI, AgentNumber, ClientID, TokenCredentials}, Me.GetACHDaysForReconcileOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Turns the untyped completion for GetACHDaysForReconcile into typed event arguments built
    ''' from the same four parts: results, error, cancelled flag and user state.
    ''' </summary>
    Private Sub OnGetACHDaysForReconcileOperationCompleted(ByVal arg As Object)
        ' If no handler is attached, the event is not raised and the result is not delivered
        ' anywhere.
        If (Not (Me.GetACHDaysForReconcileCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent GetACHDaysForReconcileCompleted(Me, New GetACHDaysForReconcileCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Blocking call that returns an array of DebitReconcile rows. Unlike DateFrom and DateTo
    ''' above, ACHDate is a String, so whatever text the caller passes goes onto the wire unchanged,
    ''' with no date formatting applied here.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://secure.alvoza.com/SecureService/DebitCards/GetReconcileTransactions", RequestNamespace:="https://secure.alvoza.com/SecureService/DebitCards", ResponseNamespace:="https://secure.alvoza.com/SecureService/DebitCards", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function GetReconcileTransactions(ByVal SecurityToken1 As String, ByVal SiteCode As String, ByVal ACHDate As String, ByVal ANI As String, ByVal AgentNumber As String, ByVal ClientID As String, ByVal TokenCredentials As AccessTokenAnswerComponents) As DebitReconcile()
        ' Seven arguments in signature order; this call has no DateFrom/DateTo pair.
        Dim results() As Object = Me.Invoke("GetReconcileTransactions", New Object() {SecurityToken1, SiteCode, ACHDate, ANI, AgentNumber, ClientID, TokenCredentials})
        ' A missing list element deserializes to Nothing and an empty list to a zero-length array,
        ' so callers should test for Nothing before looping over the rows.
        Return CType(results(0),DebitReconcile())
    End Function
    
    ''' <summary>
    ''' Non-blocking start of GetReconcileTransactions; finish it with EndGetReconcileTransactions.
    ''' </summary>
    Public Function BeginGetReconcileTransactions(ByVal SecurityToken1 As String, ByVal SiteCode As String, ByVal ACHDate As String, ByVal ANI As String, ByVal AgentNumber As String, ByVal ClientID As String, ByVal TokenCredentials As AccessTokenAnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("GetReconcileTransactions", New Object() {SecurityToken1, SiteCode, ACHDate, ANI, AgentNumber, ClientID, TokenCredentials}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Rethrows any failure from the request and casts the first result to the row array.
    ''' </summary>
    Public Function EndGetReconcileTransactions(ByVal asyncResult As System.IAsyncResult) As DebitReconcile()
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),DebitReconcile())
    End Function
    
    ''' <summary>
    ''' Overload that passes Nothing as userState.
    ''' </summary>
    Public Overloads Sub GetReconcileTransactionsAsync(ByVal SecurityToken1 As String, ByVal SiteCode As String, ByVal ACHDate As String, ByVal ANI As String, ByVal AgentNumber As String, ByVal ClientID As String, ByVal TokenCredentials As AccessTokenAnswerComponents)
        Me.GetReconcileTransactionsAsync(SecurityToken1, SiteCode, ACHDate, ANI, AgentNumber, ClientID, TokenCredentials, Nothing)
    End Sub
    
    ''' <summary>
    ''' Event-based start. The rows arrive through GetReconcileTransactionsCompleted.
    ''' </summary>
    Public Overloads Sub GetReconcileTransactionsAsync(ByVal SecurityToken1 As String, ByVal SiteCode As String, ByVal ACHDate As String, ByVal ANI As String, ByVal AgentNumber As String, ByVal ClientID As String, ByVal TokenCredentials As AccessTokenAnswerComponents, ByVal userState As Object)
        ' Lazy creation of the shared completion delegate, following the same pattern as
        ' GetACHDaysForReconcileAsync.
        If (Me.GetReconcileTransactionsOperationCompleted Is Nothing) Then
            Me.GetReconcileTransactionsOperationCompleted = AddressOf Me.OnGetReconcileTransactionsOperationCompleted
        End If
        ' The argument list must stay identical to the blocking call's list, because all three
        ' styles go through the same operation name.
        Me.InvokeAsync("GetReconcileTransactions", New Object() {SecurityToken1, SiteCode, ACHDate, ANI, AgentNumber, ClientID, TokenCredentials}, Me.GetReconcileTransactionsOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Wraps the raw completion into typed arguments for GetReconcileTransactionsCompleted. It does
    ''' nothing when no handler is attached.
    ''' </summary>
    Private Sub OnGetReconcileTransactionsOperationCompleted(ByVal arg As Object)
        If (Not (Me.GetReconcileTransactionsCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent GetReconcileTransactionsCompleted(Me, New GetReconcileTransactionsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Blocking call with four string arguments and no SecurityToken1 or TokenCredentials, unlike
    ''' the two reconcile operations. Its argument order is SiteCode, ClientID, ANI, AgentNumber,
    ''' which differs from the order in the reconcile calls, so copying an argument list from one to
    ''' the other would misplace values.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://secure.alvoza.com/SecureService/DebitCards/TestTransysaCredentials", RequestNamespace:="https://secure.alvoza.com/SecureService/DebitCards", ResponseNamespace:="https://secure.alvoza.com/SecureService/DebitCards", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function TestTransysaCredentials(ByVal SiteCode As String, ByVal ClientID As String, ByVal ANI As String, ByVal AgentNumber As String) As String
        ' The array order follows this method's own signature, not the order used by the reconcile
        ' calls.
        Dim results() As Object = Me.Invoke("TestTransysaCredentials", New Object() {SiteCode, ClientID, ANI, AgentNumber})
        ' The return value is a single string taken from results(0), or Nothing if it is absent.
        Return CType(results(0),String)
    End Function
    
    ''' <summary>
    ''' Non-blocking start of TestTransysaCredentials; finish it with EndTestTransysaCredentials.
    ''' </summary>
    Public Function BeginTestTransysaCredentials(ByVal SiteCode As String, ByVal ClientID As String, ByVal ANI As String, ByVal AgentNumber As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("TestTransysaCredentials", New Object() {SiteCode, ClientID, ANI, AgentNumber}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Waits if needed, rethrows failures, and returns the string result.
    ''' </summary>
    Public Function EndTestTransysaCredentials(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),String)
    End Function
    
    ''' <summary>
    ''' Overload that passes Nothing as userState.
    ''' </summary>
    Public Overloads Sub TestTransysaCredentialsAsync(ByVal SiteCode As String, ByVal ClientID As String, ByVal ANI As String, ByVal AgentNumber As String)
        Me.TestTransysaCredentialsAsync(SiteCode, ClientID, ANI, AgentNumber, Nothing)
    End Sub
    
    ''' <summary>
    ''' Event-based start. The string result arrives through TestTransysaCredentialsCompleted.
    ''' </summary>
    Public Overloads Sub TestTransysaCredentialsAsync(ByVal SiteCode As String, ByVal ClientID As String, ByVal ANI As String, ByVal AgentNumber As String, ByVal userState As Object)
        ' Lazy creation of the completion delegate on the first call only.
        If (Me.TestTransysaCredentialsOperationCompleted Is Nothing) Then
            Me.TestTransysaCredentialsOperationCompleted = AddressOf Me.OnTestTransysaCredentialsOperationCompleted
        End If
        ' Same four arguments in the same order as the blocking call.
        Me.InvokeAsync("TestTransysaCredentials", New Object() {SiteCode, ClientID, ANI, AgentNumber}, Me.TestTransysaCredentialsOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Converts the raw completion into typed arguments for TestTransysaCredentialsCompleted, only
    ''' when a handler is attached.
    ''' </summary>
    Private Sub OnTestTransysaCredentialsOperationCompleted(ByVal arg As Object)
        If (Not (Me.TestTransysaCredentialsCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent TestTransysaCredentialsCompleted(Me, New TestTransysaCredentialsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Shadows the base method with the same signature and only forwards to it. It cancels the
    ''' pending Async call that was started with this userState, and that call's completed event
    ''' then reports Cancelled, so reading its Result throws.
    ''' </summary>
    Public Shadows Sub CancelAsync(ByVal userState As Object)
        MyBase.CancelAsync(userState)
    End Sub
    
    ''' <summary>
    ''' Returns True only when the url points at the name localhost on a port of 1024 or higher.
    ''' Both tests must hold.
    ''' </summary>
    Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
        ' A url that is Nothing, or is the String.Empty instance, returns False without being
        ' parsed.
        If ((url Is Nothing)  _
                    OrElse (url Is String.Empty)) Then
            Return false
        End If
        ' The Uri constructor throws UriFormatException for a relative or malformed url, so
        ' callers must pass an absolute address.
        Dim wsUri As System.Uri = New System.Uri(url)
        If ((wsUri.Port >= 1024)  _
                    AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
            Return true
        End If
        ' Any other host, or a port below 1024, ends here.
        Return false
    End Function
End Class

''' <summary>
''' Result record that the card-operation completed-event arguments below expose through Result.
''' Success and Status are two separate Boolean flags that are read independently. GUID and Amount
''' arrive as text and are never parsed here. Missing elements leave the Booleans False and the
''' strings Nothing.
''' </summary>
<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://secure.alvoza.com/SecureService/DebitCards"),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class clWSDebitRelease
    Inherits Object
    
    ''' <summary>
    ''' Defaults to False, so an instance with no Success element reads as a failure.
    ''' </summary>
    Private successField As Boolean
    
    ''' <summary>
    ''' Text of the error for the result; it stays Nothing when the service omits it.
    ''' </summary>
    Private errorMessageField As String
    
    Private gUIDField As String
    
    Private statusField As Boolean
    
    Private cardHolderField As String
    
    Private amountField As String
    
    Public Property Success() As Boolean
        Get
            Return Me.successField
        End Get
        Set
            Me.successField = value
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
    
    ''' <summary>
    ''' GUID is a String here, not a System.Guid as in PhysicalVirtualPair, so no format check
    ''' happens on read or write.
    ''' </summary>
    Public Property GUID() As String
        Get
            Return Me.gUIDField
        End Get
        Set
            Me.gUIDField = value
        End Set
    End Property
    
    Public Property Status() As Boolean
        Get
            Return Me.statusField
        End Get
        Set
            Me.statusField = value
        End Set
    End Property
    
    Public Property CardHolder() As String
        Get
            Return Me.cardHolderField
        End Get
        Set
            Me.cardHolderField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Amount is a string, so any arithmetic needs the caller to parse it, using the format the
    ''' service sends.
    ''' </summary>
    Public Property Amount() As String
        Get
            Return Me.amountField
        End Get
        Set
            Me.amountField = value
        End Set
    End Property
End Class

''' <summary>
''' One row from GetReconcileTransactions. All four fields are strings, including Amount and
''' TransDate, so sorting or summing rows requires parsing first.
''' </summary>
<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://secure.alvoza.com/SecureService/DebitCards"),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class DebitReconcile
    Inherits Object
    
    Private transactionIDField As String
    
    ''' <summary>
    ''' ReleaseGUID is text, so it can only be matched against other values by string comparison.
    ''' </summary>
    Private releaseGUIDField As String
    
    Private amountField As String
    
    ''' <summary>
    ''' TransDate is not converted to a Date, so its format is whatever the service returns.
    ''' </summary>
    Private transDateField As String
    
    Public Property TransactionID() As String
        Get
            Return Me.transactionIDField
        End Get
        Set
            Me.transactionIDField = value
        End Set
    End Property
    
    Public Property ReleaseGUID() As String
        Get
            Return Me.releaseGUIDField
        End Get
        Set
            Me.releaseGUIDField = value
        End Set
    End Property
    
    Public Property Amount() As String
        Get
            Return Me.amountField
        End Get
        Set
            Me.amountField = value
        End Set
    End Property
    
    Public Property TransDate() As String
        Get
            Return Me.transDateField
        End Get
        Set
            Me.transDateField = value
        End Set
    End Property
End Class

''' <summary>
''' Pairs an outcome with an Integer balance. Success is the first Responses member, value 0, so a
''' fresh instance, or one whose Response element is missing, reads as Success with Balance 0.
''' </summary>
<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://secure.alvoza.com/SecureService/DebitCards"),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class GetVirtualCardBalanceResponse
    Inherits Object
    
    Private responseField As Responses
    
    ''' <summary>
    ''' Integer, unlike the string balances in PhysicalVirtualPair, so moving a value between the
    ''' two types needs a conversion.
    ''' </summary>
    Private balanceField As Integer
    
    Public Property Response() As Responses
        Get
            Return Me.responseField
        End Get
        Set
            Me.responseField = value
        End Set
    End Property
    
    Public Property Balance() As Integer
        Get
            Return Me.balanceField
        End Get
        Set
            Me.balanceField = value
        End Set
    End Property
End Class

''' <summary>
''' Describes one payment card with its holder's name and address. Expiry month and year are
''' separate strings. PaymentTicket is a System.Guid that defaults to Guid.Empty, and ID defaults to
''' 0 when absent.
''' </summary>
<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://secure.alvoza.com/SecureService/DebitCards"),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class WSPaymentMethod2
    Inherits Object
    
    Private nameField As String
    
    Private maskedAccountField As String
    
    Private paymentTicketField As System.Guid
    
    Private firstNameField As String
    
    Private lastNameField As String
    
    Private middleNameField As String
    
    Private suffixField As String
    
    Private address1Field As String
    
    Private address2Field As String
    
    Private cityField As String
    
    Private stateField As String
    
    Private zIPField As String
    
    ''' <summary>
    ''' Type can hold only PropertyCreditCard, the single PaymentMethodTypes member. XmlSerializer
    ''' throws during deserialization if this element carries any other text.
    ''' </summary>
    Private typeField As PaymentMethodTypes
    
    Private exMonthField As String
    
    Private exYearField As String
    
    ''' <summary>
    ''' Defaults to False when the element is missing.
    ''' </summary>
    Private isSubscriptionMethodField As Boolean
    
    Private idField As Integer
    
    Private cardTypeField As String
    
    Public Property Name() As String
        Get
            Return Me.nameField
        End Get
        Set
            Me.nameField = value
        End Set
    End Property
    
    Public Property MaskedAccount() As String
        Get
            Return Me.maskedAccountField
        End Get
        Set
            Me.maskedAccountField = value
        End Set
    End Property
    
    Public Property PaymentTicket() As System.Guid
        Get
            Return Me.paymentTicketField
        End Get
        Set
            Me.paymentTicketField = value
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
    
    Public Property LastName() As String
        Get
            Return Me.lastNameField
        End Get
        Set
            Me.lastNameField = value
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
    
    Public Property Suffix() As String
        Get
            Return Me.suffixField
        End Get
        Set
            Me.suffixField = value
        End Set
    End Property
    
    Public Property Address1() As String
        Get
            Return Me.address1Field
        End Get
        Set
            Me.address1Field = value
        End Set
    End Property
    
    Public Property Address2() As String
        Get
            Return Me.address2Field
        End Get
        Set
            Me.address2Field = value
        End Set
    End Property
    
    Public Property City() As String
        Get
            Return Me.cityField
        End Get
        Set
            Me.cityField = value
        End Set
    End Property
    
    Public Property State() As String
        Get
            Return Me.stateField
        End Get
        Set
            Me.stateField = value
        End Set
    End Property
    
    Public Property ZIP() As String
        Get
            Return Me.zIPField
        End Get
        Set
            Me.zIPField = value
        End Set
    End Property
    
    Public Property Type() As PaymentMethodTypes
        Get
            Return Me.typeField
        End Get
        Set
            Me.typeField = value
        End Set
    End Property
    
    Public Property ExMonth() As String
        Get
            Return Me.exMonthField
        End Get
        Set
            Me.exMonthField = value
        End Set
    End Property
    
    Public Property ExYear() As String
        Get
            Return Me.exYearField
        End Get
        Set
            Me.exYearField = value
        End Set
    End Property
    
    Public Property IsSubscriptionMethod() As Boolean
        Get
            Return Me.isSubscriptionMethodField
        End Get
        Set
            Me.isSubscriptionMethodField = value
        End Set
    End Property
    
    Public Property ID() As Integer
        Get
            Return Me.idField
        End Get
        Set
            Me.idField = value
        End Set
    End Property
    
    Public Property CardType() As String
        Get
            Return Me.cardTypeField
        End Get
        Set
            Me.cardTypeField = value
        End Set
    End Property
End Class

''' <summary>
''' Groups a physical card and a virtual card, each a full WSPaymentMethod2, with a balance string
''' for each. Either card is Nothing if the service omits it, so check it before reading its
''' properties.
''' </summary>
<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://secure.alvoza.com/SecureService/DebitCards"),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class PhysicalVirtualPair
    Inherits Object
    
    ''' <summary>
    ''' ResidentGUID is a System.Guid, so an absent element reads as Guid.Empty rather than Nothing.
    ''' </summary>
    Private residentGUIDField As System.Guid
    
    Private physicalCardField As WSPaymentMethod2
    
    Private virtualCardField As WSPaymentMethod2
    
    ''' <summary>
    ''' The balances are strings, unlike the Integer Balance in GetVirtualCardBalanceResponse.
    ''' </summary>
    Private physicalCardBalanceField As String
    
    Private virtualCardBalanceField As String
    
    Public Property ResidentGUID() As System.Guid
        Get
            Return Me.residentGUIDField
        End Get
        Set
            Me.residentGUIDField = value
        End Set
    End Property
    
    Public Property PhysicalCard() As WSPaymentMethod2
        Get
            Return Me.physicalCardField
        End Get
        Set
            Me.physicalCardField = value
        End Set
    End Property
    
    Public Property VirtualCard() As WSPaymentMethod2
        Get
            Return Me.virtualCardField
        End Get
        Set
            Me.virtualCardField = value
        End Set
    End Property
    
    Public Property PhysicalCardBalance() As String
        Get
            Return Me.physicalCardBalanceField
        End Get
        Set
            Me.physicalCardBalanceField = value
        End Set
    End Property
    
    Public Property VirtualCardBalance() As String
        Get
            Return Me.virtualCardBalanceField
        End Get
        Set
            Me.virtualCardBalanceField = value
        End Set
    End Property
End Class

''' <summary>
''' Record of two strings: a card number and a GUID, both kept as text with no format checks.
''' </summary>
<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://secure.alvoza.com/SecureService/DebitCards"),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class clWSDebitReleaseLoader
    Inherits Object
    
    Private cardNumberField As String
    
    Private gUIDField As String
    
    Public Property CardNumber() As String
        Get
            Return Me.cardNumberField
        End Get
        Set
            Me.cardNumberField = value
        End Set
    End Property
    
    Public Property GUID() As String
        Get
            Return Me.gUIDField
        End Get
        Set
            Me.gUIDField = value
        End Set
    End Property
End Class

''' <summary>
''' Result of a load. A missing Success element reads as False. TransactionID and Message are
''' strings that stay Nothing when absent.
''' </summary>
<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://secure.alvoza.com/SecureService/DebitCards"),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class DebitCreditLoadVirtualResponse
    Inherits Object
    
    Private successField As Boolean
    
    Private transactionIDField As String
    
    Private messageField As String
    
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
    
    Public Property Message() As String
        Get
            Return Me.messageField
        End Get
        Set
            Me.messageField = value
        End Set
    End Property
End Class

''' <summary>
''' Has no members, so XmlSerializer writes it as an empty element and skips any child content the
''' service returns for it. Nothing inside is kept for a round trip.
''' </summary>
<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://secure.alvoza.com/SecureService/DebitCards"),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class ExtensionDataObject
    Inherits Object
End Class

''' <summary>
''' Credential object passed as TokenCredentials to both reconcile operations. EmailCode is an
''' Integer that defaults to 0. EncryptedAnswer is sent exactly as set, with no encoding or
''' encryption done in this class.
''' </summary>
<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://secure.alvoza.com/SecureService/DebitCards"),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class AccessTokenAnswerComponents
    Inherits Object
    
    ''' <summary>
    ''' Typed as the empty ExtensionDataObject, so whatever the service places here is not
    ''' preserved.
    ''' </summary>
    Private extensionDataField As ExtensionDataObject
    
    Private emailCodeField As Integer
    
    Private encryptedAnswerField As String
    
    Public Property ExtensionData() As ExtensionDataObject
        Get
            Return Me.extensionDataField
        End Get
        Set
            Me.extensionDataField = value
        End Set
    End Property
    
    Public Property EmailCode() As Integer
        Get
            Return Me.emailCodeField
        End Get
        Set
            Me.emailCodeField = value
        End Set
    End Property
    
    Public Property EncryptedAnswer() As String
        Get
            Return Me.encryptedAnswerField
        End Get
        Set
            Me.encryptedAnswerField = value
        End Set
    End Property
End Class

''' <summary>
''' Typed completion data for an event-based call. The constructor is Friend, so only code in this
''' assembly builds instances. It stores the raw result array without reading it.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class ChangeDebitCardInformationCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' Response values in order; index 0 is the return value.
    ''' </summary>
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    ''' <summary>
    ''' RaiseExceptionIfNecessary throws InvalidOperationException when the call was cancelled, and
    ''' a TargetInvocationException wrapping Error when it failed. Check Cancelled and Error before
    ''' reading Result to avoid these throws.
    ''' </summary>
    Public ReadOnly Property Result() As clWSDebitRelease
        Get
            Me.RaiseExceptionIfNecessary
            ' The cast happens on every read; a Nothing result passes through as Nothing.
            Return CType(Me.results(0),clWSDebitRelease)
        End Get
    End Property
End Class

''' <summary>
''' Same shape and checks as ChangeDebitCardInformationCompletedEventArgs; Result yields a
''' clWSDebitRelease.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class ChangeDebitCardInformation2CompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As clWSDebitRelease
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),clWSDebitRelease)
        End Get
    End Property
End Class

''' <summary>
''' Same shape again; the array is read only when Result is accessed.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class ChangeDebitCardInformation3CompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As clWSDebitRelease
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),clWSDebitRelease)
        End Get
    End Property
End Class

''' <summary>
''' Same pattern; Result throws for a cancelled or failed call before casting.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class ChangeDebitCardInformation4CompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As clWSDebitRelease
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),clWSDebitRelease)
        End Get
    End Property
End Class

''' <summary>
''' Completion data whose Result is a clWSDebitRelease, guarded by the same cancel and error checks.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class LoadDebitCardCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As clWSDebitRelease
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),clWSDebitRelease)
        End Get
    End Property
End Class

''' <summary>
''' Same structure as LoadDebitCardCompletedEventArgs.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class LoadDebitCard2CompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As clWSDebitRelease
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),clWSDebitRelease)
        End Get
    End Property
End Class

''' <summary>
''' Same structure; index 0 of the stored array is the only value read.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class LoadDebitCard3CompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As clWSDebitRelease
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),clWSDebitRelease)
        End Get
    End Property
End Class

''' <summary>
''' Same structure and guard as the other load variants.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class LoadDebitCard4CompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As clWSDebitRelease
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),clWSDebitRelease)
        End Get
    End Property
End Class

''' <summary>
''' Same structure; the constructor passes error, cancel flag and user state to the base class.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class LoadDebitCard5CompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As clWSDebitRelease
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),clWSDebitRelease)
        End Get
    End Property
End Class

''' <summary>
''' Result here is a String, not a clWSDebitRelease, so handlers for this call receive text.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class LoadVirtualDebitCardlessCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As String
        Get
            Me.RaiseExceptionIfNecessary
            ' Cast to String after the cancel and error checks; an absent value gives Nothing.
            Return CType(Me.results(0),String)
        End Get
    End Property
End Class

''' <summary>
''' Same as LoadVirtualDebitCardlessCompletedEventArgs, with a String Result.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class LoadVirtualDebitCardless2CompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As String
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),String)
        End Get
    End Property
End Class

''' <summary>
''' Completion data for an unload call; Result is a clWSDebitRelease behind the usual checks.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class UnloadDebitCardCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As clWSDebitRelease
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),clWSDebitRelease)
        End Get
    End Property
End Class

''' <summary>
''' Same shape as UnloadDebitCardCompletedEventArgs.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class UnloadDebitCard2CompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As clWSDebitRelease
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),clWSDebitRelease)
        End Get
    End Property
End Class

''' <summary>
''' Outcome values used by GetVirtualCardBalanceResponse.Response. XmlSerializer maps them by member
''' name.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://secure.alvoza.com/SecureService/DebitCards")>  _
Public Enum Responses
    ''' <summary>
    ''' Value 0, so it is also the default of any Responses field that was never set.
    ''' </summary>
    Success
    ''' <summary>
    ''' Value 1; the XML text Failure maps here.
    ''' </summary>
    Failure
End Enum

''' <summary>
''' Payment method kinds for WSPaymentMethod2.Type.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://secure.alvoza.com/SecureService/DebitCards")>  _
Public Enum PaymentMethodTypes
    ''' <summary>
    ''' The only member, value 0. A WSPaymentMethod2 created in code reports this type until Type is
    ''' set.
    ''' </summary>
    PropertyCreditCard
End Enum
