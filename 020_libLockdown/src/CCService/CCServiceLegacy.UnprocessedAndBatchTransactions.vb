' Client-side proxy calls to a SOAP web service, each returning an array of wsATMTransaction
' selected by voided status, unprocessed ACH or check status, batch date, customer ID or date
' range. Most operations come in three shapes that send the same request: a blocking call through
' Invoke, a Begin/End pair over BeginInvoke and EndInvoke, and event-based Async overloads through
' InvokeAsync. The event-based shape sends completion through a lazily created callback field into
' a private handler. That handler wraps the base class's InvokeCompletedEventArgs in an
' operation-specific argument and raises the matching Completed event. Every request carries the
' password first, then the operation's own arguments in declaration order.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace CCService
    
    Partial Public Class CCServiceLegacy
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Completion callback given to InvokeAsync for the voided-between-dates operation. The
        ''' base class calls it with an InvokeCompletedEventArgs, boxed as Object, once the call
        ''' finishes, fails or is cancelled.
        ''' </summary>
        Private Sub OnGetTransactionsVoidedBetweenDatesOperationCompleted(ByVal arg As Object)
            ' Is binds tighter than Not in Visual Basic, so this reads as "the event's backing
            ' delegate is not Nothing". With no subscriber, the finished call's results and any
            ' error are dropped without notice.
            If (Not (Me.GetTransactionsVoidedBetweenDatesCompletedEvent) Is Nothing) Then
                ' The argument arrives typed as Object to fit the SendOrPostCallback signature, so
                ' it is cast back before its parts are read.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are copied into the operation-specific
                ' argument. A handler therefore gets back the same userState it passed to the
                ' Async overload and can check Error and Cancelled before reading results.
                RaiseEvent GetTransactionsVoidedBetweenDatesCompleted(Me, New GetTransactionsVoidedBetweenDatesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://services.example/Legacy/GetTransactionsVoidedForCustomerID", RequestNamespace:="http://services.example/Legacy", ResponseNamespace:="http://services.example/Legacy", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTransactionsVoidedForCustomerID(ByVal Password As String, ByVal CustomerID As Integer) As wsATMTransaction()
            ' Invoke finds this method by the name string and reads its SOAP attributes. It
            ' serializes the object array, in order, as the wrapped request elements and blocks
            ' until the response is parsed; a SOAP fault surfaces here as an exception. The string
            ' and the array order must stay in step with the signature.
            Dim results() As Object = Me.Invoke("GetTransactionsVoidedForCustomerID", New Object() {Password, CustomerID})
            ' Element 0 of the returned array holds the operation's return value. If the response
            ' carried no array, it is Nothing, and CType passes Nothing through rather than an
            ' empty array, so callers should test for it.
            Return CType(results(0),wsATMTransaction())
        End Function
        
        '''<remarks/>
        Public Function BeginGetTransactionsVoidedForCustomerID(ByVal Password As String, ByVal CustomerID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the same request without blocking. The returned IAsyncResult must later go to
            ' EndGetTransactionsVoidedForCustomerID, and callback, if not Nothing, runs once the
            ' response is ready.
            Return Me.BeginInvoke("GetTransactionsVoidedForCustomerID", New Object() {Password, CustomerID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetTransactionsVoidedForCustomerID(ByVal asyncResult As System.IAsyncResult) As wsATMTransaction()
            ' EndInvoke waits if the call is still running and rethrows any failure from it. It
            ' must receive the IAsyncResult returned by the matching Begin method, not one from
            ' another operation.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Unwrapped the same way as the blocking call: the first result slot holds the
            ' transaction array.
            Return CType(results(0),wsATMTransaction())
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetTransactionsVoidedForCustomerIDAsync(ByVal Password As String, ByVal CustomerID As Integer)
            ' Forwards with Nothing as userState, so the completion event carries no caller token
            ' for telling overlapping calls apart.
            Me.GetTransactionsVoidedForCustomerIDAsync(Password, CustomerID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetTransactionsVoidedForCustomerIDAsync(ByVal Password As String, ByVal CustomerID As Integer, ByVal userState As Object)
            ' The callback delegate is created once per proxy instance and cached in this field,
            ' so later calls reuse it instead of building a new delegate each time.
            If (Me.GetTransactionsVoidedForCustomerIDOperationCompleted Is Nothing) Then
                Me.GetTransactionsVoidedForCustomerIDOperationCompleted = AddressOf Me.OnGetTransactionsVoidedForCustomerIDOperationCompleted
            End If
            ' InvokeAsync returns at once. The cached callback runs later through the
            ' synchronization context captured when the call starts, so a UI caller receives the
            ' Completed event on its own thread. userState also identifies this call to
            ' CancelAsync.
            Me.InvokeAsync("GetTransactionsVoidedForCustomerID", New Object() {Password, CustomerID}, Me.GetTransactionsVoidedForCustomerIDOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Same dispatch as the other completion handlers, here for the voided-by-customer
        ''' operation.
        ''' </summary>
        Private Sub OnGetTransactionsVoidedForCustomerIDOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetTransactionsVoidedForCustomerIDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The argument type is the one tied to this operation, so subscribers to
                ' GetTransactionsVoidedForCustomerIDCompleted receive this call's results and
                ' userState.
                RaiseEvent GetTransactionsVoidedForCustomerIDCompleted(Me, New GetTransactionsVoidedForCustomerIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://services.example/Legacy/GetTransactionsVoidedForCustomerIDBetweenDates", RequestNamespace:="http://services.example/Legacy", ResponseNamespace:="http://services.example/Legacy", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTransactionsVoidedForCustomerIDBetweenDates(ByVal Password As String, ByVal CustomerID As Integer, ByVal StartDate As Date, ByVal EndDate As Date) As wsATMTransaction()
            ' Four values go out in exactly this order, matching the parameter list that Invoke
            ' reads from the signature. StartDate and EndDate are written as XML dateTime values,
            ' so each Date's Kind shapes the time-zone part the service receives. The proxy does
            ' not check that StartDate precedes EndDate; the pair is sent as given.
            Dim results() As Object = Me.Invoke("GetTransactionsVoidedForCustomerIDBetweenDates", New Object() {Password, CustomerID, StartDate, EndDate})
            ' As in the other blocking calls, a missing array in the response comes back as
            ' Nothing.
            Return CType(results(0),wsATMTransaction())
        End Function
        
        '''<remarks/>
        Public Function BeginGetTransactionsVoidedForCustomerIDBetweenDates(ByVal Password As String, ByVal CustomerID As Integer, ByVal StartDate As Date, ByVal EndDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The argument array matches the blocking call's element for element, so both paths
            ' send an identical request.
            Return Me.BeginInvoke("GetTransactionsVoidedForCustomerIDBetweenDates", New Object() {Password, CustomerID, StartDate, EndDate}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetTransactionsVoidedForCustomerIDBetweenDates(ByVal asyncResult As System.IAsyncResult) As wsATMTransaction()
            ' The IAsyncResult must come from BeginGetTransactionsVoidedForCustomerIDBetweenDates;
            ' errors from the request are raised here, not in the Begin call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),wsATMTransaction())
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetTransactionsVoidedForCustomerIDBetweenDatesAsync(ByVal Password As String, ByVal CustomerID As Integer, ByVal StartDate As Date, ByVal EndDate As Date)
            ' Passes Nothing as userState. Callers that start several date-range queries at once
            ' should use the five-argument overload so each completion can be matched to its
            ' request.
            Me.GetTransactionsVoidedForCustomerIDBetweenDatesAsync(Password, CustomerID, StartDate, EndDate, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetTransactionsVoidedForCustomerIDBetweenDatesAsync(ByVal Password As String, ByVal CustomerID As Integer, ByVal StartDate As Date, ByVal EndDate As Date, ByVal userState As Object)
            ' The callback is created lazily on first use, as for every event-based operation in
            ' this class.
            If (Me.GetTransactionsVoidedForCustomerIDBetweenDatesOperationCompleted Is Nothing) Then
                Me.GetTransactionsVoidedForCustomerIDBetweenDatesOperationCompleted = AddressOf Me.OnGetTransactionsVoidedForCustomerIDBetweenDatesOperationCompleted
            End If
            ' The same four values and order as the blocking and Begin paths. Only the callback
            ' and userState differ.
            Me.InvokeAsync("GetTransactionsVoidedForCustomerIDBetweenDates", New Object() {Password, CustomerID, StartDate, EndDate}, Me.GetTransactionsVoidedForCustomerIDBetweenDatesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Relays completion of the customer-and-date-range voided query to its Completed event.
        ''' </summary>
        Private Sub OnGetTransactionsVoidedForCustomerIDBetweenDatesOperationCompleted(ByVal arg As Object)
            ' With no handler attached, the completion is ignored, including any exception held in
            ' Error.
            If (Not (Me.GetTransactionsVoidedForCustomerIDBetweenDatesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled travel alongside Results, so a handler sees failures here
                ' and not as thrown exceptions.
                RaiseEvent GetTransactionsVoidedForCustomerIDBetweenDatesCompleted(Me, New GetTransactionsVoidedForCustomerIDBetweenDatesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://services.example/Legacy/GetTransactionsACHUnprocessed", RequestNamespace:="http://services.example/Legacy", ResponseNamespace:="http://services.example/Legacy", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTransactionsACHUnprocessed(ByVal Password As String) As wsATMTransaction()
            ' Only the password is sent, so nothing in the request narrows which unprocessed ACH
            ' transactions come back.
            Dim results() As Object = Me.Invoke("GetTransactionsACHUnprocessed", New Object() {Password})
            ' The returned array is taken from result slot 0; Nothing is passed through unchanged.
            Return CType(results(0),wsATMTransaction())
        End Function
        
        '''<remarks/>
        Public Function BeginGetTransactionsACHUnprocessed(ByVal Password As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking start of the unprocessed ACH query; pair it with
            ' EndGetTransactionsACHUnprocessed.
            Return Me.BeginInvoke("GetTransactionsACHUnprocessed", New Object() {Password}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetTransactionsACHUnprocessed(ByVal asyncResult As System.IAsyncResult) As wsATMTransaction()
            ' Blocks until the response arrives if it has not already, then rethrows any failure.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),wsATMTransaction())
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetTransactionsACHUnprocessedAsync(ByVal Password As String)
            ' The one-argument form leaves userState as Nothing.
            Me.GetTransactionsACHUnprocessedAsync(Password, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetTransactionsACHUnprocessedAsync(ByVal Password As String, ByVal userState As Object)
            ' The delegate is cached on first call so that each InvokeAsync for this operation
            ' reuses the same callback instance.
            If (Me.GetTransactionsACHUnprocessedOperationCompleted Is Nothing) Then
                Me.GetTransactionsACHUnprocessedOperationCompleted = AddressOf Me.OnGetTransactionsACHUnprocessedOperationCompleted
            End If
            ' The request is the same one-element array as the blocking call.
            Me.InvokeAsync("GetTransactionsACHUnprocessed", New Object() {Password}, Me.GetTransactionsACHUnprocessedOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for the unprocessed ACH query. It raises
        ''' GetTransactionsACHUnprocessedCompleted only when something is subscribed.
        ''' </summary>
        Private Sub OnGetTransactionsACHUnprocessedOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetTransactionsACHUnprocessedCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the base class's completion data in the operation-specific argument so
                ' subscribers do not handle InvokeCompletedEventArgs directly.
                RaiseEvent GetTransactionsACHUnprocessedCompleted(Me, New GetTransactionsACHUnprocessedCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://services.example/Legacy/GetTransactionsArgentCheckUnprocessed", RequestNamespace:="http://services.example/Legacy", ResponseNamespace:="http://services.example/Legacy", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTransactionsArgentCheckUnprocessed(ByVal Password As String) As wsATMTransaction()
            ' Sends only the password, like the unprocessed ACH query, but under the unprocessed
            ' check operation name. The name string alone decides which service operation runs.
            Dim results() As Object = Me.Invoke("GetTransactionsArgentCheckUnprocessed", New Object() {Password})
            ' The same slot-0 unwrapping as the other calls.
            Return CType(results(0),wsATMTransaction())
        End Function
        
        '''<remarks/>
        Public Function BeginGetTransactionsArgentCheckUnprocessed(ByVal Password As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Must be paired with EndGetTransactionsArgentCheckUnprocessed; ending with another
            ' operation's End method casts a result that was parsed for a different call.
            Return Me.BeginInvoke("GetTransactionsArgentCheckUnprocessed", New Object() {Password}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetTransactionsArgentCheckUnprocessed(ByVal asyncResult As System.IAsyncResult) As wsATMTransaction()
            ' Rethrows any failure from the asynchronous request before the cast below.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),wsATMTransaction())
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetTransactionsArgentCheckUnprocessedAsync(ByVal Password As String)
            ' Leaves userState as Nothing.
            Me.GetTransactionsArgentCheckUnprocessedAsync(Password, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetTransactionsArgentCheckUnprocessedAsync(ByVal Password As String, ByVal userState As Object)
            ' Lazily builds and caches the completion delegate for this operation.
            If (Me.GetTransactionsArgentCheckUnprocessedOperationCompleted Is Nothing) Then
                Me.GetTransactionsArgentCheckUnprocessedOperationCompleted = AddressOf Me.OnGetTransactionsArgentCheckUnprocessedOperationCompleted
            End If
            ' Starts the request and returns immediately; completion arrives through
            ' OnGetTransactionsArgentCheckUnprocessedOperationCompleted.
            Me.InvokeAsync("GetTransactionsArgentCheckUnprocessed", New Object() {Password}, Me.GetTransactionsArgentCheckUnprocessedOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Dispatches completion of the unprocessed check query to its event, or drops it if no
        ''' handler is attached.
        ''' </summary>
        Private Sub OnGetTransactionsArgentCheckUnprocessedOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetTransactionsArgentCheckUnprocessedCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The userState passed to the Async overload comes back unchanged in the event
                ' argument.
                RaiseEvent GetTransactionsArgentCheckUnprocessedCompleted(Me, New GetTransactionsArgentCheckUnprocessedCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://services.example/Legacy/GetTransactionsACHUnprocessedBetweenDates", RequestNamespace:="http://services.example/Legacy", ResponseNamespace:="http://services.example/Legacy", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTransactionsACHUnprocessedBetweenDates(ByVal Password As String, ByVal StartDate As Date, ByVal EndDate As Date) As wsATMTransaction()
            ' Password first, then the two dates in this order. Swapping StartDate and EndDate
            ' here would swap them on the wire, because Invoke maps array positions to the
            ' signature's parameters.
            Dim results() As Object = Me.Invoke("GetTransactionsACHUnprocessedBetweenDates", New Object() {Password, StartDate, EndDate})
            ' A response with no array yields Nothing, not an empty array.
            Return CType(results(0),wsATMTransaction())
        End Function
        
        '''<remarks/>
        Public Function BeginGetTransactionsACHUnprocessedBetweenDates(ByVal Password As String, ByVal StartDate As Date, ByVal EndDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The same three-element request as the blocking call, issued without waiting.
            Return Me.BeginInvoke("GetTransactionsACHUnprocessedBetweenDates", New Object() {Password, StartDate, EndDate}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetTransactionsACHUnprocessedBetweenDates(ByVal asyncResult As System.IAsyncResult) As wsATMTransaction()
            ' Returns only after the request completes; failures surface as exceptions from this
            ' call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),wsATMTransaction())
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetTransactionsACHUnprocessedBetweenDatesAsync(ByVal Password As String, ByVal StartDate As Date, ByVal EndDate As Date)
            ' Forwards with Nothing as userState.
            Me.GetTransactionsACHUnprocessedBetweenDatesAsync(Password, StartDate, EndDate, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetTransactionsACHUnprocessedBetweenDatesAsync(ByVal Password As String, ByVal StartDate As Date, ByVal EndDate As Date, ByVal userState As Object)
            ' The delegate is created on first use and then kept for the life of the proxy.
            If (Me.GetTransactionsACHUnprocessedBetweenDatesOperationCompleted Is Nothing) Then
                Me.GetTransactionsACHUnprocessedBetweenDatesOperationCompleted = AddressOf Me.OnGetTransactionsACHUnprocessedBetweenDatesOperationCompleted
            End If
            ' Dates are serialized the same way as in the blocking call, so the Kind of each Date
            ' carries through to the request.
            Me.InvokeAsync("GetTransactionsACHUnprocessedBetweenDates", New Object() {Password, StartDate, EndDate}, Me.GetTransactionsACHUnprocessedBetweenDatesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Relays the date-range unprocessed ACH completion to its subscribers.
        ''' </summary>
        Private Sub OnGetTransactionsACHUnprocessedBetweenDatesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetTransactionsACHUnprocessedBetweenDatesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event is raised with this proxy as sender, so one handler shared across
                ' several proxies can tell them apart.
                RaiseEvent GetTransactionsACHUnprocessedBetweenDatesCompleted(Me, New GetTransactionsACHUnprocessedBetweenDatesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://services.example/Legacy/GetTransactionsArgentCheckUnprocessedBetweenDates", RequestNamespace:="http://services.example/Legacy", ResponseNamespace:="http://services.example/Legacy", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTransactionsArgentCheckUnprocessedBetweenDates(ByVal Password As String, ByVal StartDate As Date, ByVal EndDate As Date) As wsATMTransaction()
            ' Same shape as the ACH date-range call (password, start, end), but aimed at the
            ' unprocessed check operation.
            Dim results() As Object = Me.Invoke("GetTransactionsArgentCheckUnprocessedBetweenDates", New Object() {Password, StartDate, EndDate})
            ' The result comes from slot 0 of Invoke's array.
            Return CType(results(0),wsATMTransaction())
        End Function
        
        '''<remarks/>
        Public Function BeginGetTransactionsArgentCheckUnprocessedBetweenDates(ByVal Password As String, ByVal StartDate As Date, ByVal EndDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begins the request; the callback, if any, runs when the response is ready.
            Return Me.BeginInvoke("GetTransactionsArgentCheckUnprocessedBetweenDates", New Object() {Password, StartDate, EndDate}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetTransactionsArgentCheckUnprocessedBetweenDates(ByVal asyncResult As System.IAsyncResult) As wsATMTransaction()
            ' Waits for and unwraps the result of the matching Begin call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),wsATMTransaction())
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetTransactionsArgentCheckUnprocessedBetweenDatesAsync(ByVal Password As String, ByVal StartDate As Date, ByVal EndDate As Date)
            ' Convenience overload with no caller token.
            Me.GetTransactionsArgentCheckUnprocessedBetweenDatesAsync(Password, StartDate, EndDate, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetTransactionsArgentCheckUnprocessedBetweenDatesAsync(ByVal Password As String, ByVal StartDate As Date, ByVal EndDate As Date, ByVal userState As Object)
            ' One delegate instance per proxy, created the first time this overload runs.
            If (Me.GetTransactionsArgentCheckUnprocessedBetweenDatesOperationCompleted Is Nothing) Then
                Me.GetTransactionsArgentCheckUnprocessedBetweenDatesOperationCompleted = AddressOf Me.OnGetTransactionsArgentCheckUnprocessedBetweenDatesOperationCompleted
            End If
            ' userState travels with the request's completion and identifies it to CancelAsync
            ' while it is pending.
            Me.InvokeAsync("GetTransactionsArgentCheckUnprocessedBetweenDates", New Object() {Password, StartDate, EndDate}, Me.GetTransactionsArgentCheckUnprocessedBetweenDatesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for the unprocessed check date-range query.
        ''' </summary>
        Private Sub OnGetTransactionsArgentCheckUnprocessedBetweenDatesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetTransactionsArgentCheckUnprocessedBetweenDatesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Copies all four completion values into the operation's argument type and raises
                ' its event.
                RaiseEvent GetTransactionsArgentCheckUnprocessedBetweenDatesCompleted(Me, New GetTransactionsArgentCheckUnprocessedBetweenDatesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://services.example/Legacy/GetTransactionsACHBatchDate", RequestNamespace:="http://services.example/Legacy", ResponseNamespace:="http://services.example/Legacy", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTransactionsACHBatchDate(ByVal Password As String, ByVal ACHBatchDate As Date) As wsATMTransaction()
            ' Sends a single date alongside the password. Its time of day and Kind are serialized
            ' too, so a value carrying a time is not reduced to a calendar date by this proxy.
            Dim results() As Object = Me.Invoke("GetTransactionsACHBatchDate", New Object() {Password, ACHBatchDate})
            ' Slot 0 holds the array of transactions for the batch date; Nothing if the response
            ' had none.
            Return CType(results(0),wsATMTransaction())
        End Function
        
        '''<remarks/>
        Public Function BeginGetTransactionsACHBatchDate(ByVal Password As String, ByVal ACHBatchDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking variant; end it with EndGetTransactionsACHBatchDate.
            Return Me.BeginInvoke("GetTransactionsACHBatchDate", New Object() {Password, ACHBatchDate}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetTransactionsACHBatchDate(ByVal asyncResult As System.IAsyncResult) As wsATMTransaction()
            ' Rethrows request failures, then unwraps slot 0.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),wsATMTransaction())
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetTransactionsACHBatchDateAsync(ByVal Password As String, ByVal ACHBatchDate As Date)
            ' Passes Nothing as userState.
            Me.GetTransactionsACHBatchDateAsync(Password, ACHBatchDate, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetTransactionsACHBatchDateAsync(ByVal Password As String, ByVal ACHBatchDate As Date, ByVal userState As Object)
            ' Caches the callback on first use.
            If (Me.GetTransactionsACHBatchDateOperationCompleted Is Nothing) Then
                Me.GetTransactionsACHBatchDateOperationCompleted = AddressOf Me.OnGetTransactionsACHBatchDateOperationCompleted
            End If
            ' Sends the same two-element request as the blocking call.
            Me.InvokeAsync("GetTransactionsACHBatchDate", New Object() {Password, ACHBatchDate}, Me.GetTransactionsACHBatchDateOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Relays ACH batch-date completion to its event when a handler is attached.
        ''' </summary>
        Private Sub OnGetTransactionsACHBatchDateOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetTransactionsACHBatchDateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled are passed through so subscribers can tell failure or
                ' cancellation apart from an empty result.
                RaiseEvent GetTransactionsACHBatchDateCompleted(Me, New GetTransactionsACHBatchDateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://services.example/Legacy/GetTransactionsCheckBatchDate", RequestNamespace:="http://services.example/Legacy", ResponseNamespace:="http://services.example/Legacy", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTransactionsCheckBatchDate(ByVal Password As String, ByVal BatchDate As Date) As wsATMTransaction()
            ' Like the ACH batch-date call but under the check batch-date operation; the parameter
            ' is named BatchDate, and that name goes into the wrapped request element.
            Dim results() As Object = Me.Invoke("GetTransactionsCheckBatchDate", New Object() {Password, BatchDate})
            ' Slot 0 is cast to the transaction array.
            Return CType(results(0),wsATMTransaction())
        End Function
        
        '''<remarks/>
        Public Function BeginGetTransactionsCheckBatchDate(ByVal Password As String, ByVal BatchDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the request without waiting.
            Return Me.BeginInvoke("GetTransactionsCheckBatchDate", New Object() {Password, BatchDate}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetTransactionsCheckBatchDate(ByVal asyncResult As System.IAsyncResult) As wsATMTransaction()
            ' Must receive the IAsyncResult from BeginGetTransactionsCheckBatchDate.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),wsATMTransaction())
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetTransactionsCheckBatchDateAsync(ByVal Password As String, ByVal BatchDate As Date)
            ' No userState.
            Me.GetTransactionsCheckBatchDateAsync(Password, BatchDate, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetTransactionsCheckBatchDateAsync(ByVal Password As String, ByVal BatchDate As Date, ByVal userState As Object)
            ' Lazily creates and caches the completion delegate.
            If (Me.GetTransactionsCheckBatchDateOperationCompleted Is Nothing) Then
                Me.GetTransactionsCheckBatchDateOperationCompleted = AddressOf Me.OnGetTransactionsCheckBatchDateOperationCompleted
            End If
            ' Completion runs on the synchronization context captured at this call.
            Me.InvokeAsync("GetTransactionsCheckBatchDate", New Object() {Password, BatchDate}, Me.GetTransactionsCheckBatchDateOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Dispatches check batch-date completion, or ignores it without subscribers.
        ''' </summary>
        Private Sub OnGetTransactionsCheckBatchDateOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetTransactionsCheckBatchDateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The subscriber receives the same userState given to the Async overload.
                RaiseEvent GetTransactionsCheckBatchDateCompleted(Me, New GetTransactionsCheckBatchDateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://services.example/Legacy/GetTransactionsACHUnprocessedByCustomerID", RequestNamespace:="http://services.example/Legacy", ResponseNamespace:="http://services.example/Legacy", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTransactionsACHUnprocessedByCustomerID(ByVal Password As String, ByVal CustomerID As Integer) As wsATMTransaction()
            ' Password and CustomerID are sent in that order; the Integer goes out as its XML int
            ' form.
            Dim results() As Object = Me.Invoke("GetTransactionsACHUnprocessedByCustomerID", New Object() {Password, CustomerID})
            ' A missing array comes back as Nothing.
            Return CType(results(0),wsATMTransaction())
        End Function
        
        '''<remarks/>
        Public Function BeginGetTransactionsACHUnprocessedByCustomerID(ByVal Password As String, ByVal CustomerID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin variant of the customer-filtered unprocessed ACH query.
            Return Me.BeginInvoke("GetTransactionsACHUnprocessedByCustomerID", New Object() {Password, CustomerID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetTransactionsACHUnprocessedByCustomerID(ByVal asyncResult As System.IAsyncResult) As wsATMTransaction()
            ' Waits for completion and rethrows any failure.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),wsATMTransaction())
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetTransactionsACHUnprocessedByCustomerIDAsync(ByVal Password As String, ByVal CustomerID As Integer)
            ' Forwards with Nothing as userState.
            Me.GetTransactionsACHUnprocessedByCustomerIDAsync(Password, CustomerID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetTransactionsACHUnprocessedByCustomerIDAsync(ByVal Password As String, ByVal CustomerID As Integer, ByVal userState As Object)
            ' The delegate is built only once per proxy.
            If (Me.GetTransactionsACHUnprocessedByCustomerIDOperationCompleted Is Nothing) Then
                Me.GetTransactionsACHUnprocessedByCustomerIDOperationCompleted = AddressOf Me.OnGetTransactionsACHUnprocessedByCustomerIDOperationCompleted
            End If
            ' Starts the customer-filtered request and returns immediately.
            Me.InvokeAsync("GetTransactionsACHUnprocessedByCustomerID", New Object() {Password, CustomerID}, Me.GetTransactionsACHUnprocessedByCustomerIDOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Relays completion of the customer-filtered unprocessed ACH query.
        ''' </summary>
        Private Sub OnGetTransactionsACHUnprocessedByCustomerIDOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetTransactionsACHUnprocessedByCustomerIDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the completion data in the operation's own argument type.
                RaiseEvent GetTransactionsACHUnprocessedByCustomerIDCompleted(Me, New GetTransactionsACHUnprocessedByCustomerIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://services.example/Legacy/GetTransactionsArgentCheckUnprocessedByCustomerID", RequestNamespace:="http://services.example/Legacy", ResponseNamespace:="http://services.example/Legacy", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTransactionsArgentCheckUnprocessedByCustomerID(ByVal Password As String, ByVal CustomerID As Integer) As wsATMTransaction()
            ' The same password-and-customer request shape as the ACH variant, but the name string
            ' selects the check operation.
            Dim results() As Object = Me.Invoke("GetTransactionsArgentCheckUnprocessedByCustomerID", New Object() {Password, CustomerID})
            ' Slot 0 is unwrapped to the transaction array.
            Return CType(results(0),wsATMTransaction())
        End Function
        
        '''<remarks/>
        Public Function BeginGetTransactionsArgentCheckUnprocessedByCustomerID(ByVal Password As String, ByVal CustomerID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begins the request; the callback, if supplied, fires on completion.
            Return Me.BeginInvoke("GetTransactionsArgentCheckUnprocessedByCustomerID", New Object() {Password, CustomerID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetTransactionsArgentCheckUnprocessedByCustomerID(ByVal asyncResult As System.IAsyncResult) As wsATMTransaction()
            ' The IAsyncResult must come from
            ' BeginGetTransactionsArgentCheckUnprocessedByCustomerID.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),wsATMTransaction())
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetTransactionsArgentCheckUnprocessedByCustomerIDAsync(ByVal Password As String, ByVal CustomerID As Integer)
            ' No caller token is attached.
            Me.GetTransactionsArgentCheckUnprocessedByCustomerIDAsync(Password, CustomerID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetTransactionsArgentCheckUnprocessedByCustomerIDAsync(ByVal Password As String, ByVal CustomerID As Integer, ByVal userState As Object)
            ' Creates and caches the completion delegate the first time it is needed.
            If (Me.GetTransactionsArgentCheckUnprocessedByCustomerIDOperationCompleted Is Nothing) Then
                Me.GetTransactionsArgentCheckUnprocessedByCustomerIDOperationCompleted = AddressOf Me.OnGetTransactionsArgentCheckUnprocessedByCustomerIDOperationCompleted
            End If
            ' The request array matches the blocking call's element for element.
            Me.InvokeAsync("GetTransactionsArgentCheckUnprocessedByCustomerID", New Object() {Password, CustomerID}, Me.GetTransactionsArgentCheckUnprocessedByCustomerIDOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Dispatches completion of the customer-filtered unprocessed check query.
        ''' </summary>
        Private Sub OnGetTransactionsArgentCheckUnprocessedByCustomerIDOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetTransactionsArgentCheckUnprocessedByCustomerIDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Subscribers receive Results, Error, Cancelled and UserState unchanged.
                RaiseEvent GetTransactionsArgentCheckUnprocessedByCustomerIDCompleted(Me, New GetTransactionsArgentCheckUnprocessedByCustomerIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://services.example/Legacy/GetTransactionsACHUnprocessedByCustomerIDBetweenDates", RequestNamespace:="http://services.example/Legacy", ResponseNamespace:="http://services.example/Legacy", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTransactionsACHUnprocessedByCustomerIDBetweenDates(ByVal Password As String, ByVal CustomerID As Integer, ByVal StartDate As Date, ByVal EndDate As Date) As wsATMTransaction()
            ' The longest request here: password, customer, then start and end dates, in exactly
            ' the signature's order. Neither the customer ID nor the date order is checked before
            ' sending.
            Dim results() As Object = Me.Invoke("GetTransactionsACHUnprocessedByCustomerIDBetweenDates", New Object() {Password, CustomerID, StartDate, EndDate})
            ' Unwrapped like the other calls; Nothing comes back if the response carried no array.
            Return CType(results(0),wsATMTransaction())
        End Function
        
    End Class
    
End Namespace
