' Client-side SOAP proxy calls for a set of payment-service operations: transaction status, BIN
' summaries, customer codes for bank accounts, transaction limits, transaction lookups, settlement
' and payment-method retrieval. Each operation is offered in up to three forms: a blocking method
' built on Invoke, a Begin/End pair built on BeginInvoke and EndInvoke, and an event-based XAsync
' method built on InvokeAsync. The event form lazily caches one completion delegate per operation
' in a class field. That delegate routes the base class's InvokeCompletedEventArgs into a typed
' XCompleted event. An End method needs the IAsyncResult from its own Begin, and an XCompleted
' handler must be attached before the result arrives or the result is lost.
Imports System.Math
Imports appLockdown.Library
Imports System.Xml
Imports log4net
Imports GrapeCity.ActiveReports
Imports Infragistics.Win
Imports System.Runtime.Caching

Namespace CreditCardFunctions
Partial Public Class CCService
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

    ''' <summary>
    ''' Starts the status call without blocking; the three values go into the request in this order.
    ''' The returned IAsyncResult is the only link to the matching End method, and callback receives
    ''' asyncState through it.
    ''' </summary>
    Public Function BeginAcculynkTransactionStatus2(ByVal Password As String, ByVal GCNumber As Integer, ByVal GCNumberSpecified As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("AcculynkTransactionStatus2", New Object() {Password, GCNumber, GCNumberSpecified}, callback, asyncState)
    End Function

    ''' <summary>
    ''' Waits if the call has not finished yet. A transport error or SOAP fault from the remote call
    ''' is thrown here, not from the Begin method.
    ''' </summary>
    Public Function EndAcculynkTransactionStatus2(ByVal asyncResult As System.IAsyncResult) As AcculynkTransactionStatusResponse()
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' EndInvoke returns the return value first, so index 0 holds the response array; a nil
        ' reply gives Nothing, not an empty array.
        Return CType(results(0), AcculynkTransactionStatusResponse())
    End Function

    ''' <summary>
    ''' Passes Nothing as userState, so completions started through this overload cannot be told
    ''' apart by UserState in the event args.
    ''' </summary>
    Public Overloads Sub AcculynkTransactionStatus2Async(ByVal Password As String, ByVal GCNumber As Integer, ByVal GCNumberSpecified As Boolean)
        Me.AcculynkTransactionStatus2Async(Password, GCNumber, GCNumberSpecified, Nothing)
    End Sub

    ''' <summary>
    ''' Event-based form: the result is not returned but delivered through
    ''' AcculynkTransactionStatus2Completed, and userState is echoed back unchanged so a handler can
    ''' tie each completion to its request.
    ''' </summary>
    Public Overloads Sub AcculynkTransactionStatus2Async(ByVal Password As String, ByVal GCNumber As Integer, ByVal GCNumberSpecified As Boolean, ByVal userState As Object)
        ' The completion delegate is created on first use and then kept in the field for the life
        ' of this proxy, so later calls reuse it instead of allocating a new one.
        If (Me.AcculynkTransactionStatus2OperationCompleted Is Nothing) Then
            Me.AcculynkTransactionStatus2OperationCompleted = AddressOf Me.OnAcculynkTransactionStatus2OperationCompleted
        End If
        ' Returns at once. When the call finishes, the base class invokes the cached delegate with
        ' an InvokeCompletedEventArgs holding results, error, the cancel flag and userState.
        Me.InvokeAsync("AcculynkTransactionStatus2", New Object() {Password, GCNumber, GCNumberSpecified}, Me.AcculynkTransactionStatus2OperationCompleted, userState)
    End Sub

    ''' <summary>
    ''' Bridge from the untyped base-class completion to the typed public event.
    ''' </summary>
    Private Sub OnAcculynkTransactionStatus2OperationCompleted(ByVal arg As Object)
        ' This is the event's backing delegate. With no handler attached, the completion,
        ' including any error, is dropped without notice.
        If (Not (Me.AcculynkTransactionStatus2CompletedEvent) Is Nothing) Then
            ' InvokeAsync hands this method an InvokeCompletedEventArgs passed as Object, so the
            ' cast recovers its four fields.
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Error and Cancelled are carried into the event args rather than thrown, so handlers
            ' must check them before they read the result.
            RaiseEvent AcculynkTransactionStatus2Completed(Me, New AcculynkTransactionStatus2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' Blocking BIN summary call. StartDateSpecified and EndDateSpecified are XmlIgnore flags that
    ''' pair with the dates by name. When a flag is False, the serializer leaves that date out of
    ''' the request entirely. For example, a StartDate with StartDateSpecified False sends no start
    ''' date at all.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICCService/GetBinSummary", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function GetBinSummary(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> ByVal Password As String, ByVal StartDate As Date, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal StartDateSpecified As Boolean, ByVal EndDate As Date, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal EndDateSpecified As Boolean) As <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=True), System.Xml.Serialization.XmlArrayItemAttribute(Namespace:="http://schemas.datacontract.org/2004/07/SecureService")> BinSummary()
        ' Invoke binds the array to the method parameters by position, flags included, so this
        ' order must match the signature exactly.
        Dim results() As Object = Me.Invoke("GetBinSummary", New Object() {Password, StartDate, StartDateSpecified, EndDate, EndDateSpecified})
        ' The return is marked IsNullable, so a nil reply arrives as Nothing rather than as an
        ' empty BinSummary array.
        Return CType(results(0), BinSummary())
    End Function

    ''' <summary>
    ''' Begin half of the GetBinSummary pair. The same Specified rule applies to both dates.
    ''' </summary>
    Public Function BeginGetBinSummary(ByVal Password As String, ByVal StartDate As Date, ByVal StartDateSpecified As Boolean, ByVal EndDate As Date, ByVal EndDateSpecified As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("GetBinSummary", New Object() {Password, StartDate, StartDateSpecified, EndDate, EndDateSpecified}, callback, asyncState)
    End Function

    ''' <summary>
    ''' Returns the BinSummary array for the call started by BeginGetBinSummary, or Nothing for a
    ''' nil reply. Remote errors surface here.
    ''' </summary>
    Public Function EndGetBinSummary(ByVal asyncResult As System.IAsyncResult) As BinSummary()
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), BinSummary())
    End Function

    ''' <summary>
    ''' Overload with no userState; Nothing is forwarded.
    ''' </summary>
    Public Overloads Sub GetBinSummaryAsync(ByVal Password As String, ByVal StartDate As Date, ByVal StartDateSpecified As Boolean, ByVal EndDate As Date, ByVal EndDateSpecified As Boolean)
        Me.GetBinSummaryAsync(Password, StartDate, StartDateSpecified, EndDate, EndDateSpecified, Nothing)
    End Sub

    ''' <summary>
    ''' Event-based GetBinSummary. The array reaches handlers through GetBinSummaryCompleted, with
    ''' userState echoed back.
    ''' </summary>
    Public Overloads Sub GetBinSummaryAsync(ByVal Password As String, ByVal StartDate As Date, ByVal StartDateSpecified As Boolean, ByVal EndDate As Date, ByVal EndDateSpecified As Boolean, ByVal userState As Object)
        ' Binds OnGetBinSummaryOperationCompleted once per proxy and reuses it afterward.
        If (Me.GetBinSummaryOperationCompleted Is Nothing) Then
            Me.GetBinSummaryOperationCompleted = AddressOf Me.OnGetBinSummaryOperationCompleted
        End If
        ' The Date values are value types, so they are copied into the argument array here, and
        ' later changes to the caller's variables cannot alter this request.
        Me.InvokeAsync("GetBinSummary", New Object() {Password, StartDate, StartDateSpecified, EndDate, EndDateSpecified}, Me.GetBinSummaryOperationCompleted, userState)
    End Sub

    Private Sub OnGetBinSummaryOperationCompleted(ByVal arg As Object)
        ' If nothing subscribes to GetBinSummaryCompleted, the result and any error are discarded.
        If (Not (Me.GetBinSummaryCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Wraps the untyped results so handlers read the BinSummary array through the typed
            ' event args.
            RaiseEvent GetBinSummaryCompleted(Me, New GetBinSummaryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' Blocking lookup that maps one account and routing pair to a customer code string. All three
    ''' strings are IsNullable, so passing Nothing sends an explicit nil element instead of omitting
    ''' it.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICCService/GetCustomerCodeForBankAccount", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function GetCustomerCodeForBankAccount(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> ByVal Password As String, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> ByVal Account As String, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> ByVal routing As String) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> String
        Dim results() As Object = Me.Invoke("GetCustomerCodeForBankAccount", New Object() {Password, Account, routing})
        ' A nil reply becomes Nothing, so callers must handle Nothing before they use the code.
        Return CType(results(0), String)
    End Function

    ''' <summary>
    ''' Begin form. Account and routing keep the same order as in the blocking call.
    ''' </summary>
    Public Function BeginGetCustomerCodeForBankAccount(ByVal Password As String, ByVal Account As String, ByVal routing As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("GetCustomerCodeForBankAccount", New Object() {Password, Account, routing}, callback, asyncState)
    End Function

    ''' <summary>
    ''' Returns the code string for the call started by BeginGetCustomerCodeForBankAccount, or
    ''' Nothing for a nil reply.
    ''' </summary>
    Public Function EndGetCustomerCodeForBankAccount(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), String)
    End Function

    ''' <summary>
    ''' Forwards Nothing as userState.
    ''' </summary>
    Public Overloads Sub GetCustomerCodeForBankAccountAsync(ByVal Password As String, ByVal Account As String, ByVal routing As String)
        Me.GetCustomerCodeForBankAccountAsync(Password, Account, routing, Nothing)
    End Sub

    ''' <summary>
    ''' Event-based form. The code string arrives through GetCustomerCodeForBankAccountCompleted
    ''' together with the echoed userState.
    ''' </summary>
    Public Overloads Sub GetCustomerCodeForBankAccountAsync(ByVal Password As String, ByVal Account As String, ByVal routing As String, ByVal userState As Object)
        ' Delegate caching as in the other operations: created once, then reused.
        If (Me.GetCustomerCodeForBankAccountOperationCompleted Is Nothing) Then
            Me.GetCustomerCodeForBankAccountOperationCompleted = AddressOf Me.OnGetCustomerCodeForBankAccountOperationCompleted
        End If
        ' Strings are immutable, so the values placed in the array here are exactly what is sent.
        Me.InvokeAsync("GetCustomerCodeForBankAccount", New Object() {Password, Account, routing}, Me.GetCustomerCodeForBankAccountOperationCompleted, userState)
    End Sub

    Private Sub OnGetCustomerCodeForBankAccountOperationCompleted(ByVal arg As Object)
        ' With no subscriber, the completion is silently dropped.
        If (Not (Me.GetCustomerCodeForBankAccountCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Results, error, cancel flag and userState are passed through unchanged to the typed
            ' args.
            RaiseEvent GetCustomerCodeForBankAccountCompleted(Me, New GetCustomerCodeForBankAccountCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' Batch form of the single-account lookup. Accounts and Routing travel as two separate string
    ''' arrays in the serialization arrays namespace. The reply is an array of
    ''' WsTransferClassesBankAccountCode items. Both input arrays are sent unchanged, in the order
    ''' given.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICCService/GetCustomerCodesForBankAccounts", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function GetCustomerCodesForBankAccounts(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> ByVal Password As String, <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=True), System.Xml.Serialization.XmlArrayItemAttribute(Namespace:="http://schemas.microsoft.com/2003/10/Serialization/Arrays")> ByVal Accounts() As String, <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=True), System.Xml.Serialization.XmlArrayItemAttribute(Namespace:="http://schemas.microsoft.com/2003/10/Serialization/Arrays")> ByVal Routing() As String) As <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=True), System.Xml.Serialization.XmlArrayItemAttribute(Namespace:="http://schemas.datacontract.org/2004/07/SecureService.WsTransferClasses")> WsTransferClassesBankAccountCode()
        ' Each array is one element of the argument list, not spread out, so Invoke sees three
        ' parameters in total.
        Dim results() As Object = Me.Invoke("GetCustomerCodesForBankAccounts", New Object() {Password, Accounts, Routing})
        ' Nothing when the service returns a nil array.
        Return CType(results(0), WsTransferClassesBankAccountCode())
    End Function

    ''' <summary>
    ''' Begin form of the batch lookup. The arrays are supplied here and are not needed again by the
    ''' End call.
    ''' </summary>
    Public Function BeginGetCustomerCodesForBankAccounts(ByVal Password As String, ByVal Accounts() As String, ByVal Routing() As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("GetCustomerCodesForBankAccounts", New Object() {Password, Accounts, Routing}, callback, asyncState)
    End Function

    ''' <summary>
    ''' Returns the WsTransferClassesBankAccountCode array for the call started by
    ''' BeginGetCustomerCodesForBankAccounts, or throws the remote error.
    ''' </summary>
    Public Function EndGetCustomerCodesForBankAccounts(ByVal asyncResult As System.IAsyncResult) As WsTransferClassesBankAccountCode()
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), WsTransferClassesBankAccountCode())
    End Function

    ''' <summary>
    ''' Forwards Nothing as userState.
    ''' </summary>
    Public Overloads Sub GetCustomerCodesForBankAccountsAsync(ByVal Password As String, ByVal Accounts() As String, ByVal Routing() As String)
        Me.GetCustomerCodesForBankAccountsAsync(Password, Accounts, Routing, Nothing)
    End Sub

    ''' <summary>
    ''' Event-based batch lookup. Completion raises GetCustomerCodesForBankAccountsCompleted.
    ''' </summary>
    Public Overloads Sub GetCustomerCodesForBankAccountsAsync(ByVal Password As String, ByVal Accounts() As String, ByVal Routing() As String, ByVal userState As Object)
        ' Delegate is created once per proxy and reused afterward.
        If (Me.GetCustomerCodesForBankAccountsOperationCompleted Is Nothing) Then
            Me.GetCustomerCodesForBankAccountsOperationCompleted = AddressOf Me.OnGetCustomerCodesForBankAccountsOperationCompleted
        End If
        Me.InvokeAsync("GetCustomerCodesForBankAccounts", New Object() {Password, Accounts, Routing}, Me.GetCustomerCodesForBankAccountsOperationCompleted, userState)
    End Sub

    Private Sub OnGetCustomerCodesForBankAccountsOperationCompleted(ByVal arg As Object)
        ' No subscriber means the batch result is discarded.
        If (Not (Me.GetCustomerCodesForBankAccountsCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' The typed args expose the same Results array that EndInvoke would give.
            RaiseEvent GetCustomerCodesForBankAccountsCompleted(Me, New GetCustomerCodesForBankAccountsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' Unlike the other operations this is a Sub: the integer result and its Specified flag come
    ''' back through ByRef parameters. When the reply omits the result element,
    ''' CheckTransactionLimitResultSpecified is False and the integer keeps its default of 0, so
    ''' check the flag before trusting the number.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICCService/CheckTransactionLimit", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Sub CheckTransactionLimit(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> ByVal Password As String, ByVal GuidRef As String, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> ByVal CustomerCode As String, ByRef CheckTransactionLimitResult As Integer, <System.Xml.Serialization.XmlIgnoreAttribute()> ByRef CheckTransactionLimitResultSpecified As Boolean)
        ' GuidRef has no IsNullable, so a Nothing value is left out of the request, while a
        ' Nothing CustomerCode is sent as an explicit nil.
        Dim results() As Object = Me.Invoke("CheckTransactionLimit", New Object() {Password, GuidRef, CustomerCode})
        ' The output parts come back in declaration order: index 0 is the integer result and index
        ' 1 is its Specified flag.
        CheckTransactionLimitResult = CType(results(0), Integer)
        CheckTransactionLimitResultSpecified = CType(results(1), Boolean)
    End Sub

    ''' <summary>
    ''' Begin form. It has no ByRef outputs, because both values are produced later by
    ''' EndCheckTransactionLimit.
    ''' </summary>
    Public Function BeginCheckTransactionLimit(ByVal Password As String, ByVal GuidRef As String, ByVal CustomerCode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("CheckTransactionLimit", New Object() {Password, GuidRef, CustomerCode}, callback, asyncState)
    End Function

    ''' <summary>
    ''' Assigns both outputs through ByRef. If the remote call failed, EndInvoke throws before
    ''' either one is written.
    ''' </summary>
    Public Sub EndCheckTransactionLimit(ByVal asyncResult As System.IAsyncResult, ByRef CheckTransactionLimitResult As Integer, ByRef CheckTransactionLimitResultSpecified As Boolean)
        Dim results() As Object = Me.EndInvoke(asyncResult)
        CheckTransactionLimitResult = CType(results(0), Integer)
        CheckTransactionLimitResultSpecified = CType(results(1), Boolean)
    End Sub

    ''' <summary>
    ''' Forwards Nothing as userState.
    ''' </summary>
    Public Overloads Sub CheckTransactionLimitAsync(ByVal Password As String, ByVal GuidRef As String, ByVal CustomerCode As String)
        Me.CheckTransactionLimitAsync(Password, GuidRef, CustomerCode, Nothing)
    End Sub

    ''' <summary>
    ''' Event-based form. Because there are no ByRef parameters on this path, handlers read both
    ''' values from the event args.
    ''' </summary>
    Public Overloads Sub CheckTransactionLimitAsync(ByVal Password As String, ByVal GuidRef As String, ByVal CustomerCode As String, ByVal userState As Object)
        ' One completion delegate per proxy, created on first use.
        If (Me.CheckTransactionLimitOperationCompleted Is Nothing) Then
            Me.CheckTransactionLimitOperationCompleted = AddressOf Me.OnCheckTransactionLimitOperationCompleted
        End If
        Me.InvokeAsync("CheckTransactionLimit", New Object() {Password, GuidRef, CustomerCode}, Me.CheckTransactionLimitOperationCompleted, userState)
    End Sub

    Private Sub OnCheckTransactionLimitOperationCompleted(ByVal arg As Object)
        ' With no handler attached, the limit result is lost.
        If (Not (Me.CheckTransactionLimitCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Both output values stay inside invokeArgs.Results and are handed to the typed args
            ' together.
            RaiseEvent CheckTransactionLimitCompleted(Me, New CheckTransactionLimitCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' Blocking call that returns the wsATMTransaction records for one payment ticket.
    ''' PaymentTicket is not nullable, so Nothing drops the element entirely, whereas a Nothing
    ''' Password is sent as nil.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICCService/GetTransactionsByPaymentTicket", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function GetTransactionsByPaymentTicket(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> ByVal Password As String, ByVal PaymentTicket As String) As <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=True), System.Xml.Serialization.XmlArrayItemAttribute(Namespace:="http://schemas.datacontract.org/2004/07/SecureService")> wsATMTransaction()
        Dim results() As Object = Me.Invoke("GetTransactionsByPaymentTicket", New Object() {Password, PaymentTicket})
        ' Nothing for a nil reply; otherwise an array that may be empty.
        Return CType(results(0), wsATMTransaction())
    End Function

    ''' <summary>
    ''' Begin form of the ticket lookup.
    ''' </summary>
    Public Function BeginGetTransactionsByPaymentTicket(ByVal Password As String, ByVal PaymentTicket As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("GetTransactionsByPaymentTicket", New Object() {Password, PaymentTicket}, callback, asyncState)
    End Function

    ''' <summary>
    ''' Returns the transactions for the call started by BeginGetTransactionsByPaymentTicket, and
    ''' throws any remote error.
    ''' </summary>
    Public Function EndGetTransactionsByPaymentTicket(ByVal asyncResult As System.IAsyncResult) As wsATMTransaction()
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), wsATMTransaction())
    End Function

    ''' <summary>
    ''' Forwards Nothing as userState.
    ''' </summary>
    Public Overloads Sub GetTransactionsByPaymentTicketAsync(ByVal Password As String, ByVal PaymentTicket As String)
        Me.GetTransactionsByPaymentTicketAsync(Password, PaymentTicket, Nothing)
    End Sub

    ''' <summary>
    ''' Event-based ticket lookup. Completion raises GetTransactionsByPaymentTicketCompleted.
    ''' </summary>
    Public Overloads Sub GetTransactionsByPaymentTicketAsync(ByVal Password As String, ByVal PaymentTicket As String, ByVal userState As Object)
        ' Delegate is cached after the first call.
        If (Me.GetTransactionsByPaymentTicketOperationCompleted Is Nothing) Then
            Me.GetTransactionsByPaymentTicketOperationCompleted = AddressOf Me.OnGetTransactionsByPaymentTicketOperationCompleted
        End If
        Me.InvokeAsync("GetTransactionsByPaymentTicket", New Object() {Password, PaymentTicket}, Me.GetTransactionsByPaymentTicketOperationCompleted, userState)
    End Sub

    Private Sub OnGetTransactionsByPaymentTicketOperationCompleted(ByVal arg As Object)
        ' The result is dropped when there is no subscriber.
        If (Not (Me.GetTransactionsByPaymentTicketCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Typed args carry the untyped results, error and userState.
            RaiseEvent GetTransactionsByPaymentTicketCompleted(Me, New GetTransactionsByPaymentTicketCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' Blocking settlement of one CCSettleRequest. TestMode reaches the service only when
    ''' TestModeSpecified is True. With False, the element is omitted whatever TestMode holds, so
    ''' TestMode True with TestModeSpecified False sends no test flag.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICCService/Settle", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function Settle(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> ByVal Password As String, ByVal TestMode As Boolean, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal TestModeSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> ByVal Request As CCSettleRequest) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> CCSettleResponse
        ' Request is serialized during Invoke, so its field values at this moment are what the
        ' service receives.
        Dim results() As Object = Me.Invoke("Settle", New Object() {Password, TestMode, TestModeSpecified, Request})
        ' IsNullable on the return means a nil reply gives Nothing rather than an empty
        ' CCSettleResponse.
        Return CType(results(0), CCSettleResponse)
    End Function

    ''' <summary>
    ''' Begin form of Settle. The same TestMode and Specified pairing applies.
    ''' </summary>
    Public Function BeginSettle(ByVal Password As String, ByVal TestMode As Boolean, ByVal TestModeSpecified As Boolean, ByVal Request As CCSettleRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("Settle", New Object() {Password, TestMode, TestModeSpecified, Request}, callback, asyncState)
    End Function

    ''' <summary>
    ''' Returns the CCSettleResponse for the call started by BeginSettle. Remote errors are thrown
    ''' here.
    ''' </summary>
    Public Function EndSettle(ByVal asyncResult As System.IAsyncResult) As CCSettleResponse
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), CCSettleResponse)
    End Function

    ''' <summary>
    ''' Forwards Nothing as userState.
    ''' </summary>
    Public Overloads Sub SettleAsync(ByVal Password As String, ByVal TestMode As Boolean, ByVal TestModeSpecified As Boolean, ByVal Request As CCSettleRequest)
        Me.SettleAsync(Password, TestMode, TestModeSpecified, Request, Nothing)
    End Sub

    ''' <summary>
    ''' Event-based settlement. The response arrives through SettleCompleted with userState echoed
    ''' back.
    ''' </summary>
    Public Overloads Sub SettleAsync(ByVal Password As String, ByVal TestMode As Boolean, ByVal TestModeSpecified As Boolean, ByVal Request As CCSettleRequest, ByVal userState As Object)
        ' Delegate is created once and kept on the proxy.
        If (Me.SettleOperationCompleted Is Nothing) Then
            Me.SettleOperationCompleted = AddressOf Me.OnSettleOperationCompleted
        End If
        ' Returns before the settlement completes, so the outcome, including failure, is known
        ' only in the SettleCompleted handler.
        Me.InvokeAsync("Settle", New Object() {Password, TestMode, TestModeSpecified, Request}, Me.SettleOperationCompleted, userState)
    End Sub

    Private Sub OnSettleOperationCompleted(ByVal arg As Object)
        ' Without a subscriber, a settlement error raises nothing and is silently lost.
        If (Not (Me.SettleCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Error and Cancelled go to the handler instead of being thrown.
            RaiseEvent SettleCompleted(Me, New SettleCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' Batch counterpart to Settle. One TestMode and TestModeSpecified pair covers every item in
    ''' Requests. BatchGuid is not nullable, so Nothing omits it from the request. The reply is a
    ''' CCSettleResponse array, and this code does not pair its items with Requests.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICCService/SettleMultiple", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function SettleMultiple(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> ByVal Password As String, ByVal TestMode As Boolean, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal TestModeSpecified As Boolean, ByVal BatchGuid As String, <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=True), System.Xml.Serialization.XmlArrayItemAttribute(Namespace:="http://schemas.datacontract.org/2004/07/SecureService")> ByVal Requests() As CCSettleRequest) As <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=True), System.Xml.Serialization.XmlArrayItemAttribute(Namespace:="http://schemas.datacontract.org/2004/07/SecureService")> CCSettleResponse()
        ' Requests goes in as a single array argument after BatchGuid, matching the signature
        ' order.
        Dim results() As Object = Me.Invoke("SettleMultiple", New Object() {Password, TestMode, TestModeSpecified, BatchGuid, Requests})
        ' Nothing for a nil reply.
        Return CType(results(0), CCSettleResponse())
    End Function

    ''' <summary>
    ''' Begin form of the batch settlement.
    ''' </summary>
    Public Function BeginSettleMultiple(ByVal Password As String, ByVal TestMode As Boolean, ByVal TestModeSpecified As Boolean, ByVal BatchGuid As String, ByVal Requests() As CCSettleRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("SettleMultiple", New Object() {Password, TestMode, TestModeSpecified, BatchGuid, Requests}, callback, asyncState)
    End Function

    ''' <summary>
    ''' Returns the response array for the call started by BeginSettleMultiple, and throws any
    ''' remote error.
    ''' </summary>
    Public Function EndSettleMultiple(ByVal asyncResult As System.IAsyncResult) As CCSettleResponse()
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), CCSettleResponse())
    End Function

    ''' <summary>
    ''' Forwards Nothing as userState.
    ''' </summary>
    Public Overloads Sub SettleMultipleAsync(ByVal Password As String, ByVal TestMode As Boolean, ByVal TestModeSpecified As Boolean, ByVal BatchGuid As String, ByVal Requests() As CCSettleRequest)
        Me.SettleMultipleAsync(Password, TestMode, TestModeSpecified, BatchGuid, Requests, Nothing)
    End Sub

    ''' <summary>
    ''' Event-based batch settlement. Completion raises SettleMultipleCompleted.
    ''' </summary>
    Public Overloads Sub SettleMultipleAsync(ByVal Password As String, ByVal TestMode As Boolean, ByVal TestModeSpecified As Boolean, ByVal BatchGuid As String, ByVal Requests() As CCSettleRequest, ByVal userState As Object)
        ' Delegate is cached after first use.
        If (Me.SettleMultipleOperationCompleted Is Nothing) Then
            Me.SettleMultipleOperationCompleted = AddressOf Me.OnSettleMultipleOperationCompleted
        End If
        ' Requests is sent with the call; this method does not copy it.
        Me.InvokeAsync("SettleMultiple", New Object() {Password, TestMode, TestModeSpecified, BatchGuid, Requests}, Me.SettleMultipleOperationCompleted, userState)
    End Sub

    Private Sub OnSettleMultipleOperationCompleted(ByVal arg As Object)
        ' No subscriber means the batch outcome is discarded.
        If (Not (Me.SettleMultipleCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' The typed args expose the response array through the same results that EndInvoke
            ' would give.
            RaiseEvent SettleMultipleCompleted(Me, New SettleMultipleCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' Returns wsATMTransaction records for one customer. CustomerIDSpecified decides whether the
    ''' ID is sent at all: CustomerID 0 with the flag True sends 0, and with the flag False no ID
    ''' element is sent.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICCService/GetTransactionsOutstandingHolds", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function GetTransactionsOutstandingHolds(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> ByVal Password As String, ByVal CustomerID As Integer, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal CustomerIDSpecified As Boolean) As <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=True), System.Xml.Serialization.XmlArrayItemAttribute(Namespace:="http://schemas.datacontract.org/2004/07/SecureService")> wsATMTransaction()
        ' Invoke binds by position, so the flag must stay right after CustomerID.
        Dim results() As Object = Me.Invoke("GetTransactionsOutstandingHolds", New Object() {Password, CustomerID, CustomerIDSpecified})
        ' Nothing for a nil reply.
        Return CType(results(0), wsATMTransaction())
    End Function

    ''' <summary>
    ''' Begin form of the holds lookup.
    ''' </summary>
    Public Function BeginGetTransactionsOutstandingHolds(ByVal Password As String, ByVal CustomerID As Integer, ByVal CustomerIDSpecified As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("GetTransactionsOutstandingHolds", New Object() {Password, CustomerID, CustomerIDSpecified}, callback, asyncState)
    End Function

    ''' <summary>
    ''' Returns the transactions for the call started by BeginGetTransactionsOutstandingHolds, or
    ''' throws the remote error.
    ''' </summary>
    Public Function EndGetTransactionsOutstandingHolds(ByVal asyncResult As System.IAsyncResult) As wsATMTransaction()
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), wsATMTransaction())
    End Function

    ''' <summary>
    ''' Forwards Nothing as userState.
    ''' </summary>
    Public Overloads Sub GetTransactionsOutstandingHoldsAsync(ByVal Password As String, ByVal CustomerID As Integer, ByVal CustomerIDSpecified As Boolean)
        Me.GetTransactionsOutstandingHoldsAsync(Password, CustomerID, CustomerIDSpecified, Nothing)
    End Sub

    ''' <summary>
    ''' Event-based holds lookup. Completion raises GetTransactionsOutstandingHoldsCompleted.
    ''' </summary>
    Public Overloads Sub GetTransactionsOutstandingHoldsAsync(ByVal Password As String, ByVal CustomerID As Integer, ByVal CustomerIDSpecified As Boolean, ByVal userState As Object)
        ' Delegate is created once per proxy.
        If (Me.GetTransactionsOutstandingHoldsOperationCompleted Is Nothing) Then
            Me.GetTransactionsOutstandingHoldsOperationCompleted = AddressOf Me.OnGetTransactionsOutstandingHoldsOperationCompleted
        End If
        ' Integer arguments are copied into the array, so the request uses the values they hold
        ' now.
        Me.InvokeAsync("GetTransactionsOutstandingHolds", New Object() {Password, CustomerID, CustomerIDSpecified}, Me.GetTransactionsOutstandingHoldsOperationCompleted, userState)
    End Sub

    Private Sub OnGetTransactionsOutstandingHoldsOperationCompleted(ByVal arg As Object)
        ' The result is dropped if nobody subscribes.
        If (Not (Me.GetTransactionsOutstandingHoldsCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Wraps the raw completion in typed args.
            RaiseEvent GetTransactionsOutstandingHoldsCompleted(Me, New GetTransactionsOutstandingHoldsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' Fetches WSPaymentMethod3 records for a list of IDs. The array itself is nullable, so Nothing
    ''' sends nil rather than an empty list. Its Integer items are marked not nullable, so every ID
    ''' is written as a plain value.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICCService/GetPaymentMethodsByIDList", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function GetPaymentMethodsByIDList(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> ByVal Password As String, <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=True), System.Xml.Serialization.XmlArrayItemAttribute(Namespace:="http://schemas.microsoft.com/2003/10/Serialization/Arrays", IsNullable:=False)> ByVal PaymentMethodIDs() As Integer) As <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=True), System.Xml.Serialization.XmlArrayItemAttribute(Namespace:="http://schemas.datacontract.org/2004/07/SecureService")> WSPaymentMethod3()
        ' The ID array is one argument, so Invoke sees exactly two parameters.
        Dim results() As Object = Me.Invoke("GetPaymentMethodsByIDList", New Object() {Password, PaymentMethodIDs})
        ' Nothing for a nil reply; otherwise the returned WSPaymentMethod3 array.
        Return CType(results(0), WSPaymentMethod3())
    End Function

    ''' <summary>
    ''' Begin form of the ID-list lookup.
    ''' </summary>
    Public Function BeginGetPaymentMethodsByIDList(ByVal Password As String, ByVal PaymentMethodIDs() As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("GetPaymentMethodsByIDList", New Object() {Password, PaymentMethodIDs}, callback, asyncState)
    End Function

    ''' <summary>
    ''' Returns the payment methods for the call started by BeginGetPaymentMethodsByIDList, and
    ''' throws any remote error.
    ''' </summary>
    Public Function EndGetPaymentMethodsByIDList(ByVal asyncResult As System.IAsyncResult) As WSPaymentMethod3()
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), WSPaymentMethod3())
    End Function

    ''' <summary>
    ''' Forwards Nothing as userState.
    ''' </summary>
    Public Overloads Sub GetPaymentMethodsByIDListAsync(ByVal Password As String, ByVal PaymentMethodIDs() As Integer)
        Me.GetPaymentMethodsByIDListAsync(Password, PaymentMethodIDs, Nothing)
    End Sub

    ''' <summary>
    ''' Event-based ID-list lookup. Completion raises GetPaymentMethodsByIDListCompleted with
    ''' userState echoed back.
    ''' </summary>
    Public Overloads Sub GetPaymentMethodsByIDListAsync(ByVal Password As String, ByVal PaymentMethodIDs() As Integer, ByVal userState As Object)
        ' Delegate is bound once and reused on every later call.
        If (Me.GetPaymentMethodsByIDListOperationCompleted Is Nothing) Then
            Me.GetPaymentMethodsByIDListOperationCompleted = AddressOf Me.OnGetPaymentMethodsByIDListOperationCompleted
        End If
        ' Returns immediately. The outcome reaches only subscribers of the completed event.
        Me.InvokeAsync("GetPaymentMethodsByIDList", New Object() {Password, PaymentMethodIDs}, Me.GetPaymentMethodsByIDListOperationCompleted, userState)
    End Sub

    Private Sub OnGetPaymentMethodsByIDListOperationCompleted(ByVal arg As Object)
        ' With no subscriber, both the result and any error are discarded.
        If (Not (Me.GetPaymentMethodsByIDListCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Results, error, cancel flag and userState pass unchanged into
            ' GetPaymentMethodsByIDListCompletedEventArgs.
            RaiseEvent GetPaymentMethodsByIDListCompleted(Me, New GetPaymentMethodsByIDListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

End Class
End Namespace
