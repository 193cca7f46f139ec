' Client-side SOAP calls to a credit card service that fetch arrays of approved wsATMTransaction
' records, filtered by a date range, a list of states or a customer ID, or by password alone.
' Every remote operation here is reached through a blocking method built on Invoke, a Begin/End
' pair for the IAsyncResult pattern, and Async overloads built on InvokeAsync. Private
' On...OperationCompleted handlers turn the library's InvokeCompletedEventArgs into the matching
' Completed event. The only shared state is one cached SendOrPostCallback field per operation,
' filled on first Async use. Arguments go in as a positional object array whose order must match
' the declared parameters, and the first element of the returned array is the result.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace CreditCardFunctions
    
    Partial Public Class CCService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Completion callback for the ACH by-state-list operation. InvokeAsync runs it once the
        ''' request ends, whether it succeeded, failed or was cancelled, and it republishes that
        ''' outcome as the operation's Completed event.
        ''' </summary>
        Private Sub OnGetTransactionsApprovedACHCustomersBetweenDatesByStateListOperationCompleted(ByVal arg As Object)
            ' The backing event field is Nothing until a handler subscribes. In that case no event
            ' args are built, and the outcome of the call, including any error, is not reported
            ' anywhere.
            If (Not (Me.GetTransactionsApprovedACHCustomersBetweenDatesByStateListCompletedEvent) Is Nothing) Then
                ' The library hands over completion data typed as Object. The cast recovers
                ' Results (the deserialized outputs), Error, Cancelled and the caller's UserState.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' All four values are passed on unchanged, so a subscriber gets back the same
                ' userState object it supplied and can match the event to the call that started
                ' it.
                RaiseEvent GetTransactionsApprovedACHCustomersBetweenDatesByStateListCompleted(Me, New GetTransactionsApprovedACHCustomersBetweenDatesByStateListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The SOAP action and the request and response namespaces must match the service contract
        ''' exactly. Literal use with Wrapped style puts every parameter inside one element named
        ''' after the operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICCService/GetTransactionsApprovedACHCustomersBetweenDates", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTransactionsApprovedACHCustomersBetweenDates(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal Password As String, ByVal StartDate As Date, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal StartDateSpecified As Boolean, ByVal EndDate As Date, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal EndDateSpecified As Boolean) As <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true), System.Xml.Serialization.XmlArrayItemAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/SecureService")> wsATMTransaction()
            ' Invoke finds this method's serialization metadata through the operation name given
            ' here, writes the array elements in order as the parameters, and blocks until the
            ' reply is read. The Specified flags carry XmlIgnore, so they are not sent themselves.
            ' Under the XmlSerializer Specified convention, a False flag leaves out its date:
            ' StartDateSpecified=True with EndDateSpecified=False sends only StartDate.
            Dim results() As Object = Me.Invoke("GetTransactionsApprovedACHCustomersBetweenDates", New Object() {Password, StartDate, StartDateSpecified, EndDate, EndDateSpecified})
            ' results(0) is the return value. Because the return array is marked IsNullable, a nil
            ' reply becomes Nothing rather than an empty array. A SOAP fault is thrown as an
            ' exception by Invoke, so this line is never reached in that case.
            Return CType(results(0),wsATMTransaction())
        End Function
        
        ''' <summary>
        ''' Starts the same request without blocking. callback runs when the request ends, and
        ''' asyncState stays on the returned IAsyncResult for that callback to read.
        ''' </summary>
        Public Function BeginGetTransactionsApprovedACHCustomersBetweenDates(ByVal Password As String, ByVal StartDate As Date, ByVal StartDateSpecified As Boolean, ByVal EndDate As Date, ByVal EndDateSpecified As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The array keeps the same order as the blocking call, so both paths serialize the
            ' request the same way.
            Return Me.BeginInvoke("GetTransactionsApprovedACHCustomersBetweenDates", New Object() {Password, StartDate, StartDateSpecified, EndDate, EndDateSpecified}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Must be given the IAsyncResult from the matching Begin call. EndInvoke waits if the
        ''' request is still running, and it raises any fault or transport error here rather than in
        ''' Begin.
        ''' </summary>
        Public Function EndGetTransactionsApprovedACHCustomersBetweenDates(ByVal asyncResult As System.IAsyncResult) As wsATMTransaction()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),wsATMTransaction())
        End Function
        
        ''' <summary>
        ''' Convenience overload that passes Nothing as userState. Calls started this way cannot be
        ''' told apart in the Completed event.
        ''' </summary>
        Public Overloads Sub GetTransactionsApprovedACHCustomersBetweenDatesAsync(ByVal Password As String, ByVal StartDate As Date, ByVal StartDateSpecified As Boolean, ByVal EndDate As Date, ByVal EndDateSpecified As Boolean)
            Me.GetTransactionsApprovedACHCustomersBetweenDatesAsync(Password, StartDate, StartDateSpecified, EndDate, EndDateSpecified, Nothing)
        End Sub
        
        Public Overloads Sub GetTransactionsApprovedACHCustomersBetweenDatesAsync(ByVal Password As String, ByVal StartDate As Date, ByVal StartDateSpecified As Boolean, ByVal EndDate As Date, ByVal EndDateSpecified As Boolean, ByVal userState As Object)
            ' The completion delegate is created on first use and stored in the field. Later calls
            ' reuse that one delegate instead of building a new one each time.
            If (Me.GetTransactionsApprovedACHCustomersBetweenDatesOperationCompleted Is Nothing) Then
                Me.GetTransactionsApprovedACHCustomersBetweenDatesOperationCompleted = AddressOf Me.OnGetTransactionsApprovedACHCustomersBetweenDatesOperationCompleted
            End If
            ' Returns at once. When the reply arrives, the cached delegate raises
            ' GetTransactionsApprovedACHCustomersBetweenDatesCompleted, and that event is the only
            ' place the result shows up, so subscribe before calling.
            Me.InvokeAsync("GetTransactionsApprovedACHCustomersBetweenDates", New Object() {Password, StartDate, StartDateSpecified, EndDate, EndDateSpecified}, Me.GetTransactionsApprovedACHCustomersBetweenDatesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when a date-range ACH request started by the Async overload ends. It forwards the
        ''' outcome to subscribers of its Completed event.
        ''' </summary>
        Private Sub OnGetTransactionsApprovedACHCustomersBetweenDatesOperationCompleted(ByVal arg As Object)
            ' Without subscribers, the completed result, or any error, is ignored.
            If (Not (Me.GetTransactionsApprovedACHCustomersBetweenDatesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetTransactionsApprovedACHCustomersBetweenDatesCompleted(Me, New GetTransactionsApprovedACHCustomersBetweenDatesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends only the password, with no date, state or customer filter. IsNullable on Password
        ''' means Nothing is written as an explicit nil element rather than left out.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICCService/GetTransactionsApprovedNonACHCustomers", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTransactionsApprovedNonACHCustomers(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal Password As String) As <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true), System.Xml.Serialization.XmlArrayItemAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/SecureService")> wsATMTransaction()
            ' The object array holds just one entry, because the operation declares only Password.
            Dim results() As Object = Me.Invoke("GetTransactionsApprovedNonACHCustomers", New Object() {Password})
            ' A nil array in the reply comes back as Nothing. A reply with no items gives an empty
            ' array.
            Return CType(results(0),wsATMTransaction())
        End Function
        
        ''' <summary>
        ''' Begin half of the password-only call. Pair it with
        ''' EndGetTransactionsApprovedNonACHCustomers on the same IAsyncResult.
        ''' </summary>
        Public Function BeginGetTransactionsApprovedNonACHCustomers(ByVal Password As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetTransactionsApprovedNonACHCustomers", New Object() {Password}, callback, asyncState)
        End Function
        
        Public Function EndGetTransactionsApprovedNonACHCustomers(ByVal asyncResult As System.IAsyncResult) As wsATMTransaction()
            ' Rethrows any failure from the background request at this point, before the cast is
            ' attempted.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),wsATMTransaction())
        End Function
        
        Public Overloads Sub GetTransactionsApprovedNonACHCustomersAsync(ByVal Password As String)
            ' Passes Nothing as userState, which leaves the Completed handler with no way to tell
            ' overlapping calls apart.
            Me.GetTransactionsApprovedNonACHCustomersAsync(Password, Nothing)
        End Sub
        
        Public Overloads Sub GetTransactionsApprovedNonACHCustomersAsync(ByVal Password As String, ByVal userState As Object)
            ' Lazy, one-time creation of the callback delegate, which is then shared by every
            ' later Async call for this operation.
            If (Me.GetTransactionsApprovedNonACHCustomersOperationCompleted Is Nothing) Then
                Me.GetTransactionsApprovedNonACHCustomersOperationCompleted = AddressOf Me.OnGetTransactionsApprovedNonACHCustomersOperationCompleted
            End If
            ' The cached delegate points InvokeAsync at the handler below, which raises
            ' GetTransactionsApprovedNonACHCustomersCompleted.
            Me.InvokeAsync("GetTransactionsApprovedNonACHCustomers", New Object() {Password}, Me.GetTransactionsApprovedNonACHCustomersOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetTransactionsApprovedNonACHCustomersOperationCompleted(ByVal arg As Object)
            ' The event is raised only when at least one handler is attached.
            If (Not (Me.GetTransactionsApprovedNonACHCustomersCompletedEvent) Is Nothing) Then
                ' Cancelled and Error are carried across as well as Results, so subscribers can
                ' tell a failed or cancelled request from one that succeeded.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetTransactionsApprovedNonACHCustomersCompleted(Me, New GetTransactionsApprovedNonACHCustomersCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The action literal is split across two lines with &amp; _. The joined text, not either
        ''' half, is what is sent, so edit both parts together.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICCService/GetTransactionsApprovedNonACHCustomersBetweenD"& _ 
            "atesByStateList", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTransactionsApprovedNonACHCustomersBetweenDatesByStateList(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal Password As String, ByVal StartDate As Date, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal StartDateSpecified As Boolean, ByVal EndDate As Date, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal EndDateSpecified As Boolean, <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true), System.Xml.Serialization.XmlArrayItemAttribute([Namespace]:="http://schemas.microsoft.com/2003/10/Serialization/Arrays")> ByVal StateList() As String) As <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true), System.Xml.Serialization.XmlArrayItemAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/SecureService")> wsATMTransaction()
            ' StateList goes last, matching its parameter position. Its strings are written as
            ' items in the serialization-arrays namespace. Because of IsNullable, Nothing is sent
            ' as nil, while an empty array sends the element with no items. These two cases reach
            ' the service differently.
            Dim results() As Object = Me.Invoke("GetTransactionsApprovedNonACHCustomersBetweenDatesByStateList", New Object() {Password, StartDate, StartDateSpecified, EndDate, EndDateSpecified, StateList})
            ' Like the other calls, this reads only results(0). The operation defines no out
            ' parameters.
            Return CType(results(0),wsATMTransaction())
        End Function
        
        ''' <summary>
        ''' The non-blocking form takes StateList before callback and asyncState, and the request
        ''' array leaves those two out.
        ''' </summary>
        Public Function BeginGetTransactionsApprovedNonACHCustomersBetweenDatesByStateList(ByVal Password As String, ByVal StartDate As Date, ByVal StartDateSpecified As Boolean, ByVal EndDate As Date, ByVal EndDateSpecified As Boolean, ByVal StateList() As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetTransactionsApprovedNonACHCustomersBetweenDatesByStateList", New Object() {Password, StartDate, StartDateSpecified, EndDate, EndDateSpecified, StateList}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Call this once per Begin call to collect the array and to see any error from the
        ''' request.
        ''' </summary>
        Public Function EndGetTransactionsApprovedNonACHCustomersBetweenDatesByStateList(ByVal asyncResult As System.IAsyncResult) As wsATMTransaction()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),wsATMTransaction())
        End Function
        
        Public Overloads Sub GetTransactionsApprovedNonACHCustomersBetweenDatesByStateListAsync(ByVal Password As String, ByVal StartDate As Date, ByVal StartDateSpecified As Boolean, ByVal EndDate As Date, ByVal EndDateSpecified As Boolean, ByVal StateList() As String)
            ' Forwards to the full overload with a Nothing userState.
            Me.GetTransactionsApprovedNonACHCustomersBetweenDatesByStateListAsync(Password, StartDate, StartDateSpecified, EndDate, EndDateSpecified, StateList, Nothing)
        End Sub
        
        Public Overloads Sub GetTransactionsApprovedNonACHCustomersBetweenDatesByStateListAsync(ByVal Password As String, ByVal StartDate As Date, ByVal StartDateSpecified As Boolean, ByVal EndDate As Date, ByVal EndDateSpecified As Boolean, ByVal StateList() As String, ByVal userState As Object)
            ' The field stays Nothing until the first Async call for this by-state-list operation,
            ' and is set once after that.
            If (Me.GetTransactionsApprovedNonACHCustomersBetweenDatesByStateListOperationCompleted Is Nothing) Then
                Me.GetTransactionsApprovedNonACHCustomersBetweenDatesByStateListOperationCompleted = AddressOf Me.OnGetTransactionsApprovedNonACHCustomersBetweenDatesByStateListOperationCompleted
            End If
            ' Arguments are packed in the same order as in the blocking method. A mismatch would
            ' bind values to the wrong request elements.
            Me.InvokeAsync("GetTransactionsApprovedNonACHCustomersBetweenDatesByStateList", New Object() {Password, StartDate, StartDateSpecified, EndDate, EndDateSpecified, StateList}, Me.GetTransactionsApprovedNonACHCustomersBetweenDatesByStateListOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetTransactionsApprovedNonACHCustomersBetweenDatesByStateListOperationCompleted(ByVal arg As Object)
            ' Without subscribers, the handler does nothing.
            If (Not (Me.GetTransactionsApprovedNonACHCustomersBetweenDatesByStateListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Builds the operation's own event args from the four library values and raises
                ' GetTransactionsApprovedNonACHCustomersBetweenDatesByStateListCompleted.
                RaiseEvent GetTransactionsApprovedNonACHCustomersBetweenDatesByStateListCompleted(Me, New GetTransactionsApprovedNonACHCustomersBetweenDatesByStateListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Another split action string. Only the concatenated value must equal the service's action
        ''' for the non-ACH date-range query.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICCService/GetTransactionsApprovedNonACHCustomersBetweenD"& _ 
            "ates", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTransactionsApprovedNonACHCustomersBetweenDates(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal Password As String, ByVal StartDate As Date, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal StartDateSpecified As Boolean, ByVal EndDate As Date, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal EndDateSpecified As Boolean) As <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true), System.Xml.Serialization.XmlArrayItemAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/SecureService")> wsATMTransaction()
            ' Both dates are Date values and can never be Nothing, so only the Specified flags
            ' control whether each date is sent. For example, passing both flags False sends just
            ' the password.
            Dim results() As Object = Me.Invoke("GetTransactionsApprovedNonACHCustomersBetweenDates", New Object() {Password, StartDate, StartDateSpecified, EndDate, EndDateSpecified})
            ' A nil reply gives Nothing, so check the result before looping over it.
            Return CType(results(0),wsATMTransaction())
        End Function
        
        ''' <summary>
        ''' Non-blocking start of the non-ACH date-range query. The request array matches the
        ''' blocking method's array entry for entry.
        ''' </summary>
        Public Function BeginGetTransactionsApprovedNonACHCustomersBetweenDates(ByVal Password As String, ByVal StartDate As Date, ByVal StartDateSpecified As Boolean, ByVal EndDate As Date, ByVal EndDateSpecified As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetTransactionsApprovedNonACHCustomersBetweenDates", New Object() {Password, StartDate, StartDateSpecified, EndDate, EndDateSpecified}, callback, asyncState)
        End Function
        
        Public Function EndGetTransactionsApprovedNonACHCustomersBetweenDates(ByVal asyncResult As System.IAsyncResult) As wsATMTransaction()
            ' Waits for the request if it is still pending, then returns its outputs or throws its
            ' error.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),wsATMTransaction())
        End Function
        
        Public Overloads Sub GetTransactionsApprovedNonACHCustomersBetweenDatesAsync(ByVal Password As String, ByVal StartDate As Date, ByVal StartDateSpecified As Boolean, ByVal EndDate As Date, ByVal EndDateSpecified As Boolean)
            ' Passes Nothing as userState to the full overload.
            Me.GetTransactionsApprovedNonACHCustomersBetweenDatesAsync(Password, StartDate, StartDateSpecified, EndDate, EndDateSpecified, Nothing)
        End Sub
        
        Public Overloads Sub GetTransactionsApprovedNonACHCustomersBetweenDatesAsync(ByVal Password As String, ByVal StartDate As Date, ByVal StartDateSpecified As Boolean, ByVal EndDate As Date, ByVal EndDateSpecified As Boolean, ByVal userState As Object)
            ' Creates the delegate only once, so repeated Async calls don't allocate a new
            ' callback each time.
            If (Me.GetTransactionsApprovedNonACHCustomersBetweenDatesOperationCompleted Is Nothing) Then
                Me.GetTransactionsApprovedNonACHCustomersBetweenDatesOperationCompleted = AddressOf Me.OnGetTransactionsApprovedNonACHCustomersBetweenDatesOperationCompleted
            End If
            ' Completion is reported through
            ' OnGetTransactionsApprovedNonACHCustomersBetweenDatesOperationCompleted, reached via
            ' the cached field.
            Me.InvokeAsync("GetTransactionsApprovedNonACHCustomersBetweenDates", New Object() {Password, StartDate, StartDateSpecified, EndDate, EndDateSpecified}, Me.GetTransactionsApprovedNonACHCustomersBetweenDatesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetTransactionsApprovedNonACHCustomersBetweenDatesOperationCompleted(ByVal arg As Object)
            ' Stops early when no code listens for the date-range Completed event.
            If (Not (Me.GetTransactionsApprovedNonACHCustomersBetweenDatesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The subscriber gets Error and Cancelled as they were, so it must check them
                ' before using the result.
                RaiseEvent GetTransactionsApprovedNonACHCustomersBetweenDatesCompleted(Me, New GetTransactionsApprovedNonACHCustomersBetweenDatesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Password-only query for the Argent operation. It carries the same nil-on-Nothing rule
        ''' for Password as the other calls.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICCService/GetTransactionsApprovedArgentNonACHCustomers", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTransactionsApprovedArgentNonACHCustomers(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal Password As String) As <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true), System.Xml.Serialization.XmlArrayItemAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/SecureService")> wsATMTransaction()
            ' Sends a one-element array, because the operation takes no filters.
            Dim results() As Object = Me.Invoke("GetTransactionsApprovedArgentNonACHCustomers", New Object() {Password})
            ' Casts the first output to the transaction array. A nil reply gives Nothing.
            Return CType(results(0),wsATMTransaction())
        End Function
        
        ''' <summary>
        ''' Begin half of the Argent password-only call. The IAsyncResult it returns is what
        ''' EndGetTransactionsApprovedArgentNonACHCustomers expects.
        ''' </summary>
        Public Function BeginGetTransactionsApprovedArgentNonACHCustomers(ByVal Password As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetTransactionsApprovedArgentNonACHCustomers", New Object() {Password}, callback, asyncState)
        End Function
        
        Public Function EndGetTransactionsApprovedArgentNonACHCustomers(ByVal asyncResult As System.IAsyncResult) As wsATMTransaction()
            ' Any fault from the request is raised here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),wsATMTransaction())
        End Function
        
        Public Overloads Sub GetTransactionsApprovedArgentNonACHCustomersAsync(ByVal Password As String)
            ' Overload without userState. It delegates to the version below with Nothing.
            Me.GetTransactionsApprovedArgentNonACHCustomersAsync(Password, Nothing)
        End Sub
        
        Public Overloads Sub GetTransactionsApprovedArgentNonACHCustomersAsync(ByVal Password As String, ByVal userState As Object)
            ' The first Async call for this operation stores the callback, and every later call
            ' reuses it.
            If (Me.GetTransactionsApprovedArgentNonACHCustomersOperationCompleted Is Nothing) Then
                Me.GetTransactionsApprovedArgentNonACHCustomersOperationCompleted = AddressOf Me.OnGetTransactionsApprovedArgentNonACHCustomersOperationCompleted
            End If
            ' Returns right away. The result arrives only through
            ' GetTransactionsApprovedArgentNonACHCustomersCompleted.
            Me.InvokeAsync("GetTransactionsApprovedArgentNonACHCustomers", New Object() {Password}, Me.GetTransactionsApprovedArgentNonACHCustomersOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetTransactionsApprovedArgentNonACHCustomersOperationCompleted(ByVal arg As Object)
            ' No subscriber means no event args are built and the outcome is ignored.
            If (Not (Me.GetTransactionsApprovedArgentNonACHCustomersCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards Results, Error, Cancelled and UserState unchanged into the Argent
                ' Completed event.
                RaiseEvent GetTransactionsApprovedArgentNonACHCustomersCompleted(Me, New GetTransactionsApprovedArgentNonACHCustomersCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The action literal is again built from two joined pieces. The joined value must match
        ''' the Argent by-state-list action exactly.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICCService/GetTransactionsApprovedArgentNonACHCustomersBet"& _ 
            "weenDatesByStateList", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTransactionsApprovedArgentNonACHCustomersBetweenDatesByStateList(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal Password As String, ByVal StartDate As Date, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal StartDateSpecified As Boolean, ByVal EndDate As Date, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal EndDateSpecified As Boolean, <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true), System.Xml.Serialization.XmlArrayItemAttribute([Namespace]:="http://schemas.microsoft.com/2003/10/Serialization/Arrays")> ByVal StateList() As String) As <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true), System.Xml.Serialization.XmlArrayItemAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/SecureService")> wsATMTransaction()
            ' Same positional layout as the other by-state-list call. Password, the two dates with
            ' their flags, then StateList, whose Nothing and empty-array cases send different XML.
            Dim results() As Object = Me.Invoke("GetTransactionsApprovedArgentNonACHCustomersBetweenDatesByStateList", New Object() {Password, StartDate, StartDateSpecified, EndDate, EndDateSpecified, StateList})
            Return CType(results(0),wsATMTransaction())
        End Function
        
        ''' <summary>
        ''' callback and asyncState are kept out of the request array and used only by the async
        ''' machinery.
        ''' </summary>
        Public Function BeginGetTransactionsApprovedArgentNonACHCustomersBetweenDatesByStateList(ByVal Password As String, ByVal StartDate As Date, ByVal StartDateSpecified As Boolean, ByVal EndDate As Date, ByVal EndDateSpecified As Boolean, ByVal StateList() As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetTransactionsApprovedArgentNonACHCustomersBetweenDatesByStateList", New Object() {Password, StartDate, StartDateSpecified, EndDate, EndDateSpecified, StateList}, callback, asyncState)
        End Function
        
        Public Function EndGetTransactionsApprovedArgentNonACHCustomersBetweenDatesByStateList(ByVal asyncResult As System.IAsyncResult) As wsATMTransaction()
            ' Finishes the Begin call and rethrows its error, if there was one.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),wsATMTransaction())
        End Function
        
        Public Overloads Sub GetTransactionsApprovedArgentNonACHCustomersBetweenDatesByStateListAsync(ByVal Password As String, ByVal StartDate As Date, ByVal StartDateSpecified As Boolean, ByVal EndDate As Date, ByVal EndDateSpecified As Boolean, ByVal StateList() As String)
            ' Supplies Nothing as userState.
            Me.GetTransactionsApprovedArgentNonACHCustomersBetweenDatesByStateListAsync(Password, StartDate, StartDateSpecified, EndDate, EndDateSpecified, StateList, Nothing)
        End Sub
        
        Public Overloads Sub GetTransactionsApprovedArgentNonACHCustomersBetweenDatesByStateListAsync(ByVal Password As String, ByVal StartDate As Date, ByVal StartDateSpecified As Boolean, ByVal EndDate As Date, ByVal EndDateSpecified As Boolean, ByVal StateList() As String, ByVal userState As Object)
            ' One cached delegate serves every Async call of the Argent by-state-list operation.
            If (Me.GetTransactionsApprovedArgentNonACHCustomersBetweenDatesByStateListOperationCompleted Is Nothing) Then
                Me.GetTransactionsApprovedArgentNonACHCustomersBetweenDatesByStateListOperationCompleted = AddressOf Me.OnGetTransactionsApprovedArgentNonACHCustomersBetweenDatesByStateListOperationCompleted
            End If
            ' The seven-argument overload fixes the array layout. Keep it in step with the
            ' blocking method if parameters change.
            Me.InvokeAsync("GetTransactionsApprovedArgentNonACHCustomersBetweenDatesByStateList", New Object() {Password, StartDate, StartDateSpecified, EndDate, EndDateSpecified, StateList}, Me.GetTransactionsApprovedArgentNonACHCustomersBetweenDatesByStateListOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetTransactionsApprovedArgentNonACHCustomersBetweenDatesByStateListOperationCompleted(ByVal arg As Object)
            ' Only raises the event when a handler is attached.
            If (Not (Me.GetTransactionsApprovedArgentNonACHCustomersBetweenDatesByStateListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises
                ' GetTransactionsApprovedArgentNonACHCustomersBetweenDatesByStateListCompleted
                ' with the forwarded completion data.
                RaiseEvent GetTransactionsApprovedArgentNonACHCustomersBetweenDatesByStateListCompleted(Me, New GetTransactionsApprovedArgentNonACHCustomersBetweenDatesByStateListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The split action literal for the Argent date-range query must stay identical to the
        ''' service's action once joined.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICCService/GetTransactionsApprovedArgentNonACHCustomersBetw"& _ 
            "eenDates", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTransactionsApprovedArgentNonACHCustomersBetweenDates(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal Password As String, ByVal StartDate As Date, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal StartDateSpecified As Boolean, ByVal EndDate As Date, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal EndDateSpecified As Boolean) As <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true), System.Xml.Serialization.XmlArrayItemAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/SecureService")> wsATMTransaction()
            ' Date-range form without a state filter. When a flag is False, its date is left out
            ' of the request entirely.
            Dim results() As Object = Me.Invoke("GetTransactionsApprovedArgentNonACHCustomersBetweenDates", New Object() {Password, StartDate, StartDateSpecified, EndDate, EndDateSpecified})
            ' A nil reply comes back as Nothing rather than as an empty array.
            Return CType(results(0),wsATMTransaction())
        End Function
        
        Public Function BeginGetTransactionsApprovedArgentNonACHCustomersBetweenDates(ByVal Password As String, ByVal StartDate As Date, ByVal StartDateSpecified As Boolean, ByVal EndDate As Date, ByVal EndDateSpecified As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the Argent date-range request in the background. The argument order matches
            ' the blocking form.
            Return Me.BeginInvoke("GetTransactionsApprovedArgentNonACHCustomersBetweenDates", New Object() {Password, StartDate, StartDateSpecified, EndDate, EndDateSpecified}, callback, asyncState)
        End Function
        
        Public Function EndGetTransactionsApprovedArgentNonACHCustomersBetweenDates(ByVal asyncResult As System.IAsyncResult) As wsATMTransaction()
            ' EndInvoke blocks until the request is done and raises its error, if any.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),wsATMTransaction())
        End Function
        
        Public Overloads Sub GetTransactionsApprovedArgentNonACHCustomersBetweenDatesAsync(ByVal Password As String, ByVal StartDate As Date, ByVal StartDateSpecified As Boolean, ByVal EndDate As Date, ByVal EndDateSpecified As Boolean)
            ' Delegates with Nothing as userState.
            Me.GetTransactionsApprovedArgentNonACHCustomersBetweenDatesAsync(Password, StartDate, StartDateSpecified, EndDate, EndDateSpecified, Nothing)
        End Sub
        
        Public Overloads Sub GetTransactionsApprovedArgentNonACHCustomersBetweenDatesAsync(ByVal Password As String, ByVal StartDate As Date, ByVal StartDateSpecified As Boolean, ByVal EndDate As Date, ByVal EndDateSpecified As Boolean, ByVal userState As Object)
            ' The delegate is set up on first use and reused afterwards.
            If (Me.GetTransactionsApprovedArgentNonACHCustomersBetweenDatesOperationCompleted Is Nothing) Then
                Me.GetTransactionsApprovedArgentNonACHCustomersBetweenDatesOperationCompleted = AddressOf Me.OnGetTransactionsApprovedArgentNonACHCustomersBetweenDatesOperationCompleted
            End If
            ' The cached callback routes completion to the Argent date-range handler.
            Me.InvokeAsync("GetTransactionsApprovedArgentNonACHCustomersBetweenDates", New Object() {Password, StartDate, StartDateSpecified, EndDate, EndDateSpecified}, Me.GetTransactionsApprovedArgentNonACHCustomersBetweenDatesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetTransactionsApprovedArgentNonACHCustomersBetweenDatesOperationCompleted(ByVal arg As Object)
            ' No listeners means the completed result is discarded.
            If (Not (Me.GetTransactionsApprovedArgentNonACHCustomersBetweenDatesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the library's completion values in the operation's own event args and
                ' raises the Completed event.
                RaiseEvent GetTransactionsApprovedArgentNonACHCustomersBetweenDatesCompleted(Me, New GetTransactionsApprovedArgentNonACHCustomersBetweenDatesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Looks up approved transactions for one customer. The action and namespaces must match
        ''' the service contract.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICCService/GetTransactionsApprovedForCustomerID", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTransactionsApprovedForCustomerID(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal Password As String, ByVal CustomerID As Integer, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal CustomerIDSpecified As Boolean) As <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true), System.Xml.Serialization.XmlArrayItemAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/SecureService")> wsATMTransaction()
            ' CustomerID is an Integer and never Nothing, so CustomerIDSpecified alone decides
            ' whether it is sent. For example, CustomerID=42 with CustomerIDSpecified=False sends
            ' no ID at all.
            Dim results() As Object = Me.Invoke("GetTransactionsApprovedForCustomerID", New Object() {Password, CustomerID, CustomerIDSpecified})
            ' The first output is the transaction array. A nil reply gives Nothing.
            Return CType(results(0),wsATMTransaction())
        End Function
        
        Public Function BeginGetTransactionsApprovedForCustomerID(ByVal Password As String, ByVal CustomerID As Integer, ByVal CustomerIDSpecified As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The three request values keep the blocking call's order. callback and asyncState are
            ' handled separately by BeginInvoke.
            Return Me.BeginInvoke("GetTransactionsApprovedForCustomerID", New Object() {Password, CustomerID, CustomerIDSpecified}, callback, asyncState)
        End Function
        
        Public Function EndGetTransactionsApprovedForCustomerID(ByVal asyncResult As System.IAsyncResult) As wsATMTransaction()
            ' Must receive the IAsyncResult from BeginGetTransactionsApprovedForCustomerID. Errors
            ' are raised here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),wsATMTransaction())
        End Function
        
        Public Overloads Sub GetTransactionsApprovedForCustomerIDAsync(ByVal Password As String, ByVal CustomerID As Integer, ByVal CustomerIDSpecified As Boolean)
            ' Passes Nothing as userState.
            Me.GetTransactionsApprovedForCustomerIDAsync(Password, CustomerID, CustomerIDSpecified, Nothing)
        End Sub
        
        Public Overloads Sub GetTransactionsApprovedForCustomerIDAsync(ByVal Password As String, ByVal CustomerID As Integer, ByVal CustomerIDSpecified As Boolean, ByVal userState As Object)
            ' The delegate field is filled once, then reused by later customer-ID Async calls.
            If (Me.GetTransactionsApprovedForCustomerIDOperationCompleted Is Nothing) Then
                Me.GetTransactionsApprovedForCustomerIDOperationCompleted = AddressOf Me.OnGetTransactionsApprovedForCustomerIDOperationCompleted
            End If
            ' InvokeAsync returns immediately, and the outcome is delivered through the delegate
            ' cached in GetTransactionsApprovedForCustomerIDOperationCompleted.
            Me.InvokeAsync("GetTransactionsApprovedForCustomerID", New Object() {Password, CustomerID, CustomerIDSpecified}, Me.GetTransactionsApprovedForCustomerIDOperationCompleted, userState)
        End Sub
        
    End Class
    
End Namespace
