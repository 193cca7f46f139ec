' Client-side SOAP proxy operations that fetch arrays of wsATMTransaction records from a remote
' service, filtered by batch date, customer ID, date range or state list, each taking a password
' argument. Each operation comes in up to four forms, and all of them funnel into the base
' SoapHttpClientProtocol machinery. A blocking call goes through Invoke, a Begin/End pair goes
' through BeginInvoke and EndInvoke, and an event-based Async call goes through InvokeAsync. An
' Async call completes in a private On...OperationCompleted handler, which raises the matching
' ...Completed event. The operation name string given to the base methods must match the
' attributed method of that name, because the base class uses it to look up the SOAP action,
' namespaces and parameter serialization. The Async forms keep per-operation completion delegates
' in fields that are filled on first use and then reused.
Namespace CreditCardFunctions

    Partial Public Class CCService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        ''' <summary>
        ''' Starts GetTransactionsACHBatchDate without blocking, and the outcome arrives later
        ''' through the GetTransactionsACHBatchDateCompleted event. A non-null userState is the key
        ''' the base class uses to tell pending calls on this instance apart, so the same non-null
        ''' object must not be reused while a call carrying it is still outstanding.
        ''' </summary>
        Public Overloads Sub GetTransactionsACHBatchDateAsync(ByVal Password As String, ByVal ACHBatchDate As Date, ByVal ACHBatchDateSpecified As Boolean, ByVal userState As Object)
            ' The completion delegate is built once and cached, so later calls hand InvokeAsync
            ' the same delegate instead of allocating a new one each time.
            If (Me.GetTransactionsACHBatchDateOperationCompleted Is Nothing) Then
                Me.GetTransactionsACHBatchDateOperationCompleted = AddressOf Me.OnGetTransactionsACHBatchDateOperationCompleted
            End If
            ' The array order must follow the parameter order of the attributed method named here,
            ' because the base class pairs values with parameters by position. Passing
            ' ACHBatchDateSpecified along lets the serializer decide whether the ACHBatchDate
            ' element is written at all.
            Me.InvokeAsync("GetTransactionsACHBatchDate", New Object() {Password, ACHBatchDate, ACHBatchDateSpecified}, Me.GetTransactionsACHBatchDateOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Called by the base class when InvokeAsync finishes, through the synchronization context
        ''' captured when the call started, so in a UI application the event handlers run on the
        ''' thread that made the call.
        ''' </summary>
        Private Sub OnGetTransactionsACHBatchDateOperationCompleted(ByVal arg As Object)
            ' Tests the event's hidden backing field, so with no subscriber the cast and the
            ' event-args allocation are skipped entirely.
            If (Not (Me.GetTransactionsACHBatchDateCompletedEvent) Is Nothing) Then
                ' The argument carries the raw response array, any exception, the cancellation
                ' flag and the userState passed when the call began.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error, Cancelled and UserState are forwarded unchanged, so a handler has to
                ' check Error and Cancelled before relying on the result.
                RaiseEvent GetTransactionsACHBatchDateCompleted(Me, New GetTransactionsACHBatchDateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Document/literal wrapped binding: all arguments travel inside one request element named
        ''' after the operation, and each child element takes its name from the parameter name.
        ''' Renaming a parameter therefore changes the request XML. A Nothing Password is written as
        ''' an explicit nil element rather than left out. BatchDateSpecified is marked XmlIgnore, so
        ''' it never appears on the wire itself and only tells the serializer whether to emit
        ''' BatchDate.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICCService/GetTransactionsCheckBatchDate", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>
        Public Function GetTransactionsCheckBatchDate(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> ByVal Password As String, ByVal BatchDate As Date, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal BatchDateSpecified As Boolean) As <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=True), System.Xml.Serialization.XmlArrayItemAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/SecureService")> wsATMTransaction()
            ' Blocks the calling thread until the response arrives. A SOAP fault or transport
            ' failure surfaces as an exception from Invoke, so the cast below only runs on
            ' success.
            Dim results() As Object = Me.Invoke("GetTransactionsCheckBatchDate", New Object() {Password, BatchDate, BatchDateSpecified})
            ' Element 0 of the result array is the return value, and later slots would hold ByRef
            ' outputs, of which this operation has none. Because the return array is nullable, a
            ' nil response becomes Nothing, so callers must handle Nothing as well as an empty
            ' array.
            Return CType(results(0), wsATMTransaction())
        End Function

        ''' <summary>
        ''' IAsyncResult pattern: the request is started and control returns at once. The callback,
        ''' if given, runs when the response is ready, and asyncState comes back through
        ''' IAsyncResult.AsyncState.
        ''' </summary>
        Public Function BeginGetTransactionsCheckBatchDate(ByVal Password As String, ByVal BatchDate As Date, ByVal BatchDateSpecified As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The argument array and the operation name must match the synchronous method exactly,
            ' because the same metadata is used to serialize the request.
            Return Me.BeginInvoke("GetTransactionsCheckBatchDate", New Object() {Password, BatchDate, BatchDateSpecified}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Expects the IAsyncResult returned by BeginGetTransactionsCheckBatchDate. It waits if the
        ''' call is still running, and any error from the call is rethrown here rather than at Begin
        ''' time.
        ''' </summary>
        Public Function EndGetTransactionsCheckBatchDate(ByVal asyncResult As System.IAsyncResult) As wsATMTransaction()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same unpacking as the synchronous form: slot 0 holds the return array, which may be
            ' Nothing when the response is nil.
            Return CType(results(0), wsATMTransaction())
        End Function

        ''' <summary>
        ''' Forwards with a Nothing userState, so the Completed event will report UserState as
        ''' Nothing and callers cannot tell these calls apart by state object.
        ''' </summary>
        Public Overloads Sub GetTransactionsCheckBatchDateAsync(ByVal Password As String, ByVal BatchDate As Date, ByVal BatchDateSpecified As Boolean)
            Me.GetTransactionsCheckBatchDateAsync(Password, BatchDate, BatchDateSpecified, Nothing)
        End Sub

        Public Overloads Sub GetTransactionsCheckBatchDateAsync(ByVal Password As String, ByVal BatchDate As Date, ByVal BatchDateSpecified As Boolean, ByVal userState As Object)
            ' Lazy creation keeps one delegate per operation for the lifetime of the proxy
            ' instance.
            If (Me.GetTransactionsCheckBatchDateOperationCompleted Is Nothing) Then
                Me.GetTransactionsCheckBatchDateOperationCompleted = AddressOf Me.OnGetTransactionsCheckBatchDateOperationCompleted
            End If
            ' InvokeAsync returns before the network exchange completes. Results, errors and
            ' cancellation reach the caller only through
            ' OnGetTransactionsCheckBatchDateOperationCompleted and the event it raises.
            Me.InvokeAsync("GetTransactionsCheckBatchDate", New Object() {Password, BatchDate, BatchDateSpecified}, Me.GetTransactionsCheckBatchDateOperationCompleted, userState)
        End Sub

        Private Sub OnGetTransactionsCheckBatchDateOperationCompleted(ByVal arg As Object)
            ' No subscribers means the completed call's outcome, including any error, is silently
            ' dropped.
            If (Not (Me.GetTransactionsCheckBatchDateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event-args type wraps invokeArgs.Results, so its result comes from slot 0 of
                ' that array, just as in the synchronous method.
                RaiseEvent GetTransactionsCheckBatchDateCompleted(Me, New GetTransactionsCheckBatchDateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Same wrapped literal layout as the other operations. CustomerIDSpecified is XmlIgnore
        ''' and decides whether the CustomerID element is sent, which lets a caller omit the ID
        ''' rather than send 0.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICCService/GetTransactionsACHUnprocessedByCustomerID", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>
        Public Function GetTransactionsACHUnprocessedByCustomerID(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> ByVal Password As String, ByVal CustomerID As Integer, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal CustomerIDSpecified As Boolean) As <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=True), System.Xml.Serialization.XmlArrayItemAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/SecureService")> wsATMTransaction()
            ' Argument order is Password, CustomerID, CustomerIDSpecified, matching the method
            ' signature position by position.
            Dim results() As Object = Me.Invoke("GetTransactionsACHUnprocessedByCustomerID", New Object() {Password, CustomerID, CustomerIDSpecified})
            ' A nil result array becomes Nothing here, which is distinct from an empty array
            ' meaning no matching transactions.
            Return CType(results(0), wsATMTransaction())
        End Function

        ''' <summary>
        ''' The caller must keep the returned IAsyncResult and pass it to
        ''' EndGetTransactionsACHUnprocessedByCustomerID to obtain the records or the exception.
        ''' </summary>
        Public Function BeginGetTransactionsACHUnprocessedByCustomerID(ByVal Password As String, ByVal CustomerID As Integer, ByVal CustomerIDSpecified As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetTransactionsACHUnprocessedByCustomerID", New Object() {Password, CustomerID, CustomerIDSpecified}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Waits for completion if needed, then returns the same result the blocking call would
        ''' have produced, or throws its error.
        ''' </summary>
        Public Function EndGetTransactionsACHUnprocessedByCustomerID(ByVal asyncResult As System.IAsyncResult) As wsATMTransaction()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), wsATMTransaction())
        End Function

        ''' <summary>
        ''' Shorthand that supplies Nothing as userState.
        ''' </summary>
        Public Overloads Sub GetTransactionsACHUnprocessedByCustomerIDAsync(ByVal Password As String, ByVal CustomerID As Integer, ByVal CustomerIDSpecified As Boolean)
            Me.GetTransactionsACHUnprocessedByCustomerIDAsync(Password, CustomerID, CustomerIDSpecified, Nothing)
        End Sub

        ''' <summary>
        ''' A non-null userState must be unique among this instance's pending async calls, because
        ''' the base class keys pending operations by it.
        ''' </summary>
        Public Overloads Sub GetTransactionsACHUnprocessedByCustomerIDAsync(ByVal Password As String, ByVal CustomerID As Integer, ByVal CustomerIDSpecified As Boolean, ByVal userState As Object)
            If (Me.GetTransactionsACHUnprocessedByCustomerIDOperationCompleted Is Nothing) Then
                Me.GetTransactionsACHUnprocessedByCustomerIDOperationCompleted = AddressOf Me.OnGetTransactionsACHUnprocessedByCustomerIDOperationCompleted
            End If
            ' The operation name string must stay in step with the attributed method name, or the
            ' base class cannot find the metadata and the call fails.
            Me.InvokeAsync("GetTransactionsACHUnprocessedByCustomerID", New Object() {Password, CustomerID, CustomerIDSpecified}, Me.GetTransactionsACHUnprocessedByCustomerIDOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Runs on the captured synchronization context once the base class has the response or an
        ''' error.
        ''' </summary>
        Private Sub OnGetTransactionsACHUnprocessedByCustomerIDOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetTransactionsACHUnprocessedByCustomerIDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the base results into the operation-specific args type before raising
                ' GetTransactionsACHUnprocessedByCustomerIDCompleted.
                RaiseEvent GetTransactionsACHUnprocessedByCustomerIDCompleted(Me, New GetTransactionsACHUnprocessedByCustomerIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Shares its parameter layout with the ACH variant above, differing only in the operation
        ''' name and SOAP action, so the two must not be swapped when copying code.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICCService/GetTransactionsArgentCheckUnprocessedByCustomerID", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>
        Public Function GetTransactionsArgentCheckUnprocessedByCustomerID(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> ByVal Password As String, ByVal CustomerID As Integer, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal CustomerIDSpecified As Boolean) As <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=True), System.Xml.Serialization.XmlArrayItemAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/SecureService")> wsATMTransaction()
            ' The service decides which records count as unprocessed; this proxy only forwards the
            ' ID and its Specified flag.
            Dim results() As Object = Me.Invoke("GetTransactionsArgentCheckUnprocessedByCustomerID", New Object() {Password, CustomerID, CustomerIDSpecified})
            ' Slot 0 holds the returned array, and it is Nothing when the response element is nil.
            Return CType(results(0), wsATMTransaction())
        End Function

        ''' <summary>
        ''' Starts the request and returns immediately, with completion reported to the optional
        ''' callback.
        ''' </summary>
        Public Function BeginGetTransactionsArgentCheckUnprocessedByCustomerID(ByVal Password As String, ByVal CustomerID As Integer, ByVal CustomerIDSpecified As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetTransactionsArgentCheckUnprocessedByCustomerID", New Object() {Password, CustomerID, CustomerIDSpecified}, callback, asyncState)
        End Function

        ''' <summary>
        ''' The IAsyncResult must come from BeginGetTransactionsArgentCheckUnprocessedByCustomerID
        ''' so that the result slot holds this operation's array.
        ''' </summary>
        Public Function EndGetTransactionsArgentCheckUnprocessedByCustomerID(ByVal asyncResult As System.IAsyncResult) As wsATMTransaction()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), wsATMTransaction())
        End Function

        ''' <summary>
        ''' Passes Nothing as userState, which becomes the UserState seen by event handlers.
        ''' </summary>
        Public Overloads Sub GetTransactionsArgentCheckUnprocessedByCustomerIDAsync(ByVal Password As String, ByVal CustomerID As Integer, ByVal CustomerIDSpecified As Boolean)
            Me.GetTransactionsArgentCheckUnprocessedByCustomerIDAsync(Password, CustomerID, CustomerIDSpecified, Nothing)
        End Sub

        Public Overloads Sub GetTransactionsArgentCheckUnprocessedByCustomerIDAsync(ByVal Password As String, ByVal CustomerID As Integer, ByVal CustomerIDSpecified As Boolean, ByVal userState As Object)
            ' Assigns the handler only once. After that, every Async call of this operation reuses
            ' it.
            If (Me.GetTransactionsArgentCheckUnprocessedByCustomerIDOperationCompleted Is Nothing) Then
                Me.GetTransactionsArgentCheckUnprocessedByCustomerIDOperationCompleted = AddressOf Me.OnGetTransactionsArgentCheckUnprocessedByCustomerIDOperationCompleted
            End If
            ' Sends Password, CustomerID and CustomerIDSpecified in signature order, with
            ' completion routed to the cached delegate.
            Me.InvokeAsync("GetTransactionsArgentCheckUnprocessedByCustomerID", New Object() {Password, CustomerID, CustomerIDSpecified}, Me.GetTransactionsArgentCheckUnprocessedByCustomerIDOperationCompleted, userState)
        End Sub

        Private Sub OnGetTransactionsArgentCheckUnprocessedByCustomerIDOperationCompleted(ByVal arg As Object)
            ' Skipping the event when unsubscribed avoids building args that nothing would read.
            If (Not (Me.GetTransactionsArgentCheckUnprocessedByCustomerIDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetTransactionsArgentCheckUnprocessedByCustomerIDCompleted(Me, New GetTransactionsArgentCheckUnprocessedByCustomerIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Each of the three value parameters has its own XmlIgnore Specified flag, and each flag
        ''' independently controls whether its element is written. For example, with
        ''' CustomerIDSpecified=True, StartDateSpecified=True and EndDateSpecified=False, the
        ''' request carries CustomerID and StartDate but no EndDate element, and how a missing end
        ''' date is treated is decided by the service.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICCService/GetTransactionsArgentCheckUnprocessedByCustomerIDBetweenDates", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>
        Public Function GetTransactionsArgentCheckUnprocessedByCustomerIDBetweenDates(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> ByVal Password As String, ByVal CustomerID As Integer, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal CustomerIDSpecified As Boolean, ByVal StartDate As Date, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal StartDateSpecified As Boolean, ByVal EndDate As Date, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal EndDateSpecified As Boolean) As <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=True), System.Xml.Serialization.XmlArrayItemAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/SecureService")> wsATMTransaction()
            ' The seven values are passed in signature order. Every flag sits directly after the
            ' value it governs, so reordering either the array or the signature breaks the
            ' pairing.
            Dim results() As Object = Me.Invoke("GetTransactionsArgentCheckUnprocessedByCustomerIDBetweenDates", New Object() {Password, CustomerID, CustomerIDSpecified, StartDate, StartDateSpecified, EndDate, EndDateSpecified})
            ' The returned array may be Nothing for a nil response.
            Return CType(results(0), wsATMTransaction())
        End Function

        ''' <summary>
        ''' Takes the same seven arguments as the blocking form, plus the callback and the state
        ''' object returned via AsyncState.
        ''' </summary>
        Public Function BeginGetTransactionsArgentCheckUnprocessedByCustomerIDBetweenDates(ByVal Password As String, ByVal CustomerID As Integer, ByVal CustomerIDSpecified As Boolean, ByVal StartDate As Date, ByVal StartDateSpecified As Boolean, ByVal EndDate As Date, ByVal EndDateSpecified As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetTransactionsArgentCheckUnprocessedByCustomerIDBetweenDates", New Object() {Password, CustomerID, CustomerIDSpecified, StartDate, StartDateSpecified, EndDate, EndDateSpecified}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Rethrows any error from the asynchronous call and otherwise returns slot 0 as the
        ''' transaction array.
        ''' </summary>
        Public Function EndGetTransactionsArgentCheckUnprocessedByCustomerIDBetweenDates(ByVal asyncResult As System.IAsyncResult) As wsATMTransaction()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), wsATMTransaction())
        End Function

        ''' <summary>
        ''' Convenience overload that supplies Nothing as userState.
        ''' </summary>
        Public Overloads Sub GetTransactionsArgentCheckUnprocessedByCustomerIDBetweenDatesAsync(ByVal Password As String, ByVal CustomerID As Integer, ByVal CustomerIDSpecified As Boolean, ByVal StartDate As Date, ByVal StartDateSpecified As Boolean, ByVal EndDate As Date, ByVal EndDateSpecified As Boolean)
            Me.GetTransactionsArgentCheckUnprocessedByCustomerIDBetweenDatesAsync(Password, CustomerID, CustomerIDSpecified, StartDate, StartDateSpecified, EndDate, EndDateSpecified, Nothing)
        End Sub

        ''' <summary>
        ''' A non-null userState must not be shared with another call still pending on this proxy.
        ''' </summary>
        Public Overloads Sub GetTransactionsArgentCheckUnprocessedByCustomerIDBetweenDatesAsync(ByVal Password As String, ByVal CustomerID As Integer, ByVal CustomerIDSpecified As Boolean, ByVal StartDate As Date, ByVal StartDateSpecified As Boolean, ByVal EndDate As Date, ByVal EndDateSpecified As Boolean, ByVal userState As Object)
            If (Me.GetTransactionsArgentCheckUnprocessedByCustomerIDBetweenDatesOperationCompleted Is Nothing) Then
                Me.GetTransactionsArgentCheckUnprocessedByCustomerIDBetweenDatesOperationCompleted = AddressOf Me.OnGetTransactionsArgentCheckUnprocessedByCustomerIDBetweenDatesOperationCompleted
            End If
            ' The operation name, argument order and completion delegate must all belong to this
            ' same operation, or results would be routed to the wrong event.
            Me.InvokeAsync("GetTransactionsArgentCheckUnprocessedByCustomerIDBetweenDates", New Object() {Password, CustomerID, CustomerIDSpecified, StartDate, StartDateSpecified, EndDate, EndDateSpecified}, Me.GetTransactionsArgentCheckUnprocessedByCustomerIDBetweenDatesOperationCompleted, userState)
        End Sub

        Private Sub OnGetTransactionsArgentCheckUnprocessedByCustomerIDBetweenDatesOperationCompleted(ByVal arg As Object)
            ' Raises the event only when a handler is attached.
            If (Not (Me.GetTransactionsArgentCheckUnprocessedByCustomerIDBetweenDatesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetTransactionsArgentCheckUnprocessedByCustomerIDBetweenDatesCompleted(Me, New GetTransactionsArgentCheckUnprocessedByCustomerIDBetweenDatesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Same date-range shape as the Argent check variant, sent under a different SOAP action.
        ''' The flags again decide which of CustomerID, StartDate and EndDate are written.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICCService/GetTransactionsACHUnprocessedByCustomerIDBetweenDates", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>
        Public Function GetTransactionsACHUnprocessedByCustomerIDBetweenDates(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> ByVal Password As String, ByVal CustomerID As Integer, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal CustomerIDSpecified As Boolean, ByVal StartDate As Date, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal StartDateSpecified As Boolean, ByVal EndDate As Date, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal EndDateSpecified As Boolean) As <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=True), System.Xml.Serialization.XmlArrayItemAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/SecureService")> wsATMTransaction()
            ' Blocks until the service replies, and an exception is thrown instead of a result on
            ' fault.
            Dim results() As Object = Me.Invoke("GetTransactionsACHUnprocessedByCustomerIDBetweenDates", New Object() {Password, CustomerID, CustomerIDSpecified, StartDate, StartDateSpecified, EndDate, EndDateSpecified})
            Return CType(results(0), wsATMTransaction())
        End Function

        ''' <summary>
        ''' Starts the call and returns at once. The matching End method yields the array.
        ''' </summary>
        Public Function BeginGetTransactionsACHUnprocessedByCustomerIDBetweenDates(ByVal Password As String, ByVal CustomerID As Integer, ByVal CustomerIDSpecified As Boolean, ByVal StartDate As Date, ByVal StartDateSpecified As Boolean, ByVal EndDate As Date, ByVal EndDateSpecified As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetTransactionsACHUnprocessedByCustomerIDBetweenDates", New Object() {Password, CustomerID, CustomerIDSpecified, StartDate, StartDateSpecified, EndDate, EndDateSpecified}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Pairs with BeginGetTransactionsACHUnprocessedByCustomerIDBetweenDates and unpacks slot 0
        ''' of the response.
        ''' </summary>
        Public Function EndGetTransactionsACHUnprocessedByCustomerIDBetweenDates(ByVal asyncResult As System.IAsyncResult) As wsATMTransaction()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), wsATMTransaction())
        End Function

        Public Overloads Sub GetTransactionsACHUnprocessedByCustomerIDBetweenDatesAsync(ByVal Password As String, ByVal CustomerID As Integer, ByVal CustomerIDSpecified As Boolean, ByVal StartDate As Date, ByVal StartDateSpecified As Boolean, ByVal EndDate As Date, ByVal EndDateSpecified As Boolean)
            Me.GetTransactionsACHUnprocessedByCustomerIDBetweenDatesAsync(Password, CustomerID, CustomerIDSpecified, StartDate, StartDateSpecified, EndDate, EndDateSpecified, Nothing)
        End Sub

        ''' <summary>
        ''' The cached completion delegate is shared by all Async calls of this operation on this
        ''' instance.
        ''' </summary>
        Public Overloads Sub GetTransactionsACHUnprocessedByCustomerIDBetweenDatesAsync(ByVal Password As String, ByVal CustomerID As Integer, ByVal CustomerIDSpecified As Boolean, ByVal StartDate As Date, ByVal StartDateSpecified As Boolean, ByVal EndDate As Date, ByVal EndDateSpecified As Boolean, ByVal userState As Object)
            If (Me.GetTransactionsACHUnprocessedByCustomerIDBetweenDatesOperationCompleted Is Nothing) Then
                Me.GetTransactionsACHUnprocessedByCustomerIDBetweenDatesOperationCompleted = AddressOf Me.OnGetTransactionsACHUnprocessedByCustomerIDBetweenDatesOperationCompleted
            End If
            ' Argument order matches the blocking method exactly, with each Specified flag right
            ' after its value.
            Me.InvokeAsync("GetTransactionsACHUnprocessedByCustomerIDBetweenDates", New Object() {Password, CustomerID, CustomerIDSpecified, StartDate, StartDateSpecified, EndDate, EndDateSpecified}, Me.GetTransactionsACHUnprocessedByCustomerIDBetweenDatesOperationCompleted, userState)
        End Sub

        Private Sub OnGetTransactionsACHUnprocessedByCustomerIDBetweenDatesOperationCompleted(ByVal arg As Object)
            ' With no subscriber the outcome is discarded without raising anything.
            If (Not (Me.GetTransactionsACHUnprocessedByCustomerIDBetweenDatesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetTransactionsACHUnprocessedByCustomerIDBetweenDatesCompleted(Me, New GetTransactionsACHUnprocessedByCustomerIDBetweenDatesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' StateList is sent as one nullable array element whose string items use the item
        ''' namespace named in its attribute. Nothing goes out as a nil element, while an empty
        ''' array goes out as an element with no items, so the two can reach the service
        ''' differently. ACHBatchDateSpecified decides whether the date element is written.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICCService/GetTransactionsACHBatchDateByCustomerIDByStateList", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>
        Public Function GetTransactionsACHBatchDateByCustomerIDByStateList(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> ByVal Password As String, ByVal CustomerID As Integer, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal CustomerIDSpecified As Boolean, ByVal ACHBatchDate As Date, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal ACHBatchDateSpecified As Boolean, <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=True), System.Xml.Serialization.XmlArrayItemAttribute([Namespace]:="http://schemas.microsoft.com/2003/10/Serialization/Arrays")> ByVal StateList() As String) As <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=True), System.Xml.Serialization.XmlArrayItemAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/SecureService")> wsATMTransaction()
            ' Six arguments are passed positionally. StateList is handed over as the array
            ' reference itself, and it is serialized when the request is written.
            Dim results() As Object = Me.Invoke("GetTransactionsACHBatchDateByCustomerIDByStateList", New Object() {Password, CustomerID, CustomerIDSpecified, ACHBatchDate, ACHBatchDateSpecified, StateList})
            ' Slot 0 is the transaction array, and it is Nothing when the response is nil.
            Return CType(results(0), wsATMTransaction())
        End Function

        ''' <summary>
        ''' The state list must not be changed before the request is actually sent, since
        ''' serialization reads it from the argument array.
        ''' </summary>
        Public Function BeginGetTransactionsACHBatchDateByCustomerIDByStateList(ByVal Password As String, ByVal CustomerID As Integer, ByVal CustomerIDSpecified As Boolean, ByVal ACHBatchDate As Date, ByVal ACHBatchDateSpecified As Boolean, ByVal StateList() As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetTransactionsACHBatchDateByCustomerIDByStateList", New Object() {Password, CustomerID, CustomerIDSpecified, ACHBatchDate, ACHBatchDateSpecified, StateList}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Must be given the IAsyncResult from
        ''' BeginGetTransactionsACHBatchDateByCustomerIDByStateList, and rethrows any error from
        ''' that call.
        ''' </summary>
        Public Function EndGetTransactionsACHBatchDateByCustomerIDByStateList(ByVal asyncResult As System.IAsyncResult) As wsATMTransaction()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), wsATMTransaction())
        End Function

        ''' <summary>
        ''' Shorthand with Nothing as userState.
        ''' </summary>
        Public Overloads Sub GetTransactionsACHBatchDateByCustomerIDByStateListAsync(ByVal Password As String, ByVal CustomerID As Integer, ByVal CustomerIDSpecified As Boolean, ByVal ACHBatchDate As Date, ByVal ACHBatchDateSpecified As Boolean, ByVal StateList() As String)
            Me.GetTransactionsACHBatchDateByCustomerIDByStateListAsync(Password, CustomerID, CustomerIDSpecified, ACHBatchDate, ACHBatchDateSpecified, StateList, Nothing)
        End Sub

        ''' <summary>
        ''' A non-null userState identifies this call among pending ones, so it must be unique while
        ''' the call is outstanding.
        ''' </summary>
        Public Overloads Sub GetTransactionsACHBatchDateByCustomerIDByStateListAsync(ByVal Password As String, ByVal CustomerID As Integer, ByVal CustomerIDSpecified As Boolean, ByVal ACHBatchDate As Date, ByVal ACHBatchDateSpecified As Boolean, ByVal StateList() As String, ByVal userState As Object)
            If (Me.GetTransactionsACHBatchDateByCustomerIDByStateListOperationCompleted Is Nothing) Then
                Me.GetTransactionsACHBatchDateByCustomerIDByStateListOperationCompleted = AddressOf Me.OnGetTransactionsACHBatchDateByCustomerIDByStateListOperationCompleted
            End If
            ' The completion goes to
            ' OnGetTransactionsACHBatchDateByCustomerIDByStateListOperationCompleted through the
            ' cached delegate.
            Me.InvokeAsync("GetTransactionsACHBatchDateByCustomerIDByStateList", New Object() {Password, CustomerID, CustomerIDSpecified, ACHBatchDate, ACHBatchDateSpecified, StateList}, Me.GetTransactionsACHBatchDateByCustomerIDByStateListOperationCompleted, userState)
        End Sub

        Private Sub OnGetTransactionsACHBatchDateByCustomerIDByStateListOperationCompleted(ByVal arg As Object)
            ' Builds and raises the args only when someone is listening.
            If (Not (Me.GetTransactionsACHBatchDateByCustomerIDByStateListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetTransactionsACHBatchDateByCustomerIDByStateListCompleted(Me, New GetTransactionsACHBatchDateByCustomerIDByStateListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Takes one customer ID and one batch date, each with its own XmlIgnore flag, and no list.
        ''' With CustomerIDSpecified=False, the CustomerID element is left out whatever value
        ''' CustomerID holds.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICCService/GetTransactionsACHBatchDateByCustomerID", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>
        Public Function GetTransactionsACHBatchDateByCustomerID(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> ByVal Password As String, ByVal CustomerID As Integer, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal CustomerIDSpecified As Boolean, ByVal ACHBatchDate As Date, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal ACHBatchDateSpecified As Boolean) As <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=True), System.Xml.Serialization.XmlArrayItemAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/SecureService")> wsATMTransaction()
            ' Five arguments are passed in signature order.
            Dim results() As Object = Me.Invoke("GetTransactionsACHBatchDateByCustomerID", New Object() {Password, CustomerID, CustomerIDSpecified, ACHBatchDate, ACHBatchDateSpecified})
            Return CType(results(0), wsATMTransaction())
        End Function

        ''' <summary>
        ''' Begin half of the IAsyncResult pair for this operation.
        ''' </summary>
        Public Function BeginGetTransactionsACHBatchDateByCustomerID(ByVal Password As String, ByVal CustomerID As Integer, ByVal CustomerIDSpecified As Boolean, ByVal ACHBatchDate As Date, ByVal ACHBatchDateSpecified As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetTransactionsACHBatchDateByCustomerID", New Object() {Password, CustomerID, CustomerIDSpecified, ACHBatchDate, ACHBatchDateSpecified}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Unpacks slot 0 after waiting for completion, or rethrows the call's error.
        ''' </summary>
        Public Function EndGetTransactionsACHBatchDateByCustomerID(ByVal asyncResult As System.IAsyncResult) As wsATMTransaction()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), wsATMTransaction())
        End Function

        Public Overloads Sub GetTransactionsACHBatchDateByCustomerIDAsync(ByVal Password As String, ByVal CustomerID As Integer, ByVal CustomerIDSpecified As Boolean, ByVal ACHBatchDate As Date, ByVal ACHBatchDateSpecified As Boolean)
            Me.GetTransactionsACHBatchDateByCustomerIDAsync(Password, CustomerID, CustomerIDSpecified, ACHBatchDate, ACHBatchDateSpecified, Nothing)
        End Sub

        ''' <summary>
        ''' Same lazy-delegate and InvokeAsync routing as the other operations, keyed to this
        ''' operation's name.
        ''' </summary>
        Public Overloads Sub GetTransactionsACHBatchDateByCustomerIDAsync(ByVal Password As String, ByVal CustomerID As Integer, ByVal CustomerIDSpecified As Boolean, ByVal ACHBatchDate As Date, ByVal ACHBatchDateSpecified As Boolean, ByVal userState As Object)
            If (Me.GetTransactionsACHBatchDateByCustomerIDOperationCompleted Is Nothing) Then
                Me.GetTransactionsACHBatchDateByCustomerIDOperationCompleted = AddressOf Me.OnGetTransactionsACHBatchDateByCustomerIDOperationCompleted
            End If
            Me.InvokeAsync("GetTransactionsACHBatchDateByCustomerID", New Object() {Password, CustomerID, CustomerIDSpecified, ACHBatchDate, ACHBatchDateSpecified}, Me.GetTransactionsACHBatchDateByCustomerIDOperationCompleted, userState)
        End Sub

        Private Sub OnGetTransactionsACHBatchDateByCustomerIDOperationCompleted(ByVal arg As Object)
            ' Skips work when no handler is attached.
            If (Not (Me.GetTransactionsACHBatchDateByCustomerIDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetTransactionsACHBatchDateByCustomerIDCompleted(Me, New GetTransactionsACHBatchDateByCustomerIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Its date parameter is named ACHBatchDate, and with wrapped literal binding the request
        ''' element takes that name. The service therefore receives an element called ACHBatchDate
        ''' for this check operation, and renaming the parameter would change the XML that is sent.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICCService/GetTransactionsCheckBatchDateByCustomerID", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>
        Public Function GetTransactionsCheckBatchDateByCustomerID(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> ByVal Password As String, ByVal CustomerID As Integer, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal CustomerIDSpecified As Boolean, ByVal ACHBatchDate As Date, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal ACHBatchDateSpecified As Boolean) As <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=True), System.Xml.Serialization.XmlArrayItemAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/SecureService")> wsATMTransaction()
            ' Passes Password, CustomerID, its flag, ACHBatchDate and its flag, in that order.
            Dim results() As Object = Me.Invoke("GetTransactionsCheckBatchDateByCustomerID", New Object() {Password, CustomerID, CustomerIDSpecified, ACHBatchDate, ACHBatchDateSpecified})
            ' Slot 0 holds the returned array, which is Nothing for a nil response.
            Return CType(results(0), wsATMTransaction())
        End Function

        ''' <summary>
        ''' Starts the same request asynchronously and returns an IAsyncResult whose AsyncState is
        ''' asyncState.
        ''' </summary>
        Public Function BeginGetTransactionsCheckBatchDateByCustomerID(ByVal Password As String, ByVal CustomerID As Integer, ByVal CustomerIDSpecified As Boolean, ByVal ACHBatchDate As Date, ByVal ACHBatchDateSpecified As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetTransactionsCheckBatchDateByCustomerID", New Object() {Password, CustomerID, CustomerIDSpecified, ACHBatchDate, ACHBatchDateSpecified}, callback, asyncState)
        End Function

    End Class

End Namespace
