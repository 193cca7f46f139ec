' Queries a remote SOAP service for lists of wsATMTransaction records, voided or unprocessed ones,
' filtered by dates, a state list, a customer ID or a batch date, through the
' SoapHttpClientProtocol base class. Each operation comes in three calling styles that all send
' the same ordered argument array under the same operation name: a blocking call, a Begin/End
' pair, and an event-driven Async call. The Begin/End and Async forms carry no serialization
' attributes of their own. The base class finds the attributed blocking method by the name string
' and uses that method's metadata. Each Async operation keeps one completion delegate, created on
' first use, which turns the base class callback into the matching Completed event.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace CreditCardFunctions
    
    Partial Public Class CCService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' The action string is sent as the SOAPAction header and must match the service's
        ''' operation exactly. Literal with Wrapped makes the request body a single element named
        ''' after the method in the request namespace, holding one child per non-ignored parameter
        ''' in declaration order. The StateList items are qualified with the arrays namespace given
        ''' here.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICCService/GetTransactionsVoidedBetweenDatesByStateList", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTransactionsVoidedBetweenDatesByStateList(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal Password As String, ByVal StartDate As Date, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal StartDateSpecified As Boolean, ByVal EndDate As Date, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal EndDateSpecified As Boolean, <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true), System.Xml.Serialization.XmlArrayItemAttribute(Namespace:="http://schemas.microsoft.com/2003/10/Serialization/Arrays")> ByVal StateList() As String) As <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true), System.Xml.Serialization.XmlArrayItemAttribute(Namespace:="http://schemas.datacontract.org/2004/07/SecureService")> wsATMTransaction()
            ' Invoke binds this array to the method's parameters by position, so its order must
            ' equal the declared order. The Specified flags are XML-ignored and are never sent
            ' themselves; a False flag leaves its paired date out, so StartDate = #1/1/2020# with
            ' StartDateSpecified = False sends no start date at all. SOAP faults and transport
            ' failures are thrown from here rather than returned.
            Dim results() As Object = Me.Invoke("GetTransactionsVoidedBetweenDatesByStateList", New Object() {Password, StartDate, StartDateSpecified, EndDate, EndDateSpecified, StateList})
            ' results(0) holds the deserialized return value. Because the response array is
            ' nullable, a nil element comes back as Nothing rather than an empty array, so callers
            ' must test for Nothing as well as for Length = 0.
            Return CType(results(0),wsATMTransaction())
        End Function
        
        ''' <summary>
        ''' Starts the same request without blocking and returns at once. The name string must match
        ''' the attributed method above, because that method's attributes, not this one's, drive
        ''' serialization. The callback runs when the response arrives and should pass the
        ''' IAsyncResult it receives to the End method.
        ''' </summary>
        Public Function BeginGetTransactionsVoidedBetweenDatesByStateList(ByVal Password As String, ByVal StartDate As Date, ByVal StartDateSpecified As Boolean, ByVal EndDate As Date, ByVal EndDateSpecified As Boolean, ByVal StateList() As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetTransactionsVoidedBetweenDatesByStateList", New Object() {Password, StartDate, StartDateSpecified, EndDate, EndDateSpecified, StateList}, callback, asyncState)
        End Function
        
        Public Function EndGetTransactionsVoidedBetweenDatesByStateList(ByVal asyncResult As System.IAsyncResult) As wsATMTransaction()
            ' EndInvoke waits if the response has not yet arrived, and it rethrows any fault or
            ' transport error from the call. It needs the IAsyncResult returned by the matching
            ' Begin call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),wsATMTransaction())
        End Function
        
        ''' <summary>
        ''' Forwards a Nothing userState, so a Completed handler cannot tell this call apart from
        ''' other pending calls of the same operation by its state.
        ''' </summary>
        Public Overloads Sub GetTransactionsVoidedBetweenDatesByStateListAsync(ByVal Password As String, ByVal StartDate As Date, ByVal StartDateSpecified As Boolean, ByVal EndDate As Date, ByVal EndDateSpecified As Boolean, ByVal StateList() As String)
            Me.GetTransactionsVoidedBetweenDatesByStateListAsync(Password, StartDate, StartDateSpecified, EndDate, EndDateSpecified, StateList, Nothing)
        End Sub
        
        Public Overloads Sub GetTransactionsVoidedBetweenDatesByStateListAsync(ByVal Password As String, ByVal StartDate As Date, ByVal StartDateSpecified As Boolean, ByVal EndDate As Date, ByVal EndDateSpecified As Boolean, ByVal StateList() As String, ByVal userState As Object)
            ' The completion delegate is created on first use and kept in the field, so every
            ' later Async call of this operation reuses the same delegate instead of building a
            ' new one.
            If (Me.GetTransactionsVoidedBetweenDatesByStateListOperationCompleted Is Nothing) Then
                Me.GetTransactionsVoidedBetweenDatesByStateListOperationCompleted = AddressOf Me.OnGetTransactionsVoidedBetweenDatesByStateListOperationCompleted
            End If
            ' InvokeAsync returns immediately. When the call ends, the base class runs the
            ' delegate above through the synchronization context captured at this point, so in a
            ' UI application the Completed event is raised on the thread that started the call.
            ' userState also identifies this call to CancelAsync.
            Me.InvokeAsync("GetTransactionsVoidedBetweenDatesByStateList", New Object() {Password, StartDate, StartDateSpecified, EndDate, EndDateSpecified, StateList}, Me.GetTransactionsVoidedBetweenDatesByStateListOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetTransactionsVoidedBetweenDatesByStateListOperationCompleted(ByVal arg As Object)
            ' GetTransactionsVoidedBetweenDatesByStateListCompletedEvent is the hidden backing
            ' field that Visual Basic creates for the event, and it is Nothing while no handler is
            ' attached. In that case no event args are built, and the result and any error are
            ' discarded.
            If (Not (Me.GetTransactionsVoidedBetweenDatesByStateListCompletedEvent) Is Nothing) Then
                ' The cast holds because InvokeAsync hands its callback an
                ' InvokeCompletedEventArgs.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are passed on unchanged. A handler
                ' should check Error and Cancelled first, since a transaction array is only there
                ' on success.
                RaiseEvent GetTransactionsVoidedBetweenDatesByStateListCompleted(Me, New GetTransactionsVoidedBetweenDatesByStateListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same operation shape as the state-list variant but without StateList, so the wrapped
        ''' request has only the password and the two optional dates.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICCService/GetTransactionsVoidedBetweenDates", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTransactionsVoidedBetweenDates(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal Password As String, ByVal StartDate As Date, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal StartDateSpecified As Boolean, ByVal EndDate As Date, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal EndDateSpecified As Boolean) As <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true), System.Xml.Serialization.XmlArrayItemAttribute(Namespace:="http://schemas.datacontract.org/2004/07/SecureService")> wsATMTransaction()
            ' When both Specified flags are False, only the password is serialized and the service
            ' receives no date range.
            Dim results() As Object = Me.Invoke("GetTransactionsVoidedBetweenDates", New Object() {Password, StartDate, StartDateSpecified, EndDate, EndDateSpecified})
            Return CType(results(0),wsATMTransaction())
        End Function
        
        ''' <summary>
        ''' callback and asyncState are not part of the request; only the five values in the array
        ''' are serialized.
        ''' </summary>
        Public Function BeginGetTransactionsVoidedBetweenDates(ByVal Password As String, ByVal StartDate As Date, ByVal StartDateSpecified As Boolean, ByVal EndDate As Date, ByVal EndDateSpecified As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetTransactionsVoidedBetweenDates", New Object() {Password, StartDate, StartDateSpecified, EndDate, EndDateSpecified}, callback, asyncState)
        End Function
        
        Public Function EndGetTransactionsVoidedBetweenDates(ByVal asyncResult As System.IAsyncResult) As wsATMTransaction()
            ' Must receive the IAsyncResult from BeginGetTransactionsVoidedBetweenDates, and it
            ' blocks until that call has finished.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' A nil array from the service becomes Nothing here, as in the blocking call.
            Return CType(results(0),wsATMTransaction())
        End Function
        
        Public Overloads Sub GetTransactionsVoidedBetweenDatesAsync(ByVal Password As String, ByVal StartDate As Date, ByVal StartDateSpecified As Boolean, ByVal EndDate As Date, ByVal EndDateSpecified As Boolean)
            ' Forwards with userState Nothing to the overload below, which does the work.
            Me.GetTransactionsVoidedBetweenDatesAsync(Password, StartDate, StartDateSpecified, EndDate, EndDateSpecified, Nothing)
        End Sub
        
        Public Overloads Sub GetTransactionsVoidedBetweenDatesAsync(ByVal Password As String, ByVal StartDate As Date, ByVal StartDateSpecified As Boolean, ByVal EndDate As Date, ByVal EndDateSpecified As Boolean, ByVal userState As Object)
            ' Each operation has its own completion field, so this delegate only ever routes to
            ' this operation's handler and event.
            If (Me.GetTransactionsVoidedBetweenDatesOperationCompleted Is Nothing) Then
                Me.GetTransactionsVoidedBetweenDatesOperationCompleted = AddressOf Me.OnGetTransactionsVoidedBetweenDatesOperationCompleted
            End If
            ' The array must stay in the same order as the blocking call's, because both are bound
            ' to the same parameter metadata by the operation name.
            Me.InvokeAsync("GetTransactionsVoidedBetweenDates", New Object() {Password, StartDate, StartDateSpecified, EndDate, EndDateSpecified}, Me.GetTransactionsVoidedBetweenDatesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetTransactionsVoidedBetweenDatesOperationCompleted(ByVal arg As Object)
            ' The check reads the event's backing field; without a handler the finished call
            ' produces no visible result.
            If (Not (Me.GetTransactionsVoidedBetweenDatesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event args type is specific to this operation, but it carries the same four
                ' values taken from invokeArgs.
                RaiseEvent GetTransactionsVoidedBetweenDatesCompleted(Me, New GetTransactionsVoidedBetweenDatesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' CustomerID is a value type, so it has a CustomerIDSpecified companion flag. The password
        ''' remains a nullable reference element that is always written.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICCService/GetTransactionsVoidedForCustomerID", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTransactionsVoidedForCustomerID(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal Password As String, ByVal CustomerID As Integer, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal CustomerIDSpecified As Boolean) As <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true), System.Xml.Serialization.XmlArrayItemAttribute(Namespace:="http://schemas.datacontract.org/2004/07/SecureService")> wsATMTransaction()
            ' CustomerID = 0 with CustomerIDSpecified = False sends no customer element. The same
            ' 0 with the flag True sends an explicit 0, because the flag, not the value, decides
            ' whether the element is present.
            Dim results() As Object = Me.Invoke("GetTransactionsVoidedForCustomerID", New Object() {Password, CustomerID, CustomerIDSpecified})
            ' The cast yields Nothing when the response element is nil.
            Return CType(results(0),wsATMTransaction())
        End Function
        
        Public Function BeginGetTransactionsVoidedForCustomerID(ByVal Password As String, ByVal CustomerID As Integer, ByVal CustomerIDSpecified As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The three request values keep the declared order, with the flag directly after the
            ' ID it governs.
            Return Me.BeginInvoke("GetTransactionsVoidedForCustomerID", New Object() {Password, CustomerID, CustomerIDSpecified}, callback, asyncState)
        End Function
        
        Public Function EndGetTransactionsVoidedForCustomerID(ByVal asyncResult As System.IAsyncResult) As wsATMTransaction()
            ' EndInvoke rethrows here any error raised while the request was in flight.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),wsATMTransaction())
        End Function
        
        Public Overloads Sub GetTransactionsVoidedForCustomerIDAsync(ByVal Password As String, ByVal CustomerID As Integer, ByVal CustomerIDSpecified As Boolean)
            ' Forwards with userState Nothing.
            Me.GetTransactionsVoidedForCustomerIDAsync(Password, CustomerID, CustomerIDSpecified, Nothing)
        End Sub
        
        Public Overloads Sub GetTransactionsVoidedForCustomerIDAsync(ByVal Password As String, ByVal CustomerID As Integer, ByVal CustomerIDSpecified As Boolean, ByVal userState As Object)
            ' The field is assigned once and then reused by every later call to this operation.
            If (Me.GetTransactionsVoidedForCustomerIDOperationCompleted Is Nothing) Then
                Me.GetTransactionsVoidedForCustomerIDOperationCompleted = AddressOf Me.OnGetTransactionsVoidedForCustomerIDOperationCompleted
            End If
            ' InvokeAsync returns before the response arrives, and the result is delivered only
            ' through the Completed event.
            Me.InvokeAsync("GetTransactionsVoidedForCustomerID", New Object() {Password, CustomerID, CustomerIDSpecified}, Me.GetTransactionsVoidedForCustomerIDOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetTransactionsVoidedForCustomerIDOperationCompleted(ByVal arg As Object)
            ' If no handler is attached, the completion is ignored.
            If (Not (Me.GetTransactionsVoidedForCustomerIDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Builds the operation-specific event args from the base class results and raises
                ' the event with this proxy as sender.
                RaiseEvent GetTransactionsVoidedForCustomerIDCompleted(Me, New GetTransactionsVoidedForCustomerIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Combines the customer filter with the date range. With three independent Specified flags
        ''' there are 2 x 2 x 2 = 8 possible combinations of present and absent values, and each is
        ''' sent exactly as chosen.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICCService/GetTransactionsVoidedForCustomerIDBetweenDates", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTransactionsVoidedForCustomerIDBetweenDates(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal Password As String, ByVal CustomerID As Integer, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal CustomerIDSpecified As Boolean, ByVal StartDate As Date, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal StartDateSpecified As Boolean, ByVal EndDate As Date, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal EndDateSpecified As Boolean) As <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true), System.Xml.Serialization.XmlArrayItemAttribute(Namespace:="http://schemas.datacontract.org/2004/07/SecureService")> wsATMTransaction()
            ' The seven values run Password, CustomerID, its flag, StartDate, its flag, EndDate,
            ' its flag, and each flag directly follows the value it governs as in the declared
            ' parameters.
            Dim results() As Object = Me.Invoke("GetTransactionsVoidedForCustomerIDBetweenDates", New Object() {Password, CustomerID, CustomerIDSpecified, StartDate, StartDateSpecified, EndDate, EndDateSpecified})
            ' The return value is read from results(0) and cast to wsATMTransaction(), which gives
            ' Nothing for a nil response.
            Return CType(results(0),wsATMTransaction())
        End Function
        
        Public Function BeginGetTransactionsVoidedForCustomerIDBetweenDates(ByVal Password As String, ByVal CustomerID As Integer, ByVal CustomerIDSpecified As Boolean, ByVal StartDate As Date, ByVal StartDateSpecified As Boolean, ByVal EndDate As Date, ByVal EndDateSpecified As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The same seven-value array as the blocking call, plus the callback and state that
            ' steer only how the result is delivered.
            Return Me.BeginInvoke("GetTransactionsVoidedForCustomerIDBetweenDates", New Object() {Password, CustomerID, CustomerIDSpecified, StartDate, StartDateSpecified, EndDate, EndDateSpecified}, callback, asyncState)
        End Function
        
        Public Function EndGetTransactionsVoidedForCustomerIDBetweenDates(ByVal asyncResult As System.IAsyncResult) As wsATMTransaction()
            ' Pairs only with the IAsyncResult from
            ' BeginGetTransactionsVoidedForCustomerIDBetweenDates.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),wsATMTransaction())
        End Function
        
        Public Overloads Sub GetTransactionsVoidedForCustomerIDBetweenDatesAsync(ByVal Password As String, ByVal CustomerID As Integer, ByVal CustomerIDSpecified As Boolean, ByVal StartDate As Date, ByVal StartDateSpecified As Boolean, ByVal EndDate As Date, ByVal EndDateSpecified As Boolean)
            ' Forwards with userState Nothing to the full overload.
            Me.GetTransactionsVoidedForCustomerIDBetweenDatesAsync(Password, CustomerID, CustomerIDSpecified, StartDate, StartDateSpecified, EndDate, EndDateSpecified, Nothing)
        End Sub
        
        Public Overloads Sub GetTransactionsVoidedForCustomerIDBetweenDatesAsync(ByVal Password As String, ByVal CustomerID As Integer, ByVal CustomerIDSpecified As Boolean, ByVal StartDate As Date, ByVal StartDateSpecified As Boolean, ByVal EndDate As Date, ByVal EndDateSpecified As Boolean, ByVal userState As Object)
            ' Creates the completion delegate on the first call and keeps it in the field for all
            ' later calls.
            If (Me.GetTransactionsVoidedForCustomerIDBetweenDatesOperationCompleted Is Nothing) Then
                Me.GetTransactionsVoidedForCustomerIDBetweenDatesOperationCompleted = AddressOf Me.OnGetTransactionsVoidedForCustomerIDBetweenDatesOperationCompleted
            End If
            ' The base class delivers completion through the delegate stored above, on the context
            ' captured when this call starts.
            Me.InvokeAsync("GetTransactionsVoidedForCustomerIDBetweenDates", New Object() {Password, CustomerID, CustomerIDSpecified, StartDate, StartDateSpecified, EndDate, EndDateSpecified}, Me.GetTransactionsVoidedForCustomerIDBetweenDatesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetTransactionsVoidedForCustomerIDBetweenDatesOperationCompleted(ByVal arg As Object)
            ' Nothing is raised unless at least one handler is attached.
            If (Not (Me.GetTransactionsVoidedForCustomerIDBetweenDatesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A cancelled or failed call still raises the event, with Cancelled or Error set
                ' instead of a result.
                RaiseEvent GetTransactionsVoidedForCustomerIDBetweenDatesCompleted(Me, New GetTransactionsVoidedForCustomerIDBetweenDatesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes only the password. With IsNullable set, a Nothing password is sent as an explicit
        ''' nil element rather than omitted.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICCService/GetTransactionsACHUnprocessed", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTransactionsACHUnprocessed(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal Password As String) As <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true), System.Xml.Serialization.XmlArrayItemAttribute(Namespace:="http://schemas.datacontract.org/2004/07/SecureService")> wsATMTransaction()
            ' The argument array holds just the password, so the whole request is that one element
            ' inside the wrapper.
            Dim results() As Object = Me.Invoke("GetTransactionsACHUnprocessed", New Object() {Password})
            ' The service can return a nil array, which reaches the caller as Nothing.
            Return CType(results(0),wsATMTransaction())
        End Function
        
        Public Function BeginGetTransactionsACHUnprocessed(ByVal Password As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The Begin form ignores this method's lack of attributes and takes its metadata from
            ' GetTransactionsACHUnprocessed through the name string.
            Return Me.BeginInvoke("GetTransactionsACHUnprocessed", New Object() {Password}, callback, asyncState)
        End Function
        
        Public Function EndGetTransactionsACHUnprocessed(ByVal asyncResult As System.IAsyncResult) As wsATMTransaction()
            ' Blocks until the response arrives, then returns the array or rethrows the call's
            ' error.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),wsATMTransaction())
        End Function
        
        Public Overloads Sub GetTransactionsACHUnprocessedAsync(ByVal Password As String)
            ' Forwards with userState Nothing.
            Me.GetTransactionsACHUnprocessedAsync(Password, Nothing)
        End Sub
        
        Public Overloads Sub GetTransactionsACHUnprocessedAsync(ByVal Password As String, ByVal userState As Object)
            ' Lazily stores the completion delegate for this operation only.
            If (Me.GetTransactionsACHUnprocessedOperationCompleted Is Nothing) Then
                Me.GetTransactionsACHUnprocessedOperationCompleted = AddressOf Me.OnGetTransactionsACHUnprocessedOperationCompleted
            End If
            ' Returns immediately, and the outcome arrives later through
            ' GetTransactionsACHUnprocessedCompleted.
            Me.InvokeAsync("GetTransactionsACHUnprocessed", New Object() {Password}, Me.GetTransactionsACHUnprocessedOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetTransactionsACHUnprocessedOperationCompleted(ByVal arg As Object)
            ' No handler means no event args are built and the outcome is discarded.
            If (Not (Me.GetTransactionsACHUnprocessedCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the base class results on unchanged in this operation's event args.
                RaiseEvent GetTransactionsACHUnprocessedCompleted(Me, New GetTransactionsACHUnprocessedCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same request shape as GetTransactionsACHUnprocessed, with only the password, but bound
        ''' to a different action and operation name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICCService/GetTransactionsArgentCheckUnprocessed", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTransactionsArgentCheckUnprocessed(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal Password As String) As <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true), System.Xml.Serialization.XmlArrayItemAttribute(Namespace:="http://schemas.datacontract.org/2004/07/SecureService")> wsATMTransaction()
            ' The operation name must match the method name exactly, or Invoke cannot find this
            ' method's metadata.
            Dim results() As Object = Me.Invoke("GetTransactionsArgentCheckUnprocessed", New Object() {Password})
            ' The cast yields Nothing when the response holds a nil array.
            Return CType(results(0),wsATMTransaction())
        End Function
        
        Public Function BeginGetTransactionsArgentCheckUnprocessed(ByVal Password As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Sends the same single-value array without blocking.
            Return Me.BeginInvoke("GetTransactionsArgentCheckUnprocessed", New Object() {Password}, callback, asyncState)
        End Function
        
        Public Function EndGetTransactionsArgentCheckUnprocessed(ByVal asyncResult As System.IAsyncResult) As wsATMTransaction()
            ' Rethrows the error from the asynchronous call, if there was one, before the cast.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),wsATMTransaction())
        End Function
        
        Public Overloads Sub GetTransactionsArgentCheckUnprocessedAsync(ByVal Password As String)
            ' Forwards with userState Nothing.
            Me.GetTransactionsArgentCheckUnprocessedAsync(Password, Nothing)
        End Sub
        
        Public Overloads Sub GetTransactionsArgentCheckUnprocessedAsync(ByVal Password As String, ByVal userState As Object)
            ' Creates the delegate once and reuses it afterwards.
            If (Me.GetTransactionsArgentCheckUnprocessedOperationCompleted Is Nothing) Then
                Me.GetTransactionsArgentCheckUnprocessedOperationCompleted = AddressOf Me.OnGetTransactionsArgentCheckUnprocessedOperationCompleted
            End If
            ' The Completed event is raised on the context captured at this call.
            Me.InvokeAsync("GetTransactionsArgentCheckUnprocessed", New Object() {Password}, Me.GetTransactionsArgentCheckUnprocessedOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetTransactionsArgentCheckUnprocessedOperationCompleted(ByVal arg As Object)
            ' The handler check reads the event's backing field directly.
            If (Not (Me.GetTransactionsArgentCheckUnprocessedCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises GetTransactionsArgentCheckUnprocessedCompleted with the four values taken
                ' from the base class args.
                RaiseEvent GetTransactionsArgentCheckUnprocessedCompleted(Me, New GetTransactionsArgentCheckUnprocessedCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Adds the two optional dates to the unprocessed query. Each date goes out only when its
        ''' Specified flag is True.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICCService/GetTransactionsACHUnprocessedBetweenDates", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTransactionsACHUnprocessedBetweenDates(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal Password As String, ByVal StartDate As Date, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal StartDateSpecified As Boolean, ByVal EndDate As Date, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal EndDateSpecified As Boolean) As <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true), System.Xml.Serialization.XmlArrayItemAttribute(Namespace:="http://schemas.datacontract.org/2004/07/SecureService")> wsATMTransaction()
            ' Setting StartDateSpecified = True but EndDateSpecified = False sends an open-ended
            ' range with only a start date.
            Dim results() As Object = Me.Invoke("GetTransactionsACHUnprocessedBetweenDates", New Object() {Password, StartDate, StartDateSpecified, EndDate, EndDateSpecified})
            ' The result is cast from results(0), as in every blocking call here.
            Return CType(results(0),wsATMTransaction())
        End Function
        
        Public Function BeginGetTransactionsACHUnprocessedBetweenDates(ByVal Password As String, ByVal StartDate As Date, ByVal StartDateSpecified As Boolean, ByVal EndDate As Date, ByVal EndDateSpecified As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Reuses the blocking method's metadata through the name string. callback and
            ' asyncState are not serialized.
            Return Me.BeginInvoke("GetTransactionsACHUnprocessedBetweenDates", New Object() {Password, StartDate, StartDateSpecified, EndDate, EndDateSpecified}, callback, asyncState)
        End Function
        
        Public Function EndGetTransactionsACHUnprocessedBetweenDates(ByVal asyncResult As System.IAsyncResult) As wsATMTransaction()
            ' Must receive the IAsyncResult from the matching Begin call, and waits for it to
            ' finish.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),wsATMTransaction())
        End Function
        
        Public Overloads Sub GetTransactionsACHUnprocessedBetweenDatesAsync(ByVal Password As String, ByVal StartDate As Date, ByVal StartDateSpecified As Boolean, ByVal EndDate As Date, ByVal EndDateSpecified As Boolean)
            ' Forwards with userState Nothing.
            Me.GetTransactionsACHUnprocessedBetweenDatesAsync(Password, StartDate, StartDateSpecified, EndDate, EndDateSpecified, Nothing)
        End Sub
        
        Public Overloads Sub GetTransactionsACHUnprocessedBetweenDatesAsync(ByVal Password As String, ByVal StartDate As Date, ByVal StartDateSpecified As Boolean, ByVal EndDate As Date, ByVal EndDateSpecified As Boolean, ByVal userState As Object)
            ' The first call creates the completion delegate, and later calls reuse it.
            If (Me.GetTransactionsACHUnprocessedBetweenDatesOperationCompleted Is Nothing) Then
                Me.GetTransactionsACHUnprocessedBetweenDatesOperationCompleted = AddressOf Me.OnGetTransactionsACHUnprocessedBetweenDatesOperationCompleted
            End If
            ' The array order must match the blocking call, because both bind to the same
            ' parameter list.
            Me.InvokeAsync("GetTransactionsACHUnprocessedBetweenDates", New Object() {Password, StartDate, StartDateSpecified, EndDate, EndDateSpecified}, Me.GetTransactionsACHUnprocessedBetweenDatesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetTransactionsACHUnprocessedBetweenDatesOperationCompleted(ByVal arg As Object)
            ' Skips building event args when no handler is attached.
            If (Not (Me.GetTransactionsACHUnprocessedBetweenDatesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' On success Results(0) holds the transaction array that a handler reads.
                RaiseEvent GetTransactionsACHUnprocessedBetweenDatesCompleted(Me, New GetTransactionsACHUnprocessedBetweenDatesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The action text is split across two lines with &amp; _. The pieces join with no gap, so
        ''' any added space would change the action header that is sent.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICCService/GetTransactionsArgentCheckUnprocessedBetw"& _ 
            "eenDates", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTransactionsArgentCheckUnprocessedBetweenDates(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal Password As String, ByVal StartDate As Date, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal StartDateSpecified As Boolean, ByVal EndDate As Date, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal EndDateSpecified As Boolean) As <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true), System.Xml.Serialization.XmlArrayItemAttribute(Namespace:="http://schemas.datacontract.org/2004/07/SecureService")> wsATMTransaction()
            ' Unlike the attribute text, the operation name here is one unbroken literal and must
            ' equal the method name for Invoke to find its metadata.
            Dim results() As Object = Me.Invoke("GetTransactionsArgentCheckUnprocessedBetweenDates", New Object() {Password, StartDate, StartDateSpecified, EndDate, EndDateSpecified})
            ' A nil response array is returned as Nothing.
            Return CType(results(0),wsATMTransaction())
        End Function
        
        Public Function BeginGetTransactionsArgentCheckUnprocessedBetweenDates(ByVal Password As String, ByVal StartDate As Date, ByVal StartDateSpecified As Boolean, ByVal EndDate As Date, ByVal EndDateSpecified As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The five values go out in declared order, with each date followed by its Specified
            ' flag.
            Return Me.BeginInvoke("GetTransactionsArgentCheckUnprocessedBetweenDates", New Object() {Password, StartDate, StartDateSpecified, EndDate, EndDateSpecified}, callback, asyncState)
        End Function
        
        Public Function EndGetTransactionsArgentCheckUnprocessedBetweenDates(ByVal asyncResult As System.IAsyncResult) As wsATMTransaction()
            ' Blocks until the call finishes and rethrows any failure from it.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),wsATMTransaction())
        End Function
        
        Public Overloads Sub GetTransactionsArgentCheckUnprocessedBetweenDatesAsync(ByVal Password As String, ByVal StartDate As Date, ByVal StartDateSpecified As Boolean, ByVal EndDate As Date, ByVal EndDateSpecified As Boolean)
            ' Forwards with userState Nothing.
            Me.GetTransactionsArgentCheckUnprocessedBetweenDatesAsync(Password, StartDate, StartDateSpecified, EndDate, EndDateSpecified, Nothing)
        End Sub
        
        Public Overloads Sub GetTransactionsArgentCheckUnprocessedBetweenDatesAsync(ByVal Password As String, ByVal StartDate As Date, ByVal StartDateSpecified As Boolean, ByVal EndDate As Date, ByVal EndDateSpecified As Boolean, ByVal userState As Object)
            ' Stores this operation's completion delegate on first use.
            If (Me.GetTransactionsArgentCheckUnprocessedBetweenDatesOperationCompleted Is Nothing) Then
                Me.GetTransactionsArgentCheckUnprocessedBetweenDatesOperationCompleted = AddressOf Me.OnGetTransactionsArgentCheckUnprocessedBetweenDatesOperationCompleted
            End If
            ' Returns at once, and the event carries the outcome later.
            Me.InvokeAsync("GetTransactionsArgentCheckUnprocessedBetweenDates", New Object() {Password, StartDate, StartDateSpecified, EndDate, EndDateSpecified}, Me.GetTransactionsArgentCheckUnprocessedBetweenDatesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetTransactionsArgentCheckUnprocessedBetweenDatesOperationCompleted(ByVal arg As Object)
            ' If no handler is attached, the completion is ignored.
            If (Not (Me.GetTransactionsArgentCheckUnprocessedBetweenDatesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the base class results in this operation's event args and raises the event
                ' with this proxy as sender.
                RaiseEvent GetTransactionsArgentCheckUnprocessedBetweenDatesCompleted(Me, New GetTransactionsArgentCheckUnprocessedBetweenDatesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The batch date is optional through ACHBatchDateSpecified. With the flag True and an
        ''' unset Date, the default of 1/1/0001 00:00 is sent as a real value.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICCService/GetTransactionsACHBatchDate", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTransactionsACHBatchDate(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal Password As String, ByVal ACHBatchDate As Date, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal ACHBatchDateSpecified As Boolean) As <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true), System.Xml.Serialization.XmlArrayItemAttribute(Namespace:="http://schemas.datacontract.org/2004/07/SecureService")> wsATMTransaction()
            ' Three values in declared order, with the flag right after the date it controls.
            Dim results() As Object = Me.Invoke("GetTransactionsACHBatchDate", New Object() {Password, ACHBatchDate, ACHBatchDateSpecified})
            ' The cast yields Nothing when the service returns a nil array.
            Return CType(results(0),wsATMTransaction())
        End Function
        
        Public Function BeginGetTransactionsACHBatchDate(ByVal Password As String, ByVal ACHBatchDate As Date, ByVal ACHBatchDateSpecified As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begins the same three-value request without blocking. Its metadata comes from
            ' GetTransactionsACHBatchDate through the name string.
            Return Me.BeginInvoke("GetTransactionsACHBatchDate", New Object() {Password, ACHBatchDate, ACHBatchDateSpecified}, callback, asyncState)
        End Function
        
        Public Function EndGetTransactionsACHBatchDate(ByVal asyncResult As System.IAsyncResult) As wsATMTransaction()
            ' Waits for the asynchronous call and rethrows its error, if any, before the cast.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),wsATMTransaction())
        End Function
        
        Public Overloads Sub GetTransactionsACHBatchDateAsync(ByVal Password As String, ByVal ACHBatchDate As Date, ByVal ACHBatchDateSpecified As Boolean)
            ' Forwards with userState Nothing to the overload that also takes userState and starts
            ' the call.
            Me.GetTransactionsACHBatchDateAsync(Password, ACHBatchDate, ACHBatchDateSpecified, Nothing)
        End Sub
        
    End Class
    
End Namespace
