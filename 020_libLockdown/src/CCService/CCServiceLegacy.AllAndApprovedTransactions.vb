' Calls remote SOAP operations: one fetches a response for a transaction GUID plus credentials,
' and the others return arrays of wsATMTransaction filtered by ID, approval, customer group or
' date range. Most operations come in three forms that end in the same request: a blocking call
' through Invoke, a Begin/End pair through BeginInvoke and EndInvoke, and an event-based pair
' through InvokeAsync that reports through a Completed event. Every form packs the arguments into
' an Object array in parameter order and reads the operation's return value from element 0 of the
' result array. The event-based form creates one SendOrPostCallback per operation on first use,
' keeps it in a field, and raises the event only when a handler is attached.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace CCService
    
    Partial Public Class CCServiceLegacy
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' The SOAP action, request namespace and response namespace in this attribute must match
        ''' what the service expects, or the call fails. Literal use with Wrapped parameters means
        ''' the arguments travel as child elements of one element named after the operation. Those
        ''' child elements are named after the VB parameters, so renaming TransGUID or Credentials
        ''' changes the XML on the wire.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://secure.alvoza.com/Legacy/GetCCResponseSecure", RequestNamespace:="http:"& _ 
            "//secure.alvoza.com/Legacy", ResponseNamespace:="http://secure.alvoza.com/Legacy", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCCResponseSecure(ByVal TransGUID As System.Guid, ByVal Credentials As AccessTokenAnswerComponents) As GetCCResponseResult
            ' Invoke finds this operation's SOAP settings by the name string, so the string must
            ' stay identical to this method's name. It serializes the two arguments in array
            ' order, sends the request to the proxy's Url and blocks until a reply or an exception
            ' arrives. A SOAP fault or a transport failure surfaces as an exception from this
            ' call.
            Dim results() As Object = Me.Invoke("GetCCResponseSecure", New Object() {TransGUID, Credentials})
            ' Element 0 of the result array holds the deserialized return value, and any out
            ' values would follow it. If that element is Nothing, the cast yields Nothing instead
            ' of throwing.
            Return CType(results(0),GetCCResponseResult)
        End Function
        
        ''' <summary>
        ''' Begins the same request without blocking. The returned IAsyncResult must later be passed
        ''' to EndGetCCResponseSecure, and callback runs when the reply has arrived.
        ''' </summary>
        Public Function BeginGetCCResponseSecure(ByVal TransGUID As System.Guid, ByVal Credentials As AccessTokenAnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetCCResponseSecure", New Object() {TransGUID, Credentials}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' EndInvoke waits if the request is still running, then returns the results or rethrows
        ''' the failure, so call it exactly once per Begin call to observe errors.
        ''' </summary>
        Public Function EndGetCCResponseSecure(ByVal asyncResult As System.IAsyncResult) As GetCCResponseResult
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),GetCCResponseResult)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState, so completions of several overlapping calls made through
        ''' this overload cannot be told apart by their state.
        ''' </summary>
        Public Overloads Sub GetCCResponseSecureAsync(ByVal TransGUID As System.Guid, ByVal Credentials As AccessTokenAnswerComponents)
            Me.GetCCResponseSecureAsync(TransGUID, Credentials, Nothing)
        End Sub
        
        Public Overloads Sub GetCCResponseSecureAsync(ByVal TransGUID As System.Guid, ByVal Credentials As AccessTokenAnswerComponents, ByVal userState As Object)
            ' The completion delegate is created on the first event-based call and reused
            ' afterwards, so only one delegate instance per operation is ever handed to
            ' InvokeAsync.
            If (Me.GetCCResponseSecureOperationCompleted Is Nothing) Then
                Me.GetCCResponseSecureOperationCompleted = AddressOf Me.OnGetCCResponseSecureOperationCompleted
            End If
            ' InvokeAsync returns at once. The reply is then delivered to the cached delegate
            ' through the SynchronizationContext captured at this call, which for a UI thread
            ' means the handler runs on that thread. userState is the key that CancelAsync uses to
            ' cancel this particular call.
            Me.InvokeAsync("GetCCResponseSecure", New Object() {TransGUID, Credentials}, Me.GetCCResponseSecureOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the completion from InvokeAsync as an Object. The object is really an
        ''' InvokeCompletedEventArgs carrying the results, the error, the cancelled flag and the
        ''' caller's state.
        ''' </summary>
        Private Sub OnGetCCResponseSecureOperationCompleted(ByVal arg As Object)
            ' GetCCResponseSecureCompletedEvent is the hidden backing field of the
            ' GetCCResponseSecureCompleted event, and it is Nothing while no handler is attached.
            ' In that case the reply, including any error, is dropped without notice.
            If (Not (Me.GetCCResponseSecureCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Errors on this path are not thrown. They arrive in the Error property of the
                ' event arguments, together with Cancelled and the UserState given to the Async
                ' call, so handlers should check these before reading the result.
                RaiseEvent GetCCResponseSecureCompleted(Me, New GetCCResponseSecureCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same binding settings as the other operations, with only the action name changed. The
        ''' only argument is sent as an element named Password, so that parameter name is part of
        ''' the message format.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://secure.alvoza.com/Legacy/GetTransactionsAll", RequestNamespace:="http:"& _ 
            "//secure.alvoza.com/Legacy", ResponseNamespace:="http://secure.alvoza.com/Legacy", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTransactionsAll(ByVal Password As String) As wsATMTransaction()
            ' The single-element argument array must line up with the one parameter in the method
            ' signature. Invoke serializes by position, not by name.
            Dim results() As Object = Me.Invoke("GetTransactionsAll", New Object() {Password})
            ' The result is always typed as an array. When element 0 is Nothing, callers get
            ' Nothing rather than an empty array, so they should check for both.
            Return CType(results(0),wsATMTransaction())
        End Function
        
        ''' <summary>
        ''' Same request as GetTransactionsAll started without blocking. Keep the IAsyncResult for
        ''' EndGetTransactionsAll.
        ''' </summary>
        Public Function BeginGetTransactionsAll(ByVal Password As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetTransactionsAll", New Object() {Password}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Blocks until the request has finished when it is still running, and rethrows any
        ''' transport or SOAP error from the request.
        ''' </summary>
        Public Function EndGetTransactionsAll(ByVal asyncResult As System.IAsyncResult) As wsATMTransaction()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),wsATMTransaction())
        End Function
        
        ''' <summary>
        ''' Convenience overload that forwards with a Nothing state.
        ''' </summary>
        Public Overloads Sub GetTransactionsAllAsync(ByVal Password As String)
            Me.GetTransactionsAllAsync(Password, Nothing)
        End Sub
        
        Public Overloads Sub GetTransactionsAllAsync(ByVal Password As String, ByVal userState As Object)
            ' Caches the completion delegate in its own field, which is separate from every other
            ' operation's field, so completions are never routed to another operation's handler.
            If (Me.GetTransactionsAllOperationCompleted Is Nothing) Then
                Me.GetTransactionsAllOperationCompleted = AddressOf Me.OnGetTransactionsAllOperationCompleted
            End If
            ' Starts the request and returns at once. The outcome is delivered through
            ' OnGetTransactionsAllOperationCompleted.
            Me.InvokeAsync("GetTransactionsAll", New Object() {Password}, Me.GetTransactionsAllOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetTransactionsAllOperationCompleted(ByVal arg As Object)
            ' Without a subscriber to GetTransactionsAllCompleted, the finished call, and any
            ' error it carries, is silently discarded.
            If (Not (Me.GetTransactionsAllCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetTransactionsAllCompleted(Me, New GetTransactionsAllCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends Password and ID as child elements of a GetTransactionByID wrapper element. The
        ''' parameter names become the element names on the wire.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://secure.alvoza.com/Legacy/GetTransactionByID", RequestNamespace:="http:"& _ 
            "//secure.alvoza.com/Legacy", ResponseNamespace:="http://secure.alvoza.com/Legacy", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTransactionByID(ByVal Password As String, ByVal ID As Integer) As wsATMTransaction()
            ' ID is an Integer and is boxed into the argument array after Password. The order must
            ' match the signature because serialization is positional.
            Dim results() As Object = Me.Invoke("GetTransactionByID", New Object() {Password, ID})
            ' Returns an array even though only one ID is requested, so callers should not assume
            ' it holds exactly one element, or any at all.
            Return CType(results(0),wsATMTransaction())
        End Function
        
        ''' <summary>
        ''' Starts the ID lookup without blocking. The callback receives the IAsyncResult that
        ''' EndGetTransactionByID needs.
        ''' </summary>
        Public Function BeginGetTransactionByID(ByVal Password As String, ByVal ID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetTransactionByID", New Object() {Password, ID}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Pairs with BeginGetTransactionByID. Passing an IAsyncResult from another proxy call is
        ''' not a valid use of EndInvoke.
        ''' </summary>
        Public Function EndGetTransactionByID(ByVal asyncResult As System.IAsyncResult) As wsATMTransaction()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),wsATMTransaction())
        End Function
        
        ''' <summary>
        ''' Forwards with no user state, so overlapping lookups for different IDs cannot be matched
        ''' to their completions through UserState.
        ''' </summary>
        Public Overloads Sub GetTransactionByIDAsync(ByVal Password As String, ByVal ID As Integer)
            Me.GetTransactionByIDAsync(Password, ID, Nothing)
        End Sub
        
        Public Overloads Sub GetTransactionByIDAsync(ByVal Password As String, ByVal ID As Integer, ByVal userState As Object)
            ' The delegate is created lazily on the first asynchronous ID lookup and shared by all
            ' later ones.
            If (Me.GetTransactionByIDOperationCompleted Is Nothing) Then
                Me.GetTransactionByIDOperationCompleted = AddressOf Me.OnGetTransactionByIDOperationCompleted
            End If
            ' The same argument array as the blocking call is used, so the message is identical;
            ' only the delivery of the result differs.
            Me.InvokeAsync("GetTransactionByID", New Object() {Password, ID}, Me.GetTransactionByIDOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetTransactionByIDOperationCompleted(ByVal arg As Object)
            ' Raises GetTransactionByIDCompleted only when the event's backing field is not
            ' Nothing, that is, when at least one handler is attached.
            If (Not (Me.GetTransactionByIDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetTransactionByIDCompleted(Me, New GetTransactionByIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Binding for the NewerThanID query, which takes the same Password and ID pair as
        ''' GetTransactionByID but under a different action and wrapper element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://secure.alvoza.com/Legacy/GetTransactionsNewerThanID", RequestNamespace:="http:"& _ 
            "//secure.alvoza.com/Legacy", ResponseNamespace:="http://secure.alvoza.com/Legacy", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTransactionsNewerThanID(ByVal Password As String, ByVal ID As Integer) As wsATMTransaction()
            ' Sends the ID as a boundary value. Which transactions count as newer is decided by
            ' the service, not here.
            Dim results() As Object = Me.Invoke("GetTransactionsNewerThanID", New Object() {Password, ID})
            ' Any number of transactions can come back. A caller polling for new rows can feed the
            ' largest ID it has seen into the next call, provided the service orders IDs that way.
            Return CType(results(0),wsATMTransaction())
        End Function
        
        ''' <summary>
        ''' Non-blocking form of the NewerThanID query. The IAsyncResult must go to
        ''' EndGetTransactionsNewerThanID.
        ''' </summary>
        Public Function BeginGetTransactionsNewerThanID(ByVal Password As String, ByVal ID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetTransactionsNewerThanID", New Object() {Password, ID}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Waits for and unwraps the reply, rethrowing any failure that happened while the request
        ''' was in flight.
        ''' </summary>
        Public Function EndGetTransactionsNewerThanID(ByVal asyncResult As System.IAsyncResult) As wsATMTransaction()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),wsATMTransaction())
        End Function
        
        ''' <summary>
        ''' Forwards to the full overload with a Nothing state.
        ''' </summary>
        Public Overloads Sub GetTransactionsNewerThanIDAsync(ByVal Password As String, ByVal ID As Integer)
            Me.GetTransactionsNewerThanIDAsync(Password, ID, Nothing)
        End Sub
        
        Public Overloads Sub GetTransactionsNewerThanIDAsync(ByVal Password As String, ByVal ID As Integer, ByVal userState As Object)
            ' The first asynchronous NewerThanID call creates the callback, and later calls reuse
            ' it.
            If (Me.GetTransactionsNewerThanIDOperationCompleted Is Nothing) Then
                Me.GetTransactionsNewerThanIDOperationCompleted = AddressOf Me.OnGetTransactionsNewerThanIDOperationCompleted
            End If
            ' Returns at once. A second call that reuses the same non-Nothing userState while the
            ' first is pending is rejected by the base class.
            Me.InvokeAsync("GetTransactionsNewerThanID", New Object() {Password, ID}, Me.GetTransactionsNewerThanIDOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetTransactionsNewerThanIDOperationCompleted(ByVal arg As Object)
            ' The event fires only when a handler exists. The event arguments wrap the raw results
            ' array, the error and the cancelled flag.
            If (Not (Me.GetTransactionsNewerThanIDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetTransactionsNewerThanIDCompleted(Me, New GetTransactionsNewerThanIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Binding for the query of approved transactions across all customers. Only Password is
        ''' sent, so no filter beyond what the service applies is chosen here.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://secure.alvoza.com/Legacy/GetTransactionsApprovedAllCustomers", RequestNamespace:="http:"& _ 
            "//secure.alvoza.com/Legacy", ResponseNamespace:="http://secure.alvoza.com/Legacy", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTransactionsApprovedAllCustomers(ByVal Password As String) As wsATMTransaction()
            ' One-argument request. Like the other queries, the password travels as a plain
            ' element inside the SOAP body.
            Dim results() As Object = Me.Invoke("GetTransactionsApprovedAllCustomers", New Object() {Password})
            ' Unwraps element 0 as the transaction array. The cast throws if the service returns
            ' an incompatible type.
            Return CType(results(0),wsATMTransaction())
        End Function
        
        ''' <summary>
        ''' Starts the all-customers approved query without blocking.
        ''' </summary>
        Public Function BeginGetTransactionsApprovedAllCustomers(ByVal Password As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetTransactionsApprovedAllCustomers", New Object() {Password}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes the Begin call and returns the transactions, or throws the error the request
        ''' produced.
        ''' </summary>
        Public Function EndGetTransactionsApprovedAllCustomers(ByVal asyncResult As System.IAsyncResult) As wsATMTransaction()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),wsATMTransaction())
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing state.
        ''' </summary>
        Public Overloads Sub GetTransactionsApprovedAllCustomersAsync(ByVal Password As String)
            Me.GetTransactionsApprovedAllCustomersAsync(Password, Nothing)
        End Sub
        
        Public Overloads Sub GetTransactionsApprovedAllCustomersAsync(ByVal Password As String, ByVal userState As Object)
            ' Caches this operation's completion delegate on first use.
            If (Me.GetTransactionsApprovedAllCustomersOperationCompleted Is Nothing) Then
                Me.GetTransactionsApprovedAllCustomersOperationCompleted = AddressOf Me.OnGetTransactionsApprovedAllCustomersOperationCompleted
            End If
            ' Starts the request. The reply is routed through
            ' OnGetTransactionsApprovedAllCustomersOperationCompleted on the captured
            ' synchronization context.
            Me.InvokeAsync("GetTransactionsApprovedAllCustomers", New Object() {Password}, Me.GetTransactionsApprovedAllCustomersOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetTransactionsApprovedAllCustomersOperationCompleted(ByVal arg As Object)
            ' The reply is dropped when no handler is attached to
            ' GetTransactionsApprovedAllCustomersCompleted.
            If (Not (Me.GetTransactionsApprovedAllCustomersCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetTransactionsApprovedAllCustomersCompleted(Me, New GetTransactionsApprovedAllCustomersCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Date-range variant. StartDate and EndDate become dateTime elements, and their DateTime
        ''' Kind decides whether a UTC offset is written, which can shift the range the service
        ''' sees.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://secure.alvoza.com/Legacy/GetTransactionsApprovedAllCustomersBetweenDates", RequestNamespace:="http:"& _ 
            "//secure.alvoza.com/Legacy", ResponseNamespace:="http://secure.alvoza.com/Legacy", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTransactionsApprovedAllCustomersBetweenDates(ByVal Password As String, ByVal StartDate As Date, ByVal EndDate As Date) As wsATMTransaction()
            ' The arguments go in the order Password, StartDate, EndDate. Swapping the two dates
            ' here would silently swap them on the wire, because serialization is positional.
            Dim results() As Object = Me.Invoke("GetTransactionsApprovedAllCustomersBetweenDates", New Object() {Password, StartDate, EndDate})
            ' No check is made that StartDate precedes EndDate. Whatever the service returns for
            ' the range arrives as the array in element 0.
            Return CType(results(0),wsATMTransaction())
        End Function
        
        ''' <summary>
        ''' Non-blocking date-range query. Both dates are captured into the argument array at this
        ''' call.
        ''' </summary>
        Public Function BeginGetTransactionsApprovedAllCustomersBetweenDates(ByVal Password As String, ByVal StartDate As Date, ByVal EndDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetTransactionsApprovedAllCustomersBetweenDates", New Object() {Password, StartDate, EndDate}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the transactions for the date range, or rethrows the failure from the request.
        ''' </summary>
        Public Function EndGetTransactionsApprovedAllCustomersBetweenDates(ByVal asyncResult As System.IAsyncResult) As wsATMTransaction()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),wsATMTransaction())
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing state.
        ''' </summary>
        Public Overloads Sub GetTransactionsApprovedAllCustomersBetweenDatesAsync(ByVal Password As String, ByVal StartDate As Date, ByVal EndDate As Date)
            Me.GetTransactionsApprovedAllCustomersBetweenDatesAsync(Password, StartDate, EndDate, Nothing)
        End Sub
        
        Public Overloads Sub GetTransactionsApprovedAllCustomersBetweenDatesAsync(ByVal Password As String, ByVal StartDate As Date, ByVal EndDate As Date, ByVal userState As Object)
            ' The completion delegate for the date-range query is created once and kept in its own
            ' field.
            If (Me.GetTransactionsApprovedAllCustomersBetweenDatesOperationCompleted Is Nothing) Then
                Me.GetTransactionsApprovedAllCustomersBetweenDatesOperationCompleted = AddressOf Me.OnGetTransactionsApprovedAllCustomersBetweenDatesOperationCompleted
            End If
            ' Same three-element argument array as the blocking call, so the XML for the date
            ' range is identical across all three forms.
            Me.InvokeAsync("GetTransactionsApprovedAllCustomersBetweenDates", New Object() {Password, StartDate, EndDate}, Me.GetTransactionsApprovedAllCustomersBetweenDatesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetTransactionsApprovedAllCustomersBetweenDatesOperationCompleted(ByVal arg As Object)
            ' Raises the date-range completion event only when it has subscribers.
            If (Not (Me.GetTransactionsApprovedAllCustomersBetweenDatesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetTransactionsApprovedAllCustomersBetweenDatesCompleted(Me, New GetTransactionsApprovedAllCustomersBetweenDatesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Binding for the approved query limited to the ArgentACH customer group. Apart from the
        ''' action and wrapper names, it matches the all-customers query.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://secure.alvoza.com/Legacy/GetTransactionsApprovedArgentACHCustomers", RequestNamespace:="http:"& _ 
            "//secure.alvoza.com/Legacy", ResponseNamespace:="http://secure.alvoza.com/Legacy", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTransactionsApprovedArgentACHCustomers(ByVal Password As String) As wsATMTransaction()
            ' Sends only Password. The customer-group filter is implied by the operation name.
            Dim results() As Object = Me.Invoke("GetTransactionsApprovedArgentACHCustomers", New Object() {Password})
            ' Element 0 holds the transaction array, or Nothing when the reply carries no value.
            Return CType(results(0),wsATMTransaction())
        End Function
        
        ''' <summary>
        ''' Starts the ArgentACH query without blocking.
        ''' </summary>
        Public Function BeginGetTransactionsApprovedArgentACHCustomers(ByVal Password As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetTransactionsApprovedArgentACHCustomers", New Object() {Password}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes the ArgentACH Begin call and unwraps the array.
        ''' </summary>
        Public Function EndGetTransactionsApprovedArgentACHCustomers(ByVal asyncResult As System.IAsyncResult) As wsATMTransaction()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),wsATMTransaction())
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing state.
        ''' </summary>
        Public Overloads Sub GetTransactionsApprovedArgentACHCustomersAsync(ByVal Password As String)
            Me.GetTransactionsApprovedArgentACHCustomersAsync(Password, Nothing)
        End Sub
        
        Public Overloads Sub GetTransactionsApprovedArgentACHCustomersAsync(ByVal Password As String, ByVal userState As Object)
            ' Lazily creates the callback for the ArgentACH query.
            If (Me.GetTransactionsApprovedArgentACHCustomersOperationCompleted Is Nothing) Then
                Me.GetTransactionsApprovedArgentACHCustomersOperationCompleted = AddressOf Me.OnGetTransactionsApprovedArgentACHCustomersOperationCompleted
            End If
            ' Starts the request asynchronously. The reply goes to
            ' OnGetTransactionsApprovedArgentACHCustomersOperationCompleted.
            Me.InvokeAsync("GetTransactionsApprovedArgentACHCustomers", New Object() {Password}, Me.GetTransactionsApprovedArgentACHCustomersOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetTransactionsApprovedArgentACHCustomersOperationCompleted(ByVal arg As Object)
            ' Raises the ArgentACH completion event only when a handler exists.
            If (Not (Me.GetTransactionsApprovedArgentACHCustomersCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetTransactionsApprovedArgentACHCustomersCompleted(Me, New GetTransactionsApprovedArgentACHCustomersCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The action string is split across two literals joined with &amp;. The pieces must still
        ''' concatenate to the exact action name, because a typo at the join changes the SOAP action
        ''' header.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://secure.alvoza.com/Legacy/GetTransactionsApprovedArgentACHCustomersBetweenDat"& _ 
            "es", RequestNamespace:="http://secure.alvoza.com/Legacy", ResponseNamespace:="http://secure.alvoza.com/Legacy", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTransactionsApprovedArgentACHCustomersBetweenDates(ByVal Password As String, ByVal StartDate As Date, ByVal EndDate As Date) As wsATMTransaction()
            ' Same positional Password, StartDate, EndDate order as the other date-range queries.
            Dim results() As Object = Me.Invoke("GetTransactionsApprovedArgentACHCustomersBetweenDates", New Object() {Password, StartDate, EndDate})
            ' Returns the ArgentACH transactions for the range as an array, or Nothing.
            Return CType(results(0),wsATMTransaction())
        End Function
        
        ''' <summary>
        ''' Non-blocking ArgentACH date-range query.
        ''' </summary>
        Public Function BeginGetTransactionsApprovedArgentACHCustomersBetweenDates(ByVal Password As String, ByVal StartDate As Date, ByVal EndDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetTransactionsApprovedArgentACHCustomersBetweenDates", New Object() {Password, StartDate, EndDate}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Waits for and unwraps the reply, rethrowing any request failure.
        ''' </summary>
        Public Function EndGetTransactionsApprovedArgentACHCustomersBetweenDates(ByVal asyncResult As System.IAsyncResult) As wsATMTransaction()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),wsATMTransaction())
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing state.
        ''' </summary>
        Public Overloads Sub GetTransactionsApprovedArgentACHCustomersBetweenDatesAsync(ByVal Password As String, ByVal StartDate As Date, ByVal EndDate As Date)
            Me.GetTransactionsApprovedArgentACHCustomersBetweenDatesAsync(Password, StartDate, EndDate, Nothing)
        End Sub
        
        Public Overloads Sub GetTransactionsApprovedArgentACHCustomersBetweenDatesAsync(ByVal Password As String, ByVal StartDate As Date, ByVal EndDate As Date, ByVal userState As Object)
            ' The callback for this operation is cached on first use.
            If (Me.GetTransactionsApprovedArgentACHCustomersBetweenDatesOperationCompleted Is Nothing) Then
                Me.GetTransactionsApprovedArgentACHCustomersBetweenDatesOperationCompleted = AddressOf Me.OnGetTransactionsApprovedArgentACHCustomersBetweenDatesOperationCompleted
            End If
            ' Starts the ArgentACH date-range query. Completion arrives through the event path.
            Me.InvokeAsync("GetTransactionsApprovedArgentACHCustomersBetweenDates", New Object() {Password, StartDate, EndDate}, Me.GetTransactionsApprovedArgentACHCustomersBetweenDatesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetTransactionsApprovedArgentACHCustomersBetweenDatesOperationCompleted(ByVal arg As Object)
            ' The event is raised only when something has subscribed to it.
            If (Not (Me.GetTransactionsApprovedArgentACHCustomersBetweenDatesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetTransactionsApprovedArgentACHCustomersBetweenDatesCompleted(Me, New GetTransactionsApprovedArgentACHCustomersBetweenDatesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Binding for the approved query limited to the ACH customer group.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://secure.alvoza.com/Legacy/GetTransactionsApprovedACHCustomers", RequestNamespace:="http:"& _ 
            "//secure.alvoza.com/Legacy", ResponseNamespace:="http://secure.alvoza.com/Legacy", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTransactionsApprovedACHCustomers(ByVal Password As String) As wsATMTransaction()
            ' Password-only request. The group filter comes from the operation name.
            Dim results() As Object = Me.Invoke("GetTransactionsApprovedACHCustomers", New Object() {Password})
            ' Casts element 0 to the transaction array.
            Return CType(results(0),wsATMTransaction())
        End Function
        
        ''' <summary>
        ''' Starts the ACH query without blocking.
        ''' </summary>
        Public Function BeginGetTransactionsApprovedACHCustomers(ByVal Password As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetTransactionsApprovedACHCustomers", New Object() {Password}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes the ACH Begin call, rethrowing any error.
        ''' </summary>
        Public Function EndGetTransactionsApprovedACHCustomers(ByVal asyncResult As System.IAsyncResult) As wsATMTransaction()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),wsATMTransaction())
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing state.
        ''' </summary>
        Public Overloads Sub GetTransactionsApprovedACHCustomersAsync(ByVal Password As String)
            Me.GetTransactionsApprovedACHCustomersAsync(Password, Nothing)
        End Sub
        
        Public Overloads Sub GetTransactionsApprovedACHCustomersAsync(ByVal Password As String, ByVal userState As Object)
            ' Creates the completion callback for the ACH query on first use.
            If (Me.GetTransactionsApprovedACHCustomersOperationCompleted Is Nothing) Then
                Me.GetTransactionsApprovedACHCustomersOperationCompleted = AddressOf Me.OnGetTransactionsApprovedACHCustomersOperationCompleted
            End If
            ' Starts the ACH query asynchronously.
            Me.InvokeAsync("GetTransactionsApprovedACHCustomers", New Object() {Password}, Me.GetTransactionsApprovedACHCustomersOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetTransactionsApprovedACHCustomersOperationCompleted(ByVal arg As Object)
            ' No handler means the ACH result, and any error it carries, is not surfaced.
            If (Not (Me.GetTransactionsApprovedACHCustomersCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetTransactionsApprovedACHCustomersCompleted(Me, New GetTransactionsApprovedACHCustomersCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Date-range form of the ACH query. The same DateTime Kind effect on serialization applies
        ''' as for the other range queries.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://secure.alvoza.com/Legacy/GetTransactionsApprovedACHCustomersBetweenDates", RequestNamespace:="http:"& _ 
            "//secure.alvoza.com/Legacy", ResponseNamespace:="http://secure.alvoza.com/Legacy", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTransactionsApprovedACHCustomersBetweenDates(ByVal Password As String, ByVal StartDate As Date, ByVal EndDate As Date) As wsATMTransaction()
            ' Arguments in the order Password, StartDate, EndDate. The order must match the
            ' signature.
            Dim results() As Object = Me.Invoke("GetTransactionsApprovedACHCustomersBetweenDates", New Object() {Password, StartDate, EndDate})
            ' Returns the ACH transactions for the range, or Nothing.
            Return CType(results(0),wsATMTransaction())
        End Function
        
        ''' <summary>
        ''' Non-blocking ACH date-range query.
        ''' </summary>
        Public Function BeginGetTransactionsApprovedACHCustomersBetweenDates(ByVal Password As String, ByVal StartDate As Date, ByVal EndDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetTransactionsApprovedACHCustomersBetweenDates", New Object() {Password, StartDate, EndDate}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Unwraps the ACH date-range reply, or rethrows its failure.
        ''' </summary>
        Public Function EndGetTransactionsApprovedACHCustomersBetweenDates(ByVal asyncResult As System.IAsyncResult) As wsATMTransaction()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),wsATMTransaction())
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing state.
        ''' </summary>
        Public Overloads Sub GetTransactionsApprovedACHCustomersBetweenDatesAsync(ByVal Password As String, ByVal StartDate As Date, ByVal EndDate As Date)
            Me.GetTransactionsApprovedACHCustomersBetweenDatesAsync(Password, StartDate, EndDate, Nothing)
        End Sub
        
        Public Overloads Sub GetTransactionsApprovedACHCustomersBetweenDatesAsync(ByVal Password As String, ByVal StartDate As Date, ByVal EndDate As Date, ByVal userState As Object)
            ' Caches the callback for the ACH date-range query.
            If (Me.GetTransactionsApprovedACHCustomersBetweenDatesOperationCompleted Is Nothing) Then
                Me.GetTransactionsApprovedACHCustomersBetweenDatesOperationCompleted = AddressOf Me.OnGetTransactionsApprovedACHCustomersBetweenDatesOperationCompleted
            End If
            ' Starts the request. The reply goes to the matching OnOperationCompleted handler.
            Me.InvokeAsync("GetTransactionsApprovedACHCustomersBetweenDates", New Object() {Password, StartDate, EndDate}, Me.GetTransactionsApprovedACHCustomersBetweenDatesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetTransactionsApprovedACHCustomersBetweenDatesOperationCompleted(ByVal arg As Object)
            ' Raises the ACH date-range event only when it has handlers.
            If (Not (Me.GetTransactionsApprovedACHCustomersBetweenDatesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetTransactionsApprovedACHCustomersBetweenDatesCompleted(Me, New GetTransactionsApprovedACHCustomersBetweenDatesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Binding for the approved query limited to the NonACH customer group.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://secure.alvoza.com/Legacy/GetTransactionsApprovedNonACHCustomers", RequestNamespace:="http:"& _ 
            "//secure.alvoza.com/Legacy", ResponseNamespace:="http://secure.alvoza.com/Legacy", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTransactionsApprovedNonACHCustomers(ByVal Password As String) As wsATMTransaction()
            ' Sends only Password. Which customers count as NonACH is decided by the service.
            Dim results() As Object = Me.Invoke("GetTransactionsApprovedNonACHCustomers", New Object() {Password})
            ' Element 0 holds the NonACH transaction array.
            Return CType(results(0),wsATMTransaction())
        End Function
        
        ''' <summary>
        ''' Starts the NonACH query without blocking.
        ''' </summary>
        Public Function BeginGetTransactionsApprovedNonACHCustomers(ByVal Password As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetTransactionsApprovedNonACHCustomers", New Object() {Password}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes the NonACH Begin call and unwraps the array.
        ''' </summary>
        Public Function EndGetTransactionsApprovedNonACHCustomers(ByVal asyncResult As System.IAsyncResult) As wsATMTransaction()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),wsATMTransaction())
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing state.
        ''' </summary>
        Public Overloads Sub GetTransactionsApprovedNonACHCustomersAsync(ByVal Password As String)
            Me.GetTransactionsApprovedNonACHCustomersAsync(Password, Nothing)
        End Sub
        
        Public Overloads Sub GetTransactionsApprovedNonACHCustomersAsync(ByVal Password As String, ByVal userState As Object)
            ' Creates the NonACH completion callback on first use and reuses it afterwards.
            If (Me.GetTransactionsApprovedNonACHCustomersOperationCompleted Is Nothing) Then
                Me.GetTransactionsApprovedNonACHCustomersOperationCompleted = AddressOf Me.OnGetTransactionsApprovedNonACHCustomersOperationCompleted
            End If
            ' Starts the NonACH query asynchronously.
            Me.InvokeAsync("GetTransactionsApprovedNonACHCustomers", New Object() {Password}, Me.GetTransactionsApprovedNonACHCustomersOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetTransactionsApprovedNonACHCustomersOperationCompleted(ByVal arg As Object)
            ' The NonACH event fires only when a handler is attached.
            If (Not (Me.GetTransactionsApprovedNonACHCustomersCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetTransactionsApprovedNonACHCustomersCompleted(Me, New GetTransactionsApprovedNonACHCustomersCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Date-range form of the NonACH query. Only a blocking call is offered for this operation,
        ''' so callers who need it off the current thread must arrange that themselves.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://secure.alvoza.com/Legacy/GetTransactionsApprovedNonACHCustomersBetweenDates", RequestNamespace:="http:"& _ 
            "//secure.alvoza.com/Legacy", ResponseNamespace:="http://secure.alvoza.com/Legacy", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTransactionsApprovedNonACHCustomersBetweenDates(ByVal Password As String, ByVal StartDate As Date, ByVal EndDate As Date) As wsATMTransaction()
            ' Positional arguments Password, StartDate, EndDate, serialized under the wrapper
            ' element for this operation.
            Dim results() As Object = Me.Invoke("GetTransactionsApprovedNonACHCustomersBetweenDates", New Object() {Password, StartDate, EndDate})
            ' Returns the NonACH transactions in the range. When the reply carries no value, the
            ' result is Nothing.
            Return CType(results(0),wsATMTransaction())
        End Function
        
    End Class
    
End Namespace
