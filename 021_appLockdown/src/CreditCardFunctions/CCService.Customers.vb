' Client-side SOAP calls for customer lookups, ATM transaction queries, the latest ACH batch date
' and a customer update, offered as a blocking call through Invoke, a Begin/End pair over
' BeginInvoke and EndInvoke, and an event-based Async call. In every form the values go out as a
' positional object array tied to an operation name string, and the reply comes back as an object
' array whose element 0 is the return value or first ByRef output. Each Async call lazily fills a
' per-instance callback delegate field, and that delegate's private handler turns the raw
' completion into the operation's typed Completed event. Boolean Specified arguments travel beside
' optional Integer and Date arguments and decide whether those values are written to the request
' at all.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace CreditCardFunctions
    
    Partial Public Class CCService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        Public Function EndGetTransactionsCheckBatchDateByCustomerID(ByVal asyncResult As System.IAsyncResult) As wsATMTransaction()
            ' EndInvoke blocks until the request started by the matching Begin call has finished,
            ' and any SOAP fault or transport error from that request is thrown here, not from the
            ' Begin call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Element 0 holds the deserialized transaction array; because the return array is
            ' nullable, a nil reply gives Nothing rather than an empty array, so callers should
            ' test for both.
            Return CType(results(0),wsATMTransaction())
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetTransactionsCheckBatchDateByCustomerIDAsync(ByVal Password As String, ByVal CustomerID As Integer, ByVal CustomerIDSpecified As Boolean, ByVal ACHBatchDate As Date, ByVal ACHBatchDateSpecified As Boolean)
            ' Passes Nothing as userState, so in the Completed handler UserState is Nothing and
            ' calls started through this overload cannot be told apart from one another.
            Me.GetTransactionsCheckBatchDateByCustomerIDAsync(Password, CustomerID, CustomerIDSpecified, ACHBatchDate, ACHBatchDateSpecified, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetTransactionsCheckBatchDateByCustomerIDAsync(ByVal Password As String, ByVal CustomerID As Integer, ByVal CustomerIDSpecified As Boolean, ByVal ACHBatchDate As Date, ByVal ACHBatchDateSpecified As Boolean, ByVal userState As Object)
            ' The callback delegate is created on the first Async call and kept in this field, so
            ' later calls on the same proxy reuse it instead of allocating a new delegate each
            ' time.
            If (Me.GetTransactionsCheckBatchDateByCustomerIDOperationCompleted Is Nothing) Then
                Me.GetTransactionsCheckBatchDateByCustomerIDOperationCompleted = AddressOf Me.OnGetTransactionsCheckBatchDateByCustomerIDOperationCompleted
            End If
            ' The operation string must name a SOAP-attributed method of CCService, and the
            ' array's order must follow that method's parameters because values are bound by
            ' position; the Specified flags are sent along so CustomerID or ACHBatchDate can be
            ' left out when their flag is False.
            Me.InvokeAsync("GetTransactionsCheckBatchDateByCustomerID", New Object() {Password, CustomerID, CustomerIDSpecified, ACHBatchDate, ACHBatchDateSpecified}, Me.GetTransactionsCheckBatchDateByCustomerIDOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when InvokeAsync finishes, on the synchronization context that was current when the
        ''' call started (for example the UI thread of a forms application), and turns the untyped
        ''' completion argument into typed event args.
        ''' </summary>
        Private Sub OnGetTransactionsCheckBatchDateByCustomerIDOperationCompleted(ByVal arg As Object)
            ' GetTransactionsCheckBatchDateByCustomerIDCompletedEvent is the event's hidden
            ' backing field; when nobody has subscribed, no event args are built and the result,
            ' error and user state are discarded.
            If (Not (Me.GetTransactionsCheckBatchDateByCustomerIDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results is the same object array the blocking form gets from Invoke; a failed or
                ' cancelled call still raises the event, with Error or Cancelled set instead of
                ' usable results.
                RaiseEvent GetTransactionsCheckBatchDateByCustomerIDCompleted(Me, New GetTransactionsCheckBatchDateByCustomerIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICCService/GetTransactionsACHBatchDateByCustomerIDB"& _ 
            "etweenDates", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTransactionsACHBatchDateByCustomerIDBetweenDates(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal Password As String, ByVal CustomerID As Integer, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal CustomerIDSpecified As Boolean, ByVal ACHBatchDate As Date, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal ACHBatchDateSpecified As Boolean, ByVal StartDate As Date, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal StartDateSpecified As Boolean, ByVal EndDate As Date, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal EndDateSpecified As Boolean) As <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true), System.Xml.Serialization.XmlArrayItemAttribute(Namespace:="http://schemas.datacontract.org/2004/07/SecureService")> wsATMTransaction()
            ' Nine values are passed, but the Integer and Date values are written only when their
            ' Specified flag is True; for example CustomerID=42 with CustomerIDSpecified=False
            ' yields a request with no CustomerID element, while Password=Nothing is sent as an
            ' explicit nil element because the parameter is nullable.
            Dim results() As Object = Me.Invoke("GetTransactionsACHBatchDateByCustomerIDBetweenDates", New Object() {Password, CustomerID, CustomerIDSpecified, ACHBatchDate, ACHBatchDateSpecified, StartDate, StartDateSpecified, EndDate, EndDateSpecified})
            ' Invoke throws a SoapException when the reply is a fault, so reaching this line means
            ' a response was parsed, though results(0) can still be Nothing when the array came
            ' back nil.
            Return CType(results(0),wsATMTransaction())
        End Function
        
        '''<remarks/>
        Public Function BeginGetTransactionsACHBatchDateByCustomerIDBetweenDates(ByVal Password As String, ByVal CustomerID As Integer, ByVal CustomerIDSpecified As Boolean, ByVal ACHBatchDate As Date, ByVal ACHBatchDateSpecified As Boolean, ByVal StartDate As Date, ByVal StartDateSpecified As Boolean, ByVal EndDate As Date, ByVal EndDateSpecified As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Returns at once with an IAsyncResult; the callback, if given, runs when the response
            ' arrives, and that IAsyncResult must then be passed to
            ' EndGetTransactionsACHBatchDateByCustomerIDBetweenDates to get the array or the
            ' exception.
            Return Me.BeginInvoke("GetTransactionsACHBatchDateByCustomerIDBetweenDates", New Object() {Password, CustomerID, CustomerIDSpecified, ACHBatchDate, ACHBatchDateSpecified, StartDate, StartDateSpecified, EndDate, EndDateSpecified}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetTransactionsACHBatchDateByCustomerIDBetweenDates(ByVal asyncResult As System.IAsyncResult) As wsATMTransaction()
            ' Calling this before the request is complete blocks the calling thread until it
            ' finishes.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),wsATMTransaction())
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetTransactionsACHBatchDateByCustomerIDBetweenDatesAsync(ByVal Password As String, ByVal CustomerID As Integer, ByVal CustomerIDSpecified As Boolean, ByVal ACHBatchDate As Date, ByVal ACHBatchDateSpecified As Boolean, ByVal StartDate As Date, ByVal StartDateSpecified As Boolean, ByVal EndDate As Date, ByVal EndDateSpecified As Boolean)
            ' Delegates to the userState overload, so the behaviour is the same except that
            ' UserState is Nothing in the Completed event.
            Me.GetTransactionsACHBatchDateByCustomerIDBetweenDatesAsync(Password, CustomerID, CustomerIDSpecified, ACHBatchDate, ACHBatchDateSpecified, StartDate, StartDateSpecified, EndDate, EndDateSpecified, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetTransactionsACHBatchDateByCustomerIDBetweenDatesAsync(ByVal Password As String, ByVal CustomerID As Integer, ByVal CustomerIDSpecified As Boolean, ByVal ACHBatchDate As Date, ByVal ACHBatchDateSpecified As Boolean, ByVal StartDate As Date, ByVal StartDateSpecified As Boolean, ByVal EndDate As Date, ByVal EndDateSpecified As Boolean, ByVal userState As Object)
            ' The field belongs to the proxy instance, so separate CCService objects each build
            ' their own delegate for this operation.
            If (Me.GetTransactionsACHBatchDateByCustomerIDBetweenDatesOperationCompleted Is Nothing) Then
                Me.GetTransactionsACHBatchDateByCustomerIDBetweenDatesOperationCompleted = AddressOf Me.OnGetTransactionsACHBatchDateByCustomerIDBetweenDatesOperationCompleted
            End If
            ' InvokeAsync returns without waiting; StartDate and EndDate obey the same Specified
            ' rule as in the blocking form, so a date whose flag is False never reaches the
            ' request.
            Me.InvokeAsync("GetTransactionsACHBatchDateByCustomerIDBetweenDates", New Object() {Password, CustomerID, CustomerIDSpecified, ACHBatchDate, ACHBatchDateSpecified, StartDate, StartDateSpecified, EndDate, EndDateSpecified}, Me.GetTransactionsACHBatchDateByCustomerIDBetweenDatesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Mirrors the other OnXxx handlers exactly except for the event and args types, so a
        ''' change to how completions are reported should be made in every handler to keep them
        ''' consistent.
        ''' </summary>
        Private Sub OnGetTransactionsACHBatchDateByCustomerIDBetweenDatesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetTransactionsACHBatchDateByCustomerIDBetweenDatesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed args are built from Results, Error, Cancelled and UserState in that
                ' order, matching the arguments passed for every other operation in this class.
                RaiseEvent GetTransactionsACHBatchDateByCustomerIDBetweenDatesCompleted(Me, New GetTransactionsACHBatchDateByCustomerIDBetweenDatesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICCService/GetCustomersAll", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCustomersAll(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal Password As String) As <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true), System.Xml.Serialization.XmlArrayItemAttribute(Namespace:="http://schemas.datacontract.org/2004/07/SecureService")> wsATMCustomer()
            ' Password is the only argument; being nullable, Nothing is sent as a nil element
            ' rather than being left out.
            Dim results() As Object = Me.Invoke("GetCustomersAll", New Object() {Password})
            ' Each item of the returned array is read from the data-contract namespace declared on
            ' the return value, so items arriving in a different namespace would not be matched.
            Return CType(results(0),wsATMCustomer())
        End Function
        
        '''<remarks/>
        Public Function BeginGetCustomersAll(ByVal Password As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Builds the same one-element argument array as the blocking call so the Begin and
            ' blocking forms produce identical requests.
            Return Me.BeginInvoke("GetCustomersAll", New Object() {Password}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetCustomersAll(ByVal asyncResult As System.IAsyncResult) As wsATMCustomer()
            ' Any fault from the remote call surfaces here, when the result is collected.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' As in the blocking form, Nothing means a nil array came back, which callers must
            ' handle separately from an array with no items.
            Return CType(results(0),wsATMCustomer())
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetCustomersAllAsync(ByVal Password As String)
            ' The shorter overload exists for callers that do not need to correlate completions,
            ' so it always supplies Nothing as the state.
            Me.GetCustomersAllAsync(Password, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetCustomersAllAsync(ByVal Password As String, ByVal userState As Object)
            ' Lazy set-up of the completion delegate; clearing this field would only make the next
            ' call rebuild it.
            If (Me.GetCustomersAllOperationCompleted Is Nothing) Then
                Me.GetCustomersAllOperationCompleted = AddressOf Me.OnGetCustomersAllOperationCompleted
            End If
            ' The userState object is handed back unchanged in the Completed event args, letting
            ' one handler distinguish several concurrent GetCustomersAll calls.
            Me.InvokeAsync("GetCustomersAll", New Object() {Password}, Me.GetCustomersAllOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetCustomersAllOperationCompleted(ByVal arg As Object)
            ' Checking the backing field first means an unsubscribed proxy does no work after the
            ' call completes.
            If (Not (Me.GetCustomersAllCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised with Me as sender, so a handler shared by several proxies can tell which
                ' one finished.
                RaiseEvent GetCustomersAllCompleted(Me, New GetCustomersAllCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICCService/GetCustomersAllACH", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCustomersAllACH(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal Password As String) As <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true), System.Xml.Serialization.XmlArrayItemAttribute(Namespace:="http://schemas.datacontract.org/2004/07/SecureService")> wsATMCustomer()
            ' Same request shape as GetCustomersAll and GetCustomersAllNonACH; only the operation
            ' name and SOAP action differ, so those strings alone distinguish the three calls on
            ' the wire.
            Dim results() As Object = Me.Invoke("GetCustomersAllACH", New Object() {Password})
            ' The reply uses the same wsATMCustomer array type and namespace as GetCustomersAll,
            ' so callers can process either result with the same code.
            Return CType(results(0),wsATMCustomer())
        End Function
        
        '''<remarks/>
        Public Function BeginGetCustomersAllACH(ByVal Password As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The state object given here comes back as AsyncState on the returned IAsyncResult,
            ' not through any event.
            Return Me.BeginInvoke("GetCustomersAllACH", New Object() {Password}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetCustomersAllACH(ByVal asyncResult As System.IAsyncResult) As wsATMCustomer()
            ' Must be given the IAsyncResult from BeginGetCustomersAllACH; results from another
            ' operation's Begin call would not fit this cast.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),wsATMCustomer())
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetCustomersAllACHAsync(ByVal Password As String)
            ' Nothing is passed as userState, exactly as in the other parameterless Async
            ' overloads.
            Me.GetCustomersAllACHAsync(Password, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetCustomersAllACHAsync(ByVal Password As String, ByVal userState As Object)
            If (Me.GetCustomersAllACHOperationCompleted Is Nothing) Then
                ' The handler assigned here is the only place the GetCustomersAllACHCompleted
                ' event is raised.
                Me.GetCustomersAllACHOperationCompleted = AddressOf Me.OnGetCustomersAllACHOperationCompleted
            End If
            ' The operation name string must stay in step with the name in the blocking method,
            ' since renaming one without the other sends the async request for a different
            ' operation.
            Me.InvokeAsync("GetCustomersAllACH", New Object() {Password}, Me.GetCustomersAllACHOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetCustomersAllACHOperationCompleted(ByVal arg As Object)
            ' When no handler is attached, completion of an Async call leaves no trace, so callers
            ' that need the result must subscribe before starting the call.
            If (Not (Me.GetCustomersAllACHCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The args object wraps the raw Results array; the typed result accessor lives on
                ' GetCustomersAllACHCompletedEventArgs.
                RaiseEvent GetCustomersAllACHCompleted(Me, New GetCustomersAllACHCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICCService/GetCustomersAllNonACH", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCustomersAllNonACH(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal Password As String) As <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true), System.Xml.Serialization.XmlArrayItemAttribute(Namespace:="http://schemas.datacontract.org/2004/07/SecureService")> wsATMCustomer()
            ' Sends only Password, like the other two customer-list calls, with the operation name
            ' as the sole difference.
            Dim results() As Object = Me.Invoke("GetCustomersAllNonACH", New Object() {Password})
            ' The cast expects a wsATMCustomer array in element 0; a reply of another shape would
            ' throw InvalidCastException here.
            Return CType(results(0),wsATMCustomer())
        End Function
        
        '''<remarks/>
        Public Function BeginGetCustomersAllNonACH(ByVal Password As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Completion is reported only through the callback and the returned IAsyncResult; no
            ' Completed event is raised for this form.
            Return Me.BeginInvoke("GetCustomersAllNonACH", New Object() {Password}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetCustomersAllNonACH(ByVal asyncResult As System.IAsyncResult) As wsATMCustomer()
            ' Blocks until the BeginGetCustomersAllNonACH request ends and rethrows any error it
            ' met.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),wsATMCustomer())
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetCustomersAllNonACHAsync(ByVal Password As String)
            ' Convenience overload with a Nothing state; otherwise identical to the overload
            ' below.
            Me.GetCustomersAllNonACHAsync(Password, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetCustomersAllNonACHAsync(ByVal Password As String, ByVal userState As Object)
            If (Me.GetCustomersAllNonACHOperationCompleted Is Nothing) Then
                ' Once set, the delegate stays for the life of the proxy and is shared by every
                ' later GetCustomersAllNonACHAsync call.
                Me.GetCustomersAllNonACHOperationCompleted = AddressOf Me.OnGetCustomersAllNonACHOperationCompleted
            End If
            ' The state object travels with the request and returns in the Completed event args
            ' without being read by the proxy.
            Me.InvokeAsync("GetCustomersAllNonACH", New Object() {Password}, Me.GetCustomersAllNonACHOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetCustomersAllNonACHOperationCompleted(ByVal arg As Object)
            ' Subscribers are checked at completion time, so a handler attached after the call
            ' started but before it finished is still invoked.
            If (Not (Me.GetCustomersAllNonACHCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetCustomersAllNonACHCompleted(Me, New GetCustomersAllNonACHCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICCService/GetCustomerByID", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCustomerByID(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal Password As String, ByVal CustomerID As Integer, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal CustomerIDSpecified As Boolean) As <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true), System.Xml.Serialization.XmlArrayItemAttribute(Namespace:="http://schemas.datacontract.org/2004/07/SecureService")> wsATMCustomer()
            ' CustomerIDSpecified must be True for the ID to be written to the request; passing an
            ' ID with the flag False sends a request without any CustomerID element.
            Dim results() As Object = Me.Invoke("GetCustomerByID", New Object() {Password, CustomerID, CustomerIDSpecified})
            ' The result is an array rather than a single customer, so callers must check the
            ' length before reading element 0; an empty or nil array is a normal outcome of this
            ' cast.
            Return CType(results(0),wsATMCustomer())
        End Function
        
        '''<remarks/>
        Public Function BeginGetCustomerByID(ByVal Password As String, ByVal CustomerID As Integer, ByVal CustomerIDSpecified As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The argument array repeats the blocking call's order of Password, CustomerID and
            ' CustomerIDSpecified so both forms serialize alike.
            Return Me.BeginInvoke("GetCustomerByID", New Object() {Password, CustomerID, CustomerIDSpecified}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetCustomerByID(ByVal asyncResult As System.IAsyncResult) As wsATMCustomer()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Like the blocking form, this yields Nothing for a nil reply rather than throwing.
            Return CType(results(0),wsATMCustomer())
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetCustomerByIDAsync(ByVal Password As String, ByVal CustomerID As Integer, ByVal CustomerIDSpecified As Boolean)
            ' Passes Nothing as the state, so completions from this overload carry no caller tag.
            Me.GetCustomerByIDAsync(Password, CustomerID, CustomerIDSpecified, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetCustomerByIDAsync(ByVal Password As String, ByVal CustomerID As Integer, ByVal CustomerIDSpecified As Boolean, ByVal userState As Object)
            If (Me.GetCustomerByIDOperationCompleted Is Nothing) Then
                ' Delegate creation is deferred until the first GetCustomerByIDAsync call on this
                ' instance.
                Me.GetCustomerByIDOperationCompleted = AddressOf Me.OnGetCustomerByIDOperationCompleted
            End If
            ' The Specified flag is carried as an ordinary array element so the serializer can
            ' decide whether CustomerID appears in the request.
            Me.InvokeAsync("GetCustomerByID", New Object() {Password, CustomerID, CustomerIDSpecified}, Me.GetCustomerByIDOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetCustomerByIDOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetCustomerByIDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event args receive the Results array untouched; reading the customer array
                ' from it is left to GetCustomerByIDCompletedEventArgs.
                RaiseEvent GetCustomerByIDCompleted(Me, New GetCustomerByIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICCService/GetCustomerByCode", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCustomerByCode(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal Password As String, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal Code As String) As <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true), System.Xml.Serialization.XmlArrayItemAttribute(Namespace:="http://schemas.datacontract.org/2004/07/SecureService")> wsATMCustomer()
            ' Both Password and Code are nullable strings, so Nothing for either is sent as a nil
            ' element; string arguments need no Specified flag because Nothing already marks them
            ' as absent.
            Dim results() As Object = Me.Invoke("GetCustomerByCode", New Object() {Password, Code})
            ' Returns an array, so a code matching no customer gives an empty array or Nothing
            ' rather than an exception.
            Return CType(results(0),wsATMCustomer())
        End Function
        
        '''<remarks/>
        Public Function BeginGetCustomerByCode(ByVal Password As String, ByVal Code As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The argument order of Password then Code must stay the same as in the blocking
            ' method.
            Return Me.BeginInvoke("GetCustomerByCode", New Object() {Password, Code}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetCustomerByCode(ByVal asyncResult As System.IAsyncResult) As wsATMCustomer()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Element 0 is the customer array; there are no ByRef outputs for this operation.
            Return CType(results(0),wsATMCustomer())
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetCustomerByCodeAsync(ByVal Password As String, ByVal Code As String)
            ' Delegates with a Nothing state to the overload that does the work.
            Me.GetCustomerByCodeAsync(Password, Code, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetCustomerByCodeAsync(ByVal Password As String, ByVal Code As String, ByVal userState As Object)
            If (Me.GetCustomerByCodeOperationCompleted Is Nothing) Then
                ' Lazily wires the completion handler; the same delegate then serves every later
                ' call on this proxy.
                Me.GetCustomerByCodeOperationCompleted = AddressOf Me.OnGetCustomerByCodeOperationCompleted
            End If
            ' Completion goes to the cached delegate, which converts the outcome into
            ' GetCustomerByCodeCompleted.
            Me.InvokeAsync("GetCustomerByCode", New Object() {Password, Code}, Me.GetCustomerByCodeOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetCustomerByCodeOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetCustomerByCodeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error is set and Results is not usable when the remote call failed, so handlers
                ' should check Error before reading the customers.
                RaiseEvent GetCustomerByCodeCompleted(Me, New GetCustomerByCodeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICCService/GetLatestAchBatchDate", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub GetLatestAchBatchDate(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal Password As String, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal CustomerID As String, ByRef GetLatestAchBatchDateResult As Date, <System.Xml.Serialization.XmlIgnoreAttribute()> ByRef GetLatestAchBatchDateResultSpecified As Boolean)
            ' CustomerID is a String here, unlike the Integer CustomerID of the other operations,
            ' so callers must pass its text form.
            Dim results() As Object = Me.Invoke("GetLatestAchBatchDate", New Object() {Password, CustomerID})
            ' This operation has no return value; element 0 is the first output, the latest batch
            ' date.
            GetLatestAchBatchDateResult = CType(results(0),Date)
            ' Element 1 reports whether the date element was present in the reply; when it is
            ' False the date in GetLatestAchBatchDateResult should not be used.
            GetLatestAchBatchDateResultSpecified = CType(results(1),Boolean)
        End Sub
        
        '''<remarks/>
        Public Function BeginGetLatestAchBatchDate(ByVal Password As String, ByVal CustomerID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Only the inputs are sent; the date and its flag are read later by
            ' EndGetLatestAchBatchDate.
            Return Me.BeginInvoke("GetLatestAchBatchDate", New Object() {Password, CustomerID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Sub EndGetLatestAchBatchDate(ByVal asyncResult As System.IAsyncResult, ByRef GetLatestAchBatchDateResult As Date, ByRef GetLatestAchBatchDateResultSpecified As Boolean)
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The outputs are unpacked from the results array in the same positions as in the
            ' blocking call, date first.
            GetLatestAchBatchDateResult = CType(results(0),Date)
            ' Callers should check this flag before trusting the date, just as with the blocking
            ' form.
            GetLatestAchBatchDateResultSpecified = CType(results(1),Boolean)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetLatestAchBatchDateAsync(ByVal Password As String, ByVal CustomerID As String)
            ' Nothing as userState, matching the other short overloads.
            Me.GetLatestAchBatchDateAsync(Password, CustomerID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetLatestAchBatchDateAsync(ByVal Password As String, ByVal CustomerID As String, ByVal userState As Object)
            If (Me.GetLatestAchBatchDateOperationCompleted Is Nothing) Then
                ' Same lazy set-up as the other Async operations, keyed to this operation's own
                ' field.
                Me.GetLatestAchBatchDateOperationCompleted = AddressOf Me.OnGetLatestAchBatchDateOperationCompleted
            End If
            ' The completion will carry both output values in its Results array, date at index 0
            ' and flag at index 1.
            Me.InvokeAsync("GetLatestAchBatchDate", New Object() {Password, CustomerID}, Me.GetLatestAchBatchDateOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetLatestAchBatchDateOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetLatestAchBatchDateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results holds two elements here instead of one, so
                ' GetLatestAchBatchDateCompletedEventArgs must read both.
                RaiseEvent GetLatestAchBatchDateCompleted(Me, New GetLatestAchBatchDateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICCService/GetCustomersCCDatesByStateListByDate", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCustomersCCDatesByStateListByDate(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal Password As String, <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true), System.Xml.Serialization.XmlArrayItemAttribute(Namespace:="http://schemas.microsoft.com/2003/10/Serialization/Arrays")> ByVal StateList() As String, ByVal StartDate As Date, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal StartDateSpecified As Boolean, ByVal EndDate As Date, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal EndDateSpecified As Boolean) As <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true), System.Xml.Serialization.XmlArrayItemAttribute(Namespace:="http://schemas.datacontract.org/2004/07/SecureService")> clwsCustomerStartEndDates()
            ' StateList is a nullable array whose string items use the serialization arrays
            ' namespace; Nothing is sent as a nil element while an empty array sends an element
            ' with no items, and the two dates are written only when their Specified flags are
            ' True.
            Dim results() As Object = Me.Invoke("GetCustomersCCDatesByStateListByDate", New Object() {Password, StateList, StartDate, StartDateSpecified, EndDate, EndDateSpecified})
            ' The reply is a clwsCustomerStartEndDates array, which may be Nothing when the
            ' service returns nil.
            Return CType(results(0),clwsCustomerStartEndDates())
        End Function
        
        '''<remarks/>
        Public Function BeginGetCustomersCCDatesByStateListByDate(ByVal Password As String, ByVal StateList() As String, ByVal StartDate As Date, ByVal StartDateSpecified As Boolean, ByVal EndDate As Date, ByVal EndDateSpecified As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The StateList array reference is placed in the argument array as is, so it should
            ' not be changed before the request has been sent.
            Return Me.BeginInvoke("GetCustomersCCDatesByStateListByDate", New Object() {Password, StateList, StartDate, StartDateSpecified, EndDate, EndDateSpecified}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetCustomersCCDatesByStateListByDate(ByVal asyncResult As System.IAsyncResult) As clwsCustomerStartEndDates()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Element 0 is cast to the same array type as in the blocking form.
            Return CType(results(0),clwsCustomerStartEndDates())
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetCustomersCCDatesByStateListByDateAsync(ByVal Password As String, ByVal StateList() As String, ByVal StartDate As Date, ByVal StartDateSpecified As Boolean, ByVal EndDate As Date, ByVal EndDateSpecified As Boolean)
            ' Forwards all six values plus a Nothing state to the full overload.
            Me.GetCustomersCCDatesByStateListByDateAsync(Password, StateList, StartDate, StartDateSpecified, EndDate, EndDateSpecified, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetCustomersCCDatesByStateListByDateAsync(ByVal Password As String, ByVal StateList() As String, ByVal StartDate As Date, ByVal StartDateSpecified As Boolean, ByVal EndDate As Date, ByVal EndDateSpecified As Boolean, ByVal userState As Object)
            If (Me.GetCustomersCCDatesByStateListByDateOperationCompleted Is Nothing) Then
                ' Creates the completion delegate on first use and keeps it for the proxy's
                ' lifetime.
                Me.GetCustomersCCDatesByStateListByDateOperationCompleted = AddressOf Me.OnGetCustomersCCDatesByStateListByDateOperationCompleted
            End If
            ' Uses the same six-element argument array as the blocking form, so both forms send
            ' the same request.
            Me.InvokeAsync("GetCustomersCCDatesByStateListByDate", New Object() {Password, StateList, StartDate, StartDateSpecified, EndDate, EndDateSpecified}, Me.GetCustomersCCDatesByStateListByDateOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetCustomersCCDatesByStateListByDateOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetCustomersCCDatesByStateListByDateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised on the context that started the call, so a UI handler can touch controls
                ' directly.
                RaiseEvent GetCustomersCCDatesByStateListByDateCompleted(Me, New GetCustomersCCDatesByStateListByDateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICCService/UpdateATMCustomer", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub UpdateATMCustomer(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal Password As String, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal ATMCustomer As wsATMCustomer, ByRef UpdateATMCustomerResult As Boolean, <System.Xml.Serialization.XmlIgnoreAttribute()> ByRef UpdateATMCustomerResultSpecified As Boolean)
            ' The whole wsATMCustomer object is serialized into the request; Nothing is sent as a
            ' nil element because the parameter is nullable.
            Dim results() As Object = Me.Invoke("UpdateATMCustomer", New Object() {Password, ATMCustomer})
            ' The outcome comes back through UpdateATMCustomerResult rather than a return value.
            UpdateATMCustomerResult = CType(results(0),Boolean)
            ' When UpdateATMCustomerResultSpecified is False the reply carried no result element,
            ' so a False UpdateATMCustomerResult does not by itself show that the update was
            ' refused.
            UpdateATMCustomerResultSpecified = CType(results(1),Boolean)
        End Sub
        
        '''<remarks/>
        Public Function BeginUpdateATMCustomer(ByVal Password As String, ByVal ATMCustomer As wsATMCustomer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Sends the same two values as the blocking call; the two outputs are collected later
            ' by EndUpdateATMCustomer.
            Return Me.BeginInvoke("UpdateATMCustomer", New Object() {Password, ATMCustomer}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Sub EndUpdateATMCustomer(ByVal asyncResult As System.IAsyncResult, ByRef UpdateATMCustomerResult As Boolean, ByRef UpdateATMCustomerResultSpecified As Boolean)
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Element 0 is the update result and element 1 its Specified flag, in the same order
            ' as the blocking form.
            UpdateATMCustomerResult = CType(results(0),Boolean)
            UpdateATMCustomerResultSpecified = CType(results(1),Boolean)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub UpdateATMCustomerAsync(ByVal Password As String, ByVal ATMCustomer As wsATMCustomer)
            ' Short overload with a Nothing state, forwarding to the full UpdateATMCustomerAsync.
            Me.UpdateATMCustomerAsync(Password, ATMCustomer, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub UpdateATMCustomerAsync(ByVal Password As String, ByVal ATMCustomer As wsATMCustomer, ByVal userState As Object)
            If (Me.UpdateATMCustomerOperationCompleted Is Nothing) Then
                ' Lazy delegate set-up, matching every other Async operation in this class.
                Me.UpdateATMCustomerOperationCompleted = AddressOf Me.OnUpdateATMCustomerOperationCompleted
            End If
            ' The outcome arrives later in UpdateATMCustomerCompleted, where Results holds the
            ' Boolean result and its flag.
            Me.InvokeAsync("UpdateATMCustomer", New Object() {Password, ATMCustomer}, Me.UpdateATMCustomerOperationCompleted, userState)
        End Sub
        
        Private Sub OnUpdateATMCustomerOperationCompleted(ByVal arg As Object)
            If (Not (Me.UpdateATMCustomerCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A handler should check Error and Cancelled before reading the update outcome
                ' from UpdateATMCustomerCompletedEventArgs.
                RaiseEvent UpdateATMCustomerCompleted(Me, New UpdateATMCustomerCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
