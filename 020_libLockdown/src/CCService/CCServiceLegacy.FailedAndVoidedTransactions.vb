' Client-side calls to a remote SOAP service that return arrays of wsATMTransaction records. The
' records are filtered by approved, failed or voided status, and optionally by a customer ID, a
' start and end date, or both. Most operations come in three forms that share one remote method
' name: a blocking call through Invoke, a Begin/End pair built on IAsyncResult, and an event-based
' Async pair. In the Async pair, completion goes through a private handler that raises a public
' Completed event. The Async forms keep a completion delegate field for each operation, created on
' first use and reused after that. Arguments are sent as an Object array whose order must match
' the remote parameter order, and the first element of the reply is cast to the transaction array.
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
        ''' Starts the dated query without blocking the caller. The returned IAsyncResult must later
        ''' be passed to EndGetTransactionsApprovedNonACHCustomersBetweenDates to get the records.
        ''' The callback, if given, runs when the reply arrives, and asyncState comes back on the
        ''' result.
        ''' </summary>
        Public Function BeginGetTransactionsApprovedNonACHCustomersBetweenDates(ByVal Password As String, ByVal StartDate As Date, ByVal EndDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The string names a method of this proxy class. BeginInvoke uses it to find that
            ' method's SOAP attribute, so the string must match the method name exactly, and
            ' renaming either one breaks the lookup.
            Return Me.BeginInvoke("GetTransactionsApprovedNonACHCustomersBetweenDates", New Object() {Password, StartDate, EndDate}, callback, asyncState)
        End Function
        
        Public Function EndGetTransactionsApprovedNonACHCustomersBetweenDates(ByVal asyncResult As System.IAsyncResult) As wsATMTransaction()
            ' EndInvoke waits for the reply if it has not arrived yet, then returns the
            ' deserialized values with the return value first. A SOAP fault or transport error is
            ' thrown here, not when Begin is called.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' With Option Strict Off the cast is only checked at run time. If the first element is
            ' not a wsATMTransaction array, an exception is thrown at this point.
            Return CType(results(0),wsATMTransaction())
        End Function
        
        ''' <summary>
        ''' Overload without caller state: it forwards Nothing as userState, so Completed handlers
        ''' cannot tell overlapping calls apart by their state object.
        ''' </summary>
        Public Overloads Sub GetTransactionsApprovedNonACHCustomersBetweenDatesAsync(ByVal Password As String, ByVal StartDate As Date, ByVal EndDate As Date)
            Me.GetTransactionsApprovedNonACHCustomersBetweenDatesAsync(Password, StartDate, EndDate, Nothing)
        End Sub
        
        Public Overloads Sub GetTransactionsApprovedNonACHCustomersBetweenDatesAsync(ByVal Password As String, ByVal StartDate As Date, ByVal EndDate As Date, ByVal userState As Object)
            ' AddressOf creates a new delegate on every evaluation. The Is Nothing check keeps a
            ' single cached delegate per proxy instance for this operation.
            If (Me.GetTransactionsApprovedNonACHCustomersBetweenDatesOperationCompleted Is Nothing) Then
                Me.GetTransactionsApprovedNonACHCustomersBetweenDatesOperationCompleted = AddressOf Me.OnGetTransactionsApprovedNonACHCustomersBetweenDatesOperationCompleted
            End If
            ' InvokeAsync returns at once. When the reply or an error comes back, the cached
            ' delegate is called with an InvokeCompletedEventArgs, which the handler below
            ' unpacks.
            Me.InvokeAsync("GetTransactionsApprovedNonACHCustomersBetweenDates", New Object() {Password, StartDate, EndDate}, Me.GetTransactionsApprovedNonACHCustomersBetweenDatesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' arg is typed As Object because InvokeAsync takes a SendOrPostCallback, whose single
        ''' parameter is Object. The actual value is the InvokeCompletedEventArgs built when the
        ''' call finished.
        ''' </summary>
        Private Sub OnGetTransactionsApprovedNonACHCustomersBetweenDatesOperationCompleted(ByVal arg As Object)
            ' The backing event field is Nothing while no handler is attached; in that case the
            ' finished result is dropped and nothing is raised.
            If (Not (Me.GetTransactionsApprovedNonACHCustomersBetweenDatesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error, Cancelled and UserState pass through unchanged, so a handler must check
                ' Error and Cancelled before it reads the transactions from the results.
                RaiseEvent GetTransactionsApprovedNonACHCustomersBetweenDatesCompleted(Me, New GetTransactionsApprovedNonACHCustomersBetweenDatesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Document/literal with wrapped parameters: the request is one element named after the
        ''' operation, holding Password as a child, and the return value is read from the response
        ''' wrapper element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://secure.alvoza.com/Legacy/GetTransactionsApprovedArgentNonACHCustomers", RequestNamespace:="http://secure.alvoza.com/Legacy", ResponseNamespace:="http://secure.alvoza.com/Legacy", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTransactionsApprovedArgentNonACHCustomers(ByVal Password As String) As wsATMTransaction()
            ' Invoke blocks the calling thread for the whole HTTP round trip and throws on a
            ' fault. The one-element array sends Password as the only parameter.
            Dim results() As Object = Me.Invoke("GetTransactionsApprovedArgentNonACHCustomers", New Object() {Password})
            Return CType(results(0),wsATMTransaction())
        End Function
        
        ''' <summary>
        ''' Begin half of the undated query. Its IAsyncResult belongs to
        ''' EndGetTransactionsApprovedArgentNonACHCustomers and is not meant for another operation's
        ''' End method.
        ''' </summary>
        Public Function BeginGetTransactionsApprovedArgentNonACHCustomers(ByVal Password As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetTransactionsApprovedArgentNonACHCustomers", New Object() {Password}, callback, asyncState)
        End Function
        
        Public Function EndGetTransactionsApprovedArgentNonACHCustomers(ByVal asyncResult As System.IAsyncResult) As wsATMTransaction()
            ' The wait and any remote exception happen here, so callers of the Begin form should
            ' catch errors around this End call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),wsATMTransaction())
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState and otherwise behaves like the two-argument overload.
        ''' </summary>
        Public Overloads Sub GetTransactionsApprovedArgentNonACHCustomersAsync(ByVal Password As String)
            Me.GetTransactionsApprovedArgentNonACHCustomersAsync(Password, Nothing)
        End Sub
        
        Public Overloads Sub GetTransactionsApprovedArgentNonACHCustomersAsync(ByVal Password As String, ByVal userState As Object)
            ' The completion delegate for this operation is built only on the first Async call on
            ' this proxy instance; later calls reuse it.
            If (Me.GetTransactionsApprovedArgentNonACHCustomersOperationCompleted Is Nothing) Then
                Me.GetTransactionsApprovedArgentNonACHCustomersOperationCompleted = AddressOf Me.OnGetTransactionsApprovedArgentNonACHCustomersOperationCompleted
            End If
            ' userState is stored with the pending call and returned in the Completed event args.
            ' This lets a caller that starts several queries on one proxy match each reply to its
            ' request.
            Me.InvokeAsync("GetTransactionsApprovedArgentNonACHCustomers", New Object() {Password}, Me.GetTransactionsApprovedArgentNonACHCustomersOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetTransactionsApprovedArgentNonACHCustomersOperationCompleted(ByVal arg As Object)
            ' With no subscriber the handler does nothing, so the Completed event has to be
            ' attached before the Async call starts, or the reply is lost.
            If (Not (Me.GetTransactionsApprovedArgentNonACHCustomersCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The operation-specific args object wraps the raw Results array, and the handler
                ' receives this proxy as sender.
                RaiseEvent GetTransactionsApprovedArgentNonACHCustomersCompleted(Me, New GetTransactionsApprovedArgentNonACHCustomersCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The action string is split with &amp; _ only so it fits the line. The two pieces join
        ''' with no space, and the joined value must equal the action the service expects.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://secure.alvoza.com/Legacy/GetTransactionsApprovedArgentNonACHCustomersB" & _ 
            "etweenDates", RequestNamespace:="http://secure.alvoza.com/Legacy", ResponseNamespace:="http://secure.alvoza.com/Legacy", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTransactionsApprovedArgentNonACHCustomersBetweenDates(ByVal Password As String, ByVal StartDate As Date, ByVal EndDate As Date) As wsATMTransaction()
            ' StartDate and EndDate go after Password in that order and are serialized as XML
            ' dateTime values. Swapping them sends a reversed range, and how the service treats a
            ' start later than the end is decided remotely.
            Dim results() As Object = Me.Invoke("GetTransactionsApprovedArgentNonACHCustomersBetweenDates", New Object() {Password, StartDate, EndDate})
            Return CType(results(0),wsATMTransaction())
        End Function
        
        ''' <summary>
        ''' Same three request values as the blocking form, in the same order, followed by the
        ''' callback and state that BeginInvoke keeps for completion.
        ''' </summary>
        Public Function BeginGetTransactionsApprovedArgentNonACHCustomersBetweenDates(ByVal Password As String, ByVal StartDate As Date, ByVal EndDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetTransactionsApprovedArgentNonACHCustomersBetweenDates", New Object() {Password, StartDate, EndDate}, callback, asyncState)
        End Function
        
        Public Function EndGetTransactionsApprovedArgentNonACHCustomersBetweenDates(ByVal asyncResult As System.IAsyncResult) As wsATMTransaction()
            ' Blocks until the dated reply is in if the Begin call has not finished yet; calling
            ' this from the callback itself returns without waiting.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),wsATMTransaction())
        End Function
        
        ''' <summary>
        ''' Forwards Nothing as userState to the four-argument overload.
        ''' </summary>
        Public Overloads Sub GetTransactionsApprovedArgentNonACHCustomersBetweenDatesAsync(ByVal Password As String, ByVal StartDate As Date, ByVal EndDate As Date)
            Me.GetTransactionsApprovedArgentNonACHCustomersBetweenDatesAsync(Password, StartDate, EndDate, Nothing)
        End Sub
        
        Public Overloads Sub GetTransactionsApprovedArgentNonACHCustomersBetweenDatesAsync(ByVal Password As String, ByVal StartDate As Date, ByVal EndDate As Date, ByVal userState As Object)
            ' Caches the handler delegate for the dated variant separately from the undated one,
            ' so the two queries raise their own Completed events.
            If (Me.GetTransactionsApprovedArgentNonACHCustomersBetweenDatesOperationCompleted Is Nothing) Then
                Me.GetTransactionsApprovedArgentNonACHCustomersBetweenDatesOperationCompleted = AddressOf Me.OnGetTransactionsApprovedArgentNonACHCustomersBetweenDatesOperationCompleted
            End If
            ' The date range is captured in the argument array when this line runs, so changing
            ' the caller's variables afterwards does not affect the request.
            Me.InvokeAsync("GetTransactionsApprovedArgentNonACHCustomersBetweenDates", New Object() {Password, StartDate, EndDate}, Me.GetTransactionsApprovedArgentNonACHCustomersBetweenDatesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetTransactionsApprovedArgentNonACHCustomersBetweenDatesOperationCompleted(ByVal arg As Object)
            ' Skips raising when no handler is attached; the call itself has still been made.
            If (Not (Me.GetTransactionsApprovedArgentNonACHCustomersBetweenDatesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event args type is specific to this dated operation, so a handler for the
                ' undated query does not receive these results.
                RaiseEvent GetTransactionsApprovedArgentNonACHCustomersBetweenDatesCompleted(Me, New GetTransactionsApprovedArgentNonACHCustomersBetweenDatesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' CustomerID is sent as an XML int element. No range or sign check is done here, so zero
        ''' or negative IDs reach the service unchanged.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://secure.alvoza.com/Legacy/GetTransactionsApprovedForCustomerID", RequestNamespace:="http://secure.alvoza.com/Legacy", ResponseNamespace:="http://secure.alvoza.com/Legacy", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTransactionsApprovedForCustomerID(ByVal Password As String, ByVal CustomerID As Integer) As wsATMTransaction()
            ' Sends two values, Password then CustomerID. For example, CustomerID 42 goes out as
            ' the second child element of the request wrapper.
            Dim results() As Object = Me.Invoke("GetTransactionsApprovedForCustomerID", New Object() {Password, CustomerID})
            Return CType(results(0),wsATMTransaction())
        End Function
        
        ''' <summary>
        ''' The Begin form takes the same two request values plus callback and state. The returned
        ''' handle is for EndGetTransactionsApprovedForCustomerID.
        ''' </summary>
        Public Function BeginGetTransactionsApprovedForCustomerID(ByVal Password As String, ByVal CustomerID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetTransactionsApprovedForCustomerID", New Object() {Password, CustomerID}, callback, asyncState)
        End Function
        
        Public Function EndGetTransactionsApprovedForCustomerID(ByVal asyncResult As System.IAsyncResult) As wsATMTransaction()
            ' Any server or network failure from the Begin call is thrown here rather than in the
            ' callback.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),wsATMTransaction())
        End Function
        
        ''' <summary>
        ''' Overload without user state, which is passed as Nothing.
        ''' </summary>
        Public Overloads Sub GetTransactionsApprovedForCustomerIDAsync(ByVal Password As String, ByVal CustomerID As Integer)
            Me.GetTransactionsApprovedForCustomerIDAsync(Password, CustomerID, Nothing)
        End Sub
        
        Public Overloads Sub GetTransactionsApprovedForCustomerIDAsync(ByVal Password As String, ByVal CustomerID As Integer, ByVal userState As Object)
            ' The per-customer query has its own delegate field, filled on the first Async call.
            If (Me.GetTransactionsApprovedForCustomerIDOperationCompleted Is Nothing) Then
                Me.GetTransactionsApprovedForCustomerIDOperationCompleted = AddressOf Me.OnGetTransactionsApprovedForCustomerIDOperationCompleted
            End If
            ' Password and CustomerID are boxed into the argument array in the order the remote
            ' method declares them.
            Me.InvokeAsync("GetTransactionsApprovedForCustomerID", New Object() {Password, CustomerID}, Me.GetTransactionsApprovedForCustomerIDOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetTransactionsApprovedForCustomerIDOperationCompleted(ByVal arg As Object)
            ' Raising only when a handler exists avoids calling an empty event.
            If (Not (Me.GetTransactionsApprovedForCustomerIDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A handler should check Cancelled and Error before using the records for the
                ' requested customer.
                RaiseEvent GetTransactionsApprovedForCustomerIDCompleted(Me, New GetTransactionsApprovedForCustomerIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Another action string split across two lines; the final "s" completes the operation name
        ''' and must stay attached with no space.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://secure.alvoza.com/Legacy/GetTransactionsApprovedForCustomerIDBetweenDate" & _ 
            "s", RequestNamespace:="http://secure.alvoza.com/Legacy", ResponseNamespace:="http://secure.alvoza.com/Legacy", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTransactionsApprovedForCustomerIDBetweenDates(ByVal Password As String, ByVal CustomerID As Integer, ByVal StartDate As Date, ByVal EndDate As Date) As wsATMTransaction()
            ' Four request values in order: Password, CustomerID, StartDate, EndDate. Moving
            ' CustomerID after the dates would send mismatched types to the service.
            Dim results() As Object = Me.Invoke("GetTransactionsApprovedForCustomerIDBetweenDates", New Object() {Password, CustomerID, StartDate, EndDate})
            Return CType(results(0),wsATMTransaction())
        End Function
        
        ''' <summary>
        ''' The Begin form keeps the same four-value order, with callback and asyncState added only
        ''' on the client side.
        ''' </summary>
        Public Function BeginGetTransactionsApprovedForCustomerIDBetweenDates(ByVal Password As String, ByVal CustomerID As Integer, ByVal StartDate As Date, ByVal EndDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetTransactionsApprovedForCustomerIDBetweenDates", New Object() {Password, CustomerID, StartDate, EndDate}, callback, asyncState)
        End Function
        
        Public Function EndGetTransactionsApprovedForCustomerIDBetweenDates(ByVal asyncResult As System.IAsyncResult) As wsATMTransaction()
            ' Returns the record array from the first result element once the matching Begin call
            ' completes.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),wsATMTransaction())
        End Function
        
        Public Overloads Sub GetTransactionsApprovedForCustomerIDBetweenDatesAsync(ByVal Password As String, ByVal CustomerID As Integer, ByVal StartDate As Date, ByVal EndDate As Date)
            ' Forwards Nothing as userState, so concurrent calls of this kind are told apart only
            ' by their order of completion.
            Me.GetTransactionsApprovedForCustomerIDBetweenDatesAsync(Password, CustomerID, StartDate, EndDate, Nothing)
        End Sub
        
        Public Overloads Sub GetTransactionsApprovedForCustomerIDBetweenDatesAsync(ByVal Password As String, ByVal CustomerID As Integer, ByVal StartDate As Date, ByVal EndDate As Date, ByVal userState As Object)
            ' The delegate field is set once per proxy and then reused for each later per-customer
            ' dated request.
            If (Me.GetTransactionsApprovedForCustomerIDBetweenDatesOperationCompleted Is Nothing) Then
                Me.GetTransactionsApprovedForCustomerIDBetweenDatesOperationCompleted = AddressOf Me.OnGetTransactionsApprovedForCustomerIDBetweenDatesOperationCompleted
            End If
            ' The argument array here must match the blocking form element for element, because
            ' both send to the same remote operation.
            Me.InvokeAsync("GetTransactionsApprovedForCustomerIDBetweenDates", New Object() {Password, CustomerID, StartDate, EndDate}, Me.GetTransactionsApprovedForCustomerIDBetweenDatesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetTransactionsApprovedForCustomerIDBetweenDatesOperationCompleted(ByVal arg As Object)
            ' No subscriber means no event and no error; the reply is discarded.
            If (Not (Me.GetTransactionsApprovedForCustomerIDBetweenDatesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error, Cancelled and UserState are passed straight through to the per-customer
                ' dated event args.
                RaiseEvent GetTransactionsApprovedForCustomerIDBetweenDatesCompleted(Me, New GetTransactionsApprovedForCustomerIDBetweenDatesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The failed-transaction query uses the same namespace and document/literal wrapped style
        ''' as the approved queries, and differs only in the action and method name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://secure.alvoza.com/Legacy/GetTransactionsFailed", RequestNamespace:="http://secure.alvoza.com/Legacy", ResponseNamespace:="http://secure.alvoza.com/Legacy", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTransactionsFailed(ByVal Password As String) As wsATMTransaction()
            ' Blocking call that takes only Password. It returns whatever failed-transaction set
            ' the service chooses, with no date or customer filter sent.
            Dim results() As Object = Me.Invoke("GetTransactionsFailed", New Object() {Password})
            Return CType(results(0),wsATMTransaction())
        End Function
        
        ''' <summary>
        ''' Non-blocking start of the failed query. The handle must go to EndGetTransactionsFailed.
        ''' </summary>
        Public Function BeginGetTransactionsFailed(ByVal Password As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetTransactionsFailed", New Object() {Password}, callback, asyncState)
        End Function
        
        Public Function EndGetTransactionsFailed(ByVal asyncResult As System.IAsyncResult) As wsATMTransaction()
            ' EndInvoke gives back the deserialized reply, and element 0 is the return value.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),wsATMTransaction())
        End Function
        
        ''' <summary>
        ''' Overload that sets userState to Nothing.
        ''' </summary>
        Public Overloads Sub GetTransactionsFailedAsync(ByVal Password As String)
            Me.GetTransactionsFailedAsync(Password, Nothing)
        End Sub
        
        Public Overloads Sub GetTransactionsFailedAsync(ByVal Password As String, ByVal userState As Object)
            ' Lazily binds the completion delegate for the failed query on the first Async call.
            If (Me.GetTransactionsFailedOperationCompleted Is Nothing) Then
                Me.GetTransactionsFailedOperationCompleted = AddressOf Me.OnGetTransactionsFailedOperationCompleted
            End If
            ' On completion the delegate runs OnGetTransactionsFailedOperationCompleted, usually
            ' on the synchronization context captured when InvokeAsync was called.
            Me.InvokeAsync("GetTransactionsFailed", New Object() {Password}, Me.GetTransactionsFailedOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetTransactionsFailedOperationCompleted(ByVal arg As Object)
            ' Checks the backing event field before casting, so an unhandled completion costs
            ' nothing more.
            If (Not (Me.GetTransactionsFailedCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the raw results for handlers of GetTransactionsFailedCompleted.
                RaiseEvent GetTransactionsFailedCompleted(Me, New GetTransactionsFailedCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The wrapped request element holds Password, StartDate and EndDate as children, named
        ''' after the method parameters.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://secure.alvoza.com/Legacy/GetTransactionsFailedBetweenDates", RequestNamespace:="http://secure.alvoza.com/Legacy", ResponseNamespace:="http://secure.alvoza.com/Legacy", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTransactionsFailedBetweenDates(ByVal Password As String, ByVal StartDate As Date, ByVal EndDate As Date) As wsATMTransaction()
            ' Dates go out in the order start, end, the same order as the other dated queries.
            Dim results() As Object = Me.Invoke("GetTransactionsFailedBetweenDates", New Object() {Password, StartDate, EndDate})
            Return CType(results(0),wsATMTransaction())
        End Function
        
        ''' <summary>
        ''' The Begin form of the dated failed query; the callback and state are not sent to the
        ''' service.
        ''' </summary>
        Public Function BeginGetTransactionsFailedBetweenDates(ByVal Password As String, ByVal StartDate As Date, ByVal EndDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetTransactionsFailedBetweenDates", New Object() {Password, StartDate, EndDate}, callback, asyncState)
        End Function
        
        Public Function EndGetTransactionsFailedBetweenDates(ByVal asyncResult As System.IAsyncResult) As wsATMTransaction()
            ' Blocks if needed, then throws any fault from the remote call before the cast.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),wsATMTransaction())
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState and otherwise matches the four-argument overload.
        ''' </summary>
        Public Overloads Sub GetTransactionsFailedBetweenDatesAsync(ByVal Password As String, ByVal StartDate As Date, ByVal EndDate As Date)
            Me.GetTransactionsFailedBetweenDatesAsync(Password, StartDate, EndDate, Nothing)
        End Sub
        
        Public Overloads Sub GetTransactionsFailedBetweenDatesAsync(ByVal Password As String, ByVal StartDate As Date, ByVal EndDate As Date, ByVal userState As Object)
            ' Separate delegate field from the undated failed query, so each operation raises only
            ' its own Completed event.
            If (Me.GetTransactionsFailedBetweenDatesOperationCompleted Is Nothing) Then
                Me.GetTransactionsFailedBetweenDatesOperationCompleted = AddressOf Me.OnGetTransactionsFailedBetweenDatesOperationCompleted
            End If
            ' Starts the dated failed query and returns at once; the results arrive only through
            ' the Completed event.
            Me.InvokeAsync("GetTransactionsFailedBetweenDates", New Object() {Password, StartDate, EndDate}, Me.GetTransactionsFailedBetweenDatesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetTransactionsFailedBetweenDatesOperationCompleted(ByVal arg As Object)
            ' Nothing is raised while no handler is attached to this event.
            If (Not (Me.GetTransactionsFailedBetweenDatesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Copies completion status and state into the event args for the dated failed
                ' query.
                RaiseEvent GetTransactionsFailedBetweenDatesCompleted(Me, New GetTransactionsFailedBetweenDatesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Per-customer failed query using the same action layout as the approved per-customer
        ''' query.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://secure.alvoza.com/Legacy/GetTransactionsFailedForCustomerID", RequestNamespace:="http://secure.alvoza.com/Legacy", ResponseNamespace:="http://secure.alvoza.com/Legacy", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTransactionsFailedForCustomerID(ByVal Password As String, ByVal CustomerID As Integer) As wsATMTransaction()
            ' Request values are Password and then CustomerID, with the ID serialized as an int.
            Dim results() As Object = Me.Invoke("GetTransactionsFailedForCustomerID", New Object() {Password, CustomerID})
            Return CType(results(0),wsATMTransaction())
        End Function
        
        ''' <summary>
        ''' Begin form; its result is to be passed to EndGetTransactionsFailedForCustomerID.
        ''' </summary>
        Public Function BeginGetTransactionsFailedForCustomerID(ByVal Password As String, ByVal CustomerID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetTransactionsFailedForCustomerID", New Object() {Password, CustomerID}, callback, asyncState)
        End Function
        
        Public Function EndGetTransactionsFailedForCustomerID(ByVal asyncResult As System.IAsyncResult) As wsATMTransaction()
            ' Waits for the Begin call to finish and surfaces any remote error as an exception.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),wsATMTransaction())
        End Function
        
        ''' <summary>
        ''' Forwards with userState Nothing.
        ''' </summary>
        Public Overloads Sub GetTransactionsFailedForCustomerIDAsync(ByVal Password As String, ByVal CustomerID As Integer)
            Me.GetTransactionsFailedForCustomerIDAsync(Password, CustomerID, Nothing)
        End Sub
        
        Public Overloads Sub GetTransactionsFailedForCustomerIDAsync(ByVal Password As String, ByVal CustomerID As Integer, ByVal userState As Object)
            ' Creates the completion delegate only on the first call and reuses it afterwards.
            If (Me.GetTransactionsFailedForCustomerIDOperationCompleted Is Nothing) Then
                Me.GetTransactionsFailedForCustomerIDOperationCompleted = AddressOf Me.OnGetTransactionsFailedForCustomerIDOperationCompleted
            End If
            ' The array order Password, CustomerID must match the blocking overload because both
            ' call the same remote operation.
            Me.InvokeAsync("GetTransactionsFailedForCustomerID", New Object() {Password, CustomerID}, Me.GetTransactionsFailedForCustomerIDOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetTransactionsFailedForCustomerIDOperationCompleted(ByVal arg As Object)
            ' Skips raising when nothing is subscribed.
            If (Not (Me.GetTransactionsFailedForCustomerIDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers read the per-customer failed records from these args after checking
                ' Error.
                RaiseEvent GetTransactionsFailedForCustomerIDCompleted(Me, New GetTransactionsFailedForCustomerIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Split action string; the trailing "s" has to join the first piece with no space.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://secure.alvoza.com/Legacy/GetTransactionsFailedForCustomerIDBetweenDate" & _ 
            "s", RequestNamespace:="http://secure.alvoza.com/Legacy", ResponseNamespace:="http://secure.alvoza.com/Legacy", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTransactionsFailedForCustomerIDBetweenDates(ByVal Password As String, ByVal CustomerID As Integer, ByVal StartDate As Date, ByVal EndDate As Date) As wsATMTransaction()
            ' Most specific failed query: Password, CustomerID, StartDate, EndDate, in that order.
            Dim results() As Object = Me.Invoke("GetTransactionsFailedForCustomerIDBetweenDates", New Object() {Password, CustomerID, StartDate, EndDate})
            Return CType(results(0),wsATMTransaction())
        End Function
        
        ''' <summary>
        ''' Same four request values as the blocking form, plus the client-side callback and
        ''' asyncState.
        ''' </summary>
        Public Function BeginGetTransactionsFailedForCustomerIDBetweenDates(ByVal Password As String, ByVal CustomerID As Integer, ByVal StartDate As Date, ByVal EndDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetTransactionsFailedForCustomerIDBetweenDates", New Object() {Password, CustomerID, StartDate, EndDate}, callback, asyncState)
        End Function
        
        Public Function EndGetTransactionsFailedForCustomerIDBetweenDates(ByVal asyncResult As System.IAsyncResult) As wsATMTransaction()
            ' Returns the records from element 0 of the deserialized reply once this Begin call
            ' has completed.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),wsATMTransaction())
        End Function
        
        ''' <summary>
        ''' Overload that supplies Nothing as userState.
        ''' </summary>
        Public Overloads Sub GetTransactionsFailedForCustomerIDBetweenDatesAsync(ByVal Password As String, ByVal CustomerID As Integer, ByVal StartDate As Date, ByVal EndDate As Date)
            Me.GetTransactionsFailedForCustomerIDBetweenDatesAsync(Password, CustomerID, StartDate, EndDate, Nothing)
        End Sub
        
        Public Overloads Sub GetTransactionsFailedForCustomerIDBetweenDatesAsync(ByVal Password As String, ByVal CustomerID As Integer, ByVal StartDate As Date, ByVal EndDate As Date, ByVal userState As Object)
            ' Delegate cached per proxy instance for the per-customer dated failed query.
            If (Me.GetTransactionsFailedForCustomerIDBetweenDatesOperationCompleted Is Nothing) Then
                Me.GetTransactionsFailedForCustomerIDBetweenDatesOperationCompleted = AddressOf Me.OnGetTransactionsFailedForCustomerIDBetweenDatesOperationCompleted
            End If
            ' Returns immediately; the result reaches callers only through
            ' GetTransactionsFailedForCustomerIDBetweenDatesCompleted.
            Me.InvokeAsync("GetTransactionsFailedForCustomerIDBetweenDates", New Object() {Password, CustomerID, StartDate, EndDate}, Me.GetTransactionsFailedForCustomerIDBetweenDatesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetTransactionsFailedForCustomerIDBetweenDatesOperationCompleted(ByVal arg As Object)
            ' No handler means the completion is silently ignored.
            If (Not (Me.GetTransactionsFailedForCustomerIDBetweenDatesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled pass through so handlers can tell a failed or cancelled call
                ' from an empty result.
                RaiseEvent GetTransactionsFailedForCustomerIDBetweenDatesCompleted(Me, New GetTransactionsFailedForCustomerIDBetweenDatesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Voided-transaction query with only Password in the wrapped request.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://secure.alvoza.com/Legacy/GetTransactionsVoided", RequestNamespace:="http://secure.alvoza.com/Legacy", ResponseNamespace:="http://secure.alvoza.com/Legacy", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTransactionsVoided(ByVal Password As String) As wsATMTransaction()
            ' Blocks until the voided records arrive or a fault is thrown.
            Dim results() As Object = Me.Invoke("GetTransactionsVoided", New Object() {Password})
            Return CType(results(0),wsATMTransaction())
        End Function
        
        ''' <summary>
        ''' Begin form of the voided query; it pairs only with EndGetTransactionsVoided.
        ''' </summary>
        Public Function BeginGetTransactionsVoided(ByVal Password As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetTransactionsVoided", New Object() {Password}, callback, asyncState)
        End Function
        
        Public Function EndGetTransactionsVoided(ByVal asyncResult As System.IAsyncResult) As wsATMTransaction()
            ' The first element of the reply array is the voided record list.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),wsATMTransaction())
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState.
        ''' </summary>
        Public Overloads Sub GetTransactionsVoidedAsync(ByVal Password As String)
            Me.GetTransactionsVoidedAsync(Password, Nothing)
        End Sub
        
        Public Overloads Sub GetTransactionsVoidedAsync(ByVal Password As String, ByVal userState As Object)
            ' Binds the voided-query completion delegate once per proxy instance.
            If (Me.GetTransactionsVoidedOperationCompleted Is Nothing) Then
                Me.GetTransactionsVoidedOperationCompleted = AddressOf Me.OnGetTransactionsVoidedOperationCompleted
            End If
            ' userState comes back unchanged in GetTransactionsVoidedCompleted, so callers can
            ' correlate replies.
            Me.InvokeAsync("GetTransactionsVoided", New Object() {Password}, Me.GetTransactionsVoidedOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetTransactionsVoidedOperationCompleted(ByVal arg As Object)
            ' Raises only when a handler is attached.
            If (Not (Me.GetTransactionsVoidedCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Builds the voided-query event args from the completed invocation.
                RaiseEvent GetTransactionsVoidedCompleted(Me, New GetTransactionsVoidedCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Dated voided query; StartDate and EndDate are wrapped children after Password.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://secure.alvoza.com/Legacy/GetTransactionsVoidedBetweenDates", RequestNamespace:="http://secure.alvoza.com/Legacy", ResponseNamespace:="http://secure.alvoza.com/Legacy", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTransactionsVoidedBetweenDates(ByVal Password As String, ByVal StartDate As Date, ByVal EndDate As Date) As wsATMTransaction()
            ' Sends start before end, matching the other dated queries.
            Dim results() As Object = Me.Invoke("GetTransactionsVoidedBetweenDates", New Object() {Password, StartDate, EndDate})
            Return CType(results(0),wsATMTransaction())
        End Function
        
        ''' <summary>
        ''' Begin form of the dated voided query; the handle goes to
        ''' EndGetTransactionsVoidedBetweenDates.
        ''' </summary>
        Public Function BeginGetTransactionsVoidedBetweenDates(ByVal Password As String, ByVal StartDate As Date, ByVal EndDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetTransactionsVoidedBetweenDates", New Object() {Password, StartDate, EndDate}, callback, asyncState)
        End Function
        
        Public Function EndGetTransactionsVoidedBetweenDates(ByVal asyncResult As System.IAsyncResult) As wsATMTransaction()
            ' Any remote error from the Begin call is thrown here, before the cast of element 0.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),wsATMTransaction())
        End Function
        
        ''' <summary>
        ''' Forwards Nothing as userState to the four-argument overload.
        ''' </summary>
        Public Overloads Sub GetTransactionsVoidedBetweenDatesAsync(ByVal Password As String, ByVal StartDate As Date, ByVal EndDate As Date)
            Me.GetTransactionsVoidedBetweenDatesAsync(Password, StartDate, EndDate, Nothing)
        End Sub
        
        Public Overloads Sub GetTransactionsVoidedBetweenDatesAsync(ByVal Password As String, ByVal StartDate As Date, ByVal EndDate As Date, ByVal userState As Object)
            ' The delegate is created on first use and cached for later calls on this proxy.
            If (Me.GetTransactionsVoidedBetweenDatesOperationCompleted Is Nothing) Then
                Me.GetTransactionsVoidedBetweenDatesOperationCompleted = AddressOf Me.OnGetTransactionsVoidedBetweenDatesOperationCompleted
            End If
            ' The dated voided query is dispatched with the cached delegate, which is called with
            ' the outcome once the call finishes.
            Me.InvokeAsync("GetTransactionsVoidedBetweenDates", New Object() {Password, StartDate, EndDate}, Me.GetTransactionsVoidedBetweenDatesOperationCompleted, userState)
        End Sub
        
    End Class
    
End Namespace
