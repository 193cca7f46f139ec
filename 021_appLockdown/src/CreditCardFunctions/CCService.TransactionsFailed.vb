' Calls a remote SOAP service through the inherited SOAP client plumbing; each operation returns
' an array of wsATMTransaction records (approved for a customer, failed, or voided), filtered by
' password, customer, date range or a list of states. Each operation comes in three calling
' styles: a blocking call, a Begin/End pair, and an event-based Async method whose private
' completion handler raises a Completed event. All styles pass the operation name and a positional
' argument array to the base class, which uses the attributed synchronous method to build the
' request. The completion delegates and events sit in fields declared elsewhere in this partial
' class; subscribe to an event before starting its Async call, and pass each IAsyncResult from
' Begin to the matching End exactly once.
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace CreditCardFunctions
   
    Partial Public Class CCService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Runs when an asynchronous GetTransactionsApprovedForCustomerID call finishes and turns
        ''' the base class's generic completion data into the operation's own typed event arguments.
        ''' </summary>
        Private Sub OnGetTransactionsApprovedForCustomerIDOperationCompleted(ByVal arg As Object)
            ' With no subscribers the result is dropped, including any error or cancellation, so a
            ' caller that never handles the event never learns that the call failed.
            If (Not (Me.GetTransactionsApprovedForCustomerIDCompletedEvent) Is Nothing) Then
                ' The base class always passes InvokeCompletedEventArgs to this callback, so the
                ' cast holds for callbacks it raises; any other argument type would throw
                ' InvalidCastException here.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are copied across unchanged, so the
                ' caller's userState token from the Async call comes back here and can tell
                ' overlapping calls apart.
                RaiseEvent GetTransactionsApprovedForCustomerIDCompleted(Me, New GetTransactionsApprovedForCustomerIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The SOAP action is split across two lines only by string concatenation; the joined value
        ''' must match the service's action exactly. Document/literal wrapped style sends the
        ''' parameters as child elements of one element named after the operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICCService/GetTransactionsApprovedForCustomerIDBetweenDatesByS"& _ 
            "tateList", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTransactionsApprovedForCustomerIDBetweenDatesByStateList(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal Password As String, ByVal CustomerID As Integer, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal CustomerIDSpecified As Boolean, ByVal StartDate As Date, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal StartDateSpecified As Boolean, ByVal EndDate As Date, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal EndDateSpecified As Boolean, <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true), System.Xml.Serialization.XmlArrayItemAttribute(Namespace:="http://schemas.microsoft.com/2003/10/Serialization/Arrays")> ByVal StateList() As String) As <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true), System.Xml.Serialization.XmlArrayItemAttribute(Namespace:="http://schemas.datacontract.org/2004/07/SecureService")> wsATMTransaction()
            ' The array order must match this method's parameter list, because the base class
            ' pairs values with parameters by position. The Specified flags are XmlIgnore'd and
            ' follow the XmlSerializer "Specified" pattern: when CustomerIDSpecified is False the
            ' CustomerID element is left out of the request entirely. A Nothing StateList goes out
            ' as a nil element because of IsNullable.
            Dim results() As Object = Me.Invoke("GetTransactionsApprovedForCustomerIDBetweenDatesByStateList", New Object() {Password, CustomerID, CustomerIDSpecified, StartDate, StartDateSpecified, EndDate, EndDateSpecified, StateList})
            ' Invoke returns the response values with the return value at index 0; there are no
            ' ByRef parameters, so the array holds only that element. A nil response element
            ' yields Nothing rather than an empty array.
            Return CType(results(0),wsATMTransaction())
        End Function
        
        ''' <summary>
        ''' Starts the same request without blocking; callback runs when the response arrives, and
        ''' asyncState is handed back through the IAsyncResult.
        ''' </summary>
        Public Function BeginGetTransactionsApprovedForCustomerIDBetweenDatesByStateList(ByVal Password As String, ByVal CustomerID As Integer, ByVal CustomerIDSpecified As Boolean, ByVal StartDate As Date, ByVal StartDateSpecified As Boolean, ByVal EndDate As Date, ByVal EndDateSpecified As Boolean, ByVal StateList() As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The operation name string must match the synchronous method's name, since the base
            ' class reads the SOAP action, namespaces and parameter layout from that method's
            ' attributes.
            Return Me.BeginInvoke("GetTransactionsApprovedForCustomerIDBetweenDatesByStateList", New Object() {Password, CustomerID, CustomerIDSpecified, StartDate, StartDateSpecified, EndDate, EndDateSpecified, StateList}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Blocks until the call started by the matching Begin method finishes; a SOAP fault or
        ''' transport error from the call is thrown here, not from Begin.
        ''' </summary>
        Public Function EndGetTransactionsApprovedForCustomerIDBetweenDatesByStateList(ByVal asyncResult As System.IAsyncResult) As wsATMTransaction()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The result is unpacked at index 0, the same way as in the synchronous form.
            Return CType(results(0),wsATMTransaction())
        End Function
        
        ''' <summary>
        ''' A convenience overload that passes Nothing as userState, so the Completed event cannot
        ''' tell this call apart from others started the same way.
        ''' </summary>
        Public Overloads Sub GetTransactionsApprovedForCustomerIDBetweenDatesByStateListAsync(ByVal Password As String, ByVal CustomerID As Integer, ByVal CustomerIDSpecified As Boolean, ByVal StartDate As Date, ByVal StartDateSpecified As Boolean, ByVal EndDate As Date, ByVal EndDateSpecified As Boolean, ByVal StateList() As String)
            Me.GetTransactionsApprovedForCustomerIDBetweenDatesByStateListAsync(Password, CustomerID, CustomerIDSpecified, StartDate, StartDateSpecified, EndDate, EndDateSpecified, StateList, Nothing)
        End Sub
        
        ''' <summary>
        ''' Returns at once; the outcome arrives only through the
        ''' GetTransactionsApprovedForCustomerIDBetweenDatesByStateListCompleted event.
        ''' </summary>
        Public Overloads Sub GetTransactionsApprovedForCustomerIDBetweenDatesByStateListAsync(ByVal Password As String, ByVal CustomerID As Integer, ByVal CustomerIDSpecified As Boolean, ByVal StartDate As Date, ByVal StartDateSpecified As Boolean, ByVal EndDate As Date, ByVal EndDateSpecified As Boolean, ByVal StateList() As String, ByVal userState As Object)
            ' The callback delegate is created lazily on first use and then reused by every later
            ' call, so one delegate instance serves all calls to this operation.
            If (Me.GetTransactionsApprovedForCustomerIDBetweenDatesByStateListOperationCompleted Is Nothing) Then
                Me.GetTransactionsApprovedForCustomerIDBetweenDatesByStateListOperationCompleted = AddressOf Me.OnGetTransactionsApprovedForCustomerIDBetweenDatesByStateListOperationCompleted
            End If
            ' InvokeAsync captures the current synchronization context, so when the call starts on
            ' a UI thread the completion handler below runs back on that thread.
            Me.InvokeAsync("GetTransactionsApprovedForCustomerIDBetweenDatesByStateList", New Object() {Password, CustomerID, CustomerIDSpecified, StartDate, StartDateSpecified, EndDate, EndDateSpecified, StateList}, Me.GetTransactionsApprovedForCustomerIDBetweenDatesByStateListOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the finished call's InvokeCompletedEventArgs and re-raises it as the typed
        ''' event for the by-state-list query.
        ''' </summary>
        Private Sub OnGetTransactionsApprovedForCustomerIDBetweenDatesByStateListOperationCompleted(ByVal arg As Object)
            ' With no subscribers, both results and errors are discarded silently.
            If (Not (Me.GetTransactionsApprovedForCustomerIDBetweenDatesByStateListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed event arguments wrap the raw Results array; the transaction array is
                ' the first element of that array.
                RaiseEvent GetTransactionsApprovedForCustomerIDBetweenDatesByStateListCompleted(Me, New GetTransactionsApprovedForCustomerIDBetweenDatesByStateListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same request shape as the state-list form but without StateList, so the service receives
        ''' only the password, customer and date range.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICCService/GetTransactionsApprovedForCustomerIDBetweenDates", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTransactionsApprovedForCustomerIDBetweenDates(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal Password As String, ByVal CustomerID As Integer, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal CustomerIDSpecified As Boolean, ByVal StartDate As Date, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal StartDateSpecified As Boolean, ByVal EndDate As Date, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal EndDateSpecified As Boolean) As <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true), System.Xml.Serialization.XmlArrayItemAttribute(Namespace:="http://schemas.datacontract.org/2004/07/SecureService")> wsATMTransaction()
            ' Example: with CustomerIDSpecified True, StartDateSpecified True and EndDateSpecified
            ' False, the request carries CustomerID and StartDate but no EndDate element, whatever
            ' value EndDate holds.
            Dim results() As Object = Me.Invoke("GetTransactionsApprovedForCustomerIDBetweenDates", New Object() {Password, CustomerID, CustomerIDSpecified, StartDate, StartDateSpecified, EndDate, EndDateSpecified})
            ' Index 0 holds the deserialized return array; it is Nothing when the service answers
            ' with a nil element.
            Return CType(results(0),wsATMTransaction())
        End Function
        
        ''' <summary>
        ''' Takes the same seven request values as the synchronous form, followed by the callback
        ''' and state used by the asynchronous pattern.
        ''' </summary>
        Public Function BeginGetTransactionsApprovedForCustomerIDBetweenDates(ByVal Password As String, ByVal CustomerID As Integer, ByVal CustomerIDSpecified As Boolean, ByVal StartDate As Date, ByVal StartDateSpecified As Boolean, ByVal EndDate As Date, ByVal EndDateSpecified As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Argument positions match GetTransactionsApprovedForCustomerIDBetweenDates, whose
            ' attributes supply the wire format for this asynchronous request.
            Return Me.BeginInvoke("GetTransactionsApprovedForCustomerIDBetweenDates", New Object() {Password, CustomerID, CustomerIDSpecified, StartDate, StartDateSpecified, EndDate, EndDateSpecified}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Must receive the IAsyncResult returned by
        ''' BeginGetTransactionsApprovedForCustomerIDBetweenDates; any exception from the remote
        ''' call is raised here.
        ''' </summary>
        Public Function EndGetTransactionsApprovedForCustomerIDBetweenDates(ByVal asyncResult As System.IAsyncResult) As wsATMTransaction()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Unpacked at index 0, as in the other End methods.
            Return CType(results(0),wsATMTransaction())
        End Function
        
        ''' <summary>
        ''' Delegates to the overload below with a Nothing userState.
        ''' </summary>
        Public Overloads Sub GetTransactionsApprovedForCustomerIDBetweenDatesAsync(ByVal Password As String, ByVal CustomerID As Integer, ByVal CustomerIDSpecified As Boolean, ByVal StartDate As Date, ByVal StartDateSpecified As Boolean, ByVal EndDate As Date, ByVal EndDateSpecified As Boolean)
            Me.GetTransactionsApprovedForCustomerIDBetweenDatesAsync(Password, CustomerID, CustomerIDSpecified, StartDate, StartDateSpecified, EndDate, EndDateSpecified, Nothing)
        End Sub
        
        ''' <summary>
        ''' The Specified flags mean the same here as in the blocking call: a False flag drops its
        ''' value from the request.
        ''' </summary>
        Public Overloads Sub GetTransactionsApprovedForCustomerIDBetweenDatesAsync(ByVal Password As String, ByVal CustomerID As Integer, ByVal CustomerIDSpecified As Boolean, ByVal StartDate As Date, ByVal StartDateSpecified As Boolean, ByVal EndDate As Date, ByVal EndDateSpecified As Boolean, ByVal userState As Object)
            ' Created only once, so repeated Async calls do not allocate new delegates.
            If (Me.GetTransactionsApprovedForCustomerIDBetweenDatesOperationCompleted Is Nothing) Then
                Me.GetTransactionsApprovedForCustomerIDBetweenDatesOperationCompleted = AddressOf Me.OnGetTransactionsApprovedForCustomerIDBetweenDatesOperationCompleted
            End If
            ' Several calls may be outstanding at once; pass a distinct userState to each if the
            ' handler must match responses to requests.
            Me.InvokeAsync("GetTransactionsApprovedForCustomerIDBetweenDates", New Object() {Password, CustomerID, CustomerIDSpecified, StartDate, StartDateSpecified, EndDate, EndDateSpecified}, Me.GetTransactionsApprovedForCustomerIDBetweenDatesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for the asynchronous customer-and-date-range approved query.
        ''' </summary>
        Private Sub OnGetTransactionsApprovedForCustomerIDBetweenDatesOperationCompleted(ByVal arg As Object)
            ' Skips raising the event, and so loses any error, when nothing is subscribed.
            If (Not (Me.GetTransactionsApprovedForCustomerIDBetweenDatesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event is raised on the context captured when InvokeAsync started the call.
                RaiseEvent GetTransactionsApprovedForCustomerIDBetweenDatesCompleted(Me, New GetTransactionsApprovedForCustomerIDBetweenDatesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The simplest failed-transaction query: only the password is sent, so any filtering is
        ''' left to the service.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICCService/GetTransactionsFailed", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTransactionsFailed(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal Password As String) As <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true), System.Xml.Serialization.XmlArrayItemAttribute(Namespace:="http://schemas.datacontract.org/2004/07/SecureService")> wsATMTransaction()
            ' A one-element argument array; a Nothing Password is sent as an explicit nil element
            ' because of IsNullable on the parameter.
            Dim results() As Object = Me.Invoke("GetTransactionsFailed", New Object() {Password})
            ' A SOAP fault would already have been thrown by Invoke, so reaching this line means a
            ' response was deserialized.
            Return CType(results(0),wsATMTransaction())
        End Function
        
        ''' <summary>
        ''' Asynchronous start of GetTransactionsFailed; the returned IAsyncResult must later be
        ''' passed to EndGetTransactionsFailed.
        ''' </summary>
        Public Function BeginGetTransactionsFailed(ByVal Password As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetTransactionsFailed", New Object() {Password}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Blocks if the call is still running, then returns the failed-transaction array or throws
        ''' the call's error.
        ''' </summary>
        Public Function EndGetTransactionsFailed(ByVal asyncResult As System.IAsyncResult) As wsATMTransaction()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),wsATMTransaction())
        End Function
        
        ''' <summary>
        ''' Starts the failed-transaction query with no userState.
        ''' </summary>
        Public Overloads Sub GetTransactionsFailedAsync(ByVal Password As String)
            Me.GetTransactionsFailedAsync(Password, Nothing)
        End Sub
        
        ''' <summary>
        ''' The caller learns the result only through GetTransactionsFailedCompleted, so subscribe
        ''' before calling.
        ''' </summary>
        Public Overloads Sub GetTransactionsFailedAsync(ByVal Password As String, ByVal userState As Object)
            If (Me.GetTransactionsFailedOperationCompleted Is Nothing) Then
                Me.GetTransactionsFailedOperationCompleted = AddressOf Me.OnGetTransactionsFailedOperationCompleted
            End If
            ' The lazily created delegate above is passed as the completion callback; the base
            ' class calls it once the response or error is in.
            Me.InvokeAsync("GetTransactionsFailed", New Object() {Password}, Me.GetTransactionsFailedOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Turns the base class's completion data into GetTransactionsFailedCompletedEventArgs.
        ''' </summary>
        Private Sub OnGetTransactionsFailedOperationCompleted(ByVal arg As Object)
            ' As in the other handlers, an absent subscriber means the outcome, error included, is
            ' silently ignored.
            If (Not (Me.GetTransactionsFailedCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetTransactionsFailedCompleted(Me, New GetTransactionsFailedCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Failed transactions limited by a date range and a list of states; there is no customer
        ''' parameter in this form.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICCService/GetTransactionsFailedBetweenDatesByStateList", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTransactionsFailedBetweenDatesByStateList(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal Password As String, ByVal StartDate As Date, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal StartDateSpecified As Boolean, ByVal EndDate As Date, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal EndDateSpecified As Boolean, <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true), System.Xml.Serialization.XmlArrayItemAttribute(Namespace:="http://schemas.microsoft.com/2003/10/Serialization/Arrays")> ByVal StateList() As String) As <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true), System.Xml.Serialization.XmlArrayItemAttribute(Namespace:="http://schemas.datacontract.org/2004/07/SecureService")> wsATMTransaction()
            ' Example: a StateList of two strings becomes two item elements qualified with the
            ' Microsoft serialization Arrays namespace, which the service's deserializer expects;
            ' an empty array gives an empty list element, and Nothing gives a nil one.
            Dim results() As Object = Me.Invoke("GetTransactionsFailedBetweenDatesByStateList", New Object() {Password, StartDate, StartDateSpecified, EndDate, EndDateSpecified, StateList})
            Return CType(results(0),wsATMTransaction())
        End Function
        
        ''' <summary>
        ''' The StateList array reference is placed in the argument array and serialized when the
        ''' request is sent.
        ''' </summary>
        Public Function BeginGetTransactionsFailedBetweenDatesByStateList(ByVal Password As String, ByVal StartDate As Date, ByVal StartDateSpecified As Boolean, ByVal EndDate As Date, ByVal EndDateSpecified As Boolean, ByVal StateList() As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetTransactionsFailedBetweenDatesByStateList", New Object() {Password, StartDate, StartDateSpecified, EndDate, EndDateSpecified, StateList}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the failed-transaction array for the Begin call that produced asyncResult, or
        ''' throws that call's error.
        ''' </summary>
        Public Function EndGetTransactionsFailedBetweenDatesByStateList(ByVal asyncResult As System.IAsyncResult) As wsATMTransaction()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),wsATMTransaction())
        End Function
        
        ''' <summary>
        ''' Convenience overload with no userState.
        ''' </summary>
        Public Overloads Sub GetTransactionsFailedBetweenDatesByStateListAsync(ByVal Password As String, ByVal StartDate As Date, ByVal StartDateSpecified As Boolean, ByVal EndDate As Date, ByVal EndDateSpecified As Boolean, ByVal StateList() As String)
            Me.GetTransactionsFailedBetweenDatesByStateListAsync(Password, StartDate, StartDateSpecified, EndDate, EndDateSpecified, StateList, Nothing)
        End Sub
        
        ''' <summary>
        ''' Parameter order here mirrors the synchronous method and must stay in step with it,
        ''' because the arguments are passed on by position.
        ''' </summary>
        Public Overloads Sub GetTransactionsFailedBetweenDatesByStateListAsync(ByVal Password As String, ByVal StartDate As Date, ByVal StartDateSpecified As Boolean, ByVal EndDate As Date, ByVal EndDateSpecified As Boolean, ByVal StateList() As String, ByVal userState As Object)
            If (Me.GetTransactionsFailedBetweenDatesByStateListOperationCompleted Is Nothing) Then
                Me.GetTransactionsFailedBetweenDatesByStateListOperationCompleted = AddressOf Me.OnGetTransactionsFailedBetweenDatesByStateListOperationCompleted
            End If
            ' Six request values, in the same positions as in
            ' GetTransactionsFailedBetweenDatesByStateList.
            Me.InvokeAsync("GetTransactionsFailedBetweenDatesByStateList", New Object() {Password, StartDate, StartDateSpecified, EndDate, EndDateSpecified, StateList}, Me.GetTransactionsFailedBetweenDatesByStateListOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetTransactionsFailedBetweenDatesByStateListCompleted with the outcome of the
        ''' asynchronous call.
        ''' </summary>
        Private Sub OnGetTransactionsFailedBetweenDatesByStateListOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetTransactionsFailedBetweenDatesByStateListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetTransactionsFailedBetweenDatesByStateListCompleted(Me, New GetTransactionsFailedBetweenDatesByStateListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Failed transactions within a date range, with no customer or state filter.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICCService/GetTransactionsFailedBetweenDates", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTransactionsFailedBetweenDates(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal Password As String, ByVal StartDate As Date, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal StartDateSpecified As Boolean, ByVal EndDate As Date, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal EndDateSpecified As Boolean) As <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true), System.Xml.Serialization.XmlArrayItemAttribute(Namespace:="http://schemas.datacontract.org/2004/07/SecureService")> wsATMTransaction()
            ' Example: StartDateSpecified False and EndDateSpecified True sends only EndDate,
            ' leaving the start of the range open from the service's point of view.
            Dim results() As Object = Me.Invoke("GetTransactionsFailedBetweenDates", New Object() {Password, StartDate, StartDateSpecified, EndDate, EndDateSpecified})
            Return CType(results(0),wsATMTransaction())
        End Function
        
        ''' <summary>
        ''' Asynchronous start of the date-range failed query, with the usual callback and state
        ''' arguments.
        ''' </summary>
        Public Function BeginGetTransactionsFailedBetweenDates(ByVal Password As String, ByVal StartDate As Date, ByVal StartDateSpecified As Boolean, ByVal EndDate As Date, ByVal EndDateSpecified As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetTransactionsFailedBetweenDates", New Object() {Password, StartDate, StartDateSpecified, EndDate, EndDateSpecified}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Pairs with BeginGetTransactionsFailedBetweenDates; calling it with an IAsyncResult from
        ''' another Begin method is not supported by the base class.
        ''' </summary>
        Public Function EndGetTransactionsFailedBetweenDates(ByVal asyncResult As System.IAsyncResult) As wsATMTransaction()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),wsATMTransaction())
        End Function
        
        ''' <summary>
        ''' Starts the date-range failed query with a Nothing userState.
        ''' </summary>
        Public Overloads Sub GetTransactionsFailedBetweenDatesAsync(ByVal Password As String, ByVal StartDate As Date, ByVal StartDateSpecified As Boolean, ByVal EndDate As Date, ByVal EndDateSpecified As Boolean)
            Me.GetTransactionsFailedBetweenDatesAsync(Password, StartDate, StartDateSpecified, EndDate, EndDateSpecified, Nothing)
        End Sub
        
        ''' <summary>
        ''' The date values and their Specified flags are passed straight through to InvokeAsync.
        ''' </summary>
        Public Overloads Sub GetTransactionsFailedBetweenDatesAsync(ByVal Password As String, ByVal StartDate As Date, ByVal StartDateSpecified As Boolean, ByVal EndDate As Date, ByVal EndDateSpecified As Boolean, ByVal userState As Object)
            If (Me.GetTransactionsFailedBetweenDatesOperationCompleted Is Nothing) Then
                Me.GetTransactionsFailedBetweenDatesOperationCompleted = AddressOf Me.OnGetTransactionsFailedBetweenDatesOperationCompleted
            End If
            ' Completion is reported through the delegate stored above, which forwards to the
            ' handler below.
            Me.InvokeAsync("GetTransactionsFailedBetweenDates", New Object() {Password, StartDate, StartDateSpecified, EndDate, EndDateSpecified}, Me.GetTransactionsFailedBetweenDatesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for the asynchronous date-range failed query.
        ''' </summary>
        Private Sub OnGetTransactionsFailedBetweenDatesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetTransactionsFailedBetweenDatesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetTransactionsFailedBetweenDatesCompleted(Me, New GetTransactionsFailedBetweenDatesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Failed transactions for one customer, with no date filter; CustomerIDSpecified False
        ''' would omit the customer element from the request.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICCService/GetTransactionsFailedForCustomerID", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTransactionsFailedForCustomerID(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal Password As String, ByVal CustomerID As Integer, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal CustomerIDSpecified As Boolean) As <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true), System.Xml.Serialization.XmlArrayItemAttribute(Namespace:="http://schemas.datacontract.org/2004/07/SecureService")> wsATMTransaction()
            ' Three request values, ordered as the method's parameters.
            Dim results() As Object = Me.Invoke("GetTransactionsFailedForCustomerID", New Object() {Password, CustomerID, CustomerIDSpecified})
            Return CType(results(0),wsATMTransaction())
        End Function
        
        ''' <summary>
        ''' Asynchronous start of the per-customer failed query.
        ''' </summary>
        Public Function BeginGetTransactionsFailedForCustomerID(ByVal Password As String, ByVal CustomerID As Integer, ByVal CustomerIDSpecified As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetTransactionsFailedForCustomerID", New Object() {Password, CustomerID, CustomerIDSpecified}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns or throws for the matching BeginGetTransactionsFailedForCustomerID call.
        ''' </summary>
        Public Function EndGetTransactionsFailedForCustomerID(ByVal asyncResult As System.IAsyncResult) As wsATMTransaction()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),wsATMTransaction())
        End Function
        
        ''' <summary>
        ''' No-userState overload of the per-customer failed query.
        ''' </summary>
        Public Overloads Sub GetTransactionsFailedForCustomerIDAsync(ByVal Password As String, ByVal CustomerID As Integer, ByVal CustomerIDSpecified As Boolean)
            Me.GetTransactionsFailedForCustomerIDAsync(Password, CustomerID, CustomerIDSpecified, Nothing)
        End Sub
        
        ''' <summary>
        ''' Subscribe to GetTransactionsFailedForCustomerIDCompleted before calling, since that
        ''' event is the only channel for the result.
        ''' </summary>
        Public Overloads Sub GetTransactionsFailedForCustomerIDAsync(ByVal Password As String, ByVal CustomerID As Integer, ByVal CustomerIDSpecified As Boolean, ByVal userState As Object)
            If (Me.GetTransactionsFailedForCustomerIDOperationCompleted Is Nothing) Then
                Me.GetTransactionsFailedForCustomerIDOperationCompleted = AddressOf Me.OnGetTransactionsFailedForCustomerIDOperationCompleted
            End If
            ' Each call sends a new argument array, so later changes to the caller's variables do
            ' not affect a request already started.
            Me.InvokeAsync("GetTransactionsFailedForCustomerID", New Object() {Password, CustomerID, CustomerIDSpecified}, Me.GetTransactionsFailedForCustomerIDOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Handler that raises GetTransactionsFailedForCustomerIDCompleted when subscribers exist.
        ''' </summary>
        Private Sub OnGetTransactionsFailedForCustomerIDOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetTransactionsFailedForCustomerIDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetTransactionsFailedForCustomerIDCompleted(Me, New GetTransactionsFailedForCustomerIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Combines the customer filter with a date range for failed transactions; each of the
        ''' three value parameters has its own Specified flag.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICCService/GetTransactionsFailedForCustomerIDBetweenDates", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTransactionsFailedForCustomerIDBetweenDates(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal Password As String, ByVal CustomerID As Integer, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal CustomerIDSpecified As Boolean, ByVal StartDate As Date, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal StartDateSpecified As Boolean, ByVal EndDate As Date, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal EndDateSpecified As Boolean) As <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true), System.Xml.Serialization.XmlArrayItemAttribute(Namespace:="http://schemas.datacontract.org/2004/07/SecureService")> wsATMTransaction()
            ' Seven values in parameter order; any value whose Specified flag is False is left out
            ' of the request.
            Dim results() As Object = Me.Invoke("GetTransactionsFailedForCustomerIDBetweenDates", New Object() {Password, CustomerID, CustomerIDSpecified, StartDate, StartDateSpecified, EndDate, EndDateSpecified})
            Return CType(results(0),wsATMTransaction())
        End Function
        
        ''' <summary>
        ''' Asynchronous start of the per-customer, date-range failed query.
        ''' </summary>
        Public Function BeginGetTransactionsFailedForCustomerIDBetweenDates(ByVal Password As String, ByVal CustomerID As Integer, ByVal CustomerIDSpecified As Boolean, ByVal StartDate As Date, ByVal StartDateSpecified As Boolean, ByVal EndDate As Date, ByVal EndDateSpecified As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetTransactionsFailedForCustomerIDBetweenDates", New Object() {Password, CustomerID, CustomerIDSpecified, StartDate, StartDateSpecified, EndDate, EndDateSpecified}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Ends the call started by BeginGetTransactionsFailedForCustomerIDBetweenDates, returning
        ''' its array or throwing its error.
        ''' </summary>
        Public Function EndGetTransactionsFailedForCustomerIDBetweenDates(ByVal asyncResult As System.IAsyncResult) As wsATMTransaction()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),wsATMTransaction())
        End Function
        
        ''' <summary>
        ''' Overload with no userState.
        ''' </summary>
        Public Overloads Sub GetTransactionsFailedForCustomerIDBetweenDatesAsync(ByVal Password As String, ByVal CustomerID As Integer, ByVal CustomerIDSpecified As Boolean, ByVal StartDate As Date, ByVal StartDateSpecified As Boolean, ByVal EndDate As Date, ByVal EndDateSpecified As Boolean)
            Me.GetTransactionsFailedForCustomerIDBetweenDatesAsync(Password, CustomerID, CustomerIDSpecified, StartDate, StartDateSpecified, EndDate, EndDateSpecified, Nothing)
        End Sub
        
        ''' <summary>
        ''' The event-based form of the per-customer, date-range failed query.
        ''' </summary>
        Public Overloads Sub GetTransactionsFailedForCustomerIDBetweenDatesAsync(ByVal Password As String, ByVal CustomerID As Integer, ByVal CustomerIDSpecified As Boolean, ByVal StartDate As Date, ByVal StartDateSpecified As Boolean, ByVal EndDate As Date, ByVal EndDateSpecified As Boolean, ByVal userState As Object)
            If (Me.GetTransactionsFailedForCustomerIDBetweenDatesOperationCompleted Is Nothing) Then
                Me.GetTransactionsFailedForCustomerIDBetweenDatesOperationCompleted = AddressOf Me.OnGetTransactionsFailedForCustomerIDBetweenDatesOperationCompleted
            End If
            ' The operation name must match the synchronous method so the base class can find its
            ' SOAP metadata.
            Me.InvokeAsync("GetTransactionsFailedForCustomerIDBetweenDates", New Object() {Password, CustomerID, CustomerIDSpecified, StartDate, StartDateSpecified, EndDate, EndDateSpecified}, Me.GetTransactionsFailedForCustomerIDBetweenDatesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetTransactionsFailedForCustomerIDBetweenDatesCompleted, or drops the outcome
        ''' when nothing is subscribed.
        ''' </summary>
        Private Sub OnGetTransactionsFailedForCustomerIDBetweenDatesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetTransactionsFailedForCustomerIDBetweenDatesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetTransactionsFailedForCustomerIDBetweenDatesCompleted(Me, New GetTransactionsFailedForCustomerIDBetweenDatesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Voided transactions; like GetTransactionsFailed, only the password is sent.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICCService/GetTransactionsVoided", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTransactionsVoided(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal Password As String) As <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true), System.Xml.Serialization.XmlArrayItemAttribute(Namespace:="http://schemas.datacontract.org/2004/07/SecureService")> wsATMTransaction()
            ' A one-element argument array holding only the password.
            Dim results() As Object = Me.Invoke("GetTransactionsVoided", New Object() {Password})
            Return CType(results(0),wsATMTransaction())
        End Function
        
        ''' <summary>
        ''' Asynchronous start of the voided-transaction query.
        ''' </summary>
        Public Function BeginGetTransactionsVoided(ByVal Password As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetTransactionsVoided", New Object() {Password}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the voided-transaction array for the matching Begin call, or throws its error.
        ''' </summary>
        Public Function EndGetTransactionsVoided(ByVal asyncResult As System.IAsyncResult) As wsATMTransaction()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),wsATMTransaction())
        End Function
        
        ''' <summary>
        ''' Starts the voided query with no userState.
        ''' </summary>
        Public Overloads Sub GetTransactionsVoidedAsync(ByVal Password As String)
            Me.GetTransactionsVoidedAsync(Password, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based form; the outcome is delivered through GetTransactionsVoidedCompleted.
        ''' </summary>
        Public Overloads Sub GetTransactionsVoidedAsync(ByVal Password As String, ByVal userState As Object)
            If (Me.GetTransactionsVoidedOperationCompleted Is Nothing) Then
                Me.GetTransactionsVoidedOperationCompleted = AddressOf Me.OnGetTransactionsVoidedOperationCompleted
            End If
            ' Uses the delegate created on the first call; later calls reuse it.
            Me.InvokeAsync("GetTransactionsVoided", New Object() {Password}, Me.GetTransactionsVoidedOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for the asynchronous voided query.
        ''' </summary>
        Private Sub OnGetTransactionsVoidedOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetTransactionsVoidedCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the raw results on; the voided array is read from index 0 of Results
                ' inside the event arguments.
                RaiseEvent GetTransactionsVoidedCompleted(Me, New GetTransactionsVoidedCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
