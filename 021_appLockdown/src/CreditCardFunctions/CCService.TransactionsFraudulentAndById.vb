' A SOAP client proxy that queries a remote service for ATM/credit-card transaction records by
' date range, name, amount, GUID list, state list, fraud flag or numeric ID, and returns them as
' wsATMTransaction arrays. Each operation is a blocking call marked with SoapDocumentMethod,
' usually with a Begin/End pair and event-based Async overloads; all of them pass their arguments,
' by position, to the inherited Invoke, BeginInvoke or InvokeAsync. The Async overloads share
' per-operation completion delegate fields, which are created on first use and then reused.
' Completion comes back through a private handler that raises the matching Completed event.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace CreditCardFunctions
    
    Partial Public Class CCService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Starts the GetTransactionsAllByDateAndName call without blocking. userState comes back
        ''' unchanged in the event args, so a caller running several calls can tell their
        ''' completions apart. The order of the object array must match the parameter order of the
        ''' operation's attributed synchronous method, because the base class serializes arguments
        ''' by position against that method's signature.
        ''' </summary>
        Public Overloads Sub GetTransactionsAllByDateAndNameAsync(ByVal Password As String, ByVal StartDate As Date, ByVal StartDateSpecified As Boolean, ByVal EndDate As Date, ByVal EndDateSpecified As Boolean, ByVal Name As String, ByVal userState As Object)
            ' The delegate field is only filled the first time, so every later Async call on this
            ' proxy instance reuses the same callback instead of allocating a new one.
            If (Me.GetTransactionsAllByDateAndNameOperationCompleted Is Nothing) Then
                Me.GetTransactionsAllByDateAndNameOperationCompleted = AddressOf Me.OnGetTransactionsAllByDateAndNameOperationCompleted
            End If
            ' InvokeAsync returns at once. When the response or fault arrives, it calls the stored
            ' delegate with an InvokeCompletedEventArgs, posted through the asynchronous operation
            ' context it captured.
            Me.InvokeAsync("GetTransactionsAllByDateAndName", New Object() {Password, StartDate, StartDateSpecified, EndDate, EndDateSpecified, Name}, Me.GetTransactionsAllByDateAndNameOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Callback target for InvokeAsync. arg is typed Object only because SendOrPostCallback
        ''' requires that signature; the base class always passes an InvokeCompletedEventArgs.
        ''' </summary>
        Private Sub OnGetTransactionsAllByDateAndNameOperationCompleted(ByVal arg As Object)
            ' GetTransactionsAllByDateAndNameCompletedEvent is the backing field Visual Basic
            ' generates for the event. When nothing has subscribed it is Nothing, and the result,
            ' including any error, is silently dropped.
            If (Not (Me.GetTransactionsAllByDateAndNameCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Repackages the raw Results array, the Error, the Cancelled flag and the caller's
                ' userState into the operation-specific event args. A server fault therefore
                ' arrives in Error rather than being thrown here.
                RaiseEvent GetTransactionsAllByDateAndNameCompleted(Me, New GetTransactionsAllByDateAndNameCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The action string and the Wrapped/Literal style make the request body a single element
        ''' named after the operation in the request namespace, with one child per serialized
        ''' parameter. The return attributes let a nil response deserialize to Nothing and read each
        ''' item in the data-contract namespace.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICCService/GetTransactionsAllByDateAndAmount", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTransactionsAllByDateAndAmount(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal Password As String, ByVal StartDate As Date, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal StartDateSpecified As Boolean, ByVal EndDate As Date, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal EndDateSpecified As Boolean, ByVal Amount As Long, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal AmountSpecified As Boolean) As <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true), System.Xml.Serialization.XmlArrayItemAttribute(Namespace:="http://schemas.datacontract.org/2004/07/SecureService")> wsATMTransaction()
            ' Blocks until the response is parsed. A SOAP fault or transport failure is thrown
            ' from Invoke instead of being returned. The StartDateSpecified, EndDateSpecified and
            ' AmountSpecified flags carry XmlIgnore, so they never appear as their own elements;
            ' by the XmlSerializer Specified convention they decide whether StartDate, EndDate and
            ' Amount are written at all. For example, AmountSpecified False with Amount 500 omits
            ' the amount element entirely.
            Dim results() As Object = Me.Invoke("GetTransactionsAllByDateAndAmount", New Object() {Password, StartDate, StartDateSpecified, EndDate, EndDateSpecified, Amount, AmountSpecified})
            ' Invoke returns the return value first, followed by any out parameters. This
            ' operation has none, so results(0) holds the whole transaction array, or Nothing when
            ' the server sent a nil array.
            Return CType(results(0),wsATMTransaction())
        End Function
        
        ''' <summary>
        ''' Begin half of the asynchronous pattern. The returned IAsyncResult must later go to
        ''' EndGetTransactionsAllByDateAndAmount, and callback, if given, runs when the response is
        ''' ready.
        ''' </summary>
        Public Function BeginGetTransactionsAllByDateAndAmount(ByVal Password As String, ByVal StartDate As Date, ByVal StartDateSpecified As Boolean, ByVal EndDate As Date, ByVal EndDateSpecified As Boolean, ByVal Amount As Long, ByVal AmountSpecified As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetTransactionsAllByDateAndAmount", New Object() {Password, StartDate, StartDateSpecified, EndDate, EndDateSpecified, Amount, AmountSpecified}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' EndInvoke waits if the call is still running and rethrows any exception raised during
        ''' it, so errors from the Begin call surface here.
        ''' </summary>
        Public Function EndGetTransactionsAllByDateAndAmount(ByVal asyncResult As System.IAsyncResult) As wsATMTransaction()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),wsATMTransaction())
        End Function
        
        ''' <summary>
        ''' Convenience overload that passes Nothing as userState.
        ''' </summary>
        Public Overloads Sub GetTransactionsAllByDateAndAmountAsync(ByVal Password As String, ByVal StartDate As Date, ByVal StartDateSpecified As Boolean, ByVal EndDate As Date, ByVal EndDateSpecified As Boolean, ByVal Amount As Long, ByVal AmountSpecified As Boolean)
            Me.GetTransactionsAllByDateAndAmountAsync(Password, StartDate, StartDateSpecified, EndDate, EndDateSpecified, Amount, AmountSpecified, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same lazy-delegate-then-InvokeAsync sequence as the name variant. The argument array
        ''' adds Amount and AmountSpecified, in the same positions the synchronous method declares
        ''' them.
        ''' </summary>
        Public Overloads Sub GetTransactionsAllByDateAndAmountAsync(ByVal Password As String, ByVal StartDate As Date, ByVal StartDateSpecified As Boolean, ByVal EndDate As Date, ByVal EndDateSpecified As Boolean, ByVal Amount As Long, ByVal AmountSpecified As Boolean, ByVal userState As Object)
            If (Me.GetTransactionsAllByDateAndAmountOperationCompleted Is Nothing) Then
                Me.GetTransactionsAllByDateAndAmountOperationCompleted = AddressOf Me.OnGetTransactionsAllByDateAndAmountOperationCompleted
            End If
            Me.InvokeAsync("GetTransactionsAllByDateAndAmount", New Object() {Password, StartDate, StartDateSpecified, EndDate, EndDateSpecified, Amount, AmountSpecified}, Me.GetTransactionsAllByDateAndAmountOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetTransactionsAllByDateAndAmountCompleted only when a handler is attached.
        ''' Results, Error, Cancelled and UserState are copied straight from the base-class event
        ''' args.
        ''' </summary>
        Private Sub OnGetTransactionsAllByDateAndAmountOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetTransactionsAllByDateAndAmountCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetTransactionsAllByDateAndAmountCompleted(Me, New GetTransactionsAllByDateAndAmountCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' guidList is sent as an array whose items are named guid in the serialization-arrays
        ''' namespace. Because the array itself is nullable, passing Nothing sends a nil element
        ''' instead of leaving the element out.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICCService/GetTransactionsAllByDateAndTransGuidList", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTransactionsAllByDateAndTransGuidList(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal Password As String, ByVal StartDate As Date, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal StartDateSpecified As Boolean, ByVal EndDate As Date, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal EndDateSpecified As Boolean, <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true), System.Xml.Serialization.XmlArrayItemAttribute("guid", Namespace:="http://schemas.microsoft.com/2003/10/Serialization/Arrays", IsNullable:=false)> ByVal guidList() As String) As <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true), System.Xml.Serialization.XmlArrayItemAttribute(Namespace:="http://schemas.datacontract.org/2004/07/SecureService")> wsATMTransaction()
            ' Positional arguments again mirror the declared parameters: the password, the two
            ' dates with their Specified flags, then the GUID string array. An empty array is sent
            ' as an element with no items, which is distinct from Nothing.
            Dim results() As Object = Me.Invoke("GetTransactionsAllByDateAndTransGuidList", New Object() {Password, StartDate, StartDateSpecified, EndDate, EndDateSpecified, guidList})
            ' The single return value sits at index 0. A nil array from the service comes back as
            ' Nothing, so callers must check for it before enumerating.
            Return CType(results(0),wsATMTransaction())
        End Function
        
        ''' <summary>
        ''' Begin form of the GUID-list query. asyncState is handed back through
        ''' IAsyncResult.AsyncState for use in the callback.
        ''' </summary>
        Public Function BeginGetTransactionsAllByDateAndTransGuidList(ByVal Password As String, ByVal StartDate As Date, ByVal StartDateSpecified As Boolean, ByVal EndDate As Date, ByVal EndDateSpecified As Boolean, ByVal guidList() As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetTransactionsAllByDateAndTransGuidList", New Object() {Password, StartDate, StartDateSpecified, EndDate, EndDateSpecified, guidList}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Must receive the IAsyncResult from the matching Begin call. Rethrows any fault or
        ''' transport error from the request.
        ''' </summary>
        Public Function EndGetTransactionsAllByDateAndTransGuidList(ByVal asyncResult As System.IAsyncResult) As wsATMTransaction()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),wsATMTransaction())
        End Function
        
        ''' <summary>
        ''' Forwards to the userState overload with Nothing.
        ''' </summary>
        Public Overloads Sub GetTransactionsAllByDateAndTransGuidListAsync(ByVal Password As String, ByVal StartDate As Date, ByVal StartDateSpecified As Boolean, ByVal EndDate As Date, ByVal EndDateSpecified As Boolean, ByVal guidList() As String)
            Me.GetTransactionsAllByDateAndTransGuidListAsync(Password, StartDate, StartDateSpecified, EndDate, EndDateSpecified, guidList, Nothing)
        End Sub
        
        ''' <summary>
        ''' Reuses GetTransactionsAllByDateAndTransGuidListOperationCompleted after the first call.
        ''' The array reference is placed in the argument list as is and serialized only when the
        ''' request is written.
        ''' </summary>
        Public Overloads Sub GetTransactionsAllByDateAndTransGuidListAsync(ByVal Password As String, ByVal StartDate As Date, ByVal StartDateSpecified As Boolean, ByVal EndDate As Date, ByVal EndDateSpecified As Boolean, ByVal guidList() As String, ByVal userState As Object)
            If (Me.GetTransactionsAllByDateAndTransGuidListOperationCompleted Is Nothing) Then
                Me.GetTransactionsAllByDateAndTransGuidListOperationCompleted = AddressOf Me.OnGetTransactionsAllByDateAndTransGuidListOperationCompleted
            End If
            Me.InvokeAsync("GetTransactionsAllByDateAndTransGuidList", New Object() {Password, StartDate, StartDateSpecified, EndDate, EndDateSpecified, guidList}, Me.GetTransactionsAllByDateAndTransGuidListOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Routes the completed GUID-list call to its event. Without a subscriber, both the result
        ''' and any error are discarded.
        ''' </summary>
        Private Sub OnGetTransactionsAllByDateAndTransGuidListOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetTransactionsAllByDateAndTransGuidListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetTransactionsAllByDateAndTransGuidListCompleted(Me, New GetTransactionsAllByDateAndTransGuidListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes only the password and no filters. Password is marked nullable, so Nothing is
        ''' written as a nil element rather than omitted, and the server decides how to handle it.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICCService/GetTransactionsAllFraudulent", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTransactionsAllFraudulent(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal Password As String) As <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true), System.Xml.Serialization.XmlArrayItemAttribute(Namespace:="http://schemas.datacontract.org/2004/07/SecureService")> wsATMTransaction()
            ' Single-element argument array. Its length and order must stay in step with the
            ' attributed signature or serialization will not line up.
            Dim results() As Object = Me.Invoke("GetTransactionsAllFraudulent", New Object() {Password})
            ' Index 0 is the transaction array returned by the operation.
            Return CType(results(0),wsATMTransaction())
        End Function
        
        ''' <summary>
        ''' Begin form of the unfiltered fraud query. It pairs with EndGetTransactionsAllFraudulent.
        ''' </summary>
        Public Function BeginGetTransactionsAllFraudulent(ByVal Password As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetTransactionsAllFraudulent", New Object() {Password}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Blocks until the operation started by BeginGetTransactionsAllFraudulent finishes, then
        ''' casts the first result.
        ''' </summary>
        Public Function EndGetTransactionsAllFraudulent(ByVal asyncResult As System.IAsyncResult) As wsATMTransaction()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),wsATMTransaction())
        End Function
        
        ''' <summary>
        ''' Shorthand overload that passes Nothing as userState.
        ''' </summary>
        Public Overloads Sub GetTransactionsAllFraudulentAsync(ByVal Password As String)
            Me.GetTransactionsAllFraudulentAsync(Password, Nothing)
        End Sub
        
        ''' <summary>
        ''' Creates the completion delegate once per instance, then starts the call with only the
        ''' password as its argument.
        ''' </summary>
        Public Overloads Sub GetTransactionsAllFraudulentAsync(ByVal Password As String, ByVal userState As Object)
            If (Me.GetTransactionsAllFraudulentOperationCompleted Is Nothing) Then
                Me.GetTransactionsAllFraudulentOperationCompleted = AddressOf Me.OnGetTransactionsAllFraudulentOperationCompleted
            End If
            Me.InvokeAsync("GetTransactionsAllFraudulent", New Object() {Password}, Me.GetTransactionsAllFraudulentOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Delivers the result of the unfiltered fraud query to
        ''' GetTransactionsAllFraudulentCompleted subscribers, if any exist.
        ''' </summary>
        Private Sub OnGetTransactionsAllFraudulentOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetTransactionsAllFraudulentCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetTransactionsAllFraudulentCompleted(Me, New GetTransactionsAllFraudulentCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Date-bounded variant of the fraud query. Each date is written only when its Specified
        ''' flag is True, so a caller can leave either end of the range open. For example,
        ''' StartDateSpecified True and EndDateSpecified False sends only StartDate.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICCService/GetTransactionsAllFraudulentByDate", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTransactionsAllFraudulentByDate(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal Password As String, ByVal StartDate As Date, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal StartDateSpecified As Boolean, ByVal EndDate As Date, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal EndDateSpecified As Boolean) As <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true), System.Xml.Serialization.XmlArrayItemAttribute(Namespace:="http://schemas.datacontract.org/2004/07/SecureService")> wsATMTransaction()
            ' Five positional arguments, each date directly followed by its Specified flag,
            ' matching the declared parameter order.
            Dim results() As Object = Me.Invoke("GetTransactionsAllFraudulentByDate", New Object() {Password, StartDate, StartDateSpecified, EndDate, EndDateSpecified})
            ' Returns the first result slot cast to the transaction array type.
            Return CType(results(0),wsATMTransaction())
        End Function
        
        ''' <summary>
        ''' Begin form of the date-bounded fraud query. It pairs with
        ''' EndGetTransactionsAllFraudulentByDate.
        ''' </summary>
        Public Function BeginGetTransactionsAllFraudulentByDate(ByVal Password As String, ByVal StartDate As Date, ByVal StartDateSpecified As Boolean, ByVal EndDate As Date, ByVal EndDateSpecified As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetTransactionsAllFraudulentByDate", New Object() {Password, StartDate, StartDateSpecified, EndDate, EndDateSpecified}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Finishes the asynchronous date-bounded fraud call. Errors from the request are thrown
        ''' here.
        ''' </summary>
        Public Function EndGetTransactionsAllFraudulentByDate(ByVal asyncResult As System.IAsyncResult) As wsATMTransaction()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),wsATMTransaction())
        End Function
        
        ''' <summary>
        ''' Convenience overload that supplies Nothing as userState.
        ''' </summary>
        Public Overloads Sub GetTransactionsAllFraudulentByDateAsync(ByVal Password As String, ByVal StartDate As Date, ByVal StartDateSpecified As Boolean, ByVal EndDate As Date, ByVal EndDateSpecified As Boolean)
            Me.GetTransactionsAllFraudulentByDateAsync(Password, StartDate, StartDateSpecified, EndDate, EndDateSpecified, Nothing)
        End Sub
        
        ''' <summary>
        ''' Standard lazy delegate initialisation, then InvokeAsync with the same five arguments as
        ''' the blocking version.
        ''' </summary>
        Public Overloads Sub GetTransactionsAllFraudulentByDateAsync(ByVal Password As String, ByVal StartDate As Date, ByVal StartDateSpecified As Boolean, ByVal EndDate As Date, ByVal EndDateSpecified As Boolean, ByVal userState As Object)
            If (Me.GetTransactionsAllFraudulentByDateOperationCompleted Is Nothing) Then
                Me.GetTransactionsAllFraudulentByDateOperationCompleted = AddressOf Me.OnGetTransactionsAllFraudulentByDateOperationCompleted
            End If
            Me.InvokeAsync("GetTransactionsAllFraudulentByDate", New Object() {Password, StartDate, StartDateSpecified, EndDate, EndDateSpecified}, Me.GetTransactionsAllFraudulentByDateOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetTransactionsAllFraudulentByDateCompleted when a handler exists. Otherwise the
        ''' completion is ignored.
        ''' </summary>
        Private Sub OnGetTransactionsAllFraudulentByDateOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetTransactionsAllFraudulentByDateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetTransactionsAllFraudulentByDateCompleted(Me, New GetTransactionsAllFraudulentByDateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' ID is an Integer sent only when IDSpecified is True. Leaving the flag False omits the
        ''' element even if ID is nonzero, so ID 42 with IDSpecified False sends no ID at all. The
        ''' result is still an array, not a single record.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICCService/GetTransactionByID", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTransactionByID(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal Password As String, ByVal ID As Integer, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal IDSpecified As Boolean) As <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true), System.Xml.Serialization.XmlArrayItemAttribute(Namespace:="http://schemas.datacontract.org/2004/07/SecureService")> wsATMTransaction()
            ' Argument order is password, ID, then the ignored IDSpecified flag, which is still
            ' passed positionally so the array lines up with the declared parameters.
            Dim results() As Object = Me.Invoke("GetTransactionByID", New Object() {Password, ID, IDSpecified})
            ' A lookup by ID still yields an array. The caller must handle zero, one or Nothing
            ' results itself.
            Return CType(results(0),wsATMTransaction())
        End Function
        
        ''' <summary>
        ''' Begin form of the ID lookup. It pairs with EndGetTransactionByID.
        ''' </summary>
        Public Function BeginGetTransactionByID(ByVal Password As String, ByVal ID As Integer, ByVal IDSpecified As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetTransactionByID", New Object() {Password, ID, IDSpecified}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Blocks until the matching BeginGetTransactionByID call completes, then returns the first
        ''' result.
        ''' </summary>
        Public Function EndGetTransactionByID(ByVal asyncResult As System.IAsyncResult) As wsATMTransaction()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),wsATMTransaction())
        End Function
        
        ''' <summary>
        ''' Forwards to the userState overload with Nothing.
        ''' </summary>
        Public Overloads Sub GetTransactionByIDAsync(ByVal Password As String, ByVal ID As Integer, ByVal IDSpecified As Boolean)
            Me.GetTransactionByIDAsync(Password, ID, IDSpecified, Nothing)
        End Sub
        
        ''' <summary>
        ''' Creates GetTransactionByIDOperationCompleted on first use and starts the ID lookup
        ''' without blocking.
        ''' </summary>
        Public Overloads Sub GetTransactionByIDAsync(ByVal Password As String, ByVal ID As Integer, ByVal IDSpecified As Boolean, ByVal userState As Object)
            If (Me.GetTransactionByIDOperationCompleted Is Nothing) Then
                Me.GetTransactionByIDOperationCompleted = AddressOf Me.OnGetTransactionByIDOperationCompleted
            End If
            Me.InvokeAsync("GetTransactionByID", New Object() {Password, ID, IDSpecified}, Me.GetTransactionByIDOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Translates the base-class completion into GetTransactionByIDCompletedEventArgs for
        ''' subscribers.
        ''' </summary>
        Private Sub OnGetTransactionByIDOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetTransactionByIDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetTransactionByIDCompleted(Me, New GetTransactionByIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same wire shape as the ID lookup, with password, Integer ID and ignored IDSpecified, but
        ''' it targets a different operation and action string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICCService/GetTransactionSuccessfulByOrigTransactionID", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTransactionSuccessfulByOrigTransactionID(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal Password As String, ByVal ID As Integer, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal IDSpecified As Boolean) As <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true), System.Xml.Serialization.XmlArrayItemAttribute(Namespace:="http://schemas.datacontract.org/2004/07/SecureService")> wsATMTransaction()
            ' Sends the three positional arguments to the
            ' GetTransactionSuccessfulByOrigTransactionID operation.
            Dim results() As Object = Me.Invoke("GetTransactionSuccessfulByOrigTransactionID", New Object() {Password, ID, IDSpecified})
            ' Returns the array from result slot 0. It may be Nothing when the service replies
            ' with nil.
            Return CType(results(0),wsATMTransaction())
        End Function
        
        ''' <summary>
        ''' Begin form of the original-ID lookup. The caller's asyncState travels through the
        ''' returned IAsyncResult.
        ''' </summary>
        Public Function BeginGetTransactionSuccessfulByOrigTransactionID(ByVal Password As String, ByVal ID As Integer, ByVal IDSpecified As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetTransactionSuccessfulByOrigTransactionID", New Object() {Password, ID, IDSpecified}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes the asynchronous original-ID lookup and rethrows any failure from it.
        ''' </summary>
        Public Function EndGetTransactionSuccessfulByOrigTransactionID(ByVal asyncResult As System.IAsyncResult) As wsATMTransaction()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),wsATMTransaction())
        End Function
        
        ''' <summary>
        ''' Shorthand overload with no userState.
        ''' </summary>
        Public Overloads Sub GetTransactionSuccessfulByOrigTransactionIDAsync(ByVal Password As String, ByVal ID As Integer, ByVal IDSpecified As Boolean)
            Me.GetTransactionSuccessfulByOrigTransactionIDAsync(Password, ID, IDSpecified, Nothing)
        End Sub
        
        ''' <summary>
        ''' Lazy delegate setup, then an asynchronous call with the same three arguments as the
        ''' blocking form.
        ''' </summary>
        Public Overloads Sub GetTransactionSuccessfulByOrigTransactionIDAsync(ByVal Password As String, ByVal ID As Integer, ByVal IDSpecified As Boolean, ByVal userState As Object)
            If (Me.GetTransactionSuccessfulByOrigTransactionIDOperationCompleted Is Nothing) Then
                Me.GetTransactionSuccessfulByOrigTransactionIDOperationCompleted = AddressOf Me.OnGetTransactionSuccessfulByOrigTransactionIDOperationCompleted
            End If
            Me.InvokeAsync("GetTransactionSuccessfulByOrigTransactionID", New Object() {Password, ID, IDSpecified}, Me.GetTransactionSuccessfulByOrigTransactionIDOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetTransactionSuccessfulByOrigTransactionIDCompleted only when someone has
        ''' subscribed.
        ''' </summary>
        Private Sub OnGetTransactionSuccessfulByOrigTransactionIDOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetTransactionSuccessfulByOrigTransactionIDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetTransactionSuccessfulByOrigTransactionIDCompleted(Me, New GetTransactionSuccessfulByOrigTransactionIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' StateList items carry no explicit name, so each string is written under the default
        ''' element name for its type in the serialization-arrays namespace. Nothing for the whole
        ''' list is sent as a nil element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICCService/GetFirstTransactionApprovedAllCustomersByStateList", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetFirstTransactionApprovedAllCustomersByStateList(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal Password As String, <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true), System.Xml.Serialization.XmlArrayItemAttribute(Namespace:="http://schemas.microsoft.com/2003/10/Serialization/Arrays")> ByVal StateList() As String) As <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true), System.Xml.Serialization.XmlArrayItemAttribute(Namespace:="http://schemas.datacontract.org/2004/07/SecureService")> wsATMTransaction()
            ' Two positional arguments, the password and the state list, in declared order.
            Dim results() As Object = Me.Invoke("GetFirstTransactionApprovedAllCustomersByStateList", New Object() {Password, StateList})
            ' Casts result slot 0 to the transaction array.
            Return CType(results(0),wsATMTransaction())
        End Function
        
        ''' <summary>
        ''' Begin form of the state-list query. It pairs with
        ''' EndGetFirstTransactionApprovedAllCustomersByStateList.
        ''' </summary>
        Public Function BeginGetFirstTransactionApprovedAllCustomersByStateList(ByVal Password As String, ByVal StateList() As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetFirstTransactionApprovedAllCustomersByStateList", New Object() {Password, StateList}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Waits for the state-list call started by the matching Begin, then returns its array.
        ''' </summary>
        Public Function EndGetFirstTransactionApprovedAllCustomersByStateList(ByVal asyncResult As System.IAsyncResult) As wsATMTransaction()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),wsATMTransaction())
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState to the full overload.
        ''' </summary>
        Public Overloads Sub GetFirstTransactionApprovedAllCustomersByStateListAsync(ByVal Password As String, ByVal StateList() As String)
            Me.GetFirstTransactionApprovedAllCustomersByStateListAsync(Password, StateList, Nothing)
        End Sub
        
        ''' <summary>
        ''' Reuses a single completion delegate per proxy instance for this operation across calls.
        ''' </summary>
        Public Overloads Sub GetFirstTransactionApprovedAllCustomersByStateListAsync(ByVal Password As String, ByVal StateList() As String, ByVal userState As Object)
            If (Me.GetFirstTransactionApprovedAllCustomersByStateListOperationCompleted Is Nothing) Then
                Me.GetFirstTransactionApprovedAllCustomersByStateListOperationCompleted = AddressOf Me.OnGetFirstTransactionApprovedAllCustomersByStateListOperationCompleted
            End If
            Me.InvokeAsync("GetFirstTransactionApprovedAllCustomersByStateList", New Object() {Password, StateList}, Me.GetFirstTransactionApprovedAllCustomersByStateListOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Hands the state-list result to
        ''' GetFirstTransactionApprovedAllCustomersByStateListCompleted subscribers, if any.
        ''' </summary>
        Private Sub OnGetFirstTransactionApprovedAllCustomersByStateListOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetFirstTransactionApprovedAllCustomersByStateListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetFirstTransactionApprovedAllCustomersByStateListCompleted(Me, New GetFirstTransactionApprovedAllCustomersByStateListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Combines the optional date range with a state list. Each date is controlled by its
        ''' Specified flag, and the list follows the same serialization rules as the state-list-only
        ''' operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICCService/GetFirstTransactionApprovedAllCustomersByDateByStateList", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetFirstTransactionApprovedAllCustomersByDateByStateList(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal Password As String, ByVal StartDate As Date, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal StartDateSpecified As Boolean, ByVal EndDate As Date, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal EndDateSpecified As Boolean, <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true), System.Xml.Serialization.XmlArrayItemAttribute(Namespace:="http://schemas.microsoft.com/2003/10/Serialization/Arrays")> ByVal StateList() As String) As <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true), System.Xml.Serialization.XmlArrayItemAttribute(Namespace:="http://schemas.datacontract.org/2004/07/SecureService")> wsATMTransaction()
            ' Six positional arguments: password, start date and flag, end date and flag, then
            ' StateList last.
            Dim results() As Object = Me.Invoke("GetFirstTransactionApprovedAllCustomersByDateByStateList", New Object() {Password, StartDate, StartDateSpecified, EndDate, EndDateSpecified, StateList})
            ' Returns the transaction array from slot 0.
            Return CType(results(0),wsATMTransaction())
        End Function
        
        ''' <summary>
        ''' Begin form of the date-and-state query. It pairs with
        ''' EndGetFirstTransactionApprovedAllCustomersByDateByStateList.
        ''' </summary>
        Public Function BeginGetFirstTransactionApprovedAllCustomersByDateByStateList(ByVal Password As String, ByVal StartDate As Date, ByVal StartDateSpecified As Boolean, ByVal EndDate As Date, ByVal EndDateSpecified As Boolean, ByVal StateList() As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetFirstTransactionApprovedAllCustomersByDateByStateList", New Object() {Password, StartDate, StartDateSpecified, EndDate, EndDateSpecified, StateList}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Finishes the asynchronous date-and-state call and surfaces any fault as an exception.
        ''' </summary>
        Public Function EndGetFirstTransactionApprovedAllCustomersByDateByStateList(ByVal asyncResult As System.IAsyncResult) As wsATMTransaction()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),wsATMTransaction())
        End Function
        
        ''' <summary>
        ''' Forwards to the userState overload with Nothing.
        ''' </summary>
        Public Overloads Sub GetFirstTransactionApprovedAllCustomersByDateByStateListAsync(ByVal Password As String, ByVal StartDate As Date, ByVal StartDateSpecified As Boolean, ByVal EndDate As Date, ByVal EndDateSpecified As Boolean, ByVal StateList() As String)
            Me.GetFirstTransactionApprovedAllCustomersByDateByStateListAsync(Password, StartDate, StartDateSpecified, EndDate, EndDateSpecified, StateList, Nothing)
        End Sub
        
        ''' <summary>
        ''' Initialises the operation's delegate once and starts the call with the same six
        ''' arguments.
        ''' </summary>
        Public Overloads Sub GetFirstTransactionApprovedAllCustomersByDateByStateListAsync(ByVal Password As String, ByVal StartDate As Date, ByVal StartDateSpecified As Boolean, ByVal EndDate As Date, ByVal EndDateSpecified As Boolean, ByVal StateList() As String, ByVal userState As Object)
            If (Me.GetFirstTransactionApprovedAllCustomersByDateByStateListOperationCompleted Is Nothing) Then
                Me.GetFirstTransactionApprovedAllCustomersByDateByStateListOperationCompleted = AddressOf Me.OnGetFirstTransactionApprovedAllCustomersByDateByStateListOperationCompleted
            End If
            Me.InvokeAsync("GetFirstTransactionApprovedAllCustomersByDateByStateList", New Object() {Password, StartDate, StartDateSpecified, EndDate, EndDateSpecified, StateList}, Me.GetFirstTransactionApprovedAllCustomersByDateByStateListOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetFirstTransactionApprovedAllCustomersByDateByStateListCompleted only for
        ''' attached handlers.
        ''' </summary>
        Private Sub OnGetFirstTransactionApprovedAllCustomersByDateByStateListOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetFirstTransactionApprovedAllCustomersByDateByStateListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetFirstTransactionApprovedAllCustomersByDateByStateListCompleted(Me, New GetFirstTransactionApprovedAllCustomersByDateByStateListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes a password and an optional Integer ID. When IDSpecified is False the ID element is
        ''' left out of the request.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICCService/GetTransactionsNewerThanID", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTransactionsNewerThanID(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal Password As String, ByVal ID As Integer, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal IDSpecified As Boolean) As <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true), System.Xml.Serialization.XmlArrayItemAttribute(Namespace:="http://schemas.datacontract.org/2004/07/SecureService")> wsATMTransaction()
            ' Blocks on the GetTransactionsNewerThanID operation with password, ID and IDSpecified
            ' in declared order.
            Dim results() As Object = Me.Invoke("GetTransactionsNewerThanID", New Object() {Password, ID, IDSpecified})
            ' Result slot 0 holds the returned transaction array, or Nothing for a nil response.
            Return CType(results(0),wsATMTransaction())
        End Function
        
        ''' <summary>
        ''' Begin form of the newer-than-ID query. The IAsyncResult it returns must be passed to
        ''' EndGetTransactionsNewerThanID.
        ''' </summary>
        Public Function BeginGetTransactionsNewerThanID(ByVal Password As String, ByVal ID As Integer, ByVal IDSpecified As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetTransactionsNewerThanID", New Object() {Password, ID, IDSpecified}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes the asynchronous newer-than-ID call, rethrowing any error, and casts the first
        ''' result.
        ''' </summary>
        Public Function EndGetTransactionsNewerThanID(ByVal asyncResult As System.IAsyncResult) As wsATMTransaction()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),wsATMTransaction())
        End Function
        
    End Class
    
End Namespace
