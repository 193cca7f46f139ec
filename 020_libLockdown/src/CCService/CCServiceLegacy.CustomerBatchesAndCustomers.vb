' Client-side proxy members that call remote SOAP operations to fetch transaction lists, filtered
' by customer, batch date and date range, and customer lists, all through the
' SoapHttpClientProtocol base class. Each operation comes in three forms: a blocking call over
' Invoke, a Begin/End pair over BeginInvoke and EndInvoke, and an event-based Async call over
' InvokeAsync that reports back through a private completion handler and a public Completed event.
' The base class finds an operation's SOAP metadata by the name string it is given, so that
' string, the order of the Object array and the attributed method's signature must stay in step.
' Every reply is read from the first slot of the returned Object array and cast to a
' wsATMTransaction or wsATMCustomer array.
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
        ''' Starts the unprocessed ACH query without blocking and returns the IAsyncResult that must
        ''' later be passed to the matching End method. The base class looks up the SOAP action and
        ''' parameter layout by the operation name given here, so the string cannot be renamed on
        ''' its own. The callback, if any, runs when the reply arrives, and asyncState comes back
        ''' unchanged on the IAsyncResult.
        ''' </summary>
        Public Function BeginGetTransactionsACHUnprocessedByCustomerIDBetweenDates(ByVal Password As String, ByVal CustomerID As Integer, ByVal StartDate As Date, ByVal EndDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetTransactionsACHUnprocessedByCustomerIDBetweenDates", New Object() {Password, CustomerID, StartDate, EndDate}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Finishes a call started by the Begin method and blocks if the reply is not in yet. Any
        ''' SOAP fault or transport error is rethrown here, not at Begin, so error handling belongs
        ''' around this call. If the deserialized return value is Nothing, the cast passes Nothing
        ''' through, so callers should test for it before iterating.
        ''' </summary>
        Public Function EndGetTransactionsACHUnprocessedByCustomerIDBetweenDates(ByVal asyncResult As System.IAsyncResult) As wsATMTransaction()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),wsATMTransaction())
        End Function
        
        ''' <summary>
        ''' Convenience overload that starts the event-based call with no user state. The outcome
        ''' arrives only through the Completed event, never as a return value.
        ''' </summary>
        Public Overloads Sub GetTransactionsACHUnprocessedByCustomerIDBetweenDatesAsync(ByVal Password As String, ByVal CustomerID As Integer, ByVal StartDate As Date, ByVal EndDate As Date)
            Me.GetTransactionsACHUnprocessedByCustomerIDBetweenDatesAsync(Password, CustomerID, StartDate, EndDate, Nothing)
        End Sub
        
        Public Overloads Sub GetTransactionsACHUnprocessedByCustomerIDBetweenDatesAsync(ByVal Password As String, ByVal CustomerID As Integer, ByVal StartDate As Date, ByVal EndDate As Date, ByVal userState As Object)
            ' The completion delegate is created on the first async call and kept in a field, so
            ' every later call to this operation reuses the same instance. It points at the
            ' private handler below, which turns the raw base-class callback into the typed
            ' Completed event.
            If (Me.GetTransactionsACHUnprocessedByCustomerIDBetweenDatesOperationCompleted Is Nothing) Then
                Me.GetTransactionsACHUnprocessedByCustomerIDBetweenDatesOperationCompleted = AddressOf Me.OnGetTransactionsACHUnprocessedByCustomerIDBetweenDatesOperationCompleted
            End If
            ' InvokeAsync returns at once. When the reply arrives it calls the delegate with an
            ' InvokeCompletedEventArgs, posted through the synchronization context captured at
            ' this call, so in a UI application the handler runs on the calling thread. userState
            ' travels with the request and comes back in the event arguments, which lets a caller
            ' with several calls in flight tell their results apart.
            Me.InvokeAsync("GetTransactionsACHUnprocessedByCustomerIDBetweenDates", New Object() {Password, CustomerID, StartDate, EndDate}, Me.GetTransactionsACHUnprocessedByCustomerIDBetweenDatesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the base-class completion for this operation and raises it again as the typed
        ''' Completed event. The check reads the event's backing field, so no event-args object is
        ''' built when no handler is attached. Error and Cancelled are forwarded unchanged, so a
        ''' handler learns of a failed or cancelled request from them and not from an exception at
        ''' this point.
        ''' </summary>
        Private Sub OnGetTransactionsACHUnprocessedByCustomerIDBetweenDatesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetTransactionsACHUnprocessedByCustomerIDBetweenDatesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetTransactionsACHUnprocessedByCustomerIDBetweenDatesCompleted(Me, New GetTransactionsACHUnprocessedByCustomerIDBetweenDatesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Binds the method to its SOAP action with literal use and wrapped parameters. The
        ''' arguments go out as child elements of one element named after the operation in the
        ''' request namespace, and the reply is read from the matching response wrapper. The action
        ''' string is split across two source lines only by concatenation, so any edit must keep the
        ''' joined pieces equal to the action the service expects.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://secure.service.example/Legacy/GetTransactionsArgentCheckUnprocessedByCustomerI"& _ 
            "DBetweenDates", RequestNamespace:="http://secure.service.example/Legacy", ResponseNamespace:="http://secure.service.example/Legacy", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTransactionsArgentCheckUnprocessedByCustomerIDBetweenDates(ByVal Password As String, ByVal CustomerID As Integer, ByVal StartDate As Date, ByVal EndDate As Date) As wsATMTransaction()
            ' Blocking call: the thread waits until the whole reply is received and deserialized,
            ' and a SOAP fault or network error surfaces as an exception from Invoke. The Object
            ' array is matched by position to this method's parameters, so it must stay Password,
            ' CustomerID, StartDate, EndDate exactly as declared.
            Dim results() As Object = Me.Invoke("GetTransactionsArgentCheckUnprocessedByCustomerIDBetweenDates", New Object() {Password, CustomerID, StartDate, EndDate})
            Return CType(results(0),wsATMTransaction())
        End Function
        
        ''' <summary>
        ''' Asynchronous start of the Argent check query. The four values are packed in the same
        ''' order as the synchronous method's parameters, and the returned IAsyncResult is the only
        ''' handle for collecting the result or the error later.
        ''' </summary>
        Public Function BeginGetTransactionsArgentCheckUnprocessedByCustomerIDBetweenDates(ByVal Password As String, ByVal CustomerID As Integer, ByVal StartDate As Date, ByVal EndDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetTransactionsArgentCheckUnprocessedByCustomerIDBetweenDates", New Object() {Password, CustomerID, StartDate, EndDate}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Must receive the IAsyncResult from the Begin call above; a fault raised while the
        ''' request ran is thrown from this call.
        ''' </summary>
        Public Function EndGetTransactionsArgentCheckUnprocessedByCustomerIDBetweenDates(ByVal asyncResult As System.IAsyncResult) As wsATMTransaction()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),wsATMTransaction())
        End Function
        
        ''' <summary>
        ''' Starts the event-based check query with userState set to Nothing; the result comes only
        ''' through the Completed event.
        ''' </summary>
        Public Overloads Sub GetTransactionsArgentCheckUnprocessedByCustomerIDBetweenDatesAsync(ByVal Password As String, ByVal CustomerID As Integer, ByVal StartDate As Date, ByVal EndDate As Date)
            Me.GetTransactionsArgentCheckUnprocessedByCustomerIDBetweenDatesAsync(Password, CustomerID, StartDate, EndDate, Nothing)
        End Sub
        
        Public Overloads Sub GetTransactionsArgentCheckUnprocessedByCustomerIDBetweenDatesAsync(ByVal Password As String, ByVal CustomerID As Integer, ByVal StartDate As Date, ByVal EndDate As Date, ByVal userState As Object)
            ' The handler delegate is made once per proxy instance and reused, so repeated async
            ' calls to this operation share one delegate.
            If (Me.GetTransactionsArgentCheckUnprocessedByCustomerIDBetweenDatesOperationCompleted Is Nothing) Then
                Me.GetTransactionsArgentCheckUnprocessedByCustomerIDBetweenDatesOperationCompleted = AddressOf Me.OnGetTransactionsArgentCheckUnprocessedByCustomerIDBetweenDatesOperationCompleted
            End If
            ' The same operation name and argument order as the blocking version are used, because
            ' the base class reads the same SOAP metadata for both paths.
            Me.InvokeAsync("GetTransactionsArgentCheckUnprocessedByCustomerIDBetweenDates", New Object() {Password, CustomerID, StartDate, EndDate}, Me.GetTransactionsArgentCheckUnprocessedByCustomerIDBetweenDatesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The cast assumes the base class passes an InvokeCompletedEventArgs here. The typed
        ''' arguments are built from the raw Results array together with the error, the cancel flag
        ''' and the user state, so nothing is lost between the base-class callback and the public
        ''' event.
        ''' </summary>
        Private Sub OnGetTransactionsArgentCheckUnprocessedByCustomerIDBetweenDatesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetTransactionsArgentCheckUnprocessedByCustomerIDBetweenDatesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetTransactionsArgentCheckUnprocessedByCustomerIDBetweenDatesCompleted(Me, New GetTransactionsArgentCheckUnprocessedByCustomerIDBetweenDatesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Single-date variant: the request carries one batch date instead of a range, so the
        ''' wrapper element has three children, Password, CustomerID and ACHBatchDate, in that
        ''' order.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://secure.service.example/Legacy/GetTransactionsACHBatchDateByCustomerID", RequestNamespace:="http://secure.service.example/Legacy", ResponseNamespace:="http://secure.service.example/Legacy", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTransactionsACHBatchDateByCustomerID(ByVal Password As String, ByVal CustomerID As Integer, ByVal ACHBatchDate As Date) As wsATMTransaction()
            ' Results(0) holds the deserialized return value; the cast yields Nothing rather than
            ' an empty array when that value is Nothing.
            Dim results() As Object = Me.Invoke("GetTransactionsACHBatchDateByCustomerID", New Object() {Password, CustomerID, ACHBatchDate})
            Return CType(results(0),wsATMTransaction())
        End Function
        
        ''' <summary>
        ''' The Date and Integer arguments are boxed into the Object array, which copies their
        ''' values, so changing the caller's variables after Begin returns does not alter the
        ''' request.
        ''' </summary>
        Public Function BeginGetTransactionsACHBatchDateByCustomerID(ByVal Password As String, ByVal CustomerID As Integer, ByVal ACHBatchDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetTransactionsACHBatchDateByCustomerID", New Object() {Password, CustomerID, ACHBatchDate}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Blocks until the batch-date reply is available if it has not already arrived, and
        ''' rethrows any fault from the request.
        ''' </summary>
        Public Function EndGetTransactionsACHBatchDateByCustomerID(ByVal asyncResult As System.IAsyncResult) As wsATMTransaction()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),wsATMTransaction())
        End Function
        
        ''' <summary>
        ''' Forwards to the overload below with no user state.
        ''' </summary>
        Public Overloads Sub GetTransactionsACHBatchDateByCustomerIDAsync(ByVal Password As String, ByVal CustomerID As Integer, ByVal ACHBatchDate As Date)
            Me.GetTransactionsACHBatchDateByCustomerIDAsync(Password, CustomerID, ACHBatchDate, Nothing)
        End Sub
        
        ''' <summary>
        ''' Passing a distinct userState for each call is the only way, in the event-based form, to
        ''' match a Completed event to the request that caused it.
        ''' </summary>
        Public Overloads Sub GetTransactionsACHBatchDateByCustomerIDAsync(ByVal Password As String, ByVal CustomerID As Integer, ByVal ACHBatchDate As Date, ByVal userState As Object)
            If (Me.GetTransactionsACHBatchDateByCustomerIDOperationCompleted Is Nothing) Then
                Me.GetTransactionsACHBatchDateByCustomerIDOperationCompleted = AddressOf Me.OnGetTransactionsACHBatchDateByCustomerIDOperationCompleted
            End If
            ' The argument array must mirror the three-parameter layout of the synchronous method,
            ' or the request is serialized against the wrong parameters.
            Me.InvokeAsync("GetTransactionsACHBatchDateByCustomerID", New Object() {Password, CustomerID, ACHBatchDate}, Me.GetTransactionsACHBatchDateByCustomerIDOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises the typed Completed event only when a handler is attached, forwarding results,
        ''' error, cancel flag and user state.
        ''' </summary>
        Private Sub OnGetTransactionsACHBatchDateByCustomerIDOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetTransactionsACHBatchDateByCustomerIDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetTransactionsACHBatchDateByCustomerIDCompleted(Me, New GetTransactionsACHBatchDateByCustomerIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Check-batch counterpart of the ACH batch-date query. Its date parameter is also named
        ''' ACHBatchDate, and with literal wrapped encoding parameter names become the element names
        ''' in the request.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://secure.service.example/Legacy/GetTransactionsCheckBatchDateByCustomerID", RequestNamespace:="http://secure.service.example/Legacy", ResponseNamespace:="http://secure.service.example/Legacy", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTransactionsCheckBatchDateByCustomerID(ByVal Password As String, ByVal CustomerID As Integer, ByVal ACHBatchDate As Date) As wsATMTransaction()
            ' Renaming ACHBatchDate in the signature would change the element the service
            ' receives, because the parameter name is the element name under this encoding.
            Dim results() As Object = Me.Invoke("GetTransactionsCheckBatchDateByCustomerID", New Object() {Password, CustomerID, ACHBatchDate})
            Return CType(results(0),wsATMTransaction())
        End Function
        
        ''' <summary>
        ''' Begin half of the check batch-date query; the IAsyncResult it returns must be handed to
        ''' the End method below.
        ''' </summary>
        Public Function BeginGetTransactionsCheckBatchDateByCustomerID(ByVal Password As String, ByVal CustomerID As Integer, ByVal ACHBatchDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetTransactionsCheckBatchDateByCustomerID", New Object() {Password, CustomerID, ACHBatchDate}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Any fault from the request is thrown here; a Nothing return value passes through the
        ''' cast unchanged.
        ''' </summary>
        Public Function EndGetTransactionsCheckBatchDateByCustomerID(ByVal asyncResult As System.IAsyncResult) As wsATMTransaction()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),wsATMTransaction())
        End Function
        
        ''' <summary>
        ''' No-state overload that delegates to the full async overload.
        ''' </summary>
        Public Overloads Sub GetTransactionsCheckBatchDateByCustomerIDAsync(ByVal Password As String, ByVal CustomerID As Integer, ByVal ACHBatchDate As Date)
            Me.GetTransactionsCheckBatchDateByCustomerIDAsync(Password, CustomerID, ACHBatchDate, Nothing)
        End Sub
        
        ''' <summary>
        ''' Creates the shared completion delegate on first use, then queues the request with the
        ''' caller's state.
        ''' </summary>
        Public Overloads Sub GetTransactionsCheckBatchDateByCustomerIDAsync(ByVal Password As String, ByVal CustomerID As Integer, ByVal ACHBatchDate As Date, ByVal userState As Object)
            If (Me.GetTransactionsCheckBatchDateByCustomerIDOperationCompleted Is Nothing) Then
                Me.GetTransactionsCheckBatchDateByCustomerIDOperationCompleted = AddressOf Me.OnGetTransactionsCheckBatchDateByCustomerIDOperationCompleted
            End If
            Me.InvokeAsync("GetTransactionsCheckBatchDateByCustomerID", New Object() {Password, CustomerID, ACHBatchDate}, Me.GetTransactionsCheckBatchDateByCustomerIDOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Reports the check batch-date completion to subscribers and skips the allocation when
        ''' there are none.
        ''' </summary>
        Private Sub OnGetTransactionsCheckBatchDateByCustomerIDOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetTransactionsCheckBatchDateByCustomerIDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetTransactionsCheckBatchDateByCustomerIDCompleted(Me, New GetTransactionsCheckBatchDateByCustomerIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Combines a batch date with a start and end date. The action literal is joined from two
        ''' pieces and must match the service's action exactly once joined.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://secure.service.example/Legacy/GetTransactionsACHBatchDateByCustomerIDBetweenDat"& _ 
            "es", RequestNamespace:="http://secure.service.example/Legacy", ResponseNamespace:="http://secure.service.example/Legacy", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTransactionsACHBatchDateByCustomerIDBetweenDates(ByVal Password As String, ByVal CustomerID As Integer, ByVal ACHBatchDate As Date, ByVal StartDate As Date, ByVal EndDate As Date) As wsATMTransaction()
            ' Five positional arguments: Password, CustomerID, ACHBatchDate, StartDate, EndDate.
            ' Swapping the two range dates here would silently send them reversed, because both
            ' are Date and the types still match.
            Dim results() As Object = Me.Invoke("GetTransactionsACHBatchDateByCustomerIDBetweenDates", New Object() {Password, CustomerID, ACHBatchDate, StartDate, EndDate})
            Return CType(results(0),wsATMTransaction())
        End Function
        
        ''' <summary>
        ''' Starts the ranged ACH batch query; callback and asyncState are passed straight to
        ''' BeginInvoke and are not part of the SOAP request.
        ''' </summary>
        Public Function BeginGetTransactionsACHBatchDateByCustomerIDBetweenDates(ByVal Password As String, ByVal CustomerID As Integer, ByVal ACHBatchDate As Date, ByVal StartDate As Date, ByVal EndDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetTransactionsACHBatchDateByCustomerIDBetweenDates", New Object() {Password, CustomerID, ACHBatchDate, StartDate, EndDate}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Collects the ranged ACH batch result; a fault raised during the request surfaces here.
        ''' </summary>
        Public Function EndGetTransactionsACHBatchDateByCustomerIDBetweenDates(ByVal asyncResult As System.IAsyncResult) As wsATMTransaction()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),wsATMTransaction())
        End Function
        
        ''' <summary>
        ''' Overload with no user state.
        ''' </summary>
        Public Overloads Sub GetTransactionsACHBatchDateByCustomerIDBetweenDatesAsync(ByVal Password As String, ByVal CustomerID As Integer, ByVal ACHBatchDate As Date, ByVal StartDate As Date, ByVal EndDate As Date)
            Me.GetTransactionsACHBatchDateByCustomerIDBetweenDatesAsync(Password, CustomerID, ACHBatchDate, StartDate, EndDate, Nothing)
        End Sub
        
        Public Overloads Sub GetTransactionsACHBatchDateByCustomerIDBetweenDatesAsync(ByVal Password As String, ByVal CustomerID As Integer, ByVal ACHBatchDate As Date, ByVal StartDate As Date, ByVal EndDate As Date, ByVal userState As Object)
            ' The handler delegate is created lazily and kept for reuse, as for every async entry
            ' point here.
            If (Me.GetTransactionsACHBatchDateByCustomerIDBetweenDatesOperationCompleted Is Nothing) Then
                Me.GetTransactionsACHBatchDateByCustomerIDBetweenDatesOperationCompleted = AddressOf Me.OnGetTransactionsACHBatchDateByCustomerIDBetweenDatesOperationCompleted
            End If
            Me.InvokeAsync("GetTransactionsACHBatchDateByCustomerIDBetweenDates", New Object() {Password, CustomerID, ACHBatchDate, StartDate, EndDate}, Me.GetTransactionsACHBatchDateByCustomerIDBetweenDatesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Turns the raw completion into the typed event for the ranged ACH batch query.
        ''' </summary>
        Private Sub OnGetTransactionsACHBatchDateByCustomerIDBetweenDatesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetTransactionsACHBatchDateByCustomerIDBetweenDatesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetTransactionsACHBatchDateByCustomerIDBetweenDatesCompleted(Me, New GetTransactionsACHBatchDateByCustomerIDBetweenDatesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Check counterpart of the ranged batch query, using the same five-parameter layout and a
        ''' two-piece action string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://secure.service.example/Legacy/GetTransactionsCheckBatchDateByCustomerIDBetweenD"& _ 
            "ates", RequestNamespace:="http://secure.service.example/Legacy", ResponseNamespace:="http://secure.service.example/Legacy", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTransactionsCheckBatchDateByCustomerIDBetweenDates(ByVal Password As String, ByVal CustomerID As Integer, ByVal ACHBatchDate As Date, ByVal StartDate As Date, ByVal EndDate As Date) As wsATMTransaction()
            ' Blocking call; the argument order must match the declared parameter order, since the
            ' base class maps the array by position.
            Dim results() As Object = Me.Invoke("GetTransactionsCheckBatchDateByCustomerIDBetweenDates", New Object() {Password, CustomerID, ACHBatchDate, StartDate, EndDate})
            Return CType(results(0),wsATMTransaction())
        End Function
        
        ''' <summary>
        ''' Asynchronous start of the ranged check batch query.
        ''' </summary>
        Public Function BeginGetTransactionsCheckBatchDateByCustomerIDBetweenDates(ByVal Password As String, ByVal CustomerID As Integer, ByVal ACHBatchDate As Date, ByVal StartDate As Date, ByVal EndDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetTransactionsCheckBatchDateByCustomerIDBetweenDates", New Object() {Password, CustomerID, ACHBatchDate, StartDate, EndDate}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Finishes the ranged check query and rethrows any fault from it.
        ''' </summary>
        Public Function EndGetTransactionsCheckBatchDateByCustomerIDBetweenDates(ByVal asyncResult As System.IAsyncResult) As wsATMTransaction()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),wsATMTransaction())
        End Function
        
        Public Overloads Sub GetTransactionsCheckBatchDateByCustomerIDBetweenDatesAsync(ByVal Password As String, ByVal CustomerID As Integer, ByVal ACHBatchDate As Date, ByVal StartDate As Date, ByVal EndDate As Date)
            ' Forwards with userState set to Nothing.
            Me.GetTransactionsCheckBatchDateByCustomerIDBetweenDatesAsync(Password, CustomerID, ACHBatchDate, StartDate, EndDate, Nothing)
        End Sub
        
        Public Overloads Sub GetTransactionsCheckBatchDateByCustomerIDBetweenDatesAsync(ByVal Password As String, ByVal CustomerID As Integer, ByVal ACHBatchDate As Date, ByVal StartDate As Date, ByVal EndDate As Date, ByVal userState As Object)
            ' Lazily creates and caches the completion delegate for this operation.
            If (Me.GetTransactionsCheckBatchDateByCustomerIDBetweenDatesOperationCompleted Is Nothing) Then
                Me.GetTransactionsCheckBatchDateByCustomerIDBetweenDatesOperationCompleted = AddressOf Me.OnGetTransactionsCheckBatchDateByCustomerIDBetweenDatesOperationCompleted
            End If
            Me.InvokeAsync("GetTransactionsCheckBatchDateByCustomerIDBetweenDates", New Object() {Password, CustomerID, ACHBatchDate, StartDate, EndDate}, Me.GetTransactionsCheckBatchDateByCustomerIDBetweenDatesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetTransactionsCheckBatchDateByCustomerIDBetweenDatesOperationCompleted(ByVal arg As Object)
            ' Raises the typed event only when a handler is attached.
            If (Not (Me.GetTransactionsCheckBatchDateByCustomerIDBetweenDatesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetTransactionsCheckBatchDateByCustomerIDBetweenDatesCompleted(Me, New GetTransactionsCheckBatchDateByCustomerIDBetweenDatesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Customer query that takes only the password, so the wrapper element has a single
        ''' Password child. The reply is read as a wsATMCustomer array rather than a transaction
        ''' array.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://secure.service.example/Legacy/GetCustomersAll", RequestNamespace:="http://secure.service.example/Legacy", ResponseNamespace:="http://secure.service.example/Legacy", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCustomersAll(ByVal Password As String) As wsATMCustomer()
            Dim results() As Object = Me.Invoke("GetCustomersAll", New Object() {Password})
            ' The cast target must match the element type the response deserializes to; a mismatch
            ' fails at run time, not at build time.
            Return CType(results(0),wsATMCustomer())
        End Function
        
        ''' <summary>
        ''' Starts the customer-list query without blocking.
        ''' </summary>
        Public Function BeginGetCustomersAll(ByVal Password As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetCustomersAll", New Object() {Password}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes the customer-list query; faults are rethrown here.
        ''' </summary>
        Public Function EndGetCustomersAll(ByVal asyncResult As System.IAsyncResult) As wsATMCustomer()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),wsATMCustomer())
        End Function
        
        Public Overloads Sub GetCustomersAllAsync(ByVal Password As String)
            ' No-state overload for the event-based customer-list query.
            Me.GetCustomersAllAsync(Password, Nothing)
        End Sub
        
        Public Overloads Sub GetCustomersAllAsync(ByVal Password As String, ByVal userState As Object)
            ' Delegate is created once and reused for later customer-list calls.
            If (Me.GetCustomersAllOperationCompleted Is Nothing) Then
                Me.GetCustomersAllOperationCompleted = AddressOf Me.OnGetCustomersAllOperationCompleted
            End If
            Me.InvokeAsync("GetCustomersAll", New Object() {Password}, Me.GetCustomersAllOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetCustomersAllOperationCompleted(ByVal arg As Object)
            ' Publishes the customer-list result through the typed Completed event when someone is
            ' listening.
            If (Not (Me.GetCustomersAllCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetCustomersAllCompleted(Me, New GetCustomersAllCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Customer query with the same single-parameter shape as the full list, but bound to its
        ''' own SOAP action, so the attribute and the name string must change together.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://secure.service.example/Legacy/GetCustomersAllACH", RequestNamespace:="http://secure.service.example/Legacy", ResponseNamespace:="http://secure.service.example/Legacy", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCustomersAllACH(ByVal Password As String) As wsATMCustomer()
            Dim results() As Object = Me.Invoke("GetCustomersAllACH", New Object() {Password})
            Return CType(results(0),wsATMCustomer())
        End Function
        
        ''' <summary>
        ''' Asynchronous start of the ACH customer query.
        ''' </summary>
        Public Function BeginGetCustomersAllACH(ByVal Password As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetCustomersAllACH", New Object() {Password}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Collects the ACH customer result; a failed request throws here.
        ''' </summary>
        Public Function EndGetCustomersAllACH(ByVal asyncResult As System.IAsyncResult) As wsATMCustomer()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),wsATMCustomer())
        End Function
        
        Public Overloads Sub GetCustomersAllACHAsync(ByVal Password As String)
            Me.GetCustomersAllACHAsync(Password, Nothing)
        End Sub
        
        Public Overloads Sub GetCustomersAllACHAsync(ByVal Password As String, ByVal userState As Object)
            ' Lazy creation of the shared completion delegate for the ACH customer query.
            If (Me.GetCustomersAllACHOperationCompleted Is Nothing) Then
                Me.GetCustomersAllACHOperationCompleted = AddressOf Me.OnGetCustomersAllACHOperationCompleted
            End If
            Me.InvokeAsync("GetCustomersAllACH", New Object() {Password}, Me.GetCustomersAllACHOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetCustomersAllACHOperationCompleted(ByVal arg As Object)
            ' Builds the typed event args only when a handler is attached.
            If (Not (Me.GetCustomersAllACHCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetCustomersAllACHCompleted(Me, New GetCustomersAllACHCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Third customer-list variant with the same shape, bound to its own action string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://secure.service.example/Legacy/GetCustomersAllNonACH", RequestNamespace:="http://secure.service.example/Legacy", ResponseNamespace:="http://secure.service.example/Legacy", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCustomersAllNonACH(ByVal Password As String) As wsATMCustomer()
            Dim results() As Object = Me.Invoke("GetCustomersAllNonACH", New Object() {Password})
            Return CType(results(0),wsATMCustomer())
        End Function
        
        ''' <summary>
        ''' Begin half of the non-ACH customer query.
        ''' </summary>
        Public Function BeginGetCustomersAllNonACH(ByVal Password As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetCustomersAllNonACH", New Object() {Password}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' End half; blocks if needed and rethrows faults.
        ''' </summary>
        Public Function EndGetCustomersAllNonACH(ByVal asyncResult As System.IAsyncResult) As wsATMCustomer()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),wsATMCustomer())
        End Function
        
        Public Overloads Sub GetCustomersAllNonACHAsync(ByVal Password As String)
            Me.GetCustomersAllNonACHAsync(Password, Nothing)
        End Sub
        
        Public Overloads Sub GetCustomersAllNonACHAsync(ByVal Password As String, ByVal userState As Object)
            ' Creates the completion delegate on first use and keeps it.
            If (Me.GetCustomersAllNonACHOperationCompleted Is Nothing) Then
                Me.GetCustomersAllNonACHOperationCompleted = AddressOf Me.OnGetCustomersAllNonACHOperationCompleted
            End If
            Me.InvokeAsync("GetCustomersAllNonACH", New Object() {Password}, Me.GetCustomersAllNonACHOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetCustomersAllNonACHOperationCompleted(ByVal arg As Object)
            ' Forwards the non-ACH customer completion to subscribers.
            If (Not (Me.GetCustomersAllNonACHCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetCustomersAllNonACHCompleted(Me, New GetCustomersAllNonACHCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Lookup by numeric ID still returns an array, so callers must handle zero, one or several
        ''' entries rather than assume a single record.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://secure.service.example/Legacy/GetCustomerByID", RequestNamespace:="http://secure.service.example/Legacy", ResponseNamespace:="http://secure.service.example/Legacy", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCustomerByID(ByVal Password As String, ByVal CustomerID As Integer) As wsATMCustomer()
            Dim results() As Object = Me.Invoke("GetCustomerByID", New Object() {Password, CustomerID})
            Return CType(results(0),wsATMCustomer())
        End Function
        
        ''' <summary>
        ''' Starts the ID lookup; the two arguments are packed in declaration order.
        ''' </summary>
        Public Function BeginGetCustomerByID(ByVal Password As String, ByVal CustomerID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetCustomerByID", New Object() {Password, CustomerID}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes the ID lookup and returns the deserialized customer array, or Nothing if the
        ''' return value is Nothing.
        ''' </summary>
        Public Function EndGetCustomerByID(ByVal asyncResult As System.IAsyncResult) As wsATMCustomer()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),wsATMCustomer())
        End Function
        
        Public Overloads Sub GetCustomerByIDAsync(ByVal Password As String, ByVal CustomerID As Integer)
            Me.GetCustomerByIDAsync(Password, CustomerID, Nothing)
        End Sub
        
        Public Overloads Sub GetCustomerByIDAsync(ByVal Password As String, ByVal CustomerID As Integer, ByVal userState As Object)
            ' The delegate is cached on first use, as for the other operations.
            If (Me.GetCustomerByIDOperationCompleted Is Nothing) Then
                Me.GetCustomerByIDOperationCompleted = AddressOf Me.OnGetCustomerByIDOperationCompleted
            End If
            Me.InvokeAsync("GetCustomerByID", New Object() {Password, CustomerID}, Me.GetCustomerByIDOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetCustomerByIDOperationCompleted(ByVal arg As Object)
            ' Raises the typed ID-lookup event when a handler exists, forwarding error and cancel
            ' state.
            If (Not (Me.GetCustomerByIDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetCustomerByIDCompleted(Me, New GetCustomerByIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Lookup by a string Code. As with the ID lookup, the result is an array whose length
        ''' callers must check.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://secure.service.example/Legacy/GetCustomerByCode", RequestNamespace:="http://secure.service.example/Legacy", ResponseNamespace:="http://secure.service.example/Legacy", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCustomerByCode(ByVal Password As String, ByVal Code As String) As wsATMCustomer()
            Dim results() As Object = Me.Invoke("GetCustomerByCode", New Object() {Password, Code})
            Return CType(results(0),wsATMCustomer())
        End Function
        
        ''' <summary>
        ''' Starts the code lookup; Code is sent as a string element alongside Password.
        ''' </summary>
        Public Function BeginGetCustomerByCode(ByVal Password As String, ByVal Code As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetCustomerByCode", New Object() {Password, Code}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Finishes the code lookup and rethrows any fault from the request.
        ''' </summary>
        Public Function EndGetCustomerByCode(ByVal asyncResult As System.IAsyncResult) As wsATMCustomer()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),wsATMCustomer())
        End Function
        
        ''' <summary>
        ''' No-state overload that passes Nothing as userState to the three-argument overload, which
        ''' queues the request and reports through its Completed event.
        ''' </summary>
        Public Overloads Sub GetCustomerByCodeAsync(ByVal Password As String, ByVal Code As String)
            Me.GetCustomerByCodeAsync(Password, Code, Nothing)
        End Sub
        
    End Class
    
End Namespace
