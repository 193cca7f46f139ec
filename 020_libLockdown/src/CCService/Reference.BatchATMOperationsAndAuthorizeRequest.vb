' Sends eight remote operations to a SOAP service and turns each reply into a typed value, and
' defines the serializable request and summary types that its XML maps onto. Each call packs its
' arguments into an Object array in parameter order and hands it, with the operation name, to the
' base client, which finds the matching SOAP attribute and does the transport. Calls come in
' blocking, Begin/End and event-based shapes. The event path caches one completion delegate per
' operation, and that delegate raises the typed Completed event only when a handler is already
' attached. Option Strict Off permits implicit narrowing, though every result here is converted
' with an explicit CType.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace CCService
    
    Partial Public Class CCServiceLegacy
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        Public Event GetCustomerByCodeCompleted As GetCustomerByCodeCompletedEventHandler
        
        '''<remarks/>
        Public Event GetLatestAchBatchDateCompleted As GetLatestAchBatchDateCompletedEventHandler
        
        '''<remarks/>
        Public Event UpdateATMCustomerCompleted As UpdateATMCustomerCompletedEventHandler
        
        '''<remarks/>
        Public Event UpdateATMTransactionCompleted As UpdateATMTransactionCompletedEventHandler
        
        '''<remarks/>
        Public Event GetPreviousAchBatchForCustomerCompleted As GetPreviousAchBatchForCustomerCompletedEventHandler
        
        '''<remarks/>
        Public Event GetBatchTotalCompleted As GetBatchTotalCompletedEventHandler
        
        '''<remarks/>
        Public Event AcculynkTransactionStatusCompleted As AcculynkTransactionStatusCompletedEventHandler
        
        '''<remarks/>
        Public Event GetBinSummaryCompleted As GetBinSummaryCompletedEventHandler
        
        '''<remarks/>
        Public Overloads Sub GetCustomerByCodeAsync(ByVal Password As String, ByVal Code As String, ByVal userState As Object)
            ' The completion delegate is created on the first event-based call and then reused, so
            ' every pending GetCustomerByCode call on this instance completes through the same
            ' handler. Testing for Nothing avoids allocating a new delegate per call.
            If (Me.GetCustomerByCodeOperationCompleted Is Nothing) Then
                Me.GetCustomerByCodeOperationCompleted = AddressOf Me.OnGetCustomerByCodeOperationCompleted
            End If
            ' Password and Code are sent in that order as the wrapped request's child elements,
            ' and InvokeAsync returns at once. The base class tracks the pending call by
            ' userState, and reusing a non-Nothing userState that is still pending raises
            ' ArgumentException. Concurrent calls therefore need distinct states.
            Me.InvokeAsync("GetCustomerByCode", New Object() {Password, Code}, Me.GetCustomerByCodeOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Serves as the callback the base class posts through the AsyncOperation captured when
        ''' InvokeAsync started, so a caller on a UI thread gets its event back on that thread. It
        ''' converts the untyped completion data into this operation's own event arguments.
        ''' </summary>
        Private Sub OnGetCustomerByCodeOperationCompleted(ByVal arg As Object)
            ' GetCustomerByCodeCompletedEvent is the hidden delegate field VB creates for the
            ' GetCustomerByCodeCompleted event, and testing it tells whether any handler is
            ' attached. With no handler, the result is discarded silently, and so is any error, so
            ' subscribe before starting the call.
            If (Not (Me.GetCustomerByCodeCompletedEvent) Is Nothing) Then
                ' The callback signature takes Object, so the InvokeCompletedEventArgs the base
                ' class supplies must be narrowed back with CType before its parts can be read.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are forwarded unchanged, and Me is the
                ' sender. One handler can therefore serve several proxy instances and tell them
                ' apart.
                RaiseEvent GetCustomerByCodeCompleted(Me, New GetCustomerByCodeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://secure.alvoza.com/Legacy/GetLatestAchBatchDate", RequestNamespace:="http://secure.alvoza.com/Legacy", ResponseNamespace:="http://secure.alvoza.com/Legacy", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetLatestAchBatchDate(ByVal Password As String, ByVal CustomerID As String) As Date
            ' Invoke blocks until the reply arrives and finds this method by the name string, so
            ' the string must match the method name exactly or the call fails. A SOAP fault or
            ' transport failure surfaces here as an exception, not as a return value.
            Dim results() As Object = Me.Invoke("GetLatestAchBatchDate", New Object() {Password, CustomerID})
            ' Element 0 of the result array carries the return value, and CType unboxes it to
            ' Date. An xs:dateTime element in the reply becomes the matching Date.
            Return CType(results(0),Date)
        End Function
        
        '''<remarks/>
        Public Function BeginGetLatestAchBatchDate(ByVal Password As String, ByVal CustomerID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Returns an IAsyncResult without waiting. The optional callback runs when the reply
            ' arrives, and EndGetLatestAchBatchDate must then be given this same IAsyncResult to
            ' obtain the Date.
            Return Me.BeginInvoke("GetLatestAchBatchDate", New Object() {Password, CustomerID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetLatestAchBatchDate(ByVal asyncResult As System.IAsyncResult) As Date
            ' EndInvoke waits if the call is still running and rethrows any transport error or
            ' SOAP fault, so failures of the Begin/End form appear here rather than in Begin.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Date)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetLatestAchBatchDateAsync(ByVal Password As String, ByVal CustomerID As String)
            ' The short overload supplies Nothing as userState, so the Completed handler sees
            ' Nothing in UserState and cannot tell overlapping calls apart by it.
            Me.GetLatestAchBatchDateAsync(Password, CustomerID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetLatestAchBatchDateAsync(ByVal Password As String, ByVal CustomerID As String, ByVal userState As Object)
            ' The delegate is bound to Me, so the Completed event is raised from the same proxy
            ' instance that started the call, even when several instances are busy at once.
            If (Me.GetLatestAchBatchDateOperationCompleted Is Nothing) Then
                Me.GetLatestAchBatchDateOperationCompleted = AddressOf Me.OnGetLatestAchBatchDateOperationCompleted
            End If
            ' The arguments are the same two values the synchronous form sends. Only the delivery
            ' of the reply differs: the reply arrives through the cached delegate instead of a
            ' return value.
            Me.InvokeAsync("GetLatestAchBatchDate", New Object() {Password, CustomerID}, Me.GetLatestAchBatchDateOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetLatestAchBatchDateOperationCompleted(ByVal arg As Object)
            ' No handler means no event, and that includes failure: an error returned for this
            ' call is lost unless someone listens.
            If (Not (Me.GetLatestAchBatchDateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed event arguments receive the raw Results array, and the Date in element
                ' 0 is read from there when the handler asks for it.
                RaiseEvent GetLatestAchBatchDateCompleted(Me, New GetLatestAchBatchDateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://secure.alvoza.com/Legacy/UpdateATMCustomer", RequestNamespace:="http://secure.alvoza.com/Legacy", ResponseNamespace:="http://secure.alvoza.com/Legacy", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateATMCustomer(ByVal Password As String, ByVal Customer As wsATMCustomer) As Boolean
            ' Customer is a wsATMCustomer, which XmlSerializer writes as a nested element inside
            ' the wrapped request under the service namespace.
            Dim results() As Object = Me.Invoke("UpdateATMCustomer", New Object() {Password, Customer})
            ' The Boolean reply is unboxed from element 0. What True or False signals is decided
            ' by the service, and this code only passes it through.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Function BeginUpdateATMCustomer(ByVal Password As String, ByVal Customer As wsATMCustomer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Packs the same Password and Customer array as the synchronous form. Nothing is sent
            ' differently, only the wait is moved to EndUpdateATMCustomer.
            Return Me.BeginInvoke("UpdateATMCustomer", New Object() {Password, Customer}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndUpdateATMCustomer(ByVal asyncResult As System.IAsyncResult) As Boolean
            ' A Begin call that is never matched by End leaves its result and any exception
            ' unobserved.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub UpdateATMCustomerAsync(ByVal Password As String, ByVal Customer As wsATMCustomer)
            ' Delegates to the three-argument overload with a Nothing userState, so both overloads
            ' share one code path and one cached delegate.
            Me.UpdateATMCustomerAsync(Password, Customer, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub UpdateATMCustomerAsync(ByVal Password As String, ByVal Customer As wsATMCustomer, ByVal userState As Object)
            ' Same lazy, per-instance delegate caching as the other operations. The field persists
            ' for the lifetime of the proxy.
            If (Me.UpdateATMCustomerOperationCompleted Is Nothing) Then
                Me.UpdateATMCustomerOperationCompleted = AddressOf Me.OnUpdateATMCustomerOperationCompleted
            End If
            Me.InvokeAsync("UpdateATMCustomer", New Object() {Password, Customer}, Me.UpdateATMCustomerOperationCompleted, userState)
        End Sub
        
        Private Sub OnUpdateATMCustomerOperationCompleted(ByVal arg As Object)
            ' Checks the hidden event field for this operation's Completed event. Without
            ' subscribers the completion is dropped.
            If (Not (Me.UpdateATMCustomerCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UpdateATMCustomerCompleted(Me, New UpdateATMCustomerCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://secure.alvoza.com/Legacy/UpdateATMTransaction", RequestNamespace:="http://secure.alvoza.com/Legacy", ResponseNamespace:="http://secure.alvoza.com/Legacy", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateATMTransaction(ByVal Password As String, ByVal Trans As wsATMTransaction) As Boolean
            ' Trans is serialized like the customer object. The order Password then Trans must
            ' stay aligned with the parameter list, because the base class pairs array entries
            ' with parameters by position.
            Dim results() As Object = Me.Invoke("UpdateATMTransaction", New Object() {Password, Trans})
            ' A Boolean is unboxed from element 0 as in UpdateATMCustomer. A reply missing its
            ' result element would make this conversion fail rather than yield False.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Function BeginUpdateATMTransaction(ByVal Password As String, ByVal Trans As wsATMTransaction, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the same request as UpdateATMTransaction without blocking. Pair it with
            ' EndUpdateATMTransaction on the returned IAsyncResult.
            Return Me.BeginInvoke("UpdateATMTransaction", New Object() {Password, Trans}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndUpdateATMTransaction(ByVal asyncResult As System.IAsyncResult) As Boolean
            ' Rethrows any failure from the call and otherwise unboxes the Boolean in element 0.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub UpdateATMTransactionAsync(ByVal Password As String, ByVal Trans As wsATMTransaction)
            Me.UpdateATMTransactionAsync(Password, Trans, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub UpdateATMTransactionAsync(ByVal Password As String, ByVal Trans As wsATMTransaction, ByVal userState As Object)
            If (Me.UpdateATMTransactionOperationCompleted Is Nothing) Then
                Me.UpdateATMTransactionOperationCompleted = AddressOf Me.OnUpdateATMTransactionOperationCompleted
            End If
            ' The request carries Password and Trans. The reply reaches
            ' OnUpdateATMTransactionOperationCompleted via the cached delegate.
            Me.InvokeAsync("UpdateATMTransaction", New Object() {Password, Trans}, Me.UpdateATMTransactionOperationCompleted, userState)
        End Sub
        
        Private Sub OnUpdateATMTransactionOperationCompleted(ByVal arg As Object)
            If (Not (Me.UpdateATMTransactionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UpdateATMTransactionCompleted(Me, New UpdateATMTransactionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://secure.alvoza.com/Legacy/GetPreviousAchBatchForCustomer", RequestNamespace:="http://secure.alvoza.com/Legacy", ResponseNamespace:="http://secure.alvoza.com/Legacy", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetPreviousAchBatchForCustomer(ByVal Password As String, ByVal CustomerID As Integer, ByVal AchDate As Date) As Date
            ' CustomerID is an Integer here, while GetLatestAchBatchDate takes it as a String,
            ' because each operation's types follow its own signature. AchDate is written as an
            ' XML dateTime.
            Dim results() As Object = Me.Invoke("GetPreviousAchBatchForCustomer", New Object() {Password, CustomerID, AchDate})
            ' The Date reply is unboxed from element 0, the same way as in GetLatestAchBatchDate.
            Return CType(results(0),Date)
        End Function
        
        '''<remarks/>
        Public Function BeginGetPreviousAchBatchForCustomer(ByVal Password As String, ByVal CustomerID As Integer, ByVal AchDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The array of three arguments must match the order used by the synchronous form, or
            ' the service receives misplaced values.
            Return Me.BeginInvoke("GetPreviousAchBatchForCustomer", New Object() {Password, CustomerID, AchDate}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetPreviousAchBatchForCustomer(ByVal asyncResult As System.IAsyncResult) As Date
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Date)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetPreviousAchBatchForCustomerAsync(ByVal Password As String, ByVal CustomerID As Integer, ByVal AchDate As Date)
            ' Nothing as userState here keeps the shared completion path but gives handlers no way
            ' to match replies to requests.
            Me.GetPreviousAchBatchForCustomerAsync(Password, CustomerID, AchDate, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetPreviousAchBatchForCustomerAsync(ByVal Password As String, ByVal CustomerID As Integer, ByVal AchDate As Date, ByVal userState As Object)
            If (Me.GetPreviousAchBatchForCustomerOperationCompleted Is Nothing) Then
                Me.GetPreviousAchBatchForCustomerOperationCompleted = AddressOf Me.OnGetPreviousAchBatchForCustomerOperationCompleted
            End If
            ' InvokeAsync queues the request and returns at once. The typed event carries the
            ' resulting Date once the reply or an error arrives.
            Me.InvokeAsync("GetPreviousAchBatchForCustomer", New Object() {Password, CustomerID, AchDate}, Me.GetPreviousAchBatchForCustomerOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetPreviousAchBatchForCustomerOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetPreviousAchBatchForCustomerCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetPreviousAchBatchForCustomerCompleted(Me, New GetPreviousAchBatchForCustomerCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://secure.alvoza.com/Legacy/GetBatchTotal", RequestNamespace:="http://secure.alvoza.com/Legacy", ResponseNamespace:="http://secure.alvoza.com/Legacy", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetBatchTotal(ByVal Password As String, ByVal CustomerID As Integer, ByVal BatchDate As Date, ByVal IsACH As Boolean, ByVal SettlementBank As Integer) As Integer
            ' Five arguments go in declared order: IsACH is written as an XML boolean and
            ' SettlementBank as an int. The Integer reply is then unboxed from element 0.
            Dim results() As Object = Me.Invoke("GetBatchTotal", New Object() {Password, CustomerID, BatchDate, IsACH, SettlementBank})
            Return CType(results(0),Integer)
        End Function
        
        '''<remarks/>
        Public Function BeginGetBatchTotal(ByVal Password As String, ByVal CustomerID As Integer, ByVal BatchDate As Date, ByVal IsACH As Boolean, ByVal SettlementBank As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Carries the same five-element array as GetBatchTotal. Changing the parameter order
            ' in one form but not the others would desynchronize them.
            Return Me.BeginInvoke("GetBatchTotal", New Object() {Password, CustomerID, BatchDate, IsACH, SettlementBank}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetBatchTotal(ByVal asyncResult As System.IAsyncResult) As Integer
            ' Unboxes the Integer after EndInvoke has surfaced any error from the call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Integer)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetBatchTotalAsync(ByVal Password As String, ByVal CustomerID As Integer, ByVal BatchDate As Date, ByVal IsACH As Boolean, ByVal SettlementBank As Integer)
            ' Forwards all five values plus a Nothing userState to the full overload.
            Me.GetBatchTotalAsync(Password, CustomerID, BatchDate, IsACH, SettlementBank, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetBatchTotalAsync(ByVal Password As String, ByVal CustomerID As Integer, ByVal BatchDate As Date, ByVal IsACH As Boolean, ByVal SettlementBank As Integer, ByVal userState As Object)
            If (Me.GetBatchTotalOperationCompleted Is Nothing) Then
                Me.GetBatchTotalOperationCompleted = AddressOf Me.OnGetBatchTotalOperationCompleted
            End If
            ' Uses the same five-element argument array as the blocking form, completing through
            ' OnGetBatchTotalOperationCompleted.
            Me.InvokeAsync("GetBatchTotal", New Object() {Password, CustomerID, BatchDate, IsACH, SettlementBank}, Me.GetBatchTotalOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetBatchTotalOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetBatchTotalCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetBatchTotalCompleted(Me, New GetBatchTotalCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://secure.alvoza.com/Legacy/AcculynkTransactionStatus", RequestNamespace:="http://secure.alvoza.com/Legacy", ResponseNamespace:="http://secure.alvoza.com/Legacy", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AcculynkTransactionStatus(ByVal Password As String, ByVal GCNumber As Integer) As String
            ' GCNumber is sent as an int, and the reply is read as a String. An absent result
            ' element gives Nothing rather than an empty string, so test for Nothing before using
            ' string members.
            Dim results() As Object = Me.Invoke("AcculynkTransactionStatus", New Object() {Password, GCNumber})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginAcculynkTransactionStatus(ByVal Password As String, ByVal GCNumber As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking counterpart of the status call with the same two arguments.
            Return Me.BeginInvoke("AcculynkTransactionStatus", New Object() {Password, GCNumber}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndAcculynkTransactionStatus(ByVal asyncResult As System.IAsyncResult) As String
            ' Any fault from the status call is rethrown here before the String is read.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub AcculynkTransactionStatusAsync(ByVal Password As String, ByVal GCNumber As Integer)
            Me.AcculynkTransactionStatusAsync(Password, GCNumber, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub AcculynkTransactionStatusAsync(ByVal Password As String, ByVal GCNumber As Integer, ByVal userState As Object)
            If (Me.AcculynkTransactionStatusOperationCompleted Is Nothing) Then
                Me.AcculynkTransactionStatusOperationCompleted = AddressOf Me.OnAcculynkTransactionStatusOperationCompleted
            End If
            ' The status reply reaches OnAcculynkTransactionStatusOperationCompleted through the
            ' cached delegate, keyed by userState for cancellation.
            Me.InvokeAsync("AcculynkTransactionStatus", New Object() {Password, GCNumber}, Me.AcculynkTransactionStatusOperationCompleted, userState)
        End Sub
        
        Private Sub OnAcculynkTransactionStatusOperationCompleted(ByVal arg As Object)
            If (Not (Me.AcculynkTransactionStatusCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AcculynkTransactionStatusCompleted(Me, New AcculynkTransactionStatusCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://secure.alvoza.com/Legacy/GetBinSummary", RequestNamespace:="http://secure.alvoza.com/Legacy", ResponseNamespace:="http://secure.alvoza.com/Legacy", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetBinSummary(ByVal Password As String, ByVal StartDate As Date, ByVal EndDate As Date) As BinSummary()
            ' StartDate and EndDate are both sent as dateTime values, and the reply is an array of
            ' BinSummary rows unboxed with CType. An empty or missing result can come back as
            ' Nothing, so loops should test for it first.
            Dim results() As Object = Me.Invoke("GetBinSummary", New Object() {Password, StartDate, EndDate})
            Return CType(results(0),BinSummary())
        End Function
        
        '''<remarks/>
        Public Function BeginGetBinSummary(ByVal Password As String, ByVal StartDate As Date, ByVal EndDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The range arguments keep the same order, StartDate then EndDate, as in the blocking
            ' form.
            Return Me.BeginInvoke("GetBinSummary", New Object() {Password, StartDate, EndDate}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetBinSummary(ByVal asyncResult As System.IAsyncResult) As BinSummary()
            ' Returns the array exactly as deserialized. No sorting or filtering is applied on
            ' this side.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),BinSummary())
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetBinSummaryAsync(ByVal Password As String, ByVal StartDate As Date, ByVal EndDate As Date)
            Me.GetBinSummaryAsync(Password, StartDate, EndDate, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetBinSummaryAsync(ByVal Password As String, ByVal StartDate As Date, ByVal EndDate As Date, ByVal userState As Object)
            If (Me.GetBinSummaryOperationCompleted Is Nothing) Then
                Me.GetBinSummaryOperationCompleted = AddressOf Me.OnGetBinSummaryOperationCompleted
            End If
            ' The completed event carries the BinSummary array in its Results, element 0.
            Me.InvokeAsync("GetBinSummary", New Object() {Password, StartDate, EndDate}, Me.GetBinSummaryOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetBinSummaryOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetBinSummaryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised only when a handler is attached, like every other Completed event here.
                RaiseEvent GetBinSummaryCompleted(Me, New GetBinSummaryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Passes userState to the base class, which finds the pending InvokeAsync call
            ' registered under it and cancels it. That call's Completed event then fires with
            ' Cancelled set to True. Blocking and Begin/End calls are not affected.
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Reports True only when url parses as an absolute address whose host equals localhost in
        ''' any letter case and whose port is 1024 or higher.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' A missing url returns False before parsing, since the Uri constructor would throw on
            ' it.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' The Uri constructor needs an absolute address, so a relative or malformed url throws
            ' UriFormatException here instead of returning False.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Both tests must pass. An http address on host localhost with explicit port 8080
            ' gives True. The same host with no port takes the scheme default of 80, below 1024,
            ' so it gives False. A numeric loopback host fails the text comparison and also gives
            ' False.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://secure.alvoza.com/Legacy")>  _
    Public Class clCCAuthorizeRequest
        
        ''' <summary>
        ''' Each private field backs one public property of the same name. XmlSerializer writes
        ''' these properties as child elements in declaration order under the type's namespace, so
        ''' renaming or reordering them changes the XML the service receives.
        ''' </summary>
        Private jailCodeField As String
        
        Private sourceCodeField As String
        
        ''' <summary>
        ''' The amount fields are plain Integers with no checks. Nothing in this class ties
        ''' TotalAmount to GiftCardAmount, FeeAmount and TaxAmount, so any such rule is up to the
        ''' caller.
        ''' </summary>
        Private totalAmountField As Integer
        
        Private giftCardAmountField As Integer
        
        Private feeAmountField As Integer
        
        Private taxAmountField As Integer
        
        ''' <summary>
        ''' Value-type fields such as this Date are always emitted by the serializer. An unset Date
        ''' is sent as Date.MinValue rather than left out.
        ''' </summary>
        Private clientDatePostedField As Date
        
        Private depositCommentField As String
        
        ''' <summary>
        ''' String fields left as Nothing are omitted from the XML, while an empty string is sent as
        ''' an empty element, so the service can tell the two apart.
        ''' </summary>
        Private depositorFirstNameField As String
        
        Private depositorLastNameField As String
        
        Private depositorMiddleNameField As String
        
        Private depositorSuffixField As String
        
        Private depositorNameField As String
        
        ''' <summary>
        ''' The card, address and ZIP fields are Strings held and serialized exactly as set, with no
        ''' formatting or validation in this class.
        ''' </summary>
        Private cCNumberField As String
        
        Private cCAddressField As String
        
        Private cCZIPField As String
        
        ''' <summary>
        ''' Expiry month and year are Strings, so the service receives whatever digits and padding
        ''' the caller supplies: 3 and 03 are sent as different values.
        ''' </summary>
        Private cCExMonthField As String
        
        Private cCExYearField As String
        
        Private residentIDField As String
        
        ''' <summary>
        ''' Unlike the String ResidentID, ResidentInternalID is an Integer, so an unset value is
        ''' sent as 0 rather than omitted.
        ''' </summary>
        Private residentInternalIDField As Integer
        
        Private residentFirstNameField As String
        
        Private residentMiddleNameField As String
        
        Private residentLastNameField As String
        
        Private residentSuffixField As String
        
        ''' <summary>
        ''' ResidentAge is a String, so it is sent as text and is never checked as a number here.
        ''' </summary>
        Private residentAgeField As String
        
        Private cVCField As String
        
        Private cCActionField As String
        
        Private eCIField As String
        
        Private cAVVField As String
        
        Private cCTransactionIDField As String
        
        ''' <summary>
        ''' OrigAuthType is an Integer with no range check. It is always serialized, with 0 when
        ''' unset.
        ''' </summary>
        Private origAuthTypeField As Integer
        
        Private track1DataField As String
        
        Private track2DataField As String
        
        ''' <summary>
        ''' Guid fields are always serialized in their standard text form. An unset one is still
        ''' sent as the default Guid value.
        ''' </summary>
        Private transactionGUIDField As System.Guid
        
        Private userIPField As String
        
        Private userAgentStringField As String
        
        Private paymentMethodTicketField As System.Guid
        
        Private isEmailRenewalField As Boolean
        
        ''' <summary>
        ''' SourceType is written as the name of its enum member. A value that matches no member of
        ''' SourceTypes makes serialization throw InvalidOperationException when the request is
        ''' built.
        ''' </summary>
        Private sourceTypeField As SourceTypes
        
        Private effectingUserField As String
        
        Private sSNField As String
        
        ''' <summary>
        ''' Birthday is a plain Date and is always sent, whereas DepositorDOB is Nullable and can be
        ''' marked nil.
        ''' </summary>
        Private birthdayField As Date
        
        Private depositorGuidField As System.Guid
        
        Private recipientGuidField As System.Guid
        
        ''' <summary>
        ''' PaymentMethodID is Nullable, and its property sets IsNullable, so Nothing is written as
        ''' an empty element marked xsi:nil instead of being omitted.
        ''' </summary>
        Private paymentMethodIDField As System.Nullable(Of Integer)
        
        ''' <summary>
        ''' BatchMethod follows the same enum rule as SourceType: only defined BatchMethods members
        ''' serialize.
        ''' </summary>
        Private batchMethodField As BatchMethods
        
        ''' <summary>
        ''' DepositorDOB follows the same nil rule as PaymentMethodID, so leaving it Nothing sends
        ''' an explicit nil date.
        ''' </summary>
        Private depositorDOBField As System.Nullable(Of Date)
        
        Private depositorPhoneField As String
        
        Private addressField As String
        
        Private zIPField As String
        
        '''<remarks/>
        Public Property JailCode() As String
            Get
                Return Me.jailCodeField
            End Get
            Set
                Me.jailCodeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property SourceCode() As String
            Get
                Return Me.sourceCodeField
            End Get
            Set
                Me.sourceCodeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property TotalAmount() As Integer
            Get
                Return Me.totalAmountField
            End Get
            Set
                Me.totalAmountField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property GiftCardAmount() As Integer
            Get
                Return Me.giftCardAmountField
            End Get
            Set
                Me.giftCardAmountField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property FeeAmount() As Integer
            Get
                Return Me.feeAmountField
            End Get
            Set
                Me.feeAmountField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property TaxAmount() As Integer
            Get
                Return Me.taxAmountField
            End Get
            Set
                Me.taxAmountField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ClientDatePosted() As Date
            Get
                Return Me.clientDatePostedField
            End Get
            Set
                Me.clientDatePostedField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DepositComment() As String
            Get
                Return Me.depositCommentField
            End Get
            Set
                Me.depositCommentField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DepositorFirstName() As String
            Get
                Return Me.depositorFirstNameField
            End Get
            Set
                Me.depositorFirstNameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DepositorLastName() As String
            Get
                Return Me.depositorLastNameField
            End Get
            Set
                Me.depositorLastNameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DepositorMiddleName() As String
            Get
                Return Me.depositorMiddleNameField
            End Get
            Set
                Me.depositorMiddleNameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DepositorSuffix() As String
            Get
                Return Me.depositorSuffixField
            End Get
            Set
                Me.depositorSuffixField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DepositorName() As String
            Get
                Return Me.depositorNameField
            End Get
            Set
                Me.depositorNameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CCNumber() As String
            Get
                Return Me.cCNumberField
            End Get
            Set
                Me.cCNumberField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CCAddress() As String
            Get
                Return Me.cCAddressField
            End Get
            Set
                Me.cCAddressField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CCZIP() As String
            Get
                Return Me.cCZIPField
            End Get
            Set
                Me.cCZIPField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CCExMonth() As String
            Get
                Return Me.cCExMonthField
            End Get
            Set
                Me.cCExMonthField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CCExYear() As String
            Get
                Return Me.cCExYearField
            End Get
            Set
                Me.cCExYearField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ResidentID() As String
            Get
                Return Me.residentIDField
            End Get
            Set
                Me.residentIDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ResidentInternalID() As Integer
            Get
                Return Me.residentInternalIDField
            End Get
            Set
                Me.residentInternalIDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ResidentFirstName() As String
            Get
                Return Me.residentFirstNameField
            End Get
            Set
                Me.residentFirstNameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ResidentMiddleName() As String
            Get
                Return Me.residentMiddleNameField
            End Get
            Set
                Me.residentMiddleNameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ResidentLastName() As String
            Get
                Return Me.residentLastNameField
            End Get
            Set
                Me.residentLastNameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ResidentSuffix() As String
            Get
                Return Me.residentSuffixField
            End Get
            Set
                Me.residentSuffixField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ResidentAge() As String
            Get
                Return Me.residentAgeField
            End Get
            Set
                Me.residentAgeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CVC() As String
            Get
                Return Me.cVCField
            End Get
            Set
                Me.cVCField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CCAction() As String
            Get
                Return Me.cCActionField
            End Get
            Set
                Me.cCActionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ECI() As String
            Get
                Return Me.eCIField
            End Get
            Set
                Me.eCIField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CAVV() As String
            Get
                Return Me.cAVVField
            End Get
            Set
                Me.cAVVField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CCTransactionID() As String
            Get
                Return Me.cCTransactionIDField
            End Get
            Set
                Me.cCTransactionIDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property OrigAuthType() As Integer
            Get
                Return Me.origAuthTypeField
            End Get
            Set
                Me.origAuthTypeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Track1Data() As String
            Get
                Return Me.track1DataField
            End Get
            Set
                Me.track1DataField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Track2Data() As String
            Get
                Return Me.track2DataField
            End Get
            Set
                Me.track2DataField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property TransactionGUID() As System.Guid
            Get
                Return Me.transactionGUIDField
            End Get
            Set
                Me.transactionGUIDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property UserIP() As String
            Get
                Return Me.userIPField
            End Get
            Set
                Me.userIPField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property UserAgentString() As String
            Get
                Return Me.userAgentStringField
            End Get
            Set
                Me.userAgentStringField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PaymentMethodTicket() As System.Guid
            Get
                Return Me.paymentMethodTicketField
            End Get
            Set
                Me.paymentMethodTicketField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property IsEmailRenewal() As Boolean
            Get
                Return Me.isEmailRenewalField
            End Get
            Set
                Me.isEmailRenewalField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property SourceType() As SourceTypes
            Get
                Return Me.sourceTypeField
            End Get
            Set
                Me.sourceTypeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property EffectingUser() As String
            Get
                Return Me.effectingUserField
            End Get
            Set
                Me.effectingUserField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property SSN() As String
            Get
                Return Me.sSNField
            End Get
            Set
                Me.sSNField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Birthday() As Date
            Get
                Return Me.birthdayField
            End Get
            Set
                Me.birthdayField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DepositorGuid() As System.Guid
            Get
                Return Me.depositorGuidField
            End Get
            Set
                Me.depositorGuidField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property RecipientGuid() As System.Guid
            Get
                Return Me.recipientGuidField
            End Get
            Set
                Me.recipientGuidField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property PaymentMethodID() As System.Nullable(Of Integer)
            Get
                ' The XmlElement attribute on this property, not the field, controls the nil
                ' output. Moving the attribute would change the XML.
                Return Me.paymentMethodIDField
            End Get
            Set
                Me.paymentMethodIDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property BatchMethod() As BatchMethods
            Get
                Return Me.batchMethodField
            End Get
            Set
                Me.batchMethodField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property DepositorDOB() As System.Nullable(Of Date)
            Get
                Return Me.depositorDOBField
            End Get
            Set
                Me.depositorDOBField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DepositorPhone() As String
            Get
                Return Me.depositorPhoneField
            End Get
            Set
                Me.depositorPhoneField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Address() As String
            Get
                Return Me.addressField
            End Get
            Set
                Me.addressField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ZIP() As String
            Get
                Return Me.zIPField
            End Get
            Set
                Me.zIPField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://secure.alvoza.com/Legacy")>  _
    Public Class BinSummary
        
        ''' <summary>
        ''' Each instance is one row of the GetBinSummary reply. XmlSerializer fills the four
        ''' properties from the matching child elements, and a missing element leaves Bin as Nothing
        ''' or a count at 0.
        ''' </summary>
        Private binField As String
        
        ''' <summary>
        ''' UniqueCards, Failures and Successes are independent Integers. This class never checks
        ''' how they relate, for example whether Failures plus Successes matches anything.
        ''' </summary>
        Private uniqueCardsField As Integer
        
        Private failuresField As Integer
        
        Private successesField As Integer
        
        '''<remarks/>
        Public Property Bin() As String
            Get
                Return Me.binField
            End Get
            Set
                Me.binField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property UniqueCards() As Integer
            Get
                Return Me.uniqueCardsField
            End Get
            Set
                Me.uniqueCardsField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Failures() As Integer
            Get
                Return Me.failuresField
            End Get
            Set
                Me.failuresField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Successes() As Integer
            Get
                Return Me.successesField
            End Get
            Set
                Me.successesField = value
            End Set
        End Property
    End Class
    
End Namespace
